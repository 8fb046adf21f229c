// Stand-in for Microsoft SQL Server (can't be had here): one client session. Runs a T-SQL batch
// statement by statement on its PostgreSQL connection (translated by Translator), and does itself what
// PostgreSQL has no statement for: USE, IF, SET options, EXEC of system procedures, CREATE/DROP
// DATABASE, BACKUP/RESTORE, DBCC, BULK INSERT, bulk copy.
using System.Data;
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;
using Npgsql;
using NpgsqlTypes;

namespace SqlServerStub;

/// <summary>An RPC or EXEC argument.</summary>
sealed record Arg(string Name, object Value, bool Binary = false);

sealed partial class Session : IDisposable
{
    public NpgsqlConnection Pg;
    public string Database = "master";
    public string LoginDatabase = "master";
    bool _fmtOnly, _noCount, _inTran;
    byte[] _tranId = new byte[8];
    readonly HashSet<string> _identityInsert = new();
    string _pendingBulk;
    long _rowCount;
    List<Arg> _params = new();
    string _batchText = "";

    // The login's language sets the date order as in SQL Server (us_english: mdy); none sent keeps dmy.
    string _dateOrder = "DMY";

    public void Open(string database, string language = "")
    {
        if (string.Equals(language, "us_english", StringComparison.OrdinalIgnoreCase) || string.Equals(language, "English", StringComparison.OrdinalIgnoreCase)) _dateOrder = "MDY";
        Pg = new NpgsqlConnection(Program.PgConnectionString);
        Pg.Open();
        Sql($"SET DateStyle = 'ISO, {_dateOrder}'");
        var name = DatabaseName(database) ?? throw new TsqlError(4060, $"Cannot open database \"{database}\" requested by the login. The login failed.", 11);
        SetDatabase(name);
        LoginDatabase = name;
    }

    public void Dispose() => Pg?.Dispose();

    /// <summary>Back to the login state (a pooled connection handed out again).</summary>
    public void Reset(Reply r)
    {
        if (_inTran) { Sql("ROLLBACK"); _inTran = false; }
        _fmtOnly = _noCount = false; _identityInsert.Clear(); _pendingBulk = null;
        Sql($"SET DateStyle = 'ISO, {_dateOrder}'");
        if (Database != LoginDatabase) { var old = Database; SetDatabase(LoginDatabase); r.EnvChange(1, Database, old); }
    }

    // ------------------------------------------------------------------ helpers

    static readonly bool Trace = Environment.GetEnvironmentVariable("SQLSERVER_STUB_TRACE") == "1";

    int Sql(string sql, params object[] args)
    {
        if (Trace) Console.Error.WriteLine("pg> " + sql);
        using var cmd = new NpgsqlCommand(sql, Pg) { CommandTimeout = 0 };
        foreach (var a in args) cmd.Parameters.Add(new NpgsqlParameter { Value = a ?? DBNull.Value });
        return cmd.ExecuteNonQuery();
    }

    object Scalar(string sql, params object[] args)
    {
        if (Trace) Console.Error.WriteLine("pg> " + sql);
        using var cmd = new NpgsqlCommand(sql, Pg) { CommandTimeout = 0 };
        foreach (var a in args) cmd.Parameters.Add(new NpgsqlParameter { Value = a ?? DBNull.Value });
        var v = cmd.ExecuteScalar();
        return v is DBNull ? null : v;
    }

    string DatabaseName(string name) => (string)Scalar("SELECT name::text FROM tsql.databases WHERE name OPERATOR(tsql.=) $1::tsql.citext", name);

    void SetDatabase(string name)
    {
        Sql($"SET search_path = {Translator.Q(name)}, tsql, pg_catalog");
        Database = name;
    }

    static string Schema(string db) => db.ToLowerInvariant();

    // ------------------------------------------------------------------ batches

    public void RunBatch(string text, Reply r, List<Arg> prms = null)
    {
        if (Trace) Console.Error.WriteLine("tds> " + text);
        var parser = new TSql160Parser(true);
        var frag = parser.Parse(new StringReader(text), out var errs);
        if (errs.Count > 0)
        {
            var e = errs[0];
            r.Error(102, 15, $"Incorrect syntax near line {e.Line}: {e.Message}");
            r.Done(Reply.Err, 0, 0);
            return;
        }
        var saved = _params; var savedText = _batchText;
        _params = prms ?? new List<Arg>();
        _batchText = text;
        try
        {
            var tr = NewTranslator(frag);
            // An error ends its batch; a later batch (after GO) still runs, as with sqlcmd.
            foreach (var batch in ((TSqlScript)frag).Batches)
                foreach (var st in batch.Statements)
                    if (!Exec(st, tr, r)) break;
        }
        finally { _params = saved; _batchText = savedText; }
    }

    Translator NewTranslator(TSqlFragment frag)
    {
        var tr = new Translator();
        tr.Variable = name =>
        {
            int i = _params.FindIndex(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase));
            return i < 0 ? null : "$" + (i + 1);
        };
        // The values differ from SQL Server here: @@ERROR is always 0 rather than the number of
        // the last error. @@TRANCOUNT is only 0 or 1, because nesting is not counted. @@VERSION is
        // a fixed string.
        tr.GlobalVariable = name => name switch
        {
            "trancount" => _inTran ? "1" : "0",
            "rowcount" => _rowCount.ToString(),
            "error" => "0",
            "version" => "'Microsoft SQL Server 2008 R2 (stand-in on PostgreSQL)'",
            "servername" => Translator.Lit(Program.ServerName),
            "spid" => "pg_backend_pid()",
            "identity" => "lastval()",
            _ => throw new TsqlError(137, $"Must declare the scalar variable \"@@{name}\".", 15)
        };
        tr.Prepare(frag);
        return tr;
    }

    /// <summary>Runs one statement; false (after an error reply) stops the batch.</summary>
    bool Exec(TSqlStatement st, Translator tr, Reply r)
    {
        bool savepoint = _inTran && st is not (BeginTransactionStatement or CommitTransactionStatement or RollbackTransactionStatement);
        try
        {
            if (savepoint) Sql("SAVEPOINT tds_stmt");
            ExecCore(st, tr, r);
            if (savepoint && _inTran) Sql("RELEASE SAVEPOINT tds_stmt");
            return true;
        }
        catch (Exception ex)
        {
            if (savepoint && _inTran) try { Sql("ROLLBACK TO SAVEPOINT tds_stmt"); } catch (NpgsqlException) { }
            var (num, cls, msg) = ex switch
            {
                TsqlError t => (t.Number, t.Class, t.Message),
                PostgresException p => MapError(p),
                _ => (50000, (byte)16, ex.Message)
            };
            r.Error(num, cls, msg);
            r.Done(Reply.Err, 0, 0);
            // Any error ends the rest of the batch here. In SQL Server, statement-level errors
            // such as a key or constraint violation end only that statement, and the batch goes on
            // with the next one.
            return false;
        }
    }

    static (int, byte, string) MapError(PostgresException p)
    {
        int n = p.SqlState switch
        {
            "42P01" => 208, "3F000" => 208, "42703" => 207, "42601" => 102, "23505" => 2627, "23502" => 515, "23503" => 547,
            "22P02" => 245, "22007" => 241, "22008" => 242, "22012" => 8134, "42P07" => 2714, "42883" => 195, "22001" => 8152,
            "22003" => 8115, "42804" => 257, "42725" => 195, "42501" => 229, _ => 50000
        };
        var text = p.MessageText;
        if (p.SqlState == "42P01" && System.Text.RegularExpressions.Regex.Match(text, "^relation \"(.+)\" does not exist") is { Success: true } m1)
            text = $"Invalid object name '{m1.Groups[1].Value}'.";
        else if (p.SqlState == "42703" && System.Text.RegularExpressions.Regex.Match(text, "^column \"?([^\"]+?)\"?(?: of relation \"[^\"]+\")? does not exist") is { Success: true } m2)
            text = $"Invalid column name '{m2.Groups[1].Value}'.";
        return (n, n == 229 ? (byte)14 : (byte)16, text + (p.Detail != null ? " (" + p.Detail + ")" : ""));
    }

    void ExecCore(TSqlStatement st, Translator tr, Reply r)
    {
        switch (st)
        {
            case SelectStatement s:
                if (s.Into != null)
                {
                    Run(tr.Tr(s), r, null, 0xC1, Pg);
                    var table = tr.Name(s.Into);
                    Sql($"COMMENT ON TABLE {table} IS {Translator.Lit(s.Into.BaseIdentifier.Value)}");
                    NameColumns(table, s);
                    Catalog.Invalidate();
                    return;
                }
                Run(tr.Tr(s), r, ExpectedNames(s), 0xC1, Pg);
                return;
            case InsertStatement i:
                Run(tr.Tr(i), r, null, 0xC3, Pg);
                if (i.InsertSpecification.Target is NamedTableReference it && _identityInsert.Contains(tr.Name(it.SchemaObject)))
                    Sql($"SELECT tsql.resync_identity({Translator.Lit(tr.Name(it.SchemaObject))}::regclass)");
                return;
            case UpdateStatement u: Run(tr.Tr(u), r, null, 0xC5, Pg); return;
            case DeleteStatement d: Run(tr.Tr(d), r, null, 0xC4, Pg); return;
            case CreateTableStatement c:
                {
                    var (create, comments) = tr.CreateTable(c);
                    Sql(create);
                    foreach (var cm in comments) Sql(cm);
                    Catalog.Invalidate(); r.Done(0, 0, 0);
                    return;
                }
            case AlterTableAddTableElementStatement a:
                {
                    var table = tr.Name(a.SchemaObjectName);
                    foreach (var col in a.Definition.ColumnDefinitions) { Sql($"ALTER TABLE {table} ADD COLUMN {tr.ColumnDef(col)}"); Sql(tr.ColumnComment(table, col)); }
                    foreach (var tc in a.Definition.TableConstraints) Sql($"ALTER TABLE {table} ADD {tr.TableConstraint(tc)}");
                    Catalog.Invalidate(); r.Done(0, 0, 0);
                    return;
                }
            case AlterTableAlterColumnStatement a when a.DataType != null:
                {
                    var table = tr.Name(a.SchemaObjectName);
                    var col = Translator.Q(a.ColumnIdentifier.Value);
                    var pg = Translator.PgType(a.DataType, false);
                    Sql($"ALTER TABLE {table} ALTER COLUMN {col} TYPE {pg} USING {col}::{pg}");
                    Sql($"COMMENT ON COLUMN {table}.{col} IS {Translator.Lit(a.ColumnIdentifier.Value + "|" + Translator.TsqlTypeText(a.DataType))}");
                    Catalog.Invalidate(); r.Done(0, 0, 0);
                    return;
                }
            case CreateIndexStatement ci: Sql(tr.CreateIndex(ci)); r.Done(0, 0, 0); return;
            case TruncateTableStatement t: Sql($"TRUNCATE TABLE {tr.Name(t.TableName)} RESTART IDENTITY"); r.Done(0, 0, 0); return;
            // PostgreSQL's CASCADE also drops the foreign keys and views that depend on the table.
            // SQL Server refuses to drop a table that a foreign key references (error 3726), and
            // does not drop views that read it.
            case DropTableStatement dt: Sql(tr.Tr(dt) + " CASCADE"); Catalog.Invalidate(); r.Done(0, 0, 0); return;
            // SQL Server drops a view that another view reads (the reader fails until it is made again).
            case DropViewStatement dv: Sql(tr.Tr(dv) + " CASCADE"); Catalog.Invalidate(); r.Done(0, 0, 0); return;
            case CreateViewStatement cv:
                Sql(tr.Tr(cv));
                Sql($"COMMENT ON VIEW {tr.Name(cv.SchemaObjectName)} IS {Translator.Lit(cv.SchemaObjectName.BaseIdentifier.Value)}");
                NameColumns(tr.Name(cv.SchemaObjectName), cv.SelectStatement);
                Catalog.Invalidate(); r.Done(0, 0, 0);
                return;
            case AlterViewStatement av:
                Sql("CREATE OR REPLACE VIEW " + tr.Name(av.SchemaObjectName) + " AS " + tr.Tr(av.SelectStatement));
                NameColumns(tr.Name(av.SchemaObjectName), av.SelectStatement);
                Catalog.Invalidate(); r.Done(0, 0, 0);
                return;
            case UseStatement us: Use(us.DatabaseName.Value, r); r.Done(0, 0, 0); return;
            case IfStatement ifs:
                {
                    var cond = ScalarWithParams($"SELECT CASE WHEN {tr.Between(ifs, ifs.ThenStatement)} THEN 1 ELSE 0 END");
                    var next = Convert.ToInt32(cond) == 1 ? ifs.ThenStatement : ifs.ElseStatement;
                    if (next != null) ExecCore(next, tr, r);
                    return;
                }
            case BeginEndBlockStatement be:
                foreach (var s2 in be.StatementList.Statements) ExecCore(s2, tr, r);
                return;
            case PredicateSetStatement ps:
                // Only FMTONLY and NOCOUNT are kept. Every other SET option, such as ANSI_NULLS or
                // XACT_ABORT, is accepted and has no effect, unlike SQL Server.
                if (ps.Options.HasFlag(SetOptions.FmtOnly)) _fmtOnly = ps.IsOn;
                if (ps.Options.HasFlag(SetOptions.NoCount)) _noCount = ps.IsOn;
                r.Done(0, 0, 0);
                return;
            case SetIdentityInsertStatement sii:
                {
                    var table = tr.Name(sii.Table);
                    // Any number of tables can have IDENTITY_INSERT on at once here. SQL Server
                    // allows only one table per session and gives error 8107 when a second table
                    // is switched on.
                    if (sii.IsOn) _identityInsert.Add(table);
                    else { _identityInsert.Remove(table); Sql($"SELECT tsql.resync_identity({Translator.Lit(table)}::regclass)"); }
                    r.Done(0, 0, 0);
                    return;
                }
            case SetCommandStatement sc:
                foreach (var c in sc.Commands.OfType<GeneralSetCommand>())
                    if (c.CommandType == GeneralSetCommandType.DateFormat)
                    {
                        var f = c.Parameter is Literal l ? l.Value : tr.Tr(c.Parameter).Trim('"');
                        // Only the first letter of the format is read, so dym becomes DMY, ydm
                        // becomes YMD, and myd becomes MDY. SQL Server keeps all six orders
                        // distinct.
                        Sql($"SET DateStyle = 'ISO, {(f.StartsWith("d", StringComparison.OrdinalIgnoreCase) ? "DMY" : f.StartsWith("y", StringComparison.OrdinalIgnoreCase) ? "YMD" : "MDY")}'");
                    }
                r.Done(0, 0, 0);
                return;
            // The isolation level is not changed, so the connection keeps PostgreSQL's default.
            // SQL Server would switch the level for the session.
            case SetTransactionIsolationLevelStatement: r.Done(0, 0, 0); return;
            case BeginTransactionStatement: BeginTran(r); r.Done(0, 0, 0); return;
            case CommitTransactionStatement: CommitTran(r, true); r.Done(0, 0, 0); return;
            case RollbackTransactionStatement: CommitTran(r, false); r.Done(0, 0, 0); return;
            case PrintStatement pr: r.Info(0, Convert.ToString(ScalarWithParams("SELECT " + tr.Tr(pr.Expression)))); r.Done(0, 0, 0); return;
            case ExecuteStatement ex:
                {
                    if (ex.ExecuteSpecification.ExecutableEntity is not ExecutableProcedureReference pref || pref.ProcedureReference.ProcedureReference == null)
                        throw new TsqlError(102, "Only EXEC of a procedure is supported.");
                    // Arguments must be literals or bare names, which Literal turns into strings.
                    // SQL Server also accepts variables, OUTPUT parameters and DEFAULT, which this
                    // code rejects with error 102.
                    var args = pref.Parameters.Select(p => new Arg(p.Variable?.Name, Literal(p.ParameterValue))).ToList();
                    Proc(pref.ProcedureReference.ProcedureReference.Name.BaseIdentifier.Value, args, r);
                    return;
                }
            case CreateProcedureStatement cp: SaveProcedure(cp, false); r.Done(0, 0, 0); return;
            case AlterProcedureStatement ap: SaveProcedure(ap, true); r.Done(0, 0, 0); return;
            case DropProcedureStatement dp:
                foreach (var o in dp.Objects)
                    if (Sql("DELETE FROM tsql.procedures WHERE schema_name = current_schema() AND name OPERATOR(tsql.=) $1::tsql.citext", o.BaseIdentifier.Value) == 0 && !dp.IsIfExists)
                        throw new TsqlError(3701, $"Cannot drop the procedure '{o.BaseIdentifier.Value}', because it does not exist or you do not have permission.", 11);
                r.Done(0, 0, 0);
                return;
            case CreateDatabaseStatement cd: CreateDatabase(cd.DatabaseName.Value); r.Done(0, 0, 0); return;
            case DropDatabaseStatement dd:
                foreach (var db in dd.Databases) DropDatabase(db.Value, dd.IsIfExists);
                r.Done(0, 0, 0);
                return;
            case BackupDatabaseStatement bd:
                Backup(bd.DatabaseName.Value, Device(bd.Devices), r);
                return;
            case RestoreStatement rs: Restore(rs, r); return;
            case DbccStatement dbcc: Dbcc(dbcc, tr, r); return;
            case BulkInsertStatement bi: BulkInsertFile(bi, tr, r); return;
            case InsertBulkStatement ib:
                _pendingBulk = tr.Name(ib.To);
                r.Done(0, 0, 0);
                return;
            default:
                // ALTER DATABASE of any kind only replies done and changes nothing, whereas SQL
                // Server applies the option.
                if (st.GetType().Name.StartsWith("AlterDatabase")) { r.Done(0, 0, 0); return; }
                Sql(tr.Tr(st));
                if (st.GetType().Name.StartsWith("Create") || st.GetType().Name.StartsWith("Alter") || st.GetType().Name.StartsWith("Drop")) Catalog.Invalidate();
                r.Done(0, 0, 0);
                return;
        }
    }

    object ScalarWithParams(string sql)
    {
        if (Trace) Console.Error.WriteLine("pg> " + sql);
        using var cmd = new NpgsqlCommand(sql, Pg) { CommandTimeout = 0 };
        AddParams(cmd);
        var v = cmd.ExecuteScalar();
        return v is DBNull ? null : v;
    }

    static object Literal(ScalarExpression e) => e switch
    {
        NullLiteral => null,
        StringLiteral s => s.Value,
        IntegerLiteral i => long.Parse(i.Value),
        NumericLiteral n => decimal.Parse(n.Value, System.Globalization.CultureInfo.InvariantCulture),
        UnaryExpression { UnaryExpressionType: UnaryExpressionType.Negative, Expression: IntegerLiteral i } => -long.Parse(i.Value),
        ColumnReferenceExpression c => c.MultiPartIdentifier.Identifiers.Last().Value,
        _ => throw new TsqlError(102, "Only literal procedure arguments are supported.")
    };

    /// <summary>Keeps the T-SQL names of a made table's or view's columns (PostgreSQL folds them to lower case).</summary>
    void NameColumns(string table, SelectStatement s)
    {
        foreach (var n in ExpectedNames(s) ?? new List<string>())
            if (!string.IsNullOrEmpty(n)) Sql($"COMMENT ON COLUMN {table}.{Translator.Q(n)} IS {Translator.Lit(n + "|")}");
    }

    /// <summary>Output column names as the query spells them (T-SQL keeps the case; PostgreSQL folds it),
    /// a null for each '*' of the select list; null when the list can't be read.</summary>
    static List<string> ExpectedNames(SelectStatement s)
    {
        var qe = s.QueryExpression;
        while (true)
        {
            if (qe is BinaryQueryExpression b) qe = b.FirstQueryExpression;
            else if (qe is QueryParenthesisExpression p) qe = p.QueryExpression;
            else break;
        }
        if (qe is not QuerySpecification q) return null;
        var names = new List<string>();
        foreach (var el in q.SelectElements)
        {
            if (el is SelectStarExpression) { names.Add(null); continue; }
            if (el is not SelectScalarExpression e) return null;
            names.Add(e.ColumnName?.Value ?? (e.Expression is ColumnReferenceExpression { ColumnType: ColumnType.Regular } c ? c.MultiPartIdentifier.Identifiers.Last().Value : ""));
        }
        return names;
    }

    // ------------------------------------------------------------------ running SQL and shaping results

    static object PgValue(Arg a) => a.Value switch
    {
        null or DBNull => DBNull.Value,
        byte[] b => b,
        _ => TdsWriter.TextOf(a.Value)
    };

    void AddParams(NpgsqlCommand cmd)
    {
        int n = 0;
        foreach (var a in _params)
        {
            var v = PgValue(a);
            // SQL Server accepts a parameter the batch never names; PostgreSQL can't type one, so it goes as
            // text. So does a blank string, which T-SQL stores in a number column as 0 (the prelude's casts).
            bool used = System.Text.RegularExpressions.Regex.IsMatch(cmd.CommandText, @"\$" + ++n + @"(?![0-9])")
                        && !(v is string sv && sv.Trim().Length == 0);
            cmd.Parameters.Add(v is byte[] ? new NpgsqlParameter { Value = v, NpgsqlDbType = NpgsqlDbType.Bytea }
                                           : new NpgsqlParameter { Value = v, NpgsqlDbType = used ? NpgsqlDbType.Unknown : NpgsqlDbType.Text });
        }
    }

    void Run(string sql, Reply r, List<string> names, int curCmd, NpgsqlConnection pg)
    {
        if (Trace) Console.Error.WriteLine("pg> " + sql);
        using var cmd = new NpgsqlCommand(sql, pg) { CommandTimeout = 0 };
        AddParams(cmd);
        if (_fmtOnly)
        {
            using (var rd = cmd.ExecuteReader(CommandBehavior.SchemaOnly))
            {
                if (rd.FieldCount > 0)
                {
                    var schema = rd.GetColumnSchema();
                    rd.Close();
                    r.Result(Columns(schema, null, names), null);
                }
            }
            r.Done(0, curCmd, 0);
            return;
        }
        long count;
        using (var rd = cmd.ExecuteReader())
        {
            if (rd.FieldCount > 0)
            {
                var schema = rd.GetColumnSchema();
                var rows = new List<object[]>();
                while (rd.Read())
                {
                    var row = new object[rd.FieldCount];
                    for (int i = 0; i < row.Length; i++) row[i] = rd.IsDBNull(i) ? null : rd.GetValue(i);
                    rows.Add(row);
                }
                rd.Close();
                r.Result(Columns(schema, rows, names), rows);
                count = rows.Count;
            }
            else { rd.Close(); count = rd.RecordsAffected; }
        }
        _rowCount = count;
        r.Done(_noCount ? 0 : Reply.Count, curCmd, count);
    }

    List<Column> Columns(IReadOnlyList<Npgsql.Schema.NpgsqlDbColumn> schema, List<object[]> rows, List<string> names)
    {
        var meta = Catalog.Columns(Pg, schema.Select(c => c.TableOID).Where(o => o != 0).Distinct());
        names = Align(names, schema.Count);
        var cols = new List<Column>();
        for (int i = 0; i < schema.Count; i++)
        {
            var f = schema[i];
            meta.TryGetValue((f.TableOID, (short)(f.ColumnAttributeNumber ?? 0)), out var m);
            var name = names?[i] ?? m?.Name ?? (f.ColumnName == "?column?" ? "" : f.ColumnName);
            var c = new Column { Name = name, Identity = m?.Identity ?? false };
            var tt = m?.Type ?? "";
            switch (f.DataTypeName)
            {
                case "boolean": c.Type = TdsConst.BitN; c.Length = 1; break;
                case "smallint": c.Type = TdsConst.IntN; c.Length = tt.StartsWith("tinyint") ? 1 : 2; break;
                case "integer": c.Type = TdsConst.IntN; c.Length = 4; break;
                case "bigint": c.Type = TdsConst.IntN; c.Length = 8; break;
                case "real": c.Type = TdsConst.FltN; c.Length = 4; break;
                case "double precision": c.Type = TdsConst.FltN; c.Length = 8; break;
                case "numeric":
                    if (tt.StartsWith("money") || tt.StartsWith("smallmoney")) { c.Type = TdsConst.MoneyN; c.Length = 8; break; }
                    c.Type = tt.StartsWith("numeric") ? TdsConst.NumericN : TdsConst.DecimalN;
                    if (f.NumericPrecision is int p && p > 0) { c.Precision = p; c.Scale = f.NumericScale ?? 0; }
                    else { c.Precision = 38; c.Scale = rows == null ? 10 : Math.Min(MaxScale(rows, i), 20); }
                    break;
                case "timestamp without time zone": case "timestamp with time zone": c.Type = TdsConst.DateTimeN; c.Length = 8; break;
                case "date": c.Type = TdsConst.DateN; break;
                case "uuid": c.Type = TdsConst.Guid; c.Length = 16; break;
                case "bytea": c.Type = TdsConst.BigVarBinary; c.Length = -1; break;
                default:
                    c.Type = TdsConst.NVarChar;
                    c.Length = StringLength(tt, f.ColumnSize, rows, i);
                    if (f.DataTypeName is "time without time zone" or "interval") ToText(rows, i);
                    break;
            }
            cols.Add(c);
        }
        return cols;
    }

    /// <summary>The expected names laid on the result's columns: the names before the first '*' and after
    /// the last one keep their places (an alias beside 'T.*' names its column, as in SQL Server); the
    /// columns a '*' brings stay null (their catalogue names).</summary>
    static List<string> Align(List<string> names, int count)
    {
        if (names == null) return null;
        int first = names.IndexOf(null);
        if (first < 0) return names.Count == count ? names : null;
        int after = names.Count - names.LastIndexOf(null) - 1;
        if (first + after > count) return null;
        var res = new List<string>(new string[count]);
        for (int i = 0; i < first; i++) res[i] = names[i];
        for (int i = 0; i < after; i++) res[count - after + i] = names[names.Count - after + i];
        return res;
    }

    static void ToText(List<object[]> rows, int i)
    {
        if (rows != null) foreach (var r in rows) if (r[i] != null) r[i] = TdsWriter.TextOf(r[i]);
    }

    static int MaxScale(List<object[]> rows, int i)
    {
        int s = 0;
        foreach (var r in rows) if (r[i] is decimal d) s = Math.Max(s, (decimal.GetBits(d)[3] >> 16) & 0xFF);
        return s;
    }

    /// <summary>nvarchar length: the declared T-SQL length, else what the values need (max when unknown).</summary>
    static int StringLength(string tsqlType, int? pgSize, List<object[]> rows, int i)
    {
        int open = tsqlType.IndexOf('(');
        if (open > 0)
        {
            var p = tsqlType.Substring(open + 1).TrimEnd(')');
            if (p == "max") return -1;
            if (int.TryParse(p, out var n)) return n <= 4000 ? n : -1;
        }
        if (tsqlType.StartsWith("text") || tsqlType.StartsWith("ntext") || tsqlType.StartsWith("xml")) return -1;
        if (open < 0 && tsqlType.Contains("char")) return 1; // char/varchar without a length is one character
        if (pgSize is int s && s > 0) return s <= 4000 ? s : -1;
        if (rows == null) return -1;
        int max = 1;
        foreach (var r in rows) if (r[i] != null) max = Math.Max(max, TdsWriter.TextOf(r[i]).Length);
        return max <= 4000 ? 4000 : -1;
    }

    // ------------------------------------------------------------------ databases

    void Use(string name, Reply r)
    {
        var db = DatabaseName(name) ?? throw new TsqlError(911, $"Database '{name}' does not exist. Make sure that the name is entered correctly.");
        var old = Database;
        SetDatabase(db);
        r.EnvChange(1, db, old);
        r.Info(5701, $"Changed database context to '{db}'.");
    }

    static readonly string[] Reserved = { "tsql", "public", "information_schema" };

    void CreateDatabase(string name)
    {
        if (DatabaseName(name) != null) throw new TsqlError(1801, $"Database '{name}' already exists. Choose a different database name.");
        if (Reserved.Contains(Schema(name)) || Schema(name).StartsWith("pg_")) throw new TsqlError(1801, $"Database name '{name}' is reserved.");
        Sql($"CREATE SCHEMA IF NOT EXISTS {Translator.Q(name)}");
        Sql("INSERT INTO tsql.databases (name) VALUES ($1)", name);
    }

    void DropDatabase(string name, bool ifExists)
    {
        var db = DatabaseName(name);
        if (db == null)
        {
            if (ifExists) return;
            throw new TsqlError(3701, $"Cannot drop the database '{name}', because it does not exist or you do not have permission.");
        }
        if (db.Equals(Database, StringComparison.OrdinalIgnoreCase))
            throw new TsqlError(3702, $"Cannot drop database \"{db}\" because it is currently in use.");
        Sql($"DROP SCHEMA IF EXISTS {Translator.Q(db)} CASCADE");
        Sql("DELETE FROM tsql.procedures WHERE schema_name = $1", Schema(db));
        Sql("DELETE FROM tsql.databases WHERE name OPERATOR(tsql.=) $1::tsql.citext", db);
        Catalog.Invalidate();
    }

    // ------------------------------------------------------------------ transactions

    public void BeginTran(Reply r)
    {
        // A nested BEGIN TRANSACTION is ignored. SQL Server raises @@TRANCOUNT, and then only the
        // outermost COMMIT commits. Here the first COMMIT ends the whole transaction.
        if (_inTran) return;
        Sql("BEGIN");
        _inTran = true;
        Random.Shared.NextBytes(_tranId);
        r.EnvChangeBytes(8, _tranId, Array.Empty<byte>());
    }

    public void CommitTran(Reply r, bool commit)
    {
        // A ROLLBACK with no open transaction returns silently. SQL Server gives error 3903 for
        // it.
        if (!_inTran) { if (commit) throw new TsqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION."); return; }
        Sql(commit ? "COMMIT" : "ROLLBACK");
        _inTran = false;
        r.EnvChangeBytes(commit ? (byte)9 : (byte)10, Array.Empty<byte>(), _tranId);
    }

    // ------------------------------------------------------------------ procedures (RPC and EXEC)

    public void Proc(string name, List<Arg> args, Reply r)
    {
        string Str(int i) => i < args.Count ? args[i].Value as string ?? Convert.ToString(args[i].Value) : null;
        switch (name.ToLowerInvariant())
        {
            case "sp_executesql":
                {
                    var text = Str(0) ?? throw new TsqlError(201, "Procedure or function 'sp_executesql' expects parameter '@statement', which was not supplied.");
                    RunBatch(text, r, args.Skip(2).Where(a => a.Name != null).ToList());
                    return;
                }
            case "sp_detach_db": Detach(Str(0), r); return;
            case "sp_attach_db": Attach(Str(0), Str(1), r); return;
            case "sp_tablecollations_100": case "sp_tablecollations_90": TableCollations(Str(0), r); return;
            // These procedures only reply done. No linked server, server option or full-text
            // setting is recorded, unlike SQL Server.
            case "sp_addlinkedserver": case "sp_addlinkedsrvlogin": case "sp_serveroption": case "sp_fulltext_database": case "sp_dropserver":
                r.Done(0, 0, 0); return;
            default:
                RunProcedure(name, args, r);
                return;
        }
    }

    void SaveProcedure(ProcedureStatementBody p, bool replace)
    {
        var name = p.ProcedureReference.Name.BaseIdentifier.Value;
        var body = _batchText.Substring(p.StatementList.StartOffset, p.StatementList.FragmentLength);
        var names = p.Parameters.Select(x => x.VariableName.Value).ToArray();
        var defaults = p.Parameters.Select(x => x.Value == null ? null : Convert.ToString(Literal(x.Value), System.Globalization.CultureInfo.InvariantCulture)).ToArray();
        if (!replace && Scalar("SELECT 1 FROM tsql.procedures WHERE schema_name = current_schema() AND name OPERATOR(tsql.=) $1::tsql.citext", name) != null)
            throw new TsqlError(2714, $"There is already an object named '{name}' in the database.");
        Sql("INSERT INTO tsql.procedures VALUES (current_schema(), $1, $2, $3, $4) ON CONFLICT (schema_name, name) DO UPDATE SET params = excluded.params, defaults = excluded.defaults, body = excluded.body",
            name, names, defaults, body);
    }

    /// <summary>EXEC of a procedure made with CREATE PROCEDURE: its text runs as a batch, the
    /// arguments (by position or by name, else the defaults) as its parameters.</summary>
    void RunProcedure(string name, List<Arg> args, Reply r)
    {
        string body = null; string[] names = null, defaults = null;
        using (var cmd = new NpgsqlCommand("SELECT body, params, defaults FROM tsql.procedures WHERE schema_name = current_schema() AND name OPERATOR(tsql.=) $1::tsql.citext", Pg))
        {
            cmd.Parameters.Add(new NpgsqlParameter { Value = name });
            using var rd = cmd.ExecuteReader();
            if (rd.Read()) { body = rd.GetString(0); names = rd.GetFieldValue<string[]>(1); defaults = rd.GetFieldValue<string[]>(2); }
        }
        if (body == null) throw new TsqlError(2812, $"Could not find stored procedure '{name}'.");
        var prms = new List<Arg>();
        for (int i = 0; i < names.Length; i++)
        {
            var a = args.FirstOrDefault(x => string.Equals(x.Name, names[i], StringComparison.OrdinalIgnoreCase)) ?? (i < args.Count && args[i].Name == null ? args[i] : null);
            prms.Add(new Arg(names[i], a != null ? a.Value : defaults[i], a?.Binary ?? false));
        }
        RunBatch(body, r, prms);
    }

    /// <summary>Column collations of a table, as SqlBulkCopy asks before copying.</summary>
    void TableCollations(string objectName, Reply r)
    {
        var rows = new List<object[]>();
        using (var cmd = new NpgsqlCommand(
            "SELECT a.attnum::int, tsql.orig_name(col_description(a.attrelid, a.attnum), a.attname)::text FROM pg_attribute a " +
            "WHERE a.attrelid = tsql.object_id($1) AND a.attnum > 0 AND NOT a.attisdropped ORDER BY a.attnum", Pg))
        {
            cmd.Parameters.Add(new NpgsqlParameter { Value = objectName });
            using var rd = cmd.ExecuteReader();
            while (rd.Read()) rows.Add(new object[] { rd.GetInt32(0), rd.GetString(1), null, null });
        }
        var cols = new List<Column>
        {
            new() { Name = "colid", Type = TdsConst.IntN, Length = 4 },
            new() { Name = "name", Type = TdsConst.NVarChar, Length = 128 },
            new() { Name = "tds_collation", Type = TdsConst.BigVarBinary, Length = 5 },
            new() { Name = "collation_name", Type = TdsConst.NVarChar, Length = 128 },
        };
        r.Result(cols, rows);
        r.Done(Reply.Count, 0xC1, rows.Count);
    }

    // ------------------------------------------------------------------ DBCC

    void Dbcc(DbccStatement d, Translator tr, Reply r)
    {
        // Only CHECKIDENT does anything. Every other DBCC command replies done without running and
        // without its usual messages.
        if (d.Command == DbccCommand.CheckIdent)
        {
            var table = d.Literals.Count > 0 ? d.Literals[0].Value switch
            {
                StringLiteral s => Translator.Q(Translator.Unquote(s.Value.Split('.').Last())),
                _ => tr.Tr(d.Literals[0].Value)
            } : throw new TsqlError(102, "DBCC CHECKIDENT needs a table.");
            var col = (string)Scalar($"SELECT attname::text FROM pg_attribute WHERE attrelid = {Translator.Lit(table)}::regclass AND attidentity <> ''")
                ?? throw new TsqlError(7997, $"'{table}' does not contain an identity column.");
            if (d.Literals.Count >= 3)
            {
                var seed = Convert.ToInt64(Scalar("SELECT " + tr.Tr(d.Literals[2].Value)));
                // A reseed value below 1 is raised to 1, so the next identity is 1. SQL Server
                // accepts zero and negative reseed values.
                Sql($"SELECT setval(pg_get_serial_sequence({Translator.Lit(table)}, {Translator.Lit(col)}), {Math.Max(seed, 1)}, {(seed >= 1 ? "true" : "false")})");
            }
            else Sql($"SELECT tsql.resync_identity({Translator.Lit(table)}::regclass)");
            r.Info(2559, "DBCC execution completed. If DBCC printed error messages, contact your system administrator.");
        }
        r.Done(0, 0, 0);
    }
}
