// Stand-in for SQL Server: one client session. Parses T-SQL batches into statements (IF/ELSE,
// BEGIN/END, DECLARE, SET, EXEC, RETURN, USE, DDL) and runs each statement on SQLite.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;
using SQLitePCL;

namespace SqlServer
{
    /// <summary>The databases (one SQLite file each in the data folder) and the open sessions.</summary>
    public class Server
    {
        public readonly string DataDir;
        public readonly object Lock = new object();
        public readonly List<Session> Sessions = new List<Session>();
        readonly List<string> ids = new List<string> { "master" };
        int nextSpid = 51;

        public Server(string dataDir)
        {
            DataDir = dataDir;
            Directory.CreateDirectory(dataDir);
            foreach (var f in Directory.GetFiles(dataDir, "*.db").OrderBy(x => x)) DbId(Path.GetFileNameWithoutExtension(f));
        }

        public string PathOf(string db)
        {
            // Only names made of letters, digits, underscores and hyphens are accepted; any other
            // name gives error 911. SQL Server also accepts other names, such as ones with spaces,
            // when they are bracketed.
            if (!Regex.IsMatch(db, @"^[\w\-]+$")) throw new TsqlException(911, "Database '" + db + "' does not exist.");
            return Path.Combine(DataDir, db.ToLowerInvariant() + ".db");
        }

        public long DbId(string name)
        {
            // A second name of a database is a link to its file, and shares its id.
            string file = Path.Combine(DataDir, name.ToLowerInvariant() + ".db");
            string target = File.Exists(file) ? new FileInfo(file).LinkTarget : null;
            if (target != null) name = Path.GetFileNameWithoutExtension(target);
            lock (ids)
            {
                int i = ids.FindIndex(x => x.Equals(name, StringComparison.OrdinalIgnoreCase));
                if (i < 0) { ids.Add(name.ToLowerInvariant()); i = ids.Count - 1; }
                return i + 1;
            }
        }

        /// <summary>Every database name, second names included.</summary>
        public List<string> Databases()
        {
            var names = Directory.GetFiles(DataDir, "*.db").Select(f => Path.GetFileNameWithoutExtension(f)).ToList();
            foreach (var n in names) DbId(n);
            lock (ids) return ids.Union(names, StringComparer.OrdinalIgnoreCase).ToList();
        }

        public Session Open()
        {
            lock (Lock)
            {
                var s = new Session(this, nextSpid++);
                Sessions.Add(s);
                return s;
            }
        }
    }

    class Stmt
    {
        public List<Token> Tokens;
        public List<Stmt> Block;
        public List<Token> Condition;
        public Stmt Then, Else;
    }

    public class Scope
    {
        public Dictionary<string, object> Vars = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
        public bool Returned;
        public int Status;
        public bool InProc;
    }

    public partial class Session : IDisposable
    {
        public readonly Server Server;
        public readonly int Spid;
        public string HostName = "", Program = "", Login = "";
        public int HostProcess;
        public string Database;
        SqliteConnection conn;
        readonly HashSet<string> attached = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        readonly HashSet<string> needSys = new HashSet<string>();
        readonly HashSet<string> sysMade = new HashSet<string>();
        readonly Rewriter rewriter;
        bool noCount;
        int depth;

        public Session(Server server, int spid)
        {
            Server = server;
            Spid = spid;
            rewriter = new Rewriter(this);
        }

        public void Dispose()
        {
            lock (Server.Lock)
            {
                Server.Sessions.Remove(this);
                if (conn != null) conn.Dispose();
            }
        }

        sqlite3 Db { get { return conn.Handle; } }

        public void Use(string db)
        {
            lock (Server.Lock)
            {
                string path = Server.PathOf(db);
                if (conn != null && db.Equals(Database, StringComparison.OrdinalIgnoreCase)) return;
                if (conn != null) conn.Dispose();
                conn = new SqliteConnection("Data Source=" + path + ";Pooling=False");
                conn.Open();
                Values.Register(conn, this);
                Run("PRAGMA journal_mode = WAL");
                Run("PRAGMA synchronous = NORMAL");
                attached.Clear();
                sysMade.Clear();
                Database = db;
                Server.DbId(db);
            }
        }

        /// <summary>The SQLite schema name for a database named in a three-part name (null for the current one).</summary>
        public string Schema(string db)
        {
            if (db.Equals(Database, StringComparison.OrdinalIgnoreCase)) return null;
            string name = db.ToLowerInvariant();
            if (attached.Contains(name)) return name;
            if (attached.Count >= 9)
            {
                foreach (var a in attached) Run("DETACH DATABASE \"" + a + "\"");
                attached.Clear();
            }
            Run("ATTACH DATABASE '" + Server.PathOf(db).Replace("'", "''") + "' AS \"" + name + "\"");
            attached.Add(name);
            return name;
        }

        public void NeedSys(string name) { needSys.Add(name); }

        // ---- entry points ----

        public void ExecuteBatch(string sql, Dictionary<string, object> vars, IOutput output)
        {
            lock (Server.Lock)
            {
                var scope = new Scope();
                foreach (var kv in vars) scope.Vars[kv.Key.TrimStart('@')] = kv.Value;
                var tokens = Token.Read(sql);
                // a batch may start with a bare procedure name
                if (tokens.Count > 0 && tokens[0].IsName && !StatementStarts.Contains(tokens[0].Text) && !tokens[0].Is("WITH"))
                    tokens.Insert(0, new Token(TokenKind.Word, "EXEC"));
                int i = 0;
                var list = new List<Stmt>();
                while (i < tokens.Count)
                {
                    var s = Parse(tokens, ref i);
                    if (s != null) list.Add(s);
                }
                foreach (var s in list)
                {
                    Execute(s, scope, output);
                    if (scope.Returned) break;
                }
                foreach (var kv in scope.Vars) if (vars.ContainsKey(kv.Key)) vars[kv.Key] = kv.Value;
            }
        }

        /// <summary>An RPC: sp_executesql or a stored procedure by name. Returns the return status.</summary>
        public int ExecuteRpc(string name, List<RpcParam> ps, IOutput output)
        {
            lock (Server.Lock)
            {
                if (name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
                {
                    var vars = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                    // The first two parameters, the statement and its parameter definition, are
                    // skipped, and the definition text is never read. Values therefore keep their
                    // sent form here, whereas SQL Server converts each one to its declared type.
                    foreach (var p in ps.Skip(2)) vars[p.Name.TrimStart('@')] = Values.ToSqlite(p.Value);
                    ExecuteBatch((string)ps[0].Value, vars, output);
                    foreach (var p in ps.Skip(2)) p.Value = vars[p.Name.TrimStart('@')];
                    return 0;
                }
                var args = ps.Select(p => new Arg { Name = p.Name.TrimStart('@'), Value = Values.ToSqlite(p.Value), Output = p.Output, Default = p.Default }).ToList();
                int status = Call(NameParts(Token.Read(name)), args, output);
                for (int i = 0; i < ps.Count; i++) if (ps[i].Output) ps[i].Value = args[i].Value;
                return status;
            }
        }

        // ---- parsing ----

        static readonly HashSet<string> StatementStarts = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "SELECT", "INSERT", "UPDATE", "DELETE", "SET", "IF", "BEGIN", "DECLARE", "EXEC", "EXECUTE", "RETURN", "USE",
            "PRINT", "CREATE", "DROP", "ALTER", "TRUNCATE", "COMMIT", "ROLLBACK", "RAISERROR", "WHILE", "GRANT", "SAVE"
        };

        Stmt Parse(List<Token> t, ref int i)
        {
            while (i < t.Count && t[i].IsOp(";")) i++;
            if (i >= t.Count) return null;
            var first = t[i];
            if (first.Is("BEGIN") && i + 1 < t.Count && (t[i + 1].Is("TRAN") || t[i + 1].Is("TRANSACTION")))
            {
                // BEGIN TRAN becomes an empty block and opens no transaction. Because COMMIT and
                // ROLLBACK are also ignored below, changes stay after a ROLLBACK, unlike SQL
                // Server, which undoes them.
                i += 2;
                if (i < t.Count && t[i].IsName && !StatementStarts.Contains(t[i].Text)) i++;
                return new Stmt { Block = new List<Stmt>() };
            }
            if (first.Is("BEGIN"))
            {
                i++;
                var block = new List<Stmt>();
                while (i < t.Count && !t[i].Is("END"))
                {
                    var s = Parse(t, ref i);
                    if (s != null) block.Add(s);
                    while (i < t.Count && t[i].IsOp(";")) i++;
                }
                i++;
                return new Stmt { Block = block };
            }
            if (first.Is("IF"))
            {
                i++;
                int start = i, d = 0;
                while (i < t.Count)
                {
                    if (t[i].IsOp("(")) d++;
                    else if (t[i].IsOp(")")) d--;
                    else if (d == 0 && i > start && t[i].Kind == TokenKind.Word && StatementStarts.Contains(t[i].Text)) break;
                    i++;
                }
                var s = new Stmt { Condition = t.GetRange(start, i - start) };
                s.Then = Parse(t, ref i);
                while (i < t.Count && t[i].IsOp(";")) i++;
                if (i < t.Count && t[i].Is("ELSE"))
                {
                    i++;
                    s.Else = Parse(t, ref i);
                }
                return s;
            }
            if ((first.Is("CREATE") || first.Is("ALTER")) && i + 1 < t.Count
                && (t[i + 1].Is("PROC") || t[i + 1].Is("PROCEDURE") || t[i + 1].Is("VIEW") || t[i + 1].Is("FUNCTION") || t[i + 1].Is("TRIGGER") || t[i + 1].Is("OR")))
            {
                var all = t.GetRange(i, t.Count - i);
                i = t.Count;
                return new Stmt { Tokens = all };
            }
            string kind = first.Text.ToUpperInvariant();
            int from = i, depth = 0, caseDepth = 0;
            bool seenSet = false, seenValues = false;
            i++;
            while (i < t.Count)
            {
                var tk = t[i];
                if (tk.IsOp("(")) depth++;
                else if (tk.IsOp(")")) depth--;
                else if (depth == 0)
                {
                    if (tk.IsOp(";")) break;
                    if (tk.Is("CASE")) caseDepth++;
                    else if (tk.Is("END")) { if (caseDepth == 0) break; caseDepth--; }
                    else if (tk.Is("ELSE") && caseDepth == 0) break;
                    else if (tk.Is("VALUES")) seenValues = true;
                    else if (tk.Kind == TokenKind.Word && StatementStarts.Contains(tk.Text) && caseDepth == 0)
                    {
                        var prev = t[i - 1];
                        bool goOn = false;
                        if (tk.Is("SELECT")) goOn = prev.Is("UNION") || prev.Is("ALL") || prev.Is("EXCEPT") || prev.Is("INTERSECT") || (kind == "INSERT" && !seenValues);
                        else if (tk.Is("SET")) { goOn = kind == "UPDATE" && !seenSet; seenSet = true; }
                        else if (tk.Is("UPDATE") || tk.Is("DELETE")) goOn = prev.Is("ON");
                        if (!goOn) break;
                    }
                }
                i++;
            }
            return new Stmt { Tokens = t.GetRange(from, i - from) };
        }

        // ---- running ----

        void Execute(Stmt s, Scope scope, IOutput output)
        {
            if (scope.Returned) return;
            if (s.Block != null)
            {
                foreach (var b in s.Block)
                {
                    Execute(b, scope, output);
                    if (scope.Returned) return;
                }
                return;
            }
            if (s.Condition != null)
            {
                var cond = new List<Token> { Rewriter.Word("SELECT"), Rewriter.Word("CASE"), Rewriter.Word("WHEN") };
                cond.AddRange(s.Condition);
                cond.AddRange(new[] { Rewriter.Word("THEN"), Rewriter.Word("1"), Rewriter.Word("ELSE"), Rewriter.Word("0"), Rewriter.Word("END") });
                var rs = Query(rewriter.Rewrite(cond), scope, out _);
                bool yes = rs != null && rs.Rows.Count > 0 && Convert.ToInt64(rs.Rows[0][0]) == 1;
                if (yes) { if (s.Then != null) Execute(s.Then, scope, output); }
                else if (s.Else != null) Execute(s.Else, scope, output);
                return;
            }
            var t = s.Tokens;
            if (t.Count == 0) return;
            string kind = t[0].Text.ToUpperInvariant();
            switch (kind)
            {
                case "SELECT":
                    if (t.Count > 2 && t[1].Kind == TokenKind.Variable && t[2].IsOp("=")) { SelectAssign(t, scope); return; }
                    Send(t, scope, output);
                    return;
                case "INSERT": case "UPDATE": case "DELETE":
                    Send(t, scope, output);
                    return;
                // Only variable assignment and SET NOCOUNT take effect here. Other SET options,
                // such as XACT_ABORT or ANSI_NULLS, are accepted and ignored, whereas SQL Server
                // applies them.
                case "SET":
                    if (t.Count > 2 && t[1].Kind == TokenKind.Variable && t[2].IsOp("="))
                        scope.Vars[t[1].Text.TrimStart('@')] = Eval(t.GetRange(3, t.Count - 3), scope);
                    else if (t.Count > 2 && t[1].Is("NOCOUNT")) noCount = t[2].Is("ON");
                    return;
                case "DECLARE": Declare(t, scope); return;
                case "EXEC": case "EXECUTE": Exec(t, scope, output); return;
                case "RETURN":
                    scope.Returned = true;
                    if (t.Count > 1) scope.Status = Convert.ToInt32(Eval(t.GetRange(1, t.Count - 1), scope) ?? 0L);
                    return;
                case "USE":
                    Use(t[1].Text);
                    return;
                // PRINT sends no message, and a WHILE statement is skipped, so its body never
                // runs, whereas SQL Server prints the message and loops. GRANT, DENY and REVOKE
                // change no permissions here.
                case "PRINT": case "COMMIT": case "ROLLBACK": case "SAVE": case "GRANT": case "DENY": case "REVOKE": case "WHILE":
                    return;
                case "RAISERROR":
                {
                    // Every RAISERROR throws error 50000 with its first argument as the message,
                    // whatever the severity and with no placeholder substitution. SQL Server sends
                    // only an informational message for severity 10 or lower and fills in
                    // printf-style arguments.
                    int close = t.FindIndex(x => x.IsOp(","));
                    var msg = Eval(t.GetRange(2, (close < 0 ? t.Count - 1 : close) - 2), scope);
                    throw new TsqlException(50000, Convert.ToString(msg));
                }
                case "CREATE": case "DROP": case "ALTER": case "TRUNCATE":
                    Ddl(t, scope, output);
                    return;
                default:
                    Send(t, scope, output);
                    return;
            }
        }

        /// <summary>Runs a DML statement or query and hands its rows or row count to the client.</summary>
        void Send(List<Token> t, Scope scope, IOutput output)
        {
            if (t[0].Is("INSERT")) t = InsertColumns(t);
            long changes;
            var rs = Query(rewriter.Rewrite(t), scope, out changes);
            if (rs != null) output.Rows(rs);
            else if (!noCount) output.Count(changes, true);
        }

        /// <summary>INSERT without a column list skips the identity column, as SQL Server does.</summary>
        List<Token> InsertColumns(List<Token> t)
        {
            int k = t.Count > 1 && t[1].Is("INTO") ? 2 : 1, n = NameEnd(t, k);
            if (n >= t.Count || !(t[n].Is("VALUES") || t[n].Is("SELECT"))) return t;
            var parts = NameParts(t.GetRange(k, n - k));
            string schema = parts.Count >= 3 && parts[0].Length > 0 ? Schema(parts[0]) : null;
            string prefix = schema == null ? "" : "\"" + schema + "\".";
            var sc = new Scope();
            sc.Vars["t"] = parts[parts.Count - 1];
            var sql = Query("SELECT sql FROM " + prefix + "sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE", sc, out _, false);
            if (sql.Rows.Count == 0 || !((string)sql.Rows[0][0]).Contains("AUTOINCREMENT")) return t;
            sc.Vars["s"] = schema ?? "main";
            var cols = Query("SELECT name, pk FROM pragma_table_info(@t, @s)", sc, out _, false);
            var list = new List<Token>(t.Take(n)) { new Token(TokenKind.Op, "(") };
            foreach (var row in cols.Rows)
            {
                if (Convert.ToInt64(row[1]) == 1) continue;
                if (list.Count > n + 1) list.Add(new Token(TokenKind.Op, ","));
                list.Add(new Token(TokenKind.Quoted, (string)row[0]));
            }
            list.Add(new Token(TokenKind.Op, ")"));
            list.AddRange(t.Skip(n));
            return list;
        }

        object Eval(List<Token> expr, Scope scope)
        {
            var q = new List<Token> { Rewriter.Word("SELECT") };
            q.AddRange(expr);
            var rs = Query(rewriter.Rewrite(q), scope, out _, false);
            return rs.Rows.Count == 0 ? null : rs.Rows[0][0];
        }

        void SelectAssign(List<Token> t, Scope scope)
        {
            // SELECT @a = expr, @b = expr [FROM ...]: the last row's values are assigned
            var names = new List<string>();
            var q = new List<Token> { t[0] };
            int i = 1, depth = 0;
            bool itemStart = true;
            for (; i < t.Count; i++)
            {
                var tk = t[i];
                if (tk.IsOp("(")) depth++;
                else if (tk.IsOp(")")) depth--;
                if (depth == 0 && (tk.Is("FROM") || tk.Is("WHERE") || tk.Is("ORDER") || tk.Is("GROUP"))) break;
                if (itemStart && tk.Kind == TokenKind.Variable && i + 1 < t.Count && t[i + 1].IsOp("="))
                {
                    names.Add(tk.Text.TrimStart('@'));
                    i++;
                    itemStart = false;
                    continue;
                }
                itemStart = depth == 0 && tk.IsOp(",");
                q.Add(tk);
            }
            q.AddRange(t.Skip(i));
            var rs = Query(rewriter.Rewrite(q), scope, out _, false);
            if (rs.Rows.Count == 0) return;
            var row = rs.Rows[rs.Rows.Count - 1];
            for (int k = 0; k < names.Count && k < row.Length; k++) scope.Vars[names[k]] = row[k];
        }

        void Declare(List<Token> t, Scope scope)
        {
            foreach (var item in Split(t.GetRange(1, t.Count - 1)))
            {
                if (item.Count == 0 || item[0].Kind != TokenKind.Variable) continue;
                int eq = item.FindIndex(x => x.IsOp("="));
                // The declared type is not applied. DECLARE @x int = '5' keeps the text '5' here,
                // where SQL Server stores the integer 5.
                scope.Vars[item[0].Text.TrimStart('@')] = eq < 0 ? null : Eval(item.GetRange(eq + 1, item.Count - eq - 1), scope);
            }
        }

        /// <summary>Splits tokens at commas outside parentheses.</summary>
        internal static List<List<Token>> Split(List<Token> t)
        {
            var list = new List<List<Token>> { new List<Token>() };
            int depth = 0;
            foreach (var tk in t)
            {
                if (tk.IsOp("(")) depth++;
                else if (tk.IsOp(")")) depth--;
                if (depth == 0 && tk.IsOp(",")) { list.Add(new List<Token>()); continue; }
                list[list.Count - 1].Add(tk);
            }
            return list;
        }

        // ---- EXEC and stored procedures ----

        class Arg
        {
            public string Name;
            public object Value;
            public bool Output;
            public bool Default;
            public string Variable;
        }

        /// <summary>The end of a dotted name (a.b.c, a..c) starting at i.</summary>
        internal static int NameEnd(List<Token> t, int i)
        {
            if (i < t.Count && t[i].IsName) i++;
            while (i < t.Count && t[i].IsOp("."))
            {
                i++;
                if (i < t.Count && t[i].IsName) i++;
            }
            return i;
        }

        static List<string> NameParts(List<Token> t)
        {
            var parts = new List<string> { "" };
            foreach (var tk in t)
            {
                if (tk.IsOp(".")) parts.Add("");
                else parts[parts.Count - 1] += tk.Text;
            }
            return parts;
        }

        void Exec(List<Token> t, Scope scope, IOutput output)
        {
            int i = 1;
            string statusVar = null;
            if (i + 1 < t.Count && t[i].Kind == TokenKind.Variable && t[i + 1].IsOp("=")) { statusVar = t[i].Text.TrimStart('@'); i += 2; }
            if (i < t.Count && t[i].IsOp("("))
            {
                // EXEC ('dynamic sql')
                var sql = Eval(t.GetRange(i, t.Count - i), scope);
                ExecuteBatch(Convert.ToString(sql), new Dictionary<string, object>(), output);
                return;
            }
            int n = NameEnd(t, i);
            var parts = NameParts(t.GetRange(i, n - i));
            var args = new List<Arg>();
            if (n < t.Count)
            {
                foreach (var item in Split(t.GetRange(n, t.Count - n)))
                {
                    if (item.Count == 0) continue;
                    var a = new Arg();
                    int k = 0;
                    if (item.Count > 2 && item[0].Kind == TokenKind.Variable && item[1].IsOp("=")) { a.Name = item[0].Text.TrimStart('@'); k = 2; }
                    int end = item.Count;
                    if (end > k + 1 && (item[end - 1].Is("OUTPUT") || item[end - 1].Is("OUT"))) { a.Output = true; end--; }
                    var value = item.GetRange(k, end - k);
                    if (value.Count == 1 && value[0].Is("DEFAULT")) a.Default = true;
                    else if (value.Count == 1 && value[0].Kind == TokenKind.Word && !value[0].Is("NULL")) a.Value = value[0].Text;
                    else a.Value = Eval(value, scope);
                    if (value.Count == 1 && value[0].Kind == TokenKind.Variable) a.Variable = value[0].Text.TrimStart('@');
                    args.Add(a);
                }
            }
            if (parts[parts.Count - 1].Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
            {
                var vars = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
                foreach (var a in args.Skip(2)) vars[a.Name] = a.Value;
                ExecuteBatch(Convert.ToString(args[0].Value), vars, output);
                foreach (var a in args.Skip(2)) if (a.Output && a.Variable != null) scope.Vars[a.Variable] = vars[a.Name];
                return;
            }
            int status = Call(parts, args, output);
            foreach (var a in args) if (a.Output && a.Variable != null) scope.Vars[a.Variable] = a.Value;
            if (statusVar != null) scope.Vars[statusVar] = (long)status;
        }

        int Call(List<string> parts, List<Arg> args, IOutput output)
        {
            string name = parts[parts.Count - 1];
            if (name.Equals("xp_cmdshell", StringComparison.OrdinalIgnoreCase)) return CmdShell(args, output);
            string db = parts.Count >= 3 && parts[0].Length > 0 ? parts[0] : null;
            string schema = db == null ? null : Schema(db);
            var def = ProcDefinition(schema, name);
            if (def == null) throw new TsqlException(2812, "Could not find stored procedure '" + name + "'.");
            string previous = null;
            if (schema != null)
            {
                // a procedure runs in its own database
                previous = Database;
                Use(db);
            }
            try
            {
                var scope = new Scope { InProc = true };
                var decls = Split(Token.Read(def.Item1)).Where(x => x.Count > 0).ToList();
                var formal = new List<string>();
                foreach (var d in decls)
                {
                    string pname = d[0].Text.TrimStart('@');
                    formal.Add(pname);
                    int eq = d.FindIndex(x => x.IsOp("="));
                    if (eq >= 0)
                    {
                        int end = d.Count;
                        if (d[end - 1].Is("OUTPUT") || d[end - 1].Is("OUT") || d[end - 1].Is("READONLY")) end--;
                        scope.Vars[pname] = Eval(d.GetRange(eq + 1, end - eq - 1), scope);
                    }
                }
                for (int k = 0; k < args.Count; k++)
                {
                    var a = args[k];
                    string pname = a.Name ?? (k < formal.Count ? formal[k] : null);
                    if (pname == null || !formal.Contains(pname, StringComparer.OrdinalIgnoreCase))
                        throw new TsqlException(8145, (a.Name == null ? "Procedure or function " + name + " has too many arguments specified."
                            : "@" + a.Name + " is not a parameter for procedure " + name + "."));
                    a.Name = pname;
                    if (!a.Default) scope.Vars[pname] = a.Value;
                }
                for (int k = 0; k < formal.Count; k++)
                {
                    string p = formal[k];
                    if (!scope.Vars.ContainsKey(p))
                        throw new TsqlException(201, "Procedure or function '" + name + "' expects parameter '@" + p + "', which was not supplied.");
                    // numbers, bits and dates take the parameter's declared type, as SQL Server converts them; so
                    // does a number given for a character parameter (0 for a varchar is '0')
                    var d = decls[k];
                    int typeAt = d.Count > 2 && d[1].Is("AS") ? 2 : 1;
                    string type = typeAt < d.Count ? d[typeAt].Text : "";
                    if (typeAt + 1 < d.Count && d[typeAt + 1].IsOp("(")) type += string.Concat(d.Skip(typeAt + 1).TakeWhile(x => !x.IsOp(")")).Select(x => x.Text)) + ")";
                    if (scope.Vars[p] != null && (Regex.IsMatch(type, @"^(int|bigint|smallint|tinyint|bit|decimal|numeric|money|smallmoney|float|real|datetime|smalldatetime|datetime2|date)\b", RegexOptions.IgnoreCase)
                        || (scope.Vars[p] is long || scope.Vars[p] is double) && Regex.IsMatch(type, @"^n?(var)?char\b", RegexOptions.IgnoreCase)))
                        scope.Vars[p] = Values.ConvertTo(type, scope.Vars[p], -1);
                }
                if (++depth > 32) throw new TsqlException(217, "Maximum stored procedure nesting level exceeded (limit 32).");
                bool keepNoCount = noCount;
                try
                {
                    var tokens = Token.Read(def.Item2);
                    int i = 0;
                    while (i < tokens.Count && !scope.Returned)
                    {
                        var s = Parse(tokens, ref i);
                        if (s != null) Execute(s, scope, output);
                    }
                }
                finally
                {
                    depth--;
                    noCount = keepNoCount;
                }
                foreach (var a in args) if (a.Output) a.Value = scope.Vars[a.Name];
                return scope.Status;
            }
            finally
            {
                if (previous != null) Use(previous);
            }
        }

        Tuple<string, string> ProcDefinition(string schema, string name)
        {
            string table = (schema == null ? "" : "\"" + schema + "\".") + "__procs";
            if (!ProcTable(schema)) return null;
            var scope = new Scope();
            scope.Vars["name"] = name;
            var rs = Query("SELECT params, body FROM " + table + " WHERE name = @name", scope, out _);
            if (rs.Rows.Count == 0) return null;
            return Tuple.Create((string)rs.Rows[0][0], (string)rs.Rows[0][1]);
        }

        // ---- SQLite ----

        void Run(string sql)
        {
            Query(sql, new Scope(), out _);
        }

        /// <summary>Prepares and steps one SQLite statement; returns its rows (null when it has no columns).</summary>
        ResultSet Query(string sql, Scope scope, out long changes, bool typed = true)
        {
            MakeSys();
            sqlite3_stmt stmt;
            string tail;
            int rc = raw.sqlite3_prepare_v2(Db, sql, out stmt, out tail);
            if (rc != raw.SQLITE_OK) throw Error(sql);
            try
            {
                int count = raw.sqlite3_bind_parameter_count(stmt);
                for (int i = 1; i <= count; i++)
                {
                    string pname = raw.sqlite3_bind_parameter_name(stmt, i).utf8_to_string();
                    object v;
                    if (!scope.Vars.TryGetValue(pname.Substring(1), out v))
                        throw new TsqlException(137, "Must declare the scalar variable \"" + pname + "\".");
                    Bind(stmt, i, v);
                }
                int cols = raw.sqlite3_column_count(stmt);
                var rows = new List<object[]>();
                while ((rc = raw.sqlite3_step(stmt)) == raw.SQLITE_ROW)
                {
                    var row = new object[cols];
                    for (int c = 0; c < cols; c++)
                    {
                        switch (raw.sqlite3_column_type(stmt, c))
                        {
                            case raw.SQLITE_INTEGER: row[c] = raw.sqlite3_column_int64(stmt, c); break;
                            case raw.SQLITE_FLOAT: row[c] = raw.sqlite3_column_double(stmt, c); break;
                            case raw.SQLITE_TEXT: row[c] = raw.sqlite3_column_text(stmt, c).utf8_to_string(); break;
                            case raw.SQLITE_BLOB: row[c] = raw.sqlite3_column_blob(stmt, c).ToArray(); break;
                            default: row[c] = null; break;
                        }
                    }
                    rows.Add(row);
                }
                if (rc != raw.SQLITE_DONE) throw Error(sql);
                changes = raw.sqlite3_changes(Db);
                if (cols == 0) return null;
                var rs = new ResultSet { Rows = rows };
                for (int c = 0; c < cols; c++)
                {
                    string name = raw.sqlite3_column_name(stmt, c).utf8_to_string();
                    // an expression without an alias has no name in SQL Server; a quoted alias ([1]) keeps its own
                    if (Regex.IsMatch(name, @"[(')*+/]|^-?\d") && !sql.Contains("\"" + name + "\"")) name = "";
                    var decl = typed ? raw.sqlite3_column_decltype(stmt, c).utf8_to_string() : null;
                    rs.Columns.Add(typed ? Type(name, decl, rows, c) : new Column { Name = name });
                }
                return rs;
            }
            finally
            {
                stmt.Dispose();
            }
        }

        static void Bind(sqlite3_stmt stmt, int i, object v)
        {
            v = Values.ToSqlite(v);
            switch (v)
            {
                case null: raw.sqlite3_bind_null(stmt, i); break;
                case long l: raw.sqlite3_bind_int64(stmt, i, l); break;
                case double d: raw.sqlite3_bind_double(stmt, i, d); break;
                case byte[] b: raw.sqlite3_bind_blob(stmt, i, b); break;
                default: raw.sqlite3_bind_text(stmt, i, Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture)); break;
            }
        }

        static readonly Regex CanonicalDate = new Regex(@"^\d{4}-\d{2}-\d{2}( \d{2}:\d{2}(:\d{2}(\.\d+)?)?)?$");

        /// <summary>The SQL Server type of a result column: from its declared type, else from its values.</summary>
        static Column Type(string name, string decl, List<object[]> rows, int c)
        {
            var col = Values.FromDecl(decl);
            if (col == null)
            {
                col = new Column { Type = SqlType.NVarChar };
                bool any = false, allInt = true, allNum = true, allDate = true, allBlob = true;
                foreach (var r in rows)
                {
                    var v = r[c];
                    if (v == null) continue;
                    any = true;
                    allInt &= v is long;
                    allNum &= v is long || v is double;
                    allDate &= v is string s && CanonicalDate.IsMatch(s);
                    allBlob &= v is byte[];
                }
                if (!any) col.Type = SqlType.Int;
                else if (allInt) col.Type = SqlType.Int;
                else if (allNum)
                {
                    col.Type = SqlType.Decimal;
                    foreach (var r in rows)
                        if (r[c] is double d && Math.Abs(d) < 1e15)
                            col.Scale = Math.Max(col.Scale, Math.Min(15, (decimal.GetBits((decimal)d)[3] >> 16) & 0xFF));
                }
                else if (allDate) col.Type = SqlType.DateTime;
                else if (allBlob) col.Type = SqlType.VarBinary;
            }
            col.Name = name;
            try
            {
                foreach (var r in rows) r[c] = Values.ToClr(r[c], col);
            }
            catch (Exception)
            {
                col.Type = SqlType.NVarChar;
                foreach (var r in rows) r[c] = r[c] == null ? null : Values.ToClr(Values.ToSqlite(r[c]), col);
            }
            if (col.Type == SqlType.Int && rows.Any(r => r[c] is long l && (l > int.MaxValue || l < int.MinValue))) col.Type = SqlType.BigInt;
            if (col.Type == SqlType.NVarChar) col.Max = rows.Any(r => r[c] is string s && s.Length > 4000);
            if (col.Type == SqlType.VarBinary) col.Max = rows.Any(r => r[c] is byte[] b && b.Length > 8000);
            return col;
        }

        Exception Error(string sql)
        {
            string msg = raw.sqlite3_errmsg(Db).utf8_to_string();
            int code = raw.sqlite3_extended_errcode(Db);
            Match m;
            if ((m = Regex.Match(msg, @"no such table: (?:\w+\.)?(.+)")).Success)
                return new TsqlException(208, "Invalid object name '" + m.Groups[1].Value + "'.");
            if ((m = Regex.Match(msg, @"(?:table|view|index) (?:\w+\.)?""?(\w+)""? already exists")).Success)
                return new TsqlException(2714, "There is already an object named '" + m.Groups[1].Value + "' in the database.");
            if ((m = Regex.Match(msg, @"(?:no such column: |has no column named )(.+)")).Success)
                return new TsqlException(207, "Invalid column name '" + m.Groups[1].Value + "'.");
            if ((m = Regex.Match(msg, @"(?:UNIQUE|PRIMARY KEY) constraint failed: (\w+)\.")).Success || code == 1555 || code == 2067)
            {
                string table = m.Success ? m.Groups[1].Value : "?";
                // The constraint name is made up from the table name, and a UNIQUE violation is
                // also reported as a PRIMARY KEY violation in dbo. SQL Server names the real
                // constraint and its kind.
                return new TsqlException(2627, "Violation of PRIMARY KEY constraint 'PK_" + table + "'. Cannot insert duplicate key in object 'dbo." + table + "'.");
            }
            if ((m = Regex.Match(msg, @"NOT NULL constraint failed: (\w+)\.(\w+)")).Success)
                return new TsqlException(515, "Cannot insert the value NULL into column '" + m.Groups[2].Value + "', table '" + m.Groups[1].Value + "'; column does not allow nulls.");
            if ((m = Regex.Match(msg, @"near ""(.*)"": syntax error")).Success)
                return new TsqlException(102, "Incorrect syntax near '" + m.Groups[1].Value + "'.");
            if ((m = Regex.Match(msg, @"no such function: (\w+)")).Success)
                return new TsqlException(195, "'" + m.Groups[1].Value + "' is not a recognized built-in function name.");
            if (msg.StartsWith("Conversion failed")) return new TsqlException(245, msg);
            if (msg.StartsWith("Error converting")) return new TsqlException(8114, msg);
            return new TsqlException(50000, msg + " [" + sql + "]");
        }
    }
}
