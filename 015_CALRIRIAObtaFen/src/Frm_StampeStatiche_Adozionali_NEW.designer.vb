Partial Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_StampeStatiche_Adozionali_NEW))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim GridColPattern1 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern2 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern3 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern4 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern5 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern6 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern7 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern8 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern9 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern10 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern11 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern12 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern13 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern14 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern15 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern16 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern17 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern18 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern19 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern20 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern21 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim GridColPattern22 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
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
        Me.Label_InfoISBN = New DevExpress.XtraEditors.LabelControl()
        Me.SLE_iSBN = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.gw_isbn = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SLE_SubAgente = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.txtDataProt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtDenominazioneScuola = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCodScuola = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.Panel_eSCUSIONI = New DevComponents.DotNetBar.PanelEx()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Ck_PA_Digitali = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Includi_Solo_Tutti_Digitali = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Escludi_Tutti_Digitali = New DevComponents.DotNetBar.Controls.CheckBoxX()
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
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.cmd_SelezionaTutti_PROV = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_DeselezionaTuttiPROV = New DevComponents.DotNetBar.ButtonX()
        Me.FlowPanel_Province = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowPanel_EDitori = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.Pannello_FILTER = New DevComponents.DotNetBar.PanelEx()
        Me.CMB_VIEW_X_GRUPPO = New DevExpress.XtraEditors.SimpleButton()
        Me.CMB_VIEW_X_EDITORE = New DevExpress.XtraEditors.SimpleButton()
        Me.CMB_VIEW_X_AGENZIA = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel_Right = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Chart_Pie_UltimoAnno = New DevExpress.XtraCharts.ChartControl()
        Me.Chart_Pie_Precedente = New DevExpress.XtraCharts.ChartControl()
        Me.Chart_Pie_Attuale = New DevExpress.XtraCharts.ChartControl()
        Me.dgvMaterie = New EvteRio.Windows.iGridLib.iGrid()
        Me.igC_Checked_enable = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(CALRIRIA.ObtaFen.WaitForm), True, True)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LC_torte = New DevExpress.XtraLayout.LayoutControl()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LcGroupSX = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LC_PANNELLODISINISTRA = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LC_PannelloDx = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevComponents.DotNetBar.Layout.LayoutControlItem()
        Me.URicerche = New CALRIRIA.ObtaFen.ucRicerche()
        Me.Panel_TOP.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.Panel_TipoStampa.SuspendLayout()
        Me.Panel_SubAgente.SuspendLayout()
        CType(Me.SLE_iSBN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gw_isbn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_eSCUSIONI.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel_consigliate.SuspendLayout()
        Me.Panel_paritarie.SuspendLayout()
        Me.Panel_TipoAdozione.SuspendLayout()
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenuGriglia.SuspendLayout()
        CType(Me.IGridProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowPanel_EDitori.SuspendLayout()
        Me.Pannello_FILTER.SuspendLayout()
        Me.Panel_Right.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Chart_Pie_UltimoAnno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_Pie_Precedente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_Pie_Attuale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMaterie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.LC_torte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LC_torte.SuspendLayout()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LcGroupSX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LC_PANNELLODISINISTRA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LC_PannelloDx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'igC_Checked
        '
        Me.igC_Checked.ForeColor = System.Drawing.Color.Black
        Me.igC_Checked.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.igC_Checked.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        Me.igC_Checked.TypeFlags = EvteRio.Windows.iGridLib.iGCellTypeFlags.None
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
        'dgvEditoriCol2CellStyle
        '
        '
        'dgvEditoriCol2ColHdrStyle
        '
        Me.dgvEditoriCol2ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol3CellStyle
        '
        '
        'dgvEditoriCol3ColHdrStyle
        '
        Me.dgvEditoriCol3ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol4CellStyle
        '
        '
        'dgvEditoriCol4ColHdrStyle
        '
        Me.dgvEditoriCol4ColHdrStyle.SortInfoVisible = EvteRio.Windows.iGridLib.iGBool.[True]
        '
        'dgvEditoriCol5CellStyle
        '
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
        'dgvEditoriCol10CellStyle
        '
        '
        'dgvEditoriCol10ColHdrStyle
        '
        '
        'IGridProvinceCol0ColHdrStyle
        '
        '
        'IGC_Prov
        '
        Me.IGC_Prov.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGC_Prov.ForeColor = System.Drawing.Color.Navy
        Me.IGC_Prov.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGC_Prov.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IGC_Prov.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGC_Prov.Type = EvteRio.Windows.iGridLib.iGCellType.Text
        Me.IGC_Prov.TypeFlags = EvteRio.Windows.iGridLib.iGCellTypeFlags.None
        Me.IGC_Prov.ValueType = GetType(String)
        '
        'IGridProvinceCol1ColHdrStyle
        '
        '
        'IGridProvinceCol2CellStyle
        '
        '
        'IGridProvinceCol2ColHdrStyle
        '
        '
        'IGridProvinceCol3CellStyle
        '
        '
        'IGridProvinceCol3ColHdrStyle
        '
        '
        'IGridProvinceCol4CellStyle
        '
        '
        'IGridProvinceCol4ColHdrStyle
        '
        '
        'IGridProvinceCol5CellStyle
        '
        '
        'IGridProvinceCol5ColHdrStyle
        '
        '
        'IGridProvinceCol6CellStyle
        '
        '
        'IGridProvinceCol6ColHdrStyle
        '
        '
        'IGColHdrStyle
        '
        Me.IGColHdrStyle.BackColor = System.Drawing.Color.Silver
        Me.IGColHdrStyle.Flags = CType(2, EvteRio.Windows.iGridLib.iGColHdrFlags)
        Me.IGColHdrStyle.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Panel_TOP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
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
        Me.Panel_TOP.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_TOP.Name = "Panel_TOP"
        Me.Panel_TOP.Size = New System.Drawing.Size(1302, 172)
        Me.Panel_TOP.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TOP.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TOP.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_TOP.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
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
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.PanelEx1.Controls.Add(Me.SB_CONCORRENZA)
        Me.PanelEx1.Controls.Add(Me.SB_MANDATI)
        Me.PanelEx1.Controls.Add(Me.Panel_TipoStampa)
        Me.PanelEx1.Controls.Add(Me.Label_TitoloTipoStampe)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(2, 3)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(392, 166)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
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
        Me.Panel_TipoStampa.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.Panel_TipoStampa.Size = New System.Drawing.Size(385, 109)
        Me.Panel_TipoStampa.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TipoStampa.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TipoStampa.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TipoStampa.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_TipoStampa.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.Panel_TipoStampa.Style.GradientAngle = 90
        Me.Panel_TipoStampa.TabIndex = 254
        Me.Panel_TipoStampa.TabStop = True
        '
        'ckAbilitaSaltoPagina_Valorizzate
        '
        Me.ckAbilitaSaltoPagina_Valorizzate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ckAbilitaSaltoPagina_Valorizzate.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ckAbilitaSaltoPagina_Valorizzate.Location = New System.Drawing.Point(218, 30)
        Me.ckAbilitaSaltoPagina_Valorizzate.Name = "ckAbilitaSaltoPagina_Valorizzate"
        Me.ckAbilitaSaltoPagina_Valorizzate.Size = New System.Drawing.Size(93, 20)
        Me.ckAbilitaSaltoPagina_Valorizzate.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ckAbilitaSaltoPagina_Valorizzate.TabIndex = 189
        Me.ckAbilitaSaltoPagina_Valorizzate.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
        Me.ckAbilitaSaltoPagina_Valorizzate.Text = "Salto Pagina"
        Me.ckAbilitaSaltoPagina_Valorizzate.TextColor = System.Drawing.Color.Red
        Me.ckAbilitaSaltoPagina_Valorizzate.Visible = False
        '
        'Ck_Ado_PerDisciplina
        '
        Me.Ck_Ado_PerDisciplina.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Ado_PerDisciplina.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_Ado_PerDisciplina.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Ado_PerDisciplina.Location = New System.Drawing.Point(216, 84)
        Me.Ck_Ado_PerDisciplina.Name = "Ck_Ado_PerDisciplina"
        Me.Ck_Ado_PerDisciplina.Size = New System.Drawing.Size(166, 20)
        Me.Ck_Ado_PerDisciplina.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Ck_Ado_PerDisciplina.TabIndex = 188
        Me.Ck_Ado_PerDisciplina.Tag = ""
        Me.Ck_Ado_PerDisciplina.Text = "ADOZIONI X DISCIPLINA"
        Me.Ck_Ado_PerDisciplina.TextColor = System.Drawing.Color.Red
        '
        'ckAbilitaSaltoPagina_Compatte
        '
        Me.ckAbilitaSaltoPagina_Compatte.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ckAbilitaSaltoPagina_Compatte.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ckAbilitaSaltoPagina_Compatte.Location = New System.Drawing.Point(218, 57)
        Me.ckAbilitaSaltoPagina_Compatte.Name = "ckAbilitaSaltoPagina_Compatte"
        Me.ckAbilitaSaltoPagina_Compatte.Size = New System.Drawing.Size(93, 20)
        Me.ckAbilitaSaltoPagina_Compatte.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ckAbilitaSaltoPagina_Compatte.TabIndex = 187
        Me.ckAbilitaSaltoPagina_Compatte.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
        Me.ckAbilitaSaltoPagina_Compatte.Text = "Salto Pagina"
        Me.ckAbilitaSaltoPagina_Compatte.TextColor = System.Drawing.Color.Red
        Me.ckAbilitaSaltoPagina_Compatte.Visible = False
        '
        'Ck_AdoTotaliEditore
        '
        Me.Ck_AdoTotaliEditore.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_AdoTotaliEditore.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_AdoTotaliEditore.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_AdoTotaliEditore.Location = New System.Drawing.Point(4, 84)
        Me.Ck_AdoTotaliEditore.Name = "Ck_AdoTotaliEditore"
        Me.Ck_AdoTotaliEditore.Size = New System.Drawing.Size(127, 20)
        Me.Ck_AdoTotaliEditore.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Ck_AdoTotaliEditore.TabIndex = 184
        Me.Ck_AdoTotaliEditore.Tag = "GRUPPO_EDITORE_TOTALI"
        Me.Ck_AdoTotaliEditore.Text = "Totali X editore"
        Me.Ck_AdoTotaliEditore.TextColor = System.Drawing.Color.Red
        '
        'Ck_AdoAdozioniCompatte
        '
        Me.Ck_AdoAdozioniCompatte.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_AdoAdozioniCompatte.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_AdoAdozioniCompatte.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_AdoAdozioniCompatte.Location = New System.Drawing.Point(4, 57)
        Me.Ck_AdoAdozioniCompatte.Name = "Ck_AdoAdozioniCompatte"
        Me.Ck_AdoAdozioniCompatte.Size = New System.Drawing.Size(194, 20)
        Me.Ck_AdoAdozioniCompatte.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Ck_AdoAdozioniCompatte.TabIndex = 182
        Me.Ck_AdoAdozioniCompatte.Tag = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"
        Me.Ck_AdoAdozioniCompatte.Text = "Adozioni Compatte X Scuola"
        Me.Ck_AdoAdozioniCompatte.TextColor = System.Drawing.Color.Red
        '
        'Ck_Ado_ValorizzazioneScuola
        '
        Me.Ck_Ado_ValorizzazioneScuola.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Ado_ValorizzazioneScuola.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_Ado_ValorizzazioneScuola.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Ado_ValorizzazioneScuola.Location = New System.Drawing.Point(4, 30)
        Me.Ck_Ado_ValorizzazioneScuola.Name = "Ck_Ado_ValorizzazioneScuola"
        Me.Ck_Ado_ValorizzazioneScuola.Size = New System.Drawing.Size(203, 20)
        Me.Ck_Ado_ValorizzazioneScuola.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Ck_Ado_ValorizzazioneScuola.TabIndex = 181
        Me.Ck_Ado_ValorizzazioneScuola.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
        Me.Ck_Ado_ValorizzazioneScuola.Text = "Adozioni Valorizzate X Scuola"
        Me.Ck_Ado_ValorizzazioneScuola.TextColor = System.Drawing.Color.Red
        '
        'Ck_AdoEditore
        '
        Me.Ck_AdoEditore.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_AdoEditore.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_AdoEditore.Checked = True
        Me.Ck_AdoEditore.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_AdoEditore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_AdoEditore.CheckValue = "Y"
        Me.Ck_AdoEditore.Location = New System.Drawing.Point(4, 3)
        Me.Ck_AdoEditore.Name = "Ck_AdoEditore"
        Me.Ck_AdoEditore.Size = New System.Drawing.Size(136, 20)
        Me.Ck_AdoEditore.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.Panel_SubAgente.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Panel_SubAgente.Controls.Add(Me.Label_InfoISBN)
        Me.Panel_SubAgente.Controls.Add(Me.SLE_iSBN)
        Me.Panel_SubAgente.Controls.Add(Me.SLE_SubAgente)
        Me.Panel_SubAgente.Controls.Add(Me.txtDataProt)
        Me.Panel_SubAgente.Controls.Add(Me.txtDenominazioneScuola)
        Me.Panel_SubAgente.Controls.Add(Me.txtCodScuola)
        Me.Panel_SubAgente.Controls.Add(Me.LabelX7)
        Me.Panel_SubAgente.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_SubAgente.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_SubAgente.Location = New System.Drawing.Point(927, 3)
        Me.Panel_SubAgente.Name = "Panel_SubAgente"
        Me.Panel_SubAgente.Size = New System.Drawing.Size(247, 166)
        Me.Panel_SubAgente.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_SubAgente.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_SubAgente.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_SubAgente.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_SubAgente.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.Panel_SubAgente.Style.GradientAngle = 90
        Me.Panel_SubAgente.TabIndex = 258
        Me.Panel_SubAgente.TabStop = True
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
        Me.Label_InfoISBN.Location = New System.Drawing.Point(4, 126)
        Me.Label_InfoISBN.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label_InfoISBN.Name = "Label_InfoISBN"
        Me.Label_InfoISBN.Size = New System.Drawing.Size(70, 36)
        Me.Label_InfoISBN.TabIndex = 277
        Me.Label_InfoISBN.Text = "---"
        Me.Label_InfoISBN.Visible = False
        '
        'SLE_iSBN
        '
        Me.SLE_iSBN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SLE_iSBN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_iSBN.EditValue = "-- Selezionare ISBN -- "
        Me.SLE_iSBN.Location = New System.Drawing.Point(4, 87)
        Me.SLE_iSBN.Name = "SLE_iSBN"
        Me.SLE_iSBN.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_iSBN.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions1.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_iSBN.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.SLE_iSBN.Properties.NullText = "-- Selezionare ISBN -- "
        Me.SLE_iSBN.Properties.NullValuePrompt = "-- Selezionare ISBN -- "
        Me.SLE_iSBN.Properties.PopupFormMinSize = New System.Drawing.Size(950, 450)
        Me.SLE_iSBN.Properties.PopupView = Me.gw_isbn
        Me.SLE_iSBN.Properties.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.UseEditorWidth
        Me.SLE_iSBN.Size = New System.Drawing.Size(238, 24)
        Me.SLE_iSBN.TabIndex = 276
        '
        'gw_isbn
        '
        Me.gw_isbn.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gw_isbn.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gw_isbn.Name = "gw_isbn"
        Me.gw_isbn.OptionsBehavior.Editable = False
        Me.gw_isbn.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gw_isbn.OptionsView.ShowGroupPanel = False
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
        EditorButtonImageOptions2.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_SubAgente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.SLE_SubAgente.Properties.NullText = "-- Selezionare Agente -- "
        Me.SLE_SubAgente.Properties.NullValuePrompt = "-- Selezionare Agente -- "
        Me.SLE_SubAgente.Properties.PopupView = Me.GridView2
        Me.SLE_SubAgente.Size = New System.Drawing.Size(236, 24)
        Me.SLE_SubAgente.TabIndex = 274
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'txtDataProt
        '
        Me.txtDataProt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDataProt.BackColor = System.Drawing.Color.White
        '
        '
        '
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
        Me.txtDataProt.Location = New System.Drawing.Point(81, 139)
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
        '
        '
        '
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
        Me.txtDenominazioneScuola.Location = New System.Drawing.Point(108, 58)
        Me.txtDenominazioneScuola.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDenominazioneScuola.MaxLength = 10
        Me.txtDenominazioneScuola.Name = "txtDenominazioneScuola"
        Me.txtDenominazioneScuola.Size = New System.Drawing.Size(134, 26)
        Me.txtDenominazioneScuola.TabIndex = 208
        Me.txtDenominazioneScuola.WatermarkColor = System.Drawing.Color.Gray
        Me.txtDenominazioneScuola.WatermarkText = "-- SELEZIONARE SCUOLA ---"
        '
        'txtCodScuola
        '
        Me.txtCodScuola.BackColor = System.Drawing.Color.White
        '
        '
        '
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
        Me.txtCodScuola.Location = New System.Drawing.Point(4, 57)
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
        Me.LabelX7.Size = New System.Drawing.Size(239, 23)
        Me.LabelX7.TabIndex = 179
        Me.LabelX7.Text = "Altri Filtri :"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Panel_eSCUSIONI
        '
        Me.Panel_eSCUSIONI.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_eSCUSIONI.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Panel_eSCUSIONI.Controls.Add(Me.Panel2)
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
        Me.Panel_eSCUSIONI.Size = New System.Drawing.Size(311, 166)
        Me.Panel_eSCUSIONI.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_eSCUSIONI.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_eSCUSIONI.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_eSCUSIONI.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_eSCUSIONI.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.Panel_eSCUSIONI.Style.GradientAngle = 90
        Me.Panel_eSCUSIONI.TabIndex = 256
        Me.Panel_eSCUSIONI.TabStop = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Ck_PA_Digitali)
        Me.Panel2.Controls.Add(Me.Ck_Includi_Solo_Tutti_Digitali)
        Me.Panel2.Controls.Add(Me.Ck_Escludi_Tutti_Digitali)
        Me.Panel2.Location = New System.Drawing.Point(5, 144)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(300, 24)
        Me.Panel2.TabIndex = 193
        '
        'Ck_PA_Digitali
        '
        Me.Ck_PA_Digitali.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_PA_Digitali.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_PA_Digitali.Location = New System.Drawing.Point(0, 0)
        Me.Ck_PA_Digitali.Name = "Ck_PA_Digitali"
        Me.Ck_PA_Digitali.Size = New System.Drawing.Size(114, 21)
        Me.Ck_PA_Digitali.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Ck_PA_Digitali.TabIndex = 182
        Me.Ck_PA_Digitali.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.Ck_PA_Digitali.Text = "DIGITALI"
        Me.Ck_PA_Digitali.TextColor = System.Drawing.Color.Red
        '
        'Ck_Includi_Solo_Tutti_Digitali
        '
        Me.Ck_Includi_Solo_Tutti_Digitali.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Includi_Solo_Tutti_Digitali.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_Includi_Solo_Tutti_Digitali.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Includi_Solo_Tutti_Digitali.Location = New System.Drawing.Point(218, 0)
        Me.Ck_Includi_Solo_Tutti_Digitali.Name = "Ck_Includi_Solo_Tutti_Digitali"
        Me.Ck_Includi_Solo_Tutti_Digitali.Size = New System.Drawing.Size(83, 23)
        Me.Ck_Includi_Solo_Tutti_Digitali.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Ck_Includi_Solo_Tutti_Digitali.TabIndex = 187
        Me.Ck_Includi_Solo_Tutti_Digitali.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.Ck_Includi_Solo_Tutti_Digitali.Text = "Solo Digit."
        Me.Ck_Includi_Solo_Tutti_Digitali.TextColor = System.Drawing.Color.Red
        Me.Ck_Includi_Solo_Tutti_Digitali.Visible = False
        '
        'Ck_Escludi_Tutti_Digitali
        '
        Me.Ck_Escludi_Tutti_Digitali.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Escludi_Tutti_Digitali.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_Escludi_Tutti_Digitali.Checked = True
        Me.Ck_Escludi_Tutti_Digitali.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Escludi_Tutti_Digitali.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Escludi_Tutti_Digitali.CheckValue = "Y"
        Me.Ck_Escludi_Tutti_Digitali.Location = New System.Drawing.Point(119, 0)
        Me.Ck_Escludi_Tutti_Digitali.Name = "Ck_Escludi_Tutti_Digitali"
        Me.Ck_Escludi_Tutti_Digitali.Size = New System.Drawing.Size(93, 23)
        Me.Ck_Escludi_Tutti_Digitali.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Ck_Escludi_Tutti_Digitali.TabIndex = 188
        Me.Ck_Escludi_Tutti_Digitali.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.Ck_Escludi_Tutti_Digitali.Text = "Escludi Tutti"
        Me.Ck_Escludi_Tutti_Digitali.TextColor = System.Drawing.Color.Green
        Me.Ck_Escludi_Tutti_Digitali.Visible = False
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
        Me.ck_PA_Consigliati.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ck_PA_Consigliati.TabIndex = 182
        Me.ck_PA_Consigliati.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.ck_PA_Consigliati.Text = "CONSIGLIATE"
        Me.ck_PA_Consigliati.TextColor = System.Drawing.Color.Red
        '
        'Ck_Includi_Solo_Tutti_Consigliati
        '
        Me.Ck_Includi_Solo_Tutti_Consigliati.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Includi_Solo_Tutti_Consigliati.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_Includi_Solo_Tutti_Consigliati.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Includi_Solo_Tutti_Consigliati.Location = New System.Drawing.Point(218, 0)
        Me.Ck_Includi_Solo_Tutti_Consigliati.Name = "Ck_Includi_Solo_Tutti_Consigliati"
        Me.Ck_Includi_Solo_Tutti_Consigliati.Size = New System.Drawing.Size(83, 23)
        Me.Ck_Includi_Solo_Tutti_Consigliati.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Ck_Includi_Solo_Tutti_Consigliati.TabIndex = 187
        Me.Ck_Includi_Solo_Tutti_Consigliati.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.Ck_Includi_Solo_Tutti_Consigliati.Text = "Solo Cons."
        Me.Ck_Includi_Solo_Tutti_Consigliati.TextColor = System.Drawing.Color.Red
        Me.Ck_Includi_Solo_Tutti_Consigliati.Visible = False
        '
        'Ck_Escludi_Tutti_Consigliati
        '
        Me.Ck_Escludi_Tutti_Consigliati.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Escludi_Tutti_Consigliati.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_Escludi_Tutti_Consigliati.Checked = True
        Me.Ck_Escludi_Tutti_Consigliati.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Escludi_Tutti_Consigliati.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Escludi_Tutti_Consigliati.CheckValue = "Y"
        Me.Ck_Escludi_Tutti_Consigliati.Location = New System.Drawing.Point(119, 0)
        Me.Ck_Escludi_Tutti_Consigliati.Name = "Ck_Escludi_Tutti_Consigliati"
        Me.Ck_Escludi_Tutti_Consigliati.Size = New System.Drawing.Size(93, 23)
        Me.Ck_Escludi_Tutti_Consigliati.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.ck_PA_Paritarie.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.ck_PA_Paritarie.TabIndex = 180
        Me.ck_PA_Paritarie.Tag = "SUBGRUPPO_TUTTI"
        Me.ck_PA_Paritarie.Text = "PARITARIE"
        Me.ck_PA_Paritarie.TextColor = System.Drawing.Color.Red
        '
        'Ck_Escludi_Tutti_Paritarie
        '
        Me.Ck_Escludi_Tutti_Paritarie.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Escludi_Tutti_Paritarie.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_Escludi_Tutti_Paritarie.Checked = True
        Me.Ck_Escludi_Tutti_Paritarie.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Escludi_Tutti_Paritarie.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Escludi_Tutti_Paritarie.CheckValue = "Y"
        Me.Ck_Escludi_Tutti_Paritarie.Location = New System.Drawing.Point(120, 0)
        Me.Ck_Escludi_Tutti_Paritarie.Name = "Ck_Escludi_Tutti_Paritarie"
        Me.Ck_Escludi_Tutti_Paritarie.Size = New System.Drawing.Size(93, 23)
        Me.Ck_Escludi_Tutti_Paritarie.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.Ck_Escludi_Tutti_Paritarie.TabIndex = 190
        Me.Ck_Escludi_Tutti_Paritarie.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.Ck_Escludi_Tutti_Paritarie.Text = "Escludi Tutte"
        Me.Ck_Escludi_Tutti_Paritarie.TextColor = System.Drawing.Color.Green
        Me.Ck_Escludi_Tutti_Paritarie.Visible = False
        '
        'Ck_Includi_Solo_Tutti_Paritarie
        '
        Me.Ck_Includi_Solo_Tutti_Paritarie.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Includi_Solo_Tutti_Paritarie.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.Ck_Includi_Solo_Tutti_Paritarie.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Includi_Solo_Tutti_Paritarie.Location = New System.Drawing.Point(219, 0)
        Me.Ck_Includi_Solo_Tutti_Paritarie.Name = "Ck_Includi_Solo_Tutti_Paritarie"
        Me.Ck_Includi_Solo_Tutti_Paritarie.Size = New System.Drawing.Size(83, 23)
        Me.Ck_Includi_Solo_Tutti_Paritarie.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.ck_PA_Motorie.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.ck_PA_Religione.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.ck_PA_Narrative.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.ck_PA_Dizionari.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.Panel_TipoAdozione.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.Panel_TipoAdozione.Size = New System.Drawing.Size(208, 166)
        Me.Panel_TipoAdozione.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TipoAdozione.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TipoAdozione.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TipoAdozione.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_TipoAdozione.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.Panel_TipoAdozione.Style.GradientAngle = 90
        Me.Panel_TipoAdozione.TabIndex = 255
        Me.Panel_TipoAdozione.TabStop = True
        '
        'CK_TA_INIZIOCICLO_SOLO_NAD
        '
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Location = New System.Drawing.Point(127, 100)
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Name = "CK_TA_INIZIOCICLO_SOLO_NAD"
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Size = New System.Drawing.Size(81, 23)
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.TabIndex = 188
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Text = "Solo N.Ad"
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = System.Drawing.Color.Red
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False
        '
        'CK_TA_NUOVAADOZIONE
        '
        Me.CK_TA_NUOVAADOZIONE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_NUOVAADOZIONE.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.CK_TA_NUOVAADOZIONE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_NUOVAADOZIONE.Location = New System.Drawing.Point(3, 135)
        Me.CK_TA_NUOVAADOZIONE.Name = "CK_TA_NUOVAADOZIONE"
        Me.CK_TA_NUOVAADOZIONE.Size = New System.Drawing.Size(154, 23)
        Me.CK_TA_NUOVAADOZIONE.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.CK_TA_NUOVAADOZIONE.TabIndex = 184
        Me.CK_TA_NUOVAADOZIONE.Tag = "SUBGRUPPO_NUOVA_ADOZIONE"
        Me.CK_TA_NUOVAADOZIONE.Text = "NUOVA ADOZIONE"
        Me.CK_TA_NUOVAADOZIONE.TextColor = System.Drawing.Color.Red
        '
        'CK_TA_NONINPOSSESSO
        '
        Me.CK_TA_NONINPOSSESSO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_NONINPOSSESSO.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.CK_TA_NONINPOSSESSO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_NONINPOSSESSO.Location = New System.Drawing.Point(4, 65)
        Me.CK_TA_NONINPOSSESSO.Name = "CK_TA_NONINPOSSESSO"
        Me.CK_TA_NONINPOSSESSO.Size = New System.Drawing.Size(154, 23)
        Me.CK_TA_NONINPOSSESSO.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.CK_TA_NONINPOSSESSO.TabIndex = 182
        Me.CK_TA_NONINPOSSESSO.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.CK_TA_NONINPOSSESSO.Text = "NON IN POSSESSO"
        Me.CK_TA_NONINPOSSESSO.TextColor = System.Drawing.Color.Red
        '
        'CK_TA_INIZIOCICLO
        '
        Me.CK_TA_INIZIOCICLO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_INIZIOCICLO.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.CK_TA_INIZIOCICLO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_INIZIOCICLO.Location = New System.Drawing.Point(3, 100)
        Me.CK_TA_INIZIOCICLO.Name = "CK_TA_INIZIOCICLO"
        Me.CK_TA_INIZIOCICLO.Size = New System.Drawing.Size(119, 23)
        Me.CK_TA_INIZIOCICLO.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.CK_TA_INIZIOCICLO.TabIndex = 181
        Me.CK_TA_INIZIOCICLO.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.CK_TA_INIZIOCICLO.Text = "INIZIO CICLO"
        Me.CK_TA_INIZIOCICLO.TextColor = System.Drawing.Color.Red
        '
        'CK_TA_TUTTI
        '
        Me.CK_TA_TUTTI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_TUTTI.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.CheckBox
        Me.CK_TA_TUTTI.Checked = True
        Me.CK_TA_TUTTI.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_TUTTI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_TA_TUTTI.CheckValue = "Y"
        Me.CK_TA_TUTTI.Location = New System.Drawing.Point(4, 30)
        Me.CK_TA_TUTTI.Name = "CK_TA_TUTTI"
        Me.CK_TA_TUTTI.Size = New System.Drawing.Size(154, 23)
        Me.CK_TA_TUTTI.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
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
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 5
        Me.cmdEsci.Location = New System.Drawing.Point(1177, 122)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(122, 46)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdEsci.TabIndex = 109
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'CmStampElenco
        '
        Me.CmStampElenco.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmStampElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmStampElenco.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmStampElenco.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmStampElenco.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmStampElenco.HoverImage = CType(resources.GetObject("CmStampElenco.HoverImage"), System.Drawing.Image)
        Me.CmStampElenco.Image = CType(resources.GetObject("CmStampElenco.Image"), System.Drawing.Image)
        Me.CmStampElenco.ImageTextSpacing = 10
        Me.CmStampElenco.Location = New System.Drawing.Point(1177, 4)
        Me.CmStampElenco.Name = "CmStampElenco"
        Me.CmStampElenco.Size = New System.Drawing.Size(122, 46)
        Me.CmStampElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.CmStampElenco.TabIndex = 104
        Me.CmStampElenco.TabStop = False
        Me.CmStampElenco.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elenco"
        Me.CmStampElenco.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.CmStampElenco.TextColor = System.Drawing.SystemColors.Highlight
        '
        'cmdEsportaElenco
        '
        Me.cmdEsportaElenco.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsportaElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsportaElenco.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsportaElenco.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsportaElenco.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsportaElenco.HoverImage = CType(resources.GetObject("cmdEsportaElenco.HoverImage"), System.Drawing.Image)
        Me.cmdEsportaElenco.Image = CType(resources.GetObject("cmdEsportaElenco.Image"), System.Drawing.Image)
        Me.cmdEsportaElenco.ImageTextSpacing = 10
        Me.cmdEsportaElenco.Location = New System.Drawing.Point(1177, 62)
        Me.cmdEsportaElenco.Name = "cmdEsportaElenco"
        Me.cmdEsportaElenco.Size = New System.Drawing.Size(122, 46)
        Me.cmdEsportaElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdEsportaElenco.TabIndex = 106
        Me.cmdEsportaElenco.TabStop = False
        Me.cmdEsportaElenco.Text = "Esporta" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elenco"
        Me.cmdEsportaElenco.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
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
        Me.cmd_DeselezionaTutti.Location = New System.Drawing.Point(347, 551)
        Me.cmd_DeselezionaTutti.Name = "cmd_DeselezionaTutti"
        Me.cmd_DeselezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.cmd_DeselezionaTutti.Size = New System.Drawing.Size(170, 28)
        Me.cmd_DeselezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.SuperTooltip1.SetSuperTooltip(Me.cmd_DeselezionaTutti, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER DESELEZIONARE TUTTI GLI EDITORI ABILITATI", "", Nothing, CType(resources.GetObject("cmd_DeselezionaTutti.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Gray))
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
        Me.cmd_SelezionaTutti.Location = New System.Drawing.Point(145, 551)
        Me.cmd_SelezionaTutti.Name = "cmd_SelezionaTutti"
        Me.cmd_SelezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.cmd_SelezionaTutti.Size = New System.Drawing.Size(158, 28)
        Me.cmd_SelezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.SuperTooltip1.SetSuperTooltip(Me.cmd_SelezionaTutti, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER SELEZIONARE TUTTI GLI EDITORI ABILITATI", "", Nothing, CType(resources.GetObject("cmd_SelezionaTutti.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Office2003))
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
        Me.Cmd_InvertiSelezione.Location = New System.Drawing.Point(145, 522)
        Me.Cmd_InvertiSelezione.Name = "Cmd_InvertiSelezione"
        Me.Cmd_InvertiSelezione.Size = New System.Drawing.Size(373, 28)
        Me.Cmd_InvertiSelezione.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.SuperTooltip1.SetSuperTooltip(Me.Cmd_InvertiSelezione, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER MODIFICARE LA SELEZIONE DEGLI EDITORI ", "", Nothing, CType(resources.GetObject("Cmd_InvertiSelezione.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.Cmd_InvertiSelezione.TabIndex = 255
        Me.Cmd_InvertiSelezione.TabStop = False
        Me.Cmd_InvertiSelezione.Text = "Inverti Selezione"
        Me.Cmd_InvertiSelezione.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.Cmd_InvertiSelezione.TextColor = System.Drawing.SystemColors.Highlight
        '
        'dgvEditori
        '
        Me.dgvEditori.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvEditori.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.dgvEditori.BackColorEvenRows = System.Drawing.Color.White
        Me.dgvEditori.BackColorOddRows = System.Drawing.Color.White
        Me.dgvEditori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.dgvEditori.BorderColor = System.Drawing.Color.Green
        Me.dgvEditori.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched
        GridColPattern1.AllowMoving = False
        GridColPattern1.CellStyle = Me.igC_Checked
        GridColPattern1.ColHdrStyle = Me.dgvEditoriCol0ColHdrStyle
        GridColPattern1.Key = "SEL"
        GridColPattern1.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern1.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern1.Text = "SEL"
        GridColPattern1.Width = 52
        GridColPattern2.AllowMoving = False
        GridColPattern2.CellStyle = Me.IgridCellDEscrizione
        GridColPattern2.ColHdrStyle = Me.dgvEditoriCol6ColHdrStyle
        GridColPattern2.Key = "Sigla"
        GridColPattern2.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern2.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern2.Text = "Edit."
        GridColPattern2.Visible = False
        GridColPattern2.Width = 81
        GridColPattern3.AllowMoving = False
        GridColPattern3.CellStyle = Me.IgridCellDEscrizione
        GridColPattern3.ColHdrStyle = Me.dgvEditoriCol1ColHdrStyle
        GridColPattern3.Key = "Editore"
        GridColPattern3.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern3.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern3.Text = "Editore"
        GridColPattern3.Width = 108
        GridColPattern4.AllowMoving = False
        GridColPattern4.CellStyle = Me.dgvEditoriCol2CellStyle
        GridColPattern4.ColHdrStyle = Me.dgvEditoriCol2ColHdrStyle
        GridColPattern4.Key = "Coded"
        GridColPattern4.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern4.Text = "Coded"
        GridColPattern4.Visible = False
        GridColPattern5.AllowMoving = False
        GridColPattern5.CellStyle = Me.dgvEditoriCol3CellStyle
        GridColPattern5.ColHdrStyle = Me.dgvEditoriCol3ColHdrStyle
        GridColPattern5.Key = "CodRaggruppato"
        GridColPattern5.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern5.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern5.Text = "CodRaggruppato"
        GridColPattern5.Visible = False
        GridColPattern6.AllowMoving = False
        GridColPattern6.CellStyle = Me.dgvEditoriCol4CellStyle
        GridColPattern6.ColHdrStyle = Me.dgvEditoriCol4ColHdrStyle
        GridColPattern6.Key = "ISGRUPPO"
        GridColPattern6.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern6.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern6.Text = "ISGRUPPO"
        GridColPattern6.Visible = False
        GridColPattern7.AllowMoving = False
        GridColPattern7.CellStyle = Me.dgvEditoriCol5CellStyle
        GridColPattern7.ColHdrStyle = Me.dgvEditoriCol5ColHdrStyle
        GridColPattern7.Key = "gruppo"
        GridColPattern7.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern7.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern7.Text = "gruppo"
        GridColPattern7.Visible = False
        GridColPattern8.AllowMoving = False
        GridColPattern8.CellStyle = Me.igC_Checked
        GridColPattern8.ColHdrStyle = Me.dgvEditoriCol7ColHdrStyle
        GridColPattern8.Key = "EE"
        GridColPattern8.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern8.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern8.Text = "Elem."
        GridColPattern9.AllowMoving = False
        GridColPattern9.CellStyle = Me.igC_Checked
        GridColPattern9.ColHdrStyle = Me.dgvEditoriCol8ColHdrStyle
        GridColPattern9.Key = "MM"
        GridColPattern9.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern9.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern9.Text = "Medie"
        GridColPattern10.AllowMoving = False
        GridColPattern10.CellStyle = Me.igC_Checked
        GridColPattern10.ColHdrStyle = Me.dgvEditoriCol9ColHdrStyle
        GridColPattern10.Key = "SS"
        GridColPattern10.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern10.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern10.Text = "Super."
        GridColPattern11.AllowMoving = False
        GridColPattern11.CellStyle = Me.dgvEditoriCol10CellStyle
        GridColPattern11.ColHdrStyle = Me.dgvEditoriCol10ColHdrStyle
        GridColPattern11.Key = "ID"
        GridColPattern11.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        GridColPattern11.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        GridColPattern11.Text = "ID"
        GridColPattern11.Visible = False
        Me.dgvEditori.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {GridColPattern1, GridColPattern2, GridColPattern3, GridColPattern4, GridColPattern5, GridColPattern6, GridColPattern7, GridColPattern8, GridColPattern9, GridColPattern10, GridColPattern11})
        Me.dgvEditori.ContextMenuStrip = Me.CMenuGriglia
        Me.dgvEditori.DefaultAutoGroupRow.Expanded = False
        Me.dgvEditori.DefaultAutoGroupRow.Height = 21
        Me.dgvEditori.DefaultCol.AllowMoving = False
        Me.dgvEditori.DefaultCol.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        Me.dgvEditori.DefaultRow.Height = 21
        Me.dgvEditori.DefaultRow.NormalCellHeight = 21
        Me.dgvEditori.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEditori.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.dgvEditori.Header.Height = 24
        Me.dgvEditori.LayoutObject.Flags = CType((((EvteRio.Windows.iGridLib.iGLayoutFlags.SortArrows Or EvteRio.Windows.iGridLib.iGLayoutFlags.SortNumber) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.AutoWidthColsNoCalc) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.DrawFilloutRows), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.dgvEditori.Location = New System.Drawing.Point(145, 69)
        Me.dgvEditori.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEditori.Name = "dgvEditori"
        Me.dgvEditori.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.dgvEditori.RowHeader.Width = 30
        Me.dgvEditori.RowMode = True
        Me.dgvEditori.RowModeHasCurCell = True
        Me.dgvEditori.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.HideUnfocused
        Me.dgvEditori.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.dgvEditori.ScrollGroupRows = True
        Me.dgvEditori.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvEditori.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiRange
        Me.dgvEditori.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvEditori.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.SingleClickEdit = True
        Me.dgvEditori.Size = New System.Drawing.Size(375, 447)
        Me.dgvEditori.StaySorted = True
        Me.dgvEditori.TabIndex = 247
        Me.dgvEditori.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvEditori.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvEditori.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.dgvEditori.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.FirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.LastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.dgvEditori.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Auto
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
        Me.LabelX2.Location = New System.Drawing.Point(7, 4)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(131, 23)
        Me.LabelX2.TabIndex = 249
        Me.LabelX2.Text = "Prov. Abilitate"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'IGridProvince
        '
        Me.IGridProvince.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.IGridProvince.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.IGridProvince.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridProvince.BackColorOddRows = System.Drawing.Color.White
        Me.IGridProvince.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IGridProvince.BorderColor = System.Drawing.Color.Green
        Me.IGridProvince.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched
        GridColPattern12.CellStyle = Me.igC_Checked
        GridColPattern12.ColHdrStyle = Me.IGridProvinceCol0ColHdrStyle
        GridColPattern12.Key = "SEL"
        GridColPattern12.Text = "SEL"
        GridColPattern12.Width = 55
        GridColPattern13.CellStyle = Me.IGC_Prov
        GridColPattern13.ColHdrStyle = Me.IGridProvinceCol1ColHdrStyle
        GridColPattern13.Key = "Provincia"
        GridColPattern13.Text = "Prov."
        GridColPattern13.Width = 50
        GridColPattern14.CellStyle = Me.IGridProvinceCol2CellStyle
        GridColPattern14.ColHdrStyle = Me.IGridProvinceCol2ColHdrStyle
        GridColPattern14.Key = "Idprovincia"
        GridColPattern14.Visible = False
        GridColPattern15.CellStyle = Me.IGridProvinceCol3CellStyle
        GridColPattern15.ColHdrStyle = Me.IGridProvinceCol3ColHdrStyle
        GridColPattern15.Key = "nomeprovincia"
        GridColPattern15.Visible = False
        GridColPattern16.CellStyle = Me.IGridProvinceCol4CellStyle
        GridColPattern16.ColHdrStyle = Me.IGridProvinceCol4ColHdrStyle
        GridColPattern16.Key = "scuoleEE"
        GridColPattern16.Visible = False
        GridColPattern17.CellStyle = Me.IGridProvinceCol5CellStyle
        GridColPattern17.ColHdrStyle = Me.IGridProvinceCol5ColHdrStyle
        GridColPattern17.Key = "scuoleMM"
        GridColPattern17.Visible = False
        GridColPattern18.CellStyle = Me.IGridProvinceCol6CellStyle
        GridColPattern18.ColHdrStyle = Me.IGridProvinceCol6ColHdrStyle
        GridColPattern18.Key = "scuoleSU"
        GridColPattern18.Visible = False
        Me.IGridProvince.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {GridColPattern12, GridColPattern13, GridColPattern14, GridColPattern15, GridColPattern16, GridColPattern17, GridColPattern18})
        Me.IGridProvince.DefaultAutoGroupRow.Expanded = False
        Me.IGridProvince.DefaultAutoGroupRow.Height = 24
        Me.IGridProvince.DefaultRow.Height = 24
        Me.IGridProvince.DefaultRow.NormalCellHeight = 24
        Me.IGridProvince.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridProvince.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.IGridProvince.Header.Height = 27
        Me.IGridProvince.LayoutObject.Flags = CType((((EvteRio.Windows.iGridLib.iGLayoutFlags.SortArrows Or EvteRio.Windows.iGridLib.iGLayoutFlags.SortNumber) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.AutoWidthColsNoCalc) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.DrawFilloutRows), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridProvince.Location = New System.Drawing.Point(7, 69)
        Me.IGridProvince.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridProvince.Name = "IGridProvince"
        Me.IGridProvince.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.IGridProvince.RowHeader.Width = 30
        Me.IGridProvince.RowMode = True
        Me.IGridProvince.RowModeHasCurCell = True
        Me.IGridProvince.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.HideUnfocused
        Me.IGridProvince.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.IGridProvince.ScrollGroupRows = True
        Me.IGridProvince.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridProvince.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridProvince.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiRange
        Me.IGridProvince.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridProvince.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridProvince.Size = New System.Drawing.Size(131, 446)
        Me.IGridProvince.TabIndex = 250
        Me.IGridProvince.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridProvince.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridProvince.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridProvince.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.FirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.LastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridProvince.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Auto
        '
        'TextRicercaProvince
        '
        Me.TextRicercaProvince.BackColor = System.Drawing.Color.White
        '
        '
        '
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
        Me.TextRicercaProvince.Location = New System.Drawing.Point(7, 35)
        Me.TextRicercaProvince.Margin = New System.Windows.Forms.Padding(4)
        Me.TextRicercaProvince.MaxLength = 50
        Me.TextRicercaProvince.Name = "TextRicercaProvince"
        Me.TextRicercaProvince.Size = New System.Drawing.Size(131, 26)
        Me.TextRicercaProvince.TabIndex = 0
        Me.TextRicercaProvince.WatermarkColor = System.Drawing.Color.Gray
        Me.TextRicercaProvince.WatermarkText = "Ricerca per Provincia"
        '
        'TxtRicercaPerEditore
        '
        Me.TxtRicercaPerEditore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRicercaPerEditore.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtRicercaPerEditore.Border.Class = "TextBoxBorder"
        Me.TxtRicercaPerEditore.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtRicercaPerEditore.ButtonCustom.Image = CType(resources.GetObject("TxtRicercaPerEditore.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtRicercaPerEditore.ButtonCustom.Tooltip = ""
        Me.TxtRicercaPerEditore.ButtonCustom.Visible = True
        Me.TxtRicercaPerEditore.ButtonCustom2.Tooltip = ""
        Me.TxtRicercaPerEditore.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtRicercaPerEditore.DisabledBackColor = System.Drawing.Color.White
        Me.TxtRicercaPerEditore.FocusHighlightEnabled = True
        Me.TxtRicercaPerEditore.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRicercaPerEditore.ForeColor = System.Drawing.Color.Black
        Me.TxtRicercaPerEditore.HideSelection = False
        Me.TxtRicercaPerEditore.Location = New System.Drawing.Point(146, 35)
        Me.TxtRicercaPerEditore.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtRicercaPerEditore.MaxLength = 55
        Me.TxtRicercaPerEditore.Name = "TxtRicercaPerEditore"
        Me.TxtRicercaPerEditore.Size = New System.Drawing.Size(374, 26)
        Me.TxtRicercaPerEditore.TabIndex = 1
        Me.TxtRicercaPerEditore.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtRicercaPerEditore.WatermarkText = "Ricerca per Editore"
        '
        'IGridTotali
        '
        Me.IGridTotali.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGridTotali.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.IGridTotali.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridTotali.BackColorOddRows = System.Drawing.Color.White
        Me.IGridTotali.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.IGridTotali.BorderColor = System.Drawing.Color.Green
        Me.IGridTotali.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched
        GridColPattern19.CellStyle = Me.IgridCellDEscrizione
        GridColPattern19.ColHdrStyle = Me.IGColHdrStyle
        GridColPattern19.Text = "Tot. Mandati"
        GridColPattern19.Width = 110
        GridColPattern20.CellStyle = Me.IGridTotaliCol1CellStyle
        GridColPattern20.ColHdrStyle = Me.IGColHdrStyle
        GridColPattern20.Key = "TotGenerali"
        GridColPattern20.Text = "Tot. Generali "
        GridColPattern20.Width = 110
        GridColPattern21.CellStyle = Me.IGridTotaliCol2CellStyle
        GridColPattern21.ColHdrStyle = Me.IGColHdrStyle
        GridColPattern21.Text = "(€) Val. Mandati "
        GridColPattern21.Width = 135
        GridColPattern22.CellStyle = Me.IGridTotaliCol3CellStyle
        GridColPattern22.ColHdrStyle = Me.IGColHdrStyle
        GridColPattern22.Key = "ValGenerali"
        GridColPattern22.Text = "(€) Val. Generali"
        GridColPattern22.Width = 135
        Me.IGridTotali.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {GridColPattern19, GridColPattern20, GridColPattern21, GridColPattern22})
        Me.IGridTotali.DefaultAutoGroupRow.Expanded = False
        Me.IGridTotali.DefaultAutoGroupRow.Height = 21
        Me.IGridTotali.DefaultRow.Height = 21
        Me.IGridTotali.DefaultRow.NormalCellHeight = 21
        Me.IGridTotali.DefaultRow.Sortable = False
        Me.IGridTotali.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridTotali.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.IGridTotali.Header.Height = 24
        Me.IGridTotali.LayoutObject.Flags = CType(((EvteRio.Windows.iGridLib.iGLayoutFlags.SortNumber Or EvteRio.Windows.iGridLib.iGLayoutFlags.AutoWidthColsNoCalc) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.DrawFilloutRows), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridTotali.Location = New System.Drawing.Point(254, 0)
        Me.IGridTotali.Margin = New System.Windows.Forms.Padding(0)
        Me.IGridTotali.Name = "IGridTotali"
        Me.IGridTotali.ReadOnly = True
        Me.IGridTotali.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.IGridTotali.RowHeader.Width = 30
        Me.IGridTotali.RowMode = True
        Me.IGridTotali.RowModeHasCurCell = True
        Me.IGridTotali.SearchAsType.DisplayKeyboardHint = False
        Me.IGridTotali.SearchAsType.DisplaySearchText = False
        Me.IGridTotali.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridTotali.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridTotali.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiRange
        Me.IGridTotali.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridTotali.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridTotali.Size = New System.Drawing.Size(492, 126)
        Me.IGridTotali.TabIndex = 248
        Me.IGridTotali.TabStop = False
        Me.IGridTotali.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridTotali.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridTotali.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridTotali.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.FirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.LastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridTotali.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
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
        Me.Label_ElencoEditori.Location = New System.Drawing.Point(146, 4)
        Me.Label_ElencoEditori.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_ElencoEditori.Name = "Label_ElencoEditori"
        Me.Label_ElencoEditori.PaddingRight = 2
        Me.Label_ElencoEditori.Size = New System.Drawing.Size(373, 23)
        Me.Label_ElencoEditori.TabIndex = 254
        Me.Label_ElencoEditori.Text = "Elenco Editori Abilitati"
        Me.Label_ElencoEditori.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Lemon)
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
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
        Me.cmd_SelezionaTutti_PROV.Location = New System.Drawing.Point(7, 522)
        Me.cmd_SelezionaTutti_PROV.Name = "cmd_SelezionaTutti_PROV"
        Me.cmd_SelezionaTutti_PROV.Size = New System.Drawing.Size(130, 28)
        Me.cmd_SelezionaTutti_PROV.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.SuperTooltip1.SetSuperTooltip(Me.cmd_SelezionaTutti_PROV, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER SELEZIONARE TUTTE LE PROVINCE", "", Nothing, CType(resources.GetObject("cmd_SelezionaTutti_PROV.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Office2003))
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
        Me.cmd_DeselezionaTuttiPROV.Location = New System.Drawing.Point(7, 551)
        Me.cmd_DeselezionaTuttiPROV.Name = "cmd_DeselezionaTuttiPROV"
        Me.cmd_DeselezionaTuttiPROV.Size = New System.Drawing.Size(130, 28)
        Me.cmd_DeselezionaTuttiPROV.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.SuperTooltip1.SetSuperTooltip(Me.cmd_DeselezionaTuttiPROV, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER DESELEZIONARE TUTTE LE PROVINCE", "", Nothing, CType(resources.GetObject("cmd_DeselezionaTuttiPROV.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.cmd_DeselezionaTuttiPROV.TabIndex = 260
        Me.cmd_DeselezionaTuttiPROV.TabStop = False
        Me.cmd_DeselezionaTuttiPROV.Text = "Des. Tutti"
        Me.cmd_DeselezionaTuttiPROV.TextColor = System.Drawing.Color.Red
        '
        'FlowPanel_Province
        '
        Me.FlowPanel_Province.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowPanel_Province.AutoScroll = True
        Me.FlowPanel_Province.BackColor = System.Drawing.Color.White
        Me.FlowPanel_Province.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowPanel_Province.Location = New System.Drawing.Point(4, 97)
        Me.FlowPanel_Province.Name = "FlowPanel_Province"
        Me.FlowPanel_Province.Size = New System.Drawing.Size(129, 27)
        Me.SuperTooltip1.SetSuperTooltip(Me.FlowPanel_Province, New DevComponents.DotNetBar.SuperTooltipInfo("Filtri Province Applicate", "", "", CType(resources.GetObject("FlowPanel_Province.SuperTooltip"), System.Drawing.Image), Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.FlowPanel_Province.TabIndex = 1
        '
        'FlowPanel_EDitori
        '
        Me.FlowPanel_EDitori.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowPanel_EDitori.AutoScroll = True
        Me.FlowPanel_EDitori.BackColor = System.Drawing.Color.White
        Me.FlowPanel_EDitori.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowPanel_EDitori.Controls.Add(Me.LabelControl1)
        Me.FlowPanel_EDitori.Cursor = System.Windows.Forms.Cursors.Help
        Me.FlowPanel_EDitori.Location = New System.Drawing.Point(3, 3)
        Me.FlowPanel_EDitori.Name = "FlowPanel_EDitori"
        Me.FlowPanel_EDitori.Padding = New System.Windows.Forms.Padding(3)
        Me.FlowPanel_EDitori.Size = New System.Drawing.Size(130, 88)
        Me.SuperTooltip1.SetSuperTooltip(Me.FlowPanel_EDitori, New DevComponents.DotNetBar.SuperTooltipInfo("filitri Editori Applicati", "", "", CType(resources.GetObject("FlowPanel_EDitori.SuperTooltip"), System.Drawing.Image), Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003))
        Me.FlowPanel_EDitori.TabIndex = 149
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(3, 4)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(0, 1, 4, 1)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "LabelControl1"
        '
        'Pannello_FILTER
        '
        Me.Pannello_FILTER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pannello_FILTER.CanvasColor = System.Drawing.SystemColors.Control
        Me.Pannello_FILTER.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Pannello_FILTER.Controls.Add(Me.CMB_VIEW_X_GRUPPO)
        Me.Pannello_FILTER.Controls.Add(Me.CMB_VIEW_X_EDITORE)
        Me.Pannello_FILTER.Controls.Add(Me.IGridTotali)
        Me.Pannello_FILTER.Controls.Add(Me.FlowPanel_Province)
        Me.Pannello_FILTER.Controls.Add(Me.CMB_VIEW_X_AGENZIA)
        Me.Pannello_FILTER.Controls.Add(Me.FlowPanel_EDitori)
        Me.Pannello_FILTER.DisabledBackColor = System.Drawing.Color.Empty
        Me.Pannello_FILTER.Location = New System.Drawing.Point(0, 1)
        Me.Pannello_FILTER.Name = "Pannello_FILTER"
        Me.Pannello_FILTER.Size = New System.Drawing.Size(745, 127)
        Me.Pannello_FILTER.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Pannello_FILTER.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Pannello_FILTER.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Pannello_FILTER.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Pannello_FILTER.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.Pannello_FILTER.Style.GradientAngle = 90
        Me.Pannello_FILTER.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Pannello_FILTER.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Pannello_FILTER.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Pannello_FILTER.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Pannello_FILTER.TabIndex = 258
        '
        'CMB_VIEW_X_GRUPPO
        '
        Me.CMB_VIEW_X_GRUPPO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMB_VIEW_X_GRUPPO.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        Me.CMB_VIEW_X_GRUPPO.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMB_VIEW_X_GRUPPO.Appearance.Options.UseBackColor = True
        Me.CMB_VIEW_X_GRUPPO.Appearance.Options.UseFont = True
        Me.CMB_VIEW_X_GRUPPO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CMB_VIEW_X_GRUPPO.Location = New System.Drawing.Point(138, 49)
        Me.CMB_VIEW_X_GRUPPO.Name = "CMB_VIEW_X_GRUPPO"
        Me.CMB_VIEW_X_GRUPPO.Size = New System.Drawing.Size(113, 43)
        Me.CMB_VIEW_X_GRUPPO.TabIndex = 262
        Me.CMB_VIEW_X_GRUPPO.Tag = "MOD_MANDATI"
        Me.CMB_VIEW_X_GRUPPO.Text = "VISUALIZZA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "X GRUPPO"
        '
        'CMB_VIEW_X_EDITORE
        '
        Me.CMB_VIEW_X_EDITORE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMB_VIEW_X_EDITORE.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
        Me.CMB_VIEW_X_EDITORE.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMB_VIEW_X_EDITORE.Appearance.Options.UseBackColor = True
        Me.CMB_VIEW_X_EDITORE.Appearance.Options.UseFont = True
        Me.CMB_VIEW_X_EDITORE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CMB_VIEW_X_EDITORE.Location = New System.Drawing.Point(138, 3)
        Me.CMB_VIEW_X_EDITORE.Name = "CMB_VIEW_X_EDITORE"
        Me.CMB_VIEW_X_EDITORE.Size = New System.Drawing.Size(113, 43)
        Me.CMB_VIEW_X_EDITORE.TabIndex = 261
        Me.CMB_VIEW_X_EDITORE.Tag = "MOD_MANDATI"
        Me.CMB_VIEW_X_EDITORE.Text = "VISUALIZZA " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "X EDITORE"
        '
        'CMB_VIEW_X_AGENZIA
        '
        Me.CMB_VIEW_X_AGENZIA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMB_VIEW_X_AGENZIA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        Me.CMB_VIEW_X_AGENZIA.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMB_VIEW_X_AGENZIA.Appearance.Options.UseBackColor = True
        Me.CMB_VIEW_X_AGENZIA.Appearance.Options.UseFont = True
        Me.CMB_VIEW_X_AGENZIA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CMB_VIEW_X_AGENZIA.Location = New System.Drawing.Point(149, 95)
        Me.CMB_VIEW_X_AGENZIA.Name = "CMB_VIEW_X_AGENZIA"
        Me.CMB_VIEW_X_AGENZIA.Size = New System.Drawing.Size(102, 29)
        Me.CMB_VIEW_X_AGENZIA.TabIndex = 260
        Me.CMB_VIEW_X_AGENZIA.Tag = "MOD_CONCORRENZA"
        Me.CMB_VIEW_X_AGENZIA.Text = "VISUALIZZA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "X AGENZIA"
        Me.CMB_VIEW_X_AGENZIA.Visible = False
        '
        'Panel_Right
        '
        Me.Panel_Right.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_Right.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel_Right.Controls.Add(Me.Pannello_FILTER)
        Me.Panel_Right.Location = New System.Drawing.Point(552, 2)
        Me.Panel_Right.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_Right.Name = "Panel_Right"
        Me.Panel_Right.Size = New System.Drawing.Size(748, 588)
        Me.Panel_Right.TabIndex = 261
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.[Percent], 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.[Percent], 33.33334!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.[Percent], 33.33334!))
        Me.TableLayoutPanel1.Controls.Add(Me.Chart_Pie_UltimoAnno, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Chart_Pie_Precedente, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Chart_Pie_Attuale, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 130)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(745, 449)
        Me.TableLayoutPanel1.TabIndex = 259
        '
        'Chart_Pie_UltimoAnno
        '
        Me.Chart_Pie_UltimoAnno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Pie_UltimoAnno.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.Chart_Pie_UltimoAnno.Location = New System.Drawing.Point(496, 0)
        Me.Chart_Pie_UltimoAnno.Margin = New System.Windows.Forms.Padding(0)
        Me.Chart_Pie_UltimoAnno.Name = "Chart_Pie_UltimoAnno"
        Me.Chart_Pie_UltimoAnno.RuntimeHitTesting = True
        Me.Chart_Pie_UltimoAnno.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.Chart_Pie_UltimoAnno.Size = New System.Drawing.Size(249, 449)
        Me.Chart_Pie_UltimoAnno.TabIndex = 3
        '
        'Chart_Pie_Precedente
        '
        Me.Chart_Pie_Precedente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Pie_Precedente.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.Chart_Pie_Precedente.Location = New System.Drawing.Point(248, 0)
        Me.Chart_Pie_Precedente.Margin = New System.Windows.Forms.Padding(0)
        Me.Chart_Pie_Precedente.Name = "Chart_Pie_Precedente"
        Me.Chart_Pie_Precedente.RuntimeHitTesting = True
        Me.Chart_Pie_Precedente.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.Chart_Pie_Precedente.Size = New System.Drawing.Size(248, 449)
        Me.Chart_Pie_Precedente.TabIndex = 2
        '
        'Chart_Pie_Attuale
        '
        Me.Chart_Pie_Attuale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Pie_Attuale.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.Chart_Pie_Attuale.Location = New System.Drawing.Point(0, 0)
        Me.Chart_Pie_Attuale.Margin = New System.Windows.Forms.Padding(0)
        Me.Chart_Pie_Attuale.Name = "Chart_Pie_Attuale"
        Me.Chart_Pie_Attuale.RuntimeHitTesting = True
        Me.Chart_Pie_Attuale.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.Chart_Pie_Attuale.Size = New System.Drawing.Size(248, 449)
        Me.Chart_Pie_Attuale.TabIndex = 1
        '
        'dgvMaterie
        '
        Me.dgvMaterie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvMaterie.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.dgvMaterie.BackColorEvenRows = System.Drawing.Color.White
        Me.dgvMaterie.BackColorOddRows = System.Drawing.Color.White
        Me.dgvMaterie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.dgvMaterie.BorderColor = System.Drawing.Color.Blue
        Me.dgvMaterie.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched
        Me.dgvMaterie.DefaultAutoGroupRow.Expanded = False
        Me.dgvMaterie.DefaultAutoGroupRow.Height = 21
        Me.dgvMaterie.DefaultRow.Height = 21
        Me.dgvMaterie.DefaultRow.NormalCellHeight = 21
        Me.dgvMaterie.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvMaterie.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.dgvMaterie.Header.Height = 22
        Me.dgvMaterie.LayoutObject.Flags = CType((((EvteRio.Windows.iGridLib.iGLayoutFlags.SortArrows Or EvteRio.Windows.iGridLib.iGLayoutFlags.SortNumber) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.AutoWidthColsNoCalc) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.DrawFilloutRows), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.dgvMaterie.Location = New System.Drawing.Point(144, 93)
        Me.dgvMaterie.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvMaterie.Name = "dgvMaterie"
        Me.dgvMaterie.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.dgvMaterie.RowHeader.Width = 30
        Me.dgvMaterie.RowMode = True
        Me.dgvMaterie.RowModeHasCurCell = True
        Me.dgvMaterie.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.HideUnfocused
        Me.dgvMaterie.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2003
        Me.dgvMaterie.ScrollGroupRows = True
        Me.dgvMaterie.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvMaterie.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvMaterie.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiRange
        Me.dgvMaterie.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvMaterie.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvMaterie.SingleClickEdit = True
        Me.dgvMaterie.Size = New System.Drawing.Size(375, 289)
        Me.dgvMaterie.TabIndex = 261
        Me.dgvMaterie.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvMaterie.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvMaterie.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.dgvMaterie.Visible = False
        Me.dgvMaterie.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.FirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), EvteRio.Windows.iGridLib.iGActions.LastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.dgvMaterie.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Auto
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
        Me.igC_Checked_enable.TypeFlags = EvteRio.Windows.iGridLib.iGCellTypeFlags.None
        Me.igC_Checked_enable.ValueType = GetType(Boolean)
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.dgvMaterie)
        Me.Panel1.Controls.Add(Me.LabelX2)
        Me.Panel1.Controls.Add(Me.cmd_DeselezionaTuttiPROV)
        Me.Panel1.Controls.Add(Me.TextRicercaProvince)
        Me.Panel1.Controls.Add(Me.cmd_DeselezionaTutti)
        Me.Panel1.Controls.Add(Me.IGridProvince)
        Me.Panel1.Controls.Add(Me.cmd_SelezionaTutti_PROV)
        Me.Panel1.Controls.Add(Me.cmd_SelezionaTutti)
        Me.Panel1.Controls.Add(Me.Label_ElencoEditori)
        Me.Panel1.Controls.Add(Me.Cmd_InvertiSelezione)
        Me.Panel1.Controls.Add(Me.TxtRicercaPerEditore)
        Me.Panel1.Controls.Add(Me.dgvEditori)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(523, 592)
        Me.Panel1.TabIndex = 264
        '
        'LC_torte
        '
        Me.LC_torte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LC_torte.Controls.Add(Me.Panel1)
        Me.LC_torte.Controls.Add(Me.Panel_Right)
        Me.LC_torte.Location = New System.Drawing.Point(0, 172)
        Me.LC_torte.Margin = New System.Windows.Forms.Padding(0)
        Me.LC_torte.Name = "LC_torte"
        Me.LC_torte.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1042, 278, 812, 500))
        Me.LC_torte.Root = Me.Root
        Me.LC_torte.Size = New System.Drawing.Size(1302, 592)
        Me.LC_torte.TabIndex = 265
        Me.LC_torte.Text = "LayoutControl1"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LcGroupSX, Me.LC_PannelloDx})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New System.Drawing.Size(1302, 592)
        Me.Root.TextVisible = False
        '
        'LcGroupSX
        '
        Me.LcGroupSX.AppearanceGroup.BorderColor = System.Drawing.Color.Green
        Me.LcGroupSX.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LcGroupSX.AppearanceGroup.Options.UseBorderColor = True
        Me.LcGroupSX.AppearanceGroup.Options.UseFont = True
        Me.LcGroupSX.DefaultLayoutType = DevExpress.XtraLayout.Utils.LayoutType.Horizontal
        Me.LcGroupSX.ExpandButtonMode = DevExpress.Utils.Controls.ExpandButtonMode.Inverted
        Me.LcGroupSX.ExpandButtonVisible = True
        Me.LcGroupSX.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.LcGroupSX.GroupStyle = DevExpress.Utils.GroupStyle.Card
        Me.LcGroupSX.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LC_PANNELLODISINISTRA})
        Me.LcGroupSX.Location = New System.Drawing.Point(0, 0)
        Me.LcGroupSX.Name = "LcGroupSX"
        Me.LcGroupSX.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LcGroupSX.Size = New System.Drawing.Size(550, 592)
        Me.LcGroupSX.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LcGroupSX.Text = "PANNELLO DI RICERCA "
        Me.LcGroupSX.TextLocation = DevExpress.Utils.Locations.Top
        '
        'LC_PANNELLODISINISTRA
        '
        Me.LC_PANNELLODISINISTRA.Control = Me.Panel1
        Me.LC_PANNELLODISINISTRA.Location = New System.Drawing.Point(0, 0)
        Me.LC_PANNELLODISINISTRA.Name = "LC_PANNELLODISINISTRA"
        Me.LC_PANNELLODISINISTRA.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LC_PANNELLODISINISTRA.Size = New System.Drawing.Size(523, 592)
        Me.LC_PANNELLODISINISTRA.TextSize = New System.Drawing.Size(0, 0)
        Me.LC_PANNELLODISINISTRA.TextVisible = False
        '
        'LC_PannelloDx
        '
        Me.LC_PannelloDx.Control = Me.Panel_Right
        Me.LC_PannelloDx.Location = New System.Drawing.Point(550, 0)
        Me.LC_PannelloDx.MinSize = New System.Drawing.Size(104, 24)
        Me.LC_PannelloDx.Name = "LC_PannelloDx"
        Me.LC_PannelloDx.Size = New System.Drawing.Size(752, 592)
        Me.LC_PannelloDx.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LC_PannelloDx.TextSize = New System.Drawing.Size(0, 0)
        Me.LC_PannelloDx.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Height = 208
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(64, 18)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Text = "Label:"
        Me.LayoutControlItem2.TextVisible = False
        Me.LayoutControlItem2.Width = 308
        '
        'URicerche
        '
        Me.URicerche.BackColor = System.Drawing.Color.White
        Me.URicerche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URicerche.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.URicerche.Location = New System.Drawing.Point(362, 310)
        Me.URicerche.Name = "URicerche"
        Me.URicerche.Size = New System.Drawing.Size(579, 132)
        Me.URicerche.TabIndex = 266
        Me.URicerche.Visible = False
        '
        'Frm_StampeStatiche_Adozionali_NEW
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1302, 753)
        Me.Controls.Add(Me.URicerche)
        Me.Controls.Add(Me.LC_torte)
        Me.Controls.Add(Me.Panel_TOP)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_StampeStatiche_Adozionali_NEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "STAMPE STATISTICHE ADOZIONALI"
        Me.Panel_TOP.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.Panel_TipoStampa.ResumeLayout(False)
        Me.Panel_SubAgente.ResumeLayout(False)
        CType(Me.SLE_iSBN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gw_isbn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_eSCUSIONI.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel_consigliate.ResumeLayout(False)
        Me.Panel_paritarie.ResumeLayout(False)
        Me.Panel_TipoAdozione.ResumeLayout(False)
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenuGriglia.ResumeLayout(False)
        CType(Me.IGridProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridTotali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowPanel_EDitori.ResumeLayout(False)
        Me.FlowPanel_EDitori.PerformLayout()
        Me.Pannello_FILTER.ResumeLayout(False)
        Me.Panel_Right.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Chart_Pie_UltimoAnno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart_Pie_Precedente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart_Pie_Attuale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMaterie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.LC_torte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LC_torte.ResumeLayout(False)
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LcGroupSX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LC_PANNELLODISINISTRA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LC_PannelloDx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
