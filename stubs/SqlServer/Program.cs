// Stand-in for Microsoft SQL Server. The suite talks to SQL Server through System.Data.SqlClient; SQL Server can't be
// had on this machine, so this program listens on 127.0.0.1:1433 (or the port given as the first argument), speaks
// TDS to SqlClient and runs each statement on the local PostgreSQL (database "obdavio"), translating the T-SQL.
// Every SQL Server database name resolves: the main ones onto the public schema, each OBDAVIODocuments* document
// store onto a schema of its own with its Documents table.
using System.Globalization;
using System.Net;
using System.Net.Sockets;
using System.Text;
using Npgsql;

namespace SqlServerStandIn;

public static class Program
{
    public static string PgBase = Environment.GetEnvironmentVariable("STANDIN_PG") ?? "Host=127.0.0.1;Port=5432;Username=postgres;Password=fleet";
    public const string PgDatabase = "obdavio";
    public static NpgsqlDataSource Source;
    public static readonly Dictionary<string, string> SchemaNames = new();
    static readonly HashSet<string> knownStores = new();

    public static async Task Main(string[] args)
    {
        int port = args.Length > 0 && int.TryParse(args[0], out var p) ? p : 1433;
        await EnsureDatabase();
        Source = NpgsqlDataSource.Create(PgBase + ";Database=" + PgDatabase + ";Pooling=true;Maximum Pool Size=450;Timeout=30;Command Timeout=0;No Reset On Close=true");
        await using (var c = await Source.OpenConnectionAsync())
        {
            using var s = new StreamReader(typeof(Program).Assembly.GetManifestResourceStream("support.sql"));
            await using (var cmd = new NpgsqlCommand(await s.ReadToEndAsync(), c)) await cmd.ExecuteNonQueryAsync();
            await using var n = new NpgsqlCommand("SELECT lname, name FROM ts_names", c);
            await using var r = await n.ExecuteReaderAsync();
            while (await r.ReadAsync()) SchemaNames[r.GetString(0)] = r.GetString(1);
        }
        await Source.ReloadTypesAsync();
        if (args.Length > 1 && args[0] == "--check") { Check.Run(args[1]); return; }
        var l = new TcpListener(IPAddress.Loopback, port);
        l.Start();
        Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port} (PostgreSQL database {PgDatabase})");
        while (true)
        {
            var client = await l.AcceptTcpClientAsync();
            client.NoDelay = true;
            _ = Task.Run(() => new Session(client).Run());
        }
    }

    static async Task EnsureDatabase()
    {
        await using var c = new NpgsqlConnection(PgBase + ";Database=postgres;Pooling=false");
        await c.OpenAsync();
        await using var q = new NpgsqlCommand("SELECT 1 FROM pg_database WHERE datname = @n", c);
        q.Parameters.AddWithValue("n", PgDatabase);
        if (await q.ExecuteScalarAsync() == null)
        {
            await using var cr = new NpgsqlCommand($"CREATE DATABASE {PgDatabase} TEMPLATE template0 ENCODING 'UTF8'", c);
            await cr.ExecuteNonQueryAsync();
            await using var al = new NpgsqlCommand($"ALTER DATABASE {PgDatabase} SET DateStyle = 'ISO, MDY'", c);
            await al.ExecuteNonQueryAsync();
        }
    }

    /// <summary>Makes sure a document store's schema (and its documents table, cloned from an existing store) exists.</summary>
    public static void EnsureStore(NpgsqlConnection c, string schema, bool withTable)
    {
        lock (knownStores) if (knownStores.Contains(schema + withTable)) return;
        using (var cmd = new NpgsqlCommand($"CREATE SCHEMA IF NOT EXISTS {schema}", c)) cmd.ExecuteNonQuery();
        if (withTable)
        {
            using var q = new NpgsqlCommand("SELECT table_schema FROM information_schema.tables WHERE table_name = 'documents' AND table_schema LIKE 'obdaviodocuments%' ORDER BY table_schema = @s DESC LIMIT 1", c);
            q.Parameters.AddWithValue("s", schema);
            var from = q.ExecuteScalar() as string;
            if (from != null && from != schema)
                using (var cr = new NpgsqlCommand($"CREATE TABLE IF NOT EXISTS {schema}.documents (LIKE {from}.documents INCLUDING ALL)", c)) cr.ExecuteNonQuery();
        }
        lock (knownStores) knownStores.Add(schema + withTable);
    }
}

public sealed class Param
{
    public object Value; public ParamKind Kind;
}

public sealed class SqlError : Exception { public SqlError(string m) : base(m) { } }

public sealed class Session
{
    readonly TcpClient client;
    Stream net;
    int packetSize = 4096;
    NpgsqlConnection pg;
    string database = "OBDAVIO_Software";
    string loginDatabase = "OBDAVIO_Software";
    long txDesc; static long txCounter;
    bool inTx;
    long lastRowCount;

    public Session(TcpClient c) { client = c; }

    public async Task Run()
    {
        try
        {
            net = client.GetStream();
            while (true)
            {
                var m = await TdsWire.ReadMessage(net);
                if (m == null) break;
                if ((m.Status & 0x18) != 0 && m.Type != TdsWire.PreLogin && m.Type != TdsWire.Login7) Reset();
                byte[] reply;
                switch (m.Type)
                {
                    case TdsWire.PreLogin: reply = PreLogin(); break;
                    case TdsWire.Login7: reply = Login(m.Data); break;
                    case TdsWire.SqlBatch: reply = Batch(m.Data); break;
                    case TdsWire.Rpc: reply = Rpc(m.Data); break;
                    case TdsWire.TransMgr: reply = TransMgr(m.Data); break;
                    case TdsWire.Attention:
                        { var w = new TdsWriter(); w.Done(0xFD, TdsWriter.DoneAttn, 0, 0); reply = w.ToArray(); break; }
                    default:
                        { var w = new TdsWriter(); w.Error(50000, "unsupported request " + m.Type); w.Done(0xFD, TdsWriter.DoneError, 0, 0); reply = w.ToArray(); break; }
                }
                await TdsWire.WriteMessage(net, TdsWire.Reply, reply, packetSize);
            }
        }
        catch (Exception e) when (e is IOException or SocketException or ObjectDisposedException) { }
        catch (Exception e) { Console.Error.WriteLine("session: " + e); }
        finally
        {
            try { if (inTx) Exec("ROLLBACK"); } catch { }
            pg?.Dispose();
            client.Dispose();
        }
    }

    void Reset()
    {
        if (inTx) { try { Exec("ROLLBACK"); } catch { } inTx = false; txDesc = 0; }
        if (database != loginDatabase) UseDatabase(loginDatabase);
    }

    static byte[] PreLogin()
    {
        // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS
        var w = new TdsWriter();
        byte[][] data = { new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[] { 0, 0, 0, 0 }, new byte[] { 0 } };
        int off = data.Length * 5 + 1;
        for (int i = 0; i < data.Length; i++)
        {
            w.Byte((byte)i); w.Byte((byte)(off >> 8)); w.Byte((byte)off); w.Byte(0); w.Byte((byte)data[i].Length);
            off += data[i].Length;
        }
        w.Byte(0xFF);
        foreach (var d in data) w.Bytes(d);
        return w.ToArray();
    }

    byte[] Login(byte[] d)
    {
        var r = new TdsReader(d);
        r.Pos = 8; int ps = r.Int(); if (ps >= 512 && ps <= 32767) packetSize = ps;
        string Field(int at) { r.Pos = at; int off = r.UShort(), len = r.UShort(); r.Pos = off; return r.Unicode(len); }
        var db = Field(68);
        // Login never looks at the user name or password. It fails only when no PostgreSQL
        // connection or search path can be set up, while SQL Server checks the credentials.
        if (string.IsNullOrEmpty(db)) db = "OBDAVIO_Software";
        var w = new TdsWriter();
        try
        {
            pg = Program.Source.OpenConnection();
            using (var tz = new NpgsqlCommand("SET TimeZone = " + Translator.Lit(TimeZoneInfo.Local.Id == "Etc/UTC" ? "UTC" : TimeZoneInfo.Local.Id), pg))
                try { tz.ExecuteNonQuery(); } catch { }
            loginDatabase = db;
            UseDatabase(db);
        }
        catch (Exception e)
        {
            w.Info(18456, "Login failed: " + e.Message, 0xAA, 14);
            w.Done(0xFD, TdsWriter.DoneError, 0, 0);
            return w.ToArray();
        }
        w.EnvChange(1, db, "master");
        w.EnvChangeBytes(7, TdsWriter.Collation, Array.Empty<byte>());
        w.EnvChange(2, "us_english", "");
        w.EnvChange(4, packetSize.ToString(CultureInfo.InvariantCulture), "4096");
        w.LoginAck();
        w.Done(0xFD, 0, 0, 0);
        return w.ToArray();
    }

    void UseDatabase(string db)
    {
        database = db;
        string path = "public";
        if (Translator.IsStore(db))
        {
            var sch = Translator.StoreSchema(db);
            Program.EnsureStore(pg, sch, true);
            path = sch + ", public";
        }
        Exec("SET search_path = " + path);
    }

    void Exec(string sql)
    {
        using var c = new NpgsqlCommand(sql, pg);
        c.ExecuteNonQuery();
    }

    // ------------------------------------------------------------------ requests

    byte[] Batch(byte[] d)
    {
        var r = new TdsReader(d);
        r.SkipAllHeaders();
        var text = r.RestAsUnicode();
        var w = new TdsWriter();
        Run(text, new Dictionary<string, Param>(), w, 0xFD);
        w.Done(0xFD, 0, 0, 0);
        return w.ToArray();
    }

    byte[] Rpc(byte[] d)
    {
        var r = new TdsReader(d);
        r.SkipAllHeaders();
        var w = new TdsWriter();
        while (!r.Eof)
        {
            int nameLen = r.UShort();
            string proc; int procId = 0;
            if (nameLen == 0xFFFF) { procId = r.UShort(); proc = null; } else proc = r.Unicode(nameLen);
            r.UShort(); // option flags
            var ps = new List<(string name, Param p)>();
            while (!r.Eof && r.Pos < d.Length && d[r.Pos] != 0x80 && d[r.Pos] != 0xFF)
            {
                var name = r.BVarChar(); r.Byte();
                var (v, k) = r.TypedValue();
                ps.Add((name, new Param { Value = v, Kind = k }));
            }
            if (!r.Eof) r.Byte();
            var dict = new Dictionary<string, Param>(StringComparer.OrdinalIgnoreCase);
            bool ok;
            if (procId == 10 || (proc != null && proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase)))
            {
                var sql = ps.Count > 0 ? ps[0].p.Value as string ?? "" : "";
                foreach (var (n, p) in ps.Skip(2)) dict[n.TrimStart('@').ToLowerInvariant()] = p;
                ok = Run(sql, dict, w, 0xFF);
            }
            else
            {
                var pname = (proc ?? "").Split('.').Last().Trim('[', ']').ToLowerInvariant();
                if (pname == "sp_reset_connection") { Reset(); ok = true; }
                else
                {
                    string pnames = null, body = null;
                    using (var q = new NpgsqlCommand("SELECT params, body FROM public.ts_procedures WHERE name = @n", pg))
                    {
                        q.Parameters.AddWithValue("n", pname);
                        using var rd = q.ExecuteReader();
                        if (rd.Read()) { pnames = rd.GetString(0); body = rd.GetString(1); }
                    }
                    if (body == null)
                    {
                        w.Error(2812, $"Could not find stored procedure '{proc}'.");
                        ok = false;
                    }
                    else
                    {
                        // Parameters the caller leaves out become NULL. SQL Server uses the
                        // procedure's declared default, or refuses the call when there is none.
                        var declared = pnames.Split(',', StringSplitOptions.RemoveEmptyEntries);
                        foreach (var dn in declared) dict[dn] = new Param { Value = DBNull.Value, Kind = ParamKind.String };
                        foreach (var (n, p) in ps) dict[n.TrimStart('@').ToLowerInvariant()] = p;
                        ok = Run(body, dict, w, 0xFF);
                    }
                }
            }
            // The return status is 0 on success and -6 on failure. It is never a value the
            // procedure body gives with RETURN, which SQL Server would send.
            w.ReturnStatus(ok ? 0 : -6);
            w.Done(0xFE, (ushort)(ok ? 0 : TdsWriter.DoneError), 0, 0);
        }
        return w.ToArray();
    }

    byte[] TransMgr(byte[] d)
    {
        var r = new TdsReader(d);
        r.SkipAllHeaders();
        int type = r.UShort();
        var w = new TdsWriter();
        try
        {
            var old = BitConverter.GetBytes(txDesc);
            switch (type)
            {
                case 5: // begin
                    // A BEGIN inside an open transaction starts no nested one; it only hands out a
                    // new descriptor. The next commit therefore ends the whole transaction, where
                    // SQL Server's inner COMMIT only lowers @@TRANCOUNT.
                    if (!inTx) Exec("BEGIN");
                    inTx = true; txDesc = Interlocked.Increment(ref txCounter);
                    w.EnvChangeBytes(8, BitConverter.GetBytes(txDesc), Array.Empty<byte>());
                    break;
                case 7: case 8: // commit / rollback
                    {
                        // The name read here is dropped, so a rollback that names a savepoint ends
                        // the whole transaction. SQL Server rolls back only to that savepoint.
                        r.BVarChar(); int flags = r.Eof ? 0 : r.Byte();
                        if (inTx) Exec(type == 7 ? "COMMIT" : "ROLLBACK");
                        inTx = false; txDesc = 0;
                        w.EnvChangeBytes((byte)(type == 7 ? 9 : 10), Array.Empty<byte>(), old);
                        if ((flags & 1) != 0)
                        {
                            Exec("BEGIN"); inTx = true; txDesc = Interlocked.Increment(ref txCounter);
                            w.EnvChangeBytes(8, BitConverter.GetBytes(txDesc), Array.Empty<byte>());
                        }
                        break;
                    }
                case 9: // save
                    Exec("SAVEPOINT " + Translator.Ident("sp_" + r.BVarChar()));
                    break;
            }
            w.Done(0xFD, 0, 0, 0);
        }
        catch (Exception e)
        {
            w.Error(50000, e.Message);
            w.Done(0xFD, TdsWriter.DoneError, 0, 0);
        }
        return w.ToArray();
    }

    // ------------------------------------------------------------------ running statements

    bool Run(string tsql, Dictionary<string, Param> ps, TdsWriter w, byte doneToken)
    {
        List<Stmt> list;
        // Any T-SQL the translator cannot handle is reported as syntax error 102, even text that
        // SQL Server itself would run.
        try { list = Translator.Translate(tsql); }
        catch (Exception e) { w.Error(102, "Incorrect syntax: " + e.Message); w.Done(doneToken, TdsWriter.DoneError, 0, 0); return false; }
        try
        {
            foreach (var s in list) RunStmt(s, ps, w, doneToken);
            return true;
        }
        catch (SqlError e)
        {
            // Every failed statement reaches the client as error 50000 with PostgreSQL's message,
            // not the number SQL Server would give (2627 for a duplicate key, for example). Code
            // that tests SqlException.Number therefore sees 50000.
            w.Error(50000, e.Message);
            w.Done(doneToken, TdsWriter.DoneError, 0, 0);
            return false;
        }
    }

    void RunStmt(Stmt s, Dictionary<string, Param> ps, TdsWriter w, byte doneToken)
    {
        switch (s.Kind)
        {
            case "noop": return;
            case "block": foreach (var x in s.Then) RunStmt(x, ps, w, doneToken); return;
            case "if":
                {
                    var rs = Query(s.Pred, ps, out _);
                    bool yes = rs.Count > 0 && rs[0].Rows.Count > 0 && Convert.ToInt32(rs[0].Rows[0][0]) == 1;
                    foreach (var x in yes ? s.Then : s.Else) RunStmt(x, ps, w, doneToken);
                    return;
                }
        }
        var results = Query(s, ps, out long affected);
        if (s.Kind == "sqlquiet") return;
        if (results.Count == 0)
        {
            lastRowCount = affected;
            w.Done(doneToken, TdsWriter.DoneMore | TdsWriter.DoneCount, 0xC3, Math.Max(affected, 0));
            return;
        }
        foreach (var rs in results)
        {
            rs.Write(w, s.Names, s.Tables);
            lastRowCount = rs.Rows.Count;
            w.Done(doneToken, TdsWriter.DoneMore | TdsWriter.DoneCount, 0xC1, rs.Rows.Count);
        }
    }

    List<ResultSet> Query(Stmt s, Dictionary<string, Param> ps, out long affected)
    {
        var sql = Bind(s.Sql, ps);
        foreach (var store in s.Stores) Program.EnsureStore(pg, store, !s.Ddl);
        var list = new List<ResultSet>();
        affected = -1;
        for (int attempt = 0; ; attempt++)
        {
            try { return Attempt(s, sql, list, out affected); }
            catch (SqlError) when (attempt < 20 && lastConversion != null)
            {
                // SQL Server converts '' to 0 / 1900-01-01 and 'true'/'false' to a bit: put that value in and go again
                sql = sql.Substring(0, lastConversion.Value.at) + lastConversion.Value.with + sql.Substring(lastConversion.Value.at + lastConversion.Value.len);
                list.Clear();
            }
        }
    }

    (int at, int len, string with)? lastConversion;

    static readonly System.Text.RegularExpressions.Regex mismatch = new(@"^(COALESCE|CASE) types (citext|text|character varying) and (integer|bigint|numeric) cannot be matched$");
    static readonly System.Text.RegularExpressions.Regex conversion = new(@"^invalid input syntax for type (\w[\w ]*?): ""(.*)""$");

    List<ResultSet> Attempt(Stmt s, string sql, List<ResultSet> list, out long affected)
    {
        affected = -1;
        lastConversion = null;
        if (inTx) Exec("SAVEPOINT ts_stmt");
        try
        {
            using (var cmd = new NpgsqlCommand(sql, pg))
            {
                // No time limit is set here and attention is not acted on, so a SqlClient command
                // timeout does not stop a running PostgreSQL statement, unlike SQL Server.
                cmd.CommandTimeout = 0;
                using var r = cmd.ExecuteReader();
                do
                {
                    if (r.FieldCount > 0) list.Add(ResultSet.Read(r));
                } while (r.NextResult());
                affected = r.RecordsAffected;
            }
            if (inTx) Exec("RELEASE SAVEPOINT ts_stmt");
        }
        catch (Exception e) when (e is not PostgresException && e is not SqlError)
        {
            if (inTx) try { Exec("ROLLBACK TO SAVEPOINT ts_stmt"); } catch { }
            throw new SqlError(e.Message);
        }
        catch (PostgresException e)
        {
            if (inTx) try { Exec("ROLLBACK TO SAVEPOINT ts_stmt"); } catch { }
            var m = conversion.Match(e.MessageText);
            if (m.Success && e.Position > 0)
            {
                var type = m.Groups[1].Value; var val = m.Groups[2].Value.Trim().ToLowerInvariant();
                string zero = type.StartsWith("timestamp") || type == "date" ? "'1900-01-01'"
                    : val == "" ? "0" : type == "smallint" && (val == "true" || val == "false") ? (val == "true" ? "1" : "0") : null;
                int at = e.Position - 1;
                string lit = "'" + m.Groups[2].Value.Replace("'", "''") + "'";
                if (zero != null && (val == "" || zero != "'1900-01-01'") && at + lit.Length <= sql.Length && sql.Substring(at, lit.Length) == lit)
                    lastConversion = (at, lit.Length, zero);
            }
            var mm = mismatch.Match(e.MessageText);
            if (mm.Success && e.Position > 0)
            {
                // ISNULL(varchar, 0): SQL Server turns the number into text
                int at = e.Position - 1, end = at;
                while (end < sql.Length && (char.IsDigit(sql[end]) || sql[end] == '.' || (end == at && sql[end] == '-'))) end++;
                if (end > at) lastConversion = (at, end - at, "'" + sql.Substring(at, end - at) + "'");
            }
            if (Environment.GetEnvironmentVariable("STANDIN_DEBUG") != null) Console.Error.WriteLine("ERROR " + e.MessageText + "\n  " + sql);
            throw new SqlError(e.MessageText + (e.Position > 0 ? " (near: " + Near(sql, e.Position) + ")" : ""));
        }
        if (s.Ddl) RememberNames(s);
        return list;
    }

    static string Near(string sql, int pos)
    {
        int a = Math.Max(0, pos - 30); return sql.Substring(a, Math.Min(60, sql.Length - a));
    }

    void RememberNames(Stmt s)
    {
        var sb = new StringBuilder();
        lock (Program.SchemaNames)
            foreach (var kv in s.Names)
                if (!Program.SchemaNames.ContainsKey(kv.Key) && kv.Key != kv.Value)
                {
                    Program.SchemaNames[kv.Key] = kv.Value;
                    sb.Append(sb.Length == 0 ? "" : ",").Append('(').Append(Translator.Lit(kv.Key)).Append(',').Append(Translator.Lit(kv.Value)).Append(')');
                }
        // and per table, for SELECT * (the same column name is spelt differently in different tables)
        var m = System.Text.RegularExpressions.Regex.Match(s.Sql, @"^(CREATE|ALTER)\s+TABLE\s+([\w.""]+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase);
        if (m.Success)
        {
            var table = m.Groups[2].Value.Replace("\"", "").Split('.').Last().ToLowerInvariant();
            lock (Program.SchemaNames)
                foreach (var kv in s.Names)
                {
                    var key = table + "." + kv.Key;
                    if (kv.Key == table || Program.SchemaNames.ContainsKey(key)) continue;
                    Program.SchemaNames[key] = kv.Value;
                    sb.Append(sb.Length == 0 ? "" : ",").Append('(').Append(Translator.Lit(key)).Append(',').Append(Translator.Lit(kv.Value)).Append(')');
                }
        }
        if (sb.Length > 0) Exec("INSERT INTO public.ts_names(lname, name) VALUES " + sb + " ON CONFLICT DO NOTHING");
    }

    /// <summary>
    /// Parameter values are written into the SQL text as literals (see Literal) instead of being
    /// kept as typed parameters, as SQL Server does with sp_executesql. A marker with no matching
    /// parameter fails with SQL Server's undeclared-variable message.
    /// </summary>
    string Bind(string sql, Dictionary<string, Param> ps)
    {
        if (sql.IndexOf(Translator.P0) < 0) return sql;
        var sb = new StringBuilder(sql.Length + 64);
        int i = 0;
        while (i < sql.Length)
        {
            int a = sql.IndexOf(Translator.P0, i);
            if (a < 0) { sb.Append(sql, i, sql.Length - i); break; }
            sb.Append(sql, i, a - i);
            int b = sql.IndexOf(Translator.P1, a);
            var name = sql.Substring(a + 1, b - a - 1);
            if (name == "@@rowcount") sb.Append(lastRowCount.ToString(CultureInfo.InvariantCulture));
            // as SQL Server: the identity made before this statement, also inside an INSERT that makes one
            else if (name == "@@identity") using (var c = new NpgsqlCommand("SELECT scope_identity()", pg)) sb.Append("(" + (c.ExecuteScalar() is decimal d ? d.ToString(CultureInfo.InvariantCulture) : "NULL") + "::numeric)");
            else if (ps.TryGetValue(name, out var p)) sb.Append(Literal(p));
            else throw new SqlError($"Must declare the scalar variable \"@{name}\".");
            i = b + 1;
        }
        return sb.ToString();
    }

    static string Literal(Param p)
    {
        var v = p.Value;
        if (v == null || v is DBNull) return "NULL";
        var ci = CultureInfo.InvariantCulture;
        switch (v)
        {
            case string s: return Translator.Lit(s);
            case bool b: return b ? "1" : "0";
            case byte[] bytes: return "'\\x" + Convert.ToHexString(bytes) + "'::bytea";
            case DateTime dt: return p.Kind == ParamKind.Date ? "'" + dt.ToString("yyyy-MM-dd", ci) + "'" : "'" + dt.ToString("yyyy-MM-dd HH:mm:ss.fff", ci) + "'";
            case double f: return "(" + f.ToString("R", ci) + "::float8)";
            case decimal m: return "(" + m.ToString(ci) + "::numeric)";
            default:
                var s2 = Convert.ToString(v, ci);
                return s2.StartsWith("-") ? "(" + s2 + ")" : s2;
        }
    }
}
