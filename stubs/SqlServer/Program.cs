// Stands in for Microsoft SQL Server and its SQL Server Browser on this machine: listens for TDS
// clients (127.0.0.1:1433 by default) and answers instance look-ups on UDP 1434, handing every
// statement on to a PostgreSQL database of the same name.
//
// Settings (arguments --name value, else environment variables):
//   --listen   SQLSTUB_LISTEN     address to listen on (127.0.0.1)
//   --port     SQLSTUB_PORT       TDS port (1433)
//   --browser  SQLSTUB_BROWSER    UDP port of the browser answer (1434; 0 = none)
//   --user     SQLSTUB_USER       the one SQL login accepted
//   --password SQLSTUB_PASSWORD   its password
//   --postgres SQLSTUB_POSTGRES   Npgsql connection string of the PostgreSQL server
//   --database SQLSTUB_DATABASE   database of a login that names none
//   --schema   SQLSTUB_SCHEMA     folder of the schema's .sql files (spelling of names in results)
//   --data     SQLSTUB_DATA       folder of the databases' data files (sys.database_files, sp_detach_db)
//   --pgbin    SQLSTUB_PGBIN      folder of pg_dump and pg_restore
//   --trace    SQLSTUB_TRACE      1: print every request
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;

namespace SqlServer
{
    class Config
    {
        public string Listen = "127.0.0.1", User = "", Password = "", Postgres = "", DefaultDatabase = "master", ServerName = Environment.MachineName;
        public int Port = 1433, BrowserPort = 1434;
        public bool Trace;
        public string DataFolder = "", PgBin = "/usr/lib/postgresql/15/bin";
        /// <summary>SQL logins and their passwords: the one the stand-in was started with, and those sp_addlogin adds while it runs.</summary>
        public readonly System.Collections.Concurrent.ConcurrentDictionary<string, string> Logins = new System.Collections.Concurrent.ConcurrentDictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        readonly Dictionary<string, string> spelling = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        /// <summary>The spelling a name has in the schema files (PostgreSQL keeps unquoted names in lower case).</summary>
        public string Case(string name) => name != null && spelling.TryGetValue(name, out var s) ? s : name;

        public void LoadSpelling(string folder)
        {
            if (string.IsNullOrEmpty(folder) || !Directory.Exists(folder)) return;
            var files = Directory.GetFiles(folder, "*.sql");
            Array.Sort(files, StringComparer.Ordinal);
            foreach (var f in files)
                foreach (Match m in Regex.Matches(File.ReadAllText(f), @"\b[A-Za-z_][A-Za-z0-9_]*\b"))
                    if (m.Value.ToLowerInvariant() != m.Value && !spelling.ContainsKey(m.Value)) spelling[m.Value] = m.Value;
        }
    }

    static class Program
    {
        static int Main(string[] args)
        {
            var cfg = new Config();
            string schema = null;
            Func<string, string, string> arg = (name, env) =>
            {
                int i = Array.IndexOf(args, "--" + name);
                if (i >= 0 && i + 1 < args.Length) return args[i + 1];
                return Environment.GetEnvironmentVariable(env);
            };
            cfg.Listen = arg("listen", "SQLSTUB_LISTEN") ?? cfg.Listen;
            cfg.Port = int.Parse(arg("port", "SQLSTUB_PORT") ?? "1433");
            cfg.BrowserPort = int.Parse(arg("browser", "SQLSTUB_BROWSER") ?? "1434");
            cfg.User = arg("user", "SQLSTUB_USER") ?? "";
            cfg.Password = arg("password", "SQLSTUB_PASSWORD") ?? "";
            cfg.Postgres = arg("postgres", "SQLSTUB_POSTGRES") ?? "Host=127.0.0.1;Username=postgres";
            cfg.DefaultDatabase = arg("database", "SQLSTUB_DATABASE") ?? cfg.DefaultDatabase;
            schema = arg("schema", "SQLSTUB_SCHEMA");
            cfg.Trace = (arg("trace", "SQLSTUB_TRACE") ?? "") == "1";
            cfg.DataFolder = Path.GetFullPath(arg("data", "SQLSTUB_DATA") ?? "data");
            cfg.PgBin = arg("pgbin", "SQLSTUB_PGBIN") ?? cfg.PgBin;
            cfg.LoadSpelling(schema);
            if (cfg.User == "") { Console.Error.WriteLine("no SQL login given (--user/--password)"); return 2; }
            cfg.Logins[cfg.User] = cfg.Password;

            var listener = new TcpListener(IPAddress.Parse(cfg.Listen), cfg.Port);
            listener.Start();
            if (cfg.BrowserPort > 0) new Thread(() => Browser(cfg)) { IsBackground = true }.Start();
            Console.WriteLine($"SQL Server stand-in listening on {cfg.Listen}:{cfg.Port}");
            while (true)
            {
                var c = listener.AcceptTcpClient();
                var s = new Session(c, cfg);
                new Thread(s.Run) { IsBackground = true }.Start();
            }
        }

        /// <summary>SQL Server Browser: tells a client asking for any instance the TDS port.</summary>
        static void Browser(Config cfg)
        {
            try
            {
                using (var udp = new UdpClient(new IPEndPoint(IPAddress.Parse(cfg.Listen), cfg.BrowserPort)))
                    while (true)
                    {
                        IPEndPoint from = null;
                        var req = udp.Receive(ref from);
                        if (req.Length == 0) continue;
                        string instance = "MSSQLSERVER";
                        if ((req[0] == 0x04 || req[0] == 0x03) && req.Length > 1)
                            instance = Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd('\0');
                        if (req[0] != 0x02 && req[0] != 0x03 && req[0] != 0x04) continue;
                        string text = $"ServerName;{Environment.MachineName};InstanceName;{instance};IsClustered;No;Version;15.0.2000.5;tcp;{cfg.Port};;";
                        var body = Encoding.ASCII.GetBytes(text);
                        var resp = new byte[body.Length + 3];
                        resp[0] = 0x05; resp[1] = (byte)body.Length; resp[2] = (byte)(body.Length >> 8);
                        Buffer.BlockCopy(body, 0, resp, 3, body.Length);
                        udp.Send(resp, resp.Length, from);
                    }
            }
            catch (Exception ex) { Console.Error.WriteLine("browser: " + ex.Message); }
        }
    }
}
