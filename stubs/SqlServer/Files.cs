// Stand-in for Microsoft SQL Server (can't be had here): what moves data in and out whole —
// bulk copy (INSERT BULK + bulk-load rows), BULK INSERT from a local file, BACKUP/RESTORE DATABASE
// to and from a file, sp_detach_db/sp_attach_db. A backup file is a pg_dump of the database's schema
// with one header line naming the database.
using System.Diagnostics;
using System.Text;
using System.Text.RegularExpressions;
using Microsoft.SqlServer.TransactSql.ScriptDom;
using Npgsql;

namespace SqlServerStub;

sealed partial class Session
{
    const string BackupHeader = "-- sqlserver-stub backup of database: ";

    // ------------------------------------------------------------------ bulk copy

    /// <summary>The rows of a bulk-load message (after INSERT BULK), copied into the table.</summary>
    public void BulkLoad(byte[] msg, Reply r)
    {
        var table = _pendingBulk;
        _pendingBulk = null;
        try
        {
            if (table == null) throw new TsqlError(4806, "Bulk load data was received without a preceding INSERT BULK.");
            var p = new TdsParse(msg);
            if (p.Byte() != TdsConst.ColMetadata) throw new TsqlError(4804, "Bulk load data has no column metadata.");
            int n = p.UShort();
            var types = new ParamType[n]; var names = new string[n];
            for (int i = 0; i < n; i++)
            {
                p.Int(); p.UShort();
                types[i] = p.TypeInfo();
                if (types[i].Type is TdsConst.Text or TdsConst.NText or TdsConst.Image)
                {
                    int parts = p.Byte();
                    for (int k = 0; k < parts; k++) p.UsVarChar();
                }
                names[i] = p.BVarChar();
            }
            var rows = new List<object[]>();
            while (!p.End)
            {
                byte tok = p.Byte();
                if (tok == TdsConst.Row)
                {
                    var row = new object[n];
                    for (int i = 0; i < n; i++) row[i] = p.Value(types[i]);
                    rows.Add(row);
                }
                else if (tok == 0xD2)
                {
                    var bitmap = p.Bytes((n + 7) / 8);
                    var row = new object[n];
                    for (int i = 0; i < n; i++) row[i] = (bitmap[i / 8] & (1 << (i % 8))) != 0 ? DBNull.Value : p.Value(types[i]);
                    rows.Add(row);
                }
                else break; // DONE
            }
            if (Trace) Console.Error.WriteLine($"bulk> {table} [{string.Join(",", names.Select((x, i) => x + ":" + types[i].Type.ToString("X2") + "/" + types[i].Length))}] {rows.Count} rows, stopped at {p.Pos}/{msg.Length}: {Convert.ToHexString(msg, Math.Max(0, p.Pos - 40), Math.Min(80, msg.Length - Math.Max(0, p.Pos - 40)))}");
            Copy(table, names.Select(Translator.Q).ToList(), rows);
            r.Done(Reply.Count, 0xC3, rows.Count);
        }
        catch (Exception ex) when (ex is PostgresException or TsqlError or NpgsqlException or NotSupportedException)
        {
            var (num, cls, text) = ex is TsqlError t ? (t.Number, t.Class, t.Message) : ex is PostgresException pe ? MapError(pe) : (4816, (byte)16, ex.Message);
            r.Error(num, cls, text);
            r.Done(Reply.Err, 0, 0);
        }
    }

    /// <summary>COPY rows (in the given column order) into the table; identity columns follow.</summary>
    void Copy(string table, List<string> cols, List<object[]> rows)
    {
        using (var w = Pg.BeginTextImport($"COPY {table} ({string.Join(", ", cols)}) FROM STDIN"))
        {
            var sb = new StringBuilder();
            foreach (var row in rows)
            {
                sb.Clear();
                for (int i = 0; i < row.Length; i++)
                {
                    if (i > 0) sb.Append('\t');
                    sb.Append(CopyText(row[i]));
                }
                w.WriteLine(sb.ToString());
            }
        }
        Sql($"SELECT tsql.resync_identity({Translator.Lit(table)}::regclass)");
    }

    static string CopyText(object v) => v switch
    {
        null or DBNull => "\\N",
        bool b => b ? "t" : "f",
        byte[] bytes => "\\\\x" + Convert.ToHexString(bytes),
        DateTime d => d.ToString("yyyy-MM-dd HH:mm:ss.ffffff", System.Globalization.CultureInfo.InvariantCulture),
        _ => TdsWriter.TextOf(v).Replace("\\", "\\\\").Replace("\t", "\\t").Replace("\n", "\\n").Replace("\r", "\\r")
    };

    // ------------------------------------------------------------------ BULK INSERT from a file

    void BulkInsertFile(BulkInsertStatement bi, Translator tr, Reply r)
    {
        var table = tr.Name(bi.To);
        // A Windows path separates folders with '\' (the program, under Mono's MONO_IOMAP, names them so).
        var file = bi.From.Value.Replace('\\', '/');
        string field = "\t", rowTerm = null; int firstRow = 1;
        // Only literal options are read here, and only four of them have any effect. LASTROW,
        // MAXERRORS, CODEPAGE and KEEPIDENTITY are ignored, unlike SQL Server, where KEEPIDENTITY
        // keeps the file's identity values.
        foreach (var o in bi.Options.OfType<LiteralBulkInsertOption>())
        {
            var v = o.Value.Value;
            switch (o.OptionKind)
            {
                case BulkInsertOptionKind.FieldTerminator: field = Unescape(v); break;
                case BulkInsertOptionKind.RowTerminator: rowTerm = Unescape(v); break;
                case BulkInsertOptionKind.FirstRow: firstRow = int.Parse(v); break;
                case BulkInsertOptionKind.DataFileType:
                    // A native or widenative data file is refused here, while SQL Server loads it.
                    if (!v.StartsWith("char", StringComparison.OrdinalIgnoreCase) && !v.StartsWith("widechar", StringComparison.OrdinalIgnoreCase))
                        throw new NotSupportedException($"BULK INSERT with DATAFILETYPE = '{v}' is not supported by this server; use a character file.");
                    break;
            }
        }
        if (!File.Exists(file)) throw new TsqlError(4860, $"Cannot bulk load. The file \"{file}\" does not exist.");
        var bytes = File.ReadAllBytes(file);
        string text;
        try { text = new UTF8Encoding(false, true).GetString(bytes); }
        catch (DecoderFallbackException) { text = Encoding.Latin1.GetString(bytes); }
        if (text.Length > 0 && text[0] == '\uFEFF') text = text.Substring(1);
        var lines = rowTerm == null ? text.Split('\n').Select(l => l.TrimEnd('\r')).ToArray() : text.Split(rowTerm);
        // Every table column takes a field, in order; values for identity columns are dropped.
        var cols = new List<(string name, bool identity)>();
        using (var cmd = new NpgsqlCommand($"SELECT attname::text, attidentity <> '' FROM pg_attribute WHERE attrelid = {Translator.Lit(table)}::regclass AND attnum > 0 AND NOT attisdropped ORDER BY attnum", Pg))
        using (var rd = cmd.ExecuteReader())
            while (rd.Read()) cols.Add((rd.GetString(0), rd.GetBoolean(1)));
        var keep = Enumerable.Range(0, cols.Count).Where(i => !cols[i].identity).ToList();
        var rows = new List<object[]>();
        for (int li = firstRow - 1; li < lines.Length; li++)
        {
            if (lines[li].Length == 0 && li == lines.Length - 1) break;
            // The last column takes the rest of the line (its terminator is the row's), as on SQL Server.
            var f = lines[li].Split(field, cols.Count);
            // An empty field always becomes NULL here, unlike SQL Server, which puts the column's
            // default in unless KEEPNULLS is given.
            rows.Add(keep.Select(i => i < f.Length && f[i].Length > 0 ? (object)f[i] : null).ToArray());
        }
        Copy(table, keep.Select(i => Translator.Q(cols[i].name)).ToList(), rows);
        r.Done(Reply.Count, 0xC3, rows.Count);
    }

    static string Unescape(string v) => v.Replace("\\t", "\t").Replace("\\n", "\n").Replace("\\r", "\r");

    // ------------------------------------------------------------------ BACKUP / RESTORE / detach / attach

    static string Device(IList<DeviceInfo> devices)
    {
        // A device named by a variable is refused here, though SQL Server accepts one. The device
        // type is not checked, and only the first device is read, so a backup striped over several
        // files is not possible.
        var d = devices.FirstOrDefault()?.PhysicalDevice as StringLiteral
            ?? throw new TsqlError(3201, "Only BACKUP/RESTORE to or from DISK = 'file' is supported.");
        // A Windows path separates folders with '\' (the program, under Mono's MONO_IOMAP, names them so).
        return d.Value.Replace('\\', '/');
    }

    string DataFile(string db) => Path.Combine(Program.DataDir, db + ".mdf");

    void Backup(string name, string file, Reply r)
    {
        var db = DatabaseName(name) ?? throw new TsqlError(911, $"Database '{name}' does not exist.");
        DumpTo(db, file);
        // Only message 3014 is sent; SQL Server also reports the pages it processed for each file.
        r.Info(3014, $"BACKUP DATABASE successfully processed the database '{db}'.");
        r.Done(0, 0, 0);
    }

    void DumpTo(string db, string file)
    {
        var dir = Path.GetDirectoryName(Path.GetFullPath(file));
        if (!Directory.Exists(dir)) throw new TsqlError(3201, $"Cannot open backup device '{file}'. Operating system error 3 (The system cannot find the path specified.).");
        var (code, output, err) = Tool("pg_dump", "--no-owner", "--no-privileges", "-n", "\"" + Schema(db) + "\"");
        if (code != 0) throw new TsqlError(3013, "BACKUP DATABASE is terminating abnormally. " + err);
        // The file is overwritten each time, so it holds one backup, whereas SQL Server by default
        // (NOINIT) appends a new backup set to the media.
        File.WriteAllText(file, BackupHeader + db + "\n" + output);
    }

    void Restore(RestoreStatement rs, Reply r)
    {
        var file = Device(rs.Devices);
        if (!File.Exists(file)) throw new TsqlError(3201, $"Cannot open backup device '{file}'. Operating system error 2 (The system cannot find the file specified.).");
        var source = ReadHeader(file);
        if (rs.Kind == RestoreStatementKind.FileListOnly)
        {
            // FILELISTONLY gives only these five columns, a small part of those SQL Server
            // returns, which include sizes, LSNs and more.
            var cols = new List<Column>
            {
                new() { Name = "LogicalName", Type = TdsConst.NVarChar, Length = 128 },
                new() { Name = "PhysicalName", Type = TdsConst.NVarChar, Length = 260 },
                new() { Name = "Type", Type = TdsConst.NVarChar, Length = 1 },
                new() { Name = "FileGroupName", Type = TdsConst.NVarChar, Length = 128 },
                new() { Name = "FileId", Type = TdsConst.IntN, Length = 8 },
            };
            var rows = new List<object[]>
            {
                new object[] { source, DataFile(source), "D", "PRIMARY", 1L },
                new object[] { source + "_log", Path.Combine(Program.DataDir, source + "_log.ldf"), "L", null, 2L },
            };
            r.Result(cols, rows);
            r.Done(Reply.Count, 0xC1, 2);
            return;
        }
        if (rs.Kind != RestoreStatementKind.Database) throw new TsqlError(3013, "Only RESTORE DATABASE and RESTORE FILELISTONLY are supported.");
        var target = rs.DatabaseName?.Value ?? source;
        // REPLACE is the only RESTORE option looked at. MOVE and the rest are ignored, unlike SQL
        // Server, where MOVE relocates the data and log files.
        bool replace = rs.Options.Any(o => o.OptionKind == RestoreOptionKind.Replace);
        var existing = DatabaseName(target);
        if (existing != null && !replace && !existing.Equals(source, StringComparison.OrdinalIgnoreCase))
            throw new TsqlError(3154, $"The backup set holds a backup of a database other than the existing '{existing}' database.");
        if (existing != null && !replace)
            throw new TsqlError(3159, $"The tail of the log for the database \"{existing}\" has not been backed up. Use WITH REPLACE to overwrite it.");
        LoadFrom(file, source, existing ?? target);
        r.Info(3014, $"RESTORE DATABASE successfully processed the database '{target}'.");
        r.Done(0, 0, 0);
    }

    static string ReadHeader(string file)
    {
        using var rd = new StreamReader(file);
        var first = rd.ReadLine() ?? "";
        if (!first.StartsWith(BackupHeader)) throw new TsqlError(3241, $"The media family on device '{file}' is incorrectly formed.");
        return first.Substring(BackupHeader.Length).Trim();
    }

    /// <summary>Loads a backup into database 'target' (replacing it): the dump's schema name is renamed
    /// outside COPY data.</summary>
    void LoadFrom(string file, string source, string target)
    {
        string from = Schema(source), to = Schema(target);
        var rename = new Regex("(?<![\\w\"])(\"?)" + Regex.Escape(from) + "\\1(?=\\.|;| OWNER| AUTHORIZATION)");
        var sb = new StringBuilder();
        bool inCopy = false;
        foreach (var line in File.ReadLines(file).Skip(1))
        {
            if (inCopy) { sb.Append(line).Append('\n'); if (line == "\\.") inCopy = false; continue; }
            if (line.StartsWith("CREATE TRIGGER refuse_licence_rows ")) continue; // made again when the table is created
            var l = rename.Replace(line, "\"" + to + "\"");
            if (l.StartsWith("COPY ") && l.EndsWith("FROM stdin;")) inCopy = true;
            sb.Append(l).Append('\n');
        }
        var tmp = Path.GetTempFileName();
        try
        {
            File.WriteAllText(tmp, sb.ToString());
            Sql($"DROP SCHEMA IF EXISTS {Translator.Q(to)} CASCADE");
            var (code, _, err) = Tool("psql", "-X", "-q", "-v", "ON_ERROR_STOP=1", "-f", tmp);
            if (code != 0) throw new TsqlError(3013, "RESTORE DATABASE is terminating abnormally. " + err);
        }
        finally { File.Delete(tmp); }
        if (DatabaseName(target) == null) Sql("INSERT INTO tsql.databases (name) VALUES ($1)", target);
        Catalog.Invalidate();
    }

    void Detach(string name, Reply r)
    {
        var db = DatabaseName(name) ?? throw new TsqlError(15010, $"The database '{name}' does not exist. Supply a valid database name.");
        if (db.Equals(Database, StringComparison.OrdinalIgnoreCase)) throw new TsqlError(3703, $"Cannot detach the database '{db}' because it is currently in use.");
        DumpTo(db, DataFile(db));
        Sql($"DROP SCHEMA IF EXISTS {Translator.Q(db)} CASCADE");
        Sql("DELETE FROM tsql.databases WHERE name OPERATOR(tsql.=) $1::tsql.citext", db);
        Catalog.Invalidate();
        r.Done(0, 0, 0);
    }

    void Attach(string name, string file, Reply r)
    {
        if (DatabaseName(name) != null) throw new TsqlError(1801, $"Database '{name}' already exists. Choose a different database name.");
        if (file == null || !File.Exists(file)) throw new TsqlError(5120, $"Unable to open the physical file \"{file}\". Operating system error 2.");
        LoadFrom(file, ReadHeader(file), name);
        r.Done(0, 0, 0);
    }

    /// <summary>Runs pg_dump or psql against the stand-in's PostgreSQL database.</summary>
    static (int code, string output, string error) Tool(string tool, params string[] args)
    {
        var psi = new ProcessStartInfo(Path.Combine(Program.PgBin, tool))
        {
            RedirectStandardOutput = true, RedirectStandardError = true, UseShellExecute = false
        };
        foreach (var a in new[] { "-h", Program.PgHost, "-p", Program.PgPort.ToString(), "-U", Program.PgUser, "-d", Program.PgDatabase }) psi.ArgumentList.Add(a);
        foreach (var a in args) psi.ArgumentList.Add(a);
        using var p = Process.Start(psi);
        var errTask = p.StandardError.ReadToEndAsync();
        var output = p.StandardOutput.ReadToEnd();
        p.WaitForExit();
        return (p.ExitCode, output, errTask.Result.Trim());
    }
}
