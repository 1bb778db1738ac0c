// Stand-in for SQL Server: rewrites one T-SQL statement (SELECT, INSERT, UPDATE, DELETE or an
// expression) into SQLite's dialect: names, TOP, CONVERT/CAST, ISNULL, DATEADD..., string +.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace SqlServer
{
    public class Rewriter
    {
        static readonly HashSet<string> SysObjects = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "sysprocesses", "sysdatabases", "databases", "columns", "objects", "tables", "sysobjects" };

        static readonly HashSet<string> Keywords = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "ON", "AS", "JOIN", "INNER", "LEFT", "RIGHT", "OUTER", "FULL",
            "CROSS", "GROUP", "ORDER", "BY", "HAVING", "UNION", "ALL", "DISTINCT", "WHEN", "THEN", "ELSE", "END", "LIKE",
            "IN", "IS", "BETWEEN", "SET", "VALUES", "INTO", "UPDATE", "INSERT", "DELETE", "ASC", "DESC", "LIMIT", "EXISTS",
            "TOP", "CASE", "ESCAPE", "COLLATE", "OFFSET", "EXCEPT", "INTERSECT", "WITH", "DEFAULT"
        };

        readonly Session session;

        public Rewriter(Session session) { this.session = session; }

        public string Rewrite(List<Token> input)
        {
            var t = new List<Token>(input);
            Names(t);
            Functions(t);
            Top(t);
            if (t.Count > 1 && t[0].Is("DELETE") && !t[1].Is("FROM")) t.Insert(1, new Token(TokenKind.Word, "FROM"));
            if (t.Count > 0 && t[0].Is("UPDATE")) UpdateFrom(t);
            if (t.Count > 0 && t[0].Is("INSERT") && t.Count > 1 && !t[1].Is("INTO")) t.Insert(1, new Token(TokenKind.Word, "INTO"));
            int pos = 0;
            var tree = Tree(t, ref pos, null);
            return Render(tree);
        }

        // ---- names: dbo., db.dbo.x, db..x, sys.x, [brackets] ----

        void Names(List<Token> t)
        {
            for (int i = 0; i < t.Count; i++)
            {
                if (!t[i].IsName || (i > 0 && t[i - 1].IsOp("."))) continue;
                var parts = new List<Token> { t[i] };
                int j = i;
                while (j + 1 < t.Count && t[j + 1].IsOp("."))
                {
                    if (j + 2 < t.Count && (t[j + 2].IsName || t[j + 2].IsOp("*"))) { parts.Add(t[j + 2]); j += 2; }
                    else if (j + 2 < t.Count && t[j + 2].IsOp(".")) { parts.Add(null); j += 1; }
                    else break;
                }
                if (parts.Count < 2) continue;
                var result = Name(parts);
                if (result == null) { i = j; continue; }
                var tokens = new List<Token>();
                foreach (var p in result)
                {
                    if (tokens.Count > 0) tokens.Add(new Token(TokenKind.Op, "."));
                    tokens.Add(p);
                }
                t.RemoveRange(i, j - i + 1);
                t.InsertRange(i, tokens);
                i += tokens.Count - 1;
            }
        }

        List<Token> Name(List<Token> parts)
        {
            if (parts[0] != null && parts[0].Text.Equals("dbo", StringComparison.OrdinalIgnoreCase))
                return parts.Skip(1).ToList();
            if (parts.Count == 2 && parts[0].Text.Equals("sys", StringComparison.OrdinalIgnoreCase) && SysObjects.Contains(parts[1].Text))
                return new List<Token> { SysName(parts[1].Text) };
            if (parts.Count == 2 && parts[0].Text.Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase)
                && (parts[1].Text.Equals("TABLES", StringComparison.OrdinalIgnoreCase) || parts[1].Text.Equals("COLUMNS", StringComparison.OrdinalIgnoreCase)))
            {
                string n = "information_schema_" + parts[1].Text.ToLowerInvariant();
                session.NeedSys(n);
                return new List<Token> { Word(n) };
            }
            if (parts.Count >= 3 && parts[0] != null && (parts[1] == null || parts[1].Text.Equals("dbo", StringComparison.OrdinalIgnoreCase)))
            {
                var rest = parts.Skip(2).ToList();
                if (SysObjects.Contains(rest[0].Text) && rest[0].Text.StartsWith("sys", StringComparison.OrdinalIgnoreCase))
                {
                    rest[0] = SysName(rest[0].Text);
                    return rest;
                }
                string schema = session.Schema(parts[0].Text);
                if (schema != null) rest.Insert(0, new Token(TokenKind.Quoted, schema));
                return rest;
            }
            return null;
        }

        Token SysName(string name)
        {
            string n = "sys_" + name.ToLowerInvariant();
            session.NeedSys(n);
            return new Token(TokenKind.Word, n);
        }

        // ---- functions ----

        static int Close(List<Token> t, int open)
        {
            int depth = 0;
            for (int i = open; i < t.Count; i++)
            {
                if (t[i].IsOp("(")) depth++;
                else if (t[i].IsOp(")") && --depth == 0) return i;
            }
            throw new TsqlException(102, "Incorrect syntax near '('.");
        }

        internal static Token Word(string text) { return new Token(TokenKind.Word, text); }

        void Functions(List<Token> t)
        {
            for (int i = 0; i < t.Count; i++)
            {
                var tk = t[i];
                if (tk.Kind == TokenKind.Variable && tk.Text.StartsWith("@@"))
                {
                    string v = tk.Text.Substring(2).ToUpperInvariant();
                    // @@VERSION is a fixed text and @@SERVERNAME is the machine name here. Any
                    // other @@ name, @@TRANCOUNT and @@ERROR among them, becomes the number 0,
                    // whereas SQL Server gives each its live value.
                    if (v == "IDENTITY") t[i] = Word("last_insert_rowid()");
                    else if (v == "ROWCOUNT") t[i] = Word("changes()");
                    else if (v == "SPID") t[i] = Word(session.Spid.ToString());
                    else if (v == "VERSION") t[i] = new Token(TokenKind.String, "Microsoft SQL Server 2016 (SQLite stand-in)");
                    else if (v == "SERVERNAME") t[i] = new Token(TokenKind.String, Environment.MachineName);
                    else t[i] = Word("0");
                    continue;
                }
                if (tk.Is("CURRENT_TIMESTAMP")) { t[i] = Word("GETDATE()"); continue; }
                if (tk.Kind != TokenKind.Word || i + 1 >= t.Count || !t[i + 1].IsOp("(")) continue;
                if (i > 0 && t[i - 1].IsOp(".")) continue;
                string f = tk.Text.ToUpperInvariant();
                int open = i + 1;
                switch (f)
                {
                    case "ISNULL": t[i] = Word("IFNULL"); break;
                    case "LEFT": case "RIGHT": t[i] = Word("__" + f.ToLowerInvariant()); break;
                    case "COUNT_BIG": t[i] = Word("COUNT"); break;
                    case "SCOPE_IDENTITY":
                        t[i] = Word("last_insert_rowid"); break;
                    case "DATEADD": case "DATEDIFF": case "DATEPART": case "DATENAME":
                        if (t[open + 1].Kind == TokenKind.Word) t[open + 1] = new Token(TokenKind.String, t[open + 1].Text);
                        break;
                    case "CONVERT":
                    {
                        int close = Close(t, open), comma = open + 1, depth = 0;
                        for (; comma < close; comma++)
                        {
                            if (t[comma].IsOp("(")) depth++;
                            else if (t[comma].IsOp(")")) depth--;
                            else if (depth == 0 && t[comma].IsOp(",")) break;
                        }
                        string type = string.Concat(t.Skip(open + 1).Take(comma - open - 1).Select(x => x.Text));
                        t.RemoveRange(open + 1, comma - open - 1);
                        t.Insert(open + 1, new Token(TokenKind.String, type));
                        t[i] = Word("__convert");
                        DateCollation(t, open, type);
                        break;
                    }
                    case "CAST":
                    {
                        int close = Close(t, open), asAt = -1, depth = 0;
                        for (int k = open + 1; k < close; k++)
                        {
                            if (t[k].IsOp("(")) depth++;
                            else if (t[k].IsOp(")")) depth--;
                            else if (depth == 0 && t[k].Is("AS")) asAt = k;
                        }
                        if (asAt < 0) break;
                        string type = string.Concat(t.Skip(asAt + 1).Take(close - asAt - 1).Select(x => x.Text));
                        t.RemoveRange(asAt, close - asAt);
                        var expr = t.GetRange(open + 1, asAt - open - 1);
                        t.RemoveRange(open + 1, asAt - open - 1);
                        t.InsertRange(open + 1, new[] { new Token(TokenKind.String, type), new Token(TokenKind.Op, ",") }.Concat(expr));
                        t[i] = Word("__convert");
                        DateCollation(t, open, type);
                        break;
                    }
                    case "OBJECT_ID":
                    {
                        int close = Close(t, open);
                        if (t[open + 1].Kind != TokenKind.String) break;
                        var parts = t[open + 1].Text.Split('.').Select(p => p.Trim('[', ']')).ToList();
                        string schema = parts.Count >= 3 ? session.Schema(parts[0]) : null;
                        string master = (schema == null ? "" : "\"" + schema + "\".") + "sqlite_master";
                        t.RemoveRange(i, close - i + 1);
                        // Only tables and views listed in sqlite_master are found, and the id is
                        // that row's rowid. A procedure name therefore gives null here, unlike SQL
                        // Server, where OBJECT_ID returns an id for procedures too.
                        t.Insert(i, Word("(SELECT rowid FROM " + master + " WHERE name = " + new Token(TokenKind.String, parts[parts.Count - 1]).Sql()
                            + " COLLATE NOCASE AND type IN ('table','view'))"));
                        break;
                    }
                }
            }
        }

        /// <summary>A converted date compares as a date, whatever text form the other side has.</summary>
        static void DateCollation(List<Token> t, int open, string type)
        {
            if (!Values.IsDateType(type)) return;
            int close = Close(t, open);
            t.InsertRange(close + 1, new[] { Word("COLLATE"), Word("DT") });
        }

        // ---- TOP n / TOP (n) ----

        static void Top(List<Token> t)
        {
            for (int i = 0; i < t.Count; i++)
            {
                if (!(t[i].Is("SELECT") || t[i].Is("UPDATE") || t[i].Is("DELETE"))) continue;
                int k = i + 1;
                if (k < t.Count && (t[k].Is("DISTINCT") || t[k].Is("ALL"))) k++;
                if (k >= t.Count || !t[k].Is("TOP")) continue;
                int end = k + 2;
                List<Token> count;
                if (t[k + 1].IsOp("("))
                {
                    int close = Close(t, k + 1);
                    count = t.GetRange(k + 1, close - k);
                    end = close + 1;
                }
                else count = new List<Token> { t[k + 1] };
                // PERCENT is dropped, so TOP 10 PERCENT returns at most 10 rows rather than ten
                // percent of the rows, as SQL Server would.
                if (end < t.Count && t[end].Is("PERCENT")) end++;
                // WITH TIES is dropped, so rows that tie with the last row under the ORDER BY are
                // not added, as SQL Server adds them.
                if (end + 1 < t.Count && t[end].Is("WITH") && t[end + 1].Is("TIES")) end += 2;
                t.RemoveRange(k, end - k);
                // For UPDATE and DELETE the TOP clause is removed with no LIMIT in its place.
                // Every matching row then changes, whereas SQL Server changes at most n rows.
                if (!t[i].Is("SELECT")) continue;
                int depth = 0, at = t.Count;
                for (int j = i + 1; j < t.Count; j++)
                {
                    if (t[j].IsOp("(")) depth++;
                    else if (t[j].IsOp(")") && --depth < 0) { at = j; break; }
                    else if (depth == 0 && t[j].IsOp(";")) { at = j; break; }
                }
                t.Insert(at, Word("LIMIT"));
                t.InsertRange(at + 1, count);
            }
        }

        // ---- UPDATE t SET ... FROM ... ----

        static void UpdateFrom(List<Token> t)
        {
            int set = -1, from = -1, where = -1, depth = 0;
            for (int i = 1; i < t.Count; i++)
            {
                if (t[i].IsOp("(")) depth++;
                else if (t[i].IsOp(")")) depth--;
                else if (depth == 0 && set < 0 && t[i].Is("SET")) set = i;
                else if (depth == 0 && set > 0 && from < 0 && t[i].Is("FROM")) from = i;
                else if (depth == 0 && from > 0 && where < 0 && t[i].Is("WHERE")) where = i;
            }
            if (set < 0) return;
            // SET t.col = ... : SQLite takes bare column names
            depth = 0;
            int stop = from > 0 ? from : where > 0 ? where : t.Count;
            for (int i = set + 1; i + 2 < stop; i++)
            {
                if (t[i].IsOp("(")) depth++;
                else if (t[i].IsOp(")")) depth--;
                else if (depth == 0 && (i == set + 1 || t[i - 1].IsOp(",")) && t[i].IsName && t[i + 1].IsOp("."))
                {
                    int j = i;
                    while (j + 2 < stop && t[j + 1].IsOp(".") && t[j + 2].IsName) j += 2;
                    if (j + 1 < stop && t[j + 1].IsOp("="))
                    {
                        t.RemoveRange(i, j - i);
                        stop -= j - i;
                        if (from > 0) from -= j - i;
                        if (where > 0) where -= j - i;
                    }
                }
            }
            if (from < 0) return;
            var target = t.GetRange(1, set - 1);
            string targetText = Token.Join(target);
            var fromPart = where > 0 ? t.GetRange(from + 1, where - from - 1) : t.GetRange(from + 1, t.Count - from - 1);
            // the target may be an alias given in the FROM list
            bool inFrom = false;
            for (int i = 0; i < fromPart.Count; i++)
            {
                int n = target.Count;
                if (i + n <= fromPart.Count && Token.Join(fromPart.GetRange(i, n)).Equals(targetText, StringComparison.OrdinalIgnoreCase)
                    && (i == 0 || !fromPart[i - 1].IsOp(".")) && (i + n == fromPart.Count || !fromPart[i + n].IsOp(".")))
                {
                    inFrom = true;
                    if (n == 1 && i > 0 && fromPart[i - 1].IsName && !Keywords.Contains(fromPart[i - 1].Text))
                    {
                        int s = i - 1;
                        while (s >= 2 && fromPart[s - 1].IsOp(".")) s -= 2;
                        t.RemoveRange(1, set - 1);
                        t.InsertRange(1, fromPart.GetRange(s, i - s - (i - 1 > s && fromPart[i - 1].Is("AS") ? 1 : 0)));
                        int shift = (i - s) - (set - 1);
                        set += shift; from += shift; if (where > 0) where += shift;
                    }
                    else if (n == 1 && i > 1 && fromPart[i - 1].Is("AS"))
                    {
                        int s = i - 2;
                        while (s >= 2 && fromPart[s - 1].IsOp(".")) s -= 2;
                        t.RemoveRange(1, set - 1);
                        t.InsertRange(1, fromPart.GetRange(s, i - 1 - s));
                        int shift = (i - 1 - s) - (set - 1);
                        set += shift; from += shift; if (where > 0) where += shift;
                    }
                    break;
                }
            }
            if (!inFrom) return;
            if (target.Count == 1 && !Token.Join(t.GetRange(1, set - 1)).Equals(targetText, StringComparison.OrdinalIgnoreCase))
            {
                // alias.column in the SET list names the target table itself
                var table = t[set - 1];
                for (int i = set + 1; i < from; i++)
                    if (t[i].IsName && t[i].Text.Equals(target[0].Text, StringComparison.OrdinalIgnoreCase) && i + 1 < from && t[i + 1].IsOp(".")) t[i] = table;
            }
            var tail = t.GetRange(from, t.Count - from);
            t.RemoveRange(from, t.Count - from);
            t.Add(Word("WHERE rowid IN (SELECT " + targetText + ".rowid"));
            t.AddRange(tail);
            t.Add(Word(")"));
        }

        // ---- expression tree: string + becomes __add(a, b) ----

        class Node
        {
            public Token Token;
            public List<Node> Children;
            public Token Open, Close;
            public bool IsGroup { get { return Children != null; } }
        }

        static List<Node> Tree(List<Token> t, ref int pos, string close)
        {
            var list = new List<Node>();
            while (pos < t.Count)
            {
                var tk = t[pos];
                if (close != null && ((close == ")" && tk.IsOp(")")) || (close == "END" && tk.Is("END")))) return list;
                pos++;
                if (tk.IsOp("(") || tk.Is("CASE"))
                {
                    var node = new Node { Open = tk, Children = Tree(t, ref pos, tk.IsOp("(") ? ")" : "END") };
                    if (pos < t.Count) node.Close = t[pos++];
                    list.Add(node);
                }
                else list.Add(new Node { Token = tk });
            }
            return list;
        }

        static bool IsBinary(Node n)
        {
            if (n.IsGroup || n.Token.Kind != TokenKind.Op) return false;
            string s = n.Token.Text;
            return s == "+" || s == "-" || s == "*" || s == "/" || s == "%" || s == "&" || s == "|" || s == "^" || s == "||";
        }

        /// <summary>Length of the primary starting at i (0 if none): literal, variable, name chain, call, group.</summary>
        static int Primary(List<Node> l, int i)
        {
            if (i >= l.Count) return 0;
            var n = l[i];
            int start = i;
            if (!n.IsGroup && n.Token.Kind == TokenKind.Op && (n.Token.Text == "-" || n.Token.Text == "+" || n.Token.Text == "~"))
            {
                int p = Primary(l, i + 1);
                return p == 0 ? 0 : p + 1;
            }
            if (n.IsGroup) return 1;
            var k = n.Token.Kind;
            if (k == TokenKind.Number || k == TokenKind.String || k == TokenKind.Variable || k == TokenKind.Blob) return 1;
            if (n.Token.Is("NULL")) return 1;
            if (k == TokenKind.Word && Keywords.Contains(n.Token.Text)) return 0;
            if (k != TokenKind.Word && k != TokenKind.Quoted) return 0;
            i++;
            while (i + 1 < l.Count && !l[i].IsGroup && l[i].Token.IsOp(".") && !l[i + 1].IsGroup) i += 2;
            if (i < l.Count && l[i].IsGroup && l[i].Open.IsOp("(")) i++;
            return i - start;
        }

        static string Render(List<Node> l)
        {
            var sb = new StringBuilder();
            int i = 0;
            while (i < l.Count)
            {
                int p = Primary(l, i);
                if (p == 0)
                {
                    Append(sb, RenderNode(l[i]));
                    i++;
                    continue;
                }
                // expression: primary (binop primary)*
                var terms = new List<string> { RenderRange(l, i, i + p) };
                var ops = new List<string>();
                int j = i + p;
                bool plus = false;
                while (j < l.Count && IsBinary(l[j]))
                {
                    int q = Primary(l, j + 1);
                    if (q == 0) break;
                    string op = l[j].Token.Text;
                    if (op == "+") plus = true;
                    ops.Add(op);
                    terms.Add(RenderRange(l, j + 1, j + 1 + q));
                    j += 1 + q;
                }
                if (!plus)
                {
                    Append(sb, RenderRange(l, i, j));
                }
                else
                {
                    // '*', '/', '%' bind tighter: gather them into the terms of the + / - chain
                    var sums = new List<string>();
                    var sumOps = new List<string>();
                    string cur = terms[0];
                    for (int k = 0; k < ops.Count; k++)
                    {
                        if (ops[k] == "+" || ops[k] == "-") { sums.Add(cur); sumOps.Add(ops[k]); cur = terms[k + 1]; }
                        else cur = cur + " " + ops[k] + " " + terms[k + 1];
                    }
                    sums.Add(cur);
                    string acc = sums[0];
                    for (int k = 0; k < sumOps.Count; k++)
                        acc = sumOps[k] == "+" ? "__add(" + acc + ", " + sums[k + 1] + ")" : "(" + acc + " - " + sums[k + 1] + ")";
                    Append(sb, acc);
                }
                i = j;
            }
            return sb.ToString();
        }

        static string RenderRange(List<Node> l, int from, int to)
        {
            var sb = new StringBuilder();
            for (int i = from; i < to; i++) Append(sb, RenderNode(l[i]));
            return sb.ToString();
        }

        static string RenderNode(Node n)
        {
            if (!n.IsGroup) return n.Token.Sql();
            return n.Open.Sql() + " " + Render(n.Children) + " " + (n.Close == null ? "" : n.Close.Sql());
        }

        static void Append(StringBuilder sb, string s)
        {
            if (sb.Length > 0) sb.Append(' ');
            sb.Append(s);
        }
    }
}
