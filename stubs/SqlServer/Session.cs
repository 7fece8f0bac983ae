// Stands in for one client connection to Microsoft SQL Server: pre-login (no encryption), SQL
// login, SQL batches, RPC calls (sp_executesql and named procedures), transactions, and the
// result sets, return status, output parameters and errors SqlClient reads. Every statement is
// handed on to PostgreSQL through Npgsql; a procedure is the PostgreSQL function of that name.
//
// How a procedure call maps (name without brackets/owner, any case; parameters by name):
//   RETURNS TABLE / SETOF            -> its rows are the result set
//   OUT / INOUT parameters           -> output parameters; an OUT parameter return_value -> RETURN status
//   OUT refcursor(s) beside them     -> one result set for each cursor
//   a single value (integer, ...)    -> the RETURN status
//   refcursor(s)                     -> one result set for each cursor
//   an argument of a row-type array  <- a table-valued parameter (its columns in order)
//   COMMENT 'base table: X'          -> result columns named as X's belong to X (SqlCommandBuilder)
//   RAISE EXCEPTION 'Msg N: text'    -> SQL Server error number N with that text
//   a notice of SQLSTATE 'PRINT'     -> an information message (class 0), as PRINT sends
// PostgreSQL's own errors get SQL Server's numbers and texts where the program reads them
// (547 foreign key, 2627/2601 duplicate key (level 14), 515 null, 208/207 names, 2714 existing
// object, 2705 existing column, 2812 missing procedure). SET NOCOUNT ON leaves the row counts out.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using Npgsql;
using NpgsqlTypes;

namespace SqlServer
{
    /// <summary>
    /// Serves one TCP client for its whole life. Run reads one TDS message at a time, builds the
    /// whole answer in a fresh TdsWriter and sends it as one reply; the writer is also kept in
    /// answer, so PRINT notices raised meanwhile join it. Batches and sp_executesql go through
    /// ServerBatch and then Execute, and other RPCs go through CallProcedure. Each of these runs
    /// inside Guarded, which turns exceptions into error tokens and, in an open transaction, undoes
    /// only the failed statement through a savepoint. The PostgreSQL connection (opened only by a
    /// successful login), the open transaction, the FMTONLY, NO_BROWSETABLE and NOCOUNT flags and
    /// the function and table-column caches belong to the session, while the set of databases with
    /// catalog views is shared by every session of the process.
    /// </summary>
    class Session
    {
        readonly TcpClient client;
        readonly Config cfg;
        TdsStream io;
        TdsWriter answer;   // the answer being written, which PRINT's messages join
        NpgsqlConnection pg;
        NpgsqlTransaction tx;
        string database;
        bool fmtOnly, browse, nocount;
        readonly byte[] txDescriptor = BitConverter.GetBytes(0x1000000000000001L);
        readonly Dictionary<string, FunctionInfo> functions = new Dictionary<string, FunctionInfo>();
        /// <summary>Databases whose SQL Server catalog views (sys.databases, sys.database_files) this run has made.</summary>
        static readonly System.Collections.Concurrent.ConcurrentDictionary<string, bool> Catalogs = new System.Collections.Concurrent.ConcurrentDictionary<string, bool>();

        readonly ServerWork work;
        public Session(TcpClient c, Config config) { client = c; cfg = config; work = new ServerWork(config); }

        public void Run()
        {
            try
            {
                client.NoDelay = true;
                io = new TdsStream(client.GetStream());
                while (true)
                {
                    var msg = io.ReadMessage(out byte type, out byte status);
                    if (msg == null) break;
                    if ((status & 0x18) != 0) ResetConnection();
                    var w = answer = new TdsWriter();
                    switch (type)
                    {
                        case 0x12: PreLogin(w); break;
                        case 0x10: if (!Login(msg, w)) { io.WriteMessage(4, w.Ms.ToArray()); return; } break;
                        case 0x01: Batch(msg, w); break;
                        case 0x03: Rpc(msg, w); break;
                        case 0x0E: TransactionRequest(msg, w); break;
                        case 0x06: w.Done(0xFD, TdsWriter.DoneAttn, 0); break;
                        // Bulk load and every other request type not matched above get error 50000
                        // here, whereas SQL Server accepts bulk load requests.
                        default: Error(w, 50000, "Request type " + type + " is not supported by the stand-in."); w.Done(0xFD, TdsWriter.DoneError, 0); break;
                    }
                    io.WriteMessage(4, w.Ms.ToArray());
                }
            }
            catch (Exception ex) { Console.Error.WriteLine("connection ended: " + ex.Message); }
            finally
            {
                try { tx?.Rollback(); } catch { }
                pg?.Dispose();
                client.Close();
            }
        }

        void ResetConnection()
        {
            if (tx != null) { try { tx.Rollback(); } catch { } tx = null; }
            fmtOnly = browse = nocount = false;
        }

        // ---------------------------------------------------------------- login

        void PreLogin(TdsWriter w)
        {
            // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS, terminator
            var opts = new[] { (0, new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }), (1, new byte[] { 2 }), (2, new byte[] { 0 }), (3, new byte[4]), (4, new byte[] { 0 }) };
            int off = opts.Length * 5 + 1;
            foreach (var (tok, data) in opts) { w.Byte((byte)tok); w.Byte((byte)(off >> 8)); w.Byte((byte)off); w.Byte(0); w.Byte((byte)data.Length); off += data.Length; }
            w.Byte(0xFF);
            foreach (var (_, data) in opts) w.Bytes(data);
        }

        bool Login(byte[] m, TdsWriter w)
        {
            uint tdsVersion = BitConverter.ToUInt32(m, 4);
            int packetSize = BitConverter.ToInt32(m, 8);
            byte flags3 = m[27];
            Func<int, string> field = at =>
            {
                int o = BitConverter.ToUInt16(m, at), l = BitConverter.ToUInt16(m, at + 2);
                return Encoding.Unicode.GetString(m, o, l * 2);
            };
            string user = field(40);
            int po = BitConverter.ToUInt16(m, 44), pl = BitConverter.ToUInt16(m, 46);
            var pw = new byte[pl * 2];
            for (int i = 0; i < pw.Length; i++) { byte b = (byte)(m[po + i] ^ 0xA5); pw[i] = (byte)((b << 4) | (b >> 4)); }
            string password = Encoding.Unicode.GetString(pw);
            string db = field(68);
            if (db == "") db = cfg.DefaultDatabase;
            string app = field(48);

            if (!cfg.Logins.TryGetValue(user, out var known) || password != known)
            {
                Error(w, 18456, $"Login failed for user '{user}'.", 14);
                w.Done(0xFD, TdsWriter.DoneError, 0);
                return false;
            }
            try { Connect(db, app); }
            catch (Exception ex)
            {
                Console.Error.WriteLine("login to " + db + ": " + ex.Message);
                Error(w, 4060, $"Cannot open database \"{db}\" requested by the login. The login failed.", 11);
                Error(w, 18456, $"Login failed for user '{user}'.", 14);
                w.Done(0xFD, TdsWriter.DoneError, 0);
                return false;
            }
            if (packetSize < 512 || packetSize > 32767) packetSize = 4096;
            w.EnvChange(1, db, "master");
            w.EnvChange(2, "us_english", "");
            w.EnvChangeBytes(7, TypeInfo.DefaultCollation, new byte[0]);
            w.EnvChange(4, packetSize.ToString(CultureInfo.InvariantCulture), "4096");
            w.LengthPrefixed(0xAD, x =>
            {
                x.Byte(1);
                uint v = tdsVersion >= 0x74000004 || tdsVersion == 0 ? 0x74000004u : tdsVersion;
                x.Byte((byte)(v >> 24)); x.Byte((byte)(v >> 16)); x.Byte((byte)(v >> 8)); x.Byte((byte)v);
                x.BVarChar("Microsoft SQL Server"); x.Byte(15); x.Byte(0); x.Byte(0x07); x.Byte(0xD0);
            });
            // The feature-extension acknowledgement carries no feature, so every feature the
            // client asked for counts as refused, whereas SQL Server acknowledges the ones it
            // supports.
            if ((flags3 & 0x10) != 0) { w.Byte(0xAE); w.Byte(0xFF); }
            w.Done(0xFD, 0, 0);
            io.PacketSize = packetSize;
            return true;
        }

        /// <summary>The PostgreSQL database of the same name (master is PostgreSQL's own); the client's application name goes with it (dbo.FunUserId reads it).</summary>
        void Connect(string db, string app)
        {
            string pgdb = db.Equals("master", StringComparison.OrdinalIgnoreCase) ? "postgres" : db.ToLowerInvariant();
            var csb = new NpgsqlConnectionStringBuilder(cfg.Postgres) { Database = pgdb, ApplicationName = app.Length > 60 ? app.Substring(0, 60) : app };
            pg = new NpgsqlConnection(csb.ConnectionString);
            pg.Notice += (s, e) => { if (e.Notice.SqlState == "PRINT") answer?.Message(false, 0, 1, 0, e.Notice.MessageText, cfg.ServerName, "", 1); };
            pg.Open();
            database = db;
            if (Catalogs.TryAdd(pgdb, true))
                using (var cmd = new NpgsqlCommand(@"CREATE SCHEMA IF NOT EXISTS sys;
                    CREATE OR REPLACE VIEW sys.databases AS SELECT datname::varchar AS name, oid::integer AS database_id FROM pg_database WHERE NOT datistemplate AND datname <> 'postgres';
                    CREATE OR REPLACE VIEW sys.database_files AS SELECT 0 AS type, current_database()::varchar AS name,
                        (current_setting('sqlstub.datafolder', true) || '/' || current_database() || '.mdf')::varchar AS physical_name;", pg))
                    cmd.ExecuteNonQuery();
            using (var cmd = new NpgsqlCommand("SELECT set_config('sqlstub.datafolder', @f, false)", pg))
            {
                cmd.Parameters.AddWithValue("f", cfg.DataFolder);
                cmd.ExecuteNonQuery();
            }
        }

        // ---------------------------------------------------------------- requests

        static int SkipHeaders(byte[] m) => m.Length >= 4 ? BitConverter.ToInt32(m, 0) : 0;

        void Batch(byte[] m, TdsWriter w)
        {
            int start = SkipHeaders(m);
            string text = TdsReader.Pg(Encoding.Unicode.GetString(m, start, m.Length - start));
            if (cfg.Trace) Console.WriteLine("batch: " + text);
            var after = new List<KeyValuePair<string, bool>>();
            text = TSql.StripSetOptions(text, SetOption);
            text = TSql.StripTrailingSets(text, after);
            if (Regex.IsMatch(text, @"^\s*(sp_configure\b.*|RECONFIGURE\s*;?\s*)*$", RegexOptions.IgnoreCase | RegexOptions.Singleline))
            {
                // Server options (CLR and the like) have no PostgreSQL counterpart: accepted as they are.
                w.Done(0xFD, 0, 0);
            }
            else if (!ServerBatch(text, null, w, false, false)) Execute(text, null, w, false);
            foreach (var kv in after) SetOption(kv.Key, kv.Value);
        }

        void SetOption(string name, bool on)
        {
            if (name == "FMTONLY") fmtOnly = on;
            else if (name == "NO_BROWSETABLE") browse = on;
            else if (name == "NOCOUNT") nocount = on;
        }

        class Param
        {
            public string Name; public byte Status; public TypeInfo Type; public object Value;
            public List<object[]> Rows; public List<TypeInfo> Columns;   // table-valued
            public bool Output => (Status & 1) != 0;
            public string Bare => Name.TrimStart('@');
        }

        void Rpc(byte[] m, TdsWriter w)
        {
            var r = new TdsReader(m, SkipHeaders(m), m.Length);
            while (!r.AtEnd)
            {
                int nameLen = r.UShort();
                string proc = null; int procId = 0;
                if (nameLen == 0xFFFF) procId = r.UShort(); else proc = r.Unicode(nameLen);
                // The RPC option flags are read and dropped, so WITH RECOMPILE and the no-metadata
                // option have no effect here, unlike in SQL Server.
                r.UShort();
                var ps = new List<Param>();
                while (!r.AtEnd)
                {
                    byte peek = m[r.Pos];
                    if (peek == 0xFF || peek == 0x80 || peek == 0xFE) { r.Pos++; break; }
                    ps.Add(ReadParam(r));
                }
                bool more = !r.AtEnd;
                if (cfg.Trace) Console.WriteLine("rpc: " + (proc ?? "#" + procId) + " " + string.Join(", ", ps.Select(x => x.Name + (x.Output ? " out" : "") + "=" + (x.Rows != null ? x.Rows.Count + " rows" : TdsWriter.Text(x.Value)))));
                // Of the numbered system procedures only sp_executesql (id 10) runs; sp_prepare,
                // sp_prepexec, the cursor procedures and the rest get error 50000, while SQL
                // Server runs them.
                if (procId == 10 || (proc != null && TSql.ProcName(proc) == "sp_executesql")) ExecuteSql(ps, w, more);
                else if (proc != null) CallProcedure(proc, ps, w, more);
                else { Error(w, 50000, "Procedure id " + procId + " is not supported by the stand-in."); w.Done(0xFE, TdsWriter.DoneError | (more ? TdsWriter.DoneMore : 0), 0); }
            }
        }

        Param ReadParam(TdsReader r)
        {
            var p = new Param { Name = r.BVarChar(), Status = r.Byte() };
            if (r.End > r.Pos && PeekType(r) == TdsType.Tvp)
            {
                r.Byte(); r.BVarChar(); r.BVarChar(); r.BVarChar();
                p.Type = new TypeInfo { Type = TdsType.Tvp };
                int count = r.UShort();
                p.Columns = new List<TypeInfo>();
                p.Rows = new List<object[]>();
                if (count == 0xFFFF) { p.Value = DBNull.Value; return p; }
                for (int i = 0; i < count; i++) { r.UInt(); r.UShort(); p.Columns.Add(r.ReadTypeInfo()); r.BVarChar(); }
                while (true)
                {
                    byte tok = r.Byte();
                    if (tok == 0) break;
                    if (tok == 0x10) { int n = r.UShort(); r.Pos += n * 3; }
                    else if (tok == 0x11) { int n = r.UShort(); r.Pos += n * 2; }
                }
                while (r.Byte() == 0x01)
                {
                    var row = new object[count];
                    for (int i = 0; i < count; i++) row[i] = r.ReadValue(p.Columns[i]);
                    p.Rows.Add(row);
                }
                return p;
            }
            p.Type = r.ReadTypeInfo();
            p.Value = r.ReadValue(p.Type);
            return p;
        }

        static byte PeekType(TdsReader r) { int save = r.Pos; byte b = r.Byte(); r.Pos = save; return b; }

        void ExecuteSql(List<Param> ps, TdsWriter w, bool more)
        {
            string text = ps.Count > 0 ? Convert.ToString(ps[0].Value) : "";
            // The second sp_executesql argument, the parameter declaration list, is skipped:
            // parameters reach PostgreSQL as untyped literals through Bind, where SQL Server types
            // them by that declaration.
            var args = ps.Skip(2).ToList();
            var after = new List<KeyValuePair<string, bool>>();
            text = TSql.StripSetOptions(text, SetOption);
            text = TSql.StripTrailingSets(text, after);
            if (!ServerBatch(text, args, w, true, more)) Execute(text, args, w, true, more);
            foreach (var kv in after) SetOption(kv.Key, kv.Value);
        }

        // ---------------------------------------------------------------- text

        /// <summary>BACKUP / RESTORE DATABASE, done by the stand-in; false for any other batch.</summary>
        bool ServerBatch(string tsql, List<Param> args, TdsWriter w, bool inProc, bool more)
        {
            if (!ServerWork.Applies(tsql)) return false;
            bool done = false;
            bool ok = Guarded(w, () => done = work.TryBatch(tsql, n => args?.FirstOrDefault(a => a.Name.Equals(n, StringComparison.OrdinalIgnoreCase) || a.Bare.Equals(n.TrimStart('@'), StringComparison.OrdinalIgnoreCase))?.Value), tsql, null);
            if (ok && !done) return false;
            if (inProc) { w.Byte(0x79); w.Int(0); w.Done(0xFE, (ok ? 0 : TdsWriter.DoneError) | (more ? TdsWriter.DoneMore : 0), 0); }
            else w.Done(0xFD, ok ? 0 : TdsWriter.DoneError, 0);
            return true;
        }

        /// <summary>Runs a T-SQL batch; inProc: answer as an RPC (DONEINPROC, RETURNSTATUS, DONEPROC).</summary>
        void Execute(string tsql, List<Param> args, TdsWriter w, bool inProc, bool more = false)
        {
            string sql = TSql.Translate(tsql);
            if (sql.Trim().Trim(';').Trim() == "")
            {
                if (inProc) { w.Byte(0x79); w.Int(0); w.Done(0xFE, more ? TdsWriter.DoneMore : 0, 0); } else w.Done(0xFD, 0, 0);
                return;
            }
            bool ok = Guarded(w, () =>
            {
                using (var cmd = new NpgsqlCommand(sql, pg))
                {
                    if (args != null) foreach (var a in args) cmd.Parameters.Add(Bind(a.Name.StartsWith("@") ? a.Name : "@" + a.Name, a.Value));
                    RunCommand(cmd, w, inProc ? (byte)0xFF : (byte)0xFD, tsql);
                }
            }, tsql, null);
            if (inProc)
            {
                w.Byte(0x79); w.Int(0);
                int ord = 0;
                foreach (var a in args ?? new List<Param>()) { if (a.Output) ReturnValue(w, ord, a, a.Value); ord++; }
                w.Done(0xFE, (ok ? 0 : TdsWriter.DoneError) | (more ? TdsWriter.DoneMore : 0), 0);
            }
            else w.Done(0xFD, ok ? 0 : TdsWriter.DoneError, 0);
        }

        /// <summary>Runs a command and writes its result sets; in a transaction a failing statement leaves the transaction usable.</summary>
        bool Guarded(TdsWriter w, Action run, string statement, string proc)
        {
            bool metaOnly = fmtOnly;
            NpgsqlTransaction own = null;
            try
            {
                if (tx != null) tx.Save("tds_stmt");
                else if (metaOnly) own = pg.BeginTransaction();
                // Under FMTONLY the statement really runs and is rolled back afterwards, whereas
                // SQL Server returns only metadata without running it; work that PostgreSQL does
                // not roll back, such as drawing sequence values, stays done.
                run();
                if (own != null) own.Rollback();
                else if (tx != null) { if (metaOnly) tx.Rollback("tds_stmt"); else tx.Release("tds_stmt"); }
                return true;
            }
            catch (Exception ex) when (ex is SqlError || ex is System.ComponentModel.Win32Exception || ex is System.IO.IOException || ex is PostgresException || ex is NpgsqlException || ex is InvalidCastException || ex is FormatException || ex is NotSupportedException || ex is OverflowException || ex is InvalidOperationException || ex is ArgumentException)
            {
                // A deadlock, like every other error, undoes only the failed statement and leaves
                // the transaction open, whereas SQL Server rolls back the whole transaction of the
                // deadlock victim.
                try
                {
                    if (own != null) own.Rollback();
                    else if (tx != null) tx.Rollback("tds_stmt");
                }
                catch { }
                var (number, text) = MapError(ex, statement, proc);
                Console.Error.WriteLine($"error {number}: {text} [{statement}]");
                // Every error except the duplicate-key ones goes out at level 16, including
                // deadlock 1205, which SQL Server sends at level 13.
                Error(w, number, text, (byte)(number == 2627 || number == 2601 ? 14 : 16), proc);
                return false;
            }
        }

        void RunCommand(NpgsqlCommand cmd, TdsWriter w, byte doneToken, string sourceText, string baseTable = null)
        {
            var behavior = browse ? CommandBehavior.KeyInfo : CommandBehavior.Default;
            using (var rd = cmd.ExecuteReader(behavior))
            {
                bool any = false;
                do
                {
                    if (rd.FieldCount == 0) continue;
                    WriteResultSet(rd, w, doneToken, sourceText, baseTable);
                    any = true;
                } while (rd.NextResult());
                rd.Close();
                if (rd.RecordsAffected >= 0 || !any)
                    w.Done(doneToken, TdsWriter.DoneMore | (rd.RecordsAffected >= 0 && !nocount ? TdsWriter.DoneCount : 0), Math.Max(0, rd.RecordsAffected), 0xC5);
            }
        }

        // ---------------------------------------------------------------- result sets

        void WriteResultSet(NpgsqlDataReader rd, TdsWriter w, byte doneToken, string sourceText, string baseTable)
        {
            int n = rd.FieldCount;
            var rows = new List<object[]>();
            // Base table, base column, key and identity of each column (browse mode, for SqlCommandBuilder).
            var colTable = new string[n]; var colBase = new string[n]; var colKey = new bool[n]; var colAuto = new bool[n];
            if (browse)
            {
                var schema = rd.GetColumnSchema();
                for (int i = 0; i < n; i++)
                {
                    if (string.IsNullOrEmpty(schema[i].BaseTableName)) continue;
                    colTable[i] = schema[i].BaseTableName; colBase[i] = schema[i].BaseColumnName;
                    colKey[i] = schema[i].IsKey == true; colAuto[i] = schema[i].IsAutoIncrement == true;
                }
                if (baseTable != null)
                {
                    // A procedure's result: columns named as the base table's own belong to it.
                    var cols = tableColumns[baseTable];
                    for (int i = 0; i < n; i++)
                        if (colTable[i] == null && cols.TryGetValue(rd.GetName(i), out var c))
                        { colTable[i] = baseTable; colBase[i] = c.name; colKey[i] = c.key; colAuto[i] = c.auto; }
                }
            }
            if (!fmtOnly)
                while (rd.Read())
                {
                    var row = new object[n];
                    for (int i = 0; i < n; i++)
                    {
                        try { row[i] = rd.GetValue(i); }
                        catch (InvalidCastException) { row[i] = rd.GetProviderSpecificValue(i)?.ToString(); }
                    }
                    rows.Add(row);
                }
            var types = new TypeInfo[n];
            // Types come from the values PostgreSQL returns, not from a SQL Server declaration:
            // varchar and every other unmatched column are reported as nvarchar, DateTime and
            // DateTimeOffset both as datetime, and a numeric without declared scale as precision
            // 38 with the largest scale found in the rows, capped at 18.
            for (int i = 0; i < n; i++) types[i] = ColumnType(rd.GetFieldType(i), rd.GetDataTypeName(i), rows, i);

            var tables = new List<string>();
            var tableOf = new int[n];
            for (int i = 0; i < n; i++)
            {
                if (colTable[i] == null) continue;
                var t = cfg.Case(colTable[i]);
                int k = tables.IndexOf(t); if (k < 0) { tables.Add(t); k = tables.Count - 1; }
                tableOf[i] = k + 1;
            }

            w.Byte(0x81); w.UShort(n);
            for (int i = 0; i < n; i++)
            {
                w.Int(0);
                // Every column is marked nullable whatever its constraint, unlike SQL Server,
                // which reports each column's real nullability.
                int flags = 0x0001;   // nullable
                if (!browse || tableOf[i] > 0) flags |= 0x0008;   // updatable (SqlClient reads bit 3)
                if (colAuto[i]) flags |= 0x0010;
                if (colKey[i]) flags |= 0x4000;
                w.UShort(flags);
                w.TypeInfo(types[i]);
                w.BVarChar(ColumnName(rd.GetName(i), sourceText));
            }
            if (browse && tables.Count > 0)
            {
                w.LengthPrefixed(0xA4, x => { foreach (var t in tables) { x.Byte(1); x.UsVarChar(t); } });
                w.LengthPrefixed(0xA5, x =>
                {
                    for (int i = 0; i < n; i++)
                    {
                        byte st = 0;
                        if (tableOf[i] == 0) st |= 0x04;
                        if (colKey[i]) st |= 0x08;
                        bool different = tableOf[i] > 0 && !string.IsNullOrEmpty(colBase[i]) && !colBase[i].Equals(rd.GetName(i), StringComparison.OrdinalIgnoreCase);
                        if (different) st |= 0x20;
                        x.Byte((byte)(i + 1)); x.Byte((byte)tableOf[i]); x.Byte(st);
                        if (different) x.BVarChar(cfg.Case(colBase[i]));
                    }
                });
            }
            foreach (var row in rows)
            {
                w.Byte(0xD1);
                for (int i = 0; i < n; i++) w.Value(types[i], row[i]);
            }
            w.Done(doneToken, TdsWriter.DoneMore | (nocount ? 0 : TdsWriter.DoneCount), rows.Count);
        }

        /// <summary>Columns of a table: name, part of the primary key, filled by the database.</summary>
        readonly Dictionary<string, Dictionary<string, (string name, bool key, bool auto)>> tableColumns = new Dictionary<string, Dictionary<string, (string, bool, bool)>>();

        void LoadTableColumns(string table)
        {
            if (table == null || tableColumns.ContainsKey(table)) return;
            var r = new Dictionary<string, (string, bool, bool)>(StringComparer.OrdinalIgnoreCase);
            const string q = @"select a.attname, coalesce(a.attnum = any(i.indkey), false),
                a.attidentity <> '' or coalesce(pg_get_expr(d.adbin, d.adrelid) like 'nextval%', false)
                from pg_attribute a join pg_class c on c.oid = a.attrelid join pg_namespace s on s.oid = c.relnamespace
                left join pg_index i on i.indrelid = a.attrelid and i.indisprimary
                left join pg_attrdef d on d.adrelid = a.attrelid and d.adnum = a.attnum
                where s.nspname = 'public' and c.relname = lower(@t) and a.attnum > 0 and not a.attisdropped";
            using (var cmd = new NpgsqlCommand(q, pg))
            {
                cmd.Parameters.AddWithValue("t", table);
                using (var rd = cmd.ExecuteReader())
                    while (rd.Read()) r[rd.GetString(0)] = (rd.GetString(0), rd.GetBoolean(1), rd.GetBoolean(2));
            }
            tableColumns[table] = r;
        }

        string ColumnName(string name, string sourceText)
        {
            if (sourceText != null)
            {
                var m = Regex.Match(sourceText, @"(?<![\w@])" + Regex.Escape(name) + @"(?!\w)", RegexOptions.IgnoreCase);
                if (m.Success) return m.Value;
            }
            return cfg.Case(name);
        }

        static readonly Regex Facets = new Regex(@"\((\d+)(?:,\s*(\d+))?\)");

        static TypeInfo ColumnType(Type clr, string pgName, List<object[]> rows, int i)
        {
            if (clr == typeof(short)) return TypeInfo.IntN(2);
            if (clr == typeof(int)) return TypeInfo.IntN(4);
            if (clr == typeof(long)) return TypeInfo.IntN(8);
            if (clr == typeof(byte)) return TypeInfo.IntN(1);
            if (clr == typeof(bool)) return new TypeInfo { Type = TdsType.BitN, MaxLength = 1 };
            if (clr == typeof(double)) return new TypeInfo { Type = TdsType.FltN, MaxLength = 8 };
            if (clr == typeof(float)) return new TypeInfo { Type = TdsType.FltN, MaxLength = 4 };
            if (clr == typeof(DateTime) || clr == typeof(DateTimeOffset)) return new TypeInfo { Type = TdsType.DateTimeN, MaxLength = 8 };
            if (clr == typeof(Guid)) return new TypeInfo { Type = TdsType.Guid, MaxLength = 16 };
            if (clr == typeof(byte[])) return new TypeInfo { Type = TdsType.BigVarBinary, MaxLength = 0xFFFF };
            if (clr == typeof(decimal))
            {
                var f = Facets.Match(pgName ?? "");
                if (f.Success && f.Groups[2].Success)
                    return new TypeInfo { Type = TdsType.DecimalN, Precision = (byte)Math.Min(38, int.Parse(f.Groups[1].Value)), Scale = (byte)int.Parse(f.Groups[2].Value) };
                int scale = 0;
                foreach (var r in rows)
                    if (r[i] is decimal d)
                    {
                        d = d / 1.0000000000000000000000000000m;
                        scale = Math.Max(scale, (decimal.GetBits(d)[3] >> 16) & 0xFF);
                    }
                return new TypeInfo { Type = TdsType.DecimalN, Precision = 38, Scale = (byte)Math.Min(scale, 18) };
            }
            int chars = 4000;
            var m = Facets.Match(pgName ?? "");
            if (m.Success && !m.Groups[2].Success && (pgName.StartsWith("character") || pgName.StartsWith("varchar") || pgName.StartsWith("char")))
                chars = int.Parse(m.Groups[1].Value);
            foreach (var r in rows)
            {
                if (r[i] == null || r[i] is DBNull) continue;
                if (!(r[i] is string)) r[i] = TdsWriter.Text(r[i]);
                if (((string)r[i]).Length > chars) chars = 4001;
            }
            return TypeInfo.NVarChar(chars);
        }

        // ---------------------------------------------------------------- procedures

        class FunctionInfo
        {
            public string Name, RetType, BaseTable; public bool RetSet; public char RetKind;
            public List<(string name, char mode, string type, uint oid)> Args = new List<(string, char, string, uint)>();
            public bool HasOut => Args.Any(a => a.mode == 'o' || a.mode == 'b');
        }

        FunctionInfo Lookup(string name)
        {
            string key = TSql.ProcName(name);
            if (functions.TryGetValue(key, out var f)) return f;
            const string q = @"select p.proname, p.proretset, format_type(p.prorettype, null), t.typtype,
                coalesce(p.proallargtypes, p.proargtypes::oid[])::int8[], p.proargmodes::text[], p.proargnames,
                array(select format_type(x, null) from unnest(coalesce(p.proallargtypes, p.proargtypes::oid[])) with ordinality u(x, o) order by o),
                substring(obj_description(p.oid, 'pg_proc') from '(?i)base table:\s*(\w+)')
                from pg_proc p join pg_namespace n on n.oid = p.pronamespace join pg_type t on t.oid = p.prorettype
                where n.nspname = 'public' and lower(p.proname) = @n limit 1";
            using (var cmd = new NpgsqlCommand(q, pg))
            {
                cmd.Parameters.AddWithValue("n", key);
                using (var rd = cmd.ExecuteReader())
                {
                    if (!rd.Read()) return null;
                    f = new FunctionInfo { Name = rd.GetString(0), RetSet = rd.GetBoolean(1), RetType = rd.GetString(2), RetKind = rd.GetChar(3) };
                    var oids = rd.IsDBNull(4) ? new long[0] : (long[])rd.GetValue(4);
                    var modes = rd.IsDBNull(5) ? null : (string[])rd.GetValue(5);
                    var names = rd.IsDBNull(6) ? null : (string[])rd.GetValue(6);
                    var types = (string[])rd.GetValue(7);
                    f.BaseTable = rd.IsDBNull(8) ? null : rd.GetString(8);
                    for (int i = 0; i < oids.Length; i++)
                        f.Args.Add((names != null && i < names.Length ? names[i] : "", modes == null ? 'i' : modes[i][0], types[i], (uint)oids[i]));
                }
            }
            functions[key] = f;
            return f;
        }

        /// <summary>SQL Server's login procedures, over the stand-in's own logins.</summary>
        bool LoginProcedure(string name, List<Param> ps)
        {
            Func<string, string> arg = n => { var p = ps.FirstOrDefault(x => x.Bare.Equals(n, StringComparison.OrdinalIgnoreCase)); return p == null || p.Value is DBNull ? null : Convert.ToString(p.Value); };
            switch (name)
            {
                case "sp_addlogin":
                    if (!cfg.Logins.TryAdd(arg("loginame") ?? "", arg("passwd") ?? ""))
                        throw new SqlError(15025, $"The server principal '{arg("loginame")}' already exists.");
                    return true;
                case "sp_password":
                    {
                        string login = arg("loginame") ?? cfg.User;
                        if (!cfg.Logins.ContainsKey(login)) throw new SqlError(15151, $"Cannot alter the login '{login}', because it does not exist or you do not have permission.");
                        cfg.Logins[login] = arg("new") ?? "";
                        return true;
                    }
                // Adding a login to a server role does nothing here and still reports success,
                // where SQL Server adds the member.
                case "sp_addsrvrolemember":
                    return true;
            }
            return false;
        }

        void CallProcedure(string proc, List<Param> ps, TdsWriter w, bool more)
        {
            int status = 0;
            var outValues = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            FunctionInfo f = null;
            bool ok = Guarded(w, () =>
            {
                if (LoginProcedure(TSql.ProcName(proc), ps)) return;
                if (work.TryProcedure(TSql.ProcName(proc), n => { var a = ps.FirstOrDefault(x => x.Bare.Equals(n, StringComparison.OrdinalIgnoreCase)); return a == null || a.Value is DBNull ? null : Convert.ToString(a.Value); })) return;
                f = Lookup(proc);
                if (f == null) throw new SqlError(2812, $"Could not find stored procedure '{TSql.ProcName(proc)}'.");
                var cmd = new NpgsqlCommand { Connection = pg };
                var call = new StringBuilder();
                int k = 0;
                foreach (var p in ps)
                {
                    var arg = f.Args.FirstOrDefault(a => a.name.Equals(p.Bare, StringComparison.OrdinalIgnoreCase));
                    if (arg.name == null) throw new SqlError(8145, $"{p.Name} is not a parameter for procedure {proc}.");
                    if (arg.mode == 'o' || arg.mode == 't') continue;
                    if (call.Length > 0) call.Append(", ");
                    string pn = "@p" + (k++);
                    if (p.Type.Type == TdsType.Tvp)
                    {
                        cmd.Parameters.Add(new NpgsqlParameter(pn, NpgsqlDbType.Jsonb) { Value = TableJson(arg.oid, p) });
                        string elem = ElementType(arg.oid);
                        call.Append('"').Append(arg.name).Append("\" => ARRAY(SELECT x FROM jsonb_populate_recordset(NULL::").Append(elem).Append(", ").Append(pn).Append(") x)");
                    }
                    else
                    {
                        cmd.Parameters.Add(Bind(pn, p.Value));
                        call.Append('"').Append(arg.name).Append("\" => CAST(").Append(pn).Append(" AS ").Append(arg.type).Append(')');
                    }
                }
                string fn = "\"" + f.Name + "\"(" + call + ")";
                if (browse) LoadTableColumns(f.BaseTable);
                if (f.RetType == "refcursor")
                {
                    NpgsqlTransaction own = tx == null && !fmtOnly ? pg.BeginTransaction() : null;
                    var cursors = new List<string>();
                    cmd.CommandText = "SELECT * FROM " + fn;
                    using (var rd = cmd.ExecuteReader()) while (rd.Read()) if (!rd.IsDBNull(0)) cursors.Add(rd.GetString(0));
                    foreach (var c in cursors)
                        using (var fetch = new NpgsqlCommand("FETCH ALL FROM \"" + c.Replace("\"", "\"\"") + "\"", pg))
                            RunCommand(fetch, w, 0xFF, null, f.BaseTable);
                    own?.Commit();
                }
                else if (f.RetSet || (f.RetKind == 'c' && !f.HasOut))
                {
                    cmd.CommandText = "SELECT * FROM " + fn;
                    RunCommand(cmd, w, 0xFF, null, f.BaseTable);
                }
                else if (f.HasOut)
                {
                    // An OUT refcursor is a result set; the other OUT values are output parameters.
                    bool rows = f.Args.Any(x => (x.mode == 'o' || x.mode == 'b') && x.type == "refcursor");
                    NpgsqlTransaction own = rows && tx == null && !fmtOnly ? pg.BeginTransaction() : null;
                    var cursors = new List<string>();
                    cmd.CommandText = "SELECT * FROM " + fn;
                    try
                    {
                        using (var rd = cmd.ExecuteReader())
                            if (rd.Read())
                                for (int i = 0; i < rd.FieldCount; i++)
                                    if (rd.GetDataTypeName(i) != "refcursor") outValues[rd.GetName(i)] = rd.GetValue(i);
                                    else if (!rd.IsDBNull(i)) cursors.Add(rd.GetString(i));
                        foreach (var c in cursors)
                            using (var fetch = new NpgsqlCommand("FETCH ALL FROM \"" + c.Replace("\"", "\"\"") + "\"", pg))
                                RunCommand(fetch, w, 0xFF, null, f.BaseTable);
                        own?.Commit();
                    }
                    catch { own?.Rollback(); throw; }
                    if (outValues.TryGetValue("return_value", out var rv) && !(rv is DBNull)) status = Convert.ToInt32(rv, CultureInfo.InvariantCulture);
                }
                else
                {
                    cmd.CommandText = "SELECT " + fn;
                    var v = cmd.ExecuteScalar();
                    if (f.RetType != "void" && v != null && !(v is DBNull)) status = Convert.ToInt32(v is bool b ? (b ? 1 : 0) : v, CultureInfo.InvariantCulture);
                }
                cmd.Dispose();
            }, null, TSql.ProcName(proc));
            w.Byte(0x79); w.Int(status);
            for (int i = 0; i < ps.Count; i++)
                if (ps[i].Output)
                    ReturnValue(w, i, ps[i], outValues.TryGetValue(ps[i].Bare, out var v) ? v : (ok ? ps[i].Value : DBNull.Value));
            w.Done(0xFE, (ok ? 0 : TdsWriter.DoneError) | (more ? TdsWriter.DoneMore : 0), 0);
        }

        string ElementType(uint arrayOid)
        {
            using (var cmd = new NpgsqlCommand("select format_type(typelem, null) from pg_type where oid = @o", pg))
            {
                cmd.Parameters.AddWithValue("o", NpgsqlDbType.Oid, arrayOid);
                return (string)cmd.ExecuteScalar();
            }
        }

        /// <summary>The rows of a table-valued parameter as a JSON array of objects named after the attributes of the function argument's row type.</summary>
        string TableJson(uint arrayOid, Param p)
        {
            var names = new List<string>();
            using (var cmd = new NpgsqlCommand(@"select a.attname from pg_type t join pg_type e on e.oid = t.typelem
                join pg_attribute a on a.attrelid = e.typrelid where t.oid = @o and a.attnum > 0 and not a.attisdropped order by a.attnum", pg))
            {
                cmd.Parameters.AddWithValue("o", NpgsqlDbType.Oid, arrayOid);
                using (var rd = cmd.ExecuteReader()) while (rd.Read()) names.Add(rd.GetString(0));
            }
            var sb = new StringBuilder("[");
            foreach (var row in p.Rows ?? new List<object[]>())
            {
                if (sb.Length > 1) sb.Append(',');
                sb.Append('{');
                for (int i = 0; i < row.Length && i < names.Count; i++)
                {
                    if (i > 0) sb.Append(',');
                    Json(sb, names[i]); sb.Append(':');
                    var v = row[i];
                    if (v == null || v is DBNull) sb.Append("null");
                    else if (v is bool b) sb.Append(b ? "true" : "false");
                    else if (v is int || v is long || v is short || v is decimal || v is double || v is float)
                        sb.Append(((IFormattable)v).ToString(null, CultureInfo.InvariantCulture));
                    else if (v is DateTime d) Json(sb, d.ToString("yyyy-MM-ddTHH:mm:ss.fff", CultureInfo.InvariantCulture));
                    else if (v is byte[] bytes) Json(sb, "\\x" + BitConverter.ToString(bytes).Replace("-", ""));
                    else Json(sb, TdsWriter.Text(v));
                }
                sb.Append('}');
            }
            return sb.Append(']').ToString();
        }

        static void Json(StringBuilder sb, string s)
        {
            sb.Append('"');
            foreach (var c in s)
            {
                if (c == '"' || c == '\\') sb.Append('\\').Append(c);
                else if (c < 0x20) sb.Append("\\u").Append(((int)c).ToString("x4"));
                else sb.Append(c);
            }
            sb.Append('"');
        }

        void ReturnValue(TdsWriter w, int ordinal, Param p, object value)
        {
            w.Byte(0xAC); w.UShort(ordinal); w.BVarChar(p.Name.StartsWith("@") ? p.Name : "@" + p.Name); w.Byte(1);
            w.Int(0); w.UShort(1);
            var t = p.Type;
            if (t.Type == TdsType.Image || t.Type == TdsType.Text || t.Type == TdsType.NText)
                t = new TypeInfo { Type = t.Type == TdsType.Image ? TdsType.BigVarBinary : TdsType.NVarChar, MaxLength = 0xFFFF, Collation = t.Collation };
            else if (t.Type == TdsType.Int4 || t.Type == TdsType.Int2 || t.Type == TdsType.Int8 || t.Type == TdsType.Int1) t = TypeInfo.IntN(t.MaxLength);
            else if (t.Type == TdsType.Bit) t = new TypeInfo { Type = TdsType.BitN, MaxLength = 1 };
            else if (t.Type == TdsType.Flt8 || t.Type == TdsType.Flt4) t = new TypeInfo { Type = TdsType.FltN, MaxLength = t.MaxLength };
            else if (t.Type == TdsType.DateTime) t = new TypeInfo { Type = TdsType.DateTimeN, MaxLength = 8 };
            else if (t.Type == TdsType.Money) t = new TypeInfo { Type = TdsType.MoneyN, MaxLength = 8 };
            w.TypeInfo(t);
            w.Value(t, value);
        }

        /// <summary>A parameter sent as an untyped literal, so PostgreSQL reads it the way its context wants (as SQL Server converts implicitly).</summary>
        static NpgsqlParameter Bind(string name, object v)
        {
            if (v is byte[] b) return new NpgsqlParameter(name, NpgsqlDbType.Bytea) { Value = b };
            if (v == null || v is DBNull) return new NpgsqlParameter(name, NpgsqlDbType.Unknown) { Value = DBNull.Value };
            return new NpgsqlParameter(name, NpgsqlDbType.Unknown) { Value = TdsWriter.Text(v) };
        }

        // ---------------------------------------------------------------- transactions

        void TransactionRequest(byte[] m, TdsWriter w)
        {
            var r = new TdsReader(m, SkipHeaders(m), m.Length);
            int type = r.UShort();
            try
            {
                switch (type)
                {
                    // The isolation level and name that a begin request carries are not read;
                    // BeginTransaction is called without a level, where SQL Server applies the
                    // requested one.
                    case 5:   // begin
                        // Beginning while a transaction is open keeps that one transaction, so the
                        // next commit or rollback ends it, whereas SQL Server counts nesting and
                        // commits only at the outermost commit.
                        if (tx == null) tx = pg.BeginTransaction();
                        // The same descriptor is sent for every transaction, where SQL Server
                        // gives each transaction its own.
                        w.EnvChangeBytes(8, txDescriptor, new byte[0]);
                        break;
                    case 7:   // commit
                    case 8:   // rollback
                        {
                            string name = r.AtEnd ? "" : r.BVarChar();
                            byte flags = r.AtEnd ? (byte)0 : r.Byte();
                            if (type == 8 && name != "" && tx != null) { tx.Rollback(name); break; }
                            if (tx != null) { if (type == 7) tx.Commit(); else tx.Rollback(); tx = null; }
                            w.EnvChangeBytes((byte)(type == 7 ? 9 : 10), new byte[0], txDescriptor);
                            if ((flags & 1) != 0) { tx = pg.BeginTransaction(); w.EnvChangeBytes(8, txDescriptor, new byte[0]); }
                            break;
                        }
                    case 9:   // save
                        if (tx != null) tx.Save(r.BVarChar());
                        break;
                }
                w.Done(0xFD, 0, 0);
            }
            catch (Exception ex)
            {
                Error(w, 3902, ex.Message);
                w.Done(0xFD, TdsWriter.DoneError, 0);
            }
        }

        // ---------------------------------------------------------------- errors

        void Error(TdsWriter w, int number, string text, byte severity = 16, string proc = "")
            => w.Message(true, number, 1, severity, text, cfg.ServerName, proc ?? "", 1);

        (int, string) MapError(Exception ex, string statement, string proc)
        {
            if (ex is SqlError sqlError) return (sqlError.Number, sqlError.Message);
            if (!(ex is PostgresException p)) return (50000, ex.Message);
            var msg = Regex.Match(p.MessageText ?? "", @"^Msg (\d+)[:,]\s*(.*)$", RegexOptions.Singleline);
            if (msg.Success) return (int.Parse(msg.Groups[1].Value), msg.Groups[2].Value);
            string table = "dbo." + cfg.Case(p.TableName ?? "");
            string verb = Regex.Match(statement ?? "", @"^\s*(\w+)").Groups[1].Value.ToUpperInvariant();
            switch (p.SqlState)
            {
                case "23503":
                    if ((p.MessageText ?? "").StartsWith("update or delete"))
                        return (547, $"The {(verb == "UPDATE" ? "UPDATE" : "DELETE")} statement conflicted with the REFERENCE constraint \"{p.ConstraintName}\". The conflict occurred in database \"{database}\", table \"{table}\".");
                    return (547, $"The {(verb == "UPDATE" ? "UPDATE" : "INSERT")} statement conflicted with the FOREIGN KEY constraint \"{p.ConstraintName}\". The conflict occurred in database \"{database}\", table \"{table}\".");
                case "23505":
                    bool pk = (p.ConstraintName ?? "").EndsWith("_pkey");
                    return (pk ? 2627 : 2601, pk
                        ? $"Violation of PRIMARY KEY constraint '{p.ConstraintName}'. Cannot insert duplicate key in object '{table}'. {p.Detail}"
                        : $"Cannot insert duplicate key row in object '{table}' with unique index '{p.ConstraintName}'. {p.Detail}");
                case "23502": return (515, $"Cannot insert the value NULL into column '{p.ColumnName}', table '{database}.{table}'; column does not allow nulls.");
                case "42P01": return (208, "Invalid object name '" + Quoted(p.MessageText) + "'.");
                case "42703": return (207, "Invalid column name '" + Quoted(p.MessageText) + "'.");
                case "42701": return (2705, $"Column names in each table must be unique. Column name '{Quoted(p.MessageText)}' in table '{Regex.Match(p.MessageText, "relation \"([^\"]+)\"").Groups[1].Value}' is specified more than once.");
                case "42P07": return (2714, "There is already an object named '" + Quoted(p.MessageText) + "' in the database.");
                case "42883": return proc != null ? (2812, $"Could not find stored procedure '{proc}'.") : (195, p.MessageText);
                case "22012": return (8134, "Divide by zero error encountered.");
                case "40P01": return (1205, "Transaction was deadlocked on lock resources with another process and has been chosen as the deadlock victim. Rerun the transaction.");
                case "57014": return (3617, p.MessageText);
            }
            return (50000, p.MessageText);
        }

        static string Quoted(string s)
        {
            var m = Regex.Match(s ?? "", "\"([^\"]+)\"");
            return m.Success ? m.Groups[1].Value : s;
        }
    }
}
