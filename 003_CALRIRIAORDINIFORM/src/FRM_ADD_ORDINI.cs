/*
 * A two-page wizard form: the first page has two checkboxes, both checked by default, and a
 * forward button, and the second page has a back button. Clicking these buttons only changes the
 * navigation frame's selected page. When the form is shown, the toolbar gets its permissions for
 * insert mode and the loading flag is cleared. The toolbar's exit command sets the result flag to
 * false and closes the form.
 */
using DevExpress.XtraEditors;
using DevExpress.XtraSplashScreen;
using CALRIRIA.DATABASE;
using CALRIRIA.STRUTTURE;
using System;
using System.Data;
using System.Windows.Forms;
using ToolBar = CALRIRIA.COSTANTI.Interfacce.ToolBar;
using CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera;

namespace CALRIRIA.ORDINI.FORM
{
    public partial class FRM_ADD_ORDINI :XtraForm
    {
        /// <summary>
        /// Receives error text by reference from the toolbar permission call, and is cleared at the
        /// start of every toolbar command.
        /// </summary>
        string _Errore = "";
        /// <summary>
        /// Stays true until the Shown handler has set the toolbar permissions.
        /// </summary>
        bool _InLoading = true;
        DataView iDwAdozioni = null;
        CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ADOZIONI cAdozioni = new DATABASE.Mapping.DATI.TBL.TBL_ADOZIONI();
        CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_PRENOTAZIONI_TESTA cPrenotazioniTesta = new DATABASE.Mapping.DATI.TBL.TBL_PRENOTAZIONI_TESTA();
        CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_PRENOTAZIONI_RIGHE cPrenotazioniRighe = new DATABASE.Mapping.DATI.TBL.TBL_PRENOTAZIONI_RIGHE();
        CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ORDINI_TESTA cOrdiniTesta = new DATABASE.Mapping.DATI.TBL.TBL_ORDINI_TESTA();
        CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ORDINI_RIGHE cOrdiniRighe = new DATABASE.Mapping.DATI.TBL.TBL_ORDINI_RIGHE();
        CALRIRIA.DATABASE.Mapping.DATI.CNF.CNF_Progressivi cProgressivi = new DATABASE.Mapping.DATI.CNF.CNF_Progressivi();

        /// <summary>
        /// Public so the caller can read it after the form closes.
        /// </summary>
        public bool _Esito = false;

        public FRM_ADD_ORDINI()
        {
            InitializeComponent();
        }

        private void FRM_ADD_ORDINI_Shown(object sender, EventArgs e)
        {
            uToolBar.SetPErmessiToolBar(-1, "", Gestione.Inserimento, ref _Errore);
            _InLoading = false;
        }

        private void uToolBar_RequestCommand(object sender, CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi sCommand, EventArgs e)
        {
            _Errore = "";
            switch (sCommand)
            {
                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Stampa:
                    break;
                // Exit reports a false result before closing and disposing the form.
                case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Uscita:
                    _Esito = false;
                    this.Close();
                    this.Dispose();
                    break;

            }
        }



        private void CMD_INDIETRO_PG2_Click(object sender, EventArgs e)
        {
            // Back button returns to the checkbox page, keeping the checkbox states.
            navigationFrame1.SelectedPage = Page_CheckScelte;
        }

        private void CMD_AVANTI_PG1_Click(object sender, EventArgs e)
        {
            navigationFrame1.SelectedPage = Page_Salvataggio;
        }
    }
}
