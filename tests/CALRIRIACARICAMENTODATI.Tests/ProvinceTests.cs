/*
 * Tests for the data-loading library. GetTargaProvincia is tested on a provinces table placed
 * straight into the global cache. The zone send of agency 825 is tested against a local and a
 * remote database, both recreated on a local SQL Server before the test. Esegui runs a list of
 * commands in order on one connection, and ZoneRemote reads the agency's remote zone codes sorted.
 * The send test points the global data connection, year and remote server address at the test
 * databases, and restores only the server address afterwards.
 */
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using CALRIRIA.CARICAMENTODATI;
using InfoDataTable = CALRIRIA.STRUTTURE.InfoDataTable;
using Xunit;

public class ProvinceTests
{
    [Fact]
    public void TargaProvincia_OnlyForOneExactMatch()
    {
        var dt = new DataTable();
        dt.Columns.Add("IDProvincia", typeof(int));
        dt.Columns.Add("Provincia", typeof(string));
        dt.Rows.Add(58, "RM");
        dt.Rows.Add(15, "MI");
        dt.Rows.Add(15, "MB");
        // Fills the global province cache, both table and default view, so the lookup reads no
        // database.
        InfoDataTable.DATI.Province._DtProvince = dt;
        InfoDataTable.DATI.Province._DwProvince = dt.DefaultView;

        Assert.Equal("RM", CALRIRIA.CARICAMENTODATI.Province.GetTargaProvincia(58));
        // Id 15 has two rows, so there is no single match and the result is empty; id 99 has no
        // row and also gives an empty string.
        Assert.Equal("", CALRIRIA.CARICAMENTODATI.Province.GetTargaProvincia(15));
        Assert.Equal("", CALRIRIA.CARICAMENTODATI.Province.GetTargaProvincia(99));
    }

    /// <summary>
    /// Callers append the database name after Initial Catalog.
    /// </summary>
    const string Server = "Data Source=127.0.0.1,1433;User ID=sa;Password=sa;Initial Catalog=";

    static void Esegui(string db, params string[] comandi)
    {
        using (var cn = new SqlConnection(Server + db))
        {
            cn.Open();
            // Commands run in order on the same open connection; an exception stops the remaining
            // ones.
            foreach (string c in comandi)
                using (var cmd = new SqlCommand(c, cn)) cmd.ExecuteNonQuery();
        }
    }

    static string[] ZoneRemote(string db)
    {
        using (var da = new SqlDataAdapter("SELECT CodMeccanografico FROM GALTADEX_Tbl_ZonaAgenti WHERE Idagenzia = 825", Server + db))
        {
            var dt = new DataTable();
            da.Fill(dt);
            // Sorted so the comparisons do not depend on the order the server returns rows.
            return dt.AsEnumerable().Select(r => r[0].ToString()).OrderBy(s => s).ToArray();
        }
    }

    /// <summary>
    /// The zone send of agency 825 (year 2024, remote GaltadexServer2024): when the remote refuses
    /// the zones (a zone without publisher, the remote column takes none) the send reports the
    /// error and the remote keeps its zones; when it takes them the send reports success.
    /// </summary>
    [Fact]
    public void ZonarioSubAgenti_Invio_ReportsTheFailedInsertAndSuccess()
    {
        const string locale = "zonario_invio", remoto = "GaltadexServer2024";
        foreach (string db in new[] { locale, remoto })
            Esegui("master", "IF DB_ID(N'" + db + "') IS NOT NULL DROP DATABASE [" + db + "]", "CREATE DATABASE [" + db + "]");
        Esegui(locale, "CREATE TABLE [ZonaAgenti] ([CodMeccanografico] varchar(20) NULL, [IdSubAgente] int NULL, [CodEditore] int NULL, [CodEd] int NULL)",
            "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000001', 3, 100), ('RMEE000002', 3, NULL)");
        // Remote CodEditore is NOT NULL, so the NULL-publisher zone fails to insert; RMEE000009 is
        // the zone the remote already holds for agency 825.
        Esegui(remoto, "CREATE TABLE [GALTADEX_Tbl_ZonaAgenti] ([CodMeccanografico] varchar(20) NULL, [IdSubAgente] int NULL, [CodEditore] varchar(20) NOT NULL, [Idagenzia] int NULL, [DataIns] datetime NULL DEFAULT GETDATE())",
            "INSERT INTO GALTADEX_Tbl_ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore, Idagenzia) VALUES ('RMEE000009', 3, '100', 825)");
        // The program's data connection, year and remote server now point at the two test
        // databases; the old server value is kept for the finally block.
        CALRIRIA.DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati = Server + locale;
        CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale = 2024;
        string serverOVH = CALRIRIA.DATABASE.Query.Application.Dbbind.ServerOVH;
        CALRIRIA.DATABASE.Query.Application.Dbbind.ServerOVH = "127.0.0.1,1433";
        try
        {
            string err = "";
            Assert.False(CALRIRIA.CARICAMENTODATI.CLASSI.REMOTO.ZonarioSubAgenti.InviaSincronizzaAgenti_ToRemoto(825, ref err));
            Assert.NotEqual("", err);
            // After the failed send the remote still has only its earlier zone, and neither local
            // zone was added.
            Assert.Equal(new[] { "RMEE000009" }, ZoneRemote(remoto));

            // Giving the zone a publisher removes the only cause of the failure.
            Esegui(locale, "UPDATE ZonaAgenti SET CodEditore = 200 WHERE CodEditore IS NULL");
            err = "";
            Assert.True(CALRIRIA.CARICAMENTODATI.CLASSI.REMOTO.ZonarioSubAgenti.InviaSincronizzaAgenti_ToRemoto(825, ref err), err);
            Assert.Equal("", err);
            // After the successful send the remote holds exactly the two local zones, and the
            // earlier RMEE000009 is gone.
            Assert.Equal(new[] { "RMEE000001", "RMEE000002" }, ZoneRemote(remoto));
        }
        finally
        {
            // Only the server address is restored; the data connection and year stay as set.
            CALRIRIA.DATABASE.Query.Application.Dbbind.ServerOVH = serverOVH;
        }
    }
}
