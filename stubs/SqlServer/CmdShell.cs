// Stand-in for SQL Server: xp_cmdshell, which runs a command of the database server's shell. Only the
// commands the demo procedures send are known: bcp (a query's rows out to a file, a file's lines into a
// table; character form, -t field terminator, an empty text written as the character 0 and NULL as
// nothing), mkdir and move. A Windows path X:\a\b is /a/b here.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace SqlServer
{
    public partial class Session
    {
        /// <summary>Runs the command; its lines come back as rows of one column "output", ended by a NULL row.</summary>
        int CmdShell(List<Arg> args, IOutput output)
        {
            var lines = new List<string>();
            var words = Regex.Matches(Convert.ToString(args[0].Value), "\"[^\"]*\"|\\S+").Cast<Match>()
                .Select(m => m.Value.Trim('"')).ToList();
            int status = 0;
            string verb = words.Count > 0 ? words[0].ToLowerInvariant() : "";
            // Only bcp, mkdir and move are carried out. Any other command, or one of these with
            // too few words, gives the shell's not-recognized lines and status 1, whereas the real
            // xp_cmdshell hands the whole string to the Windows shell.
            if (verb == "bcp" && words.Count > 3) status = Bcp(words, lines);
            else if (verb == "mkdir" && words.Count > 1)
            {
                string dir = HostPath(words[1]);
                if (Directory.Exists(dir)) { lines.Add("Ya existe el subdirectorio o el archivo " + words[1] + "."); status = 1; }
                else Directory.CreateDirectory(dir);
            }
            else if (verb == "move" && words.Count > 2)
            {
                string from = HostPath(words[1]), to = HostPath(words[2]);
                if (Directory.Exists(to)) to = Path.Combine(to, Path.GetFileName(from));
                if (!File.Exists(from)) { lines.Add("El sistema no puede encontrar el archivo especificado."); status = 1; }
                else
                {
                    File.Delete(to);
                    File.Move(from, to);
                    lines.Add("        1 archivo(s) movido(s).");
                }
            }
            else
            {
                lines.Add("\"" + verb + "\" no se reconoce como un comando interno o externo,");
                lines.Add("programa o archivo por lotes ejecutable.");
                status = 1;
            }
            if (args.Count > 1 && Convert.ToString(args[1].Value).Equals("no_output", StringComparison.OrdinalIgnoreCase)) return status;
            var rs = new ResultSet();
            rs.Columns.Add(new Column { Name = "output", Type = SqlType.NVarChar });
            foreach (var l in lines) rs.Rows.Add(new object[] { l });
            rs.Rows.Add(new object[] { null });
            output.Rows(rs);
            return status;
        }

        static string HostPath(string path)
        {
            return Regex.Replace(path, "^[A-Za-z]:", "").Replace('\\', '/');
        }

        /// <summary>bcp "query" queryout file | bcp table in file, -c -t sep (other options are ignored).</summary>
        int Bcp(List<string> w, List<string> lines)
        {
            string sep = "\t", file = HostPath(w[3]);
            for (int k = 4; k < w.Count; k++)
                if (w[k].StartsWith("-t")) sep = w[k].Length > 2 ? w[k].Substring(2) : w[++k];
            bool queryout = w[2].Equals("queryout", StringComparison.OrdinalIgnoreCase);
            if (!queryout && !File.Exists(file))
            {
                lines.Add("SQLState = S1000, NativeError = 0");
                lines.Add("Error = Unable to open BCP host data-file");
                return 1;
            }
            lines.Add("Starting copy...");
            int copied = 0;
            if (queryout)
            {
                // The query runs on this session's own connection and current database, whereas
                // real bcp is a separate program that logs in on its own connection.
                var rs = Query(rewriter.Rewrite(Token.Read(w[1])), new Scope(), out _);
                using (var f = new StreamWriter(file))
                    foreach (var row in rs.Rows)
                    {
                        f.WriteLine(string.Join(sep, row.Select(v => v is DateTime d ? d.ToString("yyyy-MM-dd HH:mm:ss.fff") : "".Equals(v) ? "\0" : Convert.ToString(v, CultureInfo.InvariantCulture))));
                        copied++;
                    }
            }
            else
            {
                var cols = Query(rewriter.Rewrite(Token.Read("SELECT * FROM " + w[1] + " WHERE 1 = 0")), new Scope(), out _).Columns;
                string insert = "INSERT INTO " + w[1] + " (" + string.Join(", ", cols.Select(c => "[" + c.Name + "]"))
                    + ") VALUES (" + string.Join(", ", cols.Select((c, i) => "@p" + i)) + ")";
                foreach (var line in File.ReadAllLines(file))
                {
                    var scope = new Scope();
                    var fields = line.Split(new[] { sep }, StringSplitOptions.None);
                    for (int i = 0; i < cols.Count; i++) scope.Vars["p" + i] = i < fields.Length && fields[i] != "" ? fields[i].Replace("\0", "") : null;
                    try
                    {
                        Query(rewriter.Rewrite(Token.Read(insert)), scope, out _);
                        copied++;
                    }
                    catch (TsqlException e)
                    {
                        lines.Add("SQLState = 23000, NativeError = " + e.Number);
                        lines.Add("Error = " + e.Message);
                    }
                }
            }
            lines.Add(copied + " rows copied.");
            return 0;
        }
    }
}
