// Stand-in for SQL Server: CREATE/ALTER/DROP DATABASE, TABLE, VIEW, INDEX and PROCEDURE on SQLite,
// and the sys.* views (sysprocesses, sysdatabases, columns, objects) the code reads.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace SqlServer
{
    public partial class Session
    {
        static readonly HashSet<string> ColumnKeywords = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "IDENTITY", "NULL", "NOT", "DEFAULT", "PRIMARY", "UNIQUE", "CONSTRAINT", "COLLATE", "CHECK", "REFERENCES",
            "ROWGUIDCOL", "FOREIGN", "SPARSE", "CLUSTERED", "NONCLUSTERED", "FILESTREAM"
        };

        void Ddl(List<Token> t, Scope scope, IOutput output)
        {
            string verb = t[0].Text.ToUpperInvariant();
            int k = 1;
            bool unique = false;
            while (k < t.Count && (t[k].Is("UNIQUE") || t[k].Is("CLUSTERED") || t[k].Is("NONCLUSTERED") || (t[k].Is("OR") && t[k + 1].Is("ALTER")) || t[k].Is("ALTER")))
            {
                unique |= t[k].Is("UNIQUE");
                k++;
            }
            string what = k < t.Count ? t[k].Text.ToUpperInvariant() : "";
            k++;
            switch (verb + " " + what)
            {
                case "CREATE DATABASE":
                {
                    string db = t[k].Text;
                    using (var c = new Microsoft.Data.Sqlite.SqliteConnection("Data Source=" + Server.PathOf(db) + ";Pooling=False")) c.Open();
                    Server.DbId(db);
                    return;
                }
                case "DROP DATABASE":
                {
                    string db = t[k].Text;
                    // Only this session's own database counts as in use here, whereas SQL Server
                    // also refuses with 3702 while any other connection uses the database.
                    if (db.Equals(Database, StringComparison.OrdinalIgnoreCase)) throw new TsqlException(3702, "Cannot drop database \"" + db + "\" because it is currently in use.");
                    if (attached.Remove(db)) Run("DETACH DATABASE \"" + db.ToLowerInvariant() + "\"");
                    System.IO.File.Delete(Server.PathOf(db));
                    return;
                }
                case "CREATE TABLE": CreateTable(t, k); return;
                case "CREATE INDEX":
                {
                    string name = t[k].Text;
                    int on = t.FindIndex(x => x.Is("ON"));
                    int open = t.FindIndex(on, x => x.IsOp("("));
                    int close = t.FindIndex(open, x => x.IsOp(")"));
                    string table = rewriter.Rewrite(t.GetRange(on + 1, open - on - 1));
                    string bare = t[open - 1].Text;
                    var cols = t.GetRange(open + 1, close - open - 1).Where(x => !x.Is("ASC") && !x.Is("DESC"));
                    // With IF NOT EXISTS, a repeated CREATE INDEX does nothing here instead of
                    // raising an error as SQL Server does. The table name goes in front because
                    // SQLite index names are unique per database.
                    Run("CREATE " + (unique ? "UNIQUE " : "") + "INDEX IF NOT EXISTS \"" + bare + "_" + name + "\" ON " + table + " (" + Token.Join(cols) + ")");
                    return;
                }
                case "DROP INDEX":
                {
                    int on = t.FindIndex(x => x.Is("ON"));
                    string name = on > 0 ? t[on + 1].Text + "_" + t[k].Text : t[t.Count - 1].Text;
                    Run("DROP INDEX IF EXISTS \"" + name + "\"");
                    return;
                }
                case "CREATE VIEW": case "ALTER VIEW":
                {
                    int asAt = t.FindIndex(k, x => x.Is("AS"));
                    string name = rewriter.Rewrite(t.GetRange(k, asAt - k));
                    if (verb == "ALTER" || t[1].Is("OR")) Run("DROP VIEW IF EXISTS " + name);
                    Run("CREATE VIEW " + name + " AS " + rewriter.Rewrite(t.GetRange(asAt + 1, t.Count - asAt - 1)));
                    return;
                }
                case "CREATE PROC": case "CREATE PROCEDURE": case "ALTER PROC": case "ALTER PROCEDURE":
                    CreateProcedure(t, k);
                    return;
                case "DROP PROC": case "DROP PROCEDURE":
                {
                    var parts = NameParts(t.GetRange(k, t.Count - k).Where(x => !x.Is("IF") && !x.Is("EXISTS")).ToList());
                    var sc = new Scope();
                    sc.Vars["name"] = parts[parts.Count - 1];
                    if (ProcTable(null)) Query("DELETE FROM __procs WHERE name = @name", sc, out _);
                    return;
                }
                case "DROP TABLE": case "DROP VIEW":
                {
                    bool ifExists = t[k].Is("IF");
                    if (ifExists) k += 2;
                    // Every table or view is dropped with IF EXISTS, even when the statement has
                    // none, so a missing one gives no error, unlike SQL Server.
                    foreach (var item in Split(t.GetRange(k, t.Count - k)))
                        Run("DROP " + what + " IF EXISTS " + rewriter.Rewrite(item));
                    return;
                }
                case "ALTER TABLE":
                {
                    int add = t.FindIndex(x => x.Is("ADD"));
                    // An ALTER TABLE that adds a constraint, or has no ADD at all (ALTER COLUMN,
                    // DROP COLUMN), does nothing and gives no error, whereas SQL Server applies
                    // it.
                    if (add < 0 || (add + 1 < t.Count && (t[add + 1].Is("CONSTRAINT") || t[add + 1].Is("PRIMARY") || t[add + 1].Is("FOREIGN") || t[add + 1].Is("UNIQUE") || t[add + 1].Is("CHECK"))))
                        return;
                    string table = rewriter.Rewrite(t.GetRange(k, add - k));
                    foreach (var item in Split(t.GetRange(add + 1, t.Count - add - 1)))
                    {
                        if (item.Count > 0 && item[0].Is("COLUMN")) item.RemoveAt(0);
                        Run("ALTER TABLE " + table + " ADD COLUMN " + ColumnDef(item, false, out _, out _));
                    }
                    return;
                }
                case "TRUNCATE TABLE":
                {
                    string table = rewriter.Rewrite(t.GetRange(k, t.Count - k));
                    // DELETE leaves the AUTOINCREMENT counter in sqlite_sequence as it was, so the
                    // identity does not restart at its seed as it does after SQL Server's TRUNCATE
                    // TABLE.
                    Run("DELETE FROM " + table);
                    return;
                }
                default:
                    // CREATE FUNCTION / TRIGGER, permissions ...: not kept
                    Console.Error.WriteLine("ignored: " + Token.Join(t.Take(6)));
                    return;
            }
        }

        bool ProcTable(string schema)
        {
            var rs = Query("SELECT count(*) FROM " + (schema == null ? "" : "\"" + schema + "\".") + "sqlite_master WHERE name = '__procs'", new Scope(), out _);
            return Convert.ToInt64(rs.Rows[0][0]) > 0;
        }

        void CreateProcedure(List<Token> t, int k)
        {
            int n = NameEnd(t, k);
            var parts = NameParts(t.GetRange(k, n - k));
            int asAt = n, depth = 0;
            for (; asAt < t.Count; asAt++)
            {
                if (t[asAt].IsOp("(")) depth++;
                else if (t[asAt].IsOp(")")) depth--;
                else if (depth == 0 && t[asAt].Is("AS")) break;
            }
            var decl = t.GetRange(n, asAt - n);
            int with = decl.FindIndex(x => x.Is("WITH"));
            if (with >= 0) decl.RemoveRange(with, decl.Count - with);
            if (decl.Count > 1 && decl[0].IsOp("(") && decl[decl.Count - 1].IsOp(")")) decl = decl.GetRange(1, decl.Count - 2);
            string schema = parts.Count >= 3 && parts[0].Length > 0 ? Schema(parts[0]) : null;
            string prefix = schema == null ? "" : "\"" + schema + "\".";
            if (!ProcTable(schema)) Run("CREATE TABLE " + prefix + "__procs (name TEXT PRIMARY KEY COLLATE NOCASE, params TEXT, body TEXT)");
            var sc = new Scope();
            sc.Vars["name"] = parts[parts.Count - 1];
            sc.Vars["params"] = Token.Join(decl);
            sc.Vars["body"] = Token.Join(t.Skip(asAt + 1));
            // INSERT OR REPLACE lets CREATE PROCEDURE overwrite an existing procedure and lets
            // ALTER PROCEDURE create a missing one, where SQL Server rejects both.
            Query("INSERT OR REPLACE INTO " + prefix + "__procs (name, params, body) VALUES (@name, @params, @body)", sc, out _);
        }

        void CreateTable(List<Token> t, int k)
        {
            int open = t.FindIndex(k, x => x.IsOp("("));
            string name = rewriter.Rewrite(t.GetRange(k, open - k));
            int depth = 0, close = open;
            for (; close < t.Count; close++)
            {
                if (t[close].IsOp("(")) depth++;
                else if (t[close].IsOp(")") && --depth == 0) break;
            }
            var items = Split(t.GetRange(open + 1, close - open - 1)).Where(x => x.Count > 0).ToList();
            bool hasIdentity = items.Any(x => x.Any(y => y.Is("IDENTITY")));
            var defs = new List<string>();
            var stored = new Dictionary<string, List<string>> { ["dates"] = new List<string>(), ["ints"] = new List<string>() };
            long seed = 1;
            foreach (var item in items)
            {
                var it = item;
                if (it[0].Is("CONSTRAINT")) it = it.Skip(2).ToList();
                if (it[0].Is("PRIMARY") || it[0].Is("UNIQUE"))
                {
                    int o = it.FindIndex(x => x.IsOp("("));
                    int c = it.FindIndex(o, x => x.IsOp(")"));
                    var cols = it.GetRange(o + 1, c - o - 1).Where(x => !x.Is("ASC") && !x.Is("DESC"));
                    defs.Add((it[0].Is("PRIMARY") && !hasIdentity ? "PRIMARY KEY" : "UNIQUE") + " (" + Token.Join(cols) + ")");
                    continue;
                }
                // Table-level FOREIGN KEY and CHECK constraints are dropped, and ColumnDef skips
                // the column-level ones, so SQLite enforces none of them, unlike SQL Server.
                if (it[0].Is("FOREIGN") || it[0].Is("CHECK") || it[0].Is("INDEX")) continue;
                long s;
                bool identity;
                string def = ColumnDef(it, hasIdentity, out identity, out s);
                defs.Add(def);
                int end = def.IndexOf('"', 1) + 1;
                string column = def.Substring(0, end), type = def.Substring(end);
                if (def.Contains(" COLLATE DT"))
                {
                    bool dateOnly = System.Text.RegularExpressions.Regex.IsMatch(type, @"^\s*date\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
                    stored["dates"].Add(column + " = __date(" + column + (dateOnly ? ", 1)" : ", 0)"));
                }
                else if (System.Text.RegularExpressions.Regex.IsMatch(type, @"^\s*(big|small|tiny)?int\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase))
                    stored["ints"].Add(column + " = CASE WHEN trim(" + column + ") = '' THEN 0 ELSE " + column + " END");
                if (identity) seed = s;
            }
            Run("CREATE TABLE " + name + " (" + string.Join(", ", defs) + ")");
            foreach (var kind in stored.Where(k => k.Value.Count > 0))
            {
                // dates are kept in one text form ('yyyy-MM-dd HH:mm:ss.fff'), whatever form the statement wrote, and ''
                // written into an int column as 0, as SQL Server converts it
                int dot = name.LastIndexOf('.');
                string schema = dot < 0 ? "" : name.Substring(0, dot).Trim() + ".";
                string table = name.Substring(dot + 1).Trim();
                var cols = kind.Value.Select(d => d.Substring(0, d.IndexOf(" = "))).ToList();
                string set = "UPDATE " + table + " SET " + string.Join(", ", kind.Value) + " WHERE rowid = NEW.rowid; END";
                Run("CREATE TRIGGER " + schema + "\"" + table.Trim('"') + "__" + kind.Key + "_i\" AFTER INSERT ON " + table + " BEGIN " + set);
                Run("CREATE TRIGGER " + schema + "\"" + table.Trim('"') + "__" + kind.Key + "_u\" AFTER UPDATE OF " + string.Join(", ", cols) + " ON " + table + " BEGIN " + set);
            }
            if (seed != 1)
            {
                string schema = name.Contains(".") ? name.Substring(0, name.IndexOf('.')).Trim() + "." : "";
                string bare = name.Substring(name.LastIndexOf('.') + 1).Trim().Trim('"');
                var sc = new Scope();
                sc.Vars["t"] = bare;
                sc.Vars["s"] = seed - 1;
                Query("INSERT INTO " + schema + "sqlite_sequence (name, seq) VALUES (@t, @s)", sc, out _);
            }
        }

        /// <summary>A T-SQL column definition in SQLite's form; the declared type is kept for result types.</summary>
        string ColumnDef(List<Token> it, bool tableHasIdentity, out bool identity, out long seed)
        {
            identity = false;
            seed = 1;
            var sb = new StringBuilder(it[0].Kind == TokenKind.Quoted ? it[0].Sql() : "\"" + it[0].Text + "\"");
            int i = 1;
            var type = new StringBuilder();
            for (; i < it.Count && !(it[i].Kind == TokenKind.Word && ColumnKeywords.Contains(it[i].Text)); i++)
            {
                if (it[i].Is("max")) continue;
                if (type.Length > 0 && it[i].IsName && (it[i - 1].IsName)) type.Append(' ');
                type.Append(it[i].Text);
            }
            string typeText = type.ToString().Replace("()", "");
            var rest = new StringBuilder();
            while (i < it.Count)
            {
                var tk = it[i];
                if (tk.Is("IDENTITY"))
                {
                    identity = true;
                    i++;
                    if (i < it.Count && it[i].IsOp("("))
                    {
                        // Only the seed is read, and the increment of IDENTITY(seed, increment) is
                        // ignored, so ids step by 1 whatever increment SQL Server would use.
                        long.TryParse(it[i + 1].Text, out seed);
                        while (i < it.Count && !it[i].IsOp(")")) i++;
                        i++;
                    }
                    continue;
                }
                if (tk.Is("NOT") && i + 1 < it.Count && it[i + 1].Is("NULL")) { rest.Append(" NOT NULL"); i += 2; continue; }
                if (tk.Is("NULL")) { i++; continue; }
                if (tk.Is("CONSTRAINT")) { i += 2; continue; }
                if (tk.Is("PRIMARY"))
                {
                    if (!identity) rest.Append(tableHasIdentity ? " UNIQUE" : " PRIMARY KEY");
                    i += 2;
                    continue;
                }
                if (tk.Is("UNIQUE")) { rest.Append(" UNIQUE"); i++; continue; }
                if (tk.Is("DEFAULT"))
                {
                    int j = ++i, depth = 0;
                    while (j < it.Count && (depth > 0 || !(it[j].Kind == TokenKind.Word && ColumnKeywords.Contains(it[j].Text))))
                    {
                        if (it[j].IsOp("(")) depth++;
                        else if (it[j].IsOp(")")) depth--;
                        j++;
                    }
                    rest.Append(" DEFAULT (" + rewriter.Rewrite(it.GetRange(i, j - i)) + ")");
                    i = j;
                    continue;
                }
                if (tk.Is("CHECK") || tk.Is("REFERENCES"))
                {
                    i++;
                    int depth = 0;
                    while (i < it.Count && (depth > 0 || !(it[i].Kind == TokenKind.Word && ColumnKeywords.Contains(it[i].Text) && !it[i].Is("NULL"))))
                    {
                        if (it[i].IsOp("(")) depth++;
                        else if (it[i].IsOp(")")) depth--;
                        i++;
                    }
                    continue;
                }
                // The declared collation is dropped, and text columns get CI below instead of the
                // collation that SQL Server would use.
                if (tk.Is("COLLATE")) { i += 2; continue; }
                i++;
            }
            // An IDENTITY column always becomes SQLite's INTEGER PRIMARY KEY and loses its
            // declared type. In SQL Server it keeps its type and need not be the key.
            if (identity) return sb + " INTEGER PRIMARY KEY AUTOINCREMENT";
            sb.Append(' ').Append(typeText);
            if (Values.IsTextType(typeText)) sb.Append(" COLLATE CI");
            else if (Values.IsDateType(typeText)) sb.Append(" COLLATE DT");
            return sb.ToString() + rest;
        }

        // ---- sys.* ----

        void MakeSys()
        {
            if (needSys.Count == 0) return;
            var names = needSys.ToList();
            needSys.Clear();
            foreach (var n in names)
            {
                switch (n)
                {
                    case "sys_sysprocesses":
                        Run("CREATE TEMP TABLE IF NOT EXISTS sys_sysprocesses (spid INTEGER, dbid INTEGER, hostname TEXT COLLATE CI, "
                            + "hostprocess TEXT COLLATE CI, program_name TEXT COLLATE CI, loginame TEXT COLLATE CI, status TEXT, login_time TEXT)");
                        Run("DELETE FROM sys_sysprocesses");
                        foreach (var s in Server.Sessions)
                        {
                            var sc = new Scope();
                            sc.Vars["spid"] = (long)s.Spid;
                            sc.Vars["dbid"] = Server.DbId(s.Database ?? "master");
                            sc.Vars["host"] = s.HostName;
                            sc.Vars["pid"] = s.HostProcess.ToString();
                            sc.Vars["prog"] = s.Program;
                            sc.Vars["login"] = s.Login;
                            // Status is always 'runnable' and login_time is the time of this
                            // query, whereas SQL Server shows each session's actual state and
                            // login time.
                            Query("INSERT INTO sys_sysprocesses VALUES (@spid, @dbid, @host, @pid, @prog, @login, 'runnable', GETDATE())", sc, out _);
                        }
                        break;
                    case "sys_sysdatabases": case "sys_databases":
                        Run("CREATE TEMP TABLE IF NOT EXISTS " + n + " (dbid INTEGER, database_id INTEGER, name TEXT COLLATE CI, state INTEGER DEFAULT 0)");
                        Run("DELETE FROM " + n);
                        foreach (var db in Server.Databases())
                        {
                            var sc = new Scope();
                            sc.Vars["id"] = Server.DbId(db);
                            sc.Vars["name"] = db;
                            Query("INSERT INTO " + n + " (dbid, database_id, name) VALUES (@id, @id, @name)", sc, out _);
                        }
                        break;
                    case "sys_columns":
                        if (sysMade.Add(n))
                            Run("CREATE TEMP VIEW IF NOT EXISTS sys_columns AS SELECT m.rowid AS object_id, p.name COLLATE CI AS name, p.cid + 1 AS column_id "
                                + "FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table', 'view')");
                        break;
                    case "information_schema_tables":
                        if (sysMade.Add(n))
                            Run("CREATE TEMP VIEW IF NOT EXISTS information_schema_tables AS SELECT DB_NAME() AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, "
                                + "name COLLATE CI AS TABLE_NAME, CASE type WHEN 'view' THEN 'VIEW' ELSE 'BASE TABLE' END AS TABLE_TYPE "
                                + "FROM main.sqlite_master WHERE type IN ('table', 'view') AND name NOT LIKE 'sqlite%' AND name <> '__procs'");
                        break;
                    case "information_schema_columns":
                        if (sysMade.Add(n))
                            Run("CREATE TEMP VIEW IF NOT EXISTS information_schema_columns AS SELECT DB_NAME() AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, "
                                + "m.name COLLATE CI AS TABLE_NAME, p.name COLLATE CI AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, p.type AS DATA_TYPE "
                                + "FROM main.sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type IN ('table', 'view')");
                        break;
                    default:
                        if (sysMade.Add(n))
                            Run("CREATE TEMP VIEW IF NOT EXISTS " + n + " AS SELECT rowid AS object_id, rowid AS id, name COLLATE CI AS name, "
                                + "CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS type, CASE type WHEN 'view' THEN 'V' ELSE 'U' END AS xtype "
                                + "FROM main.sqlite_master WHERE type IN ('table', 'view')");
                        break;
                }
            }
        }
    }
}
