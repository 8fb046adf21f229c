// Stand-in for Microsoft SQL Server (can't be had here): a small TDS server in front of PostgreSQL.
// Serves every database the program names (the local dbObtaFen_<year>, the licence/CMS database,
// master, and the remote 'OVH' ones) as one schema each of a PostgreSQL database.
//   SqlServerStub [serve]                 listen for TDS clients (and answer SQL Browser on UDP)
//   SqlServerStub exec [-d DB] FILE...    run T-SQL files (GO separates batches) without a client
// Settings (environment): SQLSERVER_STUB_HOST (127.0.0.1), SQLSERVER_STUB_PORT (1433),
// SQLSERVER_STUB_BROWSER_PORT (1434, 0 = off), SQLSERVER_STUB_PG_HOST (127.0.0.1),
// SQLSERVER_STUB_PG_PORT (54329), SQLSERVER_STUB_PG_USER (postgres), SQLSERVER_STUB_PG_DB (sqlserver),
// SQLSERVER_STUB_PG_BIN (/usr/lib/postgresql/15/bin), SQLSERVER_STUB_DIR (/tmp/sqlserver-stub;
// database files for detach/attach go in its data/ folder).
using System.Net;
using System.Net.Sockets;
using System.Text;
using Npgsql;

namespace SqlServerStub;

static class Program
{
    static string Env(string name, string def) => Environment.GetEnvironmentVariable(name) is { Length: > 0 } v ? v : def;

    public static readonly string Host = Env("SQLSERVER_STUB_HOST", "127.0.0.1");
    public static readonly int Port = int.Parse(Env("SQLSERVER_STUB_PORT", "1433"));
    public static readonly int BrowserPort = int.Parse(Env("SQLSERVER_STUB_BROWSER_PORT", "1434"));
    public static readonly string PgHost = Env("SQLSERVER_STUB_PG_HOST", "127.0.0.1");
    public static readonly int PgPort = int.Parse(Env("SQLSERVER_STUB_PG_PORT", "54329"));
    public static readonly string PgUser = Env("SQLSERVER_STUB_PG_USER", "postgres");
    public static readonly string PgDatabase = Env("SQLSERVER_STUB_PG_DB", "sqlserver");
    public static readonly string PgBin = Env("SQLSERVER_STUB_PG_BIN", "/usr/lib/postgresql/15/bin");
    public static readonly string DataDir = Path.Combine(Env("SQLSERVER_STUB_DIR", "/tmp/sqlserver-stub"), "data");
    public const string ServerName = "SQLSTUB";

    public static string PgConnectionString =>
        $"Host={PgHost};Port={PgPort};Username={PgUser};Database={PgDatabase};Pooling=true;Maximum Pool Size=200;Timeout=30;Command Timeout=0";

    static int Main(string[] args)
    {
        try { Bootstrap(); }
        catch (Exception ex) { Console.Error.WriteLine("sqlserver-stub: cannot prepare PostgreSQL: " + ex.Message); return 2; }
        if (args.Length > 0 && args[0] == "exec") return Exec(args.Skip(1).ToArray());
        Serve();
        return 0;
    }

    /// <summary>Creates the PostgreSQL database and runs the prelude (idempotent).</summary>
    static void Bootstrap()
    {
        Directory.CreateDirectory(DataDir);
        var admin = new NpgsqlConnectionStringBuilder(PgConnectionString) { Database = "postgres", Pooling = false }.ToString();
        using (var c = new NpgsqlConnection(admin))
        {
            c.Open();
            using var cmd = new NpgsqlCommand("SELECT 1 FROM pg_database WHERE datname = $1", c);
            cmd.Parameters.Add(new NpgsqlParameter { Value = PgDatabase });
            if (cmd.ExecuteScalar() == null)
                new NpgsqlCommand($"CREATE DATABASE {Translator.Q(PgDatabase)} TEMPLATE template0 ENCODING 'UTF8' LC_COLLATE 'C.UTF-8' LC_CTYPE 'C.UTF-8'", c).ExecuteNonQuery();
        }
        using var pg = new NpgsqlConnection(PgConnectionString);
        pg.Open();
        using var lk = new NpgsqlCommand("SELECT pg_advisory_lock(1433)", pg); lk.ExecuteNonQuery();
        using var asm = typeof(Program).Assembly.GetManifestResourceStream("prelude.sql");
        new NpgsqlCommand(new StreamReader(asm).ReadToEnd(), pg).ExecuteNonQuery();
        foreach (var db in new[] { "master", "tempdb", "model", "msdb" })
        {
            new NpgsqlCommand($"CREATE SCHEMA IF NOT EXISTS {Translator.Q(db)}", pg).ExecuteNonQuery();
            using var ins = new NpgsqlCommand("INSERT INTO tsql.databases (name) SELECT $1 WHERE NOT EXISTS (SELECT 1 FROM tsql.databases WHERE name OPERATOR(tsql.=) $1::tsql.citext)", pg);
            ins.Parameters.Add(new NpgsqlParameter { Value = db });
            ins.ExecuteNonQuery();
        }
        using (var st = new NpgsqlCommand("INSERT INTO tsql.settings VALUES ('datadir', $1) ON CONFLICT (key) DO UPDATE SET value = excluded.value", pg))
        {
            st.Parameters.Add(new NpgsqlParameter { Value = DataDir });
            st.ExecuteNonQuery();
        }
        new NpgsqlCommand("SELECT pg_advisory_unlock(1433)", pg).ExecuteNonQuery();
        pg.ReloadTypes(); // citext may have been made just now: the pool's type list must know it
    }

    static int Exec(string[] args)
    {
        string db = "master";
        var files = new List<string>();
        for (int i = 0; i < args.Length; i++)
            if (args[i] == "-d" && i + 1 < args.Length) db = args[++i]; else files.Add(args[i]);
        using var s = new Session();
        s.Open(db);
        var r = new ConsoleReply();
        // GO on a line of its own ends a batch, as with sqlcmd; each batch is sent on its own.
        foreach (var f in files)
            foreach (var batch in System.Text.RegularExpressions.Regex.Split(File.ReadAllText(f), @"^[ \t]*GO[ \t]*\r?$", System.Text.RegularExpressions.RegexOptions.Multiline | System.Text.RegularExpressions.RegexOptions.IgnoreCase))
                if (batch.Trim().Length > 0) s.RunBatch(batch, r);
        return r.Errors == 0 ? 0 : 1;
    }

    static void Serve()
    {
        var listener = new TcpListener(IPAddress.Parse(Host), Port);
        listener.Start();
        Console.WriteLine($"sqlserver-stub: TDS on {Host}:{Port}, PostgreSQL {PgHost}:{PgPort}/{PgDatabase}");
        if (BrowserPort > 0) new Thread(Browser) { IsBackground = true }.Start();
        while (true)
        {
            var client = listener.AcceptTcpClient();
            new Thread(() => new Connection(client).Run()) { IsBackground = true }.Start();
        }
    }

    /// <summary>SQL Server Browser: a named instance ("host\SQL") is looked up on UDP 1434; every
    /// instance name answers with this server's port.</summary>
    static void Browser()
    {
        try
        {
            using var udp = new UdpClient(new IPEndPoint(IPAddress.Parse(Host), BrowserPort));
            while (true)
            {
                IPEndPoint from = null;
                var req = udp.Receive(ref from);
                if (req.Length == 0 || (req[0] != 0x02 && req[0] != 0x03 && req[0] != 0x04)) continue;
                var inst = req[0] == 0x04 ? Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd('\0') : "MSSQLSERVER";
                var text = $"ServerName;{ServerName};InstanceName;{inst};IsClustered;No;Version;10.50.1600.1;tcp;{Port};;";
                var body = Encoding.ASCII.GetBytes(text);
                var resp = new byte[3 + body.Length];
                resp[0] = 0x05; resp[1] = (byte)body.Length; resp[2] = (byte)(body.Length >> 8);
                body.CopyTo(resp, 3);
                udp.Send(resp, resp.Length, from);
            }
        }
        catch (SocketException ex) { Console.Error.WriteLine("sqlserver-stub: browser (UDP " + BrowserPort + ") off: " + ex.Message); }
    }
}

/// <summary>Column facts kept as PostgreSQL comments ('Name|type') and identity flags, by table.</summary>
static class Catalog
{
    public sealed record Meta(string Name, string Type, bool Identity);
    static readonly Dictionary<(uint, short), Meta> Cache = new();
    static readonly HashSet<uint> Loaded = new();
    static readonly object Lock = new();

    public static void Invalidate() { lock (Lock) { Cache.Clear(); Loaded.Clear(); } }

    public static Dictionary<(uint, short), Meta> Columns(NpgsqlConnection pg, IEnumerable<uint> tables)
    {
        var want = tables.ToList();
        List<uint> missing;
        lock (Lock) missing = want.Where(t => !Loaded.Contains(t)).ToList();
        if (missing.Count > 0)
        {
            using var cmd = new NpgsqlCommand("SELECT attrelid::bigint, attnum, col_description(attrelid, attnum), attidentity <> '' FROM pg_attribute WHERE attrelid::bigint = ANY($1) AND attnum > 0", pg);
            cmd.Parameters.Add(new NpgsqlParameter { Value = missing.Select(x => (long)x).ToArray() });
            var found = new List<((uint, short), Meta)>();
            using (var rd = cmd.ExecuteReader())
                while (rd.Read())
                {
                    var comment = rd.IsDBNull(2) ? null : rd.GetString(2);
                    var parts = comment?.Split('|', 2);
                    found.Add((((uint)rd.GetInt64(0), rd.GetInt16(1)),
                        new Meta(parts != null && parts.Length == 2 ? parts[0] : null, parts != null && parts.Length == 2 ? parts[1].ToLowerInvariant() : null, rd.GetBoolean(3))));
                }
            lock (Lock) { foreach (var (k, m) in found) Cache[k] = m; foreach (var t in missing) Loaded.Add(t); }
        }
        var res = new Dictionary<(uint, short), Meta>();
        lock (Lock) foreach (var kv in Cache) if (want.Contains(kv.Key.Item1)) res[kv.Key] = kv.Value;
        return res;
    }
}
