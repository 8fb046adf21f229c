Partial Class Frm_Adozioni_Visualizza
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Adozioni_Visualizza))
        Me.PanelFiltriRicerca = New DevComponents.DotNetBar.ExpandablePanel()
        Me.TxtIstituto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_RicercaIstituto = New DevComponents.DotNetBar.LabelX()
        Me.Label_RicercaProvincia = New DevComponents.DotNetBar.LabelX()
        Me.Text_Ricerca_Province = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCodSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Text_Ricerca_TipoScuola = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_RicercaTipoIstituto = New DevComponents.DotNetBar.LabelX()
        Me.txtCodSede = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_RicercaCodSede = New DevComponents.DotNetBar.LabelX()
        Me.Text_Ricerca_Comuni = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_RicercaComune = New DevComponents.DotNetBar.LabelX()
        Me.label_RicercaCodScuola = New DevComponents.DotNetBar.LabelX()
        Me.txtCodScuola = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Ck_Report_Tipo_A = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_Report_Tipo_B = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.cmdStampaTutteLeScuole = New DevComponents.DotNetBar.ButtonX()
        Me.cmdStampaScuola = New DevComponents.DotNetBar.ButtonX()
        Me.cmdStampaclasse = New DevComponents.DotNetBar.ButtonX()
        Me.DgvOggetto = New EvteRio.Windows.iGridLib.iGrid()
        Me.IGCellStyleDesign1 = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.ImageListGriglia = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelElencoScuole = New DevComponents.DotNetBar.LabelX()
        Me.cmdAddModPrevIscritti = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdAddModelloPag = New DevComponents.DotNetBar.ButtonItem()
        Me.cmdAddAltro = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemSmallIcon = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemList = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemDetails = New DevComponents.DotNetBar.ButtonItem()
        Me.barRightDockSite = New DevComponents.DotNetBar.DockSite()
        Me.DockSiteMappa = New DevComponents.DotNetBar.DockSite()
        Me.IGridElencoLibri = New EvteRio.Windows.iGridLib.iGrid()
        Me.lblelencoLibri = New DevComponents.DotNetBar.LabelX()
        Me.IGridMappa = New EvteRio.Windows.iGridLib.iGrid()
        Me.lblMappaScuola = New DevComponents.DotNetBar.LabelX()
        Me.Panel_TOP = New DevComponents.DotNetBar.PanelEx()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ck_RaggrSede = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_raggr_DataProt = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_StampaCopertina = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Panel_lEFT = New DevComponents.DotNetBar.PanelEx()
        Me.Panel_center = New DevComponents.DotNetBar.PanelEx()
        Me.CmdInfoClassiCancellate = New DevComponents.DotNetBar.ButtonX()
        Me.StackPanel_AGENTI = New DevExpress.Utils.Layout.StackPanel()
        Me.LBL_SUBAGENTE = New DevExpress.XtraEditors.LabelControl()
        Me.Exp_splitter_ElencoScuole = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.Exp_splitter_mappa = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.Panel_Right = New DevComponents.DotNetBar.PanelEx()
        Me.CmdInfoSostituzione = New DevComponents.DotNetBar.ButtonX()
        Me.Panel_OpzCromatriche = New DevComponents.DotNetBar.PanelEx()
        Me.LayoutControl1 = New DevComponents.DotNetBar.Layout.LayoutControl()
        Me.CK_EV_RINCONFERMA = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_EV_NUOVE_ADZ = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_EV_NUOVE_ADZ_ALTRO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_EV_LIBRI_DIGITALI = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.lc_EV_RICONFERME = New DevComponents.DotNetBar.Layout.LayoutControlItem()
        Me.LC_EV_NUOVE_ADZ = New DevComponents.DotNetBar.Layout.LayoutControlItem()
        Me.LC_EV_NUOVE_ADZ_ALTRI = New DevComponents.DotNetBar.Layout.LayoutControlItem()
        Me.LC_EV_LIBRI_DIGITALI = New DevComponents.DotNetBar.Layout.LayoutControlItem()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.URicerche = New CALRIRIA.ObtaFen.ucRicerche()
        Me.PrtDialog = New System.Windows.Forms.PrintDialog()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(CALRIRIA.ObtaFen.WaitForm), True, True)
        Me.cmdStampaFoglioSc_Toscana = New DevComponents.DotNetBar.ButtonX()
        Me.PanelFiltriRicerca.SuspendLayout()
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridElencoLibri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGridMappa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_TOP.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel_lEFT.SuspendLayout()
        Me.Panel_center.SuspendLayout()
        CType(Me.StackPanel_AGENTI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel_AGENTI.SuspendLayout()
        Me.Panel_Right.SuspendLayout()
        Me.Panel_OpzCromatriche.SuspendLayout()
        Me.LayoutControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFiltriRicerca
        '
        Me.PanelFiltriRicerca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelFiltriRicerca.ButtonImageCollapse = CType(resources.GetObject("PanelFiltriRicerca.ButtonImageCollapse"), System.Drawing.Image)
        Me.PanelFiltriRicerca.ButtonImageExpand = CType(resources.GetObject("PanelFiltriRicerca.ButtonImageExpand"), System.Drawing.Image)
        Me.PanelFiltriRicerca.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelFiltriRicerca.Controls.Add(Me.TxtIstituto)
        Me.PanelFiltriRicerca.Controls.Add(Me.Label_RicercaIstituto)
        Me.PanelFiltriRicerca.Controls.Add(Me.Label_RicercaProvincia)
        Me.PanelFiltriRicerca.Controls.Add(Me.Text_Ricerca_Province)
        Me.PanelFiltriRicerca.Controls.Add(Me.TxtSubAgenzia)
        Me.PanelFiltriRicerca.Controls.Add(Me.txtCodSubAgenzia)
        Me.PanelFiltriRicerca.Controls.Add(Me.LabelX1)
        Me.PanelFiltriRicerca.Controls.Add(Me.Text_Ricerca_TipoScuola)
        Me.PanelFiltriRicerca.Controls.Add(Me.Label_RicercaTipoIstituto)
        Me.PanelFiltriRicerca.Controls.Add(Me.txtCodSede)
        Me.PanelFiltriRicerca.Controls.Add(Me.Label_RicercaCodSede)
        Me.PanelFiltriRicerca.Controls.Add(Me.Text_Ricerca_Comuni)
        Me.PanelFiltriRicerca.Controls.Add(Me.Label_RicercaComune)
        Me.PanelFiltriRicerca.Controls.Add(Me.label_RicercaCodScuola)
        Me.PanelFiltriRicerca.Controls.Add(Me.txtCodScuola)
        Me.PanelFiltriRicerca.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelFiltriRicerca.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelFiltriRicerca.Location = New System.Drawing.Point(2, 62)
        Me.PanelFiltriRicerca.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelFiltriRicerca.Name = "PanelFiltriRicerca"
        Me.PanelFiltriRicerca.Size = New System.Drawing.Size(1218, 96)
        Me.PanelFiltriRicerca.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelFiltriRicerca.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelFiltriRicerca.Style.BackgroundImagePosition = DevComponents.DotNetBar.eBackgroundImagePosition.Tile
        Me.PanelFiltriRicerca.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelFiltriRicerca.Style.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.PanelFiltriRicerca.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelFiltriRicerca.Style.GradientAngle = 90
        Me.PanelFiltriRicerca.Style.WordWrap = True
        Me.PanelFiltriRicerca.TabIndex = 107
        Me.PanelFiltriRicerca.TitleHeight = 32
        Me.PanelFiltriRicerca.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelFiltriRicerca.TitleStyle.BackColor1.Color = System.Drawing.Color.Green
        Me.PanelFiltriRicerca.TitleStyle.BackColor2.Color = System.Drawing.Color.Green
        Me.PanelFiltriRicerca.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelFiltriRicerca.TitleStyle.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelFiltriRicerca.TitleStyle.BorderSide = CType(4, DevComponents.DotNetBar.eBorderSide)
        Me.PanelFiltriRicerca.TitleStyle.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelFiltriRicerca.TitleStyle.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelFiltriRicerca.TitleStyle.GradientAngle = 90
        Me.PanelFiltriRicerca.TitleText = "Filtri Di ricerca  Elenco Scuole"
        '
        'TxtIstituto
        '
        Me.TxtIstituto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIstituto.BackColor = System.Drawing.Color.White
        Me.TxtIstituto.Border.Class = "TextBoxBorder"
        Me.TxtIstituto.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtIstituto.ButtonCustom.Image = CType(resources.GetObject("TxtIstituto.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtIstituto.ButtonCustom.Tooltip = ""
        Me.TxtIstituto.ButtonCustom.Visible = True
        Me.TxtIstituto.ButtonCustom2.Tooltip = ""
        Me.TxtIstituto.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIstituto.FocusHighlightEnabled = True
        Me.TxtIstituto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIstituto.ForeColor = System.Drawing.Color.Black
        Me.TxtIstituto.HideSelection = False
        Me.TxtIstituto.Location = New System.Drawing.Point(133, 36)
        Me.TxtIstituto.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIstituto.Name = "TxtIstituto"
        Me.TxtIstituto.Size = New System.Drawing.Size(154, 26)
        Me.TxtIstituto.TabIndex = 1
        Me.TxtIstituto.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtIstituto.WatermarkText = "Ricerca per Sede e Plesso"
        '
        'Label_RicercaIstituto
        '
        Me.Label_RicercaIstituto.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaIstituto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaIstituto.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaIstituto.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaIstituto.Location = New System.Drawing.Point(4, 37)
        Me.Label_RicercaIstituto.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaIstituto.Name = "Label_RicercaIstituto"
        Me.Label_RicercaIstituto.Size = New System.Drawing.Size(121, 24)
        Me.Label_RicercaIstituto.TabIndex = 12
        Me.Label_RicercaIstituto.Text = "Denominazione"
        Me.Label_RicercaIstituto.TextAlignment = System.Drawing.StringAlignment.Far
        Me.Label_RicercaIstituto.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'Label_RicercaProvincia
        '
        Me.Label_RicercaProvincia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_RicercaProvincia.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaProvincia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaProvincia.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.Label_RicercaProvincia.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaProvincia.Location = New System.Drawing.Point(619, 37)
        Me.Label_RicercaProvincia.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaProvincia.Name = "Label_RicercaProvincia"
        Me.Label_RicercaProvincia.PaddingRight = 3
        Me.Label_RicercaProvincia.Size = New System.Drawing.Size(72, 24)
        Me.Label_RicercaProvincia.TabIndex = 155
        Me.Label_RicercaProvincia.Text = "Provincia"
        Me.Label_RicercaProvincia.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_Ricerca_Province
        '
        Me.Text_Ricerca_Province.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Ricerca_Province.BackColor = System.Drawing.Color.White
        Me.Text_Ricerca_Province.Border.Class = "TextBoxBorder"
        Me.Text_Ricerca_Province.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Ricerca_Province.ButtonCustom.Image = CType(resources.GetObject("Text_Ricerca_Province.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Ricerca_Province.ButtonCustom.Tooltip = ""
        Me.Text_Ricerca_Province.ButtonCustom.Visible = True
        Me.Text_Ricerca_Province.ButtonCustom2.Tooltip = ""
        Me.Text_Ricerca_Province.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Ricerca_Province.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Ricerca_Province.FocusHighlightEnabled = True
        Me.Text_Ricerca_Province.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Ricerca_Province.ForeColor = System.Drawing.Color.Black
        Me.Text_Ricerca_Province.HideSelection = False
        Me.Text_Ricerca_Province.Location = New System.Drawing.Point(697, 36)
        Me.Text_Ricerca_Province.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Ricerca_Province.Name = "Text_Ricerca_Province"
        Me.Text_Ricerca_Province.Size = New System.Drawing.Size(187, 26)
        Me.Text_Ricerca_Province.TabIndex = 3
        Me.Text_Ricerca_Province.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Ricerca_Province.WatermarkText = "Ricerca per Provincia"
        '
        'TxtSubAgenzia
        '
        Me.TxtSubAgenzia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSubAgenzia.BackColor = System.Drawing.Color.White
        Me.TxtSubAgenzia.Border.Class = "TextBoxBorder"
        Me.TxtSubAgenzia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtSubAgenzia.ButtonCustom.Image = CType(resources.GetObject("TxtSubAgenzia.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtSubAgenzia.ButtonCustom.Tooltip = ""
        Me.TxtSubAgenzia.ButtonCustom.Visible = True
        Me.TxtSubAgenzia.ButtonCustom2.Tooltip = ""
        Me.TxtSubAgenzia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSubAgenzia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSubAgenzia.FocusHighlightEnabled = True
        Me.TxtSubAgenzia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSubAgenzia.ForeColor = System.Drawing.Color.Black
        Me.TxtSubAgenzia.HideSelection = False
        Me.TxtSubAgenzia.Location = New System.Drawing.Point(737, 64)
        Me.TxtSubAgenzia.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSubAgenzia.MaxLength = 10
        Me.TxtSubAgenzia.Name = "TxtSubAgenzia"
        Me.TxtSubAgenzia.Size = New System.Drawing.Size(470, 26)
        Me.TxtSubAgenzia.TabIndex = 7
        Me.TxtSubAgenzia.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtSubAgenzia.WatermarkText = "-- SELEZIONARE AGENTE --"
        '
        'txtCodSubAgenzia
        '
        Me.txtCodSubAgenzia.BackColor = System.Drawing.Color.White
        Me.txtCodSubAgenzia.Border.Class = "TextBoxBorder"
        Me.txtCodSubAgenzia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodSubAgenzia.ButtonCustom.Tooltip = ""
        Me.txtCodSubAgenzia.ButtonCustom2.Enabled = False
        Me.txtCodSubAgenzia.ButtonCustom2.Tooltip = ""
        Me.txtCodSubAgenzia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodSubAgenzia.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodSubAgenzia.FocusHighlightEnabled = True
        Me.txtCodSubAgenzia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodSubAgenzia.ForeColor = System.Drawing.Color.Black
        Me.txtCodSubAgenzia.HideSelection = False
        Me.txtCodSubAgenzia.Location = New System.Drawing.Point(697, 64)
        Me.txtCodSubAgenzia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodSubAgenzia.MaxLength = 10
        Me.txtCodSubAgenzia.Name = "txtCodSubAgenzia"
        Me.txtCodSubAgenzia.ReadOnly = True
        Me.txtCodSubAgenzia.Size = New System.Drawing.Size(32, 26)
        Me.txtCodSubAgenzia.TabIndex = 207
        Me.txtCodSubAgenzia.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Location = New System.Drawing.Point(603, 64)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(88, 24)
        Me.LabelX1.TabIndex = 158
        Me.LabelX1.Text = "Sub Agente"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_Ricerca_TipoScuola
        '
        Me.Text_Ricerca_TipoScuola.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Ricerca_TipoScuola.BackColor = System.Drawing.Color.White
        Me.Text_Ricerca_TipoScuola.Border.Class = "TextBoxBorder"
        Me.Text_Ricerca_TipoScuola.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Ricerca_TipoScuola.ButtonCustom.Image = CType(resources.GetObject("Text_Ricerca_TipoScuola.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Ricerca_TipoScuola.ButtonCustom.Tooltip = ""
        Me.Text_Ricerca_TipoScuola.ButtonCustom.Visible = True
        Me.Text_Ricerca_TipoScuola.ButtonCustom2.Tooltip = ""
        Me.Text_Ricerca_TipoScuola.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Ricerca_TipoScuola.FocusHighlightEnabled = True
        Me.Text_Ricerca_TipoScuola.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Ricerca_TipoScuola.ForeColor = System.Drawing.Color.Black
        Me.Text_Ricerca_TipoScuola.HideSelection = False
        Me.Text_Ricerca_TipoScuola.Location = New System.Drawing.Point(990, 36)
        Me.Text_Ricerca_TipoScuola.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Ricerca_TipoScuola.Name = "Text_Ricerca_TipoScuola"
        Me.Text_Ricerca_TipoScuola.Size = New System.Drawing.Size(217, 26)
        Me.Text_Ricerca_TipoScuola.TabIndex = 4
        Me.Text_Ricerca_TipoScuola.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Ricerca_TipoScuola.WatermarkText = "Ricerca per Tipo Scuola"
        '
        'Label_RicercaTipoIstituto
        '
        Me.Label_RicercaTipoIstituto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_RicercaTipoIstituto.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaTipoIstituto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaTipoIstituto.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaTipoIstituto.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaTipoIstituto.Location = New System.Drawing.Point(892, 37)
        Me.Label_RicercaTipoIstituto.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaTipoIstituto.Name = "Label_RicercaTipoIstituto"
        Me.Label_RicercaTipoIstituto.Size = New System.Drawing.Size(89, 24)
        Me.Label_RicercaTipoIstituto.TabIndex = 156
        Me.Label_RicercaTipoIstituto.Text = "Tipo Scuola"
        '
        'txtCodSede
        '
        Me.txtCodSede.BackColor = System.Drawing.Color.White
        Me.txtCodSede.Border.Class = "TextBoxBorder"
        Me.txtCodSede.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodSede.ButtonCustom.Image = CType(resources.GetObject("txtCodSede.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtCodSede.ButtonCustom.Tooltip = ""
        Me.txtCodSede.ButtonCustom.Visible = True
        Me.txtCodSede.ButtonCustom2.Tooltip = ""
        Me.txtCodSede.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodSede.FocusHighlightEnabled = True
        Me.txtCodSede.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodSede.ForeColor = System.Drawing.Color.Black
        Me.txtCodSede.HideSelection = False
        Me.txtCodSede.Location = New System.Drawing.Point(87, 66)
        Me.txtCodSede.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodSede.MaxLength = 10
        Me.txtCodSede.Name = "txtCodSede"
        Me.txtCodSede.Size = New System.Drawing.Size(200, 26)
        Me.txtCodSede.TabIndex = 5
        Me.txtCodSede.WatermarkColor = System.Drawing.Color.Gray
        Me.txtCodSede.WatermarkText = "Ricerca per Cod. Sede"
        '
        'Label_RicercaCodSede
        '
        Me.Label_RicercaCodSede.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaCodSede.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaCodSede.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaCodSede.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaCodSede.Location = New System.Drawing.Point(4, 66)
        Me.Label_RicercaCodSede.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaCodSede.Name = "Label_RicercaCodSede"
        Me.Label_RicercaCodSede.Size = New System.Drawing.Size(80, 24)
        Me.Label_RicercaCodSede.TabIndex = 14
        Me.Label_RicercaCodSede.Text = "Cod. Sede"
        Me.Label_RicercaCodSede.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_Ricerca_Comuni
        '
        Me.Text_Ricerca_Comuni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Ricerca_Comuni.BackColor = System.Drawing.Color.White
        Me.Text_Ricerca_Comuni.Border.Class = "TextBoxBorder"
        Me.Text_Ricerca_Comuni.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Ricerca_Comuni.ButtonCustom.Image = CType(resources.GetObject("Text_Ricerca_Comuni.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Ricerca_Comuni.ButtonCustom.Tooltip = ""
        Me.Text_Ricerca_Comuni.ButtonCustom.Visible = True
        Me.Text_Ricerca_Comuni.ButtonCustom2.Tooltip = ""
        Me.Text_Ricerca_Comuni.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Ricerca_Comuni.FocusHighlightEnabled = True
        Me.Text_Ricerca_Comuni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Ricerca_Comuni.ForeColor = System.Drawing.Color.Black
        Me.Text_Ricerca_Comuni.HideSelection = False
        Me.Text_Ricerca_Comuni.Location = New System.Drawing.Point(392, 36)
        Me.Text_Ricerca_Comuni.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Ricerca_Comuni.Name = "Text_Ricerca_Comuni"
        Me.Text_Ricerca_Comuni.Size = New System.Drawing.Size(203, 26)
        Me.Text_Ricerca_Comuni.TabIndex = 2
        Me.Text_Ricerca_Comuni.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Ricerca_Comuni.WatermarkText = "Ricerca per Comune Scuola"
        '
        'Label_RicercaComune
        '
        Me.Label_RicercaComune.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_RicercaComune.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaComune.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaComune.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaComune.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaComune.Location = New System.Drawing.Point(307, 37)
        Me.Label_RicercaComune.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaComune.Name = "Label_RicercaComune"
        Me.Label_RicercaComune.PaddingRight = 3
        Me.Label_RicercaComune.Size = New System.Drawing.Size(77, 24)
        Me.Label_RicercaComune.TabIndex = 10
        Me.Label_RicercaComune.Text = "Comune"
        Me.Label_RicercaComune.TextAlignment = System.Drawing.StringAlignment.Far
        Me.Label_RicercaComune.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'label_RicercaCodScuola
        '
        Me.label_RicercaCodScuola.BackColor = System.Drawing.Color.Transparent
        Me.label_RicercaCodScuola.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_RicercaCodScuola.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_RicercaCodScuola.ForeColor = System.Drawing.Color.DarkGreen
        Me.label_RicercaCodScuola.Location = New System.Drawing.Point(295, 67)
        Me.label_RicercaCodScuola.Margin = New System.Windows.Forms.Padding(4)
        Me.label_RicercaCodScuola.Name = "label_RicercaCodScuola"
        Me.label_RicercaCodScuola.Size = New System.Drawing.Size(89, 24)
        Me.label_RicercaCodScuola.TabIndex = 8
        Me.label_RicercaCodScuola.Text = "Cod. Scuola"
        '
        'txtCodScuola
        '
        Me.txtCodScuola.BackColor = System.Drawing.Color.White
        Me.txtCodScuola.Border.Class = "TextBoxBorder"
        Me.txtCodScuola.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodScuola.ButtonCustom.Image = CType(resources.GetObject("txtCodScuola.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtCodScuola.ButtonCustom.Tooltip = ""
        Me.txtCodScuola.ButtonCustom.Visible = True
        Me.txtCodScuola.ButtonCustom2.Tooltip = ""
        Me.txtCodScuola.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodScuola.FocusHighlightEnabled = True
        Me.txtCodScuola.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodScuola.ForeColor = System.Drawing.Color.Black
        Me.txtCodScuola.HideSelection = False
        Me.txtCodScuola.Location = New System.Drawing.Point(392, 66)
        Me.txtCodScuola.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodScuola.MaxLength = 10
        Me.txtCodScuola.Name = "txtCodScuola"
        Me.txtCodScuola.Size = New System.Drawing.Size(203, 26)
        Me.txtCodScuola.TabIndex = 6
        Me.txtCodScuola.WatermarkColor = System.Drawing.Color.Gray
        Me.txtCodScuola.WatermarkText = "Ricerca per Cod. Scuola"
        '
        'Ck_Report_Tipo_A
        '
        Me.Ck_Report_Tipo_A.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Report_Tipo_A.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Report_Tipo_A.Checked = True
        Me.Ck_Report_Tipo_A.CheckSignSize = New System.Drawing.Size(18, 18)
        Me.Ck_Report_Tipo_A.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Report_Tipo_A.CheckValue = "Y"
        Me.Ck_Report_Tipo_A.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Report_Tipo_A.Location = New System.Drawing.Point(648, 3)
        Me.Ck_Report_Tipo_A.Name = "Ck_Report_Tipo_A"
        Me.Ck_Report_Tipo_A.Size = New System.Drawing.Size(136, 23)
        Me.Ck_Report_Tipo_A.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Report_Tipo_A.TabIndex = 111
        Me.Ck_Report_Tipo_A.Text = "Report Tipo A"
        Me.Ck_Report_Tipo_A.TextColor = System.Drawing.Color.DarkGreen
        '
        'ck_Report_Tipo_B
        '
        Me.ck_Report_Tipo_B.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_Report_Tipo_B.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_Report_Tipo_B.CheckSignSize = New System.Drawing.Size(18, 18)
        Me.ck_Report_Tipo_B.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_Report_Tipo_B.Location = New System.Drawing.Point(648, 32)
        Me.ck_Report_Tipo_B.Name = "ck_Report_Tipo_B"
        Me.ck_Report_Tipo_B.Size = New System.Drawing.Size(131, 23)
        Me.ck_Report_Tipo_B.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_Report_Tipo_B.TabIndex = 110
        Me.ck_Report_Tipo_B.Text = "Report Tipo B"
        Me.ck_Report_Tipo_B.TextColor = System.Drawing.Color.Red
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
        Me.cmdEsci.ImageTextSpacing = 10
        Me.cmdEsci.Location = New System.Drawing.Point(1081, 3)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(138, 54)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 109
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'cmdStampaTutteLeScuole
        '
        Me.cmdStampaTutteLeScuole.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdStampaTutteLeScuole.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdStampaTutteLeScuole.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStampaTutteLeScuole.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStampaTutteLeScuole.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdStampaTutteLeScuole.HoverImage = CType(resources.GetObject("cmdStampaTutteLeScuole.HoverImage"), System.Drawing.Image)
        Me.cmdStampaTutteLeScuole.Image = CType(resources.GetObject("cmdStampaTutteLeScuole.Image"), System.Drawing.Image)
        Me.cmdStampaTutteLeScuole.ImageTextSpacing = 3
        Me.cmdStampaTutteLeScuole.Location = New System.Drawing.Point(319, 3)
        Me.cmdStampaTutteLeScuole.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdStampaTutteLeScuole.Name = "cmdStampaTutteLeScuole"
        Me.cmdStampaTutteLeScuole.Size = New System.Drawing.Size(157, 52)
        Me.cmdStampaTutteLeScuole.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdStampaTutteLeScuole.TabIndex = 106
        Me.cmdStampaTutteLeScuole.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tutte le Scuole"
        Me.cmdStampaTutteLeScuole.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.cmdStampaTutteLeScuole.TextColor = System.Drawing.SystemColors.Highlight
        '
        'cmdStampaScuola
        '
        Me.cmdStampaScuola.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdStampaScuola.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdStampaScuola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStampaScuola.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStampaScuola.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdStampaScuola.HoverImage = CType(resources.GetObject("cmdStampaScuola.HoverImage"), System.Drawing.Image)
        Me.cmdStampaScuola.Image = CType(resources.GetObject("cmdStampaScuola.Image"), System.Drawing.Image)
        Me.cmdStampaScuola.ImageTextSpacing = 3
        Me.cmdStampaScuola.Location = New System.Drawing.Point(1, 3)
        Me.cmdStampaScuola.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdStampaScuola.Name = "cmdStampaScuola"
        Me.cmdStampaScuola.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.cmdStampaScuola.Size = New System.Drawing.Size(157, 52)
        Me.cmdStampaScuola.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdStampaScuola.TabIndex = 105
        Me.cmdStampaScuola.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Scuola"
        Me.cmdStampaScuola.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.cmdStampaScuola.TextColor = System.Drawing.SystemColors.Highlight
        '
        'cmdStampaclasse
        '
        Me.cmdStampaclasse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdStampaclasse.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdStampaclasse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStampaclasse.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStampaclasse.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdStampaclasse.HoverImage = CType(resources.GetObject("cmdStampaclasse.HoverImage"), System.Drawing.Image)
        Me.cmdStampaclasse.Image = CType(resources.GetObject("cmdStampaclasse.Image"), System.Drawing.Image)
        Me.cmdStampaclasse.ImageTextSpacing = 3
        Me.cmdStampaclasse.Location = New System.Drawing.Point(160, 3)
        Me.cmdStampaclasse.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdStampaclasse.Name = "cmdStampaclasse"
        Me.cmdStampaclasse.Size = New System.Drawing.Size(157, 52)
        Me.cmdStampaclasse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdStampaclasse.TabIndex = 104
        Me.cmdStampaclasse.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Classe"
        Me.cmdStampaclasse.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.cmdStampaclasse.TextColor = System.Drawing.SystemColors.Highlight
        '
        'DgvOggetto
        '
        Me.DgvOggetto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvOggetto.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.DgvOggetto.BackColorEvenRows = System.Drawing.Color.White
        Me.DgvOggetto.BackColorOddRows = System.Drawing.Color.White
        Me.DgvOggetto.BackgroundImage = CType(resources.GetObject("DgvOggetto.BackgroundImage"), System.Drawing.Image)
        Me.DgvOggetto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DgvOggetto.BorderColor = System.Drawing.Color.Blue
        Me.DgvOggetto.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched3D
        Me.DgvOggetto.DefaultAutoGroupRow.Expanded = False
        Me.DgvOggetto.DefaultAutoGroupRow.Height = 23
        Me.DgvOggetto.DefaultRow.Height = 23
        Me.DgvOggetto.DefaultRow.NormalCellHeight = 23
        Me.DgvOggetto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.DgvOggetto.GridLines.ExtendMode = EvteRio.Windows.iGridLib.iGGridLinesMode.Both
        Me.DgvOggetto.GridLines.Mode = EvteRio.Windows.iGridLib.iGGridLinesMode.Vertical
        Me.DgvOggetto.GroupBox.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DgvOggetto.GroupBox.ColHdrBorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DgvOggetto.GroupBox.Visible = True
        Me.DgvOggetto.GroupRowLevelStyles = New EvteRio.Windows.iGridLib.iGCellStyle() {Me.IGCellStyleDesign1}
        Me.DgvOggetto.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.DgvOggetto.Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOggetto.Header.ForeColor = System.Drawing.Color.Blue
        Me.DgvOggetto.Header.Height = 26
        Me.DgvOggetto.Header.HGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.Header.SeparatingLine = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.DgvOggetto.Location = New System.Drawing.Point(2, 27)
        Me.DgvOggetto.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvOggetto.Name = "DgvOggetto"
        Me.DgvOggetto.ReadOnly = True
        Me.DgvOggetto.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.DgvOggetto.RowHeader.Visible = True
        Me.DgvOggetto.RowHeader.Width = 30
        Me.DgvOggetto.RowMode = True
        Me.DgvOggetto.RowModeHasCurCell = True
        Me.DgvOggetto.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.SingleRow
        Me.DgvOggetto.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.DgvOggetto.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.DgvOggetto.ScrollGroupRows = True
        Me.DgvOggetto.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DgvOggetto.SelCellsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvOggetto.SelRowsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Size = New System.Drawing.Size(530, 351)
        Me.DgvOggetto.TabIndex = 84
        Me.DgvOggetto.UIStrings.GroupBoxHintText = "Trascina qui una colonna per ottenere un raggruppamento"
        Me.DgvOggetto.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.DgvOggetto.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.DgvOggetto.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, CType(6, EvteRio.Windows.iGridLib.iGActions), 4, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, CType(0, EvteRio.Windows.iGridLib.iGActions), 1, "Vai alla riga successiva", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, CType(3, EvteRio.Windows.iGridLib.iGActions), 0, "Vai alla riga precedente", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, CType(8, EvteRio.Windows.iGridLib.iGActions), 5, "Vai All'ultima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, CType(16, EvteRio.Windows.iGridLib.iGActions), 2, "Espandi Tutto", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, CType(17, EvteRio.Windows.iGridLib.iGActions), 3, "Collassa Tutto", True, Nothing)})
        Me.DgvOggetto.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'IGCellStyleDesign1
        '
        Me.IGCellStyleDesign1.BackColor = System.Drawing.Color.Silver
        Me.IGCellStyleDesign1.Flags = CType((EvteRio.Windows.iGridLib.iGCellFlags.DisplayText Or EvteRio.Windows.iGridLib.iGCellFlags.DisplayImage), EvteRio.Windows.iGridLib.iGCellFlags)
        Me.IGCellStyleDesign1.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGCellStyleDesign1.ForeColor = System.Drawing.Color.MediumBlue
        '
        'ImageListGriglia
        '
        Me.ImageListGriglia.Images.AddRange(Global.CALRIRIA.ObtaFen.My.Resources.Resources.ImmaginiVuote(6))
        Me.ImageListGriglia.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListGriglia.Images.SetKeyName(0, "Circled Up 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(1, "Circled Down 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(2, "Expand-16.png")
        Me.ImageListGriglia.Images.SetKeyName(3, "Collapse-16.png")
        Me.ImageListGriglia.Images.SetKeyName(4, "icons8-segno-a-v-sù-16.png")
        Me.ImageListGriglia.Images.SetKeyName(5, "icons8-segno-a-v-giù-16.png")
        '
        'LabelElencoScuole
        '
        Me.LabelElencoScuole.BackColor = System.Drawing.Color.Transparent
        Me.LabelElencoScuole.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelElencoScuole.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelElencoScuole.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelElencoScuole.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelElencoScuole.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelElencoScuole.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelElencoScuole.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelElencoScuole.Image = CType(resources.GetObject("LabelElencoScuole.Image"), System.Drawing.Image)
        Me.LabelElencoScuole.ImageTextSpacing = 5
        Me.LabelElencoScuole.Location = New System.Drawing.Point(0, 0)
        Me.LabelElencoScuole.Name = "LabelElencoScuole"
        Me.LabelElencoScuole.Size = New System.Drawing.Size(530, 25)
        Me.LabelElencoScuole.TabIndex = 103
        Me.LabelElencoScuole.Text = "ELENCO SCUOLE"
        '
        'cmdAddModPrevIscritti
        '
        Me.cmdAddModPrevIscritti.FontItalic = True
        Me.cmdAddModPrevIscritti.ForeColor = System.Drawing.Color.Navy
        Me.cmdAddModPrevIscritti.HotFontBold = True
        Me.cmdAddModPrevIscritti.HotForeColor = System.Drawing.Color.Navy
        Me.cmdAddModPrevIscritti.Image = CType(resources.GetObject("cmdAddModPrevIscritti.Image"), System.Drawing.Image)
        Me.cmdAddModPrevIscritti.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.cmdAddModPrevIscritti.Name = "cmdAddModPrevIscritti"
        Me.cmdAddModPrevIscritti.Text = "Modello Previsione Iscritti"
        '
        'cmdAddModelloPag
        '
        Me.cmdAddModelloPag.FontItalic = True
        Me.cmdAddModelloPag.ForeColor = System.Drawing.Color.Navy
        Me.cmdAddModelloPag.HotFontBold = True
        Me.cmdAddModelloPag.HotForeColor = System.Drawing.Color.Navy
        Me.cmdAddModelloPag.Image = CType(resources.GetObject("cmdAddModelloPag.Image"), System.Drawing.Image)
        Me.cmdAddModelloPag.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.cmdAddModelloPag.Name = "cmdAddModelloPag"
        Me.cmdAddModelloPag.Text = "Modello Pagamento"
        '
        'cmdAddAltro
        '
        Me.cmdAddAltro.FontItalic = True
        Me.cmdAddAltro.ForeColor = System.Drawing.Color.Navy
        Me.cmdAddAltro.HotFontBold = True
        Me.cmdAddAltro.HotForeColor = System.Drawing.Color.Navy
        Me.cmdAddAltro.Image = CType(resources.GetObject("cmdAddAltro.Image"), System.Drawing.Image)
        Me.cmdAddAltro.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.cmdAddAltro.Name = "cmdAddAltro"
        Me.cmdAddAltro.Text = "Altro"
        '
        'ButtonItemSmallIcon
        '
        Me.ButtonItemSmallIcon.AutoCheckOnClick = True
        Me.ButtonItemSmallIcon.Name = "ButtonItemSmallIcon"
        Me.ButtonItemSmallIcon.OptionGroup = "VIEW"
        Me.ButtonItemSmallIcon.Text = "Icone piccole"
        '
        'ButtonItemList
        '
        Me.ButtonItemList.AutoCheckOnClick = True
        Me.ButtonItemList.Name = "ButtonItemList"
        Me.ButtonItemList.OptionGroup = "VIEW"
        Me.ButtonItemList.Text = "Elenco"
        '
        'ButtonItemDetails
        '
        Me.ButtonItemDetails.AutoCheckOnClick = True
        Me.ButtonItemDetails.Name = "ButtonItemDetails"
        Me.ButtonItemDetails.OptionGroup = "VIEW"
        Me.ButtonItemDetails.Text = "Dettagli"
        '
        'barRightDockSite
        '
        Me.barRightDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barRightDockSite.BackColor = System.Drawing.Color.Green
        Me.barRightDockSite.BackColor2 = System.Drawing.Color.Green
        Me.barRightDockSite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.barRightDockSite.Dock = System.Windows.Forms.DockStyle.Right
        Me.barRightDockSite.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.barRightDockSite.Location = New System.Drawing.Point(1222, 0)
        Me.barRightDockSite.Name = "barRightDockSite"
        Me.barRightDockSite.Size = New System.Drawing.Size(0, 542)
        Me.barRightDockSite.TabIndex = 105
        Me.barRightDockSite.TabStop = False
        '
        'DockSiteMappa
        '
        Me.DockSiteMappa.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSiteMappa.BackColor = System.Drawing.Color.Green
        Me.DockSiteMappa.BackColor2 = System.Drawing.Color.Green
        Me.DockSiteMappa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.DockSiteMappa.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSiteMappa.Location = New System.Drawing.Point(205, 0)
        Me.DockSiteMappa.Name = "DockSiteMappa"
        Me.DockSiteMappa.Size = New System.Drawing.Size(0, 163)
        Me.DockSiteMappa.TabIndex = 104
        Me.DockSiteMappa.TabStop = False
        '
        'IGridElencoLibri
        '
        Me.IGridElencoLibri.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGridElencoLibri.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.IGridElencoLibri.BackColor = System.Drawing.Color.White
        Me.IGridElencoLibri.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridElencoLibri.BackColorOddRows = System.Drawing.Color.White
        Me.IGridElencoLibri.BackgroundImage = CType(resources.GetObject("IGridElencoLibri.BackgroundImage"), System.Drawing.Image)
        Me.IGridElencoLibri.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IGridElencoLibri.BorderColor = System.Drawing.Color.Orange
        Me.IGridElencoLibri.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched3D
        Me.IGridElencoLibri.DefaultAutoGroupRow.Expanded = False
        Me.IGridElencoLibri.DefaultAutoGroupRow.Height = 23
        Me.IGridElencoLibri.DefaultRow.Height = 23
        Me.IGridElencoLibri.DefaultRow.NormalCellHeight = 23
        Me.IGridElencoLibri.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.IGridElencoLibri.GridLines.ExtendMode = EvteRio.Windows.iGridLib.iGGridLinesMode.Both
        Me.IGridElencoLibri.GridLines.Mode = EvteRio.Windows.iGridLib.iGGridLinesMode.Vertical
        Me.IGridElencoLibri.GroupBox.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.IGridElencoLibri.GroupBox.ColHdrBorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.IGridElencoLibri.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.IGridElencoLibri.Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridElencoLibri.Header.ForeColor = System.Drawing.Color.Blue
        Me.IGridElencoLibri.Header.Height = 26
        Me.IGridElencoLibri.Header.HGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridElencoLibri.Header.SeparatingLine = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridElencoLibri.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridElencoLibri.Location = New System.Drawing.Point(4, 107)
        Me.IGridElencoLibri.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridElencoLibri.Name = "IGridElencoLibri"
        Me.IGridElencoLibri.ReadOnly = True
        Me.IGridElencoLibri.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.IGridElencoLibri.RowHeader.Visible = True
        Me.IGridElencoLibri.RowHeader.Width = 30
        Me.IGridElencoLibri.RowMode = True
        Me.IGridElencoLibri.RowModeHasCurCell = True
        Me.IGridElencoLibri.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.IGridElencoLibri.ScrollGroupRows = True
        Me.IGridElencoLibri.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridElencoLibri.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridElencoLibri.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridElencoLibri.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridElencoLibri.Size = New System.Drawing.Size(399, 275)
        Me.IGridElencoLibri.TabIndex = 106
        Me.IGridElencoLibri.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridElencoLibri.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridElencoLibri.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridElencoLibri.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, CType(6, EvteRio.Windows.iGridLib.iGActions), -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, CType(8, EvteRio.Windows.iGridLib.iGActions), -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridElencoLibri.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'lblelencoLibri
        '
        Me.lblelencoLibri.BackColor = System.Drawing.Color.Transparent
        Me.lblelencoLibri.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblelencoLibri.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.lblelencoLibri.BackgroundStyle.BorderBottomWidth = 1
        Me.lblelencoLibri.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblelencoLibri.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblelencoLibri.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblelencoLibri.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblelencoLibri.Image = CType(resources.GetObject("lblelencoLibri.Image"), System.Drawing.Image)
        Me.lblelencoLibri.Location = New System.Drawing.Point(0, 0)
        Me.lblelencoLibri.Name = "lblelencoLibri"
        Me.lblelencoLibri.Size = New System.Drawing.Size(408, 25)
        Me.lblelencoLibri.TabIndex = 105
        Me.lblelencoLibri.Text = "Elenco Adozioni : ---"
        '
        'IGridMappa
        '
        Me.IGridMappa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGridMappa.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.IGridMappa.BackColorEvenRows = System.Drawing.Color.White
        Me.IGridMappa.BackColorOddRows = System.Drawing.Color.White
        Me.IGridMappa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IGridMappa.BorderColor = System.Drawing.Color.Green
        Me.IGridMappa.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Etched3D
        Me.IGridMappa.DefaultAutoGroupRow.Expanded = False
        Me.IGridMappa.DefaultAutoGroupRow.Height = 23
        Me.IGridMappa.DefaultRow.Height = 23
        Me.IGridMappa.DefaultRow.NormalCellHeight = 23
        Me.IGridMappa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.IGridMappa.GridLines.ExtendMode = EvteRio.Windows.iGridLib.iGGridLinesMode.Both
        Me.IGridMappa.GridLines.Mode = EvteRio.Windows.iGridLib.iGGridLinesMode.Vertical
        Me.IGridMappa.GroupBox.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.IGridMappa.GroupBox.ColHdrBorderColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.IGridMappa.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.IGridMappa.Header.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGridMappa.Header.ForeColor = System.Drawing.Color.Blue
        Me.IGridMappa.Header.Height = 26
        Me.IGridMappa.Header.HGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridMappa.Header.SeparatingLine = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridMappa.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridMappa.Location = New System.Drawing.Point(2, 49)
        Me.IGridMappa.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridMappa.Name = "IGridMappa"
        Me.IGridMappa.ReadOnly = True
        Me.IGridMappa.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.IGridMappa.RowHeader.Visible = True
        Me.IGridMappa.RowHeader.Width = 30
        Me.IGridMappa.RowMode = True
        Me.IGridMappa.RowModeHasCurCell = True
        Me.IGridMappa.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Style3D
        Me.IGridMappa.ScrollGroupRows = True
        Me.IGridMappa.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridMappa.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridMappa.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridMappa.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridMappa.Size = New System.Drawing.Size(263, 235)
        Me.IGridMappa.TabIndex = 105
        Me.IGridMappa.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridMappa.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridMappa.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridMappa.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, CType(6, EvteRio.Windows.iGridLib.iGActions), -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, CType(8, EvteRio.Windows.iGridLib.iGActions), -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridMappa.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'lblMappaScuola
        '
        Me.lblMappaScuola.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMappaScuola.BackColor = System.Drawing.Color.Transparent
        Me.lblMappaScuola.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblMappaScuola.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.lblMappaScuola.BackgroundStyle.BorderBottomWidth = 1
        Me.lblMappaScuola.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblMappaScuola.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMappaScuola.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMappaScuola.Image = CType(resources.GetObject("lblMappaScuola.Image"), System.Drawing.Image)
        Me.lblMappaScuola.ImageTextSpacing = 5
        Me.lblMappaScuola.Location = New System.Drawing.Point(0, 0)
        Me.lblMappaScuola.Name = "lblMappaScuola"
        Me.lblMappaScuola.Size = New System.Drawing.Size(212, 48)
        Me.lblMappaScuola.TabIndex = 104
        Me.lblMappaScuola.Text = "Mappa Classi : ---"
        '
        'Panel_TOP
        '
        Me.Panel_TOP.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TOP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_TOP.Controls.Add(Me.cmdStampaFoglioSc_Toscana)
        Me.Panel_TOP.Controls.Add(Me.GroupBox1)
        Me.Panel_TOP.Controls.Add(Me.Ck_StampaCopertina)
        Me.Panel_TOP.Controls.Add(Me.cmdEsci)
        Me.Panel_TOP.Controls.Add(Me.Ck_Report_Tipo_A)
        Me.Panel_TOP.Controls.Add(Me.PanelFiltriRicerca)
        Me.Panel_TOP.Controls.Add(Me.ck_Report_Tipo_B)
        Me.Panel_TOP.Controls.Add(Me.cmdStampaScuola)
        Me.Panel_TOP.Controls.Add(Me.cmdStampaclasse)
        Me.Panel_TOP.Controls.Add(Me.cmdStampaTutteLeScuole)
        Me.Panel_TOP.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_TOP.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TOP.Name = "Panel_TOP"
        Me.Panel_TOP.Size = New System.Drawing.Size(1222, 160)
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
        Me.Panel_TOP.TabIndex = 108
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ck_RaggrSede)
        Me.GroupBox1.Controls.Add(Me.ck_raggr_DataProt)
        Me.GroupBox1.Location = New System.Drawing.Point(931, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(142, 54)
        Me.GroupBox1.TabIndex = 113
        Me.GroupBox1.TabStop = False
        '
        'ck_RaggrSede
        '
        Me.ck_RaggrSede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck_RaggrSede.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_RaggrSede.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_RaggrSede.Checked = True
        Me.ck_RaggrSede.CheckSignSize = New System.Drawing.Size(18, 18)
        Me.ck_RaggrSede.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_RaggrSede.CheckValue = "Y"
        Me.ck_RaggrSede.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_RaggrSede.Location = New System.Drawing.Point(0, 2)
        Me.ck_RaggrSede.Name = "ck_RaggrSede"
        Me.ck_RaggrSede.Size = New System.Drawing.Size(136, 22)
        Me.ck_RaggrSede.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_RaggrSede.TabIndex = 113
        Me.ck_RaggrSede.Text = "Raggr. Sede"
        Me.ck_RaggrSede.TextColor = System.Drawing.Color.DarkGreen
        '
        'ck_raggr_DataProt
        '
        Me.ck_raggr_DataProt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck_raggr_DataProt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_raggr_DataProt.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_raggr_DataProt.CheckSignSize = New System.Drawing.Size(18, 18)
        Me.ck_raggr_DataProt.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_raggr_DataProt.Location = New System.Drawing.Point(0, 30)
        Me.ck_raggr_DataProt.Name = "ck_raggr_DataProt"
        Me.ck_raggr_DataProt.Size = New System.Drawing.Size(139, 23)
        Me.ck_raggr_DataProt.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_raggr_DataProt.TabIndex = 112
        Me.ck_raggr_DataProt.Text = "Raggr. Data Arrivo"
        Me.ck_raggr_DataProt.TextColor = System.Drawing.Color.Red
        '
        'Ck_StampaCopertina
        '
        Me.Ck_StampaCopertina.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_StampaCopertina.CheckSignSize = New System.Drawing.Size(18, 18)
        Me.Ck_StampaCopertina.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_StampaCopertina.Location = New System.Drawing.Point(785, 3)
        Me.Ck_StampaCopertina.Name = "Ck_StampaCopertina"
        Me.Ck_StampaCopertina.Size = New System.Drawing.Size(140, 23)
        Me.Ck_StampaCopertina.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_StampaCopertina.TabIndex = 112
        Me.Ck_StampaCopertina.Text = " Copertina (NO)"
        Me.Ck_StampaCopertina.TextColor = System.Drawing.Color.Red
        '
        'Panel_lEFT
        '
        Me.Panel_lEFT.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_lEFT.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_lEFT.Controls.Add(Me.LabelElencoScuole)
        Me.Panel_lEFT.Controls.Add(Me.DgvOggetto)
        Me.Panel_lEFT.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_lEFT.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_lEFT.Location = New System.Drawing.Point(0, 160)
        Me.Panel_lEFT.Name = "Panel_lEFT"
        Me.Panel_lEFT.Size = New System.Drawing.Size(530, 382)
        Me.Panel_lEFT.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_lEFT.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_lEFT.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_lEFT.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_lEFT.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_lEFT.Style.GradientAngle = 90
        Me.Panel_lEFT.TabIndex = 109
        '
        'Panel_center
        '
        Me.Panel_center.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_center.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Panel_center.Controls.Add(Me.CmdInfoClassiCancellate)
        Me.Panel_center.Controls.Add(Me.StackPanel_AGENTI)
        Me.Panel_center.Controls.Add(Me.lblMappaScuola)
        Me.Panel_center.Controls.Add(Me.IGridMappa)
        Me.Panel_center.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_center.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel_center.Location = New System.Drawing.Point(538, 160)
        Me.Panel_center.Name = "Panel_center"
        Me.Panel_center.Size = New System.Drawing.Size(267, 382)
        Me.Panel_center.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_center.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_center.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_center.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_center.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_center.Style.GradientAngle = 90
        Me.Panel_center.TabIndex = 243
        Me.Panel_center.Text = "PanelEx1"
        '
        'CmdInfoClassiCancellate
        '
        Me.CmdInfoClassiCancellate.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdInfoClassiCancellate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdInfoClassiCancellate.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdInfoClassiCancellate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdInfoClassiCancellate.Enabled = False
        Me.CmdInfoClassiCancellate.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInfoClassiCancellate.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmdInfoClassiCancellate.Image = CType(resources.GetObject("CmdInfoClassiCancellate.Image"), System.Drawing.Image)
        Me.CmdInfoClassiCancellate.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.CmdInfoClassiCancellate.ImageTextSpacing = 1
        Me.CmdInfoClassiCancellate.Location = New System.Drawing.Point(216, 1)
        Me.CmdInfoClassiCancellate.Margin = New System.Windows.Forms.Padding(1)
        Me.CmdInfoClassiCancellate.Name = "CmdInfoClassiCancellate"
        Me.CmdInfoClassiCancellate.Size = New System.Drawing.Size(47, 47)
        Me.CmdInfoClassiCancellate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdInfoClassiCancellate.TabIndex = 258
        Me.CmdInfoClassiCancellate.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.CmdInfoClassiCancellate.TextColor = System.Drawing.SystemColors.Highlight
        Me.CmdInfoClassiCancellate.Tooltip = "Vi Sono Classi Cancellate in Questa Scuola"
        '
        'StackPanel_AGENTI
        '
        Me.StackPanel_AGENTI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StackPanel_AGENTI.Appearance.BorderColor = System.Drawing.Color.Navy
        Me.StackPanel_AGENTI.Appearance.Options.UseBorderColor = True
        Me.StackPanel_AGENTI.AutoScroll = True
        Me.StackPanel_AGENTI.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.StackPanel_AGENTI.Controls.Add(Me.LBL_SUBAGENTE)
        Me.StackPanel_AGENTI.LayoutDirection = DevExpress.Utils.Layout.StackPanelLayoutDirection.TopDown
        Me.StackPanel_AGENTI.Location = New System.Drawing.Point(0, 285)
        Me.StackPanel_AGENTI.Name = "StackPanel_AGENTI"
        Me.StackPanel_AGENTI.Size = New System.Drawing.Size(265, 94)
        Me.StackPanel_AGENTI.TabIndex = 106
        '
        'LBL_SUBAGENTE
        '
        Me.LBL_SUBAGENTE.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SUBAGENTE.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.LBL_SUBAGENTE.Appearance.Options.UseFont = True
        Me.LBL_SUBAGENTE.Appearance.Options.UseForeColor = True
        Me.LBL_SUBAGENTE.Appearance.Options.UseTextOptions = True
        Me.LBL_SUBAGENTE.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LBL_SUBAGENTE.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.LBL_SUBAGENTE.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LBL_SUBAGENTE.ImageOptions.ImageUri.Uri = "business%20objects/bo_price"
        Me.LBL_SUBAGENTE.ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.LBL_SUBAGENTE.Location = New System.Drawing.Point(9, 3)
        Me.LBL_SUBAGENTE.Name = "LBL_SUBAGENTE"
        Me.LBL_SUBAGENTE.Size = New System.Drawing.Size(247, 24)
        Me.LBL_SUBAGENTE.TabIndex = 0
        Me.LBL_SUBAGENTE.Text = "LabelControl1"
        '
        'Exp_splitter_ElencoScuole
        '
        Me.Exp_splitter_ElencoScuole.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Exp_splitter_ElencoScuole.BackColor2 = System.Drawing.Color.Empty
        Me.Exp_splitter_ElencoScuole.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.Exp_splitter_ElencoScuole.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.Exp_splitter_ElencoScuole.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Exp_splitter_ElencoScuole.ExpandableControl = Me.Panel_lEFT
        Me.Exp_splitter_ElencoScuole.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.Exp_splitter_ElencoScuole.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.Exp_splitter_ElencoScuole.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Exp_splitter_ElencoScuole.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.Exp_splitter_ElencoScuole.ForeColor = System.Drawing.Color.Black
        Me.Exp_splitter_ElencoScuole.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Exp_splitter_ElencoScuole.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.Exp_splitter_ElencoScuole.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Exp_splitter_ElencoScuole.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuBackground
        Me.Exp_splitter_ElencoScuole.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Exp_splitter_ElencoScuole.HotBackColor2 = System.Drawing.Color.Empty
        Me.Exp_splitter_ElencoScuole.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.Exp_splitter_ElencoScuole.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemCheckedBackground
        Me.Exp_splitter_ElencoScuole.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.Exp_splitter_ElencoScuole.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.Exp_splitter_ElencoScuole.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Exp_splitter_ElencoScuole.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.Exp_splitter_ElencoScuole.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Exp_splitter_ElencoScuole.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.Exp_splitter_ElencoScuole.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Exp_splitter_ElencoScuole.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuBackground
        Me.Exp_splitter_ElencoScuole.Location = New System.Drawing.Point(530, 160)
        Me.Exp_splitter_ElencoScuole.Name = "Exp_splitter_ElencoScuole"
        Me.Exp_splitter_ElencoScuole.Size = New System.Drawing.Size(8, 382)
        Me.Exp_splitter_ElencoScuole.Style = DevComponents.DotNetBar.eSplitterStyle.Office2007
        Me.Exp_splitter_ElencoScuole.TabIndex = 242
        Me.Exp_splitter_ElencoScuole.TabStop = False
        '
        'Exp_splitter_mappa
        '
        Me.Exp_splitter_mappa.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Exp_splitter_mappa.BackColor2 = System.Drawing.Color.Empty
        Me.Exp_splitter_mappa.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.Exp_splitter_mappa.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.Exp_splitter_mappa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Exp_splitter_mappa.ExpandableControl = Me.Panel_center
        Me.Exp_splitter_mappa.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.Exp_splitter_mappa.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.Exp_splitter_mappa.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Exp_splitter_mappa.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.Exp_splitter_mappa.ForeColor = System.Drawing.Color.Black
        Me.Exp_splitter_mappa.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Exp_splitter_mappa.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.Exp_splitter_mappa.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Exp_splitter_mappa.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuBackground
        Me.Exp_splitter_mappa.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.Exp_splitter_mappa.HotBackColor2 = System.Drawing.Color.Empty
        Me.Exp_splitter_mappa.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.None
        Me.Exp_splitter_mappa.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemCheckedBackground
        Me.Exp_splitter_mappa.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(75, Byte), Integer))
        Me.Exp_splitter_mappa.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.Exp_splitter_mappa.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Exp_splitter_mappa.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.Exp_splitter_mappa.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Exp_splitter_mappa.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBorder
        Me.Exp_splitter_mappa.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Exp_splitter_mappa.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.MenuBackground
        Me.Exp_splitter_mappa.Location = New System.Drawing.Point(805, 160)
        Me.Exp_splitter_mappa.Name = "Exp_splitter_mappa"
        Me.Exp_splitter_mappa.Size = New System.Drawing.Size(9, 382)
        Me.Exp_splitter_mappa.Style = DevComponents.DotNetBar.eSplitterStyle.Office2007
        Me.Exp_splitter_mappa.TabIndex = 245
        Me.Exp_splitter_mappa.TabStop = False
        '
        'Panel_Right
        '
        Me.Panel_Right.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_Right.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Panel_Right.Controls.Add(Me.CmdInfoSostituzione)
        Me.Panel_Right.Controls.Add(Me.Panel_OpzCromatriche)
        Me.Panel_Right.Controls.Add(Me.lblelencoLibri)
        Me.Panel_Right.Controls.Add(Me.IGridElencoLibri)
        Me.Panel_Right.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_Right.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Right.Location = New System.Drawing.Point(814, 160)
        Me.Panel_Right.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_Right.Name = "Panel_Right"
        Me.Panel_Right.Size = New System.Drawing.Size(408, 382)
        Me.Panel_Right.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_Right.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_Right.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_Right.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_Right.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_Right.Style.GradientAngle = 90
        Me.Panel_Right.TabIndex = 246
        Me.Panel_Right.Text = "PanelEx1"
        '
        'CmdInfoSostituzione
        '
        Me.CmdInfoSostituzione.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdInfoSostituzione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdInfoSostituzione.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdInfoSostituzione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdInfoSostituzione.Enabled = False
        Me.CmdInfoSostituzione.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdInfoSostituzione.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmdInfoSostituzione.Image = CType(resources.GetObject("CmdInfoSostituzione.Image"), System.Drawing.Image)
        Me.CmdInfoSostituzione.ImageTextSpacing = 1
        Me.CmdInfoSostituzione.Location = New System.Drawing.Point(345, 28)
        Me.CmdInfoSostituzione.Margin = New System.Windows.Forms.Padding(1)
        Me.CmdInfoSostituzione.Name = "CmdInfoSostituzione"
        Me.CmdInfoSostituzione.Size = New System.Drawing.Size(58, 71)
        Me.CmdInfoSostituzione.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdInfoSostituzione.TabIndex = 257
        Me.CmdInfoSostituzione.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.CmdInfoSostituzione.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Panel_OpzCromatriche
        '
        Me.Panel_OpzCromatriche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_OpzCromatriche.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_OpzCromatriche.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.Panel_OpzCromatriche.Controls.Add(Me.LayoutControl1)
        Me.Panel_OpzCromatriche.Controls.Add(Me.LabelX3)
        Me.Panel_OpzCromatriche.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_OpzCromatriche.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_OpzCromatriche.Location = New System.Drawing.Point(4, 25)
        Me.Panel_OpzCromatriche.Name = "Panel_OpzCromatriche"
        Me.Panel_OpzCromatriche.Size = New System.Drawing.Size(337, 75)
        Me.Panel_OpzCromatriche.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_OpzCromatriche.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_OpzCromatriche.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_OpzCromatriche.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_OpzCromatriche.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_OpzCromatriche.Style.GradientAngle = 90
        Me.Panel_OpzCromatriche.TabIndex = 256
        Me.Panel_OpzCromatriche.TabStop = True
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LayoutControl1.BackColor = System.Drawing.Color.White
        Me.LayoutControl1.Controls.Add(Me.CK_EV_RINCONFERMA)
        Me.LayoutControl1.Controls.Add(Me.CK_EV_NUOVE_ADZ)
        Me.LayoutControl1.Controls.Add(Me.CK_EV_NUOVE_ADZ_ALTRO)
        Me.LayoutControl1.Controls.Add(Me.CK_EV_LIBRI_DIGITALI)
        Me.LayoutControl1.ForeColor = System.Drawing.Color.Black
        Me.LayoutControl1.Location = New System.Drawing.Point(4, 24)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.RootGroup.Items.AddRange(New DevComponents.DotNetBar.Layout.LayoutItemBase() {Me.lc_EV_RICONFERME, Me.LC_EV_NUOVE_ADZ, Me.LC_EV_NUOVE_ADZ_ALTRI, Me.LC_EV_LIBRI_DIGITALI})
        Me.LayoutControl1.Size = New System.Drawing.Size(330, 55)
        Me.LayoutControl1.TabIndex = 180
        '
        'CK_EV_RINCONFERMA
        '
        Me.CK_EV_RINCONFERMA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_EV_RINCONFERMA.BackgroundStyle.BackColor = System.Drawing.Color.Green
        Me.CK_EV_RINCONFERMA.BackgroundStyle.BackColor2 = System.Drawing.Color.Green
        Me.CK_EV_RINCONFERMA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EV_RINCONFERMA.Checked = True
        Me.CK_EV_RINCONFERMA.CheckSignSize = New System.Drawing.Size(14, 14)
        Me.CK_EV_RINCONFERMA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_EV_RINCONFERMA.CheckValue = "Y"
        Me.CK_EV_RINCONFERMA.Location = New System.Drawing.Point(6, 6)
        Me.CK_EV_RINCONFERMA.Margin = New System.Windows.Forms.Padding(2)
        Me.CK_EV_RINCONFERMA.Name = "CK_EV_RINCONFERMA"
        Me.CK_EV_RINCONFERMA.Size = New System.Drawing.Size(153, 16)
        Me.CK_EV_RINCONFERMA.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_EV_RINCONFERMA.TabIndex = 0
        Me.CK_EV_RINCONFERMA.Tag = ""
        Me.CK_EV_RINCONFERMA.Text = "EVID. RICONFERME"
        Me.CK_EV_RINCONFERMA.TextColor = System.Drawing.Color.White
        '
        'CK_EV_NUOVE_ADZ
        '
        Me.CK_EV_NUOVE_ADZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_EV_NUOVE_ADZ.BackgroundStyle.BackColor = System.Drawing.Color.Purple
        Me.CK_EV_NUOVE_ADZ.BackgroundStyle.BackColor2 = System.Drawing.Color.Purple
        Me.CK_EV_NUOVE_ADZ.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EV_NUOVE_ADZ.Checked = True
        Me.CK_EV_NUOVE_ADZ.CheckSignSize = New System.Drawing.Size(14, 14)
        Me.CK_EV_NUOVE_ADZ.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_EV_NUOVE_ADZ.CheckValue = "Y"
        Me.CK_EV_NUOVE_ADZ.Location = New System.Drawing.Point(171, 6)
        Me.CK_EV_NUOVE_ADZ.Margin = New System.Windows.Forms.Padding(2)
        Me.CK_EV_NUOVE_ADZ.Name = "CK_EV_NUOVE_ADZ"
        Me.CK_EV_NUOVE_ADZ.Size = New System.Drawing.Size(153, 16)
        Me.CK_EV_NUOVE_ADZ.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_EV_NUOVE_ADZ.TabIndex = 1
        Me.CK_EV_NUOVE_ADZ.Tag = ""
        Me.CK_EV_NUOVE_ADZ.Text = "EVID. NUOVE ADOZ."
        Me.CK_EV_NUOVE_ADZ.TextColor = System.Drawing.Color.White
        '
        'CK_EV_NUOVE_ADZ_ALTRO
        '
        Me.CK_EV_NUOVE_ADZ_ALTRO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_EV_NUOVE_ADZ_ALTRO.BackgroundStyle.BackColor = System.Drawing.Color.DarkGray
        Me.CK_EV_NUOVE_ADZ_ALTRO.BackgroundStyle.BackColor2 = System.Drawing.Color.DarkGray
        Me.CK_EV_NUOVE_ADZ_ALTRO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EV_NUOVE_ADZ_ALTRO.Checked = True
        Me.CK_EV_NUOVE_ADZ_ALTRO.CheckSignSize = New System.Drawing.Size(14, 14)
        Me.CK_EV_NUOVE_ADZ_ALTRO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_EV_NUOVE_ADZ_ALTRO.CheckValue = "Y"
        Me.CK_EV_NUOVE_ADZ_ALTRO.Location = New System.Drawing.Point(6, 34)
        Me.CK_EV_NUOVE_ADZ_ALTRO.Margin = New System.Windows.Forms.Padding(2)
        Me.CK_EV_NUOVE_ADZ_ALTRO.Name = "CK_EV_NUOVE_ADZ_ALTRO"
        Me.CK_EV_NUOVE_ADZ_ALTRO.Size = New System.Drawing.Size(153, 16)
        Me.CK_EV_NUOVE_ADZ_ALTRO.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_EV_NUOVE_ADZ_ALTRO.TabIndex = 2
        Me.CK_EV_NUOVE_ADZ_ALTRO.Tag = ""
        Me.CK_EV_NUOVE_ADZ_ALTRO.Text = "EVID. NUOVE ADOZ. ALTRI"
        Me.CK_EV_NUOVE_ADZ_ALTRO.TextColor = System.Drawing.Color.Black
        '
        'CK_EV_LIBRI_DIGITALI
        '
        Me.CK_EV_LIBRI_DIGITALI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_EV_LIBRI_DIGITALI.BackgroundStyle.BackColor = System.Drawing.Color.Red
        Me.CK_EV_LIBRI_DIGITALI.BackgroundStyle.BackColor2 = System.Drawing.Color.Red
        Me.CK_EV_LIBRI_DIGITALI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EV_LIBRI_DIGITALI.Checked = True
        Me.CK_EV_LIBRI_DIGITALI.CheckSignSize = New System.Drawing.Size(14, 14)
        Me.CK_EV_LIBRI_DIGITALI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_EV_LIBRI_DIGITALI.CheckValue = "Y"
        Me.CK_EV_LIBRI_DIGITALI.Location = New System.Drawing.Point(171, 34)
        Me.CK_EV_LIBRI_DIGITALI.Margin = New System.Windows.Forms.Padding(2)
        Me.CK_EV_LIBRI_DIGITALI.Name = "CK_EV_LIBRI_DIGITALI"
        Me.CK_EV_LIBRI_DIGITALI.Size = New System.Drawing.Size(153, 16)
        Me.CK_EV_LIBRI_DIGITALI.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_EV_LIBRI_DIGITALI.TabIndex = 3
        Me.CK_EV_LIBRI_DIGITALI.Tag = ""
        Me.CK_EV_LIBRI_DIGITALI.Text = "EVID. LIBRI DIGITALI"
        Me.CK_EV_LIBRI_DIGITALI.TextColor = System.Drawing.Color.White
        '
        'lc_EV_RICONFERME
        '
        Me.lc_EV_RICONFERME.Control = Me.CK_EV_RINCONFERMA
        Me.lc_EV_RICONFERME.Height = 28
        Me.lc_EV_RICONFERME.MinSize = New System.Drawing.Size(64, 18)
        Me.lc_EV_RICONFERME.Name = "lc_EV_RICONFERME"
        Me.lc_EV_RICONFERME.Text = "Label:"
        Me.lc_EV_RICONFERME.TextVisible = False
        Me.lc_EV_RICONFERME.Width = 50
        Me.lc_EV_RICONFERME.WidthType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
        '
        'LC_EV_NUOVE_ADZ
        '
        Me.LC_EV_NUOVE_ADZ.Control = Me.CK_EV_NUOVE_ADZ
        Me.LC_EV_NUOVE_ADZ.Height = 28
        Me.LC_EV_NUOVE_ADZ.MinSize = New System.Drawing.Size(64, 18)
        Me.LC_EV_NUOVE_ADZ.Name = "LC_EV_NUOVE_ADZ"
        Me.LC_EV_NUOVE_ADZ.Text = "Label:"
        Me.LC_EV_NUOVE_ADZ.TextVisible = False
        Me.LC_EV_NUOVE_ADZ.Width = 50
        Me.LC_EV_NUOVE_ADZ.WidthType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
        '
        'LC_EV_NUOVE_ADZ_ALTRI
        '
        Me.LC_EV_NUOVE_ADZ_ALTRI.Control = Me.CK_EV_NUOVE_ADZ_ALTRO
        Me.LC_EV_NUOVE_ADZ_ALTRI.Height = 28
        Me.LC_EV_NUOVE_ADZ_ALTRI.MinSize = New System.Drawing.Size(64, 18)
        Me.LC_EV_NUOVE_ADZ_ALTRI.Name = "LC_EV_NUOVE_ADZ_ALTRI"
        Me.LC_EV_NUOVE_ADZ_ALTRI.Text = "Label:"
        Me.LC_EV_NUOVE_ADZ_ALTRI.TextVisible = False
        Me.LC_EV_NUOVE_ADZ_ALTRI.Width = 50
        Me.LC_EV_NUOVE_ADZ_ALTRI.WidthType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
        '
        'LC_EV_LIBRI_DIGITALI
        '
        Me.LC_EV_LIBRI_DIGITALI.Control = Me.CK_EV_LIBRI_DIGITALI
        Me.LC_EV_LIBRI_DIGITALI.Height = 28
        Me.LC_EV_LIBRI_DIGITALI.MinSize = New System.Drawing.Size(64, 18)
        Me.LC_EV_LIBRI_DIGITALI.Name = "LC_EV_LIBRI_DIGITALI"
        Me.LC_EV_LIBRI_DIGITALI.Text = "Label:"
        Me.LC_EV_LIBRI_DIGITALI.TextVisible = False
        Me.LC_EV_LIBRI_DIGITALI.Width = 50
        Me.LC_EV_LIBRI_DIGITALI.WidthType = DevComponents.DotNetBar.Layout.eLayoutSizeType.Percent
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
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Navy
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"), System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(4, 3)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 2
        Me.LabelX3.Size = New System.Drawing.Size(327, 21)
        Me.LabelX3.TabIndex = 179
        Me.LabelX3.Text = "Gestione Evidenziazione"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'URicerche
        '
        Me.URicerche.BackColor = System.Drawing.Color.White
        Me.URicerche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URicerche.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.URicerche.Location = New System.Drawing.Point(1081, 322)
        Me.URicerche.Name = "URicerche"
        Me.URicerche.Size = New System.Drawing.Size(129, 72)
        Me.URicerche.TabIndex = 247
        Me.URicerche.Visible = False
        '
        'PrtDialog
        '
        Me.PrtDialog.ShowHelp = True
        Me.PrtDialog.UseEXDialog = True
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'cmdStampaFoglioSc_Toscana
        '
        Me.cmdStampaFoglioSc_Toscana.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdStampaFoglioSc_Toscana.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdStampaFoglioSc_Toscana.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStampaFoglioSc_Toscana.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStampaFoglioSc_Toscana.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdStampaFoglioSc_Toscana.HoverImage = CType(resources.GetObject("cmdStampaFoglioSc_Toscana.HoverImage"), System.Drawing.Image)
        Me.cmdStampaFoglioSc_Toscana.Image = CType(resources.GetObject("cmdStampaFoglioSc_Toscana.Image"), System.Drawing.Image)
        Me.cmdStampaFoglioSc_Toscana.ImageTextSpacing = 3
        Me.cmdStampaFoglioSc_Toscana.Location = New System.Drawing.Point(478, 2)
        Me.cmdStampaFoglioSc_Toscana.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdStampaFoglioSc_Toscana.Name = "cmdStampaFoglioSc_Toscana"
        Me.cmdStampaFoglioSc_Toscana.Size = New System.Drawing.Size(165, 52)
        Me.cmdStampaFoglioSc_Toscana.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdStampaFoglioSc_Toscana.TabIndex = 114
        Me.cmdStampaFoglioSc_Toscana.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Foglio Sc. Toscana"
        Me.cmdStampaFoglioSc_Toscana.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Center
        Me.cmdStampaFoglioSc_Toscana.TextColor = System.Drawing.SystemColors.Highlight
        Me.cmdStampaFoglioSc_Toscana.Tooltip = "Stampa Foglio Scuola Versione Toscana"
        Me.cmdStampaFoglioSc_Toscana.Visible = False
        '
        'Frm_Adozioni_Visualizza
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1222, 542)
        Me.Controls.Add(Me.URicerche)
        Me.Controls.Add(Me.Panel_Right)
        Me.Controls.Add(Me.Exp_splitter_mappa)
        Me.Controls.Add(Me.Panel_center)
        Me.Controls.Add(Me.Exp_splitter_ElencoScuole)
        Me.Controls.Add(Me.Panel_lEFT)
        Me.Controls.Add(Me.Panel_TOP)
        Me.Controls.Add(Me.barRightDockSite)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Adozioni_Visualizza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualizza Adozioni"
        Me.PanelFiltriRicerca.ResumeLayout(False)
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridElencoLibri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGridMappa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_TOP.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel_lEFT.ResumeLayout(False)
        Me.Panel_center.ResumeLayout(False)
        CType(Me.StackPanel_AGENTI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel_AGENTI.ResumeLayout(False)
        Me.Panel_Right.ResumeLayout(False)
        Me.Panel_OpzCromatriche.ResumeLayout(False)
        Me.LayoutControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
