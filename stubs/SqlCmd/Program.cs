// Stands in for Microsoft's sqlcmd.exe as SQLDataBaseUpdate calls it:
//   sqlcmd -t15 -l15 -o "<output file>" -S "<server>" -i "<script>" -d "<database>" -t 600
// Options: -S server (computer\instance), -d database, -i input script, -o output file (else the
// console), -l login timeout, -t query timeout (the last one given counts), -U/-P SQL login. There
// is no Windows sign-in here: without -U the login is the program's own SQL login of this machine
// (BELRORO_SQL_USER / BELRORO_SQL_PASSWORD, tools/env.sh).
// The script is split into batches on GO lines ("GO n" runs a batch n times); each batch runs on
// its own and an error does not stop the next. The output is sqlcmd's: result sets (header, dashes,
// rows), "(N rows affected)", PRINT text, and for errors
//   Msg N, Level L, State S, Server X[, Procedure P], Line K
//   message
// A connection that fails before the server answers is written "HResult 0xN, Level 16, State 1"
// (0xFFFFFFFF where the client library gives no code);
// a fault of the tool itself (a missing script) starts "Sqlcmd:".
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlCmd
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            var opt = new Dictionary<string, string>();
            for (int i = 0; i < args.Length; i++)
            {
                if (args[i].Length < 2 || args[i][0] != '-') continue;
                string key = args[i].Substring(1, 1);
                string value = args[i].Length > 2 ? args[i].Substring(2) : (i + 1 < args.Length && !args[i + 1].StartsWith("-") ? args[++i] : "");
                opt[key] = value;
            }
            string Opt(string key, string fallback) => opt.TryGetValue(key, out string v) && v != "" ? v : fallback;

            TextWriter output = Console.Out;
            if (opt.ContainsKey("o"))
                output = new StreamWriter(Opt("o", "resault"), false, new UTF8Encoding(false));
            try
            {
                string script = Opt("i", null);
                if (script == null || !File.Exists(script))
                {
                    output.WriteLine("Sqlcmd: '" + script + "': Invalid filename.");
                    return 1;
                }
                var batches = Batches(File.ReadAllText(script));

                var cs = new SqlConnectionStringBuilder
                {
                    DataSource = Opt("S", "."),
                    UserID = Opt("U", Environment.GetEnvironmentVariable("BELRORO_SQL_USER") ?? ""),
                    Password = Opt("P", Environment.GetEnvironmentVariable("BELRORO_SQL_PASSWORD") ?? ""),
                    ConnectTimeout = int.Parse(Opt("l", "8")),
                    Pooling = false,
                };
                if (opt.ContainsKey("d")) cs.InitialCatalog = opt["d"];
                using (var cnn = new SqlConnection(cs.ConnectionString))
                {
                    try { cnn.Open(); }
                    catch (SqlException ex)
                    {
                        foreach (SqlError e in ex.Errors)
                            if (e.Number > 0 && e.Class > 0 && !string.IsNullOrEmpty(e.Server)) WriteMessage(output, e);
                            else output.WriteLine("HResult 0x" + (e.Number == 0 ? -1 : e.Number).ToString("X") + ", Level 16, State 1" + Environment.NewLine + e.Message);
                        return 1;
                    }
                    cnn.InfoMessage += (s, e) => { foreach (SqlError m in e.Errors) WriteMessage(output, m); };
                    int timeout = int.Parse(Opt("t", "0"));
                    foreach (var batch in batches)
                        for (int n = 0; n < batch.Value; n++)
                            Run(cnn, batch.Key, timeout, output);
                }
                return 0;
            }
            finally
            {
                output.Flush();
                if (output != Console.Out) output.Dispose();
            }
        }

        /// <summary>The script's batches (text, times to run), split on lines holding GO [n].</summary>
        private static List<KeyValuePair<string, int>> Batches(string script)
        {
            var batches = new List<KeyValuePair<string, int>>();
            var text = new StringBuilder();
            foreach (string line in script.Replace("\r\n", "\n").Split('\n'))
            {
                var go = Regex.Match(line, @"^\s*GO(?:\s+(\d+))?\s*$", RegexOptions.IgnoreCase);
                if (!go.Success) { text.Append(line).Append('\n'); continue; }
                if (text.ToString().Trim() != "") batches.Add(new KeyValuePair<string, int>(text.ToString(), go.Groups[1].Success ? int.Parse(go.Groups[1].Value) : 1));
                text.Clear();
            }
            if (text.ToString().Trim() != "") batches.Add(new KeyValuePair<string, int>(text.ToString(), 1));
            return batches;
        }

        private static void Run(SqlConnection cnn, string batch, int timeout, TextWriter output)
        {
            using (var cmd = new SqlCommand(batch, cnn) { CommandTimeout = timeout })
            {
                cmd.StatementCompleted += (s, e) => output.WriteLine("(" + e.RecordCount + " rows affected)");
                try
                {
                    using (var rd = cmd.ExecuteReader())
                        do
                        {
                            if (rd.FieldCount > 0) WriteRows(rd, output);
                        } while (rd.NextResult());
                }
                catch (SqlException ex)
                {
                    foreach (SqlError e in ex.Errors) WriteMessage(output, e);
                }
            }
        }

        /// <summary>A result set: the column names, a line of dashes under each, then the rows.</summary>
        private static void WriteRows(SqlDataReader rd, TextWriter output)
        {
            var rows = new List<string[]>();
            var names = Enumerable.Range(0, rd.FieldCount).Select(rd.GetName).ToArray();
            while (rd.Read())
                rows.Add(Enumerable.Range(0, rd.FieldCount).Select(i => rd.IsDBNull(i) ? "NULL" : Convert.ToString(rd.GetValue(i))).ToArray());
            var width = names.Select((n, i) => rows.Select(r => r[i].Length).Concat(new[] { n.Length }).Max()).ToArray();
            output.WriteLine(string.Join(" ", names.Select((n, i) => n.PadRight(width[i]))));
            output.WriteLine(string.Join(" ", width.Select(w => new string('-', w))));
            foreach (var r in rows) output.WriteLine(string.Join(" ", r.Select((v, i) => v.PadRight(width[i]))));
            output.WriteLine();
        }

        /// <summary>A message of the server: PRINT text (level 0) as it is, anything else under its Msg line.</summary>
        private static void WriteMessage(TextWriter output, SqlError e)
        {
            if (e.Class == 0) { output.WriteLine(e.Message); return; }
            output.WriteLine("Msg " + e.Number + ", Level " + e.Class + ", State " + e.State + ", Server " + e.Server
                + (string.IsNullOrEmpty(e.Procedure) ? "" : ", Procedure " + e.Procedure) + ", Line " + e.LineNumber);
            output.WriteLine(e.Message);
        }
    }
}
