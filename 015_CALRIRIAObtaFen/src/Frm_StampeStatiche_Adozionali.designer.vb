Partial Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_StampeStatiche_Adozionali))
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim iGColPattern73 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern74 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern75 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern76 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern77 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern78 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern79 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern80 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern81 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern82 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern83 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern84 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern85 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern86 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern87 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern88 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern89 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern90 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern91 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern92 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern93 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern94 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend10 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title10 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea7 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend11 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title11 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim ChartArea8 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend12 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title12 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.igC_Checked = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.dgvEditoriCol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IgridCellDEscrizione = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.dgvEditoriCol6ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol2CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.dgvEditoriCol2ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol3CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.dgvEditoriCol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol4CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.dgvEditoriCol4ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol5CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.dgvEditoriCol5ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol7ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol8ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol9ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.dgvEditoriCol10CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.dgvEditoriCol10ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridProvinceCol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGC_Prov = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.IGridProvinceCol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridProvinceCol2CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridProvinceCol2ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridProvinceCol3CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridProvinceCol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridProvinceCol4CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridProvinceCol4ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridProvinceCol5CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridProvinceCol5ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGridProvinceCol6CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridProvinceCol6ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyleDesign()
        Me.IGridTotaliCol1CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridTotaliCol2CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGridTotaliCol3CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.Panel_TOP = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.SB_CONCORRENZA = New DevExpress.XtraEditors.SimpleButton()
        Me.SB_MANDATI = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel_TipoStampa = New DevComponents.DotNetBar.PanelEx()
        Me.ckAbilitaSaltoPagina_Valorizzate = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Ado_PerDisciplina = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ckAbilitaSaltoPagina_Compatte = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_AdoTotaliEditore = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_AdoAdozioniCompatte = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Ado_ValorizzazioneScuola = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_AdoEditore = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Label_TitoloTipoStampe = New DevComponents.DotNetBar.LabelX()
        Me.Panel_SubAgente = New DevComponents.DotNetBar.PanelEx()
        Me.SLE_iSBN = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SLE_SubAgente = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView_SLEISBN = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label_InfoISBN = New DevExpress.XtraEditors.LabelControl()
        Me.txtDataProt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDenominazioneScuola = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCodScuola = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.Panel_eSCUSIONI = New DevComponents.DotNetBar.PanelEx()
        Me.Panel_consigliate = New System.Windows.Forms.Panel()
        Me.ck_PA_Consigliati = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Includi_Solo_Tutti_Consigliati = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Escludi_Tutti_Consigliati = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Panel_paritarie = New System.Windows.Forms.Panel()
        Me.ck_PA_Paritarie = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Escludi_Tutti_Paritarie = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Includi_Solo_Tutti_Paritarie = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_PA_Motorie = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_PA_Religione = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_PA_Narrative = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_PA_Dizionari = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.Panel_TipoAdozione = New DevComponents.DotNetBar.PanelEx()
        Me.CK_TA_INIZIOCICLO_SOLO_NAD = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_TA_NUOVAADOZIONE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_TA_NONINPOSSESSO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_TA_INIZIOCICLO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_TA_TUTTI = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.CmStampElenco = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEsportaElenco = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_DeselezionaTutti = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_SelezionaTutti = New DevComponents.DotNetBar.ButtonX()
        Me.Cmd_InvertiSelezione = New DevComponents.DotNetBar.ButtonX()
        Me.dgvEditori = New EvteRio.Windows.iGridLib.iGrid()
        Me.CMenuGriglia = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tx_SelezionaTuttiEditori = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tx_DeselezionatuttiGliEditori = New System.Windows.Forms.ToolStripMenuItem()
        Me.SEP_Colonne = New System.Windows.Forms.ToolStripSeparator()
        Me.Tx_Seleziona_Tutte_EE = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tx_Deseleziona_Tutte_EE = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep_AddmodCan = New System.Windows.Forms.ToolStripSeparator()
        Me.Tx_Seleziona_tutte_MM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tx_DeSeleziona_tutte_MM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tx_SelezionaTutte_SU = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tx_Deseleziona_Tutte_SU = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.IGridProvince = New EvteRio.Windows.iGridLib.iGrid()
        Me.TextRicercaProvince = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtRicercaPerEditore = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.IGridTotali = New EvteRio.Windows.iGridLib.iGrid()
        Me.Label_ElencoEditori = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LayoutMasterTorte = New DevComponents.DotNetBar.Layout.LayoutControl()
        Me.Chart_Torta_AnnoAttuale = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart_Torta_AnnoPrecendente = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Chart_Torta_AnnoUltimo = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Item_scartiGenerali = New DevComponents.DotNetBar.Layout.LayoutControlItem()
        Me.item_dettaglioScarti = New DevComponents.DotNetBar.Layout.LayoutControlItem()
        Me.Item_dettaglioScarti_CERT = New DevComponents.DotNetBar.Layout.LayoutControlItem()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.cmd_SelezionaTutti_PROV = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_DeselezionaTuttiPROV = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEditoriSelezionati = New DevComponents.DotNetBar.PanelEx()
        Me.LabelProvinceSelezionate = New DevComponents.DotNetBar.LabelX()
        Me.LabelEditoriSelezionati = New DevComponents.DotNetBar.LabelX()
        Me.Panel_Right = New System.Windows.Forms.Panel()
        Me.panel_Atridati = New DevComponents.DotNetBar.ExpandablePanel()
        Me.dgvMaterie = New EvteRio.Windows.iGridLib.iGrid()
        Me.igC_Checked_enable = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(CALRIRIA.ObtaFen.WaitForm), True, True)
        Me.URicerche = New CALRIRIA.ObtaFen.ucRicerche()
        Me.Panel_TOP.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.Panel_TipoStampa.SuspendLayout()
        Me.Panel_SubAgente.SuspendLayout()
        CType(Me.SLE_iSBN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView_SLEISBN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_eSCUSIONI.SuspendLayout()
        Me.Panel_consigliate.SuspendLayout()
        Me.Panel_paritarie.SuspendLayout()
        Me.Panel_TipoAdozione.SuspendLayout()
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenuGriglia.SuspendLayout()
        CType(Me.IGridProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutMasterTorte.SuspendLayout()
        CType(Me.Chart_Torta_AnnoAttuale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_Torta_AnnoPrecendente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_Torta_AnnoUltimo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEditoriSelezionati.SuspendLayout()
        Me.Panel_Right.SuspendLayout()
        Me.panel_Atridati.SuspendLayout()
        CType(Me.dgvMaterie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        ' igC_Checked
        '
        Me.igC_Checked.ForeColor = System.Drawing.Color.Black
        Me.igC_Checked.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.igC_Checked.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        Me.igC_Checked.TypeFlags = CType(0, EvteRio.Windows.iGridLib.iGCellTypeFlags)
        Me.igC_Checked.ValueType = GetType(Boolean)
        '
        'dgvEditoriCol0ColHdrStyle
        '
        Me.dgvEditoriCol0ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'IgridCellDEscrizione
        '
        Me.IgridCellDEscrizione.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IgridCellDEscrizione.TextFormatFlags = CType(4096, EvteRio.Windows.iGridLib.iGStringFormatFlags)
        '
        'dgvEditoriCol6ColHdrStyle
        '
        Me.dgvEditoriCol6ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol1ColHdrStyle
        '
        Me.dgvEditoriCol1ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol2ColHdrStyle
        '
        Me.dgvEditoriCol2ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol3ColHdrStyle
        '
        Me.dgvEditoriCol3ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol4ColHdrStyle
        '
        Me.dgvEditoriCol4ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol5ColHdrStyle
        '
        Me.dgvEditoriCol5ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol7ColHdrStyle
        '
        Me.dgvEditoriCol7ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol8ColHdrStyle
        '
        Me.dgvEditoriCol8ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol9ColHdrStyle
        '
        Me.dgvEditoriCol9ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'IGC_Prov
        '
        Me.IGC_Prov.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGC_Prov.ForeColor = System.Drawing.Color.Navy
        Me.IGC_Prov.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGC_Prov.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IGC_Prov.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGC_Prov.Type = EvteRio.Windows.iGridLib.iGCellType.Text
        Me.IGC_Prov.TypeFlags = CType(0, EvteRio.Windows.iGridLib.iGCellTypeFlags)
        Me.IGC_Prov.ValueType = GetType(String)
        '
        'IGColHdrStyle
        '
        Me.IGColHdrStyle.BackColor = System.Drawing.Color.Silver
        Me.IGColHdrStyle.Flags = CType(2, EvteRio.Windows.iGridLib.iGColHdrFlags)
        Me.IGColHdrStyle.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGColHdrStyle.ForeColor = System.Drawing.Color.Blue
        Me.IGColHdrStyle.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.TopCenter
        '
        'IGridTotaliCol1CellStyle
        '
        Me.IGridTotaliCol1CellStyle.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        '
        'IGridTotaliCol2CellStyle
        '
        Me.IGridTotaliCol2CellStyle.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        '
        'IGridTotaliCol3CellStyle
        '
        Me.IGridTotaliCol3CellStyle.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        '
        'Panel_TOP
        '
        Me.Panel_TOP.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TOP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_TOP.Controls.Add(Me.PanelEx1)
        Me.Panel_TOP.Controls.Add(Me.Panel_SubAgente)
        Me.Panel_TOP.Controls.Add(Me.Panel_eSCUSIONI)
        Me.Panel_TOP.Controls.Add(Me.Panel_TipoAdozione)
        Me.Panel_TOP.Controls.Add(Me.cmdEsci)
        Me.Panel_TOP.Controls.Add(Me.CmStampElenco)
        Me.Panel_TOP.Controls.Add(Me.cmdEsportaElenco)
        Me.Panel_TOP.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_TOP.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TOP.Name = "Panel_TOP"
        Me.Panel_TOP.Size = New System.Drawing.Size(1382, 157)
        Me.Panel_TOP.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TOP.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TOP.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_TOP.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_TOP.Style.GradientAngle = 90
        Me.Panel_TOP.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_TOP.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_TOP.TabIndex = 109
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx1.Controls.Add(Me.SB_CONCORRENZA)
        Me.PanelEx1.Controls.Add(Me.SB_MANDATI)
        Me.PanelEx1.Controls.Add(Me.Panel_TipoStampa)
        Me.PanelEx1.Controls.Add(Me.Label_TitoloTipoStampe)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(2, 3)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(392, 150)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 259
        Me.PanelEx1.TabStop = True
        '
        'SB_CONCORRENZA
        '
        Me.SB_CONCORRENZA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        Me.SB_CONCORRENZA.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SB_CONCORRENZA.Appearance.Options.UseBackColor = True
        Me.SB_CONCORRENZA.Appearance.Options.UseFont = True
        Me.SB_CONCORRENZA.Location = New System.Drawing.Point(213, 25)
        Me.SB_CONCORRENZA.Name = "SB_CONCORRENZA"
        Me.SB_CONCORRENZA.Size = New System.Drawing.Size(176, 28)
        Me.SB_CONCORRENZA.TabIndex = 259
        Me.SB_CONCORRENZA.Tag = "MOD_CONCORRENZA"
        Me.SB_CONCORRENZA.Text = "STAMPE X CONCORRENZA"
        '
        'SB_MANDATI
        '
        Me.SB_MANDATI.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
        Me.SB_MANDATI.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SB_MANDATI.Appearance.Options.UseBackColor = True
        Me.SB_MANDATI.Appearance.Options.UseFont = True
        Me.SB_MANDATI.Location = New System.Drawing.Point(8, 25)
        Me.SB_MANDATI.Name = "SB_MANDATI"
        Me.SB_MANDATI.Size = New System.Drawing.Size(176, 28)
        Me.SB_MANDATI.TabIndex = 255
        Me.SB_MANDATI.Tag = "MOD_MANDATI"
        Me.SB_MANDATI.Text = "STAMPE X MANDATI"
        '
        'Panel_TipoStampa
        '
        Me.Panel_TipoStampa.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TipoStampa.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Panel_TipoStampa.Controls.Add(Me.ckAbilitaSaltoPagina_Valorizzate)
        Me.Panel_TipoStampa.Controls.Add(Me.Ck_Ado_PerDisciplina)
        Me.Panel_TipoStampa.Controls.Add(Me.ckAbilitaSaltoPagina_Compatte)
        Me.Panel_TipoStampa.Controls.Add(Me.Ck_AdoTotaliEditore)
        Me.Panel_TipoStampa.Controls.Add(Me.Ck_AdoAdozioniCompatte)
        Me.Panel_TipoStampa.Controls.Add(Me.Ck_Ado_ValorizzazioneScuola)
        Me.Panel_TipoStampa.Controls.Add(Me.Ck_AdoEditore)
        Me.Panel_TipoStampa.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TipoStampa.Enabled = False
        Me.Panel_TipoStampa.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_TipoStampa.Location = New System.Drawing.Point(4, 54)
        Me.Panel_TipoStampa.Name = "Panel_TipoStampa"
        Me.Panel_TipoStampa.Size = New System.Drawing.Size(385, 93)
        Me.Panel_TipoStampa.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TipoStampa.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TipoStampa.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TipoStampa.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_TipoStampa.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_TipoStampa.Style.GradientAngle = 90
        Me.Panel_TipoStampa.TabIndex = 254
        Me.Panel_TipoStampa.TabStop = True
        '
        'ckAbilitaSaltoPagina_Valorizzate
        '
        Me.ckAbilitaSaltoPagina_Valorizzate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ckAbilitaSaltoPagina_Valorizzate.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ckAbilitaSaltoPagina_Valorizzate.Location = New System.Drawing.Point(218, 24)
        Me.ckAbilitaSaltoPagina_Valorizzate.Name = "ckAbilitaSaltoPagina_Valorizzate"
        Me.ckAbilitaSaltoPagina_Valorizzate.Size = New System.Drawing.Size(93, 20)
        Me.ckAbilitaSaltoPagina_Valorizzate.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ckAbilitaSaltoPagina_Valorizzate.TabIndex = 189
        Me.ckAbilitaSaltoPagina_Valorizzate.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
        Me.ckAbilitaSaltoPagina_Valorizzate.Text = "Salto Pagina"
        Me.ckAbilitaSaltoPagina_Valorizzate.TextColor = System.Drawing.Color.Red
        Me.ckAbilitaSaltoPagina_Valorizzate.Visible = False
        '
        'Ck_Ado_PerDisciplina
        '
        Me.Ck_Ado_PerDisciplina.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Ado_PerDisciplina.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Ado_PerDisciplina.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Ado_PerDisciplina.Location = New System.Drawing.Point(216, 72)
        Me.Ck_Ado_PerDisciplina.Name = "Ck_Ado_PerDisciplina"
        Me.Ck_Ado_PerDisciplina.Size = New System.Drawing.Size(166, 20)
        Me.Ck_Ado_PerDisciplina.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Ado_PerDisciplina.TabIndex = 188
        Me.Ck_Ado_PerDisciplina.Tag = ""
        Me.Ck_Ado_PerDisciplina.Text = "ADOZIONI X DISCIPLINA"
        Me.Ck_Ado_PerDisciplina.TextColor = System.Drawing.Color.Red
        '
        'ckAbilitaSaltoPagina_Compatte
        '
        Me.ckAbilitaSaltoPagina_Compatte.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ckAbilitaSaltoPagina_Compatte.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ckAbilitaSaltoPagina_Compatte.Location = New System.Drawing.Point(218, 48)
        Me.ckAbilitaSaltoPagina_Compatte.Name = "ckAbilitaSaltoPagina_Compatte"
        Me.ckAbilitaSaltoPagina_Compatte.Size = New System.Drawing.Size(93, 20)
        Me.ckAbilitaSaltoPagina_Compatte.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ckAbilitaSaltoPagina_Compatte.TabIndex = 187
        Me.ckAbilitaSaltoPagina_Compatte.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
        Me.ckAbilitaSaltoPagina_Compatte.Text = "Salto Pagina"
        Me.ckAbilitaSaltoPagina_Compatte.TextColor = System.Drawing.Color.Red
        Me.ckAbilitaSaltoPagina_Compatte.Visible = False
        '
        'Ck_AdoTotaliEditore
        '
        Me.Ck_AdoTotaliEditore.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_AdoTotaliEditore.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_AdoTotaliEditore.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_AdoTotaliEditore.Location = New System.Drawing.Point(4, 72)
        Me.Ck_AdoTotaliEditore.Name = "Ck_AdoTotaliEditore"
        Me.Ck_AdoTotaliEditore.Size = New System.Drawing.Size(127, 20)
        Me.Ck_AdoTotaliEditore.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_AdoTotaliEditore.TabIndex = 184
        Me.Ck_AdoTotaliEditore.Tag = "GRUPPO_EDITORE_TOTALI"
        Me.Ck_AdoTotaliEditore.Text = "Totali X editore"
        Me.Ck_AdoTotaliEditore.TextColor = System.Drawing.Color.Red
        '
        'Ck_AdoAdozioniCompatte
        '
        Me.Ck_AdoAdozioniCompatte.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_AdoAdozioniCompatte.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_AdoAdozioniCompatte.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_AdoAdozioniCompatte.Location = New System.Drawing.Point(4, 48)
        Me.Ck_AdoAdozioniCompatte.Name = "Ck_AdoAdozioniCompatte"
        Me.Ck_AdoAdozioniCompatte.Size = New System.Drawing.Size(194, 20)
        Me.Ck_AdoAdozioniCompatte.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_AdoAdozioniCompatte.TabIndex = 182
        Me.Ck_AdoAdozioniCompatte.Tag = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"
        Me.Ck_AdoAdozioniCompatte.Text = "Adozioni Compatte X Scuola"
        Me.Ck_AdoAdozioniCompatte.TextColor = System.Drawing.Color.Red
        '
        'Ck_Ado_ValorizzazioneScuola
        '
        Me.Ck_Ado_ValorizzazioneScuola.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Ado_ValorizzazioneScuola.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Ado_ValorizzazioneScuola.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Ado_ValorizzazioneScuola.Location = New System.Drawing.Point(4, 24)
        Me.Ck_Ado_ValorizzazioneScuola.Name = "Ck_Ado_ValorizzazioneScuola"
        Me.Ck_Ado_ValorizzazioneScuola.Size = New System.Drawing.Size(203, 20)
        Me.Ck_Ado_ValorizzazioneScuola.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Ado_ValorizzazioneScuola.TabIndex = 181
        Me.Ck_Ado_ValorizzazioneScuola.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
        Me.Ck_Ado_ValorizzazioneScuola.Text = "Adozioni Valorizzate X Scuola"
        Me.Ck_Ado_ValorizzazioneScuola.TextColor = System.Drawing.Color.Red
        '
        'Ck_AdoEditore
        '
        Me.Ck_AdoEditore.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_AdoEditore.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_AdoEditore.Checked = True
        Me.Ck_AdoEditore.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_AdoEditore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_AdoEditore.CheckValue = "Y"
        Me.Ck_AdoEditore.Location = New System.Drawing.Point(4, 3)
        Me.Ck_AdoEditore.Name = "Ck_AdoEditore"
        Me.Ck_AdoEditore.Size = New System.Drawing.Size(136, 20)
        Me.Ck_AdoEditore.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_AdoEditore.TabIndex = 180
        Me.Ck_AdoEditore.Tag = "GRUPPO_EDITORE"
        Me.Ck_AdoEditore.Text = "Adozioni X Editore"
        Me.Ck_AdoEditore.TextColor = System.Drawing.Color.Green
        '
        'Label_TitoloTipoStampe
        '
        Me.Label_TitoloTipoStampe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_TitoloTipoStampe.BackColor = System.Drawing.Color.Transparent
        Me.Label_TitoloTipoStampe.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_TitoloTipoStampe.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_TitoloTipoStampe.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_TitoloTipoStampe.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_TitoloTipoStampe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TitoloTipoStampe.ForeColor = System.Drawing.Color.Navy
        Me.Label_TitoloTipoStampe.Image = CType(resources.GetObject("Label_TitoloTipoStampe.Image"), System.Drawing.Image)
        Me.Label_TitoloTipoStampe.Location = New System.Drawing.Point(4, 3)
        Me.Label_TitoloTipoStampe.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_TitoloTipoStampe.Name = "Label_TitoloTipoStampe"
        Me.Label_TitoloTipoStampe.PaddingRight = 2
        Me.Label_TitoloTipoStampe.Size = New System.Drawing.Size(384, 23)
        Me.Label_TitoloTipoStampe.TabIndex = 179
        Me.Label_TitoloTipoStampe.Text = "Tipo Stampa - STAMPE MANDATI :"
        Me.Label_TitoloTipoStampe.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Panel_SubAgente
        '
        Me.Panel_SubAgente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_SubAgente.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_SubAgente.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Panel_SubAgente.Controls.Add(Me.SLE_iSBN)
        Me.Panel_SubAgente.Controls.Add(Me.SLE_SubAgente)
        Me.Panel_SubAgente.Controls.Add(Me.Label_InfoISBN)
        Me.Panel_SubAgente.Controls.Add(Me.txtDataProt)
        Me.Panel_SubAgente.Controls.Add(Me.txtDenominazioneScuola)
        Me.Panel_SubAgente.Controls.Add(Me.txtCodScuola)
        Me.Panel_SubAgente.Controls.Add(Me.LabelX7)
        Me.Panel_SubAgente.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_SubAgente.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_SubAgente.Location = New System.Drawing.Point(927, 2)
        Me.Panel_SubAgente.Name = "Panel_SubAgente"
        Me.Panel_SubAgente.Size = New System.Drawing.Size(327, 151)
        Me.Panel_SubAgente.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_SubAgente.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_SubAgente.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_SubAgente.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_SubAgente.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_SubAgente.Style.GradientAngle = 90
        Me.Panel_SubAgente.TabIndex = 258
        Me.Panel_SubAgente.TabStop = True
        '
        'SLE_iSBN
        '
        Me.SLE_iSBN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SLE_iSBN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_iSBN.EditValue = "-- Selezionare ISBN -- "
        Me.SLE_iSBN.Location = New System.Drawing.Point(4, 84)
        Me.SLE_iSBN.Name = "SLE_iSBN"
        Me.SLE_iSBN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_iSBN.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions3.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions3.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_iSBN.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Object])})
        Me.SLE_iSBN.Properties.NullText = "-- Selezionare ISBN -- "
        Me.SLE_iSBN.Properties.NullValuePrompt = "-- Selezionare ISBN -- "
        Me.SLE_iSBN.Properties.PopupView = Me.GridView1
        Me.SLE_iSBN.Size = New System.Drawing.Size(316, 24)
        Me.SLE_iSBN.TabIndex = 275
        '
        'GridView1
        '
        Me.GridView1.DetailHeight = 400
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsFind.FindNullPrompt = "Inserisci il Testo da ricercare"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'SLE_SubAgente
        '
        Me.SLE_SubAgente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SLE_SubAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_SubAgente.Location = New System.Drawing.Point(4, 29)
        Me.SLE_SubAgente.Name = "SLE_SubAgente"
        Me.SLE_SubAgente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_SubAgente.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions1.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_SubAgente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Clear, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Object])})
        Me.SLE_SubAgente.Properties.NullText = "-- Selezionare Agente -- "
        Me.SLE_SubAgente.Properties.NullValuePrompt = "-- Selezionare Agente -- "
        Me.SLE_SubAgente.Properties.PopupView = Me.GridView_SLEISBN
        Me.SLE_SubAgente.Size = New System.Drawing.Size(316, 24)
        Me.SLE_SubAgente.TabIndex = 274
        '
        'GridView_SLEISBN
        '
        Me.GridView_SLEISBN.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView_SLEISBN.Name = "GridView_SLEISBN"
        Me.GridView_SLEISBN.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView_SLEISBN.OptionsView.ShowGroupPanel = False
        '
        'Label_InfoISBN
        '
        Me.Label_InfoISBN.AllowHtmlString = True
        Me.Label_InfoISBN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_InfoISBN.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_InfoISBN.Appearance.Options.UseFont = True
        Me.Label_InfoISBN.Appearance.Options.UseTextOptions = True
        Me.Label_InfoISBN.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.Label_InfoISBN.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Label_InfoISBN.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.Label_InfoISBN.Location = New System.Drawing.Point(16, 111)
        Me.Label_InfoISBN.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label_InfoISBN.Name = "Label_InfoISBN"
        Me.Label_InfoISBN.Size = New System.Drawing.Size(138, 36)
        Me.Label_InfoISBN.TabIndex = 211
        Me.Label_InfoISBN.Text = "---"
        Me.Label_InfoISBN.Visible = False
        '
        'txtDataProt
        '
        Me.txtDataProt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataProt.BackColor = System.Drawing.Color.White
        Me.txtDataProt.Border.Class = "TextBoxBorder"
        Me.txtDataProt.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDataProt.ButtonCustom.Image = CType(resources.GetObject("txtDataProt.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDataProt.ButtonCustom.Tooltip = ""
        Me.txtDataProt.ButtonCustom.Visible = True
        Me.txtDataProt.ButtonCustom2.Image = CType(resources.GetObject("txtDataProt.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtDataProt.ButtonCustom2.Tooltip = ""
        Me.txtDataProt.ButtonCustom2.Visible = True
        Me.txtDataProt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDataProt.DisabledBackColor = System.Drawing.Color.White
        Me.txtDataProt.FocusHighlightEnabled = True
        Me.txtDataProt.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataProt.ForeColor = System.Drawing.Color.Black
        Me.txtDataProt.HideSelection = False
        Me.txtDataProt.Location = New System.Drawing.Point(161, 124)
        Me.txtDataProt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDataProt.MaxLength = 10
        Me.txtDataProt.Name = "txtDataProt"
        Me.txtDataProt.Size = New System.Drawing.Size(160, 26)
        Me.txtDataProt.TabIndex = 210
        Me.txtDataProt.WatermarkColor = System.Drawing.Color.Gray
        Me.txtDataProt.WatermarkText = "DATA ARRIVO"
        '
        'txtDenominazioneScuola
        '
        Me.txtDenominazioneScuola.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDenominazioneScuola.BackColor = System.Drawing.Color.White
        Me.txtDenominazioneScuola.Border.Class = "TextBoxBorder"
        Me.txtDenominazioneScuola.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtDenominazioneScuola.ButtonCustom.Image = CType(resources.GetObject("txtDenominazioneScuola.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDenominazioneScuola.ButtonCustom.Tooltip = ""
        Me.txtDenominazioneScuola.ButtonCustom.Visible = True
        Me.txtDenominazioneScuola.ButtonCustom2.Image = CType(resources.GetObject("txtDenominazioneScuola.ButtonCustom2.Image"), System.Drawing.Image)
        Me.txtDenominazioneScuola.ButtonCustom2.Tooltip = ""
        Me.txtDenominazioneScuola.ButtonCustom2.Visible = True
        Me.txtDenominazioneScuola.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDenominazioneScuola.DisabledBackColor = System.Drawing.Color.White
        Me.txtDenominazioneScuola.FocusHighlightEnabled = True
        Me.txtDenominazioneScuola.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDenominazioneScuola.ForeColor = System.Drawing.Color.Black
        Me.txtDenominazioneScuola.HideSelection = False
        Me.txtDenominazioneScuola.Location = New System.Drawing.Point(108, 56)
        Me.txtDenominazioneScuola.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDenominazioneScuola.MaxLength = 10
        Me.txtDenominazioneScuola.Name = "txtDenominazioneScuola"
        Me.txtDenominazioneScuola.Size = New System.Drawing.Size(214, 26)
        Me.txtDenominazioneScuola.TabIndex = 208
        Me.txtDenominazioneScuola.WatermarkColor = System.Drawing.Color.Gray
        Me.txtDenominazioneScuola.WatermarkText = "-- SELEZIONARE SCUOLA ---"
        '
        'txtCodScuola
        '
        Me.txtCodScuola.BackColor = System.Drawing.Color.White
        Me.txtCodScuola.Border.Class = "TextBoxBorder"
        Me.txtCodScuola.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodScuola.ButtonCustom.Tooltip = ""
        Me.txtCodScuola.ButtonCustom2.Enabled = False
        Me.txtCodScuola.ButtonCustom2.Tooltip = ""
        Me.txtCodScuola.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodScuola.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodScuola.FocusHighlightEnabled = True
        Me.txtCodScuola.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodScuola.ForeColor = System.Drawing.Color.Black
        Me.txtCodScuola.HideSelection = False
        Me.txtCodScuola.Location = New System.Drawing.Point(4, 56)
        Me.txtCodScuola.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodScuola.MaxLength = 10
        Me.txtCodScuola.Name = "txtCodScuola"
        Me.txtCodScuola.ReadOnly = True
        Me.txtCodScuola.Size = New System.Drawing.Size(95, 26)
        Me.txtCodScuola.TabIndex = 207
        Me.txtCodScuola.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX7
        '
        Me.LabelX7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX7.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX7.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.ForeColor = System.Drawing.Color.Navy
        Me.LabelX7.Image = CType(resources.GetObject("LabelX7.Image"), System.Drawing.Image)
        Me.LabelX7.Location = New System.Drawing.Point(4, 4)
        Me.LabelX7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.PaddingRight = 2
        Me.LabelX7.Size = New System.Drawing.Size(319, 23)
        Me.LabelX7.TabIndex = 179
        Me.LabelX7.Text = "Altri Filtri :"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Panel_eSCUSIONI
        '
        Me.Panel_eSCUSIONI.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_eSCUSIONI.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Panel_eSCUSIONI.Controls.Add(Me.Panel_consigliate)
        Me.Panel_eSCUSIONI.Controls.Add(Me.Panel_paritarie)
        Me.Panel_eSCUSIONI.Controls.Add(Me.ck_PA_Motorie)
        Me.Panel_eSCUSIONI.Controls.Add(Me.ck_PA_Religione)
        Me.Panel_eSCUSIONI.Controls.Add(Me.ck_PA_Narrative)
        Me.Panel_eSCUSIONI.Controls.Add(Me.ck_PA_Dizionari)
        Me.Panel_eSCUSIONI.Controls.Add(Me.LabelX4)
        Me.Panel_eSCUSIONI.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_eSCUSIONI.Enabled = False
        Me.Panel_eSCUSIONI.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_eSCUSIONI.Location = New System.Drawing.Point(614, 3)
        Me.Panel_eSCUSIONI.Name = "Panel_eSCUSIONI"
        Me.Panel_eSCUSIONI.Size = New System.Drawing.Size(311, 150)
        Me.Panel_eSCUSIONI.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_eSCUSIONI.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_eSCUSIONI.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_eSCUSIONI.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_eSCUSIONI.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_eSCUSIONI.Style.GradientAngle = 90
        Me.Panel_eSCUSIONI.TabIndex = 256
        Me.Panel_eSCUSIONI.TabStop = True
        '
        'Panel_consigliate
        '
        Me.Panel_consigliate.Controls.Add(Me.ck_PA_Consigliati)
        Me.Panel_consigliate.Controls.Add(Me.Ck_Includi_Solo_Tutti_Consigliati)
        Me.Panel_consigliate.Controls.Add(Me.Ck_Escludi_Tutti_Consigliati)
        Me.Panel_consigliate.Location = New System.Drawing.Point(5, 58)
        Me.Panel_consigliate.Name = "Panel_consigliate"
        Me.Panel_consigliate.Size = New System.Drawing.Size(300, 24)
        Me.Panel_consigliate.TabIndex = 192
        '
        'ck_PA_Consigliati
        '
        Me.ck_PA_Consigliati.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_PA_Consigliati.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_PA_Consigliati.Location = New System.Drawing.Point(0, 0)
        Me.ck_PA_Consigliati.Name = "ck_PA_Consigliati"
        Me.ck_PA_Consigliati.Size = New System.Drawing.Size(114, 21)
        Me.ck_PA_Consigliati.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_PA_Consigliati.TabIndex = 182
        Me.ck_PA_Consigliati.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.ck_PA_Consigliati.Text = "CONSIGLIATE"
        Me.ck_PA_Consigliati.TextColor = System.Drawing.Color.Red
        '
        'Ck_Includi_Solo_Tutti_Consigliati
        '
        Me.Ck_Includi_Solo_Tutti_Consigliati.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Includi_Solo_Tutti_Consigliati.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Includi_Solo_Tutti_Consigliati.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Includi_Solo_Tutti_Consigliati.Location = New System.Drawing.Point(218, 0)
        Me.Ck_Includi_Solo_Tutti_Consigliati.Name = "Ck_Includi_Solo_Tutti_Consigliati"
        Me.Ck_Includi_Solo_Tutti_Consigliati.Size = New System.Drawing.Size(83, 23)
        Me.Ck_Includi_Solo_Tutti_Consigliati.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Includi_Solo_Tutti_Consigliati.TabIndex = 187
        Me.Ck_Includi_Solo_Tutti_Consigliati.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.Ck_Includi_Solo_Tutti_Consigliati.Text = "Solo Cons."
        Me.Ck_Includi_Solo_Tutti_Consigliati.TextColor = System.Drawing.Color.Red
        Me.Ck_Includi_Solo_Tutti_Consigliati.Visible = False
        '
        'Ck_Escludi_Tutti_Consigliati
        '
        Me.Ck_Escludi_Tutti_Consigliati.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Escludi_Tutti_Consigliati.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Escludi_Tutti_Consigliati.Checked = True
        Me.Ck_Escludi_Tutti_Consigliati.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Escludi_Tutti_Consigliati.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Escludi_Tutti_Consigliati.CheckValue = "Y"
        Me.Ck_Escludi_Tutti_Consigliati.Location = New System.Drawing.Point(119, 0)
        Me.Ck_Escludi_Tutti_Consigliati.Name = "Ck_Escludi_Tutti_Consigliati"
        Me.Ck_Escludi_Tutti_Consigliati.Size = New System.Drawing.Size(93, 23)
        Me.Ck_Escludi_Tutti_Consigliati.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Escludi_Tutti_Consigliati.TabIndex = 188
        Me.Ck_Escludi_Tutti_Consigliati.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.Ck_Escludi_Tutti_Consigliati.Text = "Escludi Tutti"
        Me.Ck_Escludi_Tutti_Consigliati.TextColor = System.Drawing.Color.Green
        Me.Ck_Escludi_Tutti_Consigliati.Visible = False
        '
        'Panel_paritarie
        '
        Me.Panel_paritarie.Controls.Add(Me.ck_PA_Paritarie)
        Me.Panel_paritarie.Controls.Add(Me.Ck_Escludi_Tutti_Paritarie)
        Me.Panel_paritarie.Controls.Add(Me.Ck_Includi_Solo_Tutti_Paritarie)
        Me.Panel_paritarie.Location = New System.Drawing.Point(5, 30)
        Me.Panel_paritarie.Name = "Panel_paritarie"
        Me.Panel_paritarie.Size = New System.Drawing.Size(300, 26)
        Me.Panel_paritarie.TabIndex = 191
        '
        'ck_PA_Paritarie
        '
        Me.ck_PA_Paritarie.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_PA_Paritarie.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_PA_Paritarie.Location = New System.Drawing.Point(0, 0)
        Me.ck_PA_Paritarie.Name = "ck_PA_Paritarie"
        Me.ck_PA_Paritarie.Size = New System.Drawing.Size(113, 21)
        Me.ck_PA_Paritarie.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_PA_Paritarie.TabIndex = 180
        Me.ck_PA_Paritarie.Tag = "SUBGRUPPO_TUTTI"
        Me.ck_PA_Paritarie.Text = "PARITARIE"
        Me.ck_PA_Paritarie.TextColor = System.Drawing.Color.Red
        '
        'Ck_Escludi_Tutti_Paritarie
        '
        Me.Ck_Escludi_Tutti_Paritarie.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Escludi_Tutti_Paritarie.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Escludi_Tutti_Paritarie.Checked = True
        Me.Ck_Escludi_Tutti_Paritarie.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Escludi_Tutti_Paritarie.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Escludi_Tutti_Paritarie.CheckValue = "Y"
        Me.Ck_Escludi_Tutti_Paritarie.Location = New System.Drawing.Point(120, 0)
        Me.Ck_Escludi_Tutti_Paritarie.Name = "Ck_Escludi_Tutti_Paritarie"
        Me.Ck_Escludi_Tutti_Paritarie.Size = New System.Drawing.Size(93, 23)
        Me.Ck_Escludi_Tutti_Paritarie.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Escludi_Tutti_Paritarie.TabIndex = 190
        Me.Ck_Escludi_Tutti_Paritarie.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.Ck_Escludi_Tutti_Paritarie.Text = "Escludi Tutte"
        Me.Ck_Escludi_Tutti_Paritarie.TextColor = System.Drawing.Color.Green
        Me.Ck_Escludi_Tutti_Paritarie.Visible = False
        '
        'Ck_Includi_Solo_Tutti_Paritarie
        '
        Me.Ck_Includi_Solo_Tutti_Paritarie.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Includi_Solo_Tutti_Paritarie.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Includi_Solo_Tutti_Paritarie.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Includi_Solo_Tutti_Paritarie.Location = New System.Drawing.Point(219, 0)
        Me.Ck_Includi_Solo_Tutti_Paritarie.Name = "Ck_Includi_Solo_Tutti_Paritarie"
        Me.Ck_Includi_Solo_Tutti_Paritarie.Size = New System.Drawing.Size(83, 23)
        Me.Ck_Includi_Solo_Tutti_Paritarie.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Includi_Solo_Tutti_Paritarie.TabIndex = 189
        Me.Ck_Includi_Solo_Tutti_Paritarie.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.Ck_Includi_Solo_Tutti_Paritarie.Text = "Solo Parit."
        Me.Ck_Includi_Solo_Tutti_Paritarie.TextColor = System.Drawing.Color.Red
        Me.Ck_Includi_Solo_Tutti_Paritarie.Visible = False
        '
        'ck_PA_Motorie
        '
        Me.ck_PA_Motorie.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_PA_Motorie.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_PA_Motorie.Location = New System.Drawing.Point(5, 104)
        Me.ck_PA_Motorie.Name = "ck_PA_Motorie"
        Me.ck_PA_Motorie.Size = New System.Drawing.Size(129, 20)
        Me.ck_PA_Motorie.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_PA_Motorie.TabIndex = 186
        Me.ck_PA_Motorie.Tag = "SUBGRUPPO_TUTTI"
        Me.ck_PA_Motorie.Text = "SC. MOTORIE"
        Me.ck_PA_Motorie.TextColor = System.Drawing.Color.Red
        '
        'ck_PA_Religione
        '
        Me.ck_PA_Religione.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_PA_Religione.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_PA_Religione.Location = New System.Drawing.Point(5, 83)
        Me.ck_PA_Religione.Name = "ck_PA_Religione"
        Me.ck_PA_Religione.Size = New System.Drawing.Size(114, 21)
        Me.ck_PA_Religione.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_PA_Religione.TabIndex = 185
        Me.ck_PA_Religione.Tag = "SUBGRUPPO_TUTTI"
        Me.ck_PA_Religione.Text = "RELIGIONE"
        Me.ck_PA_Religione.TextColor = System.Drawing.Color.Red
        '
        'ck_PA_Narrative
        '
        Me.ck_PA_Narrative.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck_PA_Narrative.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_PA_Narrative.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_PA_Narrative.Location = New System.Drawing.Point(211, 83)
        Me.ck_PA_Narrative.Name = "ck_PA_Narrative"
        Me.ck_PA_Narrative.Size = New System.Drawing.Size(94, 20)
        Me.ck_PA_Narrative.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_PA_Narrative.TabIndex = 184
        Me.ck_PA_Narrative.Tag = "SUBGRUPPO_NUOVA_ADOZIONE"
        Me.ck_PA_Narrative.Text = "NARRATIVA"
        Me.ck_PA_Narrative.TextColor = System.Drawing.Color.Red
        Me.ck_PA_Narrative.Visible = False
        '
        'ck_PA_Dizionari
        '
        Me.ck_PA_Dizionari.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_PA_Dizionari.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_PA_Dizionari.Location = New System.Drawing.Point(5, 125)
        Me.ck_PA_Dizionari.Name = "ck_PA_Dizionari"
        Me.ck_PA_Dizionari.Size = New System.Drawing.Size(94, 20)
        Me.ck_PA_Dizionari.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_PA_Dizionari.TabIndex = 181
        Me.ck_PA_Dizionari.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.ck_PA_Dizionari.Text = "DIZIONARI"
        Me.ck_PA_Dizionari.TextColor = System.Drawing.Color.Red
        '
        'LabelX4
        '
        Me.LabelX4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX4.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Navy
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(4, 4)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 2
        Me.LabelX4.Size = New System.Drawing.Size(301, 23)
        Me.LabelX4.TabIndex = 179
        Me.LabelX4.Text = "Pannello Esclusioni  :"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Panel_TipoAdozione
        '
        Me.Panel_TipoAdozione.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TipoAdozione.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_INIZIOCICLO_SOLO_NAD)
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_NUOVAADOZIONE)
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_NONINPOSSESSO)
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_INIZIOCICLO)
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_TUTTI)
        Me.Panel_TipoAdozione.Controls.Add(Me.LabelX3)
        Me.Panel_TipoAdozione.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TipoAdozione.Enabled = False
        Me.Panel_TipoAdozione.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_TipoAdozione.Location = New System.Drawing.Point(400, 3)
        Me.Panel_TipoAdozione.Name = "Panel_TipoAdozione"
        Me.Panel_TipoAdozione.Size = New System.Drawing.Size(208, 151)
        Me.Panel_TipoAdozione.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TipoAdozione.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TipoAdozione.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TipoAdozione.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_TipoAdozione.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_TipoAdozione.Style.GradientAngle = 90
        Me.Panel_TipoAdozione.TabIndex = 255
        Me.Panel_TipoAdozione.TabStop = True
        '
        'CK_TA_INIZIOCICLO_SOLO_NAD
        '
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Location = New System.Drawing.Point(127, 94)
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Name = "CK_TA_INIZIOCICLO_SOLO_NAD"
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Size = New System.Drawing.Size(81, 23)
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.TabIndex = 188
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Text = "Solo N.Ad"
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = System.Drawing.Color.Red
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False
        '
        'CK_TA_NUOVAADOZIONE
        '
        Me.CK_TA_NUOVAADOZIONE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_NUOVAADOZIONE.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CK_TA_NUOVAADOZIONE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_NUOVAADOZIONE.Location = New System.Drawing.Point(3, 126)
        Me.CK_TA_NUOVAADOZIONE.Name = "CK_TA_NUOVAADOZIONE"
        Me.CK_TA_NUOVAADOZIONE.Size = New System.Drawing.Size(154, 23)
        Me.CK_TA_NUOVAADOZIONE.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_TA_NUOVAADOZIONE.TabIndex = 184
        Me.CK_TA_NUOVAADOZIONE.Tag = "SUBGRUPPO_NUOVA_ADOZIONE"
        Me.CK_TA_NUOVAADOZIONE.Text = "NUOVA ADOZIONE"
        Me.CK_TA_NUOVAADOZIONE.TextColor = System.Drawing.Color.Red
        '
        'CK_TA_NONINPOSSESSO
        '
        Me.CK_TA_NONINPOSSESSO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_NONINPOSSESSO.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CK_TA_NONINPOSSESSO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_NONINPOSSESSO.Location = New System.Drawing.Point(4, 62)
        Me.CK_TA_NONINPOSSESSO.Name = "CK_TA_NONINPOSSESSO"
        Me.CK_TA_NONINPOSSESSO.Size = New System.Drawing.Size(154, 23)
        Me.CK_TA_NONINPOSSESSO.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_TA_NONINPOSSESSO.TabIndex = 182
        Me.CK_TA_NONINPOSSESSO.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.CK_TA_NONINPOSSESSO.Text = "NON IN POSSESSO"
        Me.CK_TA_NONINPOSSESSO.TextColor = System.Drawing.Color.Red
        '
        'CK_TA_INIZIOCICLO
        '
        Me.CK_TA_INIZIOCICLO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_INIZIOCICLO.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CK_TA_INIZIOCICLO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_INIZIOCICLO.Location = New System.Drawing.Point(3, 94)
        Me.CK_TA_INIZIOCICLO.Name = "CK_TA_INIZIOCICLO"
        Me.CK_TA_INIZIOCICLO.Size = New System.Drawing.Size(119, 23)
        Me.CK_TA_INIZIOCICLO.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_TA_INIZIOCICLO.TabIndex = 181
        Me.CK_TA_INIZIOCICLO.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.CK_TA_INIZIOCICLO.Text = "INIZIO CICLO"
        Me.CK_TA_INIZIOCICLO.TextColor = System.Drawing.Color.Red
        '
        'CK_TA_TUTTI
        '
        Me.CK_TA_TUTTI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_TUTTI.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CK_TA_TUTTI.Checked = True
        Me.CK_TA_TUTTI.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_TUTTI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_TA_TUTTI.CheckValue = "Y"
        Me.CK_TA_TUTTI.Location = New System.Drawing.Point(4, 30)
        Me.CK_TA_TUTTI.Name = "CK_TA_TUTTI"
        Me.CK_TA_TUTTI.Size = New System.Drawing.Size(154, 23)
        Me.CK_TA_TUTTI.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_TA_TUTTI.TabIndex = 180
        Me.CK_TA_TUTTI.Tag = "SUBGRUPPO_TUTTI"
        Me.CK_TA_TUTTI.Text = "TUTTI"
        Me.CK_TA_TUTTI.TextColor = System.Drawing.Color.Green
        '
        'LabelX3
        '
        Me.LabelX3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX3.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Navy
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"), System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(4, 3)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 2
        Me.LabelX3.Size = New System.Drawing.Size(198, 23)
        Me.LabelX3.TabIndex = 179
        Me.LabelX3.Text = "Tipo Adozione :"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 5
        Me.cmdEsci.Location = New System.Drawing.Point(1257, 107)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(122, 46)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 109
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'CmStampElenco
        '
        Me.CmStampElenco.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmStampElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmStampElenco.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmStampElenco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmStampElenco.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmStampElenco.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmStampElenco.HoverImage = CType(resources.GetObject("CmStampElenco.HoverImage"), System.Drawing.Image)
        Me.CmStampElenco.Image = CType(resources.GetObject("CmStampElenco.Image"), System.Drawing.Image)
        Me.CmStampElenco.ImageTextSpacing = 10
        Me.CmStampElenco.Location = New System.Drawing.Point(1257, 4)
        Me.CmStampElenco.Name = "CmStampElenco"
        Me.CmStampElenco.Size = New System.Drawing.Size(122, 46)
        Me.CmStampElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmStampElenco.TabIndex = 104
        Me.CmStampElenco.TabStop = False
        Me.CmStampElenco.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elenco"
        Me.CmStampElenco.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmStampElenco.TextColor = System.Drawing.SystemColors.Highlight
        '
        'cmdEsportaElenco
        '
        Me.cmdEsportaElenco.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsportaElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsportaElenco.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsportaElenco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEsportaElenco.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsportaElenco.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsportaElenco.HoverImage = CType(resources.GetObject("cmdEsportaElenco.HoverImage"), System.Drawing.Image)
        Me.cmdEsportaElenco.Image = CType(resources.GetObject("cmdEsportaElenco.Image"), System.Drawing.Image)
        Me.cmdEsportaElenco.ImageTextSpacing = 10
        Me.cmdEsportaElenco.Location = New System.Drawing.Point(1257, 56)
        Me.cmdEsportaElenco.Name = "cmdEsportaElenco"
        Me.cmdEsportaElenco.Size = New System.Drawing.Size(122, 46)
        Me.cmdEsportaElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsportaElenco.TabIndex = 106
        Me.cmdEsportaElenco.TabStop = False
        Me.cmdEsportaElenco.Text = "Esporta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elenco"
        Me.cmdEsportaElenco.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsportaElenco.TextColor = System.Drawing.SystemColors.Highlight
        '
        'cmd_DeselezionaTutti
        '
        Me.cmd_DeselezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_DeselezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_DeselezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_DeselezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DeselezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_DeselezionaTutti.HoverImage = CType(resources.GetObject("cmd_DeselezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.Image = CType(resources.GetObject("cmd_DeselezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_DeselezionaTutti.ImageTextSpacing = 2
        Me.cmd_DeselezionaTutti.Location = New System.Drawing.Point(355, 558)
        Me.cmd_DeselezionaTutti.Name = "cmd_DeselezionaTutti"
        Me.cmd_DeselezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.cmd_DeselezionaTutti.Size = New System.Drawing.Size(158, 28)
        Me.cmd_DeselezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.cmd_DeselezionaTutti, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER DESELEZIONARE TUTTI GLI EDITORI ABILITATI", "", Nothing, CType(resources.GetObject("cmd_DeselezionaTutti.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Red))
        Me.cmd_DeselezionaTutti.TabIndex = 257
        Me.cmd_DeselezionaTutti.TabStop = False
        Me.cmd_DeselezionaTutti.Text = "Deseleziona Tutti"
        Me.cmd_DeselezionaTutti.TextColor = System.Drawing.Color.Red
        '
        'cmd_SelezionaTutti
        '
        Me.cmd_SelezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_SelezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaTutti.HoverImage = CType(resources.GetObject("cmd_SelezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.Image = CType(resources.GetObject("cmd_SelezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaTutti.ImageTextSpacing = 2
        Me.cmd_SelezionaTutti.Location = New System.Drawing.Point(142, 558)
        Me.cmd_SelezionaTutti.Name = "cmd_SelezionaTutti"
        Me.cmd_SelezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.cmd_SelezionaTutti.Size = New System.Drawing.Size(158, 28)
        Me.cmd_SelezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.cmd_SelezionaTutti, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER SELEZIONARE TUTTI GLI EDITORI ABILITATI", "", Nothing, CType(resources.GetObject("cmd_SelezionaTutti.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.cmd_SelezionaTutti.TabIndex = 256
        Me.cmd_SelezionaTutti.TabStop = False
        Me.cmd_SelezionaTutti.Text = "Seleziona Tutti"
        Me.cmd_SelezionaTutti.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Cmd_InvertiSelezione
        '
        Me.Cmd_InvertiSelezione.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Cmd_InvertiSelezione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cmd_InvertiSelezione.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Cmd_InvertiSelezione.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_InvertiSelezione.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Cmd_InvertiSelezione.HoverImage = CType(resources.GetObject("Cmd_InvertiSelezione.HoverImage"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.Image = CType(resources.GetObject("Cmd_InvertiSelezione.Image"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.Cmd_InvertiSelezione.ImageTextSpacing = 10
        Me.Cmd_InvertiSelezione.Location = New System.Drawing.Point(142, 527)
        Me.Cmd_InvertiSelezione.Name = "Cmd_InvertiSelezione"
        Me.Cmd_InvertiSelezione.Size = New System.Drawing.Size(373, 28)
        Me.Cmd_InvertiSelezione.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.Cmd_InvertiSelezione, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER MODIFICARE LA SELEZIONE DEGLI EDITORI ", "", Nothing, CType(resources.GetObject("Cmd_InvertiSelezione.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.Cmd_InvertiSelezione.TabIndex = 255
        Me.Cmd_InvertiSelezione.TabStop = False
        Me.Cmd_InvertiSelezione.Text = "Inverti Selezione"
        Me.Cmd_InvertiSelezione.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.Cmd_InvertiSelezione.TextColor = System.Drawing.SystemColors.Highlight
        '
        'dgvEditori
        '
        Me.dgvEditori.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvEditori.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.dgvEditori.BackColorEvenRows = System.Drawing.Color.White
        Me.dgvEditori.BackColorOddRows = System.Drawing.Color.White
        Me.dgvEditori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.dgvEditori.BorderColor = System.Drawing.Color.Green
        Me.dgvEditori.BorderStyle = CType(2, EvteRio.Windows.iGridLib.iGBorderStyle)
        iGColPattern73.AllowMoving = False
        iGColPattern73.CellStyle = Me.igC_Checked
        iGColPattern73.ColHdrStyle = Me.dgvEditoriCol0ColHdrStyle
        iGColPattern73.Key = "SEL"
        iGColPattern73.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern73.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern73.Text = "SEL"
        iGColPattern73.Width = 52
        iGColPattern74.AllowMoving = False
        iGColPattern74.CellStyle = Me.IgridCellDEscrizione
        iGColPattern74.ColHdrStyle = Me.dgvEditoriCol6ColHdrStyle
        iGColPattern74.Key = "Sigla"
        iGColPattern74.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern74.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern74.Text = "Edit."
        iGColPattern74.Visible = False
        iGColPattern74.Width = 81
        iGColPattern75.AllowMoving = False
        iGColPattern75.CellStyle = Me.IgridCellDEscrizione
        iGColPattern75.ColHdrStyle = Me.dgvEditoriCol1ColHdrStyle
        iGColPattern75.Key = "Editore"
        iGColPattern75.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern75.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern75.Text = "Editore"
        iGColPattern75.Width = 108
        iGColPattern76.AllowMoving = False
        iGColPattern76.CellStyle = Me.dgvEditoriCol2CellStyle
        iGColPattern76.ColHdrStyle = Me.dgvEditoriCol2ColHdrStyle
        iGColPattern76.Key = "Coded"
        iGColPattern76.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern76.Text = "Coded"
        iGColPattern76.Visible = False
        iGColPattern77.AllowMoving = False
        iGColPattern77.CellStyle = Me.dgvEditoriCol3CellStyle
        iGColPattern77.ColHdrStyle = Me.dgvEditoriCol3ColHdrStyle
        iGColPattern77.Key = "CodRaggruppato"
        iGColPattern77.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern77.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern77.Text = "CodRaggruppato"
        iGColPattern77.Visible = False
        iGColPattern78.AllowMoving = False
        iGColPattern78.CellStyle = Me.dgvEditoriCol4CellStyle
        iGColPattern78.ColHdrStyle = Me.dgvEditoriCol4ColHdrStyle
        iGColPattern78.Key = "ISGRUPPO"
        iGColPattern78.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern78.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern78.Text = "ISGRUPPO"
        iGColPattern78.Visible = False
        iGColPattern79.AllowMoving = False
        iGColPattern79.CellStyle = Me.dgvEditoriCol5CellStyle
        iGColPattern79.ColHdrStyle = Me.dgvEditoriCol5ColHdrStyle
        iGColPattern79.Key = "gruppo"
        iGColPattern79.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern79.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern79.Text = "gruppo"
        iGColPattern79.Visible = False
        iGColPattern80.AllowMoving = False
        iGColPattern80.CellStyle = Me.igC_Checked
        iGColPattern80.ColHdrStyle = Me.dgvEditoriCol7ColHdrStyle
        iGColPattern80.Key = "EE"
        iGColPattern80.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern80.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern80.Text = "Elem."
        iGColPattern81.AllowMoving = False
        iGColPattern81.CellStyle = Me.igC_Checked
        iGColPattern81.ColHdrStyle = Me.dgvEditoriCol8ColHdrStyle
        iGColPattern81.Key = "MM"
        iGColPattern81.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern81.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern81.Text = "Medie"
        iGColPattern82.AllowMoving = False
        iGColPattern82.CellStyle = Me.igC_Checked
        iGColPattern82.ColHdrStyle = Me.dgvEditoriCol9ColHdrStyle
        iGColPattern82.Key = "SS"
        iGColPattern82.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern82.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern82.Text = "Super."
        iGColPattern83.AllowMoving = False
        iGColPattern83.CellStyle = Me.dgvEditoriCol10CellStyle
        iGColPattern83.ColHdrStyle = Me.dgvEditoriCol10ColHdrStyle
        iGColPattern83.Key = "ID"
        iGColPattern83.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        iGColPattern83.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        iGColPattern83.Text = "ID"
        iGColPattern83.Visible = False
        Me.dgvEditori.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern73, iGColPattern74, iGColPattern75, iGColPattern76, iGColPattern77, iGColPattern78, iGColPattern79, iGColPattern80, iGColPattern81, iGColPattern82, iGColPattern83})
        Me.dgvEditori.ContextMenuStrip = Me.CMenuGriglia
        Me.dgvEditori.DefaultAutoGroupRow.Expanded = False
        Me.dgvEditori.DefaultAutoGroupRow.Height = 21
        Me.dgvEditori.DefaultCol.AllowMoving = False
        Me.dgvEditori.DefaultCol.SortType = CType(0, EvteRio.Windows.iGridLib.iGSortType)
        Me.dgvEditori.DefaultRow.Height = 21
        Me.dgvEditori.DefaultRow.NormalCellHeight = 21
        Me.dgvEditori.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEditori.Header.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.dgvEditori.Header.Height = 24
        Me.dgvEditori.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.dgvEditori.Location = New System.Drawing.Point(142, 96)
        Me.dgvEditori.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEditori.Name = "dgvEditori"
        Me.dgvEditori.RowHeader.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.dgvEditori.RowHeader.Width = 30
        Me.dgvEditori.RowMode = True
        Me.dgvEditori.RowModeHasCurCell = True
        Me.dgvEditori.RowSelectionInCellMode = CType(1, EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes)
        Me.dgvEditori.ScrollBarSettings.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.dgvEditori.ScrollGroupRows = True
        Me.dgvEditori.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvEditori.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.dgvEditori.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvEditori.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.SingleClickEdit = True
        Me.dgvEditori.Size = New System.Drawing.Size(375, 426)
        Me.dgvEditori.StaySorted = True
        Me.dgvEditori.TabIndex = 247
        Me.dgvEditori.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvEditori.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvEditori.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.dgvEditori.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.GoFirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.GoLastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.dgvEditori.VScrollBar.Visibility = CType(1, EvteRio.Windows.iGridLib.iGScrollBarVisibility)
        '
        'CMenuGriglia
        '
        Me.CMenuGriglia.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMenuGriglia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tx_SelezionaTuttiEditori, Me.Tx_DeselezionatuttiGliEditori, Me.SEP_Colonne, Me.Tx_Seleziona_Tutte_EE, Me.Tx_Deseleziona_Tutte_EE, Me.Sep_AddmodCan, Me.Tx_Seleziona_tutte_MM, Me.Tx_DeSeleziona_tutte_MM, Me.ToolStripMenuItem2, Me.Tx_SelezionaTutte_SU, Me.Tx_Deseleziona_Tutte_SU})
        Me.CMenuGriglia.Name = "CMenuCampiDataGrid"
        Me.CMenuGriglia.Size = New System.Drawing.Size(297, 230)
        '
        'Tx_SelezionaTuttiEditori
        '
        Me.Tx_SelezionaTuttiEditori.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tx_SelezionaTuttiEditori.ForeColor = System.Drawing.Color.Navy
        Me.Tx_SelezionaTuttiEditori.Image = CType(resources.GetObject("Tx_SelezionaTuttiEditori.Image"), System.Drawing.Image)
        Me.Tx_SelezionaTuttiEditori.Name = "Tx_SelezionaTuttiEditori"
        Me.Tx_SelezionaTuttiEditori.Size = New System.Drawing.Size(296, 26)
        Me.Tx_SelezionaTuttiEditori.Text = "Seleziona Tutti Gli Editori"
        '
        'Tx_DeselezionatuttiGliEditori
        '
        Me.Tx_DeselezionatuttiGliEditori.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Tx_DeselezionatuttiGliEditori.ForeColor = System.Drawing.Color.Red
        Me.Tx_DeselezionatuttiGliEditori.Image = CType(resources.GetObject("Tx_DeselezionatuttiGliEditori.Image"), System.Drawing.Image)
        Me.Tx_DeselezionatuttiGliEditori.Name = "Tx_DeselezionatuttiGliEditori"
        Me.Tx_DeselezionatuttiGliEditori.Size = New System.Drawing.Size(296, 26)
        Me.Tx_DeselezionatuttiGliEditori.Text = "Deseleziona Tutti Gli Editori"
        '
        'SEP_Colonne
        '
        Me.SEP_Colonne.Name = "SEP_Colonne"
        Me.SEP_Colonne.Size = New System.Drawing.Size(293, 6)
        '
        'Tx_Seleziona_Tutte_EE
        '
        Me.Tx_Seleziona_Tutte_EE.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tx_Seleziona_Tutte_EE.ForeColor = System.Drawing.Color.Navy
        Me.Tx_Seleziona_Tutte_EE.Image = CType(resources.GetObject("Tx_Seleziona_Tutte_EE.Image"), System.Drawing.Image)
        Me.Tx_Seleziona_Tutte_EE.Name = "Tx_Seleziona_Tutte_EE"
        Me.Tx_Seleziona_Tutte_EE.Size = New System.Drawing.Size(296, 26)
        Me.Tx_Seleziona_Tutte_EE.Text = "Seleziona Tutte le Elementari"
        '
        'Tx_Deseleziona_Tutte_EE
        '
        Me.Tx_Deseleziona_Tutte_EE.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Tx_Deseleziona_Tutte_EE.ForeColor = System.Drawing.Color.Red
        Me.Tx_Deseleziona_Tutte_EE.Image = CType(resources.GetObject("Tx_Deseleziona_Tutte_EE.Image"), System.Drawing.Image)
        Me.Tx_Deseleziona_Tutte_EE.Name = "Tx_Deseleziona_Tutte_EE"
        Me.Tx_Deseleziona_Tutte_EE.Size = New System.Drawing.Size(296, 26)
        Me.Tx_Deseleziona_Tutte_EE.Text = "Deseleziona Tutti Le Elementari"
        '
        'Sep_AddmodCan
        '
        Me.Sep_AddmodCan.Name = "Sep_AddmodCan"
        Me.Sep_AddmodCan.Size = New System.Drawing.Size(293, 6)
        '
        'Tx_Seleziona_tutte_MM
        '
        Me.Tx_Seleziona_tutte_MM.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tx_Seleziona_tutte_MM.ForeColor = System.Drawing.Color.Navy
        Me.Tx_Seleziona_tutte_MM.Image = CType(resources.GetObject("Tx_Seleziona_tutte_MM.Image"), System.Drawing.Image)
        Me.Tx_Seleziona_tutte_MM.Name = "Tx_Seleziona_tutte_MM"
        Me.Tx_Seleziona_tutte_MM.Size = New System.Drawing.Size(296, 26)
        Me.Tx_Seleziona_tutte_MM.Text = "Seleziona Tutte le Medie"
        '
        'Tx_DeSeleziona_tutte_MM
        '
        Me.Tx_DeSeleziona_tutte_MM.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Tx_DeSeleziona_tutte_MM.ForeColor = System.Drawing.Color.Red
        Me.Tx_DeSeleziona_tutte_MM.Image = CType(resources.GetObject("Tx_DeSeleziona_tutte_MM.Image"), System.Drawing.Image)
        Me.Tx_DeSeleziona_tutte_MM.Name = "Tx_DeSeleziona_tutte_MM"
        Me.Tx_DeSeleziona_tutte_MM.Size = New System.Drawing.Size(296, 26)
        Me.Tx_DeSeleziona_tutte_MM.Text = "Deseleziona Tutte Le Medie"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(293, 6)
        '
        'Tx_SelezionaTutte_SU
        '
        Me.Tx_SelezionaTutte_SU.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tx_SelezionaTutte_SU.ForeColor = System.Drawing.Color.Navy
        Me.Tx_SelezionaTutte_SU.Image = CType(resources.GetObject("Tx_SelezionaTutte_SU.Image"), System.Drawing.Image)
        Me.Tx_SelezionaTutte_SU.Name = "Tx_SelezionaTutte_SU"
        Me.Tx_SelezionaTutte_SU.Size = New System.Drawing.Size(296, 26)
        Me.Tx_SelezionaTutte_SU.Text = "Seleziona Tutte le Superiori"
        '
        'Tx_Deseleziona_Tutte_SU
        '
        Me.Tx_Deseleziona_Tutte_SU.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Tx_Deseleziona_Tutte_SU.ForeColor = System.Drawing.Color.Red
        Me.Tx_Deseleziona_Tutte_SU.Image = CType(resources.GetObject("Tx_Deseleziona_Tutte_SU.Image"), System.Drawing.Image)
        Me.Tx_Deseleziona_Tutte_SU.Name = "Tx_Deseleziona_Tutte_SU"
        Me.Tx_Deseleziona_Tutte_SU.Size = New System.Drawing.Size(296, 26)
        Me.Tx_Deseleziona_Tutte_SU.Text = "Deseleziona Tutte le Superiori"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX2.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Navy
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(0, 31)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(134, 23)
        Me.LabelX2.TabIndex = 249
        Me.LabelX2.Text = "Prov. Abilitate"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'IGridProvince
        '
        Me.IGridProvince.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.IGridProvince.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridProvince.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridProvince.BackColorOddRows = System.Drawing.Color.White
        Me.IGridProvince.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IGridProvince.BorderColor = System.Drawing.Color.Green
        Me.IGridProvince.BorderStyle = CType(2, EvteRio.Windows.iGridLib.iGBorderStyle)
        iGColPattern84.CellStyle = Me.igC_Checked
        iGColPattern84.ColHdrStyle = Me.IGridProvinceCol0ColHdrStyle
        iGColPattern84.Key = "SEL"
        iGColPattern84.Text = "SEL"
        iGColPattern84.Width = 55
        iGColPattern85.CellStyle = Me.IGC_Prov
        iGColPattern85.ColHdrStyle = Me.IGridProvinceCol1ColHdrStyle
        iGColPattern85.Key = "Provincia"
        iGColPattern85.Text = "Prov."
        iGColPattern85.Width = 50
        iGColPattern86.CellStyle = Me.IGridProvinceCol2CellStyle
        iGColPattern86.ColHdrStyle = Me.IGridProvinceCol2ColHdrStyle
        iGColPattern86.Key = "Idprovincia"
        iGColPattern86.Visible = False
        iGColPattern87.CellStyle = Me.IGridProvinceCol3CellStyle
        iGColPattern87.ColHdrStyle = Me.IGridProvinceCol3ColHdrStyle
        iGColPattern87.Key = "nomeprovincia"
        iGColPattern87.Visible = False
        iGColPattern88.CellStyle = Me.IGridProvinceCol4CellStyle
        iGColPattern88.ColHdrStyle = Me.IGridProvinceCol4ColHdrStyle
        iGColPattern88.Key = "scuoleEE"
        iGColPattern88.Visible = False
        iGColPattern89.CellStyle = Me.IGridProvinceCol5CellStyle
        iGColPattern89.ColHdrStyle = Me.IGridProvinceCol5ColHdrStyle
        iGColPattern89.Key = "scuoleMM"
        iGColPattern89.Visible = False
        iGColPattern90.CellStyle = Me.IGridProvinceCol6CellStyle
        iGColPattern90.ColHdrStyle = Me.IGridProvinceCol6ColHdrStyle
        iGColPattern90.Key = "scuoleSU"
        iGColPattern90.Visible = False
        Me.IGridProvince.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern84, iGColPattern85, iGColPattern86, iGColPattern87, iGColPattern88, iGColPattern89, iGColPattern90})
        Me.IGridProvince.DefaultAutoGroupRow.Expanded = False
        Me.IGridProvince.DefaultAutoGroupRow.Height = 24
        Me.IGridProvince.DefaultRow.Height = 24
        Me.IGridProvince.DefaultRow.NormalCellHeight = 24
        Me.IGridProvince.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridProvince.Header.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridProvince.Header.Height = 27
        Me.IGridProvince.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridProvince.Location = New System.Drawing.Point(0, 96)
        Me.IGridProvince.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridProvince.Name = "IGridProvince"
        Me.IGridProvince.RowHeader.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridProvince.RowHeader.Width = 30
        Me.IGridProvince.RowMode = True
        Me.IGridProvince.RowModeHasCurCell = True
        Me.IGridProvince.RowSelectionInCellMode = CType(1, EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes)
        Me.IGridProvince.ScrollBarSettings.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridProvince.ScrollGroupRows = True
        Me.IGridProvince.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridProvince.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridProvince.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.IGridProvince.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridProvince.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridProvince.Size = New System.Drawing.Size(134, 426)
        Me.IGridProvince.TabIndex = 250
        Me.IGridProvince.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridProvince.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridProvince.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridProvince.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.GoFirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.GoLastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridProvince.VScrollBar.Visibility = CType(1, EvteRio.Windows.iGridLib.iGScrollBarVisibility)
        '
        'TextRicercaProvince
        '
        Me.TextRicercaProvince.BackColor = System.Drawing.Color.White
        Me.TextRicercaProvince.Border.Class = "TextBoxBorder"
        Me.TextRicercaProvince.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TextRicercaProvince.ButtonCustom.Image = CType(resources.GetObject("TextRicercaProvince.ButtonCustom.Image"), System.Drawing.Image)
        Me.TextRicercaProvince.ButtonCustom.Tooltip = ""
        Me.TextRicercaProvince.ButtonCustom.Visible = True
        Me.TextRicercaProvince.ButtonCustom2.Tooltip = ""
        Me.TextRicercaProvince.DisabledBackColor = System.Drawing.Color.White
        Me.TextRicercaProvince.FocusHighlightEnabled = True
        Me.TextRicercaProvince.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextRicercaProvince.ForeColor = System.Drawing.Color.Black
        Me.TextRicercaProvince.HideSelection = False
        Me.TextRicercaProvince.Location = New System.Drawing.Point(0, 62)
        Me.TextRicercaProvince.Margin = New System.Windows.Forms.Padding(4)
        Me.TextRicercaProvince.MaxLength = 50
        Me.TextRicercaProvince.Name = "TextRicercaProvince"
        Me.TextRicercaProvince.Size = New System.Drawing.Size(134, 26)
        Me.TextRicercaProvince.TabIndex = 0
        Me.TextRicercaProvince.WatermarkColor = System.Drawing.Color.Gray
        Me.TextRicercaProvince.WatermarkText = "Ricerca per Provincia"
        '
        'TxtRicercaPerEditore
        '
        Me.TxtRicercaPerEditore.BackColor = System.Drawing.Color.White
        Me.TxtRicercaPerEditore.Border.Class = "TextBoxBorder"
        Me.TxtRicercaPerEditore.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtRicercaPerEditore.ButtonCustom.Image = CType(resources.GetObject("TxtRicercaPerEditore.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtRicercaPerEditore.ButtonCustom.Tooltip = ""
        Me.TxtRicercaPerEditore.ButtonCustom.Visible = True
        Me.TxtRicercaPerEditore.ButtonCustom2.Tooltip = ""
        Me.TxtRicercaPerEditore.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRicercaPerEditore.FocusHighlightEnabled = True
        Me.TxtRicercaPerEditore.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRicercaPerEditore.ForeColor = System.Drawing.Color.Black
        Me.TxtRicercaPerEditore.HideSelection = False
        Me.TxtRicercaPerEditore.Location = New System.Drawing.Point(142, 62)
        Me.TxtRicercaPerEditore.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtRicercaPerEditore.MaxLength = 55
        Me.TxtRicercaPerEditore.Name = "TxtRicercaPerEditore"
        Me.TxtRicercaPerEditore.Size = New System.Drawing.Size(373, 26)
        Me.TxtRicercaPerEditore.TabIndex = 1
        Me.TxtRicercaPerEditore.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtRicercaPerEditore.WatermarkText = "Ricerca per Editore"
        '
        'IGridTotali
        '
        Me.IGridTotali.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGridTotali.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridTotali.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridTotali.BackColorOddRows = System.Drawing.Color.White
        Me.IGridTotali.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.IGridTotali.BorderColor = System.Drawing.Color.Green
        Me.IGridTotali.BorderStyle = CType(2, EvteRio.Windows.iGridLib.iGBorderStyle)
        iGColPattern91.CellStyle = Me.IgridCellDEscrizione
        iGColPattern91.ColHdrStyle = Me.IGColHdrStyle
        iGColPattern91.Text = "Tot. Mandati"
        iGColPattern91.Width = 120
        iGColPattern92.CellStyle = Me.IGridTotaliCol1CellStyle
        iGColPattern92.ColHdrStyle = Me.IGColHdrStyle
        iGColPattern92.Text = "Tot. Generali "
        iGColPattern92.Width = 120
        iGColPattern93.CellStyle = Me.IGridTotaliCol2CellStyle
        iGColPattern93.ColHdrStyle = Me.IGColHdrStyle
        iGColPattern93.Text = "(€) Val. Mandati "
        iGColPattern93.Width = 143
        iGColPattern94.CellStyle = Me.IGridTotaliCol3CellStyle
        iGColPattern94.ColHdrStyle = Me.IGColHdrStyle
        iGColPattern94.Text = "(€) Val. Generali"
        iGColPattern94.Width = 144
        Me.IGridTotali.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern91, iGColPattern92, iGColPattern93, iGColPattern94})
        Me.IGridTotali.DefaultAutoGroupRow.Expanded = False
        Me.IGridTotali.DefaultAutoGroupRow.Height = 24
        Me.IGridTotali.DefaultRow.Height = 24
        Me.IGridTotali.DefaultRow.NormalCellHeight = 24
        Me.IGridTotali.DefaultRow.Sortable = False
        Me.IGridTotali.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridTotali.Header.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridTotali.Header.Height = 26
        Me.IGridTotali.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridTotali.Location = New System.Drawing.Point(266, 27)
        Me.IGridTotali.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridTotali.Name = "IGridTotali"
        Me.IGridTotali.RowHeader.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridTotali.RowHeader.Visible = True
        Me.IGridTotali.RowHeader.Width = 30
        Me.IGridTotali.RowMode = True
        Me.IGridTotali.RowModeHasCurCell = True
        Me.IGridTotali.RowSelectionInCellMode = CType(1, EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes)
        Me.IGridTotali.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridTotali.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridTotali.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.IGridTotali.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridTotali.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridTotali.Size = New System.Drawing.Size(581, 142)
        Me.IGridTotali.TabIndex = 248
        Me.IGridTotali.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridTotali.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridTotali.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridTotali.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.GoFirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.GoLastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridTotali.VScrollBar.Visibility = CType(2, EvteRio.Windows.iGridLib.iGScrollBarVisibility)
        '
        'Label_ElencoEditori
        '
        Me.Label_ElencoEditori.BackColor = System.Drawing.Color.Transparent
        Me.Label_ElencoEditori.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_ElencoEditori.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_ElencoEditori.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_ElencoEditori.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_ElencoEditori.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ElencoEditori.ForeColor = System.Drawing.Color.Navy
        Me.Label_ElencoEditori.Image = CType(resources.GetObject("Label_ElencoEditori.Image"), System.Drawing.Image)
        Me.Label_ElencoEditori.Location = New System.Drawing.Point(142, 31)
        Me.Label_ElencoEditori.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_ElencoEditori.Name = "Label_ElencoEditori"
        Me.Label_ElencoEditori.PaddingRight = 2
        Me.Label_ElencoEditori.Size = New System.Drawing.Size(373, 23)
        Me.Label_ElencoEditori.TabIndex = 254
        Me.Label_ElencoEditori.Text = "Elenco Editori Abilitati"
        Me.Label_ElencoEditori.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX1.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Navy
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(266, 4)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(583, 23)
        Me.LabelX1.TabIndex = 255
        Me.LabelX1.Text = "Tabella Totalizzazione Valori Adozionali"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LayoutMasterTorte
        '
        Me.LayoutMasterTorte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LayoutMasterTorte.BackColor = System.Drawing.Color.White
        Me.LayoutMasterTorte.Controls.Add(Me.Chart_Torta_AnnoAttuale)
        Me.LayoutMasterTorte.Controls.Add(Me.Chart_Torta_AnnoPrecendente)
        Me.LayoutMasterTorte.Controls.Add(Me.Chart_Torta_AnnoUltimo)
        Me.LayoutMasterTorte.ForeColor = System.Drawing.Color.Black
        Me.LayoutMasterTorte.Location = New System.Drawing.Point(3, 173)
        Me.LayoutMasterTorte.Margin = New System.Windows.Forms.Padding(4)
        Me.LayoutMasterTorte.Name = "LayoutMasterTorte"
        Me.LayoutMasterTorte.RootGroup.Items.AddRange(New DevComponents.DotNetBar.Layout.LayoutItemBase() {Me.Item_scartiGenerali, Me.item_dettaglioScarti, Me.Item_dettaglioScarti_CERT})
        Me.LayoutMasterTorte.Size = New System.Drawing.Size(849, 413)
        Me.LayoutMasterTorte.TabIndex = 257
        '
        'Chart_Torta_AnnoAttuale
        '
        Me.Chart_Torta_AnnoAttuale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart_Torta_AnnoAttuale.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.Chart_Torta_AnnoAttuale.BackSecondaryColor = System.Drawing.Color.White
        Me.Chart_Torta_AnnoAttuale.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Chart_Torta_AnnoAttuale.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.Chart_Torta_AnnoAttuale.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Sunken
        ChartArea6.Area3DStyle.Enable3D = True
        ChartArea6.Area3DStyle.IsClustered = True
        ChartArea6.Area3DStyle.IsRightAngleAxes = False
        ChartArea6.Area3DStyle.PointGapDepth = 0
        ChartArea6.Area3DStyle.Rotation = 0
        ChartArea6.Area3DStyle.WallWidth = 0
        ChartArea6.AxisX.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea6.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisY.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea6.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.BackColor = System.Drawing.Color.Transparent
        ChartArea6.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea6.BorderWidth = 0
        ChartArea6.Name = "Default"
        ChartArea6.ShadowColor = System.Drawing.Color.Transparent
        Me.Chart_Torta_AnnoAttuale.ChartAreas.Add(ChartArea6)
        Legend10.Alignment = System.Drawing.StringAlignment.Center
        Legend10.BackColor = System.Drawing.Color.Transparent
        Legend10.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend10.Enabled = False
        Legend10.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Legend10.IsTextAutoFit = False
        Legend10.Name = "Default"
        Me.Chart_Torta_AnnoAttuale.Legends.Add(Legend10)
        Me.Chart_Torta_AnnoAttuale.Location = New System.Drawing.Point(4, 4)
        Me.Chart_Torta_AnnoAttuale.Margin = New System.Windows.Forms.Padding(0)
        Me.Chart_Torta_AnnoAttuale.Name = "Chart_Torta_AnnoAttuale"
        Series10.BorderColor = System.Drawing.Color.Snow
        Series10.ChartArea = "Default"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series10.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Series10.CustomProperties = "DoughnutRadius=60, PieDrawingStyle=SoftEdge, PieLabelStyle=Disabled"
        Series10.Legend = "Default"
        Series10.Name = "Default"
        Series10.ShadowColor = System.Drawing.Color.Silver
        Series10.ShadowOffset = 1
        Series10.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.String
        Series10.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Me.Chart_Torta_AnnoAttuale.Series.Add(Series10)
        Me.Chart_Torta_AnnoAttuale.Size = New System.Drawing.Size(280, 405)
        Me.Chart_Torta_AnnoAttuale.TabIndex = 0
        Title10.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Title10.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title10.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Title10.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title10.ForeColor = System.Drawing.Color.White
        Title10.Name = "Title1"
        Title10.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title10.ShadowOffset = 3
        Title10.Text = "Dati non disponibili"
        Title10.TextStyle = System.Windows.Forms.DataVisualization.Charting.TextStyle.Shadow
        Me.Chart_Torta_AnnoAttuale.Titles.Add(Title10)
        '
        'Chart_Torta_AnnoPrecendente
        '
        Me.Chart_Torta_AnnoPrecendente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart_Torta_AnnoPrecendente.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.Chart_Torta_AnnoPrecendente.BackSecondaryColor = System.Drawing.Color.White
        Me.Chart_Torta_AnnoPrecendente.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Chart_Torta_AnnoPrecendente.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.Chart_Torta_AnnoPrecendente.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Sunken
        ChartArea7.Area3DStyle.Enable3D = True
        ChartArea7.Area3DStyle.IsClustered = True
        ChartArea7.Area3DStyle.IsRightAngleAxes = False
        ChartArea7.Area3DStyle.PointGapDepth = 0
        ChartArea7.Area3DStyle.Rotation = 0
        ChartArea7.Area3DStyle.WallWidth = 0
        ChartArea7.AxisX.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea7.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.AxisY.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea7.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.BackColor = System.Drawing.Color.Transparent
        ChartArea7.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea7.BorderWidth = 0
        ChartArea7.Name = "Default"
        ChartArea7.ShadowColor = System.Drawing.Color.Transparent
        Me.Chart_Torta_AnnoPrecendente.ChartAreas.Add(ChartArea7)
        Legend11.Alignment = System.Drawing.StringAlignment.Center
        Legend11.BackColor = System.Drawing.Color.Transparent
        Legend11.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend11.Enabled = False
        Legend11.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Legend11.IsTextAutoFit = False
        Legend11.Name = "Default"
        Me.Chart_Torta_AnnoPrecendente.Legends.Add(Legend11)
        Me.Chart_Torta_AnnoPrecendente.Location = New System.Drawing.Point(292, 4)
        Me.Chart_Torta_AnnoPrecendente.Margin = New System.Windows.Forms.Padding(0)
        Me.Chart_Torta_AnnoPrecendente.Name = "Chart_Torta_AnnoPrecendente"
        Series11.BorderColor = System.Drawing.Color.Snow
        Series11.ChartArea = "Default"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series11.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Series11.CustomProperties = "DoughnutRadius=60, PieDrawingStyle=SoftEdge, PieLabelStyle=Disabled"
        Series11.Legend = "Default"
        Series11.Name = "Default"
        Series11.ShadowColor = System.Drawing.Color.Silver
        Series11.ShadowOffset = 1
        Series11.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.String
        Series11.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Me.Chart_Torta_AnnoPrecendente.Series.Add(Series11)
        Me.Chart_Torta_AnnoPrecendente.Size = New System.Drawing.Size(273, 405)
        Me.Chart_Torta_AnnoPrecendente.TabIndex = 2
        Title11.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Title11.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title11.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Title11.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title11.ForeColor = System.Drawing.Color.White
        Title11.Name = "Title1"
        Title11.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title11.ShadowOffset = 3
        Title11.Text = "Dati non Disponibili"
        Title11.TextStyle = System.Windows.Forms.DataVisualization.Charting.TextStyle.Shadow
        Me.Chart_Torta_AnnoPrecendente.Titles.Add(Title11)
        '
        'Chart_Torta_AnnoUltimo
        '
        Me.Chart_Torta_AnnoUltimo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart_Torta_AnnoUltimo.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.Chart_Torta_AnnoUltimo.BackSecondaryColor = System.Drawing.Color.White
        Me.Chart_Torta_AnnoUltimo.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Chart_Torta_AnnoUltimo.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.Chart_Torta_AnnoUltimo.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Sunken
        ChartArea8.Area3DStyle.Enable3D = True
        ChartArea8.Area3DStyle.IsClustered = True
        ChartArea8.Area3DStyle.IsRightAngleAxes = False
        ChartArea8.Area3DStyle.PointGapDepth = 0
        ChartArea8.Area3DStyle.Rotation = 0
        ChartArea8.Area3DStyle.WallWidth = 0
        ChartArea8.AxisX.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea8.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea8.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea8.AxisY.LabelStyle.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        ChartArea8.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea8.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea8.BackColor = System.Drawing.Color.Transparent
        ChartArea8.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea8.BorderWidth = 0
        ChartArea8.Name = "Default"
        ChartArea8.ShadowColor = System.Drawing.Color.Transparent
        Me.Chart_Torta_AnnoUltimo.ChartAreas.Add(ChartArea8)
        Legend12.Alignment = System.Drawing.StringAlignment.Center
        Legend12.BackColor = System.Drawing.Color.Transparent
        Legend12.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend12.Enabled = False
        Legend12.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Legend12.IsTextAutoFit = False
        Legend12.Name = "Default"
        Me.Chart_Torta_AnnoUltimo.Legends.Add(Legend12)
        Me.Chart_Torta_AnnoUltimo.Location = New System.Drawing.Point(573, 4)
        Me.Chart_Torta_AnnoUltimo.Margin = New System.Windows.Forms.Padding(0)
        Me.Chart_Torta_AnnoUltimo.Name = "Chart_Torta_AnnoUltimo"
        Series12.BorderColor = System.Drawing.Color.Snow
        Series12.ChartArea = "Default"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series12.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Series12.CustomProperties = "DoughnutRadius=60, PieDrawingStyle=SoftEdge, PieLabelStyle=Disabled"
        Series12.Legend = "Default"
        Series12.Name = "Default"
        Series12.ShadowColor = System.Drawing.Color.Silver
        Series12.ShadowOffset = 1
        Series12.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.String
        Series12.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Double]
        Me.Chart_Torta_AnnoUltimo.Series.Add(Series12)
        Me.Chart_Torta_AnnoUltimo.Size = New System.Drawing.Size(272, 405)
        Me.Chart_Torta_AnnoUltimo.TabIndex = 1
        Title12.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Title12.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title12.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Title12.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title12.ForeColor = System.Drawing.Color.White
        Title12.Name = "Title1"
        Title12.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title12.ShadowOffset = 3
        Title12.Text = "Dati non Disponibili"
        Title12.TextStyle = System.Windows.Forms.DataVisualization.Charting.TextStyle.Shadow
        Me.Chart_Torta_AnnoUltimo.Titles.Add(Title12)
        '
        'Item_scartiGenerali
        '
        Me.Item_scartiGenerali.Control = Me.Chart_Torta_AnnoAttuale
        Me.Item_scartiGenerali.Height = 100
        Me.Item_scartiGenerali.HeightType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
        Me.Item_scartiGenerali.MinSize = New System.Drawing.Size(74, 24)
        Me.Item_scartiGenerali.Name = "Item_scartiGenerali"
        Me.Item_scartiGenerali.Text = "Label:"
        Me.Item_scartiGenerali.TextVisible = False
        Me.Item_scartiGenerali.Width = 34
        Me.Item_scartiGenerali.WidthType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
        '
        'item_dettaglioScarti
        '
        Me.item_dettaglioScarti.Control = Me.Chart_Torta_AnnoPrecendente
        Me.item_dettaglioScarti.Height = 100
        Me.item_dettaglioScarti.HeightType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
        Me.item_dettaglioScarti.MinSize = New System.Drawing.Size(74, 22)
        Me.item_dettaglioScarti.Name = "item_dettaglioScarti"
        Me.item_dettaglioScarti.Text = "Label:"
        Me.item_dettaglioScarti.TextVisible = False
        Me.item_dettaglioScarti.Width = 33
        Me.item_dettaglioScarti.WidthType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
        '
        'Item_dettaglioScarti_CERT
        '
        Me.Item_dettaglioScarti_CERT.Control = Me.Chart_Torta_AnnoUltimo
        Me.Item_dettaglioScarti_CERT.Height = 100
        Me.Item_dettaglioScarti_CERT.HeightType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
        Me.Item_dettaglioScarti_CERT.MinSize = New System.Drawing.Size(64, 18)
        Me.Item_dettaglioScarti_CERT.Name = "Item_dettaglioScarti_CERT"
        Me.Item_dettaglioScarti_CERT.Text = "Label:"
        Me.Item_dettaglioScarti_CERT.TextVisible = False
        Me.Item_dettaglioScarti_CERT.Width = 33
        Me.Item_dettaglioScarti_CERT.WidthType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.System)
        Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        '
        'cmd_SelezionaTutti_PROV
        '
        Me.cmd_SelezionaTutti_PROV.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaTutti_PROV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaTutti_PROV.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_SelezionaTutti_PROV.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaTutti_PROV.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaTutti_PROV.HoverImage = CType(resources.GetObject("cmd_SelezionaTutti_PROV.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaTutti_PROV.Image = CType(resources.GetObject("cmd_SelezionaTutti_PROV.Image"), System.Drawing.Image)
        Me.cmd_SelezionaTutti_PROV.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaTutti_PROV.ImageTextSpacing = 2
        Me.cmd_SelezionaTutti_PROV.Location = New System.Drawing.Point(0, 527)
        Me.cmd_SelezionaTutti_PROV.Name = "cmd_SelezionaTutti_PROV"
        Me.cmd_SelezionaTutti_PROV.Size = New System.Drawing.Size(134, 28)
        Me.cmd_SelezionaTutti_PROV.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.cmd_SelezionaTutti_PROV, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER SELEZIONARE TUTTE LE PROVINCE", "", Nothing, CType(resources.GetObject("cmd_SelezionaTutti_PROV.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.cmd_SelezionaTutti_PROV.TabIndex = 259
        Me.cmd_SelezionaTutti_PROV.TabStop = False
        Me.cmd_SelezionaTutti_PROV.Text = "Sel. Tutti"
        Me.cmd_SelezionaTutti_PROV.TextColor = System.Drawing.SystemColors.Highlight
        Me.cmd_SelezionaTutti_PROV.Tooltip = "Seleziona Tutte le Righe"
        '
        'cmd_DeselezionaTuttiPROV
        '
        Me.cmd_DeselezionaTuttiPROV.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_DeselezionaTuttiPROV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_DeselezionaTuttiPROV.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_DeselezionaTuttiPROV.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DeselezionaTuttiPROV.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_DeselezionaTuttiPROV.HoverImage = CType(resources.GetObject("cmd_DeselezionaTuttiPROV.HoverImage"), System.Drawing.Image)
        Me.cmd_DeselezionaTuttiPROV.Image = CType(resources.GetObject("cmd_DeselezionaTuttiPROV.Image"), System.Drawing.Image)
        Me.cmd_DeselezionaTuttiPROV.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_DeselezionaTuttiPROV.ImageTextSpacing = 2
        Me.cmd_DeselezionaTuttiPROV.Location = New System.Drawing.Point(0, 558)
        Me.cmd_DeselezionaTuttiPROV.Name = "cmd_DeselezionaTuttiPROV"
        Me.cmd_DeselezionaTuttiPROV.Size = New System.Drawing.Size(134, 28)
        Me.cmd_DeselezionaTuttiPROV.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.cmd_DeselezionaTuttiPROV, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER DESELEZIONARE TUTTE LE PROVINCE", "", Nothing, CType(resources.GetObject("cmd_DeselezionaTuttiPROV.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Red))
        Me.cmd_DeselezionaTuttiPROV.TabIndex = 260
        Me.cmd_DeselezionaTuttiPROV.TabStop = False
        Me.cmd_DeselezionaTuttiPROV.Text = "Des. Tutti"
        Me.cmd_DeselezionaTuttiPROV.TextColor = System.Drawing.Color.Red
        '
        'PanelEditoriSelezionati
        '
        Me.PanelEditoriSelezionati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEditoriSelezionati.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEditoriSelezionati.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEditoriSelezionati.Controls.Add(Me.LabelProvinceSelezionate)
        Me.PanelEditoriSelezionati.Controls.Add(Me.LabelEditoriSelezionati)
        Me.PanelEditoriSelezionati.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEditoriSelezionati.Location = New System.Drawing.Point(3, 3)
        Me.PanelEditoriSelezionati.Name = "PanelEditoriSelezionati"
        Me.PanelEditoriSelezionati.Size = New System.Drawing.Size(256, 166)
        Me.PanelEditoriSelezionati.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEditoriSelezionati.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEditoriSelezionati.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEditoriSelezionati.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEditoriSelezionati.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEditoriSelezionati.Style.GradientAngle = 90
        Me.PanelEditoriSelezionati.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEditoriSelezionati.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEditoriSelezionati.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEditoriSelezionati.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.PanelEditoriSelezionati.TabIndex = 258
        '
        'LabelProvinceSelezionate
        '
        Me.LabelProvinceSelezionate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelProvinceSelezionate.BackColor = System.Drawing.Color.Transparent
        Me.LabelProvinceSelezionate.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelProvinceSelezionate.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelProvinceSelezionate.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelProvinceSelezionate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelProvinceSelezionate.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProvinceSelezionate.ForeColor = System.Drawing.Color.Navy
        Me.LabelProvinceSelezionate.Location = New System.Drawing.Point(3, 94)
        Me.LabelProvinceSelezionate.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelProvinceSelezionate.Name = "LabelProvinceSelezionate"
        Me.LabelProvinceSelezionate.PaddingRight = 2
        Me.LabelProvinceSelezionate.Size = New System.Drawing.Size(249, 68)
        Me.LabelProvinceSelezionate.TabIndex = 181
        Me.LabelProvinceSelezionate.Text = "Nessun Provincia Selezionata"
        Me.LabelProvinceSelezionate.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelProvinceSelezionate.WordWrap = True
        '
        'LabelEditoriSelezionati
        '
        Me.LabelEditoriSelezionati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEditoriSelezionati.BackColor = System.Drawing.Color.Transparent
        Me.LabelEditoriSelezionati.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelEditoriSelezionati.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelEditoriSelezionati.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelEditoriSelezionati.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelEditoriSelezionati.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEditoriSelezionati.ForeColor = System.Drawing.Color.Navy
        Me.LabelEditoriSelezionati.Location = New System.Drawing.Point(3, 4)
        Me.LabelEditoriSelezionati.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelEditoriSelezionati.Name = "LabelEditoriSelezionati"
        Me.LabelEditoriSelezionati.PaddingRight = 2
        Me.LabelEditoriSelezionati.Size = New System.Drawing.Size(249, 87)
        Me.LabelEditoriSelezionati.TabIndex = 180
        Me.LabelEditoriSelezionati.Text = "Nessun Editore Selezionato"
        Me.LabelEditoriSelezionati.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelEditoriSelezionati.WordWrap = True
        '
        'Panel_Right
        '
        Me.Panel_Right.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Right.Controls.Add(Me.PanelEditoriSelezionati)
        Me.Panel_Right.Controls.Add(Me.IGridTotali)
        Me.Panel_Right.Controls.Add(Me.LabelX1)
        Me.Panel_Right.Controls.Add(Me.LayoutMasterTorte)
        Me.Panel_Right.Location = New System.Drawing.Point(526, 163)
        Me.Panel_Right.Name = "Panel_Right"
        Me.Panel_Right.Size = New System.Drawing.Size(853, 589)
        Me.Panel_Right.TabIndex = 261
        '
        'panel_Atridati
        '
        Me.panel_Atridati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.panel_Atridati.CanvasColor = System.Drawing.SystemColors.Control
        Me.panel_Atridati.CollapseDirection = DevComponents.DotNetBar.eCollapseDirection.TopToBottom
        Me.panel_Atridati.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.panel_Atridati.Controls.Add(Me.dgvMaterie)
        Me.panel_Atridati.Controls.Add(Me.LabelX2)
        Me.panel_Atridati.Controls.Add(Me.TextRicercaProvince)
        Me.panel_Atridati.Controls.Add(Me.cmd_DeselezionaTuttiPROV)
        Me.panel_Atridati.Controls.Add(Me.IGridProvince)
        Me.panel_Atridati.Controls.Add(Me.cmd_DeselezionaTutti)
        Me.panel_Atridati.Controls.Add(Me.cmd_SelezionaTutti_PROV)
        Me.panel_Atridati.Controls.Add(Me.cmd_SelezionaTutti)
        Me.panel_Atridati.Controls.Add(Me.Label_ElencoEditori)
        Me.panel_Atridati.Controls.Add(Me.Cmd_InvertiSelezione)
        Me.panel_Atridati.Controls.Add(Me.TxtRicercaPerEditore)
        Me.panel_Atridati.Controls.Add(Me.dgvEditori)
        Me.panel_Atridati.DisabledBackColor = System.Drawing.Color.Empty
        Me.panel_Atridati.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel_Atridati.HideControlsWhenCollapsed = True
        Me.panel_Atridati.Location = New System.Drawing.Point(0, 163)
        Me.panel_Atridati.Name = "panel_Atridati"
        Me.panel_Atridati.ShowFocusRectangle = True
        Me.panel_Atridati.Size = New System.Drawing.Size(520, 589)
        Me.panel_Atridati.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panel_Atridati.Style.BackColor1.Color = System.Drawing.Color.White
        Me.panel_Atridati.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.Style.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.panel_Atridati.Style.BorderWidth = 2
        Me.panel_Atridati.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.panel_Atridati.Style.GradientAngle = 90
        Me.panel_Atridati.Style.TextTrimming = System.Drawing.StringTrimming.Word
        Me.panel_Atridati.Style.WordWrap = True
        Me.panel_Atridati.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.StyleMouseDown.BorderWidth = 2
        Me.panel_Atridati.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.StyleMouseOver.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TabIndex = 262
        Me.panel_Atridati.ThemeAware = True
        Me.panel_Atridati.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.panel_Atridati.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyle.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyle.BorderWidth = 2
        Me.panel_Atridati.TitleStyle.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel_Atridati.TitleStyle.ForeColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyle.GradientAngle = 90
        Me.panel_Atridati.TitleStyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyleMouseDown.ForeColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleStyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.panel_Atridati.TitleStyleMouseOver.BorderColor.Color = System.Drawing.Color.Green
        Me.panel_Atridati.TitleText = "PANNELLO RICERCA"
        '
        'dgvMaterie
        '
        Me.dgvMaterie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvMaterie.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.dgvMaterie.BackColorEvenRows = System.Drawing.Color.White
        Me.dgvMaterie.BackColorOddRows = System.Drawing.Color.White
        Me.dgvMaterie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.dgvMaterie.BorderColor = System.Drawing.Color.Blue
        Me.dgvMaterie.BorderStyle = CType(2, EvteRio.Windows.iGridLib.iGBorderStyle)
        Me.dgvMaterie.DefaultAutoGroupRow.Expanded = False
        Me.dgvMaterie.DefaultAutoGroupRow.Height = 21
        Me.dgvMaterie.DefaultRow.Height = 21
        Me.dgvMaterie.DefaultRow.NormalCellHeight = 21
        Me.dgvMaterie.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvMaterie.Header.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.dgvMaterie.Header.Height = 22
        Me.dgvMaterie.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.dgvMaterie.Location = New System.Drawing.Point(141, 122)
        Me.dgvMaterie.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvMaterie.Name = "dgvMaterie"
        Me.dgvMaterie.RowHeader.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.dgvMaterie.RowHeader.Width = 30
        Me.dgvMaterie.RowMode = True
        Me.dgvMaterie.RowModeHasCurCell = True
        Me.dgvMaterie.RowSelectionInCellMode = CType(1, EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes)
        Me.dgvMaterie.ScrollBarSettings.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.dgvMaterie.ScrollGroupRows = True
        Me.dgvMaterie.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvMaterie.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvMaterie.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.dgvMaterie.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvMaterie.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvMaterie.SingleClickEdit = True
        Me.dgvMaterie.Size = New System.Drawing.Size(375, 216)
        Me.dgvMaterie.TabIndex = 261
        Me.dgvMaterie.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvMaterie.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvMaterie.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.dgvMaterie.Visible = False
        Me.dgvMaterie.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.GoFirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.GoLastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.dgvMaterie.VScrollBar.Visibility = CType(1, EvteRio.Windows.iGridLib.iGScrollBarVisibility)
        '
        'igC_Checked_enable
        '
        Me.igC_Checked_enable.BackColor = System.Drawing.Color.Silver
        Me.igC_Checked_enable.Enabled = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.igC_Checked_enable.ForeColor = System.Drawing.Color.Black
        Me.igC_Checked_enable.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked_enable.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.igC_Checked_enable.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked_enable.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        Me.igC_Checked_enable.TypeFlags = CType(0, EvteRio.Windows.iGridLib.iGCellTypeFlags)
        Me.igC_Checked_enable.ValueType = GetType(Boolean)
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'URicerche
        '
        Me.URicerche.BackColor = System.Drawing.Color.White
        Me.URicerche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URicerche.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.URicerche.Location = New System.Drawing.Point(323, 310)
        Me.URicerche.Name = "URicerche"
        Me.URicerche.Size = New System.Drawing.Size(579, 132)
        Me.URicerche.TabIndex = 263
        Me.URicerche.Visible = False
        '
        'Frm_StampeStatiche_Adozionali
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1382, 753)
        Me.Controls.Add(Me.URicerche)
        Me.Controls.Add(Me.panel_Atridati)
        Me.Controls.Add(Me.Panel_TOP)
        Me.Controls.Add(Me.Panel_Right)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_StampeStatiche_Adozionali"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "STAMPE STATISTICHE ADOZIONALI"
        Me.Panel_TOP.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.Panel_TipoStampa.ResumeLayout(False)
        Me.Panel_SubAgente.ResumeLayout(False)
        CType(Me.SLE_iSBN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView_SLEISBN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_eSCUSIONI.ResumeLayout(False)
        Me.Panel_consigliate.ResumeLayout(False)
        Me.Panel_paritarie.ResumeLayout(False)
        Me.Panel_TipoAdozione.ResumeLayout(False)
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenuGriglia.ResumeLayout(False)
        CType(Me.IGridProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridTotali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutMasterTorte.ResumeLayout(False)
        CType(Me.Chart_Torta_AnnoAttuale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart_Torta_AnnoPrecendente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart_Torta_AnnoUltimo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEditoriSelezionati.ResumeLayout(False)
        Me.Panel_Right.ResumeLayout(False)
        Me.panel_Atridati.ResumeLayout(False)
        CType(Me.dgvMaterie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
