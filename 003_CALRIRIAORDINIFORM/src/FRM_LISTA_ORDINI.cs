/*
 * Lists order data by promoter or by distributor, with a detail grid of book lines for the chosen
 * entry, and turns a selection into an order or a printout. On Shown the order-date lookup is
 * filled first, then the master grid is loaded for the date and state row picked in that lookup.
 * Choosing a master row fills the detail grid, and the Ordina and Stampa actions work from the
 * first selected master row plus the detail grid's table. The data calls share the iErrore buffer,
 * and _InLoading holds back date-driven reloads until Shown has finished.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.DXErrorProvider;
using DevExpress.XtraEditors.Repository;
using CALRIRIA.COSTANTI.Interfacce.XtraGrid;
using TipoMaschera = CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera;
using CALRIRIA.COSTANTI.Interfacce.Messaggio;
using CALRIRIA.DATABASE.Mapping.DATI.CNF;
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using CALRIRIA.UTILITY.MESSAGE;
using DevExpress.XtraGrid.Columns;
using DevExpress.Utils;
using CALRIRIA.ORDINI.FORM;
using static CALRIRIA.STRUTTURE.InfoAzienda;
using CALRIRIA.ORDINI.FORM.Prenotazioni;
using CALRIRIA.STAMPE.ORDINI.ARTICOLI;
using CALRIRIA.STAMPE.ORDINI.FORM;
using Utente = CALRIRIA.STRUTTURE.Utente;

namespace CALRIRIA.ORDINI.FORM
{
    public partial class FRM_LISTA_ORDINI : DevExpress.XtraEditors.XtraForm
    {
        #region     DICHIARAZIONE CLASSI LOCALI E VARIABILI LOCALI
        /// <summary>
        /// Reservation-row entity; SalvaOrdine replaces it with a fresh instance for each row it
        /// updates.
        /// </summary>
        private TBL_PRENOTAZIONI_RIGHE cPrenotazioniRighe = new TBL_PRENOTAZIONI_RIGHE();
        private TBL_PRENOTAZIONI_TESTA cPrenotazioniTesta = new TBL_PRENOTAZIONI_TESTA();
        /// <summary>
        /// Order-header entity whose fields are overwritten in SalvaOrdine just before each insert,
        /// so nothing from an earlier order is reused.
        /// </summary>
        private TBL_ORDINI_TESTA cOrdiniTesta = new TBL_ORDINI_TESTA();
        /// <summary>
        /// Used for the date, master and detail queries and the batch insert; SelezionaRiga swaps
        /// in a new instance on every row change.
        /// </summary>
        private TBL_ORDINI_RIGHE cOrdiniRighe = new TBL_ORDINI_RIGHE();
        private CNF_Progressivi cProgressivi = new CNF_Progressivi();
        /// <summary>
        /// Error buffer passed by ref to every data call; it is reset to "" before most calls and
        /// any non-empty value is treated as failure.
        /// </summary>
        private string iErrore = "";
        /// <summary>
        /// Passed to the detail grid's connect call to choose whether it shows a wait form; nothing
        /// in this form sets it to true.
        /// </summary>
        private bool iMostraWait = false;
        /// <summary>
        /// Stays true until Shown has finished, so the EditValueChanged raised when
        /// CaricaDateOrdine preselects a date does not load the master grid ahead of Shown's own
        /// call.
        /// </summary>
        private bool _InLoading = true;
        #endregion
        #region EVENTI MASCHERA
        public FRM_LISTA_ORDINI()
        {
            InitializeComponent();

        }
        /// <summary>
        /// Gives the left (master) pane 35% of the monitor's working width using integer math, e.g.
        /// 1920 - (1920*65)/100 = 1920 - 1248 = 672 pixels.
        /// </summary>
        private void FRM_LISTA_ORDINI_Load(object sender, EventArgs e)
        {
            uToolbar.SetPErmessiToolBar(-1, "", TipoMaschera.Gestione.Gestione_Window, ref iErrore);
            Screen Monitor = Screen.FromControl(this);
            Rectangle dimensioneSchermo = Monitor.WorkingArea;
            int areaGriglia = dimensioneSchermo.Width - ((dimensioneSchermo.Width * 65) / 100);
            splitContainerControl1.SplitterPosition = areaGriglia;
        }
        /// <summary>
        /// Dates must load first because CaricaDatiPromotoriDistri reads the selected date row;
        /// printing starts disabled because promoters are checked by default and print is enabled
        /// only for distributors.
        /// </summary>
        private void FRM_LISTA_ORDINI_Shown(object sender, EventArgs e)
        {
            CaricaDateOrdine();
            CaricaDatiPromotoriDistri();
            uToolbar.cmdStampa.Enabled = false;
            _InLoading = false;
        }



        #endregion
        #region METODI LOCALI
        /// <summary>
        /// Builds a comma-separated state filter from the two toggles: ordered adds 0 and
        /// definitive print adds 50, so both checked gives "0,50," trimmed to "0,50", and neither
        /// gives "".
        /// </summary>
        private void CaricaDateOrdine()
        {
            string iStato = "";
            if (CK_ORDINATI.Checked)
            {
                iStato += "0,";
            }
            if (ck_StampaDefinitiva.Checked)
            {
                iStato += "50,";
            }
            // Drops the trailing comma by cutting one character off the trimmed length, e.g.
            // "0,50," (length 5) becomes "0,50".
            if (iStato.Contains(",")) iStato = iStato.Substring(0, iStato.Trim().Length - 1);

            iErrore = "";
            DataTable dtDateOrdini = cOrdiniRighe._GetDAteOrdine("", iStato, ref iErrore);
            // With no dates the lookup is cleared, so the next master load finds no row and falls
            // back to an empty date and state -1.
            if (dtDateOrdini == null || dtDateOrdini.Rows.Count == 0)
            {
                SLE_date_Ordini.EditValue = false;
                SLE_date_Ordini.Text = "";
            }
            else
            {
                // Columns are cleared first because this runs again on every toggle; with
                // auto-population off, only the two columns added below appear in the popup.
                SLE_date_Ordini.Properties.PopupView.Columns.Clear();
                SLE_date_Ordini.Properties.AllowHtmlDraw = DevExpress.Utils.DefaultBoolean.True;
                SLE_date_Ordini.Properties.ValueMember = "chiave";
                SLE_date_Ordini.Properties.DisplayMember = "DataOrdine";
                SLE_date_Ordini.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = false;
                SLE_date_Ordini.Properties.DataSource = dtDateOrdini;

                GridColumn colDataOrdine = SLE_date_Ordini.Properties.PopupView.Columns.AddField("DataOrdine");
                colDataOrdine.Caption = "Data Ordine";
                colDataOrdine.VisibleIndex = 0;
                colDataOrdine.Width = 60;
                GridColumn colStato = SLE_date_Ordini.Properties.PopupView.Columns.AddField("Stato");
                colStato.Caption = "Stato";
                colStato.VisibleIndex = 1;
                colStato.Width = 150;
                SLE_date_Ordini.Text = "";
                // Preselects the last returned row by its key; outside startup this raises
                // EditValueChanged, which reloads the master grid.
                SLE_date_Ordini.EditValue = dtDateOrdini.Rows[dtDateOrdini.Rows.Count - 1]["chiave"].ToString();
            }
        }
        /// <summary>
        /// Type is "P" for promoters unless distributors is checked, then "D"; the date and state
        /// come from the lookup's current row, or stay "" and -1 if no row matches.
        /// </summary>
        private void CaricaDatiPromotoriDistri()
        {
            string iTipo = "P";
            if (CK_DISTRIBUTORI.Checked) iTipo = "D";
            iErrore = "";
            string iDataOrdine = "";
            string iStato = "-1";
            DataRowView rw = SLE_date_Ordini.Properties.GetRowByKeyValue(SLE_date_Ordini.EditValue) as DataRowView;
            if (rw != null)
            {
                iDataOrdine = rw["DataOrdine"].ToString();
                iStato = rw["FkStato"].ToString();
            }

            DataTable iDtViewOrdini = cOrdiniRighe._GetRecordViewOrdini_DistrProm(iTipo, CK_SOLO_NON_ORDINATI.Checked, Azienda.Provincia, iDataOrdine, Convert.ToInt32(iStato), "", ref iErrore);
            uGriglia.ConnettiGriglieConFiltri(iDtViewOrdini, TipoMaschera.Gestione.Gestione_WindowVertical, true);
        }
        /// <summary>
        /// The detail grid is cleared first, so it stays empty when nothing is selected; only the
        /// first selected row's CODICE is used to fetch its book lines.
        /// </summary>
        private void SelezionaRiga()
        {
            uGrigliaRighe.PulisciGriglia();
            int[] RigheSelezionate = uGriglia.GetSelectedRows;
            if (RigheSelezionate.Length > 0)
            {
                iErrore = "";
                string iCodUtenteSelezionato = uGriglia.GetCellValue(RigheSelezionate[0], "CODICE").ToString();
                cOrdiniRighe = new TBL_ORDINI_RIGHE();
                DataTable dtOrdineLibri = cOrdiniRighe._GetRecordViewOrdini_LibriByCodiceDistributore(iCodUtenteSelezionato, "", ref iErrore);
                uGrigliaRighe.SetTipoSelezione = true;
                uGrigliaRighe.ConnettiGriglieConFiltri(dtOrdineLibri, TipoMaschera.Gestione.Maschera_WindowChild_Orizzontale, iMostraWait);
            }
        }
        /// <summary>
        /// Creates an order from the detail rows that have no DataOrdine: it takes a new order
        /// number, inserts the header, batch-inserts the lines, and then sets the reservation head
        /// and rows to state 100. It returns false on the early errors shown, and with an empty
        /// reservation code it skips all writes and returns true. The wait form is closed on every
        /// exit path.
        /// </summary>
        private bool SalvaOrdine(string iCodPrenotazione)
        {
            iErrore = "";
            try
            {
                if (WaitManager.IsSplashFormVisible == false) WaitManager.ShowWaitForm();
                DataTable iDtOrdine = uGrigliaRighe.DtListObject;
                // DataTable filter expression picking the lines not yet ordered; if none remain,
                // nothing is written.
                List<DataRow> iRigheNonOrdinate = iDtOrdine.Select("DataOrdine is null").ToList();
                if (iRigheNonOrdinate.Count == 0)
                {
                    if (WaitManager.IsSplashFormVisible == true) WaitManager.CloseWaitForm();
                    FLAYOUTMESSAGE.Mostra(this, "Ordine", "Tutte Le Righe della Prenotazione Selezionata Risultano gia Ordinate ", Tipo.ERRORE);
                    return false;
                }
                if (!string.IsNullOrEmpty(iCodPrenotazione))
                {
                    iErrore = "";
                    // Loading the "ORDINI" counter happens before any insert, so a failure here
                    // leaves no partial order.
                    cProgressivi = new CNF_Progressivi("ORDINI", ref iErrore);
                    if (!string.IsNullOrEmpty(iErrore))
                    {
                        if (WaitManager.IsSplashFormVisible == true) WaitManager.CloseWaitForm();
                        FLAYOUTMESSAGE.Mostra(this, "Ordine", "Progressivi Errore : " + iErrore, Tipo.ERRORE);
                        return false;
                    }
                    WaitManager.SetWaitFormDescription("Preparazione Ordine");
                    // The new code is the last counter value plus one, e.g. 41 gives "42", and the
                    // stored counter is then advanced.
                    cOrdiniTesta.CodOrdine = (Convert.ToInt32(cProgressivi.UltimoProgressivo) + 1).ToString();
                    cProgressivi._AumentaProgressivo("ORDINI", ref iErrore);
                    cOrdiniTesta.FkStato = 0;
                    cOrdiniTesta.IDUtenteIns = Utente.UtenteConnesso.IdLogin;
                    cOrdiniTesta.IDUtenteMod = Utente.UtenteConnesso.IdLogin;
                    cOrdiniTesta.Datains = DateTime.Now;
                    cOrdiniTesta.DataMod = DateTime.Now;
                    iErrore = "";
                    cOrdiniTesta._insert(cOrdiniTesta, ref iErrore);
                    if (!string.IsNullOrEmpty(iErrore))
                    {
                        if (WaitManager.IsSplashFormVisible == true) WaitManager.CloseWaitForm();
                        FLAYOUTMESSAGE.Mostra(this, "Ordine", "Ordini Insert Errore : " + iErrore, Tipo.ERRORE);
                        return false;
                    }
                    // INSERT RIGHE ORDINE
                    DataTable dtSchema = null;
                    // Gets an empty table shaped like the order-line table, so all lines can be
                    // built in memory and written by a single batch call.
                    cOrdiniRighe._GetSchema(ref dtSchema, ref iErrore);
                    for (int i = 0; i < iRigheNonOrdinate.Count; i++)
                    {
                        WaitManager.SetWaitFormDescription("Scrittura Riga " + (i + 1).ToString());
                        DataRow drOrdineRighe = dtSchema.NewRow();
                        drOrdineRighe["CodOrdine"] = cOrdiniTesta.CodOrdine;
                        drOrdineRighe["CodPrenotazione"] = iCodPrenotazione;
                        // Order lines are numbered 1..n in the order of the filtered rows,
                        // independent of the reservation's own IdRiga.
                        drOrdineRighe["IdRiga"] = i + 1;
                        drOrdineRighe["CodISBN"] = iRigheNonOrdinate[i]["CodISBN"];
                        drOrdineRighe["QtaOrd"] = iRigheNonOrdinate[i]["Qta"];
                        drOrdineRighe["QtaRic"] = 0;
                        drOrdineRighe["Prezzo"] = iRigheNonOrdinate[i]["Prezzo"];
                        drOrdineRighe["FkStato"] = 0;
                        drOrdineRighe["DataOrdine"] = DateTime.Now;
                        drOrdineRighe["DataRicevuto"] = DBNull.Value;
                        drOrdineRighe["DataConsegna"] = DBNull.Value;
                        drOrdineRighe["Note"] = "";
                        drOrdineRighe["IDUtenteIns"] = Utente.UtenteConnesso.IdLogin;
                        drOrdineRighe["Datains"] = DateTime.Now;
                        drOrdineRighe["DataMod"] = DateTime.Now;
                        drOrdineRighe["IDUtenteMod"] = Utente.UtenteConnesso.IdLogin;
                        dtSchema.Rows.Add(drOrdineRighe);
                    }
                    WaitManager.SetWaitFormDescription("Consolidazione Ordine");
                    cOrdiniRighe._InsertMassivo(ref dtSchema, ref iErrore);
                    if (!string.IsNullOrEmpty(iErrore))
                    {
                        if (WaitManager.IsSplashFormVisible == true) WaitManager.CloseWaitForm();
                        FLAYOUTMESSAGE.Mostra(this, "Ordine", "Ordini Insert Massivo Errore : " + iErrore, Tipo.ERRORE);
                        return false;
                    }
                    // AGGIORNAMENTO TESTA E RIGHE PRENOTAZIONI
                    WaitManager.SetWaitFormDescription("Consolidazione Ordine .");
                    // The reservation head is closed with state 100 once its lines are in the
                    // order.
                    cPrenotazioniTesta.CodPrenotazione = iCodPrenotazione;
                    cPrenotazioniTesta.FkStato = 100;
                    cPrenotazioniTesta.IDUtenteMod = Utente.UtenteConnesso.IdLogin;
                    iErrore = "";
                    cPrenotazioniTesta._update(cPrenotazioniTesta, ref iErrore);
                    for (int i = 0; i < iRigheNonOrdinate.Count; i++)
                    {
                        cPrenotazioniRighe = new TBL_PRENOTAZIONI_RIGHE();
                        // Each reservation row is identified by that detail row's own
                        // CodPrenotazione and IdRiga, then stamped with the order date and state
                        // 100.
                        cPrenotazioniRighe.CodPrenotazione = iRigheNonOrdinate[i]["CodPrenotazione"].ToString();
                        cPrenotazioniRighe.IdRiga = Convert.ToInt32(iRigheNonOrdinate[i]["IdRiga"].ToString());
                        cPrenotazioniRighe.FkStato = 100;
                        cPrenotazioniRighe.DataOrdine = DateTime.Now;
                        cPrenotazioniRighe.DataConsegna = default(DateTime);
                        cPrenotazioniRighe.DataRicevuto = default(DateTime);
                        iErrore = "";
                        cPrenotazioniRighe._UpdateStato(cPrenotazioniRighe, ref iErrore);
                    }
                }
                // Also reached when the reservation code is empty, in which case nothing was
                // written.
                if (WaitManager.IsSplashFormVisible == true) WaitManager.CloseWaitForm();
                return true;
            }
            catch (Exception ex)
            {
                if (WaitManager.IsSplashFormVisible == true) WaitManager.CloseWaitForm();
                iErrore = ex.Message;
                FLAYOUTMESSAGE.Mostra(this, "Ordine", "Ordine Errore! : " + iErrore, Tipo.ERRORE);
                return true;
            }
        }
        /// <summary>
        /// Opens the print-type dialog and returns false if it is cancelled; only the
        /// selected-distributor choice does any work, and the other choices just return true.
        /// </summary>
        private bool LanciaStampa()
        {
            FRM_SEL_TIPO_STAMPA frm = new FRM_SEL_TIPO_STAMPA();
            frm.ShowDialog(this);
            if (!frm._Esito) return false;
            switch (frm._TipoStampaSelezionato)
            {
                case "SOLO_DISTRIBUTORE_SELEZIONATO":
                    iErrore = "";
                    int[] RigheSelezionate = uGriglia.GetSelectedRows;
                    if (RigheSelezionate.Length > 0)
                    {
                        // The agency record is fetched by the CODICE of the first selected master
                        // row and passed to the print together with the detail lines.
                        string iCodAgenziaSelezionata = uGriglia.GetCellValue(RigheSelezionate[0], "CODICE").ToString();
                        TBL_AGENZIE_ALNEREL cAgenziaAlnerel = new TBL_AGENZIE_ALNEREL();
                        cAgenziaAlnerel.Codice = iCodAgenziaSelezionata;
                        DataTable dtAgenzieAlnerel = cAgenziaAlnerel._GetRecordCompleto(cAgenziaAlnerel, false, "", ref iErrore);
                        string iDatastampa = "";
                        // Header text is today's date as dd/MM/yyyy followed by a bold HTML label
                        // that marks the print as final or draft.
                        if (frm._StampaDefinitiva)
                        {
                            iDatastampa = DateTime.Now.ToString("dd/MM/yyyy") + " <b>ORDINE</b>";
                        }
                        else
                        {
                            iDatastampa = DateTime.Now.ToString("dd/MM/yyyy") + " <b>ORDINE BOZZA</b>";
                        }
                        Stampa._StampaOrdiniPerDistributore(uGrigliaRighe.DtListObject, dtAgenzieAlnerel, iDatastampa, this, ref iErrore);
                        // On a final print each ISBN in the detail grid gets its print date
                        // recorded; reloading the dates then refreshes the master grid through
                        // EditValueChanged.
                        if (frm._StampaDefinitiva)
                        {
                            for (int i = 0; i < uGrigliaRighe.DtListObject.Rows.Count; i++)
                            {
                                string iCodIsbn = uGrigliaRighe.DtListObject.Rows[i]["CodISBN"].ToString();
                                cOrdiniRighe._UpdateDataStampa(iCodIsbn, Utente.UtenteConnesso.IdLogin, ref iErrore);
                            }
                            CaricaDateOrdine();
                        }
                    }
                    else
                    {
                        FLAYOUTMESSAGE.Mostra(this, "Attenzione", "Necessario selezionare una Riga", Tipo.ERRORE);
                        return false;
                    }
                    break;
                case "TUTTI_DISTRIBUTORI":
                    break;
                case "RIEPILOGO":
                    break;
                default:
                    break;
            }
            return true;
        }
        #endregion
        #region     EVENTI DI CONTROLLI DA TOOL
        /// <summary>
        /// Routes toolbar commands. Adding opens the reservation dialog without reloading
        /// afterwards, Ricarica reloads only the master grid, and closing calls Close and then
        /// Dispose.
        /// </summary>
        private void uToolbar_RequestCommand(object sender, CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi sCommand, EventArgs e)
        {
            switch (sCommand)
            {
                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Stampa:
                    LanciaStampa();
                    break;
                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Aggiungi:
                    FRM_ADD_PRENOTAZIONE frm = new FRM_ADD_PRENOTAZIONE("","");
                    frm.ShowDialog(this);
                    break;
                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Ricarica:

                    CaricaDatiPromotoriDistri();
                    break;
                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Chiudi_Grid:
                    Close();
                    Dispose();
                    break;
                default:
                    break;
            }
        }
        #endregion
        #region     EVENTI DA CONTROLLI ABILITATI
        /// <summary>
        /// Ignored during startup; afterwards, each date change reloads the master grid for the new
        /// date and state.
        /// </summary>
        private void SLE_date_Ordini_EditValueChanged(object sender, EventArgs e)
        {
            if (_InLoading) return;
            CaricaDatiPromotoriDistri();
        }
        /// <summary>
        /// Shows the chosen row as a bold blue date with its state in brackets, drawn as HTML
        /// because CaricaDateOrdine enables AllowHtmlDraw; if no row matches, the default text is
        /// kept.
        /// </summary>
        private void SLE_date_Ordini_CustomDisplayText(object sender, DevExpress.XtraEditors.Controls.CustomDisplayTextEventArgs e)
        {
            SearchLookUpEdit s = sender as SearchLookUpEdit;
            DataRowView rw = s.Properties.GetRowByKeyValue(s.EditValue) as DataRowView;
            if (rw != null)
                e.DisplayText = string.Format("<b><color=Blue>{0} </color> ({1})</b>", rw["DataOrdine"].ToString(), rw["Stato"].ToString());
        }
        /// <summary>
        /// Both a cell edit and a change of focused row rebuild the detail grid from the current
        /// selection.
        /// </summary>
        private void uGriglia_RequestCommand(object sender, Eventi sCommand, EventArgs e)
        {
            switch (sCommand)
            {
                case Eventi.Cell_Value_Changed:
                case Eventi.ccEventoFocusSuRigaGrigliaCambiato:
                    SelezionaRiga();
                    break;
                default:
                    break;
            }
        }
        /// <summary>
        /// Reads the customer and reservation code from the first selected row, asks for
        /// confirmation, and reloads the master grid only when SalvaOrdine returns true.
        /// </summary>
        private void cmdOrdina_Click(object sender, EventArgs e)
        {
            int[] iRigaSelezionata = uGriglia.GetSelectedRows;
            if (iRigaSelezionata.Length == 0)
            {
                FLAYOUTMESSAGE.Mostra(this, "Ordine", "Nessuna Riga selezionata", Tipo.ERRORE);
            }
            else
            {
                string iCliente = uGriglia.GetCellValue(iRigaSelezionata[0], "Cliente").ToString();
                string iCodPrenotazione = uGriglia.GetCellValue(iRigaSelezionata[0], "CodPrenotazione").ToString();
                if (FLAYOUTMESSAGE.Mostra(this, "Ordine", "Si desidera Procedere con L'ordine per il Docente <b>" + iCliente + "</b>", Tipo.DOMANDA) == DialogResult.No) return;
                if (SalvaOrdine(iCodPrenotazione))
                    CaricaDatiPromotoriDistri();
            }
        }

        /// <summary>
        /// The two checks are kept opposite: checking distributors unchecks promoters, whose
        /// handler sets distributors to true again (already true, so no further event) and reloads;
        /// control then returns here and reloads once more, so one toggle causes two loads.
        /// </summary>
        private void CK_PROMOTORI_CheckedChanged(object sender, EventArgs e)
        {
            if (CK_PROMOTORI.Checked)
            {
                CK_PROMOTORI.ForeColor = System.Drawing.Color.Green;
                CK_DISTRIBUTORI.ForeColor = System.Drawing.Color.Red;
                CK_DISTRIBUTORI.Checked = false;
                uToolbar.cmdStampa.Enabled = false;
            }
            else
            {
                CK_PROMOTORI.ForeColor = System.Drawing.Color.Red;
                CK_DISTRIBUTORI.ForeColor = System.Drawing.Color.Green;
                CK_DISTRIBUTORI.Checked = true;
                uToolbar.cmdStampa.Enabled = true;
            }
            CaricaDatiPromotoriDistri();
        }
        /// <summary>
        /// Mirror of the promoter handler: print is enabled only while distributors is checked, and
        /// the other check is forced to the opposite value.
        /// </summary>
        private void CK_DISTRIBUTORI_CheckedChanged(object sender, EventArgs e)
        {
            if (CK_DISTRIBUTORI.Checked)
            {
                CK_PROMOTORI.ForeColor = System.Drawing.Color.Red;
                CK_DISTRIBUTORI.ForeColor = System.Drawing.Color.Green;
                CK_PROMOTORI.Checked = false;
                uToolbar.cmdStampa.Enabled = true;
            }
            else
            {
                CK_PROMOTORI.ForeColor = System.Drawing.Color.Green;
                CK_DISTRIBUTORI.ForeColor = System.Drawing.Color.Red;
                CK_PROMOTORI.Checked = true;
                uToolbar.cmdStampa.Enabled = false;
            }
            CaricaDatiPromotoriDistri();
        }
        /// <summary>
        /// Recolors the toggle and reloads the master grid, which passes this flag to the query.
        /// </summary>
        private void CK_SOLO_NON_ORDINATI_CheckedChanged(object sender, EventArgs e)
        {
            if (CK_SOLO_NON_ORDINATI.Checked)
            {
                CK_SOLO_NON_ORDINATI.ForeColor = System.Drawing.Color.Green;
            }
            else
            {
                CK_SOLO_NON_ORDINATI.ForeColor = System.Drawing.Color.Red;
            }
            CaricaDatiPromotoriDistri();
        }

        /// <summary>
        /// Recolors the toggle and rebuilds the date lookup, which in turn reloads the master grid
        /// unless the form is still loading.
        /// </summary>
        private void ck_Evasi_CheckedChanged(object sender, EventArgs e)
        {
            if (ck_Evasi.Checked)
            {
                ck_Evasi.ForeColor = System.Drawing.Color.DarkGreen;
            }
            else
            {
                ck_Evasi.ForeColor = System.Drawing.Color.Red;
            }
            CaricaDateOrdine();
        }



        /// <summary>
        /// Changes whether state 0 is in the filter built by CaricaDateOrdine, then rebuilds the
        /// date lookup.
        /// </summary>
        private void CK_ORDINATI_CheckedChanged(object sender, EventArgs e)
        {
            if (CK_ORDINATI.Checked)
            {
                CK_ORDINATI.ForeColor = System.Drawing.Color.DarkGreen;
            }
            else
            {
                CK_ORDINATI.ForeColor = System.Drawing.Color.Red;
            }
            CaricaDateOrdine();
        }

        /// <summary>
        /// Changes whether state 50 is in the filter built by CaricaDateOrdine, then rebuilds the
        /// date lookup.
        /// </summary>
        private void ck_StampaDefinitiva_CheckedChanged(object sender, EventArgs e)
        {
            if (ck_StampaDefinitiva.Checked)
            {
                ck_StampaDefinitiva.ForeColor = System.Drawing.Color.DarkGreen;
            }
            else
            {
                ck_StampaDefinitiva.ForeColor = System.Drawing.Color.Red;
            }
            CaricaDateOrdine();
        }

        #endregion
    }
}
