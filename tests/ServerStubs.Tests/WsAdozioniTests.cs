using System;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Net;
using Xunit;

namespace ServerStubs.Tests
{
    public sealed class WsAdozioniTests : IClassFixture<StubServer>
    {
        const string Agenzia = "990001", AltraAgenzia = "990002", Pc = "PCTEST";
        readonly StubServer _srv;

        public WsAdozioniTests(StubServer srv) { _srv = srv; }

        /// <summary>
        /// The adoption sync as FrmProcessoAdozioni and MdiForm.ControllaAdozioni drive it: situation,
        /// export, zip, download from ExpAdozioni, CSV layout for BULK INSERT, delete, flags cleared.
        /// </summary>
        [Fact]
        public void SincronizzazioneAdozioni_DalDatabaseRemotoAlloZipScaricato()
        {
            Remoto(
                // The flag table is not in stubs/SqlServer/schema yet: made here as the stand-in reads it.
                "IF OBJECT_ID('CNF_Adozioni') IS NULL CREATE TABLE CNF_Adozioni (IdAgenzia int NOT NULL PRIMARY KEY, " +
                string.Join(", ", new[] { "AggiornaProvince", "AggiornaComuni", "AggiornaTipoSprSpe", "AggiornaSediScolastiche", "AggiornaScuole",
                    "AggiornaMappaScuola", "AggiornaEditori", "AggiornaMaterie", "AggiornaDisciplineAie", "AggiornaLibri", "AggiornaAdozioni",
                    "AggiornaProtocollo", "AggiornaAgenziaAlnerel", "AggiornaAgenzieProvince", "AggiornaSocioAlnerel", "AggiornaSocioAgenzie" }
                    .Select(c => c + " bit NOT NULL DEFAULT 0")) + ")");
            Pulisci();
            try
            {
                Remoto("INSERT INTO CNF_Adozioni (IdAgenzia, AggiornaProvince) VALUES (" + Agenzia + ", 1)");
                Remoto("INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia, CapoluogoProvincia) VALUES (" + Agenzia + ", 1, 'ZZ', N'Prova; città', 1)");
                Remoto("INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (" + Agenzia + ", " + Agenzia + ", 1, 0, 1, NULL)");
                Remoto("INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (" + AltraAgenzia + ", " + Agenzia + ", 1, 1, 1, 7)");

                var ws = new AdozioniClient(_srv.AdozioniUrl);
                string msg = "";
                Assert.True(ws.TEST_Connection(DateTime.Now.Year, ref msg), msg);

                DataTable situazione = ws.GetSituazioneCNF_Adozioni(Agenzia, ref msg);
                Assert.Equal(1, situazione.Rows.Count);
                Assert.True((bool)situazione.Rows[0]["AggiornaProvince"]);
                Assert.False((bool)situazione.Rows[0]["AggiornaComuni"]);

                string err = "";
                string cartella = ws.CreaFileAdozioni(Agenzia, Pc, false, false, true, false, true, false, false, false, false, false, false, false, false, false, false, false, DateTime.Now.Year, ref err);
                Assert.False(cartella.StartsWith("@"), cartella + " " + err);
                string zip = ws.CreaFileZip(cartella, Agenzia);
                Assert.DoesNotContain("@Errore", zip);

                // The client builds the URL as PathDirAdozioniWeb & "/" & agency & "/" & pc & "/" & zip.
                string url = _srv.ExpAdozioniUrl + "/" + Agenzia + "/" + Pc + "/" + zip;
                byte[] scaricato = new WebClient().DownloadData(url);
                using (var z = new ZipArchive(new MemoryStream(scaricato)))
                {
                    Assert.Equal(new[] { "Import/" + Agenzia + "_AGENZIEPROVINCE_1.csv", "Import/" + Agenzia + "_PROVINCE_1.csv" },
                                 z.Entries.Select(e => e.FullName).OrderBy(n => n, StringComparer.Ordinal).ToArray());
                    // Only this agency's rows; NULL as an empty field; rows end with CRLF.
                    Assert.Equal(Agenzia + ";" + Agenzia + ";1;0;1;\r\n", Testo(z, "AGENZIEPROVINCE"));
                    // The field terminator inside a value must not split it.
                    Assert.Contains("\r\n" + Agenzia + ";1;ZZ;Prova  città;1\r\n", "\r\n" + Testo(z, "PROVINCE"));
                }

                ws.DeleteZipFile(zip, Agenzia, Pc);
                var ex = Assert.Throws<WebException>(() => new WebClient().DownloadData(url));
                Assert.Equal(HttpStatusCode.NotFound, ((HttpWebResponse)ex.Response).StatusCode);

                Assert.True(ws.SetAggiornaCNF_Adozioni(Agenzia, ref msg), msg);
                Assert.False((bool)ws.GetSituazioneCNF_Adozioni(Agenzia, ref msg).Rows[0]["AggiornaProvince"]);
            }
            finally
            {
                Pulisci();
            }
        }

        /// <summary>Nothing asked for: a name starting with "@", on which the client stops.</summary>
        [Fact]
        public void NessunaTabellaRichiesta_RispondeConMessaggio()
        {
            string err = "";
            var ws = new AdozioniClient(_srv.AdozioniUrl);
            string nome = ws.CreaFileAdozioni(Agenzia, Pc, false, false, false, false, false, false, false, false, false, false, false, false, false, false, false, false, DateTime.Now.Year, ref err);
            Assert.StartsWith("@", nome);
        }

        /// <summary>The licence service refuses: no grid table (Frm_Splash.ControlloGriglie skips the sync) and no success.</summary>
        [Fact]
        public void ServizioLicenze_RifiutaSempre()
        {
            var ws = new LicenzeClient(_srv.LicenzeUrl);
            string err = "";
            Assert.Null(ws.GetGrigliaByIdETipoSoftware("chiave", -1, "GALTADEX", ref err));
            Assert.StartsWith("Licenza non riconosciuta", err);
            err = "";
            Assert.False(ws.cancellachiave("chiave", "x", ref err));
            Assert.StartsWith("Licenza non riconosciuta", err);
        }

        static string Testo(ZipArchive z, string chiave)
        {
            using (var r = new StreamReader(z.GetEntry("Import/" + Agenzia + "_" + chiave + "_1.csv").Open()))
                return r.ReadToEnd();
        }

        static void Pulisci()
        {
            Remoto("DELETE FROM CNF_Adozioni WHERE IdAgenzia = " + Agenzia);
            Remoto("DELETE FROM Province WHERE IDProvincia = " + Agenzia);
            Remoto("DELETE FROM AgenzieProvince WHERE IdAgenzia IN (" + Agenzia + ", " + AltraAgenzia + ")");
        }

        static void Remoto(string sql)
        {
            using (var cn = new SqlConnection(StubServer.Sql + ";Initial Catalog=dbServiziEditoriali"))
            using (var cmd = new SqlCommand(sql, cn))
            {
                cn.Open();
                cmd.ExecuteNonQuery();
            }
        }
    }
}
