/*
 * Hosts a DevExpress TreeList that shows hierarchical rows, with the Scuole interface as the only
 * case that loads and keys data. SetInterfaccia is the entry point: it stores the interface,
 * module code, caller and selection mode, can reset columns and filters, then BindInterfacciaAsync
 * loads a DataTable on the calling thread and ConnettiTree binds it and draws the column layout
 * once, guarded by isInizializzataGriglia. ConnettiGriglieConFiltri and ReloadData rebind data
 * supplied by the host. Focus changes and some context-menu commands are passed to the host
 * through the RequestCommand and RequestCommandTxDestro events.
 */
using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.Utils.Menu;
using DevExpress.XtraSplashScreen;
using DevExpress.XtraTreeList;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Menu;
using CALRIRIA.DATABASE.Mapping.DATI.TBL;
using CALRIRIA.GRIGLIE.uc;
using CALRIRIA.UTILITY;
using CALRIRIA.STRUTTURE;
using static CALRIRIA.STRUTTURE.Utente;
using CALRIRIA.CARICAMENTODATI;


namespace CALRIRIA.GRIGLIA.uc
{
    public partial class TreeView : DevExpress.XtraEditors.XtraUserControl
    {
        public delegate void RequestCommandHandler(object sender, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi sCommand, EventArgs e);
        public delegate void RequestCommandTXDestroHandler(object sender, CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi sCommand, EventArgs e);
        #region Inizio Gestione Eventi
        /// <summary>
        /// Raised on every focused-node change; it is invoked inside a try/catch with no null
        /// check, so having no subscriber ends in a swallowed exception rather than a crash.
        /// </summary>
        public event RequestCommandHandler RequestCommand;
        /// <summary>
        /// Raised by HandlerPopUpMenuRigheClick for the add and edit captions, under the same
        /// try/catch pattern as RequestCommand.
        /// </summary>
        public event RequestCommandTXDestroHandler RequestCommandTxDestro;
        #endregion
        #region "Campi Locali  e Parametri"
        #region MyRegion da Cambiare In Base alla Lettura del Codice
        private CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione _Interfaccia;
        private int _idUtente;
        /// <summary>
        /// True only while BindBaseDatiAsync runs; TreeList_NodeCellStyle skips level colouring
        /// during that window.
        /// </summary>
        private bool _inLoading = false;
        #endregion
        private string _CodiceModulo = "";
        private string _CodiceConsorzioTree = "";
        private bool _FlagMultiSelection = false;
        private bool _GrigliaEditabile = false;
        private bool _RigheCancellabili = false;
        /// <summary>
        /// Static, so the caller passed to the last SetInterfaccia on any instance is shared by
        /// every TreeView.
        /// </summary>
        private static Form _FormChiamante;
        private object[] _FiltriEsterni = null;
        /// <summary>
        /// Once true, ConnettiTree no longer calls Disegna; SetInterfaccia with isInitGriglia and
        /// ConnettiGriglieConFiltri reset it, while ReloadData keeps the current layout.
        /// </summary>
        private bool isInizializzataGriglia = false;
        private int RigheCancellate = 0;
        private int RigheModificate = 0;
        #endregion
        public TreeView()
        {
            InitializeComponent();
        }
        #region Getteri e Setteri"
        public bool SetisInizializzataGriglia
        {
            get { return isInizializzataGriglia; }
            set { isInizializzataGriglia = value; }
        }
        /// <summary>
        /// Setting it toggles TreeList multi-selection; the mode is forced to RowSelect in both
        /// cases, so the setter also runs when turning multi-select off.
        /// </summary>
        public bool SetTipoSelezione
        {
            get { return _FlagMultiSelection; }
            set
            {
                _FlagMultiSelection = value;
                if (_FlagMultiSelection)
                {
                    TreeList.OptionsSelection.MultiSelect = true;
                }
                else
                {
                    TreeList.OptionsSelection.MultiSelect = false;
                }
                TreeList.OptionsSelection.MultiSelectMode = TreeListMultiSelectMode.RowSelect;
            }
        }
        /// <summary>
        /// Write-only; the array reaches the tree only as an argument to Disegna on the first
        /// layout draw.
        /// </summary>
        public object[] SetFiltriEsterni
        {
            set { _FiltriEsterni = value; }
        }
        /// <summary>
        /// The setter pushes the flag into the TreeList; ConnettiTree later reads Editable back
        /// after Disegna, so the layout can override a value set here.
        /// </summary>
        public bool SetGrigliaEditabile
        {
            get
            { return _GrigliaEditabile; }
            set
            {
                _GrigliaEditabile = value;
                TreeList.OptionsBehavior.Editable = _GrigliaEditabile;
            }

        }
        public int SetRigheModificate
        {
            get { return RigheModificate; }
            set { RigheModificate = value; }
        }
        public int SetRigheCancellate
        {
            get { return RigheCancellate; }
            set { RigheCancellate = value; }
        }
        public CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione PutInterfaccia
        { set { _Interfaccia = value; } }
        public CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione GetIntefaccia
        { get { return _Interfaccia; } }
        /// <summary>
        /// Returns only the focused record, not the multi-selection, and null when nothing has
        /// focus. For Scuole it returns the DataRow found by node Id; for other interfaces, the
        /// record the node is bound to.
        /// </summary>
        public object GetSelectedRows
        {
            get
            {
                if (TreeList.FocusedNode == null) return null;
                object FocusedRow = TreeList.GetDataRow(TreeList.FocusedNode.Id);
                object objRigaSelezionata = TreeList.GetDataRecordByNode(TreeList.FocusedNode);
                switch (_Interfaccia)
                {
                    case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Scuole: { objRigaSelezionata = FocusedRow; break; }
                }
                return objRigaSelezionata;
            }
        }
        /// <summary>
        /// For nd it returns null, for Scuole a view over DtListObject, and for any other interface
        /// a view over a fresh empty table. A non-blank iOrdine filters on idOrdine with single
        /// quotes doubled, e.g. "O'1" becomes idOrdine='O''1'.
        /// </summary>
        public DataView GetDataView(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia, string iOrdine)
        {
            DataTable dt = new DataTable("testa");
            switch (iInterfaccia)
            {
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.nd: { return null; }
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Scuole: { dt = DtListObject; break; }
            }
            DataView myDataView = dt.AsDataView();
            if (iOrdine.Trim().Length > 0) myDataView.RowFilter = "idOrdine='" + iOrdine.Replace("'", "''") + "'";
            return myDataView;
        }
        /// <summary>
        /// Both nd and Scuole return null; every other interface gets the default view of a new
        /// empty table, whose Count is 0, so the filter is skipped and an empty view comes back.
        /// </summary>
        public DataView GetDataviewFiltered(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia, string iFilter)
        {
            DataTable dataTable = new DataTable("testa");
            switch (iInterfaccia)
            {
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.nd:
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Scuole: { return null; }
            }
            DataView myDataView = dataTable.DefaultView;
            if (iFilter.Trim().Length > 0)
            {
                if (myDataView != null && myDataView.Count > 0)
                {
                    myDataView.RowFilter = iFilter;
                }
            }
            return myDataView;
        }
        /// <summary>
        /// Counts every node in the tree, not only the visible or expanded ones.
        /// </summary>
        public int GetRowCount => TreeList.AllNodesCount;
        /// <summary>
        /// Used as the TreeList data source only when DtListObject is null.
        /// </summary>
        public object GetObjList { get; private set; }
        public DataTable DtListObject { get; private set; }
        #endregion
        #region Gestione Interfaccia come Primo Accesso
        /// <summary>
        /// The find panel is shown once through BeginInvoke when the handle already exists, and
        /// again directly after binding. With isInitGriglia the bound table, columns and filters
        /// are reset first so the next bind redraws the layout from scratch.
        /// </summary>
        public void SetInterfaccia(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione iInterfaccia, string iCodiceModulo, bool iFlagMultiSelezione, bool isInitGriglia, bool iRigheCancellabili, Form iFormChiamante)
        {
            // BeginInvoke queues the find panel to open after the current message is handled,
            // once the tree handle exists. It is shown again directly
            // once binding is done.
            if (TreeList.IsHandleCreated) TreeList.BeginInvoke(new Action(TreeList.ShowFindPanel));
            if (isInitGriglia)
            {
                DtListObject = null;
                isInizializzataGriglia = false;
                //pulisce le colonne selezionate
                if (TreeList.Columns != null && TreeList.Columns.Count > 0) TreeList.Columns.Clear();

                


                //pulisci il dt se reinizializzata das configurazione
                if (DtListObject != null) DtListObject = new DataTable("Tabella");
                // Clears search text and column filters so values from a previous interface do not
                // hide rows of the new data.
                TreeList.ClearFindFilter();
                TreeList.ClearColumnsFilter();
            }
            // UtenteConnesso comes from the static import of Utente.
            _idUtente = UtenteConnesso.IdLogin;
            _Interfaccia = iInterfaccia;
            _CodiceModulo = iCodiceModulo;
            _RigheCancellabili = iRigheCancellabili;
            _FormChiamante = iFormChiamante;
            // For nd the settings above are kept but nothing is bound, so the tree keeps whatever
            // data source it already had.
            if (_Interfaccia == CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.nd) return;
            _FlagMultiSelection = iFlagMultiSelezione;
            // Goes through the property so the TreeList multi-select options are applied, not only
            // the field.
            SetTipoSelezione = iFlagMultiSelezione;
            // Loads and binds before the find panel is shown and focused, so the focused search
            // box belongs to the bound tree.
            BindInterfacciaAsync();
            TreeList.ShowFindPanel();
            FocusFindPanel(TreeList);
        }
        /// <summary>
        /// Replaces any active filter with a single equality test on the named column. Quotes are
        /// doubled, e.g. ("Comune", "L'Aquila") gives [Comune] = 'L''Aquila'; a null value gives
        /// [Comune] = ''.
        /// </summary>
        public void SetFiltroColonna(string iColumnNameFilter, string iColumnValueFilter)
        {
            TreeList.ActiveFilter.Clear();

            TreeListColumn GrigliaColonne = TreeList.Columns[iColumnNameFilter];
            TreeListColumnFilterInfo filterCondition = new TreeListColumnFilterInfo("[" + iColumnNameFilter + "] = '" + iColumnValueFilter?.Replace("'", "''") + "'", "");
            TreeList.ActiveFilter.Add(GrigliaColonne, filterCondition);
        }
        /// <summary>
        /// Resetting the flag makes ConnettiTree redraw the layout for the supplied table.
        /// </summary>
        public void ConnettiGriglieConFiltri(DataTable idt)
        {
            ShowWaitMessage(true);
            isInizializzataGriglia = false;
            DtListObject = idt;
            ConnettiTree();
            ShowWaitMessage(false);
        }
        /// <summary>
        /// Keeps isInizializzataGriglia as it is, so the existing columns and layout stay while
        /// only the data changes.
        /// </summary>
        public void ReloadData(DataTable idt, object iList)
        {
            ShowWaitMessage(true);
            DtListObject = idt;
            GetObjList = iList;
            ConnettiTree();
            ShowWaitMessage(false);
        }
        #endregion
        #region Interfaccia e Metodi Utili
        /// <summary>
        /// Closes any visible wait form before showing a new one, so at most one is open; passing
        /// false only closes it if visible.
        /// </summary>
        public void ShowWaitMessage(bool iMostra)
        {
            if (iMostra)
            {
                if (WaitForm.IsSplashFormVisible)
                    WaitForm.CloseWaitForm();
                WaitForm.ShowWaitForm();
            }
            else
            {
                if (WaitForm.IsSplashFormVisible)
                    WaitForm.CloseWaitForm();
            }
        }
        public void RaiseCommandSelected(object sender, int indexRow, DevExpress.XtraGrid.Columns.GridColumn column, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi sCommand, EventArgs e)
        {
        }
        public void PulisciGriglia() { TreeList.DataSource = null; }
        public void ClearSelection() { TreeList.ClearSelection(); }
        public void SelezionaTutteLeRighe()
        {
            TreeList.SelectAll();
        }
        #region Gestione Chiamata in Attesa Asincrona
        /// <summary>
        /// Steps run in sequence on the calling thread with no awaits: show the wait form, load and
        /// bind, then turn on the always-visible find panel and auto-filter row and hide the wait
        /// form.
        /// </summary>
        private void BindInterfacciaAsync()
        {
            if (_Interfaccia == CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.nd) return;//esce se non c'è interfaccia tanto sitffa le colonne o non ecolonne se tutto inizializzato
            ShowWaitMessage(true);
            WaitForm.SetWaitFormDescription(" In Attesa di Ricezione Dati dal Server");
            _inLoading = true;
            BindBaseDatiAsync();
            _inLoading = false;
            WaitForm.SetWaitFormDescription(" Richiesta in Arrivo");
            TreeList.OptionsFind.AlwaysVisible = true;// rende sempre visibile il messtro pannello di ricerca             
            TreeList.OptionsView.ShowAutoFilterRow = true;//Visualizza il filtro Automatico
            TreeList.Refresh();
            ShowWaitMessage(false);
        }
        /// <summary>
        /// Only Scuole loads data here, using fixed -1 and empty arguments plus the global social
        /// year from the configuration; for other interfaces DtListObject keeps its current value
        /// before ConnettiTree binds it.
        /// </summary>
        private void BindBaseDatiAsync()
        {
            switch (_Interfaccia)
            {
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Scuole:
                    {
                        DtListObject = Scuole.BindPresidenzeGerarchiche(-1,-1,"",XmlConfig.ConnectionString.AnnoSocialeGlobale, false, false);

                        break;
                    }
            }
            WaitForm.SetWaitFormDescription("Caricamento Interfaccia");
            ConnettiTree();
        }
        /// <summary>
        /// Key and parent field names are set before the data source, so the tree builds the
        /// hierarchy from CodScuola under CodSede when the table is attached.
        /// </summary>
        private void ConnettiTree()
        {
            switch (_Interfaccia)
            {
                case CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Scuole:
                    {
                        TreeList.KeyFieldName = "CodScuola";
                        TreeList.ParentFieldName = "CodSede";
                        break;
                    }
            }
            // Clearing the source first forces a full rebind even when the same table object is
            // assigned again.
            TreeList.DataSource = null;
            if (DtListObject == null)
                TreeList.DataSource = GetObjList;
            else
                TreeList.DataSource = DtListObject;
            if (!isInizializzataGriglia)
            {
                WaitForm.SetWaitFormDescription(" Validazione Certificato");
                if (!isInizializzataGriglia)
                {
                    // Disegna receives the TreeList by ref together with the interface, codes,
                    // external filters and the image collection, and draws columns only on the
                    // first bind after a reset.
                    CALRIRIA.TREE.LayOut.Init.Disegna(ref TreeList, _Interfaccia, _CodiceConsorzioTree, _CodiceModulo, _FiltriEsterni, svgImages);
                    _GrigliaEditabile = TreeList.OptionsBehavior.Editable;
                }
                isInizializzataGriglia = true;
            }
        }
        #endregion Gestione Chiamata in Attesa Asincrona
        #region Focus su Filtro
        /// <summary>
        /// Searches all nested child controls for the one named FindControlCore; if the find panel
        /// has not been created yet, nothing gets focus and no error is raised.
        /// </summary>
        void FocusFindPanel(TreeList treeList)
        {
            FindControl findControl = (FindControl)treeList.Controls.Find("FindControlCore", true).FirstOrDefault();
            if (findControl != null)
            {
                findControl.FindEdit.Focus();
            }
        }
        #endregion Focus su Filtro
        #endregion Interfaccia come Primo Accesso
        #region EventiGriglie
        /// <summary>
        /// Any exception from the handler, including the one thrown when no one is subscribed, is
        /// discarded so focus changes never interrupt the user.
        /// </summary>
        private void TreeList_FocusedNodeChanged(object sender, DevExpress.XtraTreeList.FocusedNodeChangedEventArgs e)
        {
            try
            {
                RequestCommand(this, CALRIRIA.COSTANTI.Interfacce.XtraGrid.Eventi.RigaSelezionataDifferente, new EventArgs());
            }
            catch (Exception) { }
        }
        /// <summary>
        /// Colours cells by node depth: level 0 white, level 1 pale turquoise, level 2 papaya whip
        /// and so on up to level 6; deeper levels keep their default colour.
        /// </summary>
        private void TreeList_NodeCellStyle(object sender, GetCustomNodeCellStyleEventArgs e)
        {
            if (_inLoading) return;
            switch (e.Node.Level)
            {
                case 0: e.Appearance.BackColor = Color.White; break;
                case 1: e.Appearance.BackColor = Color.PaleTurquoise; break;
                case 2: e.Appearance.BackColor = Color.PapayaWhip; break;
                case 3: e.Appearance.BackColor = Color.LightGray; break;
                case 4: e.Appearance.BackColor = Color.Silver; break;
                case 5: e.Appearance.BackColor = Color.WhiteSmoke; break;
                case 6: e.Appearance.BackColor = Color.White; break;
            }
            // Matching BackColor2 to BackColor removes any gradient, so each cell is a flat
            // colour.
            e.Appearance.BackColor2 = e.Appearance.BackColor;
        }
        #region Gestione Menu di Riga
        /// <summary>
        /// Footer menus are suppressed and any other menu type keeps the default menu; for node and
        /// column menus the default items are cleared and replaced by four commands whose captions
        /// drive HandlerPopUpMenuRigheClick.
        /// </summary>
        private void TreeList_PopupMenuShowing(object sender, PopupMenuShowingEventArgs e)
        {
            if (e.MenuType == TreeListMenuType.RowFooter) return;
            if (e.MenuType == TreeListMenuType.Node || e.MenuType == TreeListMenuType.Column)
            {
                // Set our items to the e.Menu instance
                if (e.Menu == null)
                {
                    e.Menu = new TreeListMenu((TreeList)sender);
                }
                else
                {
                    e.Menu.Items.Clear();
                }

                DXMenuItem item;


                item = new DXMenuItem("Copia Valore Cella", HandlerPopUpMenuRigheClick, svgImages.GetImage("COPY"));
                item.Tag = e.HitInfo.HitInfoType;
                e.Menu.Items.Add(item);

                item = new DXMenuItem("Seleziona Tutte le Righe", HandlerPopUpMenuRigheClick, svgImages.GetImage("checkbox"));
                item.Tag = e.HitInfo.HitInfoType;
                e.Menu.Items.Add(item);

                item = new DXMenuItem("Salva Configurazione Colonne", HandlerPopUpMenuRigheClick, svgImages.GetImage("salvagriglia"));
                item.Tag = e.HitInfo.HitInfoType;
                // Two items already exist at this point, so this is true and a separator is drawn
                // before the layout commands.
                item.BeginGroup = e.Menu.Items.Count > 0;
                e.Menu.Items.Add(item);

                item = new DXMenuItem("Ripristina Configurazione Colonne", HandlerPopUpMenuRigheClick, svgImages.GetImage("ripristinagriglia"));
                item.Tag = e.HitInfo.HitInfoType;
                e.Menu.Items.Add(item);
            }
        }

        /// <summary>
        /// Dispatches on the item caption, so these strings must match exactly the captions used
        /// when the menu items are created.
        /// </summary>
        private void HandlerPopUpMenuRigheClick(object sender, EventArgs e)
        {
            DXMenuItem item = sender as DXMenuItem;
            if (item == null) return;
            switch (item.Caption)
            {
                case "Inserisci nuova Riga":
                    try
                    {
                        RequestCommandTxDestro(this, CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Add, new EventArgs());
                    }
                    catch (Exception) { }
                    break;
                case "Modifica Riga":
                    try
                    {
                        RequestCommandTxDestro(this, CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Edit, new EventArgs());
                    }
                    catch (Exception) { }
                    break;
                case "Modifica Righe Selezionate":
                    try
                    {
                        RequestCommandTxDestro(this, CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.EditMultipla, new EventArgs());
                    }
                    catch (Exception) { }
                    break;
                case "Modifica Dati Contrattuali":
                    try
                    {
                        RequestCommandTxDestro(this, CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.EditDatiContratto, new EventArgs());
                    }
                    catch (Exception) { }
                    break;
                case "Copia Valore Cella":
                    // A null or empty cell leaves the clipboard unchanged, because
                    // Clipboard.SetText does not accept an empty string.
                    if (TreeList.GetRowCellValue(TreeList.FocusedNode, TreeList.FocusedColumn) != null && TreeList.GetRowCellValue(TreeList.FocusedNode, TreeList.FocusedColumn).ToString() != string.Empty)
                        Clipboard.SetText(TreeList.GetRowCellValue(TreeList.FocusedNode, TreeList.FocusedColumn).ToString());
                    break;
                case "Seleziona Tutte le Righe":
                    TreeList.SelectAll();
                    break;
                case "Salva Configurazione Colonne":
                    // The file name comes from Utility and is keyed by the interface name, so each
                    // interface has its own saved layout.
                    TreeList.SaveLayoutToXml(Utility.GetNomeFileLayoutGriglia(_Interfaccia.ToString()));
                    break;
                case "Ripristina Configurazione Colonne":
                    string iPath = Utility.GetNomeFileLayoutGriglia(_Interfaccia.ToString());
                    // File.Delete does nothing when the file is absent; the layout on screen is
                    // not changed by this step.
                    File.Delete(iPath);
                    break;
            }
        }
        #endregion
        #endregion

    }
}
