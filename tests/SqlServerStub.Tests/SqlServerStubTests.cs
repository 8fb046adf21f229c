// Tests of the SQL Server stand-in (stubs/SqlServer) through Mono's System.Data.SqlClient: the jobs
// the program gives SQL Server (read, write with parameters, bulk copy, cross-database names, errors,
// backup/restore) and the T-SQL rules the stand-in translates.
using System;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using Xunit;

namespace SqlServerStub.Tests
{
    public class SqlServerStubTests : IClassFixture<StubFixture>
    {
        readonly StubFixture _f;
        public SqlServerStubTests(StubFixture f) => _f = f;

        const string CreateRegioni =
            "CREATE TABLE [dbo].[Regioni] ([IDRegione] [int] IDENTITY(1,1) NOT NULL, [Regione] [nvarchar](50) NULL, " +
            "[Attivo] [bit] NOT NULL DEFAULT ((1)), [Importo] [decimal](10, 2) NULL, [DataIns] [datetime] NULL, " +
            "CONSTRAINT [PK_Regioni] PRIMARY KEY CLUSTERED ([IDRegione] ASC)) ON [PRIMARY]";

        void Table(SqlConnection c, string name)
        {
            new SqlCommand("IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[" + name + "]') AND type in (N'U')) DROP TABLE [dbo].[" + name + "]", c).ExecuteNonQuery();
            new SqlCommand(CreateRegioni.Replace("[Regioni]", "[" + name + "]"), c).ExecuteNonQuery();
        }

        [Fact]
        public void WriteWithParametersThenReadKeepsTypesNamesAndCase()
        {
            using (var c = _f.Open(_f.Db1))
            {
                Table(c, "RegioniRW");
                var ins = new SqlCommand("INSERT INTO RegioniRW (Regione, Attivo, Importo, DataIns) VALUES (@Regione, @Attivo, @Importo, @Data)", c);
                ins.Parameters.AddWithValue("@Regione", "Lazio");
                ins.Parameters.AddWithValue("@Attivo", true);
                ins.Parameters.AddWithValue("@Importo", 12.5m);
                ins.Parameters.AddWithValue("@Data", new DateTime(2023, 12, 25, 10, 30, 0));
                Assert.Equal(1, ins.ExecuteNonQuery());
                // Given SQL with a dd/MM/yyyy literal and an N'' string, as the data layer builds it.
                Assert.Equal(1, new SqlCommand("INSERT RegioniRW (Regione, Attivo, DataIns) VALUES (N'Piemonte', 0, '31/01/2024')", c).ExecuteNonQuery());

                var dt = new DataTable();
                new SqlDataAdapter("SELECT IDRegione, Regione, Attivo, Importo, DataIns FROM RegioniRW ORDER BY IDRegione", c).Fill(dt);
                Assert.Equal(new[] { "IDRegione", "Regione", "Attivo", "Importo", "DataIns" }, new[] { dt.Columns[0].ColumnName, dt.Columns[1].ColumnName, dt.Columns[2].ColumnName, dt.Columns[3].ColumnName, dt.Columns[4].ColumnName });
                Assert.Equal(typeof(int), dt.Columns["IDRegione"].DataType);
                Assert.Equal(typeof(bool), dt.Columns["Attivo"].DataType);
                Assert.Equal(typeof(decimal), dt.Columns["Importo"].DataType);
                Assert.Equal(12.5m, dt.Rows[0]["Importo"]);
                Assert.Equal(new DateTime(2023, 12, 25, 10, 30, 0), dt.Rows[0]["DataIns"]);
                Assert.Equal(new DateTime(2024, 1, 31), dt.Rows[1]["DataIns"]);
                Assert.Equal(DBNull.Value, dt.Rows[1]["Importo"]);

                // Strings compare without case, in '=' and LIKE, also against a parameter.
                var sel = new SqlCommand("SELECT COUNT(*) FROM regioniRW WHERE regione = @r OR REGIONE LIKE 'PIE%'", c);
                sel.Parameters.AddWithValue("@r", "LAZIO");
                Assert.Equal(2, sel.ExecuteScalar());
                // bit compares with 1/0 and is updated from them.
                Assert.Equal(1, new SqlCommand("UPDATE RegioniRW SET Attivo = 1 WHERE Attivo = 0", c).ExecuteNonQuery());
            }
        }

        [Fact]
        public void TranslatesTheTsqlTheDataLayerSends()
        {
            using (var c = _f.Open(_f.Db1))
            {
                Table(c, "RegioniT");
                // A multi-statement batch.
                new SqlCommand("INSERT INTO RegioniT (Regione, Importo, DataIns) VALUES ('Lazio', 10, '05/03/2024'); " +
                               "INSERT INTO RegioniT (Regione, Importo) VALUES ('Umbria', NULL); INSERT INTO RegioniT (Regione) VALUES ('Abruzzo')", c).ExecuteNonQuery();

                var dt = new DataTable();
                new SqlDataAdapter("SELECT TOP 2 [Regione] + ' (' + convert(varchar(10), IDRegione) + ')' AS Nome, ISNULL(Importo, 0) Imp, " +
                                   "LEN(Regione) AS L, CHARINDEX('z', Regione) AS Pos, convert(char(10), DataIns, 103) AS Giorno " +
                                   "FROM dbo.RegioniT ORDER BY Regione", c).Fill(dt);
                Assert.Equal(2, dt.Rows.Count);
                Assert.Equal("Abruzzo (3)", dt.Rows[0]["Nome"]);
                Assert.Equal(0m, dt.Rows[0]["Imp"]);
                Assert.Equal(7, dt.Rows[0]["L"]);
                Assert.Equal(3, dt.Rows[1]["Pos"]);
                Assert.Equal("05/03/2024", dt.Rows[1]["Giorno"]);

                // UPDATE ... FROM with a join, DELETE alias FROM, SELECT INTO, TRUNCATE.
                Assert.Equal(1, new SqlCommand("UPDATE R SET Importo = X.IDRegione * 2 FROM RegioniT R INNER JOIN RegioniT X ON X.IDRegione = R.IDRegione WHERE X.Regione = 'umbria'", c).ExecuteNonQuery());
                Assert.Equal(4m, new SqlCommand("SELECT Importo FROM RegioniT WHERE Regione = 'Umbria'", c).ExecuteScalar());
                new SqlCommand("SELECT Regione INTO SWP_Canc FROM RegioniT WHERE IDRegione > 2", c).ExecuteNonQuery();
                Assert.Equal(1, new SqlCommand("delete T from RegioniT T inner join SWP_Canc S on T.Regione = S.Regione", c).ExecuteNonQuery());
                Assert.Equal("SWP_Canc", new SqlCommand("select Name from SYSOBJECTS where Type = 'U' And NAME LIKE 'SWP_%'", c).ExecuteScalar());
                new SqlCommand("Truncate table RegioniT", c).ExecuteNonQuery();
                new SqlCommand("INSERT INTO RegioniT (Regione) VALUES ('Marche')", c).ExecuteNonQuery();
                Assert.Equal(1, new SqlCommand("SELECT IDRegione FROM RegioniT", c).ExecuteScalar());

                // IF EXISTS and the catalog views the code asks.
                new SqlCommand("IF EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'SWP_Canc') AND type in (N'U')) DROP TABLE SWP_Canc", c).ExecuteNonQuery();
                Assert.Null(new SqlCommand("SELECT name FROM sys.objects WHERE name = 'SWP_Canc'", c).ExecuteScalar());
                var cols = new DataTable();
                new SqlDataAdapter("select * from INFORMATION_SCHEMA.columns where table_name = 'RegioniT' and COLUMN_NAME = 'importo'", c).Fill(cols);
                Assert.Equal("decimal", cols.Rows[0]["DATA_TYPE"]);
            }
        }

        [Fact]
        public void BulkCopyFillsColumnsByOrdinalAndSkipsTheIdentity()
        {
            using (var c = _f.Open(_f.Db1))
            {
                Table(c, "RegioniBulk");
                var dt = new DataTable();
                dt.Columns.Add("IDRegione", typeof(int)); dt.Columns.Add("Regione", typeof(string)); dt.Columns.Add("Attivo", typeof(bool));
                dt.Columns.Add("Importo", typeof(decimal)); dt.Columns.Add("DataIns", typeof(DateTime));
                for (int i = 0; i < 25; i++) dt.Rows.Add(1000 + i, "Riga\t" + i, i % 2 == 0, 1.25m * i, new DateTime(2024, 2, 1));
                using (var b = new SqlBulkCopy(c)) { b.DestinationTableName = "RegioniBulk"; b.BatchSize = 10; b.WriteToServer(dt); }

                Assert.Equal(25, new SqlCommand("SELECT COUNT(*) FROM RegioniBulk", c).ExecuteScalar());
                var last = new SqlCommand("SELECT IDRegione, Regione, Importo FROM RegioniBulk WHERE Attivo = 1 AND Importo = 30", c);
                using (var rd = last.ExecuteReader())
                {
                    Assert.True(rd.Read());
                    Assert.Equal(25, rd.GetInt32(0)); // the server numbers the rows, not the source column
                    Assert.Equal("Riga\t24", rd.GetString(1));
                }
                // A local file loaded with BULK INSERT (fields by ordinal, the identity field dropped).
                var file = Path.Combine(Path.GetTempPath(), _f.Db1 + ".txt");
                File.WriteAllText(file, "0;Sicilia;1;3.5;01/02/2024\r\n0;Sardegna;0;;\r\n");
                new SqlCommand("BULK INSERT [" + _f.Db1 + "].[dbo].[RegioniBulk] FROM N'" + file + "' WITH (FIELDTERMINATOR = ';',TABLOCK)", c).ExecuteNonQuery();
                File.Delete(file);
                Assert.Equal(3.5m, new SqlCommand("SELECT Importo FROM RegioniBulk WHERE Regione = 'sicilia'", c).ExecuteScalar());
                Assert.Equal(27, new SqlCommand("SELECT MAX(IDRegione) FROM RegioniBulk", c).ExecuteScalar());
            }
        }

        [Fact]
        public void CrossDatabaseNamesAndTheNameLookupOfTheDataLayer()
        {
            using (var c = _f.Open(_f.Db2))
                new SqlCommand("CREATE TABLE Editori (CODED int NOT NULL PRIMARY KEY, EDITORE nvarchar(100) NULL); INSERT INTO Editori VALUES (7, 'Zanichelli')", c).ExecuteNonQuery();
            using (var c = _f.Open(_f.Db1))
            {
                Assert.Equal("Zanichelli", new SqlCommand("SELECT E.EDITORE FROM [" + _f.Db2 + "].[dbo].[Editori] E WHERE E.CODED = 7", c).ExecuteScalar());
                Assert.Equal("Zanichelli", new SqlCommand("SELECT EDITORE FROM " + _f.Db2 + "..Editori", c).ExecuteScalar());

                // Dbbind.NomeTabellaQuotato: the bracketed three-part name of a table.
                var q = new SqlCommand("SELECT QUOTENAME(DB_NAME(d.id)) + '.' + QUOTENAME(OBJECT_SCHEMA_NAME(o.id, d.id)) + '.' + QUOTENAME(OBJECT_NAME(o.id, d.id)) " +
                                       "FROM (SELECT DB_ID(ISNULL(PARSENAME(@nome, 3), DB_NAME())) AS id) d CROSS JOIN (SELECT OBJECT_ID(@nome) AS id) o", c);
                q.Parameters.Add("@nome", SqlDbType.NVarChar, 776).Value = "[" + _f.Db2 + "].[dbo].[editori]";
                Assert.Equal("[" + _f.Db2 + "].[dbo].[Editori]", q.ExecuteScalar());
                q.Parameters["@nome"].Value = "Nessuna";
                Assert.Equal(DBNull.Value, q.ExecuteScalar());

                // CHECKDB.GetExistDB on master.dbo.sysdatabases, and USE.
                var exists = new SqlCommand("SELECT name FROM master.dbo.sysdatabases WHERE ('[' + name + ']' ='[" + _f.Db2.ToUpperInvariant() + "]' OR name ='x')", c);
                Assert.Equal(_f.Db2, exists.ExecuteScalar());
                new SqlCommand("USE [" + _f.Db2 + "]", c).ExecuteNonQuery();
                Assert.Equal(_f.Db2, c.Database);
            }
        }

        [Fact]
        public void ErrorsReachTheCodeAsSqlException()
        {
            using (var c = _f.Open(_f.Db1))
            {
                var missing = Assert.Throws<SqlException>(() => new SqlCommand("SELECT * FROM TabellaCheNonEsiste", c).ExecuteNonQuery());
                Assert.Equal(208, missing.Number);
                Assert.Contains("TabellaCheNonEsiste", missing.Message, StringComparison.OrdinalIgnoreCase);
                Assert.Equal(102, Assert.Throws<SqlException>(() => new SqlCommand("SELECT FROM WHERE", c).ExecuteNonQuery()).Number);
                new SqlCommand("CREATE TABLE Chiavi (Codice varchar(10) NOT NULL PRIMARY KEY)", c).ExecuteNonQuery();
                var dup = new SqlCommand("INSERT INTO Chiavi VALUES ('A'); INSERT INTO Chiavi VALUES ('a')", c);
                Assert.Equal(2627, Assert.Throws<SqlException>(() => dup.ExecuteNonQuery()).Number);
                // The connection stays usable after an error.
                Assert.Equal(1, new SqlCommand("SELECT COUNT(*) FROM Chiavi", c).ExecuteScalar());
            }
            // The remote database holds no licence rows, and none can be made (the licence check stays in force).
            using (var c = _f.Open(_f.Db2))
            {
                new SqlCommand("CREATE TABLE [Licenze_Sblocchi] ([IdAnagrafica] int NULL, [Anno] int NULL, [CodiceKey] varchar(100) NULL)", c).ExecuteNonQuery();
                var lic = new SqlCommand("INSERT INTO [Licenze_Sblocchi]([IdAnagrafica],[Anno],[CodiceKey]) VALUES (1, 2024, 'KEY')", c);
                Assert.Equal(229, Assert.Throws<SqlException>(() => lic.ExecuteNonQuery()).Number);
                Assert.Equal(0, new SqlCommand("select Count(*) FROM Licenze_Sblocchi", c).ExecuteScalar());
            }
            var noDb = Assert.Throws<SqlException>(() => _f.Open("dbNonEsiste_1900"));
            Assert.Equal(4060, noDb.Number);
        }

        [Fact]
        public void ConnectionStringsTheCodeUses()
        {
            foreach (var cs in new[]
            {
                "Data Source=127.0.0.1," + StubFixture.Port + ";Initial Catalog=master;User ID=sa;Password=x",
                "Data Source=127.0.0.1," + StubFixture.Port + ";Initial Catalog=" + _f.Db1 + ";Integrated Security=False;User ID=sa;Password=x",
                // A named instance, found through the SQL Server Browser (UDP 1434), as in "WWWW\SQL".
                "Data Source=127.0.0.1\\SQL;Initial Catalog=" + _f.Db1 + ";User ID=sa;Password=x",
            })
            {
                using (var c = new SqlConnection(cs))
                {
                    c.Open();
                    Assert.Equal(ConnectionState.Open, c.State);
                    Assert.NotNull(new SqlCommand("SELECT DB_NAME()", c).ExecuteScalar());
                }
            }
        }

        [Fact]
        public void SchemaOnlyTransactionsAndBackupRestore()
        {
            using (var c = _f.Open(_f.Db1))
            {
                Table(c, "RegioniBk");
                new SqlCommand("INSERT INTO RegioniBk (Regione) VALUES ('Liguria')", c).ExecuteNonQuery();

                // Dbbind.GetSchemaSQL: SchemaOnly gives the SQL Server type names.
                using (var rd = new SqlCommand("Select * from [" + _f.Db1 + "].[dbo].[RegioniBk] Where 1=2", c).ExecuteReader(CommandBehavior.SchemaOnly))
                {
                    var st = rd.GetSchemaTable();
                    Assert.Equal("int", st.Rows[0]["DataTypeName"]);
                    Assert.Equal("nvarchar", st.Rows[1]["DataTypeName"]);
                    Assert.Equal("bit", st.Rows[2]["DataTypeName"]);
                    Assert.Equal("datetime", st.Rows[4]["DataTypeName"]);
                }

                var tx = c.BeginTransaction();
                new SqlCommand("DELETE FROM RegioniBk", c, tx).ExecuteNonQuery();
                tx.Rollback();
                Assert.Equal(1, new SqlCommand("SELECT COUNT(*) FROM RegioniBk", c).ExecuteScalar());

                var bak = Path.Combine(Path.GetTempPath(), "BCK_" + _f.Db1 + ".bak");
                new SqlCommand("BACKUP DATABASE [" + _f.Db1 + "] TO DISK = '" + bak + "' WITH NOFORMAT, NOINIT, NAME = N'x-Full Database Backup', SKIP, NOREWIND, NOUNLOAD, STATS = 10", c).ExecuteNonQuery();
                var files = new DataTable();
                new SqlDataAdapter("RESTORE FILELISTONLY FROM DISK = '" + bak + "'", c).Fill(files);
                Assert.Equal(_f.Db1, files.Rows[0]["LogicalName"]);
                var clone = _f.Db1 + "_clone";
                new SqlCommand("RESTORE DATABASE [" + clone + "] FROM DISK = '" + bak + "' WITH MOVE '" + files.Rows[0]["LogicalName"] + "' TO 'x.mdf', MOVE '" + files.Rows[1]["LogicalName"] + "' TO 'x.ldf'", c).ExecuteNonQuery();
                File.Delete(bak);
                Assert.Equal("Liguria", new SqlCommand("SELECT Regione FROM [" + clone + "].dbo.RegioniBk", c).ExecuteScalar());

                // Detach keeps the data in a file; attach brings it back.
                new SqlCommand("EXEC master.dbo.sp_detach_db '" + clone + "', 'true' ", c).ExecuteNonQuery();
                Assert.Null(new SqlCommand("SELECT name FROM sys.databases WHERE name = '" + clone + "'", c).ExecuteScalar());
                var mdf = (string)new SqlCommand("SELECT physical_name FROM sys.master_files WHERE name = '" + _f.Db1 + "'", c).ExecuteScalar();
                var cloneFile = Path.Combine(Path.GetDirectoryName(mdf), clone + ".mdf");
                new SqlCommand("EXEC master.dbo.sp_attach_db  '" + clone + "', '" + cloneFile + "' ", c).ExecuteNonQuery();
                Assert.Equal("Liguria", new SqlCommand("SELECT Regione FROM [" + clone + "].dbo.RegioniBk", c).ExecuteScalar());
                new SqlCommand("DROP DATABASE [" + clone + "]", c).ExecuteNonQuery();
                File.Delete(cloneFile);
            }
        }
    }
}
