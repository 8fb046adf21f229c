/*
 * Builds the form for creating or editing a book reservation for a teacher, and keeps its lines in
 * two parallel DataTables. Books are added from one of two search pages: school adoptions chosen
 * through a tree and a class lookup, or a single ISBN looked up in a preloaded book list. Each
 * added book gets a row in the table that is saved and a row in the table shown in the grid, and
 * the two are tied together by IdRiga. Load picks insert or edit mode from the reservation code,
 * Shown loads or creates the line tables, and the toolbar Save writes the header and lines through
 * the table classes. Errors travel back through the shared _Errore string, which methods reset
 * before calls that fill it.
 */
#region  Librerie
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraSplashScreen;
using CALRIRIA.COSTANTI.Interfacce;
using CALRIRIA.DATABASE.Mapping.DATI.CNF;
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using CALRIRIA.UTILITY.MESSAGE;
using System;
using System.Data;
using System.Windows.Forms;
using System.Collections.Generic;
using System.Linq;
using TipoMaschera = CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera;
using ToolBar = CALRIRIA.COSTANTI.Interfacce.ToolBar;
using Messaggio = CALRIRIA.COSTANTI.Interfacce.Messaggio;
using XtraGrid = CALRIRIA.COSTANTI.Interfacce.XtraGrid;
using TipoOperazioni = CALRIRIA.COSTANTI.Interfacce.TipoOperazioni;
#endregion

namespace CALRIRIA.ORDINI.FORM
{
    public partial class FRM_ADD_PRENOTAZIONE : XtraForm
    {
        #region Dichiarazioni Private
        /// <summary>
        /// Shared error channel: the data-layer calls fill it by ref, and a non-empty value after a
        /// call means that call failed.
        /// </summary>
        private string _Errore = "";
        private string _CodiceFiscaleDocente = "";
        /// <summary>
        /// Empty means a new reservation, non-empty means editing that reservation; Load, Shown,
        /// the save and the remove button all branch on this.
        /// </summary>
        private string _CodicePrenotazione = "";
        /// <summary>
        /// Set in Load to "inserimento" or "modifica"; SalvaPrenotazione compares it upper-cased
        /// against "INSERIMENTO".
        /// </summary>
        private string DescrizioneTipoOperazione = "";
        private string Titolo = "";
        /// <summary>
        /// Adopted books of the school picked in the tree, filled by PreBindElencoLibri and then
        /// filtered by class in BindElencoLibri.
        /// </summary>
        private DataView iDwAdozioni = null;
        /// <summary>
        /// Rows in the reservation-lines schema that the save writes. Rows are matched to
        /// iDtRighePrenotazioniShow by IdRiga, not by position.
        /// </summary>
        private DataTable iDtRighePrenotazioniIns = null;
        /// <summary>
        /// Rows bound to uGrigliaPrenotazioni. They carry the same IdRiga as their partners in the
        /// saved table, plus a Titolo for display.
        /// </summary>
        private DataTable iDtRighePrenotazioniShow = null;
        TBL_ADOZIONI cAdozioni = new TBL_ADOZIONI();
        TBL_PRENOTAZIONI_TESTA cPrenotazioniTesta = new TBL_PRENOTAZIONI_TESTA();
        TBL_PRENOTAZIONI_RIGHE cPrenotazioniRighe = new TBL_PRENOTAZIONI_RIGHE();
        TBL_ORDINI_TESTA cOrdiniTesta = new TBL_ORDINI_TESTA();
        TBL_ORDINI_RIGHE cOrdiniRighe = new TBL_ORDINI_RIGHE();
        /// <summary>
        /// Replaced by a fresh instance each time a new reservation or order number is read.
        /// </summary>
        CNF_Progressivi cProgressivi = new CNF_Progressivi();
        #endregion
        /// <summary>
        /// Set to true only after a successful save, and to false on exit.
        /// </summary>
        public bool _Esito = false;
        /// <summary>
        /// Only stores the two codes; the mode and the data are worked out later in Load and Shown.
        /// </summary>
        public FRM_ADD_PRENOTAZIONE(string iCodicePrenotazione,string iCodiceFiscaleDocente)
        {
            InitializeComponent();
            _CodiceFiscaleDocente = iCodiceFiscaleDocente;
            _CodicePrenotazione = iCodicePrenotazione;
        }
        #region Load
        /// <summary>
        /// Runs before Shown, so the title computed here is ready when Shown writes it to the
        /// caption and the header label.
        /// </summary>
        private void FRM_ADD_PRENOTAZIONE_Load(object sender, EventArgs e)
        {
            if (!string.IsNullOrEmpty(_CodicePrenotazione))
            {
                DescrizioneTipoOperazione = "modifica";

                Titolo = " M O D I F I C A PRENOTAZIONE :"+ _CodicePrenotazione;
            }
            else
            {
                DescrizioneTipoOperazione = "inserimento";
                Titolo = " N U O V A PRENOTAZIONE";
            }

            // The form's own toolbar is set up in view-only mode, with -1 and an empty string as
            // its other arguments.
            uToolBar.SetPErmessiToolBar(-1, "", TipoMaschera.Gestione.SOLO_VISUALIZZAZIONE, ref _Errore);
        }
        #endregion

        #region   Show 
        /// <summary>
        /// In edit mode the saved lines are loaded for display, and into the lines to save, which the
        /// save puts in place of the saved ones. In insert mode both line tables are
        /// created empty from the schema, and the display table gets an extra Titolo column.
        /// </summary>
        private void FRM_ADD_PRENOTAZIONE_Shown(object sender, EventArgs e)
        {
            // Titolo was set by Load, which WinForms raises before Shown.
            this.Text = Titolo;
            lbl_Titolo.Text = Titolo;
            // Loads the teacher's registry box for the code passed to the constructor; an empty
            // code leaves no teacher selected.
            uAnagraficaBase.Inizializza(this, _CodiceFiscaleDocente, (Int32)TipoAnagrafica.Docenti, TipoOperazioni.Tipo.ANAGRAFICA);
            // When the box already has a fiscal code, SetInvisibleToolbar is called with false.
            if(uAnagraficaBase.GetCodiceFiscale.Trim().Length>0)
            {
                uAnagraficaBase.SetInvisibleToolbar(false);
            }
            if (!string.IsNullOrEmpty(_CodicePrenotazione))
            {
                
                // The wait form is shown only if it is not already visible, so it never opens
                // twice.
                if (!WaitManager.IsSplashFormVisible) WaitManager.ShowWaitForm();
                // In edit mode the header is loaded from the stored reservation code.
                cPrenotazioniTesta = new TBL_PRENOTAZIONI_TESTA(_CodicePrenotazione,ref _Errore);
                cPrenotazioniRighe.CodPrenotazione = _CodicePrenotazione;
                // Both queries filter on CodPrenotazione and sort by idRiga, so the same saved
                // line sits at the same position in both tables.
                iDtRighePrenotazioniShow = cPrenotazioniRighe._GetRecordViewPrenotazioni(cPrenotazioniRighe, " idRiga", ref _Errore);
                iDtRighePrenotazioniIns = cPrenotazioniRighe._GetRecord(cPrenotazioniRighe, " idRiga", ref _Errore);
                uGrigliaPrenotazioni.ConnettiGriglieConFiltri(iDtRighePrenotazioniShow,
                   TipoMaschera.Gestione.SOLO_VISUALIZZAZIONE, false);
                if (WaitManager.IsSplashFormVisible) WaitManager.CloseWaitForm();
            }    
            else
            {
                _Errore = "";
                // Each call gets its own empty table, so rows added to one table never appear in
                // the other.
                cPrenotazioniRighe._GetSchema(ref iDtRighePrenotazioniIns, ref _Errore);
                cPrenotazioniRighe._GetSchema(ref iDtRighePrenotazioniShow, ref _Errore);
                // Titolo is added only here; in edit mode the display table takes its columns from
                // the view query instead.
                iDtRighePrenotazioniShow.Columns.Add("Titolo");
            }
            // The form always opens on the lines page, whichever page was last selected in the
            // designer.
            NavigationMain.SelectedPage = Page_RigheLibri;
            WindowState = FormWindowState.Maximized;
        }
        #endregion
        #region  Griglia Adozioni
        /// <summary>
        /// Fills the class lookup for the school chosen in the tree and preloads that school's
        /// adopted books, so the lookup and the books stay in step.
        /// </summary>
        private void PopolaSLEMappaScuola()
        {

            // A null row means nothing is selected in the tree; the lookup is then emptied.
            DataRow r = uTreeView.GetSelectedRows as DataRow;

            if (r == null)
            {
                SLE_CLASSI.EditValue = false;
                SLE_CLASSI.Text = "";
            }
            else
            {
                string IstScuola = r["NomeSCuola"].ToString();
                string CodiceScuola = r["CodScuola"].ToString();

                // The grouped adoptions view is shared, so its filter is cleared before the
                // current school's code is applied.
                CALRIRIA.STRUTTURE.InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.RowFilter = "";
                CALRIRIA.STRUTTURE.InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.RowFilter = " CodScuola='" + CodiceScuola + "'";
                // ToTable copies the filtered rows into a new table, so the GUID column added next
                // does not change the shared view.
                DataTable dt = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.ToTable();
                dt.Columns.Add("GUID");
                List<DataRow> dr = dt.Select("1=1").ToList();
                // Each class key is Classe, Sezione and Combinazione joined with no separator; for
                // example "1", "A" and "X" give "1AX".
                if (dr.Count > 0)
                    dr.ForEach(riga => riga["GUID"] = riga["classe"] + "" + riga["Sezione"] + "" + riga["Combinazione"]);

                SLE_CLASSI.Properties.PopupView.Columns.Clear();
                SLE_CLASSI.Properties.AllowHtmlDraw = DevExpress.Utils.DefaultBoolean.True;
                // The edit value is that joined key, and SLE_CLASSI_EditValueChanged uses it to
                // find the chosen class row again.
                SLE_CLASSI.Properties.ValueMember = "GUID";
                SLE_CLASSI.Properties.DisplayMember = "Sezione";
                SLE_CLASSI.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = false;
                // With AutoPopulateColumns off, only the three columns added below appear in the
                // popup.
                SLE_CLASSI.Properties.DataSource = dt;
                // aggiungo le colonne una ad una, sulla base delle mie necessità (stripe)
                DevExpress.XtraGrid.Columns.GridColumn C1 = SLE_CLASSI.Properties.PopupView.Columns.AddField("Classe");
                C1.Caption = "Classe";
                C1.VisibleIndex = 0;
                C1.Width = 60;


                DevExpress.XtraGrid.Columns.GridColumn C2 = SLE_CLASSI.Properties.PopupView.Columns.AddField("Sezione");
                C2.Caption = "Sez.";
                C2.VisibleIndex = 1;
                C2.Width = 70;

                DevExpress.XtraGrid.Columns.GridColumn C3 = SLE_CLASSI.Properties.PopupView.Columns.AddField("Combinazione");
                C3.Caption = "Sper./Spec.";
                C3.VisibleIndex = 2;
                C3.Width = 155;
                SLE_CLASSI.EditValue = true;
                SLE_CLASSI.Text = "";
                label_Titolo_Adozione.Text = "ADOZIONI " + IstScuola;
                // The school's books are loaded now, so a later class choice only has to filter
                // them.
                PreBindElencoLibri(CodiceScuola);

            }
        }
        #endregion
        #region  Ricerca Adozioni

      

        /// <summary>
        /// Draws the chosen class as HTML, for example "&lt;b&gt;&lt;color=Blue&gt;1 -
        /// A&lt;/color&gt; (X)&lt;/b&gt;"; this renders because PopolaSLEMappaScuola turns on
        /// AllowHtmlDraw.
        /// </summary>
        private void SLE_CLASSI_CustomDisplayText(object sender, CustomDisplayTextEventArgs e)
        {
            SearchLookUpEdit sle = sender as SearchLookUpEdit;
            // Finds the popup row by key; when no row matches, the default text is left unchanged.
            DataRowView row = sle.Properties.GetRowByKeyValue(sle.EditValue) as DataRowView;
            if (row != null)
                e.DisplayText = string.Format("<b><color=Blue>{0} - {1}</color> ({2})</b>", row["Classe"].ToString(), row["Sezione"].ToString(),row["Combinazione"].ToString());
        }

        /// <summary>
        /// Filters the adoptions grid to the class chosen in the lookup and names the school and
        /// class in the title above it.
        /// </summary>
        private void SLE_CLASSI_EditValueChanged(object sender, EventArgs e)
        {
            // An empty lookup text clears the grid, and the method then goes on to the key lookup
            // below.
            if (string.IsNullOrEmpty(SLE_CLASSI.Text))
                uGrigliAdozioni.PulisciGriglia();
            DataRowView row = SLE_CLASSI.Properties.GetRowByKeyValue(SLE_CLASSI.EditValue) as DataRowView;
            if (row != null)
            {
                // The school code and name are read again from the tree's current row, not from
                // the lookup.
                DataRow r = uTreeView.GetSelectedRows as DataRow;

                string CodiceScuola = r["CodScuola"].ToString();
                string IstScuola = r["NomeSCuola"].ToString();
                string Classe = row["Classe"].ToString();
                string Sezione = row["Sezione"].ToString();
                string Combinazione = row["Combinazione"].ToString();
                if (!string.IsNullOrEmpty(CodiceScuola))
                {                   
                    label_Titolo_Adozione.AllowHtmlString = true;
                    label_Titolo_Adozione.Text = "ADOZIONI " + IstScuola + " <b>" + SLE_CLASSI.Text + "</b>";
                    BindElencoLibri(CodiceScuola, IstScuola, Classe, Sezione, Combinazione);
                }
                   }
        }
        #endregion
        #region BindElenco
        /// <summary>
        /// Must run before BindElencoLibri, because that method filters iDwAdozioni, which is only
        /// assigned here.
        /// </summary>
        private void PreBindElencoLibri(string iCodiceScuola)
        {

            _Errore = "";
            DataTable dtItem = cAdozioni._GetElencoLibriAdozioniByCodScuola(iCodiceScuola, false, "", ref _Errore);
            // This replaces any view from an earlier school, so no filter from that school carries
            // over.
            iDwAdozioni = dtItem.AsDataView();

        }
        /// <summary>
        /// Shows the books adopted by one class. Classe, Sezione and Combinazione are matched
        /// exactly after trimming, and the grid lets the user select rows.
        /// </summary>
        private void BindElencoLibri(string iCodiceScuola, string iIstituto, string iClasse, string iSezione,string Combinazione)
        {

            string opelogic = "";
            // When the class is blank the filter stays empty, so every book of the school is
            // shown.
            if (iClasse.Trim().Length > 0)
            {
                opelogic = opelogic + " CLASSE='" + iClasse.Trim() + "'";
                opelogic = opelogic + " AND SEZIONE='" + iSezione.Trim() + "'";
                // Only Combinazione has its single quotes doubled; for example L'arte becomes
                // COMBINAZIONE='L''arte'.
                opelogic = opelogic + " AND COMBINAZIONE='" + Combinazione.Trim().Replace("'","''") + "'";
            }



            iDwAdozioni.RowFilter = opelogic;
           

            // ToTable copies only the filtered rows, so the grid gets a snapshot and not the live
            // view.
            uGrigliAdozioni.ConnettiGriglieConFiltri(iDwAdozioni.ToTable(),
                TipoMaschera.Gestione.AddRemove, true);
        }
        #endregion
        #region Aggiungi A Prenotazione da Grid Adozioni
        //AggiungiAPrenotazione
        private bool AggiungiAPrenotazione()
        {
            

            // The checks run in order: no class chosen, then an empty grid, then no selection. The
            // first one that fails stops the method.
            if (string.IsNullOrEmpty(SLE_CLASSI.Text))
            {
                FLAYOUTMESSAGE.Mostra(this, "attenzione", "Nessuna Classe Selezionta ", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.ERRORE);
                SLE_CLASSI.Focus();
                return false;
            }
            if (uGrigliAdozioni.GetRowCount == 0)
            {
                FLAYOUTMESSAGE.Mostra(this, "attenzione", "Nessuna Adozione Presente", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.ERRORE);
                return false;
            }
            int[] righeSelezionate = uGrigliAdozioni.GetSelectedRows;
            if (righeSelezionate.Length == 0)
            {
                FLAYOUTMESSAGE.Mostra(this, "attenzione", "Nessuna Adozione Selezionata", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.ERRORE);
                return false;
            }
            // Nothing checks for duplicates, so picking a book already in the list adds a second
            // line for it.
            for (int i = 0; i < righeSelezionate.Length; i++)
            {
                DataRow dr = iDtRighePrenotazioniIns.NewRow();
                DataRow dr1 = iDtRighePrenotazioniShow.NewRow();
                // In insert mode this is still empty, and SalvaPrenotazione fills in the new code
                // on every row before writing.
                dr["CodPrenotazione"] = _CodicePrenotazione;
                // IdRiga follows the current number of rows in the Ins table.
                dr["IdRiga"] = iDtRighePrenotazioniIns.Rows.Count + 1;
                dr["CodISBN"] = uGrigliAdozioni.GetCellValue(righeSelezionate[i], "ISBN");
                // New lines start with quantity 1, state 0 and no order, receipt or delivery
                // dates.
                dr["Qta"] = 1;
                dr["Prezzo"] = uGrigliAdozioni.GetCellValue(righeSelezionate[i], "EURO");
                dr["FkStato"] = 0;
                dr["DataPrenotazione"] = DateTime.Now;
                dr["DataOrdine"] = DBNull.Value;
                dr["DataRicevuto"] = DBNull.Value;
                dr["DataConsegna"] = DBNull.Value;
                dr["Note"] = "";
                dr["IDUtenteIns"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                dr["Datains"] = DateTime.Now;
                dr["DataMod"] = DateTime.Now;
                dr["IDUtenteMod"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                iDtRighePrenotazioniIns.Rows.Add(dr);
              
                // The display row takes the same IdRiga as its partner, which the save uses to
                // copy the edited Qta back into the row it writes.
                dr1["CodPrenotazione"] = "";
                dr1["IdRiga"] = dr["IdRiga"];
                dr1["CodISBN"] = uGrigliAdozioni.GetCellValue(righeSelezionate[i], "ISBN");
                dr1["Titolo"] = uGrigliAdozioni.GetCellValue(righeSelezionate[i], "TITOLO");
                dr1["Qta"] = 1;
                dr1["Prezzo"] = uGrigliAdozioni.GetCellValue(righeSelezionate[i], "EURO");
                dr1["FkStato"] = 0;
                dr1["DataPrenotazione"] = DateTime.Now;
                dr1["DataOrdine"] = DBNull.Value;
                dr1["DataRicevuto"] = DBNull.Value;
                dr1["DataConsegna"] = DBNull.Value;
                dr1["Note"] = "";
                dr1["IDUtenteIns"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                dr1["Datains"] = DateTime.Now;
                dr1["DataMod"] = DateTime.Now;
                dr1["IDUtenteMod"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                iDtRighePrenotazioniShow.Rows.Add(dr1);
               
            }

            // The grid is rebound after each batch so the new lines appear at once.
            uGrigliaPrenotazioni.ConnettiGriglieConFiltri(iDtRighePrenotazioniShow,
                TipoMaschera.Gestione.SOLO_VISUALIZZAZIONE, false);
            return true;
        }

        /// <summary>
        /// Adds a single book from the preloaded list to both line tables. The book is found by the
        /// current text of txtISbn.
        /// </summary>
        private bool AggiungiAPrenotazione(string iCodiceIsbn)
        {

            // A failed lookup adds no rows, but the grid is still rebound and true is returned.
            List<DataRow> dr = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri.Select("CodISBN='" + txtISbn.Text.Trim() + "'").ToList();
            if (dr.Count > 0)
            {
                DataRow dr1 = iDtRighePrenotazioniIns.NewRow();
                DataRow dr2 = iDtRighePrenotazioniShow.NewRow();
                dr1["CodPrenotazione"] = _CodicePrenotazione;
                // Following the same rule as the adoption path, with two lines already present
                // this one gets IdRiga 3.
                dr1["IdRiga"] = iDtRighePrenotazioniIns.Rows.Count + 1;
                dr1["CodISBN"] = dr[0]["CodISBN"];
                dr1["Qta"] = 1;
                dr1["Prezzo"] =dr[0]["EURO"];
                dr1["FkStato"] = 0;
                dr1["DataPrenotazione"] = DateTime.Now;
                dr1["DataOrdine"] = DBNull.Value;
                dr1["DataRicevuto"] = DBNull.Value;
                dr1["DataConsegna"] = DBNull.Value;
                dr1["Note"] = "";
                dr1["IDUtenteIns"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                dr1["Datains"] = DateTime.Now;
                dr1["DataMod"] = DateTime.Now;
                dr1["IDUtenteMod"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                iDtRighePrenotazioniIns.Rows.Add(dr1);

                dr2["CodPrenotazione"] = "";
                dr2["IdRiga"] = dr1["IdRiga"];
                dr2["CodISBN"] = dr[0]["CodISBN"];
                // The display title comes from the book list's DEPAR column, the same column the
                // ISBN panel shows as Titolo.
                dr2["Titolo"] = dr[0]["DEPAR"];
                dr2["Qta"] = 1;
                dr2["Prezzo"] = dr[0]["EURO"];
                dr2["FkStato"] = 0;
                dr2["DataPrenotazione"] = DateTime.Now;
                dr2["DataOrdine"] = DBNull.Value;
                dr2["DataRicevuto"] = DBNull.Value;
                dr2["DataConsegna"] = DBNull.Value;
                dr2["Note"] = "";
                dr2["IDUtenteIns"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                dr2["Datains"] = DateTime.Now;
                dr2["DataMod"] = DateTime.Now;
                dr2["IDUtenteMod"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                iDtRighePrenotazioniShow.Rows.Add(dr2);
            }
            uGrigliaPrenotazioni.ConnettiGriglieConFiltri(iDtRighePrenotazioniShow,
               TipoMaschera.Gestione.SOLO_VISUALIZZAZIONE, false);
            return true;
        }

        #endregion


        #region  Toolbar
        /// <summary>
        /// Writes the reservation and returns false, leaving the reason in _Errore, when any step
        /// fails. Several failure returns leave the wait form open, and the toolbar handler closes
        /// it.
        /// </summary>
        private bool SalvaPrenotazione()
        {
            _Errore = "";
            // With no teacher chosen the user may start a search. _Errore is then cleared so the
            // caller shows no second message.
            if(string.IsNullOrEmpty(uAnagraficaBase.GetCodiceAnagrafica))
            {
                if (FLAYOUTMESSAGE.Mostra(this, "Attenzione", "Nessuna Anagrafica Selezionata. Avviare la Ricerca dell'anagrafica ?", Messaggio.Tipo.DOMANDA) == DialogResult.OK)
                {
                    uAnagraficaBase.LanciaRicerca();
                }
                _Errore = "";
                return false;
            }
            // The count is taken from the grid, which holds the display table, so an empty list
            // blocks the save.
            if (uGrigliaPrenotazioni.GetRowCount == 0)
            {
                _Errore = "Non Risulta Nessuna Riga Di Prenotazione Inserita";
                return false;
            }
            if (!WaitManager.IsSplashFormVisible) WaitManager.ShowWaitForm();
            if (string.IsNullOrEmpty(_CodicePrenotazione))
            {
                // New reservation: the header is inserted first, and the lines are then written
                // under its number.
                cPrenotazioniTesta.CodFisDocente = uAnagraficaBase.GetCodiceAnagrafica;
                cProgressivi = new CNF_Progressivi("PRENOTAZIONI", ref _Errore);
                if (!string.IsNullOrEmpty(_Errore))
                {
                    return false;
                }
                // The new code is the stored last value plus one, for example 41 becomes "42". The
                // stored counter is then raised, so the next reservation reads 42.
                cPrenotazioniTesta.CodPrenotazione = (Convert.ToInt32(cProgressivi.UltimoProgressivo) + 1).ToString();
                cProgressivi._AumentaProgressivo("PRENOTAZIONI", ref _Errore);
                if (!string.IsNullOrEmpty(_Errore))
                {
                    return false;
                }

                cPrenotazioniTesta.FkStato = 0;
                cPrenotazioniTesta.IDUtenteIns = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                cPrenotazioniTesta.IDUtenteMod = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                cPrenotazioniTesta.Datains = DateTime.Now;
                cPrenotazioniTesta.DataMod = DateTime.Now;
                cPrenotazioniTesta._insert(cPrenotazioniTesta, ref _Errore);
                if (!string.IsNullOrEmpty(_Errore))
                {
                    return false;
                }
                if (DescrizioneTipoOperazione.Trim().ToUpper() == "INSERIMENTO")
                {
                    (iDtRighePrenotazioniIns.Select("1=1").ToList()).ForEach(r => r["CodPrenotazione"] = cPrenotazioniTesta.CodPrenotazione);
                    // The grid edits only the display table, so each row's Qta is copied into the
                    // saved row with the same IdRiga before the bulk insert.
                    for (int i=0;i< iDtRighePrenotazioniShow.Rows.Count;i++)
                    {
                        int Riga = Convert.ToInt32(iDtRighePrenotazioniShow.Rows[i]["IdRiga"].ToString());
                        (iDtRighePrenotazioniIns.Select("IdRiga=" + Riga).ToList()).ForEach(r => r["Qta"] = iDtRighePrenotazioniShow.Rows[i]["Qta"]);
                    }
                            
                    _Errore = "";
                    cPrenotazioniRighe._InsertMassivo(ref iDtRighePrenotazioniIns, ref _Errore);
                }
                else
                {
                    (iDtRighePrenotazioniIns.Select("1=1").ToList()).ForEach(r => r["CodPrenotazione"] = cPrenotazioniTesta.CodPrenotazione);
                    _Errore = "";
                    cPrenotazioniRighe._InsertMassivo(ref iDtRighePrenotazioniIns, ref _Errore);
                }
                if (!string.IsNullOrEmpty(_Errore))
                {
                    return false;
                }
            }
            else
            {
                // Edit mode: the lines are written for the existing code through a master-detail
                // update, with the current user as modifier.
                cPrenotazioniRighe.GetCodPrenotazione = _CodicePrenotazione;
                cPrenotazioniRighe.GetIDUtenteMod = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                if (!cPrenotazioniRighe._SetUpdateMasterDetail(cPrenotazioniRighe, iDtRighePrenotazioniIns, ref _Errore, ""))
                {
                    if (WaitManager.IsSplashFormVisible) WaitManager.CloseWaitForm();
                    return false;
                }                
            }
            return true;
        }
        /// <summary>
        /// Turns the lines with no DataOrdine into a new order and returns false when there are
        /// none or a step fails.
        /// </summary>
        private bool SalvaOrdine(string iCodPrenotazione)
        {
            _Errore = "";
            if (!WaitManager.IsSplashFormVisible) WaitManager.ShowWaitForm();
            // Only rows that have not been ordinarily dated are picked; a null DataOrdine marks a
            // line not yet ordered.
            List<DataRow> dr = iDtRighePrenotazioniIns.Select("DataOrdine is null").ToList();
            if (dr.Count==0)
            {
                if (WaitManager.IsSplashFormVisible) WaitManager.CloseWaitForm();
                return false;
            }
            // With an empty reservation code no order is written, and the method still returns
            // true.
            if (!string.IsNullOrEmpty(iCodPrenotazione))
            {
                _Errore = "";
                cProgressivi = new CNF_Progressivi("ORDINI", ref _Errore);
                if (!string.IsNullOrEmpty(_Errore))
                {
                    if (WaitManager.IsSplashFormVisible) WaitManager.CloseWaitForm();
                    FLAYOUTMESSAGE.Mostra(this, "Ordine", "Progressivi Errore : " + _Errore, CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.ERRORE);

                    return false;
                }
                WaitManager.SetWaitFormDescription("Preparazione Ordine");
                // The order number is worked out the same way as the reservation number: the last
                // stored value plus one, and then the stored counter is raised.
                cOrdiniTesta.CodOrdine = (Convert.ToInt32(cProgressivi.UltimoProgressivo) + 1).ToString();
                cProgressivi._AumentaProgressivo("ORDINI", ref _Errore);


                cOrdiniTesta.FkStato = 0;
                cOrdiniTesta.IDUtenteIns = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                cOrdiniTesta.IDUtenteMod = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                cOrdiniTesta.Datains = DateTime.Now;
                cOrdiniTesta.DataMod = DateTime.Now;
                _Errore = "";
                cOrdiniTesta._insert(cOrdiniTesta, ref _Errore);
                if (!string.IsNullOrEmpty(_Errore))
                {
                    if (WaitManager.IsSplashFormVisible) WaitManager.CloseWaitForm();
                    FLAYOUTMESSAGE.Mostra(this, "Ordine", "Ordini Insert Errore : " + _Errore, CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.ERRORE);
                    return false;
                }

                DataTable dtRighe = null;
                cOrdiniRighe._GetSchema(ref dtRighe, ref _Errore);
       
                // Order lines are numbered 1 to n in the order the rows were picked, whatever
                // their IdRiga in the reservation.
                for (int i = 0; i < dr.Count; i++)
                {
                    WaitManager.SetWaitFormDescription("Scrittura Riga " + (i + 1).ToString());
                    DataRow dr1 = dtRighe.NewRow();
                    dr1["CodOrdine"] = cOrdiniTesta.CodOrdine;
                    dr1["CodPrenotazione"] = iCodPrenotazione;
                    dr1["IdRiga"] = i + 1;
                    dr1["CodISBN"] = dr[i]["CodISBN"];
                    dr1["QtaOrd"] = dr[i]["Qta"];
                    dr1["QtaRic"] = 0;
                    dr1["Prezzo"] = dr[i]["Prezzo"];
                    dr1["FkStato"] = 0;
                    dr1["DataOrdine"] = DBNull.Value;
                    dr1["DataRicevuto"] = DBNull.Value;
                    dr1["DataConsegna"] = DBNull.Value;
                    dr1["Note"] = "";
                    dr1["DisPro"] = "";
                    dr1["Coded"] = 0;
                    dr1["CodAgenziaAlnerel"] = "";                  
                    dr1["DisPro"] = "";
                    dr1["IDUtenteIns"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                    dr1["Datains"] = DateTime.Now;
                    dr1["DataMod"] = DateTime.Now;
                    dr1["IDUtenteMod"] = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin;
                    dtRighe.Rows.Add(dr1);
                }
                WaitManager.SetWaitFormDescription("Consolidazione Ordine");
                _Errore = "";
                // Every line is written in one bulk insert after the loop, and the wait form shows
                // progress while the rows are built.
                cOrdiniRighe._InsertMassivo(ref dtRighe, ref _Errore);
                if (!string.IsNullOrEmpty(_Errore))
                {
                    if (WaitManager.IsSplashFormVisible) WaitManager.CloseWaitForm();
                    FLAYOUTMESSAGE.Mostra(this, "Ordine", "Ordini Insert Massivo Errore : " + _Errore, CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.ERRORE);
                    return false;
                }
            }

            if (WaitManager.IsSplashFormVisible) WaitManager.CloseWaitForm();

            return true;
        }
        #endregion
        /// <summary>
        /// Save closes and disposes the form only when the save succeeds; Exit closes it with
        /// _Esito false.
        /// </summary>
        private void uToolBar_RequestCommand(object sender, ToolBar.Eventi sCommand, EventArgs e)
        {
            _Errore = "";

            switch (sCommand)
            {
                case ToolBar.Eventi.Salva:
                    if (SalvaPrenotazione())
                    {
                        _Esito = true;
                        Close();
                        Dispose();
                    }
                    else
                        {
                        // Closes any wait form the failed save left open, then shows the error
                        // only when there is one.
                        if (WaitManager.IsSplashFormVisible) WaitManager.CloseWaitForm();
                        if(!string.IsNullOrEmpty(_Errore))
                        FLAYOUTMESSAGE.Mostra(this, "Attenzione", _Errore, Messaggio.Tipo.ERRORE);
                        _Errore = "";
                    }
                    break;
                case ToolBar.Eventi.Esci:
                    _Esito = false;
                    Close();
                    Dispose();
                    break;
            }
        }

        /// <summary>
        /// Opens the adoptions page with an empty school tree in selection mode. Save and Refresh
        /// are turned off until the user goes back to the lines page.
        /// </summary>
        private void cmdCercaxAdozioni_Click(object sender, EventArgs e)
        {
            if (uTreeView.GetRowCount>0)
            {
                
                uTreeView.PulisciGriglia();
                
            }
             uTreeView.SetInterfaccia(TipoMaschera.Gestione.Selezione, "", false, false, false, this);
            NavigationMain.SelectedPage = Page_RicercaXAdozioni;
            uToolBar.cmdSave.Enabled = false;
            uToolBar.cmdRefresh.Enabled = false;
        }

        /// <summary>
        /// Opens the ISBN page, loading the whole book list first only when it is missing or empty,
        /// so later lookups read from memory.
        /// </summary>
        private void cmdRicercaXISBN_Click(object sender, EventArgs e)
        {
            NavigationMain.SelectedPage = Page_RicercaPerLibro;
            if (CALRIRIA.STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri == null || CALRIRIA.STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri.Rows.Count == 0)
            {
                if (!WaitManager.IsSplashFormVisible) WaitManager.ShowWaitForm();
                WaitManager.SetWaitFormDescription(" Caricamento Struttura Isbn");
                CALRIRIA.CARICAMENTODATI.Libri.CaricaTuttiIlibri();
                if (WaitManager.IsSplashFormVisible) WaitManager.CloseWaitForm();
            }
            
            // Clears the previous lookup, so Confirm adds nothing until Enter finds a new match.
            txtISbn.Text = "";
            panel_Isbn.Visible = false;
            uToolBar.cmdSave.Enabled = false;
            uToolBar.cmdRefresh.Enabled = false;
         
            txtISbn.Focus();
        }

        /// <summary>
        /// Returns to the lines page and turns Save and Refresh back on; both the cancel and
        /// confirm buttons of the search pages end here.
        /// </summary>
        private void CmdAnnulla_x_Adozioni_Click(object sender, EventArgs e)
        {
            NavigationMain.SelectedPage = Page_RigheLibri;
            uToolBar.cmdSave.Enabled = true;
            uToolBar.cmdRefresh.Enabled = true;
        }

        /// <summary>
        /// Returns to the lines page only after books were added. When a check fails the user stays
        /// on the search page with its message shown.
        /// </summary>
        private void cmdAvanti_RigheDettaglio_Click(object sender, EventArgs e)
        {
            if(AggiungiAPrenotazione())
            CmdAnnulla_x_Adozioni_Click(CmdAnnulla_x_Adozioni,new EventArgs());
        }

        /// <summary>
        /// Resets the ISBN page so that going back later does not show the old book.
        /// </summary>
        private void CmdAnnulla_x_Libro_Click(object sender, EventArgs e)
        {
            txtISbn.Text = "";
            panel_Isbn.Visible = false;
            CmdAnnulla_x_Adozioni_Click(CmdAnnulla_x_Adozioni, new EventArgs());
        }

        /// <summary>
        /// The visible panel is the sign that Enter found a matching book; without it the user just
        /// goes back with nothing added.
        /// </summary>
        private void cmdAvanti_Conferma_X_Libri_Click(object sender, EventArgs e)
        {
            if(panel_Isbn.Visible)
            {
                AggiungiAPrenotazione(label_isbn.Text);
            }
            CmdAnnulla_x_Adozioni_Click(CmdAnnulla_x_Adozioni, new EventArgs());
        }

        /// <summary>
        /// Only in insert mode, this clears every line from the displayed grid and from the lines to
        /// save. In edit mode it does nothing.
        /// </summary>
        private void cmdRemoveRowGrid_Click(object sender, EventArgs e)
        {
            if(string.IsNullOrEmpty(_CodicePrenotazione))
            {
                uGrigliaPrenotazioni.DtListObject.Rows.Clear();
                iDtRighePrenotazioniIns.Rows.Clear();
                uGrigliaPrenotazioni.Refresh();
            }
        }

        /// <summary>
        /// A single click and a double click on a school both reload the class lookup and the
        /// school's books.
        /// </summary>
        private void uTreeView_RequestCommand(object sender, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi sCommand, EventArgs e)
        {
            switch (sCommand)
            {
                case XtraGrid.Eventi.CellClick:
                case XtraGrid.Eventi.CellDoubleclick:
                    PopolaSLEMappaScuola();
                    break;
            }
        }

        /// <summary>
        /// Opens the teacher search or the new-registry form as a modal dialog owned by this form.
        /// </summary>
        private void uAnagraficaBase_RequestCommand(object sender, ToolBar.Eventi sCommand, EventArgs e)
        {
            switch(sCommand)
            {
                case ToolBar.Eventi.Ricerca_Avanzata:
                    UI.ANAGRAFICA.FORM.FORM_CERCA_SOGGETTO frmSearch = new UI.ANAGRAFICA.FORM.FORM_CERCA_SOGGETTO(this, (int)CALRIRIA.COSTANTI.Interfacce.TipoAnagrafica.Docenti, "");
                    frmSearch.ShowDialog(this);
                    
                    break;
                case ToolBar.Eventi.Aggiungi:
                    UI.ANAGRAFICA.FORM.FRM_ADD_ANAGRAFICA frmAdd = new UI.ANAGRAFICA.FORM.FRM_ADD_ANAGRAFICA("", CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Inserimento);
                    frmAdd.ShowDialog(this);
                    break;
            }
        }

        /// <summary>
        /// Pressing Enter looks up the typed ISBN, at most 13 characters, in the preloaded book
        /// list and shows its details.
        /// </summary>
        private void txtISbn_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
            {
                // Matching is exact on the trimmed text, and the list must already be loaded by
                // the ISBN button.
                List<DataRow> dr = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri.Select("CodISBN='" + txtISbn.Text.Trim() + "'").ToList();
                if (dr.Count > 0)
                {
                    // When nothing matches the labels and the panel are left as they were, and the
                    // earlier clear by the ISBN button keeps the panel hidden.
                    label_isbn.Text = txtISbn.Text;
                    LABEL_PREZZO_ISBN.Text = "Prezzo :" + dr[0]["EURO"].ToString();
                    LABEL_AUTORE_ISBN.Text = "Autore :" + dr[0]["AUTORE"].ToString();
                    LABEL_TITOLO_ISBN.Text = "Titolo : " + dr[0]["DEPAR"].ToString();
                    panel_Isbn.Visible = true;
                }
            }
        }
    }
}
