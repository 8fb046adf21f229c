/*
 * End-to-end tests of the bookings and orders forms on the Archivio database. Each test calls
 * Prepara, adds its own rows and then drives the forms inside Finestre.Esegui on an STA thread.
 * There, modal forms are handled by the actions registered with Quando by type name, message texts
 * and print previews are recorded, and other dialogs are answered or closed. After the forms
 * close, the saved rows are read back with Archivio.Leggi and compared. AggiungiPerIsbn is the
 * shared step that adds Archivio.Isbn inside the booking entry form.
 */
using System;
using System.Data;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using CALRIRIA.GRIGLIA.uc;
using CALRIRIA.ORDINI.FORM;
using ToolBar = CALRIRIA.TOOLBAR.ToolBar;
using DevExpress.XtraEditors;
using Xunit;
using static CALRIRIAORDINIFORM.Tests.Finestre;

namespace CALRIRIAORDINIFORM.Tests
{
    public class PrenotazioniOrdiniTests
    {
        /// <summary>
        /// The job of the bookings and orders menu items, as a user does it: in the bookings list
        /// (FRM_LISTA_PRENOTAZIONI) a new booking is entered (teacher from the search, a book adopted by
        /// a class of the school picked in the tree of "x Adozioni", a book by its ISBN) and saved; the
        /// list shows it and its lines; "Ordina" turns it into an order. The orders list
        /// (FRM_LISTA_ORDINI), on the distributors of the agency's province, shows the distributor of
        /// the books' publisher with the booked lines (not a book it handles only in another province);
        /// its final print (FRM_SEL_TIPO_STAMPA, then the order sheet of 008) shows the distributor and
        /// the books, and marks the order printed.
        /// </summary>
        [Fact]
        public void UnaPrenotazioneDiventaOrdineElencatoEStampato()
        {
            // Fresh database: the booking counter is at 41 and the order counter at 7.
            Archivio.Prepara();
            // The two books adopted by class 2B of the second school, in the order the adoptions
            // grid is expected to list them.
            string[] adottati = { "9788800000003", "9788800000004" };
            // Two TO schools make the adoptions tree show two nodes; only the second school's
            // class 2B adopts the two books above.
            Archivio.Esegui(Archivio.Dati,
                "INSERT INTO Province (IDProvincia, Provincia, NomeProvincia) VALUES (1, 'TO', 'Torino')",
                "INSERT INTO Comuni (IDComune, IDProvincia, Comune) VALUES (101, 1, 'Torino')",
                "INSERT INTO TipiScuola (CodTipoSc, DescTipoScuola) VALUES ('EE', 'Primaria')",
                "INSERT INTO Scuole (CodScuola, NomeScuola, CodSede, IdComune, IdProvincia, TipoIstituto) VALUES ('TOEE000001', 'PRIMARIA UNO', 'TOIC000001', 101, 1, 'EE'), ('TOEE000002', 'PRIMARIA DUE', 'TOIC000002', 101, 1, 'EE')",
                "INSERT INTO MappaScuola (CodScuola, TipoScuola, Classe, Sezione, Alunni) VALUES ('TOEE000001', 'EE', '1', 'A', 20), ('TOEE000002', 'EE', '2', 'B', 20)",
                "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODED, EURO, CodISBN) VALUES (3, 'Neri', 'Lettura Due', 100, 12, '" + adottati[0] + "'), (4, 'Gialli', 'Scienze Due', 100, 8, '" + adottati[1] + "')",
                "INSERT INTO Adozioni (CodTipoScuola, CodScuola, Classe, Sezione, Combinazione, CodISBN, CodEditore, Disciplina, AnnoAdo) VALUES ('EE', 'TOEE000002', '2', 'B', '', '" + adottati[0] + "', 100, 'Italiano', 2025), ('EE', 'TOEE000002', '2', 'B', '', '" + adottati[1] + "', 100, 'Scienze', 2025)");
            // Reloads the grouped adoptions after the inserts, so the entry form's adoption search
            // includes them.
            CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniRaggruppate();
            var finestre = new Finestre()
                .Quando(nameof(FRM_ADD_PRENOTAZIONE), f =>
                {
                    // The teacher search opens FORM_CERCA_SOGGETTO, which the action registered
                    // below answers.
                    var box = Campo<Control>(f, "uAnagraficaBase");
                    Clic(Tutti(box).OfType<Button>().Single(b => b.Name == "cmdCerca"));
                    // The book by its ISBN first: the adopted book then takes the next line number.
                    AggiungiPerIsbn(f);
                    // Opens the search by adoptions, whose school tree and class list are filled
                    // next.
                    Clic(Campo<Button>(f, "cmdCercaxAdozioni"));
                    var scuole = Campo<DevExpress.XtraTreeList.TreeList>(Campo<Control>(f, "uTreeView"), "TreeList");
                    Assert.Equal(2, scuole.AllNodesCount);
                    scuole.FocusedNode = scuole.FindNodeByKeyID("TOEE000002");
                    // "2B" is class and section joined, matching the MappaScuola row of the second
                    // school.
                    Campo<SearchLookUpEdit>(f, "SLE_CLASSI").EditValue = "2B";
                    var adozioni = Campo<ucGriglia>(f, "uGrigliAdozioni");
                    Assert.Equal(adottati, Enumerable.Range(0, adozioni.GetRowCount).Select(i => adozioni.GetCellValue(i, "ISBN").ToString()));
                    // Row 1 is the second adopted book, the one expected on the order.
                    adozioni.CurrentGridView.FocusedRowHandle = 1;
                    Clic(Campo<Button>(f, "cmdAvanti_Conferma_X_Adozioni"));
                    // Two lines: the book found by ISBN and the adopted book.
                    Assert.Equal(2, Campo<ucGriglia>(f, "uGrigliaPrenotazioni").GetRowCount);
                    // Saving returns control to the list; Finestre closes the form if it is still
                    // open.
                    Clic(Campo<ToolBar>(f, "uToolBar").cmdSave);
                })
                .Quando("FORM_CERCA_SOGGETTO", f =>
                {
                    var griglia = Tutti(f).OfType<ucGriglia>().Single();
                    // Single fails the test if the teacher's code is missing or appears twice.
                    griglia.CurrentGridView.FocusedRowHandle = Enumerable.Range(0, griglia.GetRowCount).Single(i => griglia.GetCellValue(i, "Codice").ToString() == Archivio.Docente);
                    Clic(Tutti(f).OfType<Button>().Single(b => b.Text == "OK"));
                })
                .Quando("FRM_SEL_TIPO_STAMPA", f =>
                {
                    // Prints only the selected distributor, as a final print, which later gives
                    // state 50 and isStampato.
                    Campo<CheckEdit>(f, "CK_SOLO_DISTRI_SELEZIONATO").Checked = true;
                    Campo<CheckEdit>(f, "CK_STAMPA_DEFINITIVA_SI").Checked = true;
                    Clic(Campo<Button>(f, "cmd_Stampa"));
                });

            finestre.Esegui(_ =>
            {
                var prenotazioni = new FRM_LISTA_PRENOTAZIONI { WindowState = FormWindowState.Maximized };
                prenotazioni.Show();
                Attendi();
                var griglia = Campo<ucGriglia>(prenotazioni, "uGriglia");
                // No bookings exist yet.
                Assert.Equal(0, griglia.GetRowCount);

                // Add opens FRM_ADD_PRENOTAZIONE modally; when its action returns, the list holds
                // the new booking.
                Clic(Campo<ToolBar>(prenotazioni, "uToolbar").cmdAdd);
                Assert.Equal(1, griglia.GetRowCount);
                // 42 is counter 41 plus one.
                Assert.Equal("42", griglia.GetCellValue(0, "CodPrenotazione").ToString());
                // Cliente shows the teacher's Denominazione from TBL_DOCENTI_NOTE.
                Assert.Equal("ROSSI MARIO", griglia.GetCellValue(0, "Cliente").ToString());
                Assert.Equal(2, Campo<ucGriglia>(prenotazioni, "uGrigliaRighe").GetRowCount);

                var ordina = Campo<Button>(prenotazioni, "cmdOrdina");
                Assert.True(ordina.Visible);
                // Ordina shows a message naming the teacher, which Finestre records and answers;
                // the booking then reads as state 100, "Ordinata".
                Clic(ordina);
                Assert.Contains(finestre.Messaggi, m => m.Contains("ROSSI MARIO"));
                Assert.Equal("Ordinata", griglia.GetCellValue(0, "stato").ToString());
                prenotazioni.Close();
                // A booked book whose publisher the distributor handles only in another province:
                // it stays out of this province's order sheet.
                Archivio.Esegui(Archivio.Dati,
                    "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODED, EURO, CodISBN) VALUES (2, 'Verdi', 'Storia Due', 200, 9, '9788800000002')",
                    "INSERT INTO TBL_RaggDistrProm (DISPRO, CODED, CODICE, TIPSCU, ZONA) VALUES ('D', 200, 501, 'EE', 'MI')",
                    "INSERT INTO TBL_PRENOTAZIONE_RIGHE (CodPrenotazione, IdRiga, CodISBN, Qta, Prezzo, FkStato, DataPrenotazione) VALUES ('42', 3, '9788800000002', 1, 9, 0, getdate())");

                // Opened only after the bookings list is closed and the out-of-province line has
                // been added.
                var ordini = new FRM_LISTA_ORDINI { WindowState = FormWindowState.Maximized };
                ordini.Show();
                Attendi();
                // Switches the list to the distributors view; the wait lets it reload.
                Campo<CheckEdit>(ordini, "CK_DISTRIBUTORI").Checked = true;
                Attendi();
                var distributori = Campo<ucGriglia>(ordini, "uGriglia");
                // Only 501: 502 serves MI, and publisher 200's book is handled by 501 only in MI.
                Assert.Equal(1, distributori.GetRowCount);
                Assert.Equal(Archivio.Distributore, distributori.GetCellValue(0, "RagSoc").ToString());
                var righe = Campo<ucGriglia>(ordini, "uGrigliaRighe");
                // The two booked lines under order 8, which is counter 7 plus one.
                Assert.Equal(2, righe.GetRowCount);
                Assert.Equal("8", righe.GetCellValue(0, "CodOrdine").ToString());

                // Print opens FRM_SEL_TIPO_STAMPA, whose action prints; the preview text is
                // recorded.
                Clic(Campo<ToolBar>(ordini, "uToolbar").cmdStampa);
                ordini.Close();
            });

            // Joins order lines to booking lines on booking code and ISBN, so the out-of-province
            // line, which has no order line, drops out.
            DataTable ordine = Archivio.Leggi("SELECT R.CodOrdine, R.CodPrenotazione, R.CodISBN, R.QtaOrd, R.FkStato, R.isStampato, P.FkStato AS StatoPrenotazione, P.DataOrdine" +
                                              " FROM TBL_ORDINI_RIGHE R INNER JOIN TBL_PRENOTAZIONE_RIGHE P ON P.CodPrenotazione = R.CodPrenotazione AND P.CodISBN = R.CodISBN ORDER BY R.CodISBN");
            Assert.Equal(new[] { Archivio.Isbn, adottati[1] }, ordine.Rows.Cast<DataRow>().Select(r => r["CodISBN"].ToString()));
            foreach (DataRow r in ordine.Rows)
            {
                // Each line: order 8, booking 42, quantity 1, order state 50, printed, and booking
                // state 100.
                Assert.Equal(new object[] { "8", "42", 1, 50, true, 100 }, new[] { r["CodOrdine"], r["CodPrenotazione"], r["QtaOrd"], r["FkStato"], r["isStampato"], r["StatoPrenotazione"] });
                Assert.NotEqual(DBNull.Value, r["DataOrdine"]);
            }
            // Exactly one preview, the order sheet.
            string stampa = Assert.Single(finestre.Anteprime);
            Assert.Contains(Archivio.Distributore, stampa);
            Assert.Contains("ORDINE", stampa);
            Assert.Contains("Aritmetica Uno", stampa);
            Assert.Contains("Scienze Due", stampa);
            Assert.Contains("Editore Prova", stampa);
        }

        /// <summary>
        /// A booking opened with "Modifica" takes a book by its ISBN and, saved, keeps the line it had.
        /// </summary>
        [Fact]
        public void UnaPrenotazioneModificataTieneLeSueRighe()
        {
            Archivio.Prepara();
            // Booking 42 with one line, IdRiga 1, for a book that is not in Libri.
            Archivio.Esegui(Archivio.Dati,
                "INSERT INTO TBL_PRENOTAZIONI_TESTA (CodPrenotazione, CodFisDocente, FkStato, Note, IDUtenteIns, Datains, DataMod, IDUtenteMod) VALUES ('42', '" + Archivio.Docente + "', 0, '', 1, getdate(), getdate(), 1)",
                "INSERT INTO TBL_PRENOTAZIONE_RIGHE (CodPrenotazione, IdRiga, CodISBN, Qta, Prezzo, FkStato, DataPrenotazione) VALUES ('42', 1, '9788800000002', 1, 9, 0, getdate())");
            // The edit form only adds the ISBN book and saves; nothing else is touched.
            var finestre = new Finestre().Quando(nameof(FRM_ADD_PRENOTAZIONE), f =>
            {
                AggiungiPerIsbn(f);
                Clic(Campo<ToolBar>(f, "uToolBar").cmdSave);
            });
            finestre.Esegui(_ =>
            {
                var prenotazioni = new FRM_LISTA_PRENOTAZIONI { WindowState = FormWindowState.Maximized };
                prenotazioni.Show();
                Attendi();
                // Edit opens FRM_ADD_PRENOTAZIONE on the only booking; its action runs, then the
                // list is closed.
                Clic(Campo<ToolBar>(prenotazioni, "uToolbar").cmdEdit);
                prenotazioni.Close();
            });
            // Ordered by IdRiga: the existing line stays first and the added book comes after it.
            Assert.Equal(new[] { "9788800000002", Archivio.Isbn }, Archivio.Leggi("SELECT CodISBN FROM TBL_PRENOTAZIONE_RIGHE ORDER BY IdRiga").Rows.Cast<DataRow>().Select(r => r[0].ToString()));
        }

        /// <summary>In FRM_ADD_PRENOTAZIONE, the book Archivio.Isbn added by its ISBN.</summary>
        static void AggiungiPerIsbn(Form f)
        {
            // Opens the ISBN search panel where txtISbn is typed in.
            Clic(Campo<Button>(f, "cmdRicercaXISBN"));
            var isbn = Campo<TextEdit>(f, "txtISbn");
            isbn.Text = Archivio.Isbn;
            // OnKeyDown is protected on Control, so reflection calls it to raise KeyDown with
            // Return as a keypress in the field would.
            typeof(Control).GetMethod("OnKeyDown", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(isbn, new object[] { new KeyEventArgs(Keys.Return) });
            // Confirms the book found, adding it as a booking line.
            Clic(Campo<Button>(f, "cmdAvanti_Conferma_X_Libri"));
        }

        /// <summary>
        /// A booking already turned into an order (state 100) is deleted from the bookings list only
        /// after a second confirmation that names the order, and its order goes with it.
        /// </summary>
        [Fact]
        public void CancellareUnaPrenotazioneOrdinataCancellaAncheLOrdine()
        {
            Archivio.Prepara();
            // Booking 42 already ordered (state 100), with its line on order 8.
            Archivio.Esegui(Archivio.Dati,
                "INSERT INTO TBL_PRENOTAZIONI_TESTA (CodPrenotazione, CodFisDocente, FkStato, Note, IDUtenteIns, Datains, DataMod, IDUtenteMod) VALUES ('42', '" + Archivio.Docente + "', 100, '', 1, getdate(), getdate(), 1)",
                "INSERT INTO TBL_PRENOTAZIONE_RIGHE (CodPrenotazione, IdRiga, CodISBN, Qta, Prezzo, FkStato, DataPrenotazione, DataOrdine) VALUES ('42', 1, '" + Archivio.Isbn + "', 1, 10.5, 100, getdate(), getdate())",
                "INSERT INTO TBL_ORDINI_TESTA (CodOrdine, FkStato, IDUtenteIns, Datains, DataMod, IDUtenteMod) VALUES ('8', 0, 1, getdate(), getdate(), 1)",
                "INSERT INTO TBL_ORDINI_RIGHE (CodOrdine, CodPrenotazione, IdRiga, CodISBN, QtaOrd, QtaRic, Prezzo, FkStato, DataOrdine) VALUES ('8', '42', 1, '" + Archivio.Isbn + "', 1, 0, 10.5, 0, getdate())");
            // No actions: the only dialogs here are messages, each answered with OK or Yes.
            var finestre = new Finestre();
            finestre.Esegui(_ =>
            {
                var prenotazioni = new FRM_LISTA_PRENOTAZIONI { WindowState = FormWindowState.Maximized };
                prenotazioni.Show();
                Attendi();
                Assert.Equal(1, Campo<ucGriglia>(prenotazioni, "uGriglia").GetRowCount);
                // Delete asks twice; both answers are yes, so the booking is removed from the
                // list.
                Clic(Campo<ToolBar>(prenotazioni, "uToolbar").cmdDelete);
                Assert.Equal(0, Campo<ucGriglia>(prenotazioni, "uGriglia").GetRowCount);
                prenotazioni.Close();
            });
            // Two messages: the delete confirmation, then the second one naming the associated
            // order.
            Assert.Equal(2, finestre.Messaggi.Count);
            Assert.Contains("ordine Associato", finestre.Messaggi[1]);
            // All four tables are empty: deleting the booking also removed its order head and
            // lines.
            foreach (string tabella in new[] { "TBL_PRENOTAZIONI_TESTA", "TBL_PRENOTAZIONE_RIGHE", "TBL_ORDINI_TESTA", "TBL_ORDINI_RIGHE" })
                Assert.Empty(Archivio.Leggi("SELECT * FROM " + tabella).Rows);
        }
    }
}
