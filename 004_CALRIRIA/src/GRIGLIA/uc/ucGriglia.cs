/*
 * Loads a data table for a chosen screen kind (the TipoMaschera.Gestione value), binds it to a
 * DevExpress grid, and adapts layout, selection mode, popup menu and row-indicator painting to
 * that kind. Callers start with SetInterfaccia, which stores the kind, module code, delete
 * permission and caller form, then runs BindInterfaccia; BindBaseDatiAsync fills DtListObject from
 * static loaders or cached static tables, and ConnettiGriglie binds it and runs the one-time
 * layout step Disegna, guarded by isInizializzataGriglia. New data can later be pushed through
 * ConnettiGriglieConFiltri or ReloadData, which both reuse ConnettiGriglie. Double clicks, focus
 * and selection changes, the Delete key, popup menu items and filter pasting become RequestCommand
 * or RequestCommandTxDestro events for the host form. The handlers share _Interfaccia to pick
 * per-screen behaviour and read _inLoading to skip drawing work while a load is running.
 */
using DevExpress.Utils;
using DevExpress.Utils.Menu;
using DevExpress.Utils.Svg;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace CALRIRIA.GRIGLIA.uc
{
    /// <summary>
    /// Gestisce l'utilizzo di una griglia SQL passando i parametri di caricamento dati necessari per:
    /// - Procedura di caricamento dati
    /// - DataAccessLayer
    /// - Form trasferimento dati
    /// </summary>
    public partial class ucGriglia : DevExpress.XtraEditors.XtraUserControl
    {

        #region EVENTI Click
        /// <summary>
        /// Raised only through RaiseCommandSelected, passing the row index, the column and an
        /// XtraGrid event code to the host.
        /// </summary>
        public event EditValueChangedHandler EditValueChanged;
        public delegate void EditValueChangedHandler(object sender, int indexRow, DevExpress.XtraGrid.Columns.GridColumn column, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi sCommand);
        /// <summary>
        /// Raised by the double-click, focused-row, selection and Delete-key handlers with an
        /// XtraGrid event code. Every raise goes through Invoke inside a try/catch, so when no host
        /// has subscribed the resulting exception is swallowed and nothing happens.
        /// </summary>
        public event RequestCommandHandler RequestCommand;
        public delegate void RequestCommandHandler(object sender, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi sCommand, EventArgs e);

        /// <summary>
        /// Raised by the popup-menu handler with ToolBar event codes chosen from the clicked item's
        /// caption, or taken from its Tag for captions with no fixed case.
        /// </summary>
        public event RequestCommandTXDestroHandler RequestCommandTxDestro;
        public delegate void RequestCommandTXDestroHandler(object sender, CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi sCommand, System.EventArgs e);

        #endregion

        #region Public/Private Proprietà
        /// <summary>
        /// True only while BindInterfaccia runs BindBaseDatiAsync; the indicator, cell-style,
        /// summary and row-height handlers return early while it is set.
        /// </summary>
        private bool _inLoading = false;
        /// <summary>
        /// Module code taken from SetInterfaccia and passed on to the layout step Disegna.
        /// </summary>
        private string _CodiceModulo = "";
        /// <summary>
        /// Only ever read in this control, where it is forwarded to Disegna; it keeps its empty
        /// initial value here.
        /// </summary>
        private string _CodiceConsorzioGrid = "";
        /// <summary>
        /// Second of the three conditions checked before the Delete key may remove rows; set by
        /// SetInterfaccia.
        /// </summary>
        private bool _RigheCancellabili = false;
        /// <summary>
        /// Static, so one value is shared by every instance of the control: the last SetInterfaccia
        /// call on any grid decides which form owns the delete confirmation dialog.
        /// </summary>
        private static Form _FormChiamante;

        /// <summary>
        /// Errori Interni alla Gestione della Griglia
        /// </summary>
        private string iErrore = "";
        /// <summary>
        /// Returns the error text the loaders write through their ref parameter during
        /// BindBaseDatiAsync; it is reset to empty at the start of each bind, so it reflects only
        /// the last load.
        /// </summary>
        public string GetErrore
        {
            get { return iErrore; }
        }
        /// <summary>
        /// Traccia lo stato di avvenuta inizializzazione della griglia
        /// </summary>
        private bool isInizializzataGriglia = false;
        /// <summary>
        /// Setting it to false makes the next ConnettiGriglie run the Disegna layout step again;
        /// ConnettiGriglie sets it back to true afterwards.
        /// </summary>
        public bool SetisInizializzataGriglia
        {
            get { return isInizializzataGriglia; }
            set { isInizializzataGriglia = value; }
        }
        /// <summary>
        /// Attiva Visualizzazione Navigator Griglia
        /// </summary>
        public bool SetVisibilitaNavigator
        {
            // The getter reads only the navigator's Visible flag, while the setter switches both
            // UseEmbeddedNavigator and Visible together.
            get { return this.Griglia.EmbeddedNavigator.Visible; }
            set
            {
                this.Griglia.UseEmbeddedNavigator = value;
                this.Griglia.EmbeddedNavigator.Visible = value;
            }
        }
        /// <summary>
        /// Proprietà per la Gestione della selezione attiva solo su Root
        /// </summary>
        private bool _FlagMultiSelection = false; // true = MultiSelezione , false = Selezione singola
        /// <summary>
        /// Tipo di Selezione abilitata sulla griglia è possibile utilizzare la selezione singola o a multiselezione
        /// </summary>
        public bool SetTipoSelezione
        {
            // The setter always sets RowSelect as the multi-select mode, whatever the flag.
            // ConnettiGriglie later overrides selection for several screen kinds (check-box
            // selection, or single selection), so the value set here can be replaced after
            // binding.
            get { return _FlagMultiSelection; }
            set
            {
                _FlagMultiSelection = value;
                if (_FlagMultiSelection)
                {
                    this.ViewGriglia.OptionsSelection.MultiSelect = true;
                }
                else
                {
                    this.ViewGriglia.OptionsSelection.MultiSelect = false;
                }
                this.ViewGriglia.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.RowSelect;

            }
        }
        /// <summary>
        /// Handed only to Disegna during the first layout pass; the property is write-only, so
        /// callers must set it before the grid is initialized for it to take effect.
        /// </summary>
        private object[] _FiltriEsterni = null;
        public object[] SetFiltriEsterni
        {
            set { _FiltriEsterni = value; }
        }


        /// <summary>
        /// Proprietà per la Gestione dell'editabilità della Griglia
        /// </summary>
        private bool _GrigliaEditabile = false;
        /// <summary>
        /// The getter returns the cached flag. After Disegna runs, ConnettiGriglie copies the
        /// view's Editable option back into this field, so the layout step can change what this
        /// property reports; the Delete key handler reads it.
        /// </summary>
        public bool SetGrigliaEditabile
        {
            get { return _GrigliaEditabile; }
            set
            {
                _GrigliaEditabile = value;
                this.ViewGriglia.OptionsBehavior.Editable = _GrigliaEditabile;
            }
        }
        /// <summary>
        /// Numero Righe modificate registrate nel Click Edit Griglia
        /// </summary>
        private int RigheModificate = 0;
        /// <summary>
        /// Counter exposed to the host; in this control it changes only through this setter.
        /// </summary>
        public int SetRigheModificate
        {
            get { return RigheModificate; }
            set { RigheModificate = value; }
        }
        /// <summary>
        /// Numero Righe cancellate nella pressione Cancel Edit
        /// </summary>
        private int RigheCancellate = 0;
        /// <summary>
        /// The Delete key handler adds the number of selected rows here before asking the host to
        /// save and subtracts it again when that save request throws.
        /// </summary>
        public int SetRigheCancellate
        {
            get { return RigheCancellate; }
            set { RigheCancellate = value; }
        }
        #endregion

        #region Public Proprietà Interfaccia e Vista Corrente
        /// <summary>
        /// The current screen kind; every per-screen switch in this control reads it.
        /// </summary>
        private CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione _Interfaccia;
        public CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione PutInterfaccia
        {
            set { _Interfaccia = value; }
        }
        /// <summary>
        /// Returns an empty string when the view has no data source, so SetInterfaccia saves and
        /// later restores a filter only when a grid was already bound.
        /// </summary>
        public string SetStringaFiltriAttiviGrid
        {
            get
            {
                if (this.ViewGriglia.DataSource == null) return "";
                else
                    return this.ViewGriglia.ActiveFilterString;
            }
            set
            {
                this.ViewGriglia.ActiveFilterString = value;
            }
        }


        public CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione GetIntefaccia
        {
            get { return _Interfaccia; }
        }
        public DevExpress.XtraGrid.Views.Grid.GridView CurrentGridView
        {
            get { return ViewGriglia; }
        }
        /// <summary>
        /// Returns grid row handles, which follow the view's sort and grouping, not positions in
        /// DtListObject.
        /// </summary>
        public int[] GetSelectedRows
        { get { return this.ViewGriglia.GetSelectedRows(); } }
        /// <summary>
        /// Returns the DataRow behind the focused row, which requires the grid to be bound to a
        /// DataTable or DataView.
        /// </summary>
        public DataRow GetFocusedRows
        { get { return this.ViewGriglia.GetFocusedDataRow(); } }
        public int GetRowCount
        {
            get { return this.ViewGriglia.RowCount; }
        }
        /// <summary>
        /// The row argument is a grid row handle, not a DataTable index, so results follow the
        /// current sort and filter.
        /// </summary>
        public object GetCellValue(int i, string iColonna)
        {
            return this.ViewGriglia.GetRowCellValue(i, iColonna);
        }
        public void SetCellValue(
            int i,
            string iColonna,
            object Valore)
        {
            this.ViewGriglia.SetRowCellValue(i, iColonna, Valore);
        }




        /// <summary>
        /// Ritorna la DataView per l'Intefaccia attiva nella view corrente con possibilità di filtrarla
        /// con stringa di filtro su un campo
        /// </summary>
        /// <param name="iInterfaccia"></param>
        /// <param name="iOrdine"></param>
        /// <returns></returns>
        public DataView GetDataView(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia, string iOrdine)
        {
            // Starts from an empty table; only the two listed async kinds replace it, through
            // GetDataTable, and any other kind except indefinito keeps the empty table. iOrdine
            // must not be null because Trim is called on it.
            DataTable dt = new DataTable("testa");

            switch (iInterfaccia)
            {
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.indefinito:
                    return null;
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaria:
                    dt = GetDataTable(_Interfaccia);
                    break;
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaRicercaVolumi:
                    dt = GetDataTable(_Interfaccia);
                    break;
            }

            DataView dv = dt.DefaultView;
            if (iOrdine.Trim().Length > 0)
                dv.RowFilter = "idOrdine='" + iOrdine.Replace("'", "''") + "'";
            return dv;
        }


        /// <summary>
        /// Ignores its argument and returns a new empty table named testa; BindBaseDatiAsync relies
        /// on it as the fallback so the grid still receives a non-null table.
        /// </summary>
        public DataTable GetDataTable(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia)
        {
            return new DataTable("testa");
        }


        /// <summary>
        /// The three listed kinds return null. Any other kind returns the default view of a fresh
        /// empty table, and since the filter is applied only when the view has rows, no filter is
        /// set on it.
        /// </summary>
        public DataView GetDataViewFiltered(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia, string iFilter)
        {
            DataTable dt = new DataTable("testa");
            switch (iInterfaccia)
            {

                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.indefinito:
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaria:
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaRicercaVolumi:
                    return null;
            }


            DataView dv = dt.DefaultView;
            if (iFilter.Trim().Length > 0 && dv != null && dv.Count > 0)
                dv.RowFilter = iFilter;
            return dv;
        }

        /// <summary>
        /// When true, ValidateRow and RowUpdated return immediately without touching the row.
        /// </summary>
        private bool rigaInmodifica = false;
        public bool GetStatoRigaInModifica
        {
            get { return rigaInmodifica; }
            set { rigaInmodifica = value; }
        }

        /// <summary>
        /// Bound as the grid's DataSource only when DtListObject is null; ReloadData sets it.
        /// </summary>
        public object GetObjList { get; set; }

        /// <summary>
        /// The table currently bound to the grid. The delete path, the indicator painter and the
        /// summary code read it directly, so it must be the grid's real source.
        /// </summary>
        public DataTable DtListObject { get; private set; }
        #endregion


        /// <summary>
        /// Set true only for the booking-header kind, so an empty or null load result is kept
        /// instead of being replaced by the empty fallback table.
        /// </summary>
        private bool _gridFromManualDataTable = false;

        /// <summary>
        /// Control Inizializzamento
        /// </summary>
        public ucGriglia()
        {
            // Only builds the controls; no data is bound until SetInterfaccia or one of the
            // Connetti/Reload methods is called.
            InitializeComponent();
        }

        public void PulisciGriglia()
        {
            // Clears only the DataSource; DtListObject, columns and layout stay, so a later
            // ConnettiGriglie call binds the same data again.
            Griglia.DataSource = null;
        }

        public void EsportaExcel(string iFileName, string iFormat)
        {
            // The format is compared in upper case, so xlsx and XLSX behave the same; any value
            // other than XLSX or XLS writes no file. WYSIWYG export writes the grid as currently
            // shown, including its grouping and formatting.
            switch (iFormat.ToUpper())
            {
                case "XLSX":
                    DevExpress.XtraPrinting.XlsxExportOptionsEx tempE = new DevExpress.XtraPrinting.XlsxExportOptionsEx();
                    tempE.ExportType = DevExpress.Export.ExportType.WYSIWYG;
                    this.Griglia.ExportToXlsx(iFileName, tempE);
                    break;
                case "XLS":
                    DevExpress.XtraPrinting.XlsExportOptionsEx tempO = new DevExpress.XtraPrinting.XlsExportOptionsEx();
                    tempO.ExportType = DevExpress.Export.ExportType.WYSIWYG;
                    this.Griglia.ExportToXls(iFileName, tempO);
                    break;
            }
        }

        /// <summary>
        /// Inizializzazione Impostazioni Griglia
        /// </summary>
        /// <param name="iInterfaccia">Tipo Interfaccia</param>
        /// <param name="iCodiceModulo">Come Modulo di Provenienza dell'Interfaccia></param>
        /// <param name="iFlagMultiSelezione">Abilita Multiselezione</param>
        /// <param name="isInitGriglia">Inizializza Griglia per dataAcceeLayer e Data Table Manuali</param>
        /// <param name="iRigheCancellabili">Possibilità per l'utente di Cancellare le righe della Griglia, selezionate</param>
        /// <param name="iFormChiamante">Per la scrittura di Messaggi Modali</param>
        public void SetInterfaccia(
            CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia,
            string iCodiceModulo,
            bool iFlagMultiSelezione,
            bool isInitGriglia,
            bool iRigheCancellabili, 
            Form iFormChiamante)
        {
            // The active filter string is captured before the reset below clears column filters,
            // so it can be reapplied once the new data is bound.
            string tempoStatoRiferimento = this.SetStringaFiltriAttiviGrid;
            //da abilitare in caso di binding diverso per interfaccia vuol dire metter tutto a nullo
            if (isInitGriglia)
            {
                // A full reset: the table reference is dropped and the init flag cleared so
                // ConnettiGriglie will run Disegna to rebuild the columns.
                DtListObject = null;
                isInizializzataGriglia = false;
                // Removing the old columns lets Disegna create the column set for the new screen
                // kind instead of mixing in the previous one.
                if (this.ViewGriglia.Columns != null && this.ViewGriglia.Columns.Count > 0)
                    this.ViewGriglia.Columns.Clear();
                if (DtListObject != null)
                    DtListObject = new DataTable("Tabella");
                this.ViewGriglia.ClearFindFilter();
                this.ViewGriglia.ClearColumnsFilter();
            }
            // These four values are stored before the indefinito check, so even a call with
            // indefinito updates the module code, delete permission and caller form, while binding
            // nothing.
            _Interfaccia = iInterfaccia;
            _CodiceModulo = iCodiceModulo;
            _RigheCancellabili = iRigheCancellabili;
            _FormChiamante = iFormChiamante;
            if (_Interfaccia == COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.indefinito)
                return;
            // Both the field and the property are set; only the property setter pushes the
            // selection mode to the view.
            _FlagMultiSelection = iFlagMultiSelezione;
            this.SetTipoSelezione = iFlagMultiSelezione;
            BindInterfaccia();
            // Reapplies the saved filter string after the new binding; it only matches if the new
            // data still has the columns the filter names.
            if (!string.IsNullOrEmpty(tempoStatoRiferimento))
                this.SetStringaFiltriAttiviGrid = tempoStatoRiferimento;
        }


        /// <summary>
        /// The form of the call that names a table (TipoTabelle) instead of a mask: the schools
        /// (Istituti) get the school search mask; a table with no mask here binds nothing.
        /// </summary>
        public void SetInterfaccia(
            CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione iTabella,
            string iCodiceModulo,
            bool iFlagMultiSelezione,
            bool isInitGriglia,
            bool iRigheCancellabili,
            Form iFormChiamante)
        {
            // Istituti maps to the school-site search screen; any other table value maps to
            // indefinito, which makes the called overload store its settings and return without
            // binding.
            SetInterfaccia(iTabella == COSTANTI.Interfacce.TipoTabelle.Gestione.Istituti
                    ? COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ISediScolastiche_Ricerca
                    : COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.indefinito,
                iCodiceModulo, iFlagMultiSelezione, isInitGriglia, iRigheCancellabili, iFormChiamante);
        }


        /// <summary>
        /// Imposta il Filtro sulla prima Colonna Usata
        /// </summary>
        /// <param name="iColumnNameFilter"></param>
        /// <param name="iColumnValueFilter"></param>
        public void SetFiltroColonna(string iColumnNameFilter, string iColumnValueFilter)
        {
            // Replaces every existing column filter with one equality criterion. For column Codice
            // and value a'b the criterion is [Codice] = 'a''b'; a null value becomes an empty
            // string, giving [Codice] = ''.
            this.ViewGriglia.ActiveFilter.Clear();
            // The column lookup is by name in the view's column collection; the name must match a
            // column created by the layout step.
            DevExpress.XtraGrid.Columns.GridColumn col = this.ViewGriglia.Columns[iColumnNameFilter];
            DevExpress.XtraGrid.Columns.ColumnFilterInfo filterCriteria = new DevExpress.XtraGrid.Columns.ColumnFilterInfo("[" + iColumnNameFilter + "] = '" + (iColumnValueFilter ?? "").Replace("'", "''") + "'", "");
            this.ViewGriglia.ActiveFilter.Add(col, filterCriteria);
        }


        /// <summary>
        /// Connette la Sorgente Dati a un DataTable con filtri Specifici (Caratterizzati da dove WHERE)
        /// </summary>
        /// <param name="idt"></param>
        public void ConnettiGriglieConFiltri(DataTable idt)
        {
            // The incoming table is copied through AsDataView().ToTable(), so the grid owns a
            // separate table and row filter settings on the caller's default view shape the copy.
            // Clearing the init flag makes ConnettiGriglie rerun Disegna.
            this.ShowWaitMessage(true);
            this.isInizializzataGriglia = false;
            DataView dv = idt.AsDataView();
            this.DtListObject = dv.ToTable();
            this.ConnettiGriglie();
            this.ShowWaitMessage(false);
        }

        /// <summary>
        /// Riconnette la griglia al data table con filtri specifici (caratterizzati dalla clausola WHERE) 
        /// Ma su interfaccia diversa, costoso e lento per creazione della griglia
        /// </summary>
        /// <param name="idt"></param>
        /// <param name="iInterfaccia"></param>
        /// <param name="iMostraWait"></param>
        public void ConnettiGriglieConFiltri(
            DataTable idt,
            CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia,
            bool iMostraWait)
        {
            // Unlike the one-argument overload, this binds the caller's table itself rather than a
            // copy and also switches the screen kind, so Disegna redraws the layout for the new
            // kind.
            if (iMostraWait)
                this.ShowWaitMessage(true);
            _Interfaccia = iInterfaccia;
            this.isInizializzataGriglia = false;
            DtListObject = idt;
            this.ConnettiGriglie();
            if (iMostraWait)
                this.ShowWaitMessage(false);
        }

        /// <summary>
        /// Ricarica la griglia con il datatable e la lista passati
        /// </summary>
        /// <param name="idt"></param>
        /// <param name="iList"></param>
        public void ReloadData(DataTable idt, object iList)
        {
            // Keeps isInizializzataGriglia unchanged, so the existing layout is reused and only
            // the data is swapped; when idt is null ConnettiGriglie binds iList instead.
            this.ShowWaitMessage(true);
            DtListObject = idt;
            GetObjList = iList;
            this.ConnettiGriglie();
            this.ShowWaitMessage(false);
        }

        /// <summary>
        /// Mostra una form di Attesa (padre = al control griglia)
        /// </summary>
        /// <param name="iMostra"></param>
        public void ShowWaitMessage(bool iMostra)
        {
            // Any visible wait form is closed before a new one is shown, so repeated calls with
            // true never stack two splash windows.
            if (iMostra)
            {
                if (WaitForm.IsSplashFormVisible) WaitForm.CloseWaitForm();
                WaitForm.ShowWaitForm();
            }
            else
            {
                if (WaitForm.IsSplashFormVisible) WaitForm.CloseWaitForm();
            }
        }


        /// <summary>
        /// Forwards to EditValueChanged; the EventArgs argument is not passed on, and any
        /// exception, including the one thrown when no host has subscribed, is swallowed.
        /// </summary>
        public void RaiseCommandSelected(object sender,
            int indexRow,
            DevExpress.XtraGrid.Columns.GridColumn column,
            CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi sCommand, EventArgs e)
        {
            try
            {
                this.EditValueChanged.Invoke(sender, indexRow, column, sCommand);
            }
            catch { }
        }


        /// <summary>
        /// Visibilità di Default delle colonne Impostate
        /// </summary>
        /// <param name="Visibile"></param>
        /// <param name="ListNomiColonne"></param>
        public void SetVisibilitaColonneGriglia(bool Visibile, params string[] ListNomiColonne)
        {
            // Delegates to the shared layout helper, which takes the view by ref.
            CALRIRIA.GRIGLIA.LayOut.Init.SetColonneVisibili(ref ViewGriglia, Visibile, ListNomiColonne);
        }

        #region Griglie e Eventi sulla Griglia

        public void ClearSelection()
        {
            this.ViewGriglia.ClearSelection();
        }

        public void SelezionaTutteLeRighe()
        {
            this.ViewGriglia.SelectAll();
        }

        /// <summary>
        /// Carica i dati dell'interfaccia attiva mostrando la form di attesa
        /// </summary>
        private void BindInterfaccia()
        {
            // Returns before showing any wait form when no screen kind is set.
            if (_Interfaccia == COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.indefinito)
                return;
            if (WaitForm.IsSplashFormVisible) WaitForm.CloseWaitForm();
            WaitForm.ShowWaitForm();
            // The description strings update the wait form while the load runs; BindBaseDatiAsync
            // also changes the text before binding.
            WaitForm.SetWaitFormDescription(" In Attesa di Ricezione Dati dal Server");
            // BindBaseDatiAsync runs synchronously here and returns only after data is loaded and
            // bound, so the flag covers the whole load and bind.
            _inLoading = true;
            this.BindBaseDatiAsync();
            _inLoading = false;
            // Each later wait-form call checks visibility first, since the form may already have
            // been closed.
            if (WaitForm.IsSplashFormVisible) WaitForm.SetWaitFormDescription(" Richiesta in Arrivo");
            this.Griglia.Refresh();
            if (WaitForm.IsSplashFormVisible) WaitForm.CloseWaitForm();
        }




        /// <summary>
        /// Bind dei dati su Interfaccia Scelta
        /// </summary>
        private void BindBaseDatiAsync()
        {
            // Resets the table, the error text and the manual-table flag so nothing from the
            // previous screen kind leaks into this load.
            DtListObject = null;
            iErrore = "";
            _gridFromManualDataTable = false;
            switch (_Interfaccia)
            {
                // Paired enum values share one loader, so the async and archive variants of a
                // screen bind the same data.
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetAgenziaEsenzioniAlnerel:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IAgenzieAlnerel:
                    DtListObject = CALRIRIA.CARICAMENTODATI.AgenzieProvince.Carica_TutteAgenzieAlnerel(ref iErrore);
                    break;
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetEditori:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IArchivioEditori:
                    // The shared static table is loaded only when missing or empty, and
                    // DtListObject then refers to that same static table, so edits in the grid
                    // change the cached data other screens read.
                    if (STRUTTURE.InfoDataTable.DATI.Editori._DtElencoEditori == null ||
                        STRUTTURE.InfoDataTable.DATI.Editori._DtElencoEditori.Rows.Count == 0)
                        CALRIRIA.CARICAMENTODATI.Editori.CaricaEditori();
                    DtListObject = STRUTTURE.InfoDataTable.DATI.Editori._DtElencoEditori;
                    break;
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetSoci:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IArchivioSoci:
                    DtListObject = CALRIRIA.CARICAMENTODATI.Soci.Carica_Tutti_Soci_NonAnnullati(ref iErrore);
                    break;

                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetDocenti:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IDocenti:
                    // Teachers are always reloaded, with an empty argument, and the grid is bound
                    // to the static table the loader fills.
                    CALRIRIA.CARICAMENTODATI.Docenti.CaricaTuttiiDocenti("");
                    DtListObject = STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti;
                    break;
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetDocentiNote:
                    DtListObject = CALRIRIA.CARICAMENTODATI.DocentiNote.CaricaTuttiiDocentiNote("Denominazione");
                    break;
                // These kinds load nothing here, leaving DtListObject null so the fallback below
                // binds an empty table.
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaRicercaVolumi:
                    break;
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetPrenotazioneTesta:
                    // The manual-table flag keeps this result even when empty; if the loader
                    // returns null, ConnettiGriglie binds GetObjList instead.
                    DtListObject = CALRIRIA.CARICAMENTODATI.Prenotazioni_Testa.CaricaDati();
                    _gridFromManualDataTable = true;
                    break;

                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaria:
                    break;
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTitoli:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IArchivioLibri:
                    if (STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri == null ||
                        STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri.Rows.Count == 0)
                        CALRIRIA.CARICAMENTODATI.Libri.CaricaTuttiIlibri();
                    DtListObject = STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri;
                    break;
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ISediScolastiche_Ricerca:
                    CALRIRIA.CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(ref iErrore);
                    DtListObject = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche;
                    break;
            }
            WaitForm.SetWaitFormDescription("Caricamento Interfaccia");
            // Example: if the members loader returns a table with 0 rows, the condition holds and
            // the grid is bound to the empty testa table from GetDataTable.
            if ((DtListObject == null || DtListObject.Rows.Count == 0) && !_gridFromManualDataTable)
                DtListObject = GetDataTable(_Interfaccia);
            ConnettiGriglie();
        }





        private void ConnettiGriglie()
        {
            // The source is cleared first and group summaries removed, so the per-kind summary
            // added below does not pile up over repeated binds.
            Griglia.DataSource = null;
            ViewGriglia.GroupSummary.Clear();
            // A null table falls back to the object list, which may itself be null.
            if (DtListObject == null)
                Griglia.DataSource = this.GetObjList;
            else
                Griglia.DataSource = DtListObject;
            // Reopening the find panel when it is already visible refreshes it against the new
            // data source.
            if (ViewGriglia.IsFindPanelVisible) ViewGriglia.ShowFindPanel();
            //Configura la Voci di Header Totali
            switch (_Interfaccia)
            {
                // For these kinds multi-selection uses check boxes and a count group summary is
                // added; this overrides what SetTipoSelezione set.
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaria:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaRicercaVolumi:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.asyncAgentiVenditaLibri:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.asyncAgentiPagato:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.asyncAgentiConteggi:
                    Griglia.EmbeddedNavigator.Visible = true;
                    Griglia.EmbeddedNavigator.Dock = DockStyle.Bottom;
                    ViewGriglia.OptionsView.ShowGroupPanel = true;
                    ViewGriglia.OptionsView.RowAutoHeight = true;
                    ViewGriglia.OptionsSelection.MultiSelect = true;
                    ViewGriglia.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CheckBoxRowSelect;
                    this.ViewGriglia.GroupSummary.Add(DevExpress.Data.SummaryItemType.Count, String.Empty);
                    break;

                // Teacher screens use single selection. Griglia_Paint is attached on each pass
                // through this branch, and it only acts while the grid is not yet initialized.
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetDocenti:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetDocentiNote:
                    Griglia.EmbeddedNavigator.Visible = true;
                    Griglia.EmbeddedNavigator.Dock = DockStyle.Bottom;
                    ViewGriglia.OptionsView.ShowGroupPanel = true;
                    ViewGriglia.OptionsView.RowAutoHeight = true;
                    ViewGriglia.OptionsSelection.MultiSelect = false;
                    this.ViewGriglia.GroupSummary.Add(DevExpress.Data.SummaryItemType.Count, String.Empty);
                    this.Griglia.Paint += Griglia_Paint;
                    break;

                // These kinds use single selection and, unlike the other branches, also show the
                // footer, with a count group summary.
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetAgenziaEsenzioniAlnerel:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetEditori:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetSoci:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTitoli:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetPrenotazioneTesta:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ASYNC_VERIFICA_SALDOCONSORZIO:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ASYNC_CardFidelity_Punti:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ASYNC_CardFidelity_PreRegistrati:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ASYNC_ALNEREL_COLLETTORI:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetRiaperturaVolumi:
                    //Configura la Voci di Header Totali
                    Griglia.EmbeddedNavigator.Visible = true;
                    Griglia.EmbeddedNavigator.Dock = DockStyle.Bottom;
                    ViewGriglia.OptionsView.ShowGroupPanel = true;
                    ViewGriglia.OptionsView.ShowFooter = true;
                    ViewGriglia.OptionsView.RowAutoHeight = true;
                    ViewGriglia.OptionsSelection.MultiSelect = false;
                    ViewGriglia.GroupSummary.Add(DevExpress.Data.SummaryItemType.Count, String.Empty);
                    break;
            }
            // The layout step Disegna runs only on the first bind after the flag is cleared; later
            // binds keep the existing columns and layout.
            if (this.isInizializzataGriglia == true) ;
            else
            {
                if (WaitForm.IsSplashFormVisible) WaitForm.SetWaitFormDescription(" Validazione Certificato");
                //Inizializza
                if (this.isInizializzataGriglia == false)
                {
                    // Disegna receives the view, the control, the screen kind, the codes, the
                    // external filters and the image collection, and builds the columns for the
                    // kind.
                    CALRIRIA.GRIGLIA.LayOut.Init.Disegna(ref ViewGriglia, ref Griglia, _Interfaccia, _CodiceConsorzioGrid, _CodiceModulo, _FiltriEsterni, svgImages);
                    // The editable flag is read back after layout, so the Delete key guard follows
                    // what Disegna decided.
                    _GrigliaEditabile = ViewGriglia.OptionsBehavior.Editable;
                }
                isInizializzataGriglia = true;
            }
        }

        /// <summary>
        /// Gestione DoubleClick su Griglia
        /// </summary>
        private void ViewGriglia_DoubleClick(object sender, EventArgs e)
        {
            // Sends the double-click event code to the host; with no subscriber the exception is
            // swallowed.
            try
            {
                this.RequestCommand.Invoke(this, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi.ccEventoDoppioClick, new System.EventArgs());
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Gestione Cambiamento Riga Focalizzata
        /// </summary>
        private void ViewGriglia_FocusedRowChanged(object sender, DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs e)
        {
            // Returns when no source is bound, so no focus event reaches the host while
            // ConnettiGriglie sets DataSource to null during rebinding.
            if (this.Griglia.DataSource == null) return;
            try
            {
                this.RequestCommand.Invoke(this, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi.ccEventoFocusSuRigaGrigliaCambiato, new System.EventArgs());
            }
            catch (Exception)
            {
            }
        }
        /// <summary>
        /// Evento per Avvio operazioni sulla griglia selezionata dai pulsanti 
        /// su toolbar e Manu Vista PopUp
        /// </summary>
        private void ViewGriglia_SelectionChanged(object sender, DevExpress.Data.SelectionChangedEventArgs e)
        {
            // Same guard as the focus handler: no selection event is raised while the grid has no
            // data source.
            if (this.Griglia.DataSource == null) return;
            try
            {
                this.RequestCommand.Invoke(this, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi.ccEventoSelezioneRigheCambiata, new System.EventArgs());
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Key pressed
        /// Prevente cancellazione righe su esterno
        /// </summary>
        private void Grid_KeyDown(object sender, KeyEventArgs e)
        {
            // Rows are deleted only when the grid is editable, deletion is allowed, and no cell
            // editor is open, so Delete inside an editor acts on the cell text instead.
            if (e.KeyCode == Keys.Delete)
            {
                if (_GrigliaEditabile == false)
                    return;
                if (_RigheCancellabili == false)
                    return;
                if (ViewGriglia.State == DevExpress.XtraGrid.Views.Grid.GridState.Editing)
                    return;
                // Asks for confirmation, showing the number of selected rows, with the caller form
                // as owner; any result other than OK leaves the rows untouched.
                if (CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(_FormChiamante,
                                                "Cancellazione",
                                                "Si sta Procedendo con la cancellazione delle " + this.ViewGriglia.SelectedRowsCount + " righe Selezionate. Continuare?",
                                                CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.checkBox)
                    == System.Windows.Forms.DialogResult.OK)
                {
                    // The selected handles are captured before the save request, so the rollback
                    // below subtracts the same count that was added.
                    int[] selRows = this.ViewGriglia.GetSelectedRows();
                    this.RigheCancellate += this.ViewGriglia.SelectedRowsCount;
                    string iErrore = "";
                    try
                    {
                        // The host is asked to save; an exception text goes into a local variable
                        // that hides the field, so GetErrore is not changed by this path.
                        RequestCommand.Invoke(this, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi.ccEventoRichiestaSalva, new System.EventArgs());
                    }
                    catch (Exception ex) { iErrore = ex.ToString(); }
                    // When a subscriber exists and its save threw, the counter is rolled back and
                    // no row is removed. With no subscriber, Invoke throws but the null check lets
                    // the deletion go ahead.
                    if (RequestCommand != null && iErrore.Length > 0)
                    {
                        this.RigheCancellate -= selRows.Length;
                        return;
                    }

                    // Pending edits are committed first, then the selected rows are marked
                    // deleted; the rebind copies the table through its default view, which leaves
                    // out deleted rows, so they disappear from the new table.
                    DtListObject.AcceptChanges();
                    this.ViewGriglia.DeleteSelectedRows();

                    this.ConnettiGriglieConFiltri(DtListObject);
                }
            }
            else { };
        }

        #endregion






        #region Eventi RowIndicator/Gestione Prima Colonna Disegnata

        /// <summary>
        /// Calcola il totale personalizzato delle sedi distinte sulla colonna CODSEDE
        /// </summary>
        private void ViewGriglia_CustomSummaryCalculate(object sender, DevExpress.Data.CustomSummaryEventArgs e)
        {
            // Skipped while loading. For the two agent kinds, at the final stage of the CODSEDE
            // total, the total is replaced by the number of distinct codsede values; rows with
            // sites A, A and B give 2.
            if (_inLoading)
                return;
            switch (_Interfaccia)
            {
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.asyncAgentiVenditaLibri:
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.asyncAgentiPagato:
                    if (e.IsTotalSummary && e.SummaryProcess == DevExpress.Data.CustomSummaryProcess.Finalize)
                    {

                        //Filter the Data View
                        DevExpress.XtraGrid.Views.Grid.GridView view = sender as DevExpress.XtraGrid.Views.Grid.GridView;
                        if (e.Item == view.Columns["CODSEDE"].SummaryItem)
                        {
                            // The count uses the table's DefaultView, not the grid's visible rows,
                            // so grid filters do not change this total.
                            int totSedi = DtListObject.DefaultView.ToTable(true, "codsede").Rows.Count;
                            e.TotalValue = totSedi;
                        }

                    }
                    break;
                default:
                    break;
            }
        }
        /// <summary>
        /// Modifica Altezza di Riga
        /// </summary>
        private void ViewGriglia_CalcRowHeight(object sender, DevExpress.XtraGrid.Views.Grid.RowHeightEventArgs e)
        {
            // For the two agent kinds every data row gets a fixed height of 28 pixels; other kinds
            // keep the grid's own heights.
            if (_inLoading)
                return;
            switch (_Interfaccia)
            {
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.asyncAgentiVenditaLibri:
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.asyncAgentiPagato:
                    DevExpress.XtraGrid.Views.Grid.GridView View = sender as DevExpress.XtraGrid.Views.Grid.GridView;
                    if (View == null) return;
                    if (e.RowHandle >= 0)
                        e.RowHeight = 28;
                    // When the handle equals the row count, automatic row height is switched on
                    // for the view.
                    if (e.RowHandle == this.ViewGriglia.RowCount)
                    {
                        this.ViewGriglia.OptionsView.RowAutoHeight = true;
                    }
                    break;
                default:
                    break;


            }


        }

        private void Griglia_Paint(object sender, PaintEventArgs e)
        {
            // Acts only before the first layout: it makes sure the find panel is shown; after
            // ConnettiGriglie sets the init flag this handler does nothing.
            if (isInizializzataGriglia == false)
            {
                if (!this.ViewGriglia.FindPanelVisible)
                    this.ViewGriglia.ShowFindPanel();
                this.ViewGriglia.ShowFindPanel();
            }
        }

        /// <summary>
        /// Custom Draws the Object
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void ViewGriglia_CustomDrawRowIndicator(object sender, DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs e)
        {
            // While loading, marking the event handled suppresses all indicator drawing, including
            // the grid's default.
            if (_inLoading)
            {
                e.Handled = true;
                return;
            }
            switch (_Interfaccia)
            {

                // The agent-payment kind never draws an indicator at all.
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.asyncAgentiPagato:
                    e.Handled = true;
                    return;

                default:
                    break;
            }
            DevExpress.XtraGrid.Views.Grid.GridView view = sender as DevExpress.XtraGrid.Views.Grid.GridView;

            // Clearing the image index hides the grid's default indicator glyph; non-data rows
            // such as group rows then keep default drawing since Handled stays false.
            e.Info.ImageIndex = -1;
            if (!view.IsDataRow(e.RowHandle))
                return;
            // The default background is drawn first, then a rectangle inset inside it: bounds at
            // 0,0 with size 40x20 give a rectangle at 2,1 with size 36x17.
            e.Painter.DrawObject(e.Info);
            Rectangle r = new Rectangle(e.Bounds.Left + 2, e.Bounds.Top + 1, e.Bounds.Width - 4, e.Bounds.Height - 3);
            int idProgrRiga = e.RowHandle;
            if (DtListObject == null) return;
            // The row handle is compared with the table's row count and drawing stops when it is
            // not smaller.
            if (!(idProgrRiga < DtListObject.Rows.Count))
                return;
            DataRow dr = view.GetDataRow(e.RowHandle);
            if (dr == null) return;
            Color riga_Colore = Color.Empty;
            if (dr != null)
            {
                switch (_Interfaccia)
                {
                    case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetPrenotazioneTesta:
                        try
                        {
                            // The state value picks the colour: 15 gives Gold, 500 Green, and an
                            // unlisted number such as 7 gives White. A value that is not a number
                            // throws, is caught, and leaves the colour empty, so no custom fill is
                            // drawn.
                            switch (System.Convert.ToInt32(dr["FkStato"].ToString()))
                            {
                                case 0: riga_Colore = Color.Yellow; break;
                                case 15: riga_Colore = Color.Gold; break;
                                case 90: riga_Colore = Color.Violet; break;
                                case 100: riga_Colore = Color.LightBlue; break;
                                case 190: riga_Colore = Color.Blue; break;
                                case 200: riga_Colore = Color.Navy; break;
                                case 500: riga_Colore = Color.Green; break;
                                default: riga_Colore = Color.White; break;
                            }
                        }
                        catch { }
                        break;

                    case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.asyncAgentiPagato:
                        e.Handled = true;
                        return;

                    // Every data row of the volume-search kind gets the same light green marker.
                    case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaRicercaVolumi:
                        riga_Colore = Color.LightGreen;
                        break;


                }
                // Only a chosen colour triggers the custom fill; rows whose DataRow is Modified
                // also get a corner marker, yellow on black, at the top left.
                if (riga_Colore.IsEmpty == false)
                {
                    e.Cache.FillRectangle(e.Cache.GetSolidBrush(riga_Colore), r);
                    e.Cache.DrawRectangle(e.Cache.GetPen(Color.Black), r);
                    if (dr.RowState == DataRowState.Modified)
                    {
                        CALRIRIA.GRIGLIA.LayOut.Init.PaintMarkerCorner(r, Color.Black, Color.Yellow, CALRIRIA.GRIGLIA.LayOut.Init.MarkerCornerAlignment.LeftTop, e.Cache);
                    }
                    // Marking the event handled stops the grid from drawing its default indicator
                    // over the custom one.
                    e.Handled = true;
                }
            }
        }
        /// <summary>
        /// Interfaccie Collegate al Row Cell Analizzato
        /// </summary>
        private void ViewGriglia_RowCellStyle(object sender, DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs e)
        {
            // Only the guards run here; the switch has no per-kind case, so no cell style is
            // changed.
            if (_inLoading) return;
            DevExpress.XtraGrid.Views.Grid.GridView view = sender as DevExpress.XtraGrid.Views.Grid.GridView;
            if (!view.IsDataRow(e.RowHandle))
                return;
            DataRow dr = view.GetDataRow(e.RowHandle);
            if (dr == null) return;
            switch (_Interfaccia)
            {
                default:
                    break;
            }
        }

        /// <summary>
        /// Gestione Pulsanti Bottoni inseriti su Colonne
        /// </summary>
        private void ViewGriglia_RowCellClick(object sender, DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs e)
        {
            //se non contiene dati esci
            if (e.CellValue == null || string.IsNullOrEmpty(e.CellValue.ToString())) { e.Handled = true; return; }
            // Empty cells end above; for every other cell the click is marked handled, with no
            // per-kind action in the switch.
            switch (_Interfaccia)
            {

                default:
                    break;
            }
            e.Handled = true;
        }

        /// <summary>
        /// Evento in seguito alla modifica del Campo
        /// </summary>
        private void ViewGriglia_CellValueChangedAsync(object sender, DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs e)
        {
            // Looks up the changed row and stops on null; the switch has no per-kind case, so
            // nothing else happens.
            DevExpress.XtraGrid.Views.Grid.GridView View = sender as DevExpress.XtraGrid.Views.Grid.GridView;
            DataRow dr = View.GetDataRow(e.RowHandle);
            if (dr == null) return;
            switch (_Interfaccia)
            {

                default:
                    break;
            }
        }

        private void ViewGriglia_ValidateRow(object sender, DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs e)
        {
            DevExpress.XtraGrid.Views.Grid.GridView View = sender as DevExpress.XtraGrid.Views.Grid.GridView;
            // The rigaInmodifica flag makes validation return before any check.
            if (rigaInmodifica) return;
            if (!View.IsDataRow(e.RowHandle))
                return;
            DataRow dr = View.GetDataRow(e.RowHandle);
            if (dr == null) return;
            switch (_Interfaccia)
            {

                default:
                    break;
            }
        }

        /// <summary>
        /// Evento su riga aggiornata: conferma la riga corrente
        /// </summary>
        private void ViewGriglia_RowUpdated(object sender, DevExpress.XtraGrid.Views.Base.RowObjectEventArgs e)
        {
            // Skipped while rigaInmodifica is set or when the handle is not a data row.
            DevExpress.XtraGrid.Views.Grid.GridView View = sender as DevExpress.XtraGrid.Views.Grid.GridView;
            if (rigaInmodifica) return;
            if (!View.IsDataRow(e.RowHandle))
                return;
            DataRow dr = View.GetDataRow(e.RowHandle);
            if (dr == null) return;
            switch (_Interfaccia)
            {

                default:
                    // Commits the current row in both the focused view and this view so the edit
                    // reaches the bound table.
                    Griglia.FocusedView.UpdateCurrentRow();
                    View.UpdateCurrentRow();
                    int iu = DtListObject.Rows.Count;
                    break;
            }

        }

        private void ViewGriglia_PopupMenuShowing(object sender, DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs e)
        {
            // Only row menus, and user menus over the empty area below the rows, are replaced; a
            // new menu is created when none exists, otherwise the grid's default items are
            // cleared.
            if (e.MenuType == DevExpress.XtraGrid.Views.Grid.GridMenuType.Row ||
                (e.MenuType == DevExpress.XtraGrid.Views.Grid.GridMenuType.User &&
                 e.HitInfo.HitTest == DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.EmptyRow))
            {
                if (e.Menu == null)
                {
                    e.Menu = new DevExpress.XtraGrid.Menu.GridViewMenu(sender as DevExpress.XtraGrid.Views.Grid.GridView);
                }
                else
                {
                    e.Menu.Items.Clear();
                }
                DXMenuItem gridMItemBase = null;
                List<DXMenuItem> lMenu =
                    new List<DXMenuItem>();
                switch (_Interfaccia)
                {

                    // Teacher screens get the book-booking item first, which the click handler
                    // forwards as a ToolBar event.
                    case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetDocenti:
                        gridMItemBase = new DXMenuItem("Effettua Prenotazione Libri", HandlerPopUpMenuRigheClick, this.svgImages.GetImage("Prenotazioni"));
                        gridMItemBase.Tag = e.HitInfo.RowInfo;
                        e.Menu.Items.Add(gridMItemBase);
                        break;


                }
                // Captions here are matched as text by HandlerPopUpMenuRigheClick, so changing a
                // caption means changing the case label there too.
                gridMItemBase = new DXMenuItem("Copia Valore Cella", HandlerPopUpMenuRigheClick, this.svgImages.GetImage("COPY"));
                gridMItemBase.Tag = e.HitInfo.RowInfo;
                e.Menu.Items.Add(gridMItemBase);
                gridMItemBase = new DXMenuItem("Seleziona Tutte le Righe", HandlerPopUpMenuRigheClick, this.svgImages.GetImage("checkbox"));
                gridMItemBase.Tag = e.HitInfo.RowInfo;
                e.Menu.Items.Add(gridMItemBase);
                foreach (DXMenuItem GMenu in lMenu)
                {
                    e.Menu.Items.Add(GMenu);
                }

                gridMItemBase = new DXMenuItem("Salva Configurazione Colonne", HandlerPopUpMenuRigheClick, this.svgImages.GetImage("salvagriglia"));
                gridMItemBase.Tag = e.HitInfo.RowInfo;
                // A separator is drawn before the layout items whenever other items precede them.
                gridMItemBase.BeginGroup = e.Menu.Items.Count > 0;
                e.Menu.Items.Add(gridMItemBase);
                gridMItemBase = new DXMenuItem("Ripristina Configurazione Colonne", HandlerPopUpMenuRigheClick, this.svgImages.GetImage("ripristinagriglia"));
                gridMItemBase.Tag = e.HitInfo.RowInfo;
                e.Menu.Items.Add(gridMItemBase);
            }
        }
        private void ViewGriglia_ShowingEditor(object sender, System.ComponentModel.CancelEventArgs e)
        {
            // Returns for non-data or unbound rows; otherwise the editor is always allowed to
            // open.
            DevExpress.XtraGrid.Views.Grid.GridView View = sender as DevExpress.XtraGrid.Views.Grid.GridView;
            if (!View.IsDataRow(View.FocusedRowHandle))
                return;
            DataRow dr = View.GetDataRow(View.FocusedRowHandle);
            if (dr == null) return;

            switch (_Interfaccia)
            {
                default:
                    break;
            }

            e.Cancel = false;
        }




        private void ViewGriglia_FilterEditorCreated(object sender, DevExpress.XtraGrid.Views.Base.FilterControlEventArgs e)
        {
            // For teacher and volume-search screens the filter editor gets a Paste button and a
            // Ctrl+V key hook, both ending in ApplyFilter.
            switch (_Interfaccia)
            {
                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetDocenti:

                case COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.AsyncGetTestaRicercaVolumi:

                    SimpleButton pasteButton = new SimpleButton() { Dock = DockStyle.Right, MaximumSize = new Size() { Width = 100, Height = 30 }, Text = "Paste" };
                    pasteButton.Tag = e.FilterControl;
                    e.FilterControl.Controls.Add(pasteButton);
                    e.FilterControl.PreviewKeyDown += new PreviewKeyDownEventHandler(FilterControl_PreviewKeyDown);
                    pasteButton.Click += Button_Click;
                    break;
            }
        }
        void FilterControl_PreviewKeyDown(object sender, PreviewKeyDownEventArgs e)
        {
            FilterControl fControl = sender as FilterControl;
            // Requires the V key bits and Control as the only pressed modifier.
            if ((e.KeyCode & Keys.V) == Keys.V && Control.ModifierKeys == Keys.Control)
                ApplyFilter(fControl);
        }
        void Button_Click(object sender, EventArgs e)
        {
            // The filter editor is found through the Tag set when the button was created.
            SimpleButton button = sender as SimpleButton;
            FilterControl fControl = button.Tag as FilterControl;
            ApplyFilter(fControl);
        }
        /// <summary>
        /// The field comes from the grid's focused column and the values from clipboard lines; the
        /// In criterion replaces everything in the filter editor. With column Codice and clipboard
        /// lines A, B, an empty line and C, the result is Codice In (A, B, C).
        /// </summary>
        public void ApplyFilter(FilterControl fcontrol)
        {
            string fieldName = "";
            try
            {
                // The try/catch covers a missing focused column; an empty name then stops the
                // method.
                fieldName = this.ViewGriglia.FocusedColumn.FieldName;
            }
            catch (Exception) { }
            if (string.IsNullOrEmpty(fieldName))
                return;
            string str = Clipboard.GetText();
            if (string.IsNullOrEmpty(str))
                return;
            // Lines are split on Environment.NewLine and empty entries removed, so blank lines add
            // no values.
            string[] val = str.Split(new string[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries);
            fcontrol.FilterCriteria = new DevExpress.Data.Filtering.InOperator(fieldName, val);
        }

        private void HandlerPopUpMenuRigheClick(object sender, EventArgs e)
        {
            DevExpress.Utils.Menu.DXMenuItem item = sender as DevExpress.Utils.Menu.DXMenuItem;
            if (item == null) return;
            // Dispatch is by caption text; the fixed captions forward a set ToolBar code to the
            // host, and exceptions, including the one from no subscriber, are swallowed.
            switch (item.Caption)
            {
                case "Inserisci nuova Riga":
                    try
                    {
                        this.RequestCommandTxDestro.Invoke(this, COSTANTI.Interfacce.ToolBar.Eventi.ccEventoMenuContestuale_InserisciNuovaRiga, new System.EventArgs());
                    }
                    catch { }
                    break;
                case "Modifica Riga":
                    try
                    {
                        this.RequestCommandTxDestro.Invoke(this, COSTANTI.Interfacce.ToolBar.Eventi.ccEventoMenuContestuale_ModificaRiga, new System.EventArgs());
                    }
                    catch { }
                    break;
                case "Modifica Righe Selezionate":
                    try
                    {
                        this.RequestCommandTxDestro.Invoke(this, COSTANTI.Interfacce.ToolBar.Eventi.ccEventoMenuContestuale_ModificaRigheSelezionate, new System.EventArgs());
                    }
                    catch { }
                    break;
                case "Modifica Dati Contrattuali":
                    try
                    {
                        this.RequestCommandTxDestro.Invoke(this, COSTANTI.Interfacce.ToolBar.Eventi.ccEventoMenuContestuale_ModificaDatiContratto, new System.EventArgs());
                    }
                    catch { }
                    break;

                case "Effettua Prenotazione Libri":
                    try
                    {
                        this.RequestCommandTxDestro.Invoke(this, COSTANTI.Interfacce.ToolBar.Eventi.ccEventoMenuContestuale_PrenotaDocente, new System.EventArgs());
                    }
                    catch { }
                    break;

                case "Copia Valore Cella":
                    // Copies only non-null, non-empty values of the focused cell; clipboard errors
                    // are ignored.
                    if (this.ViewGriglia.GetRowCellValue(this.ViewGriglia.FocusedRowHandle, this.ViewGriglia.FocusedColumn) != null &&
                        this.ViewGriglia.GetRowCellValue(this.ViewGriglia.FocusedRowHandle, this.ViewGriglia.FocusedColumn).ToString() != string.Empty)
                        try
                        {
                            Clipboard.SetText(this.ViewGriglia.GetRowCellValue(this.ViewGriglia.FocusedRowHandle, this.ViewGriglia.FocusedColumn).ToString());
                        }
                        catch { }
                    break;
                case "Seleziona Tutte le Righe":
                    this.ViewGriglia.SelectAll();
                    break;

                case "Salva Configurazione Colonne":
                    // Saves the current column layout to the file named from the screen kind's
                    // enum name.
                    this.ViewGriglia.SaveLayoutToXml(Utility.GetNomeFileLayoutGriglia(this._Interfaccia.ToString()));
                    break;
                case "Ripristina Configurazione Colonne":
                    // Deleting the saved file is the only step taken; the columns on screen stay
                    // as they are.
                    string iPath = Utility.GetNomeFileLayoutGriglia(this._Interfaccia.ToString());
                    System.IO.File.Delete(iPath);
                    break;

                default:
                    //richiesta diretta di comando
                    try
                    {
                        // Other captions are sent with their Tag cast to a ToolBar event code; a
                        // Tag of another type makes the cast throw, which the catch swallows.
                        this.RequestCommandTxDestro.Invoke(this, (CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi)item.Tag, new System.EventArgs());
                    }
                    catch { }
                    break;
            }
        }

        #endregion
    }
}
