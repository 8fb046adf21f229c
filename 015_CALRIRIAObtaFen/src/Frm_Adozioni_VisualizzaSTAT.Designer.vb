Partial Class Frm_Adozioni_VisualizzaSTAT
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Adozioni_VisualizzaSTAT))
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
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim IGColPattern10 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IGColPattern11 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IGColPattern12 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IGColPattern13 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Me.IGColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyleDesign()
        Me.Panel_TOP = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.CK_SU = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_EE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_MM = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.SLE_SubAgente = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SLE_Comune = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SLE_DenominazioneScuola = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.SearchLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Label_RicercaIstituto = New DevComponents.DotNetBar.LabelX()
        Me.Label_RicercaComune = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Panel_TipoAdozione = New DevComponents.DotNetBar.PanelEx()
        Me.CK_TA_INIZIOCICLO_SOLO_NAD = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_TA_NUOVAADOZIONE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_TA_NONINPOSSESSO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_TA_INIZIOCICLO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_TA_TUTTI = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.cmdStampaclasse = New DevComponents.DotNetBar.ButtonX()
        Me.NavigationMAIN = New DevExpress.XtraBars.Navigation.NavigationFrame()
        Me.NavigationPage1 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.lc_Root = New DevExpress.XtraLayout.LayoutControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Chart_Barre = New DevExpress.XtraCharts.ChartControl()
        Me.IGridTotali = New EvteRio.Windows.iGridLib.iGrid()
        Me.IGridMappaScuola = New EvteRio.Windows.iGridLib.iGrid()
        Me.ImageListGriglia = New System.Windows.Forms.ImageList(Me.components)
        Me.DgvOggettoElencoScuoleStatistico = New EvteRio.Windows.iGridLib.iGrid()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.lc_GRidScuole = New DevExpress.XtraLayout.LayoutControlItem()
        Me.label_MappaScuola = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lc_MappaScuola = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lc_ValoridAddizionali = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.label_DatiAdozinali = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.lc_MappaGranTotali = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.label_ElencoScuole = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.NavigationPage2 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.CALRIRIA.ObtaFen.WaitForm), True, True)
        Me.igC_Checked = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.IGC_Prov = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.igC_Checked_enable = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.Panel_TOP.SuspendLayout()
        Me.PanelEx2.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SLE_Comune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SLE_DenominazioneScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_TipoAdozione.SuspendLayout()
        CType(Me.NavigationMAIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavigationMAIN.SuspendLayout()
        Me.NavigationPage1.SuspendLayout()
        CType(Me.lc_Root, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lc_Root.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.Chart_Barre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridMappaScuola, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvOggettoElencoScuoleStatistico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lc_GRidScuole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label_MappaScuola, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lc_MappaScuola, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lc_ValoridAddizionali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label_DatiAdozinali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lc_MappaGranTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label_ElencoScuole, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IGColHdrStyle
        '
        Me.IGColHdrStyle.BackColor = System.Drawing.Color.Silver
        Me.IGColHdrStyle.Flags = EvteRio.Windows.iGridLib.iGColHdrFlags.[Default]
        Me.IGColHdrStyle.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGColHdrStyle.ForeColor = System.Drawing.Color.Blue
        Me.IGColHdrStyle.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.TopCenter
        '
        'Panel_TOP
        '
        Me.Panel_TOP.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TOP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Panel_TOP.Controls.Add(Me.PanelEx2)
        Me.Panel_TOP.Controls.Add(Me.PanelEx1)
        Me.Panel_TOP.Controls.Add(Me.Panel_TipoAdozione)
        Me.Panel_TOP.Controls.Add(Me.cmdEsci)
        Me.Panel_TOP.Controls.Add(Me.cmdStampaclasse)
        Me.Panel_TOP.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_TOP.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TOP.Name = "Panel_TOP"
        Me.Panel_TOP.Size = New System.Drawing.Size(1262, 135)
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
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx2.Controls.Add(Me.CK_SU)
        Me.PanelEx2.Controls.Add(Me.CK_EE)
        Me.PanelEx2.Controls.Add(Me.CK_MM)
        Me.PanelEx2.Controls.Add(Me.LabelX4)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEx2.Location = New System.Drawing.Point(856, 3)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(208, 127)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 259
        Me.PanelEx2.TabStop = True
        '
        'CK_SU
        '
        Me.CK_SU.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_SU.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CK_SU.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_SU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CK_SU.Location = New System.Drawing.Point(3, 104)
        Me.CK_SU.Name = "CK_SU"
        Me.CK_SU.Size = New System.Drawing.Size(167, 23)
        Me.CK_SU.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.CK_SU.TabIndex = 184
        Me.CK_SU.Tag = ""
        Me.CK_SU.Text = "SOLO SECONDO GRADO"
        Me.CK_SU.TextColor = System.Drawing.Color.Red
        '
        'CK_EE
        '
        Me.CK_EE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EE.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CK_EE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_EE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CK_EE.Location = New System.Drawing.Point(4, 34)
        Me.CK_EE.Name = "CK_EE"
        Me.CK_EE.Size = New System.Drawing.Size(154, 23)
        Me.CK_EE.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.CK_EE.TabIndex = 182
        Me.CK_EE.Tag = ""
        Me.CK_EE.Text = "SOLO PRIMARIA"
        Me.CK_EE.TextColor = System.Drawing.Color.Red
        '
        'CK_MM
        '
        Me.CK_MM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_MM.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CK_MM.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_MM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CK_MM.Location = New System.Drawing.Point(3, 69)
        Me.CK_MM.Name = "CK_MM"
        Me.CK_MM.Size = New System.Drawing.Size(154, 23)
        Me.CK_MM.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.CK_MM.TabIndex = 181
        Me.CK_MM.Tag = ""
        Me.CK_MM.Text = "SOLO PRIMO GRADO"
        Me.CK_MM.TextColor = System.Drawing.Color.Red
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
        Me.LabelX4.Size = New System.Drawing.Size(198, 23)
        Me.LabelX4.TabIndex = 179
        Me.LabelX4.Text = "Tipo Scuola :"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx1.Controls.Add(Me.SLE_SubAgente)
        Me.PanelEx1.Controls.Add(Me.SLE_Comune)
        Me.PanelEx1.Controls.Add(Me.SLE_DenominazioneScuola)
        Me.PanelEx1.Controls.Add(Me.LabelX2)
        Me.PanelEx1.Controls.Add(Me.Label_RicercaIstituto)
        Me.PanelEx1.Controls.Add(Me.Label_RicercaComune)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(216, 3)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(634, 127)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 258
        Me.PanelEx1.TabStop = True
        '
        'SLE_SubAgente
        '
        Me.SLE_SubAgente.Location = New System.Drawing.Point(145, 98)
        Me.SLE_SubAgente.Name = "SLE_SubAgente"
        Me.SLE_SubAgente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_SubAgente.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions1.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_SubAgente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_SubAgente.Properties.NullText = "-- Selezionare Sub Agente --"
        Me.SLE_SubAgente.Properties.NullValuePrompt = "-- Selezionare Sub Agente --"
        Me.SLE_SubAgente.Properties.PopupView = Me.GridView2
        Me.SLE_SubAgente.Size = New System.Drawing.Size(482, 24)
        Me.SLE_SubAgente.TabIndex = 182
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'SLE_Comune
        '
        Me.SLE_Comune.Location = New System.Drawing.Point(146, 62)
        Me.SLE_Comune.Name = "SLE_Comune"
        Me.SLE_Comune.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_Comune.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions2.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_Comune.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_Comune.Properties.NullText = "-- Selezionare Comune --"
        Me.SLE_Comune.Properties.NullValuePrompt = "-- Selezionare Comune --"
        Me.SLE_Comune.Properties.PopupView = Me.GridView1
        Me.SLE_Comune.Size = New System.Drawing.Size(482, 24)
        Me.SLE_Comune.TabIndex = 181
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'SLE_DenominazioneScuola
        '
        Me.SLE_DenominazioneScuola.Location = New System.Drawing.Point(146, 30)
        Me.SLE_DenominazioneScuola.Name = "SLE_DenominazioneScuola"
        Me.SLE_DenominazioneScuola.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_DenominazioneScuola.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions3.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions3.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_DenominazioneScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_DenominazioneScuola.Properties.NullText = "-- Selezionare Sede -- "
        Me.SLE_DenominazioneScuola.Properties.NullValuePrompt = "-- Selezionare Sede --"
        Me.SLE_DenominazioneScuola.Properties.PopupView = Me.SearchLookUpEdit1View
        Me.SLE_DenominazioneScuola.Size = New System.Drawing.Size(482, 24)
        Me.SLE_DenominazioneScuola.TabIndex = 180
        '
        'SearchLookUpEdit1View
        '
        Me.SearchLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.SearchLookUpEdit1View.Name = "SearchLookUpEdit1View"
        Me.SearchLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.SearchLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX2.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Navy
        Me.LabelX2.Location = New System.Drawing.Point(4, 4)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(624, 23)
        Me.LabelX2.TabIndex = 179
        Me.LabelX2.Text = "Filtri di Ricerca :"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Label_RicercaIstituto
        '
        Me.Label_RicercaIstituto.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaIstituto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaIstituto.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaIstituto.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaIstituto.Location = New System.Drawing.Point(4, 30)
        Me.Label_RicercaIstituto.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaIstituto.Name = "Label_RicercaIstituto"
        Me.Label_RicercaIstituto.Size = New System.Drawing.Size(135, 24)
        Me.Label_RicercaIstituto.TabIndex = 12
        Me.Label_RicercaIstituto.Text = "Ricerca per Sede"
        Me.Label_RicercaIstituto.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'Label_RicercaComune
        '
        Me.Label_RicercaComune.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaComune.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaComune.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaComune.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaComune.Location = New System.Drawing.Point(4, 62)
        Me.Label_RicercaComune.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaComune.Name = "Label_RicercaComune"
        Me.Label_RicercaComune.PaddingRight = 3
        Me.Label_RicercaComune.Size = New System.Drawing.Size(135, 24)
        Me.Label_RicercaComune.TabIndex = 10
        Me.Label_RicercaComune.Text = "Comune"
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Location = New System.Drawing.Point(4, 99)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(135, 24)
        Me.LabelX1.TabIndex = 158
        Me.LabelX1.Text = "Sub Agente"
        '
        'Panel_TipoAdozione
        '
        Me.Panel_TipoAdozione.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TipoAdozione.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_INIZIOCICLO_SOLO_NAD)
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_NUOVAADOZIONE)
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_NONINPOSSESSO)
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_INIZIOCICLO)
        Me.Panel_TipoAdozione.Controls.Add(Me.CK_TA_TUTTI)
        Me.Panel_TipoAdozione.Controls.Add(Me.LabelX3)
        Me.Panel_TipoAdozione.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TipoAdozione.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_TipoAdozione.Location = New System.Drawing.Point(1, 3)
        Me.Panel_TipoAdozione.Name = "Panel_TipoAdozione"
        Me.Panel_TipoAdozione.Size = New System.Drawing.Size(208, 127)
        Me.Panel_TipoAdozione.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TipoAdozione.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_TipoAdozione.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TipoAdozione.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_TipoAdozione.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_TipoAdozione.Style.GradientAngle = 90
        Me.Panel_TipoAdozione.TabIndex = 257
        Me.Panel_TipoAdozione.TabStop = True
        '
        'CK_TA_INIZIOCICLO_SOLO_NAD
        '
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Location = New System.Drawing.Point(128, 80)
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Name = "CK_TA_INIZIOCICLO_SOLO_NAD"
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Size = New System.Drawing.Size(81, 23)
        Me.CK_TA_INIZIOCICLO_SOLO_NAD.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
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
        Me.CK_TA_NUOVAADOZIONE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CK_TA_NUOVAADOZIONE.Location = New System.Drawing.Point(3, 104)
        Me.CK_TA_NUOVAADOZIONE.Name = "CK_TA_NUOVAADOZIONE"
        Me.CK_TA_NUOVAADOZIONE.Size = New System.Drawing.Size(154, 23)
        Me.CK_TA_NUOVAADOZIONE.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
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
        Me.CK_TA_NONINPOSSESSO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CK_TA_NONINPOSSESSO.Location = New System.Drawing.Point(4, 54)
        Me.CK_TA_NONINPOSSESSO.Name = "CK_TA_NONINPOSSESSO"
        Me.CK_TA_NONINPOSSESSO.Size = New System.Drawing.Size(154, 23)
        Me.CK_TA_NONINPOSSESSO.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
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
        Me.CK_TA_INIZIOCICLO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CK_TA_INIZIOCICLO.Location = New System.Drawing.Point(3, 81)
        Me.CK_TA_INIZIOCICLO.Name = "CK_TA_INIZIOCICLO"
        Me.CK_TA_INIZIOCICLO.Size = New System.Drawing.Size(119, 23)
        Me.CK_TA_INIZIOCICLO.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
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
        Me.CK_TA_TUTTI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CK_TA_TUTTI.Location = New System.Drawing.Point(4, 30)
        Me.CK_TA_TUTTI.Name = "CK_TA_TUTTI"
        Me.CK_TA_TUTTI.Size = New System.Drawing.Size(154, 23)
        Me.CK_TA_TUTTI.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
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
        Me.LabelX3.Location = New System.Drawing.Point(4, 4)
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
        Me.cmdEsci.ImageTextSpacing = 10
        Me.cmdEsci.Location = New System.Drawing.Point(1092, 76)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(167, 54)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cmdEsci.TabIndex = 109
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'cmdStampaclasse
        '
        Me.cmdStampaclasse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdStampaclasse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStampaclasse.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdStampaclasse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStampaclasse.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStampaclasse.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdStampaclasse.HoverImage = CType(resources.GetObject("cmdStampaclasse.HoverImage"), System.Drawing.Image)
        Me.cmdStampaclasse.Image = CType(resources.GetObject("cmdStampaclasse.Image"), System.Drawing.Image)
        Me.cmdStampaclasse.ImageTextSpacing = 10
        Me.cmdStampaclasse.Location = New System.Drawing.Point(1092, 4)
        Me.cmdStampaclasse.Name = "cmdStampaclasse"
        Me.cmdStampaclasse.Size = New System.Drawing.Size(167, 52)
        Me.cmdStampaclasse.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.cmdStampaclasse.TabIndex = 104
        Me.cmdStampaclasse.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Classe"
        Me.cmdStampaclasse.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdStampaclasse.TextColor = System.Drawing.SystemColors.Highlight
        '
        'NavigationMAIN
        '
        Me.NavigationMAIN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NavigationMAIN.Controls.Add(Me.NavigationPage1)
        Me.NavigationMAIN.Controls.Add(Me.NavigationPage2)
        Me.NavigationMAIN.Location = New System.Drawing.Point(0, 136)
        Me.NavigationMAIN.Margin = New System.Windows.Forms.Padding(0)
        Me.NavigationMAIN.Name = "NavigationMAIN"
        Me.NavigationMAIN.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.NavigationPage1, Me.NavigationPage2})
        Me.NavigationMAIN.SelectedPage = Me.NavigationPage1
        Me.NavigationMAIN.Size = New System.Drawing.Size(1262, 589)
        Me.NavigationMAIN.TabIndex = 110
        Me.NavigationMAIN.Text = "NavigationFrame1"
        '
        'NavigationPage1
        '
        Me.NavigationPage1.Caption = "NavigationPage1"
        Me.NavigationPage1.Controls.Add(Me.lc_Root)
        Me.NavigationPage1.Name = "NavigationPage1"
        Me.NavigationPage1.Size = New System.Drawing.Size(1262, 589)
        '
        'lc_Root
        '
        Me.lc_Root.Controls.Add(Me.PanelControl1)
        Me.lc_Root.Controls.Add(Me.IGridTotali)
        Me.lc_Root.Controls.Add(Me.IGridMappaScuola)
        Me.lc_Root.Controls.Add(Me.DgvOggettoElencoScuoleStatistico)
        Me.lc_Root.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lc_Root.Location = New System.Drawing.Point(0, 0)
        Me.lc_Root.Name = "lc_Root"
        Me.lc_Root.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(801, 418, 812, 500)
        Me.lc_Root.Root = Me.Root
        Me.lc_Root.Size = New System.Drawing.Size(1262, 589)
        Me.lc_Root.TabIndex = 0
        Me.lc_Root.Text = "LayoutControl1"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.Chart_Barre)
        Me.PanelControl1.Location = New System.Drawing.Point(392, 321)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(868, 266)
        Me.PanelControl1.TabIndex = 250
        '
        'Chart_Barre
        '
        Me.Chart_Barre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Barre.Legend.Name = "Default Legend"
        Me.Chart_Barre.Location = New System.Drawing.Point(2, 2)
        Me.Chart_Barre.Name = "Chart_Barre"
        Me.Chart_Barre.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.Chart_Barre.Size = New System.Drawing.Size(864, 262)
        Me.Chart_Barre.TabIndex = 1
        '
        'IGridTotali
        '
        Me.IGridTotali.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGridTotali.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.IGridTotali.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridTotali.BackColorOddRows = System.Drawing.Color.White
        Me.IGridTotali.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.IGridTotali.BorderColor = System.Drawing.Color.Orange
        Me.IGridTotali.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched
        IGColPattern10.ColHdrStyle = Me.IGColHdrStyle
        IGColPattern10.Text = "Tot. Mandati"
        IGColPattern10.Width = 100
        IGColPattern11.ColHdrStyle = Me.IGColHdrStyle
        IGColPattern11.Text = "Tot. Generali "
        IGColPattern11.Width = 100
        IGColPattern12.ColHdrStyle = Me.IGColHdrStyle
        IGColPattern12.Text = "(€) Val. Mandati "
        IGColPattern12.Width = 130
        IGColPattern13.ColHdrStyle = Me.IGColHdrStyle
        IGColPattern13.Text = "(€) Val. Generali"
        IGColPattern13.Width = 130
        Me.IGridTotali.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {IGColPattern10, IGColPattern11, IGColPattern12, IGColPattern13})
        Me.IGridTotali.DefaultAutoGroupRow.Expanded = False
        Me.IGridTotali.DefaultAutoGroupRow.Height = 24
        Me.IGridTotali.DefaultRow.Height = 24
        Me.IGridTotali.DefaultRow.NormalCellHeight = 24
        Me.IGridTotali.DefaultRow.Sortable = False
        Me.IGridTotali.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridTotali.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.IGridTotali.Header.Height = 24
        Me.IGridTotali.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.Default Or EvteRio.Windows.iGridLib.iGLayoutFlags.ImageText) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Checkbox) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Sort) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.DropDown) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.ButtonText), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridTotali.Location = New System.Drawing.Point(903, 42)
        Me.IGridTotali.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridTotali.Name = "IGridTotali"
        Me.IGridTotali.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.IGridTotali.RowHeader.Visible = True
        Me.IGridTotali.RowHeader.Width = 30
        Me.IGridTotali.RowMode = True
        Me.IGridTotali.RowModeHasCurCell = True
        Me.IGridTotali.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.Default
        Me.IGridTotali.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridTotali.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridTotali.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiFree
        Me.IGridTotali.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridTotali.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridTotali.Size = New System.Drawing.Size(345, 263)
        Me.IGridTotali.TabIndex = 249
        Me.IGridTotali.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridTotali.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridTotali.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridTotali.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearOutside, EvteRio.Windows.iGridLib.iGActions.GoFirstRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearOutside, EvteRio.Windows.iGridLib.iGActions.GoLastRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridTotali.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Automatic
        '
        'IGridMappaScuola
        '
        Me.IGridMappaScuola.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGridMappaScuola.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.IGridMappaScuola.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridMappaScuola.BackColorOddRows = System.Drawing.Color.White
        Me.IGridMappaScuola.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IGridMappaScuola.BorderColor = System.Drawing.Color.Green
        Me.IGridMappaScuola.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched
        Me.IGridMappaScuola.DefaultAutoGroupRow.Expanded = False
        Me.IGridMappaScuola.DefaultAutoGroupRow.Height = 23
        Me.IGridMappaScuola.DefaultCol.AllowGrouping = False
        Me.IGridMappaScuola.DefaultCol.ColHdrStyle = Me.IGColHdrStyle
        Me.IGridMappaScuola.DefaultCol.IncludeInSelect = False
        Me.IGridMappaScuola.DefaultRow.Height = 23
        Me.IGridMappaScuola.DefaultRow.NormalCellHeight = 23
        Me.IGridMappaScuola.DefaultRow.Selectable = False
        Me.IGridMappaScuola.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.IGridMappaScuola.GridLines.ExtendMode = EvteRio.Windows.iGridLib.iGGridLinesMode.Both
        Me.IGridMappaScuola.GridLines.Mode = EvteRio.Windows.iGridLib.iGGridLinesMode.Horizontal
        Me.IGridMappaScuola.GroupBox.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.IGridMappaScuola.GroupBox.ColHdrBorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.IGridMappaScuola.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.IGridMappaScuola.Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridMappaScuola.Header.ForeColor = System.Drawing.Color.Blue
        Me.IGridMappaScuola.Header.Height = 26
        Me.IGridMappaScuola.Header.HGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridMappaScuola.Header.SeparatingLine = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridMappaScuola.LayoutObject.Flags = CType((EvteRio.Windows.iGridLib.iGLayoutFlags.ImageText Or EvteRio.Windows.iGridLib.iGLayoutFlags.Header), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridMappaScuola.Location = New System.Drawing.Point(392, 31)
        Me.IGridMappaScuola.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridMappaScuola.Name = "IGridMappaScuola"
        Me.IGridMappaScuola.ReadOnly = True
        Me.IGridMappaScuola.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.IGridMappaScuola.RowHeader.Visible = True
        Me.IGridMappaScuola.RowHeader.Width = 30
        Me.IGridMappaScuola.RowMode = True
        Me.IGridMappaScuola.RowModeHasCurCell = True
        Me.IGridMappaScuola.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.Default
        Me.IGridMappaScuola.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.IGridMappaScuola.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.IGridMappaScuola.ScrollGroupRows = True
        Me.IGridMappaScuola.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGridMappaScuola.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridMappaScuola.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridMappaScuola.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridMappaScuola.Size = New System.Drawing.Size(467, 286)
        Me.IGridMappaScuola.TabIndex = 86
        Me.IGridMappaScuola.UIStrings.GroupBoxHintText = "Trascina qui una colonna per ottenere un raggruppamento"
        Me.IGridMappaScuola.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridMappaScuola.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridMappaScuola.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearInside, EvteRio.Windows.iGridLib.iGActions.GoFirstRow, 0, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearInside, EvteRio.Windows.iGridLib.iGActions.GoLastRow, 1, "Vai All'ultima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearOutside, EvteRio.Windows.iGridLib.iGActions.ExpandAll, 2, "Espandi Tutto", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearOutside, EvteRio.Windows.iGridLib.iGActions.CollapseAll, 3, "Collassa Tutto", True, Nothing)})
        Me.IGridMappaScuola.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Hidden
        '
        'ImageListGriglia
        '
        Me.ImageListGriglia.Images.AddRange(Global.CALRIRIA.ObtaFen.My.Resources.Resources.ImmaginiVuote(4))
        Me.ImageListGriglia.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListGriglia.Images.SetKeyName(0, "Circled Up 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(1, "Circled Down 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(2, "Expand-16.png")
        Me.ImageListGriglia.Images.SetKeyName(3, "Collapse-16.png")
        '
        'DgvOggettoElencoScuoleStatistico
        '
        Me.DgvOggettoElencoScuoleStatistico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvOggettoElencoScuoleStatistico.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvOggettoElencoScuoleStatistico.BackColorEvenRows = System.Drawing.Color.White
        Me.DgvOggettoElencoScuoleStatistico.BackColorOddRows = System.Drawing.Color.White
        Me.DgvOggettoElencoScuoleStatistico.BackgroundImage = CType(resources.GetObject("DgvOggettoElencoScuoleStatistico.BackgroundImage"), System.Drawing.Image)
        Me.DgvOggettoElencoScuoleStatistico.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DgvOggettoElencoScuoleStatistico.BorderColor = System.Drawing.Color.Blue
        Me.DgvOggettoElencoScuoleStatistico.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched
        Me.DgvOggettoElencoScuoleStatistico.DefaultAutoGroupRow.Expanded = False
        Me.DgvOggettoElencoScuoleStatistico.DefaultAutoGroupRow.Height = 23
        Me.DgvOggettoElencoScuoleStatistico.DefaultCol.AllowGrouping = False
        Me.DgvOggettoElencoScuoleStatistico.DefaultCol.ColHdrStyle = Me.IGColHdrStyle
        Me.DgvOggettoElencoScuoleStatistico.DefaultRow.Height = 23
        Me.DgvOggettoElencoScuoleStatistico.DefaultRow.NormalCellHeight = 23
        Me.DgvOggettoElencoScuoleStatistico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.DgvOggettoElencoScuoleStatistico.GridLines.ExtendMode = EvteRio.Windows.iGridLib.iGGridLinesMode.Both
        Me.DgvOggettoElencoScuoleStatistico.GridLines.Mode = EvteRio.Windows.iGridLib.iGGridLinesMode.Horizontal
        Me.DgvOggettoElencoScuoleStatistico.GroupBox.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DgvOggettoElencoScuoleStatistico.GroupBox.ColHdrBorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DgvOggettoElencoScuoleStatistico.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvOggettoElencoScuoleStatistico.Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOggettoElencoScuoleStatistico.Header.ForeColor = System.Drawing.Color.Blue
        Me.DgvOggettoElencoScuoleStatistico.Header.Height = 26
        Me.DgvOggettoElencoScuoleStatistico.Header.HGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggettoElencoScuoleStatistico.Header.SeparatingLine = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggettoElencoScuoleStatistico.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.Default Or EvteRio.Windows.iGridLib.iGLayoutFlags.ImageText) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Checkbox) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Sort) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.DropDown) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.ButtonText), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.DgvOggettoElencoScuoleStatistico.Location = New System.Drawing.Point(2, 31)
        Me.DgvOggettoElencoScuoleStatistico.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvOggettoElencoScuoleStatistico.Name = "DgvOggettoElencoScuoleStatistico"
        Me.DgvOggettoElencoScuoleStatistico.ReadOnly = True
        Me.DgvOggettoElencoScuoleStatistico.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvOggettoElencoScuoleStatistico.RowHeader.Visible = True
        Me.DgvOggettoElencoScuoleStatistico.RowHeader.Width = 30
        Me.DgvOggettoElencoScuoleStatistico.RowMode = True
        Me.DgvOggettoElencoScuoleStatistico.RowModeHasCurCell = True
        Me.DgvOggettoElencoScuoleStatistico.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.Default
        Me.DgvOggettoElencoScuoleStatistico.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvOggettoElencoScuoleStatistico.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.DgvOggettoElencoScuoleStatistico.ScrollGroupRows = True
        Me.DgvOggettoElencoScuoleStatistico.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DgvOggettoElencoScuoleStatistico.SelCellsForeColor = System.Drawing.Color.Navy
        Me.DgvOggettoElencoScuoleStatistico.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvOggettoElencoScuoleStatistico.SelRowsForeColor = System.Drawing.Color.Navy
        Me.DgvOggettoElencoScuoleStatistico.Size = New System.Drawing.Size(386, 556)
        Me.DgvOggettoElencoScuoleStatistico.TabIndex = 85
        Me.DgvOggettoElencoScuoleStatistico.UIStrings.GroupBoxHintText = "Trascina qui una colonna per ottenere un raggruppamento"
        Me.DgvOggettoElencoScuoleStatistico.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.DgvOggettoElencoScuoleStatistico.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.DgvOggettoElencoScuoleStatistico.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearInside, EvteRio.Windows.iGridLib.iGActions.GoFirstRow, 0, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearInside, EvteRio.Windows.iGridLib.iGActions.GoLastRow, 1, "Vai All'ultima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearOutside, EvteRio.Windows.iGridLib.iGActions.ExpandAll, 2, "Espandi Tutto", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.NearOutside, EvteRio.Windows.iGridLib.iGActions.CollapseAll, 3, "Collassa Tutto", True, Nothing)})
        Me.DgvOggettoElencoScuoleStatistico.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Hidden
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.lc_GRidScuole, Me.label_MappaScuola, Me.lc_MappaScuola, Me.lc_ValoridAddizionali, Me.LayoutControlItem1, Me.label_ElencoScuole})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New System.Drawing.Size(1262, 589)
        Me.Root.TextVisible = False
        '
        'lc_GRidScuole
        '
        Me.lc_GRidScuole.Control = Me.DgvOggettoElencoScuoleStatistico
        Me.lc_GRidScuole.Location = New System.Drawing.Point(0, 29)
        Me.lc_GRidScuole.Name = "lc_GRidScuole"
        Me.lc_GRidScuole.Size = New System.Drawing.Size(390, 560)
        Me.lc_GRidScuole.TextSize = New System.Drawing.Size(0, 0)
        Me.lc_GRidScuole.TextVisible = False
        '
        'label_MappaScuola
        '
        Me.label_MappaScuola.AllowHotTrack = False
        Me.label_MappaScuola.AllowHtmlStringInCaption = True
        Me.label_MappaScuola.AppearanceItemCaption.BorderColor = System.Drawing.Color.Transparent
        Me.label_MappaScuola.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.label_MappaScuola.AppearanceItemCaption.ForeColor = System.Drawing.Color.RoyalBlue
        Me.label_MappaScuola.AppearanceItemCaption.Options.UseBorderColor = True
        Me.label_MappaScuola.AppearanceItemCaption.Options.UseFont = True
        Me.label_MappaScuola.AppearanceItemCaption.Options.UseForeColor = True
        Me.label_MappaScuola.ImageOptions.ImageUri.Uri = "icon%20builder/travel_map"
        Me.label_MappaScuola.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.label_MappaScuola.Location = New System.Drawing.Point(390, 0)
        Me.label_MappaScuola.Name = "label_MappaScuola"
        Me.label_MappaScuola.Size = New System.Drawing.Size(471, 29)
        Me.label_MappaScuola.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.SupportHorzAlignment
        Me.label_MappaScuola.Text = "Mappa Plessi"
        Me.label_MappaScuola.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AlignWithControl
        Me.label_MappaScuola.TextSize = New System.Drawing.Size(117, 25)
        '
        'lc_MappaScuola
        '
        Me.lc_MappaScuola.Control = Me.IGridMappaScuola
        Me.lc_MappaScuola.Location = New System.Drawing.Point(390, 29)
        Me.lc_MappaScuola.Name = "lc_MappaScuola"
        Me.lc_MappaScuola.Size = New System.Drawing.Size(471, 290)
        Me.lc_MappaScuola.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AlignWithControl
        Me.lc_MappaScuola.TextSize = New System.Drawing.Size(0, 0)
        Me.lc_MappaScuola.TextToControlDistance = 0
        Me.lc_MappaScuola.TextVisible = False
        '
        'lc_ValoridAddizionali
        '
        Me.lc_ValoridAddizionali.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lc_ValoridAddizionali.AppearanceGroup.ForeColor = System.Drawing.Color.DarkOrange
        Me.lc_ValoridAddizionali.AppearanceGroup.Options.UseFont = True
        Me.lc_ValoridAddizionali.AppearanceGroup.Options.UseForeColor = True
        Me.lc_ValoridAddizionali.CaptionImageOptions.ImageUri.Uri = "Summary"
        Me.lc_ValoridAddizionali.CaptionImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.lc_ValoridAddizionali.ExpandButtonVisible = True
        Me.lc_ValoridAddizionali.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.label_DatiAdozinali, Me.lc_MappaGranTotali})
        Me.lc_ValoridAddizionali.Location = New System.Drawing.Point(861, 0)
        Me.lc_ValoridAddizionali.Name = "lc_ValoridAddizionali"
        Me.lc_ValoridAddizionali.Size = New System.Drawing.Size(401, 319)
        Me.lc_ValoridAddizionali.Text = "Valorid Adozionali"
        Me.lc_ValoridAddizionali.TextLocation = DevExpress.Utils.Locations.Left
        '
        'label_DatiAdozinali
        '
        Me.label_DatiAdozinali.AllowHotTrack = False
        Me.label_DatiAdozinali.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.label_DatiAdozinali.AppearanceItemCaption.ForeColor = System.Drawing.Color.DarkOrange
        Me.label_DatiAdozinali.AppearanceItemCaption.Options.UseFont = True
        Me.label_DatiAdozinali.AppearanceItemCaption.Options.UseForeColor = True
        Me.label_DatiAdozinali.CustomizationFormText = "label_ValoridAdozionali"
        Me.label_DatiAdozinali.ImageOptions.ImageUri.Uri = "Summary"
        Me.label_DatiAdozinali.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.label_DatiAdozinali.Location = New System.Drawing.Point(0, 0)
        Me.label_DatiAdozinali.Name = "label_DatiAdozinali"
        Me.label_DatiAdozinali.Size = New System.Drawing.Size(349, 29)
        Me.label_DatiAdozinali.Text = "Valori Adozionali"
        Me.label_DatiAdozinali.TextSize = New System.Drawing.Size(141, 25)
        '
        'lc_MappaGranTotali
        '
        Me.lc_MappaGranTotali.Control = Me.IGridTotali
        Me.lc_MappaGranTotali.Location = New System.Drawing.Point(0, 29)
        Me.lc_MappaGranTotali.Name = "lc_MappaGranTotali"
        Me.lc_MappaGranTotali.Size = New System.Drawing.Size(349, 267)
        Me.lc_MappaGranTotali.TextSize = New System.Drawing.Size(0, 0)
        Me.lc_MappaGranTotali.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PanelControl1
        Me.LayoutControlItem1.CustomizationFormText = "Lc_grafico"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(390, 319)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(872, 270)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'label_ElencoScuole
        '
        Me.label_ElencoScuole.AllowHotTrack = False
        Me.label_ElencoScuole.AppearanceItemCaption.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.label_ElencoScuole.AppearanceItemCaption.ForeColor = System.Drawing.Color.Green
        Me.label_ElencoScuole.AppearanceItemCaption.Options.UseFont = True
        Me.label_ElencoScuole.AppearanceItemCaption.Options.UseForeColor = True
        Me.label_ElencoScuole.ImageOptions.ImageUri.Uri = "Home"
        Me.label_ElencoScuole.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.label_ElencoScuole.Location = New System.Drawing.Point(0, 0)
        Me.label_ElencoScuole.MaxSize = New System.Drawing.Size(390, 29)
        Me.label_ElencoScuole.MinSize = New System.Drawing.Size(390, 29)
        Me.label_ElencoScuole.Name = "label_ElencoScuole"
        Me.label_ElencoScuole.Size = New System.Drawing.Size(390, 29)
        Me.label_ElencoScuole.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.label_ElencoScuole.Text = "Elenco Sedi"
        Me.label_ElencoScuole.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AlignWithControl
        Me.label_ElencoScuole.TextSize = New System.Drawing.Size(106, 25)
        '
        'NavigationPage2
        '
        Me.NavigationPage2.Caption = "NavigationPage2"
        Me.NavigationPage2.Name = "NavigationPage2"
        Me.NavigationPage2.Size = New System.Drawing.Size(1262, 589)
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'igC_Checked
        '
        Me.igC_Checked.ForeColor = System.Drawing.Color.Black
        Me.igC_Checked.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.igC_Checked.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        Me.igC_Checked.TypeFlags = EvteRio.Windows.iGridLib.iGCellTypeFlags.[Default]
        Me.igC_Checked.ValueType = GetType(Boolean)
        '
        'IGC_Prov
        '
        Me.IGC_Prov.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGC_Prov.ForeColor = System.Drawing.Color.Navy
        Me.IGC_Prov.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGC_Prov.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IGC_Prov.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IGC_Prov.Type = EvteRio.Windows.iGridLib.iGCellType.Text
        Me.IGC_Prov.TypeFlags = EvteRio.Windows.iGridLib.iGCellTypeFlags.[Default]
        Me.IGC_Prov.ValueType = GetType(String)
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
        Me.igC_Checked_enable.TypeFlags = EvteRio.Windows.iGridLib.iGCellTypeFlags.[Default]
        Me.igC_Checked_enable.ValueType = GetType(Boolean)
        '
        'Frm_Adozioni_VisualizzaSTAT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1262, 717)
        Me.ControlBox = False
        Me.Controls.Add(Me.NavigationMAIN)
        Me.Controls.Add(Me.Panel_TOP)
        Me.DoubleBuffered = True
        Me.Name = "Frm_Adozioni_VisualizzaSTAT"
        Me.Text = "Frm_Adozioni_VisualizzaSTAT"
        Me.Panel_TOP.ResumeLayout(False)
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SLE_Comune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SLE_DenominazioneScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_TipoAdozione.ResumeLayout(False)
        CType(Me.NavigationMAIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationMAIN.ResumeLayout(False)
        Me.NavigationPage1.ResumeLayout(False)
        CType(Me.lc_Root, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lc_Root.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.Chart_Barre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridMappaScuola, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvOggettoElencoScuoleStatistico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lc_GRidScuole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label_MappaScuola, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lc_MappaScuola, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lc_ValoridAddizionali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label_DatiAdozinali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lc_MappaGranTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label_ElencoScuole, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
