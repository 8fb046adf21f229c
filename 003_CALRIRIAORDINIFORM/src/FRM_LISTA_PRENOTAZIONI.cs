/*
 * Lists booking headers in the left grid and fills the right grid with the rows of the first
 * selected header. From there the user can create, edit or delete a booking, or turn the booking's
 * not-yet-ordered rows into an order. Shown sets up the date selector and calls CaricaDati, and
 * each grid selection or focus change runs SelezionaRiga. SelezionaRiga refreshes the detail grid
 * and shows cmdOrdina only for a header in state 0. cmdOrdina_Click asks for confirmation and
 * calls SalvaOrdine, which reads the rows already loaded into uGrigliaRighe, so it relies on
 * SelezionaRiga having run for the same selection. Data calls report problems through the shared
 * iErrore string, which MostraErrore checks after each step.
 */
using TipoMaschera = CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera;
using CALRIRIA.COSTANTI.Interfacce.XtraGrid;
using CALRIRIA.DATABASE;
using CALRIRIA.DATABASE.Mapping.DATI.CNF;
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using CALRIRIA.UTILITY.MESSAGE;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;

using System.Linq;
using Messaggio = CALRIRIA.COSTANTI.Interfacce.Messaggio;
using Utente = CALRIRIA.STRUTTURE.Utente;

namespace CALRIRIA.ORDINI.FORM
{
    public partial class FRM_LISTA_PRENOTAZIONI : DevExpress.XtraEditors.XtraForm
    {
        public FRM_LISTA_PRENOTAZIONI()
        {
            InitializeComponent();
        }


        #region " DICHIARAZIONI "

        
        /// <summary>
        /// Replaced by a fresh instance in SelezionaRiga and for every row in SalvaOrdine, so this
        /// field only ever holds the object from the latest call.
        /// </summary>
        private TBL_PRENOTAZIONI_RIGHE cPrenotazioniRighe = new TBL_PRENOTAZIONI_RIGHE();
        private TBL_PRENOTAZIONI_TESTA cPrenotazioniTesta = new TBL_PRENOTAZIONI_TESTA();
        /// <summary>
        /// Reused by every SalvaOrdine call; each call overwrites the fields it sets, and any field
        /// it does not set keeps the previous value.
        /// </summary>
        private TBL_ORDINI_TESTA cOrdiniTesta = new TBL_ORDINI_TESTA();
        private TBL_ORDINI_RIGHE cOrdiniRighe = new TBL_ORDINI_RIGHE();
        private CNF_Progressivi cProgressivi = new CNF_Progressivi();

        /// <summary>
        /// Error channel passed by ref to the data and toolbar calls; an empty string means
        /// success. It must be cleared before a call, because MostraErrore reacts to any leftover
        /// text.
        /// </summary>
        private string iErrore = "";
        /// <summary>
        /// Always false here; it is passed to the detail grid binding in SelezionaRiga.
        /// </summary>
        private bool iMostraWait = false;
        #endregion

        #region " EVENTI FORM "


        private void FRM_LISTA_PRENOTAZIONI_Load(object sender, EventArgs e)
        {
            // Configures the toolbar in window-management mode before any data is loaded; any
            // message comes back in iErrore.
            uToolbar.SetPErmessiToolBar(-1, "", TipoMaschera.Gestione.Gestione_Window, ref iErrore);


            Screen screen = Screen.FromControl(this);
            Rectangle workingArea = screen.WorkingArea;



            // Gives the left panel 28% of the screen's working width. Multiplying before the
            // integer division keeps precision: for 1920 px, 72*1920/100 = 1382, so the width is
            // 1920-1382 = 538.
            int _Width = workingArea.Width - ((72 * workingArea.Width) / 100);


            // Replaces the designer's fixed 519 with the value computed for the current screen.
            this.splitContainerControl1.SplitterPosition = _Width;

        }
        #endregion


        private void FRM_LISTA_PRENOTAZIONI_Shown(object sender, EventArgs e)
        {
            // The time-selection mode is set before CaricaDati runs, so the first load uses it.
            uSelezionaDataUI.SetTipoSelezioneTemporale = "MESEDI";

            CaricaDati();

        }

        #region " FUNZIONI MAPPING "

        private void CaricaDati()
        {
            // Reloads the header grid in AsyncGetPrenotazioneTesta mode, passing this form to the
            // grid. The toolbar and order handlers call it again after each successful change.
            this.uGriglia.SetInterfaccia(TipoMaschera.Gestione.AsyncGetPrenotazioneTesta, "" , false, false, false, this);
        }


        #endregion

        #region " EVENTI UC "

        #endregion

        #region " FUNZIONI FORM "


        private void SelezionaRiga()
        {
            // Hidden first, so the button stays hidden when nothing is selected or the checks
            // below fail.
            cmdOrdina.Visible = false;

            int[] ir = uGriglia.GetSelectedRows;
            if (ir.Length > 0)
            {
                // Only the first selected row is used. FkStato goes through ToString, so a null
                // cell throws here.
                string _CODPRE = uGriglia.GetCellValue(ir[0], "CodPrenotazione").ToString();
                int stato = Convert.ToInt32(uGriglia.GetCellValue(ir[0], "FkStato").ToString());

                // A new object, so only CodPrenotazione is set on the object passed as the lookup
                // filter.
                cPrenotazioniRighe = new TBL_PRENOTAZIONI_RIGHE();

                cPrenotazioniRighe.CodPrenotazione = _CODPRE;
                iErrore = "";


                DataTable dt = cPrenotazioniRighe._GetRecordViewPrenotazioni(cPrenotazioniRighe, " DataPrenotazione", ref iErrore);


                iErrore = "";
                uGrigliaRighe.SetTipoSelezione = true;

                // Read-only binding; the resulting DtListObject is the table that SalvaOrdine
                // later filters.
                uGrigliaRighe.ConnettiGriglieConFiltri(dt, TipoMaschera.Gestione.SOLO_VISUALIZZAZIONE, iMostraWait);


                // Ordering is offered only when rows exist and the header state is 0. SalvaOrdine
                // sets the state to 100, so after a reload the same booking no longer shows the
                // button.
                if ((this.uGrigliaRighe.DtListObject != null ) && (this.uGrigliaRighe.DtListObject.Rows.Count > 0) && (stato == 0))
                    cmdOrdina.Visible = true;
            }
        }



        private bool SalvaOrdine(string iCodPrenotazione)
        {
            iErrore = "";
            // The wait form is opened once here; each return below closes it first, either
            // directly or through MostraErrore.
            if (!this.WaitManager.IsSplashFormVisible) this.WaitManager.ShowWaitForm();



            DataTable dt = uGrigliaRighe.DtListObject;


            // Only rows with no DataOrdine are ordered. For example, with 5 rows of which 2 are
            // already ordered, 3 order rows are written, numbered 1 to 3.
            List<DataRow> dr = dt.Select("DataOrdine is null").ToList();

            // Nothing is written when every row already has an order date.
            if (dr.Count == 0)
            { 
                if (this.WaitManager.IsSplashFormVisible) this.WaitManager.CloseWaitForm();

                FLAYOUTMESSAGE.Mostra(this,"Ordine", "Tutte Le Righe della Prenotazione Selezionata Risultano gia Ordinate " , Messaggio.Tipo.OK);
                return false;

            }


            // An empty code skips every write and still returns true after the wait form closes.
            if (!string.IsNullOrEmpty(iCodPrenotazione))
            {
                iErrore = "";



                // Loads the counter row for "ORDINI"; a load error aborts before anything is
                // written.
                cProgressivi = new CNF_Progressivi("ORDINI", ref iErrore);

                if(!string.IsNullOrEmpty(iErrore))
                {
                    if (this.WaitManager.IsSplashFormVisible) this.WaitManager.CloseWaitForm();

                    FLAYOUTMESSAGE.Mostra(this, "Ordine", "Progressivi Errore : " + iErrore , Messaggio.Tipo.OK);
                    return false;
                }


                this.WaitManager.SetWaitFormDescription("Preparazione Ordine");

             

                // The order code is the last counter value plus one; for example,
                // UltimoProgressivo "41" gives CodOrdine "42". The counter is advanced right
                // after. A non-numeric counter value makes Convert.ToInt32 throw.
                cOrdiniTesta.CodOrdine = (Convert.ToInt32(cProgressivi.UltimoProgressivo) + 1).ToString();
                cProgressivi._AumentaProgressivo("ORDINI", ref iErrore);
                if (MostraErrore("Ordine", "Progressivi Errore : ")) return false;

                cOrdiniTesta.FkStato = 0;


                cOrdiniTesta.IDUtenteIns = Utente.UtenteConnesso.IdLogin;
                cOrdiniTesta.IDUtenteMod = Utente.UtenteConnesso.IdLogin;
                cOrdiniTesta.Datains = DateTime.Now;
                cOrdiniTesta.DataMod = DateTime.Now;

                //CRETO LA RIGA ORDINE SULLA TESTA CON IL CODICE INIZIALE
                iErrore = "";
                // The header is inserted before the rows are built, so every row can carry the new
                // CodOrdine.
                cOrdiniTesta._insert(cOrdiniTesta, ref iErrore);

                if (!string.IsNullOrEmpty(iErrore))
                {
                    if (this.WaitManager.IsSplashFormVisible) this.WaitManager.CloseWaitForm();
                    FLAYOUTMESSAGE.Mostra(this, "Ordine", "Ordini Insert Errore : " + iErrore, Messaggio.Tipo.OK);
                    return false;
                }


                DataTable dtordini = null;
                // Fetches an empty table with the order-row columns; the rows are built in memory
                // and written together at the bulk insert.
                cOrdiniRighe._GetSchema(ref dtordini, ref iErrore);
                if (MostraErrore("Ordine", "Ordini Schema Errore : ")) return false;




                for(int i = 0; i < dr.Count; i++)
                {

                    this.WaitManager.SetWaitFormDescription("Scrittura Riga " + (i + 1).ToString());




                    DataRow rr = dtordini.NewRow();


                    rr["CodOrdine"] = cOrdiniTesta.CodOrdine;
                    rr["CodPrenotazione"] = iCodPrenotazione;
                    // The row number is the 1-based position in the filtered list, not the booking
                    // row's own IdRiga.
                    rr["IdRiga"] = i + 1;

                    rr["CodISBN"] =  dr[i]["CodISBN"];
                    // The booked quantity becomes the ordered quantity, and the received quantity
                    // starts at zero.
                    rr["QtaOrd"] = dr[i]["Qta"];
                    rr["QtaRic"] = 0;
                    rr["Prezzo"] =  dr[i]["Prezzo"];


                    rr["FkStato"] = 0;

                    rr["DataOrdine"] = DateTime.Now;
                    // Received and delivery dates start as database nulls; only the order date is
                    // filled.
                    rr["DataRicevuto"] = DBNull.Value;
                    rr["DataConsegna"] = DBNull.Value;
                    rr["Note"] = "";


                    rr["IDUtenteIns"] = Utente.UtenteConnesso.IdLogin;
                    rr["Datains"] = DateTime.Now;
                    rr["DataMod"] = DateTime.Now;
                    rr["IDUtenteMod"] = Utente.UtenteConnesso.IdLogin;


                    dtordini.Rows.Add(rr);

                }


                this.WaitManager.SetWaitFormDescription("Consolidazione Ordine");

                // Every order row is written in this single call.
                cOrdiniRighe._InsertMassivo(ref dtordini, ref iErrore);

                if (!string.IsNullOrEmpty(iErrore))
                {
                    if (this.WaitManager.IsSplashFormVisible) this.WaitManager.CloseWaitForm();
                    FLAYOUTMESSAGE.Mostra(this, "Ordine", "Ordini Insert Massivo Errore : " + iErrore, Messaggio.Tipo.OK);
                    return false;

                }


                this.WaitManager.SetWaitFormDescription("Consolidazione Ordine .");


                cPrenotazioniTesta.CodPrenotazione = iCodPrenotazione;
                // State 100 marks the booking as ordered, the value that SelezionaRiga and
                // CancellaPrenotazione check.
                cPrenotazioniTesta.FkStato = 100;
                cPrenotazioniTesta.IDUtenteMod = Utente.UtenteConnesso.IdLogin;

                iErrore = "";
                 cPrenotazioniTesta._update(cPrenotazioniTesta, ref iErrore);
                if (MostraErrore("Ordine", "Prenotazione Update Errore : ")) return false;



                // Each ordered booking row is updated on its own, matched by its own
                // CodPrenotazione and IdRiga. Rows that were already ordered are left untouched.
                // The first failure stops the loop, and rows already updated stay updated.
                for (int i = 0; i < dr.Count; i++)
                {
                    cPrenotazioniRighe = new TBL_PRENOTAZIONI_RIGHE();

                    cPrenotazioniRighe.CodPrenotazione = dr[i]["CodPrenotazione"].ToString();
                    cPrenotazioniRighe.IdRiga = Convert.ToInt32(dr[i]["IdRiga"].ToString());
                    cPrenotazioniRighe.FkStato = 100;
                    cPrenotazioniRighe.DataOrdine = DateTime.Now;
                    // new DateTime() is DateTime.MinValue and is passed as-is to _UpdateStato.
                    cPrenotazioniRighe.DataConsegna = new DateTime();
                    cPrenotazioniRighe.DataRicevuto = new DateTime();



                    iErrore = "";

                    cPrenotazioniRighe._UpdateStato(cPrenotazioniRighe, ref iErrore);
                    if (MostraErrore("Ordine", "Prenotazione Righe Update Errore : ")) return false;
                }
            }

            if (this.WaitManager.IsSplashFormVisible) this.WaitManager.CloseWaitForm();

            return true;
        }




        /// <summary>
        /// Returns false when iErrore is empty. Otherwise it closes the wait form, shows the title
        /// with the text and the error appended, and returns true so the caller can return false.
        /// </summary>
        private bool MostraErrore(string iTitolo, string iTesto)
        {
            if (string.IsNullOrEmpty(iErrore)) return false;
            if (this.WaitManager.IsSplashFormVisible) this.WaitManager.CloseWaitForm();
            FLAYOUTMESSAGE.Mostra(this, iTitolo, iTesto + iErrore, Messaggio.Tipo.OK);
            return true;
        }

        private bool NuovaPrenotazione()
        {

            // Empty booking code and empty fiscal code open the dialog for a new booking; the
            // dialog's _Esito decides whether the list is reloaded.
            FRM_ADD_PRENOTAZIONE frm = new FRM_ADD_PRENOTAZIONE("",  "");
            frm.ShowDialog(this);

            return frm._Esito;
        }


        private bool ModificaPrenotazione()
        {
            int[] ir = uGriglia.GetSelectedRows;
            if (ir.Length == 0)
            {
               
                FLAYOUTMESSAGE.Mostra(this, "Attenzione!", " Nessuna riga selezionata.", Messaggio.Tipo.OK);
                return false;
            }



            string _codFiscaleDoc = "";
            // Each cell read is guarded, so a missing or null cell leaves an empty string instead
            // of throwing.
            try { _codFiscaleDoc = uGriglia.GetCellValue(ir[0], "CodFisDocente").ToString(); } catch (Exception) { }

            string _CODPRE = "";
            try { _CODPRE = uGriglia.GetCellValue(ir[0], "CodPrenotazione").ToString(); } catch (Exception) { }

            FRM_ADD_PRENOTAZIONE frm = new FRM_ADD_PRENOTAZIONE(_CODPRE, _codFiscaleDoc);
            frm.ShowDialog(this);

            return frm._Esito;
        }



        private bool CancellaPrenotazione()
        {
            int[] ir = uGriglia.GetSelectedRows;
            if (ir.Length == 0)
            {
              
                FLAYOUTMESSAGE.Mostra(this, "Attenzione!", " Nessuna riga selezionata.", Messaggio.Tipo.OK);
                return false;
            }


            string _Descrizione = "";
            int stato = -1;
            // If the state cannot be read it stays -1, so the extra order warning below is not
            // shown.
            try { stato = Convert.ToInt32( uGriglia.GetCellValue(ir[0], "FkStato").ToString()); } catch (Exception) { }
            try { _Descrizione = uGriglia.GetCellValue(ir[0], "Cliente").ToString(); } catch (Exception) { }
            string _codFiscaleDoc = "";
            try { _codFiscaleDoc = uGriglia.GetCellValue(ir[0], "CodFisDocente").ToString(); } catch (Exception) { }

            string _CODPRE = "";
            try { _CODPRE = uGriglia.GetCellValue(ir[0], "CodPrenotazione").ToString(); } catch (Exception) { }


            // The message text uses <b> tags for bold, as the message box accepts HTML-style
            // markup.
            if (FLAYOUTMESSAGE.Mostra(this, "Cancellazione", "Si Desidera Avviare la Cancellazione della Prenotazione <b>" + _CODPRE + "</b> Per <b>" + _Descrizione + "</b>?", Messaggio.Tipo.YESNO) == System.Windows.Forms.DialogResult.No) return false;



            // State 100 means an order was created from this booking, so a second confirmation is
            // asked for.
            if(stato == 100)
            {
                if (FLAYOUTMESSAGE.Mostra(this, "Cancellazione", "ATTEENZIONE! La prenotazione in oggetto include un ordine Associato. Procedendo alla Cancellazione anche L'ordine Verrà Cancellato.<br/> Si Desidera Procedere con La cancellazione della Prenotazione e Dell'Ordione ?", Messaggio.Tipo.YESNO) == System.Windows.Forms.DialogResult.No) return false;

            }






            if (!this.WaitManager.IsSplashFormVisible) this.WaitManager.ShowWaitForm();

            TBL_PRENOTAZIONI_TESTA  ePTE = new TBL_PRENOTAZIONI_TESTA();

            TBL_PRENOTAZIONI_RIGHE ePRI = new TBL_PRENOTAZIONI_RIGHE();


            TBL_ORDINI_TESTA eOTE = new TBL_ORDINI_TESTA();


            iErrore = "";


            // Deletes the rows, then the header, then any order linked to the booking code; the
            // order step runs whatever the state. A failure stops the later steps, and deletions
            // already done stay done.
            ePRI._CancellaByCodicePranotazione(_CODPRE, ref iErrore);
            if (MostraErrore("Cancellazione", "Cancellazione Righe Errore : ")) return false;
            ePTE._CancellaByCodicePrenotazione(_CODPRE, ref iErrore);
            if (MostraErrore("Cancellazione", "Cancellazione Prenotazione Errore : ")) return false;


            eOTE._CancellaOrdineDaPrenotazione(_CODPRE, ref iErrore);
            if (MostraErrore("Cancellazione", "Cancellazione Ordine Errore : ")) return false;






            if (this.WaitManager.IsSplashFormVisible) this.WaitManager.CloseWaitForm();




            return true;
        }





        #endregion

        #region " EVENTI FORM "


        #endregion

     

        #region  "EVENTI TOOLBAR "
        /// <summary>
        /// New, Edit and Delete reload the grid only when their action reports success; Salva does
        /// nothing on this form.
        /// </summary>
        private void uToolbar_RequestCommand(object sender, CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi sCommand, EventArgs e)
        {
            switch (sCommand)
            {
                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Nuovo:
                    if (NuovaPrenotazione()) this.CaricaDati();
                    break;
                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Modifica:
                    if (ModificaPrenotazione()) this.CaricaDati();
                    break;
            
                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Cancella:
                    if (CancellaPrenotazione()) this.CaricaDati();
                    break;

                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.CaricaDati:
                    CaricaDati();
                    break;


                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.chiudi:
                    // Close runs first, then the form is disposed.
                    this.Close();
                    this.Dispose();
                    break;

                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Salva:
                    break;

            }

        }
        #endregion


        #region " EVENTI GRIGLIA "

        /// <summary>
        /// Both a selection change and a focused-row change refresh the detail grid and the order
        /// button.
        /// </summary>
        private void uGriglia_RequestCommand(object sender, Eventi sCommand, EventArgs e)
        {
            switch (sCommand)
            {

                case Eventi.CambioSelezioneGriglia:
                case Eventi.ccEventoFocusSuRigaGrigliaCambiato:
                    SelezionaRiga();
                    break;
            }

        }
        #endregion

        #region " PULSANTI FORM "

        private void cmdOrdina_Click(object sender, EventArgs e)
        {
            // The header grid's selection supplies the code, while the rows come from the detail
            // grid that SelezionaRiga filled for this same first selected row.
            int[] ir = uGriglia.GetSelectedRows;
            if (ir.Length == 0)
            {              
                FLAYOUTMESSAGE.Mostra(this, "Ordine", "Nessuna Riga selezionata", Messaggio.Tipo.OK);
                return;
            }

            string _Descrizione = uGriglia.GetCellValue(ir[0], "Cliente").ToString();

            string _CODPRE = uGriglia.GetCellValue(ir[0], "CodPrenotazione").ToString();




            if(FLAYOUTMESSAGE.Mostra(this, "Ordine", "Si desidera Procedere con L'ordine per il Docente <b>" + _Descrizione + "</b>" , Messaggio.Tipo.YESNO) == DialogResult.No) return;

            // The header list is reloaded only after the whole order sequence succeeds.
            if (SalvaOrdine(_CODPRE)) CaricaDati();
        }

        #endregion
    }
}
