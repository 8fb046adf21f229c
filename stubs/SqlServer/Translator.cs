// Stand-in for Microsoft SQL Server (can't be had here): turns the T-SQL the program sends into
// PostgreSQL. The batch is parsed with ScriptDom; a statement is rewritten token by token, and the
// nodes that differ (names, TOP, CAST/CONVERT, aliases, INSERT/UPDATE/DELETE forms, DDL) are rewritten
// from the tree. Only what the program sends is translated.
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStub;

/// <summary>An error reported to the client as a SQL Server error.</summary>
sealed class TsqlError : Exception
{
    public int Number; public byte Class;
    public TsqlError(int number, string message, byte cls = 16) : base(message) { Number = number; Class = cls; }
}

sealed class Translator
{
    IList<TSqlParserToken> _tok;
    readonly Dictionary<int, List<TSqlFragment>> _over = new();
    readonly HashSet<TSqlFragment> _active = new();
    readonly HashSet<SchemaObjectName> _typeNames = new();

    /// <summary>Maps @name to its PostgreSQL placeholder, or returns null when unknown.</summary>
    public Func<string, string> Variable = _ => null;
    /// <summary>Value of @@name as SQL text.</summary>
    public Func<string, string> GlobalVariable = _ => "NULL";

    public void Prepare(TSqlFragment root)
    {
        _tok = root.ScriptTokenStream;
        _over.Clear(); _typeNames.Clear();
        root.Accept(new Collector(this));
    }

    sealed class Collector : TSqlFragmentVisitor
    {
        readonly Translator _t;
        public Collector(Translator t) => _t = t;
        void Add(TSqlFragment f)
        {
            if (f.FirstTokenIndex < 0) return;
            if (!_t._over.TryGetValue(f.FirstTokenIndex, out var l)) _t._over[f.FirstTokenIndex] = l = new();
            l.Add(f);
        }
        public override void Visit(SqlDataTypeReference n) { if (n.Name != null) _t._typeNames.Add(n.Name); }
        public override void Visit(UserDataTypeReference n) { if (n.Name != null) _t._typeNames.Add(n.Name); }
        public override void Visit(SchemaObjectName n) => Add(n);
        public override void Visit(QuerySpecification n) { if (n.TopRowFilter != null) Add(n); }
        public override void Visit(CastCall n) => Add(n);
        public override void Visit(ConvertCall n) => Add(n);
        public override void Visit(SelectScalarExpression n) { if (n.ColumnName != null) Add(n); }
        public override void Visit(ColumnReferenceExpression n) { if (n.MultiPartIdentifier?.Count >= 3) Add(n); }
        /// <summary>
        /// Only a COUNT without OVER is wrapped in the integer cast; COUNT OVER stays bigint here,
        /// while in SQL Server it is int as well.
        /// </summary>
        public override void Visit(FunctionCall n) { if (n.FunctionName.Value.Equals("COUNT", StringComparison.OrdinalIgnoreCase) && n.OverClause == null) Add(n); }
        public override void Visit(InsertSpecification n) => Add(n);
        public override void Visit(UpdateSpecification n) => Add(n);
        public override void Visit(DeleteSpecification n) => Add(n);
    }

    // ---------------------------------------------------------------- token emission

    public string Tr(TSqlFragment f) => f == null ? "" : Emit(f.FirstTokenIndex, f.LastTokenIndex);

    /// <summary>Text between two tokens (IF's condition: ScriptDom's EXISTS node starts after the keyword).</summary>
    public string Between(TSqlFragment before, TSqlFragment after) => Emit(before.FirstTokenIndex + 1, after.FirstTokenIndex - 1);

    string Emit(int a, int b)
    {
        var sb = new StringBuilder();
        for (int i = a; i <= b; i++)
        {
            if (_over.TryGetValue(i, out var nodes))
            {
                TSqlFragment best = null;
                foreach (var n in nodes)
                    if (!_active.Contains(n) && n.LastTokenIndex <= b && !(n is SchemaObjectName s && _typeNames.Contains(s))
                        && (best == null || n.LastTokenIndex > best.LastTokenIndex)) best = n;
                if (best != null)
                {
                    _active.Add(best);
                    try { sb.Append(Override(best)); } finally { _active.Remove(best); }
                    i = best.LastTokenIndex;
                    continue;
                }
            }
            sb.Append(Token(i));
        }
        return sb.ToString();
    }

    string Token(int i)
    {
        var t = _tok[i];
        switch (t.TokenType)
        {
            case TSqlTokenType.Identifier:
                return NextIsParen(i) ? t.Text.ToLowerInvariant() : Q(t.Text);
            case TSqlTokenType.QuotedIdentifier:
                return Q(Unquote(t.Text));
            case TSqlTokenType.UnicodeStringLiteral:
                return t.Text.Substring(1);
            case TSqlTokenType.Variable:
                {
                    if (t.Text.StartsWith("@@")) return GlobalVariable(t.Text.Substring(2).ToLowerInvariant());
                    return Variable(t.Text) ?? throw new TsqlError(137, $"Must declare the scalar variable \"{t.Text}\".", 15);
                }
            case TSqlTokenType.Semicolon:
                return "";
            case TSqlTokenType.HexLiteral:
                return "'\\x" + t.Text.Substring(2) + "'::bytea";
            default:
                return t.Text;
        }
    }

    bool NextIsParen(int i)
    {
        for (int j = i + 1; j < _tok.Count; j++)
        {
            var tt = _tok[j].TokenType;
            if (tt is TSqlTokenType.WhiteSpace or TSqlTokenType.MultilineComment or TSqlTokenType.SingleLineComment) continue;
            return tt == TSqlTokenType.LeftParenthesis;
        }
        return false;
    }

    public static string Unquote(string s)
    {
        if (s.Length >= 2 && s[0] == '[') return s.Substring(1, s.Length - 2).Replace("]]", "]");
        if (s.Length >= 2 && s[0] == '"') return s.Substring(1, s.Length - 2).Replace("\"\"", "\"");
        return s;
    }

    /// <summary>A PostgreSQL identifier: lower case (T-SQL names ignore case), always quoted.</summary>
    public static string Q(string name) => "\"" + name.ToLowerInvariant().Replace("\"", "\"\"") + "\"";
    public static string Lit(string s) => s == null ? "NULL" : "'" + s.Replace("'", "''") + "'";

    // ---------------------------------------------------------------- node overrides

    string Override(TSqlFragment n) => n switch
    {
        SchemaObjectName s => Name(s),
        QuerySpecification q => Top(q),
        CastCall c => Convert(Tr(c.Parameter), c.DataType, null),
        ConvertCall c => Convert(Tr(c.Parameter), c.DataType, c.Style == null ? null : Tr(c.Style)),
        SelectScalarExpression e => Tr(e.Expression) + " AS " + Q(e.ColumnName.Value),
        ColumnReferenceExpression c => string.Join(".", c.MultiPartIdentifier.Identifiers.Skip(c.MultiPartIdentifier.Count - 2).Select(x => Q(x.Value))),
        FunctionCall f => "(" + Emit(f.FirstTokenIndex, f.LastTokenIndex) + ")::integer", // COUNT is int in T-SQL
        InsertSpecification i => Insert(i),
        UpdateSpecification u => Update(u),
        DeleteSpecification d => Delete(d),
        _ => throw new InvalidOperationException()
    };

    static readonly HashSet<string> OldSysTables = new(StringComparer.OrdinalIgnoreCase) { "sysobjects", "sysdatabases", "syscolumns" };

    static readonly HashSet<string> OfDatabase = new(StringComparer.OrdinalIgnoreCase) { "INFORMATION_SCHEMA_TABLES", "INFORMATION_SCHEMA_COLUMNS" };

    /// <summary>db.schema.name: databases are schemas, dbo and other schema names drop out, sys.* and
    /// INFORMATION_SCHEMA.* are the tsql views; db.INFORMATION_SCHEMA.TABLES / .COLUMNS read that database.</summary>
    public string Name(SchemaObjectName s)
    {
        string schema = s.SchemaIdentifier?.Value, db = s.DatabaseIdentifier?.Value, b = s.BaseIdentifier.Value;
        if (schema != null && db != null && OfDatabase.Contains(schema + "_" + b))
            return "tsql." + Q(schema + "_" + b + "_of") + "(" + Lit(db.ToLowerInvariant()) + ")";
        if (schema != null && (schema.Equals("sys", StringComparison.OrdinalIgnoreCase) || schema.Equals("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase)))
            return "tsql." + Q(schema + "_" + b);
        if (OldSysTables.Contains(b) && (schema == null || schema.Equals("dbo", StringComparison.OrdinalIgnoreCase)))
            return "tsql." + Q(b);
        return db != null ? Q(db) + "." + Q(b) : Q(b);
    }

    string Top(QuerySpecification q)
    {
        var top = q.TopRowFilter;
        var text = Emit(q.FirstTokenIndex, top.FirstTokenIndex - 1) + Emit(top.LastTokenIndex + 1, q.LastTokenIndex);
        // A TOP ... PERCENT clause is dropped with no LIMIT, so every row comes back, and WITH
        // TIES is not kept either; SQL Server returns only that share of rows, together with any
        // ties.
        return top.Percent ? text : text + " LIMIT " + Tr(top.Expression);
    }

    /// <summary>CAST/CONVERT to a T-SQL type, with CONVERT's date style.</summary>
    string Convert(string x, DataTypeReference dt, string style)
    {
        var (opt, p) = TypeOf(dt);
        style ??= "NULL";
        switch (opt)
        {
            case SqlDataTypeOption.Int: return $"tsql.to_int({x})";
            case SqlDataTypeOption.SmallInt: case SqlDataTypeOption.TinyInt: return $"tsql.to_int({x})::smallint";
            case SqlDataTypeOption.Char: case SqlDataTypeOption.NChar:
                return p.Count > 0 && p[0] != "max" ? $"rpad(tsql.to_str({x}, {style}), {p[0]})::tsql.citext" : $"tsql.to_str({x}, {style})";
            case SqlDataTypeOption.VarChar: case SqlDataTypeOption.NVarChar: case SqlDataTypeOption.Text: case SqlDataTypeOption.NText:
                return p.Count > 0 && p[0] != "max" ? $"left(tsql.to_str({x}, {style}), {p[0]})" : $"tsql.to_str({x}, {style})";
            case SqlDataTypeOption.DateTime: case SqlDataTypeOption.SmallDateTime: case SqlDataTypeOption.DateTime2:
                return $"tsql.to_datetime({x}, {style})";
            case SqlDataTypeOption.Date: return $"tsql.to_datetime({x}, {style})::date";
            default: return $"CAST({x} AS {PgType(dt, false)})";
        }
    }

    public static (SqlDataTypeOption, List<string>) TypeOf(DataTypeReference dt)
    {
        if (dt is SqlDataTypeReference s)
            return (s.SqlDataTypeOption, s.Parameters.Select(l => l is MaxLiteral ? "max" : l.Value).ToList());
        var name = dt.Name.BaseIdentifier.Value.ToLowerInvariant();
        // Of the user-defined types, only sysname is known; SQL Server resolves any alias type
        // that has been created in the database.
        return name == "sysname" ? (SqlDataTypeOption.NVarChar, new List<string> { "128" }) : throw new TsqlError(2715, $"Column, parameter, or variable: cannot find data type {name}.");
    }

    /// <summary>The PostgreSQL column type for a T-SQL type.</summary>
    public static string PgType(DataTypeReference dt, bool identity)
    {
        var (opt, p) = TypeOf(dt);
        switch (opt)
        {
            case SqlDataTypeOption.Int: return "integer";
            case SqlDataTypeOption.SmallInt: case SqlDataTypeOption.TinyInt: return "smallint";
            case SqlDataTypeOption.BigInt: return "bigint";
            case SqlDataTypeOption.Bit: return "boolean";
            case SqlDataTypeOption.Decimal: case SqlDataTypeOption.Numeric:
                if (identity) return "bigint";
                return p.Count == 0 ? "numeric(18,0)" : p.Count == 1 ? $"numeric({p[0]},0)" : $"numeric({p[0]},{p[1]})";
            case SqlDataTypeOption.Money: return "numeric(19,4)";
            case SqlDataTypeOption.SmallMoney: return "numeric(10,4)";
            case SqlDataTypeOption.Float: return p.Count > 0 && int.TryParse(p[0], out var f) && f <= 24 ? "real" : "double precision";
            case SqlDataTypeOption.Real: return "real";
            // All three types become millisecond timestamps, so datetime2's seven fraction digits
            // and smalldatetime's rounding to the minute, both done by SQL Server, are not
            // reproduced.
            case SqlDataTypeOption.DateTime: case SqlDataTypeOption.SmallDateTime: case SqlDataTypeOption.DateTime2: return "timestamp(3)";
            case SqlDataTypeOption.Date: return "date";
            case SqlDataTypeOption.Time: return "time";
            case SqlDataTypeOption.UniqueIdentifier: return "uuid";
            case SqlDataTypeOption.Binary: case SqlDataTypeOption.VarBinary: case SqlDataTypeOption.Image: case SqlDataTypeOption.Timestamp: case SqlDataTypeOption.Rowversion: return "bytea";
            default: return "tsql.citext";
        }
    }

    /// <summary>The T-SQL type as written, kept in the column comment, e.g. nvarchar(50).</summary>
    public static string TsqlTypeText(DataTypeReference dt)
    {
        var (opt, p) = TypeOf(dt);
        var name = opt.ToString().ToLowerInvariant();
        return p.Count == 0 ? name : name + "(" + string.Join(",", p) + ")";
    }

    // ---------------------------------------------------------------- INSERT / UPDATE / DELETE

    string TableName(TableReference t) => t is NamedTableReference n ? Name(n.SchemaObject) : Tr(t);

    string Insert(InsertSpecification i)
    {
        var sb = new StringBuilder("INSERT INTO ").Append(TableName(i.Target));
        if (i.Columns.Count > 0)
            sb.Append(" (").Append(string.Join(", ", i.Columns.Select(c => Q(c.MultiPartIdentifier.Identifiers.Last().Value)))).Append(')');
        if (i.InsertSource is ValuesInsertSource v && v.IsDefaultValues) sb.Append(" DEFAULT VALUES");
        else sb.Append(' ').Append(Tr(i.InsertSource));
        return sb.ToString();
    }

    string SetClauses(UpdateSpecification u) => string.Join(", ", u.SetClauses.Select(sc =>
    {
        if (sc is not AssignmentSetClause a || a.Column == null || a.AssignmentKind != AssignmentKind.Equals)
            throw new TsqlError(102, "Incorrect syntax near 'SET' (only column = value is supported).", 15);
        return Q(a.Column.MultiPartIdentifier.Identifiers.Last().Value) + " = " + Tr(a.NewValue);
    }));

    /// <summary>UPDATE t SET .. FROM t JOIN .. becomes UPDATE t AS __t SET .. FROM t JOIN .. WHERE __t.ctid = t.ctid.</summary>
    string Update(UpdateSpecification u)
    {
        if (u.FromClause == null)
            return "UPDATE " + TableName(u.Target) + " SET " + SetClauses(u) + (u.WhereClause != null ? " " + Tr(u.WhereClause) : "");
        // The target leftmost in a chain of inner joins: UPDATE t SET .. FROM the others WHERE the joins'
        // conditions, so that an unqualified column in a SET value names the target alone, as in SQL Server.
        if (u.FromClause.TableReferences.Count == 1 && u.Target is NamedTableReference nt)
        {
            var (t, rest, on) = Peel(u.FromClause.TableReferences[0], nt.SchemaObject.BaseIdentifier.Value);
            if (t != null && rest.Count > 0)
            {
                if (u.WhereClause != null) on.Add(Tr(u.WhereClause.SearchCondition));
                return "UPDATE " + Name(t.SchemaObject) + (t.Alias != null ? " AS " + Q(t.Alias.Value) : "") + " SET " + SetClauses(u)
                    + " FROM " + string.Join(", ", rest) + " WHERE (" + string.Join(") AND (", on) + ")";
            }
        }
        var (table, exposed) = FindTarget(u.Target, u.FromClause);
        if (table == null)
            return "UPDATE " + TableName(u.Target) + " SET " + SetClauses(u) + " " + Tr(u.FromClause) + (u.WhereClause != null ? " " + Tr(u.WhereClause) : "");
        return "UPDATE " + table + " AS __t SET " + SetClauses(u) + " " + Tr(u.FromClause)
            + " WHERE __t.ctid = " + exposed + ".ctid" + (u.WhereClause != null ? " AND (" + Tr(u.WhereClause.SearchCondition) + ")" : "");
    }

    string Delete(DeleteSpecification d)
    {
        if (d.FromClause == null)
            return "DELETE FROM " + TableName(d.Target) + (d.WhereClause != null ? " " + Tr(d.WhereClause) : "");
        var (table, exposed) = FindTarget(d.Target, d.FromClause);
        var from = string.Join(", ", d.FromClause.TableReferences.Select(Tr));
        if (table == null)
            return "DELETE FROM " + TableName(d.Target) + " USING " + from + (d.WhereClause != null ? " " + Tr(d.WhereClause) : "");
        return "DELETE FROM " + table + " AS __t USING " + from + " WHERE __t.ctid = " + exposed + ".ctid"
            + (d.WhereClause != null ? " AND (" + Tr(d.WhereClause.SearchCondition) + ")" : "");
    }

    /// <summary>In a chain of inner joins with the table named want leftmost: that table, the other tables and the ON conditions.</summary>
    (NamedTableReference, List<string>, List<string>) Peel(TableReference r, string want)
    {
        if (r is NamedTableReference n)
            return (n.Alias?.Value ?? n.SchemaObject.BaseIdentifier.Value).Equals(want, StringComparison.OrdinalIgnoreCase)
                ? (n, new List<string>(), new List<string>()) : (null, null, null);
        if (r is not QualifiedJoin j || j.QualifiedJoinType != QualifiedJoinType.Inner) return (null, null, null);
        var (t, rest, on) = Peel(j.FirstTableReference, want);
        if (t == null) return (null, null, null);
        rest.Add(Tr(j.SecondTableReference));
        on.Add(Tr(j.SearchCondition));
        return (t, rest, on);
    }

    /// <summary>The table in FROM that the UPDATE/DELETE target names (by alias or by table name).</summary>
    (string table, string exposed) FindTarget(TableReference target, FromClause from)
    {
        if (target is not NamedTableReference t) return (null, null);
        var want = t.SchemaObject.BaseIdentifier.Value;
        foreach (var r in Flatten(from.TableReferences))
        {
            if (r is not NamedTableReference n) continue;
            if (n.Alias != null ? n.Alias.Value.Equals(want, StringComparison.OrdinalIgnoreCase)
                                : n.SchemaObject.BaseIdentifier.Value.Equals(want, StringComparison.OrdinalIgnoreCase))
                return (Name(n.SchemaObject), Q(n.Alias?.Value ?? n.SchemaObject.BaseIdentifier.Value));
        }
        return (null, null);
    }

    static IEnumerable<TableReference> Flatten(IEnumerable<TableReference> refs)
    {
        foreach (var r in refs)
        {
            if (r is JoinTableReference j)
            {
                foreach (var x in Flatten(new[] { j.FirstTableReference, j.SecondTableReference })) yield return x;
            }
            else yield return r;
        }
    }

    // ---------------------------------------------------------------- DDL

    /// <summary>CREATE TABLE in PostgreSQL terms, and the comments that keep the T-SQL names and types.</summary>
    public (string create, List<string> comments) CreateTable(CreateTableStatement c)
    {
        var table = Name(c.SchemaObjectName);
        var items = new List<string>();
        var comments = new List<string> { $"COMMENT ON TABLE {table} IS {Lit(c.SchemaObjectName.BaseIdentifier.Value)}" };
        foreach (var col in c.Definition.ColumnDefinitions)
        {
            items.Add(ColumnDef(col));
            comments.Add(ColumnComment(table, col));
        }
        foreach (var tc in c.Definition.TableConstraints) items.Add(TableConstraint(tc));
        return ($"CREATE TABLE {table} (\n  {string.Join(",\n  ", items)})", comments);
    }

    public string ColumnComment(string table, ColumnDefinition col) =>
        $"COMMENT ON COLUMN {table}.{Q(col.ColumnIdentifier.Value)} IS {Lit(col.ColumnIdentifier.Value + "|" + TsqlTypeText(col.DataType))}";

    public string ColumnDef(ColumnDefinition col)
    {
        if (col.ComputedColumnExpression != null)
            throw new TsqlError(102, "Computed columns are not supported by this server.");
        var sb = new StringBuilder(Q(col.ColumnIdentifier.Value)).Append(' ').Append(PgType(col.DataType, col.IdentityOptions != null));
        if (col.IdentityOptions != null)
        {
            var seed = col.IdentityOptions.IdentitySeed != null ? Tr(col.IdentityOptions.IdentitySeed) : "1";
            var inc = col.IdentityOptions.IdentityIncrement != null ? Tr(col.IdentityOptions.IdentityIncrement) : "1";
            // GENERATED BY DEFAULT takes explicit values in an INSERT without any IDENTITY_INSERT
            // setting, whereas SQL Server rejects an explicit identity value unless
            // IDENTITY_INSERT is ON.
            sb.Append($" GENERATED BY DEFAULT AS IDENTITY (START WITH {seed} INCREMENT BY {inc})");
        }
        if (col.DefaultConstraint != null) sb.Append(" DEFAULT ").Append(Tr(col.DefaultConstraint.Expression));
        foreach (var k in col.Constraints)
        {
            switch (k)
            {
                case NullableConstraintDefinition nn: sb.Append(nn.Nullable ? " NULL" : " NOT NULL"); break;
                case UniqueConstraintDefinition u: sb.Append(u.IsPrimaryKey ? " PRIMARY KEY" : " UNIQUE"); break;
                case CheckConstraintDefinition ck: sb.Append(" CHECK (").Append(Tr(ck.CheckCondition)).Append(')'); break;
                case ForeignKeyConstraintDefinition fk:
                    sb.Append(" REFERENCES ").Append(Name(fk.ReferenceTableName));
                    if (fk.ReferencedTableColumns.Count > 0) sb.Append(" (").Append(string.Join(", ", fk.ReferencedTableColumns.Select(x => Q(x.Value)))).Append(')');
                    sb.Append(FkActions(fk));
                    break;
                case DefaultConstraintDefinition d: sb.Append(" DEFAULT ").Append(Tr(d.Expression)); break;
            }
        }
        return sb.ToString();
    }

    /// <summary>
    /// SET DEFAULT and NO ACTION both produce no clause here, so SET DEFAULT is not kept, although
    /// SQL Server supports it.
    /// </summary>
    static string FkActions(ForeignKeyConstraintDefinition fk) =>
        (fk.DeleteAction == DeleteUpdateAction.Cascade ? " ON DELETE CASCADE" : fk.DeleteAction == DeleteUpdateAction.SetNull ? " ON DELETE SET NULL" : "")
        + (fk.UpdateAction == DeleteUpdateAction.Cascade ? " ON UPDATE CASCADE" : fk.UpdateAction == DeleteUpdateAction.SetNull ? " ON UPDATE SET NULL" : "");

    public string TableConstraint(ConstraintDefinition tc)
    {
        switch (tc)
        {
            case UniqueConstraintDefinition u:
                return (u.IsPrimaryKey ? "PRIMARY KEY (" : "UNIQUE (") + string.Join(", ", u.Columns.Select(x => Q(x.Column.MultiPartIdentifier.Identifiers.Last().Value))) + ")";
            case ForeignKeyConstraintDefinition fk:
                return "FOREIGN KEY (" + string.Join(", ", fk.Columns.Select(x => Q(x.Value))) + ") REFERENCES " + Name(fk.ReferenceTableName)
                    + (fk.ReferencedTableColumns.Count > 0 ? " (" + string.Join(", ", fk.ReferencedTableColumns.Select(x => Q(x.Value))) + ")" : "") + FkActions(fk);
            case CheckConstraintDefinition ck:
                return "CHECK (" + Tr(ck.CheckCondition) + ")";
            default:
                // Table-level constraints other than PRIMARY KEY, UNIQUE, FOREIGN KEY and CHECK
                // are refused, although SQL Server accepts more kinds.
                throw new TsqlError(102, "Unsupported table constraint.");
        }
    }

    public string CreateIndex(CreateIndexStatement ci)
    {
        var table = Name(ci.OnName);
        // SQL Server needs an index name to be unique only within its table, while PostgreSQL
        // index names share the schema and are cut at 63 bytes. The table name is therefore
        // prefixed and the result cut to 63 characters, so two long names can still end up the
        // same.
        var name = Q((ci.OnName.BaseIdentifier.Value + "_" + ci.Name.Value).ToLowerInvariant() is var n && n.Length > 63 ? n.Substring(0, 63) : n);
        return $"CREATE {(ci.Unique ? "UNIQUE " : "")}INDEX {name} ON {table} ("
            + string.Join(", ", ci.Columns.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value) + (c.SortOrder == SortOrder.Descending ? " DESC" : ""))) + ")";
    }
}
