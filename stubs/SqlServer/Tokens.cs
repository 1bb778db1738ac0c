// Stand-in for SQL Server: splits T-SQL text into tokens (comments dropped, N'..' read as plain strings).
using System;
using System.Collections.Generic;
using System.Text;

namespace SqlServer
{
    public enum TokenKind { Word, Quoted, String, Number, Variable, Op, Blob }

    public class Token
    {
        public TokenKind Kind;
        public string Text;
        public int Line;

        public Token(TokenKind kind, string text, int line = 0) { Kind = kind; Text = text; Line = line; }

        public bool Is(string word) { return Kind == TokenKind.Word && string.Equals(Text, word, StringComparison.OrdinalIgnoreCase); }
        public bool IsOp(string op) { return Kind == TokenKind.Op && Text == op; }
        public bool IsName { get { return Kind == TokenKind.Word || Kind == TokenKind.Quoted; } }

        /// <summary>The token as SQLite reads it.</summary>
        public string Sql()
        {
            switch (Kind)
            {
                case TokenKind.Quoted: return "\"" + Text.Replace("\"", "\"\"") + "\"";
                case TokenKind.String: return "'" + Text.Replace("'", "''") + "'";
                case TokenKind.Blob: return "X'" + Text + "'";
                default: return Text;
            }
        }

        public override string ToString() { return Sql(); }

        public static string Join(IEnumerable<Token> tokens)
        {
            var sb = new StringBuilder();
            foreach (var t in tokens)
            {
                if (sb.Length > 0) sb.Append(' ');
                sb.Append(t.Sql());
            }
            return sb.ToString();
        }

        public static List<Token> Read(string sql)
        {
            var list = new List<Token>();
            int i = 0, n = sql.Length, line = 1;
            while (i < n)
            {
                char c = sql[i];
                if (c == '\n') { line++; i++; continue; }
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && i + 1 < n && sql[i + 1] == '-')
                {
                    while (i < n && sql[i] != '\n') i++;
                    continue;
                }
                if (c == '/' && i + 1 < n && sql[i + 1] == '*')
                {
                    int end = sql.IndexOf("*/", i + 2, StringComparison.Ordinal);
                    end = end < 0 ? n : end + 2;
                    for (int k = i; k < end; k++) if (sql[k] == '\n') line++;
                    i = end;
                    continue;
                }
                if ((c == 'N' || c == 'n') && i + 1 < n && sql[i + 1] == '\'') { i++; c = '\''; }
                if (c == '\'')
                {
                    var sb = new StringBuilder();
                    i++;
                    // An unclosed string takes the rest of the text here, where SQL Server reports
                    // an unclosed quotation mark.
                    while (i < n)
                    {
                        if (sql[i] == '\'')
                        {
                            if (i + 1 < n && sql[i + 1] == '\'') { sb.Append('\''); i += 2; continue; }
                            i++;
                            break;
                        }
                        if (sql[i] == '\n') line++;
                        sb.Append(sql[i++]);
                    }
                    list.Add(new Token(TokenKind.String, sb.ToString(), line));
                    continue;
                }
                // Double quotes always give a name here, while SQL Server reads them as a string
                // when QUOTED_IDENTIFIER is off.
                if (c == '[' || c == '"')
                {
                    char close = c == '[' ? ']' : '"';
                    var sb = new StringBuilder();
                    i++;
                    while (i < n)
                    {
                        if (sql[i] == close)
                        {
                            if (i + 1 < n && sql[i + 1] == close) { sb.Append(close); i += 2; continue; }
                            i++;
                            break;
                        }
                        sb.Append(sql[i++]);
                    }
                    list.Add(new Token(TokenKind.Quoted, sb.ToString(), line));
                    continue;
                }
                if (c == '0' && i + 1 < n && (sql[i + 1] == 'x' || sql[i + 1] == 'X'))
                {
                    int s = i + 2;
                    i = s;
                    while (i < n && Uri.IsHexDigit(sql[i])) i++;
                    string hex = sql.Substring(s, i - s);
                    list.Add(new Token(TokenKind.Blob, hex.Length % 2 == 1 ? "0" + hex : hex, line));
                    continue;
                }
                if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(sql[i + 1])))
                {
                    int s = i;
                    while (i < n && (char.IsDigit(sql[i]) || sql[i] == '.')) i++;
                    if (i < n && (sql[i] == 'e' || sql[i] == 'E') && i + 1 < n && (char.IsDigit(sql[i + 1]) || sql[i + 1] == '-' || sql[i + 1] == '+'))
                    {
                        i += 2;
                        while (i < n && char.IsDigit(sql[i])) i++;
                    }
                    list.Add(new Token(TokenKind.Number, sql.Substring(s, i - s), line));
                    continue;
                }
                if (c == '@' || c == '#' || c == '_' || char.IsLetter(c))
                {
                    int s = i;
                    i++;
                    while (i < n && (char.IsLetterOrDigit(sql[i]) || sql[i] == '_' || sql[i] == '@' || sql[i] == '#' || sql[i] == '$')) i++;
                    string w = sql.Substring(s, i - s);
                    list.Add(new Token(c == '@' ? TokenKind.Variable : TokenKind.Word, w, line));
                    continue;
                }
                string two = i + 1 < n ? sql.Substring(i, 2) : "";
                // Compound assignments such as += come out here as two single-character operators,
                // unlike in SQL Server, which reads each as one operator.
                if (two == "<=" || two == ">=" || two == "<>" || two == "!=" || two == "||" || two == "!<" || two == "!>")
                {
                    list.Add(new Token(TokenKind.Op, two, line));
                    i += 2;
                    continue;
                }
                list.Add(new Token(TokenKind.Op, c.ToString(), line));
                i++;
            }
            return list;
        }
    }
}
