/*
 * Builds the local order database for the form tests. Prepara drops and recreates it, sets the
 * login globals and runs the two schema scripts that sit next to the test assembly through
 * EseguiComando.EseguiScript. It then inserts the fixed rows that bookings and orders need. Esegui
 * and Leggi give tests raw access for extra rows and final checks, both through the Dati
 * connection string.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using CALRIRIA.STRUTTURE;
using Xunit;

namespace CALRIRIAORDINIFORM.Tests
{
    /// <summary>
    /// A fresh local database on the SQL Server stand-in (scripts/sqlserver-start.sh; its port from
    /// SQLSERVER_STUB_PORT, default 1433), made as the program makes it: the schema scripts run
    /// through 005's EseguiComando. Then the globals the main program's login sets (data connection,
    /// user, year, the agency's province) and the rows the bookings and orders need: counters,
    /// states, a teacher, a book adopted in a school, its publisher and that publisher's distributor.
    /// </summary>
    static class Archivio
    {
        /// <summary>
        /// Values the tests compare against the forms and the saved rows.
        /// </summary>
        public const string Isbn = "9788800000001";
        public const string Docente = "RSSMRA80A01L219X";
        public const string Distributore = "Distribuzione Libri Srl";
        /// <summary>
        /// The port comes from SQLSERVER_STUB_PORT, or 1433 when it is unset; callers append the
        /// catalog name.
        /// </summary>
        static readonly string Server = "Data Source=127.0.0.1," + (Environment.GetEnvironmentVariable("SQLSERVER_STUB_PORT") ?? "1433") + ";User ID=sa;Password=sa;Initial Catalog=";
        static readonly string Nome = "dbObtaFen_Ordini_Test";

        public static string Dati => Server + Nome;

        public static void Prepara()
        {
            // Run against master, because SQL Server cannot drop a database that the current
            // connection is using.
            Esegui(Server + "master", "IF DB_ID(N'" + Nome + "') IS NOT NULL DROP DATABASE [" + Nome + "]", "CREATE DATABASE [" + Nome + "]");
            // EseguiScript gets no connection string here, so the program's data connection is
            // pointed at the new database first.
            CALRIRIA.DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaDati = Dati;
            XmlConfig.ConnectionString.AnnoSocialeGlobale = 2025;
            Utente.UtenteConnesso.IdLogin = 1;
            Utente.UtenteConnesso.Denominazione = "Agenzia Prova";
            Utente.UtenteConnesso.Ruolo = "Amministratore";
            InfoAzienda.Azienda.Provincia = "TO";
            // The scripts are read from the folder of the test assembly.
            string qui = Path.GetDirectoryName(typeof(Archivio).Assembly.Location), err = "";
            foreach (string script in new[] { "SQL_SCRIPT1.txt", "SQL_SCRIPT2.txt" })
                Assert.True(new CALRIRIA.DATABASE.Query.Application.EseguiComando().EseguiScript(File.ReadAllText(Path.Combine(qui, script)), ref err), err);
            Esegui(Dati,
                "INSERT INTO CNF_PROGRESSIVI (CodiceProgressivo, UltimoProgressivo, CarattereSeparatore, Prefisso, PostFisso, LunghezzaCodice) VALUES ('PRENOTAZIONI', 41, '', '', '', 0), ('ORDINI', 7, '', '', '', 0)",
                "INSERT INTO DIZ_STATI (id, Gruppo, Descrizione) VALUES (0, 'PRENOTAZIONI', 'Prenotata'), (100, 'PRENOTAZIONI', 'Ordinata'), (0, 'ORDINI', 'Ordinato'), (50, 'ORDINI', 'Stampa definitiva')",
                "INSERT INTO TBL_DOCENTI_NOTE (Codice, Nome, Cognome, Denominazione, Mail, Tel) VALUES ('" + Docente + "', 'MARIO', 'ROSSI', 'ROSSI MARIO', 'M.ROSSI@SCUOLA.IT', '011123456')",
                "INSERT INTO Editori (CODED, SIGLA, EDITORE) VALUES (100, 'EP', 'Editore Prova')",
                "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODED, EURO, CodISBN) VALUES (1, 'Bianchi', 'Aritmetica Uno', 100, 10.5, '" + Isbn + "')",
                "INSERT INTO Adozioni (CodTipoScuola, CodScuola, Classe, Sezione, Combinazione, CodISBN, CodEditore, Disciplina, AnnoAdo) VALUES ('EE', 'TOEE000001', '1', 'A', '', '" + Isbn + "', 100, 'Matematica', 2025)",
                "INSERT INTO AgenzieAlnerel (IdAgenziaAlnerel, DisPro, Codice, RagSoc, Indirizzo, Cap, Telefono, Email) VALUES (7, 'D', '501', '" + Distributore + "', 'Via Po 1', '10100', '011654321', 'ordini@distribuzione.it')",
                "INSERT INTO TBL_RaggDistrProm (DISPRO, CODED, CODICE, TIPSCU, ZONA) VALUES ('D', 100, 501, 'EE', 'TO'), ('D', 100, 502, 'EE', 'MI')");
        }

        public static void Esegui(string connessione, params string[] comandi)
        {
            using (var cn = new SqlConnection(connessione))
            {
                cn.Open();
                // Commands run in order on one open connection; an exception stops the rest.
                foreach (string c in comandi)
                    using (var cmd = new SqlCommand(c, cn)) cmd.ExecuteNonQuery();
            }
        }

        public static DataTable Leggi(string sql)
        {
            // Fill opens and closes the connection itself, so each call uses a short-lived
            // connection to Dati.
            using (var da = new SqlDataAdapter(sql, Dati))
            {
                var dt = new DataTable();
                da.Fill(dt);
                return dt;
            }
        }
    }
}
