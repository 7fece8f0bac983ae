// Stands in for SQL Server's server-level work on whole databases, done on PostgreSQL:
// BACKUP DATABASE ... TO DISK (a pg_dump file), RESTORE DATABASE ... FROM DISK (the database made
// anew from such a file), sp_attach_db (a database made from a data file, which here is such a
// dump) and sp_detach_db (the database dumped to <data folder>/<name>.mdf, then dropped; a missing
// database is SQL Server's error 15010, and no file is written).
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Text.RegularExpressions;
using Npgsql;

namespace SqlServer
{
    class ServerWork
    {
        readonly Config cfg;
        public ServerWork(Config c) { cfg = c; }

        /// <summary>
        /// Only the database name and the DISK operand are read, and any WITH clause after them is
        /// ignored, unlike SQL Server, which applies options such as INIT or MOVE.
        /// </summary>
        static readonly Regex Backup = new Regex(@"^\s*BACKUP\s+DATABASE\s+(\S+)\s+TO\s+DISK\s*=\s*('(?:[^']|'')*'|\S+)", RegexOptions.IgnoreCase);
        static readonly Regex Restore = new Regex(@"^\s*RESTORE\s+DATABASE\s+(\S+)\s+FROM\s+DISK\s*=\s*('(?:[^']|'')*'|\S+)", RegexOptions.IgnoreCase);

        public static bool Applies(string tsql) => Backup.IsMatch(tsql) || Restore.IsMatch(tsql);

        /// <summary>True when the batch is server-level work, which has then been done.</summary>
        public bool TryBatch(string tsql, Func<string, object> param)
        {
            var m = Backup.Match(tsql);
            if (m.Success) { Dump(Operand(m.Groups[1].Value, param), FilePath(Operand(m.Groups[2].Value, param))); return true; }
            m = Restore.Match(tsql);
            if (m.Success) { Load(Operand(m.Groups[1].Value, param), FilePath(Operand(m.Groups[2].Value, param)), true); return true; }
            return false;
        }

        /// <summary>sp_attach_db / sp_detach_db; false for any other name.</summary>
        public bool TryProcedure(string name, Func<string, string> arg)
        {
            switch (name)
            {
                case "sp_attach_db":
                    // Only the first file argument is read, and that file must be a pg_dump file;
                    // SQL Server's sp_attach_db also takes further data and log files, and it
                    // expects real data files.
                    Load(arg("dbname"), FilePath(arg("filename1")), false);
                    return true;
                case "sp_detach_db":
                    {
                        string db = arg("dbname");
                        if (!Exists(db)) throw new SqlError(15010, $"The database '{db}' does not exist. Supply a valid database name. To see available databases, use sys.databases.");
                        Directory.CreateDirectory(cfg.DataFolder);
                        Dump(db, Path.Combine(cfg.DataFolder, Pg(db) + ".mdf"));
                        Drop(db);
                        return true;
                    }
            }
            return false;
        }

        static string Operand(string s, Func<string, object> param)
        {
            s = s.Trim().TrimEnd(';');
            if (s.StartsWith("@")) return Convert.ToString(param(s));
            if (s.StartsWith("'")) return s.Substring(1, s.Length - 2).Replace("''", "'");
            return s.Trim('[', ']', '"');
        }

        static string FilePath(string p) => p == null ? null : p.Replace('\\', '/');

        static string Pg(string db) => db.Equals("master", StringComparison.OrdinalIgnoreCase) ? "postgres" : db.ToLowerInvariant();

        NpgsqlConnectionStringBuilder Server => new NpgsqlConnectionStringBuilder(cfg.Postgres);

        void Run(string tool, params string[] args)
        {
            var s = Server;
            var psi = new ProcessStartInfo(Path.Combine(cfg.PgBin, tool))
            {
                UseShellExecute = false, RedirectStandardError = true, RedirectStandardOutput = true,
                Arguments = "-h " + s.Host + " -p " + s.Port + " -U " + s.Username + " " + string.Join(" ", Array.ConvertAll(args, a => "\"" + a.Replace("\"", "\\\"") + "\""))
            };
            using (var p = Process.Start(psi))
            {
                string err = p.StandardError.ReadToEnd(); p.StandardOutput.ReadToEnd();
                p.WaitForExit();
                // Any failure of pg_dump or pg_restore becomes error 3013 carrying the tool's own
                // error text, not SQL Server's message for that number.
                if (p.ExitCode != 0) throw new SqlError(3013, tool + ": " + err.Trim());
            }
        }

        void Dump(string db, string file)
        {
            if (string.IsNullOrEmpty(file)) throw new SqlError(3201, "Cannot open backup device ''.");
            var dir = Path.GetDirectoryName(Path.GetFullPath(file));
            if (!Directory.Exists(dir)) throw new SqlError(3201, $"Cannot open backup device '{file}'. Operating system error 3(The system cannot find the path specified.).");
            Run("pg_dump", "-Fc", "-f", file, Pg(db));
        }

        void Load(string db, string file, bool replace)
        {
            if (!File.Exists(file)) throw new SqlError(3201, $"Cannot open backup device '{file}'. Operating system error 2(The system cannot find the file specified.).");
            if (!replace && Exists(db)) throw new SqlError(1801, $"Database '{db}' already exists. Choose a different database name.");
            Drop(db);
            Admin($"CREATE DATABASE \"{Pg(db)}\"");
            Run("pg_restore", "--no-owner", "-d", Pg(db), file);
        }

        void Drop(string db)
        {
            Admin($"SELECT pg_terminate_backend(pid) FROM pg_stat_activity WHERE datname = '{Pg(db).Replace("'", "''")}' AND pid <> pg_backend_pid()");
            Admin($"DROP DATABASE IF EXISTS \"{Pg(db)}\"");
        }

        bool Exists(string db)
        {
            var s = Server; s.Database = "postgres"; s.Pooling = false;
            using (var c = new NpgsqlConnection(s.ConnectionString))
            {
                c.Open();
                using (var cmd = new NpgsqlCommand("SELECT count(*) FROM pg_database WHERE datname = @d", c))
                {
                    cmd.Parameters.AddWithValue("d", Pg(db));
                    return Convert.ToInt64(cmd.ExecuteScalar()) > 0;
                }
            }
        }

        void Admin(string sql)
        {
            var s = Server; s.Database = "postgres"; s.Pooling = false;
            using (var c = new NpgsqlConnection(s.ConnectionString))
            {
                c.Open();
                using (var cmd = new NpgsqlCommand(sql, c)) cmd.ExecuteNonQuery();
            }
        }
    }

    /// <summary>An error with SQL Server's number, raised by the stand-in itself.</summary>
    class SqlError : Exception
    {
        public readonly int Number;
        public SqlError(int number, string text) : base(text) { Number = number; }
    }
}
