Partial Class Frm_MAG_CARICO
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_MAG_CARICO))
        Dim IColStIdRighe As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStIdTestata As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStNumRiga As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStTab As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStDesTab As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStCodSogg As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStFK_SoggRif As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStFK_Mag As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStMag As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStTipoMov As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStFk_TipoDoc As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStTipoDoc As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStCbMov As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStCodCategoria As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStCodArt As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IColStDesArt As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol18 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol19 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol20 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol21 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol22 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol23 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol24 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol25 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol26 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol27 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol28 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol29 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol30 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridBancoCol31 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        IgCellTestoReadOnly = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        iGColStyel = New EvteRio.Windows.iGridLib.iGColHdrStyleDesign()
        IGcellNRiga = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        iGridBancoCol3CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol7CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol7ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol8CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol8ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol9CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol9ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol10CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol10ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol11CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol11ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol12CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol12ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol29CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol29ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        IGCell_INTERO = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        iGColEditabile = New EvteRio.Windows.iGridLib.iGColHdrStyleDesign()
        IGCell_Double = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        IGC_Double_Read = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        iGridBancoCol18CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol18ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol19CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol19ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol20CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol20ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol21CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol21ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol22CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol22ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol23CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol23ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol24CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol24ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol25CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol25ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol26CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol26ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol27CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol27ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        iGridBancoCol28CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        iGridBancoCol28ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        PanelInfo = New DevComponents.DotNetBar.PanelEx()
        Check_Doc_Man = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Label_magazzinoSCarico = New DevComponents.DotNetBar.LabelX()
        ComboMagazzinoScarico = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        ck_Ana_SubAgente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        LabelX6 = New DevComponents.DotNetBar.LabelX()
        LabelX2 = New DevComponents.DotNetBar.LabelX()
        LabelX1 = New DevComponents.DotNetBar.LabelX()
        LblSoggetto = New DevComponents.DotNetBar.LabelX()
        TxtFornitore = New DevComponents.DotNetBar.Controls.TextBoxX()
        TxtCodFornitore = New DevComponents.DotNetBar.Controls.TextBoxX()
        txtNumerazione = New DevComponents.DotNetBar.Controls.TextBoxX()
        Ck_Ana_Editori = New DevComponents.DotNetBar.Controls.CheckBoxX()
        ck_Ana_GruppoEditoriale = New DevComponents.DotNetBar.Controls.CheckBoxX()
        ComboMagazzinoCarico = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        LabelX4 = New DevComponents.DotNetBar.LabelX()
        TxtCausale = New DevComponents.DotNetBar.Controls.TextBoxX()
        LabelX3 = New DevComponents.DotNetBar.LabelX()
        DDataDoc = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        comboTipoDoc = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        LabelTitolo = New DevComponents.DotNetBar.LabelX()
        RCarico = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Gr_BoxDatiDiCarico = New DevComponents.DotNetBar.Controls.GroupPanel()
        TXTCODCATEGORIA = New DevComponents.DotNetBar.Controls.TextBoxX()
        txtIsbn = New DevComponents.DotNetBar.Controls.TextBoxX()
        iQtaInt = New DevComponents.Editors.IntegerInput()
        LabelX5 = New DevComponents.DotNetBar.LabelX()
        cmdInsArticolo = New DevComponents.DotNetBar.ButtonX()
        lblTitolo = New DevComponents.DotNetBar.LabelX()
        LblTipoArticolo = New DevComponents.DotNetBar.LabelX()
        Txt_Libro = New DevComponents.DotNetBar.Controls.TextBoxX()
        cmdCancellaRiga = New DevComponents.DotNetBar.ButtonX()
        CmdEsci = New DevComponents.DotNetBar.ButtonX()
        CmdSalva = New DevComponents.DotNetBar.ButtonX()
        iGridBanco = New EvteRio.Windows.iGridLib.iGrid()
        URicerca = New CALRIRIA.ObtaFen.ucRicerche()
        LabelXWait = New DevComponents.DotNetBar.LabelX()
        ProgressBar_Caricamento = New DevComponents.DotNetBar.Controls.ProgressBarX()
        PanelInfo.SuspendLayout()
        CType(DDataDoc, ComponentModel.ISupportInitialize).BeginInit()
        Gr_BoxDatiDiCarico.SuspendLayout()
        CType(iQtaInt, ComponentModel.ISupportInitialize).BeginInit()
        CType(iGridBanco, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        'IgCellTestoReadOnly
        IgCellTestoReadOnly.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        IgCellTestoReadOnly.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        IgCellTestoReadOnly.TextTrimming = CType(2, EvteRio.Windows.iGridLib.iGStringTrimming)
        'iGColStyel
        iGColStyel.BackColor = Color.LightGray
        iGColStyel.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        iGColStyel.ForeColor = Color.Navy
        iGColStyel.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.TopCenter
        'IGcellNRiga
        IGcellNRiga.Font = New Font("Tahoma", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        IGcellNRiga.ForeColor = Color.Navy
        IGcellNRiga.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        IGcellNRiga.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        'IGCell_INTERO
        IGCell_INTERO.BackColor = Color.FromArgb(192, 255, 192)
        IGCell_INTERO.Font = New Font("Tahoma", 10.2!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        IGCell_INTERO.ForeColor = Color.FromArgb(0, 0, 192)
        IGCell_INTERO.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        IGCell_INTERO.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleRight
        IGCell_INTERO.ValueType = GetType(Short)
        'iGColEditabile
        iGColEditabile.BackColor = Color.FromArgb(255, 255, 192)
        iGColEditabile.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        iGColEditabile.ForeColor = Color.Navy
        iGColEditabile.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.TopCenter
        'IGCell_Double
        IGCell_Double.BackColor = Color.FromArgb(192, 255, 192)
        IGCell_Double.Font = New Font("Tahoma", 10.2!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        IGCell_Double.ForeColor = Color.FromArgb(0, 0, 192)
        IGCell_Double.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        IGCell_Double.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleRight
        IGCell_Double.ValueType = GetType(Double)
        'IGC_Double_Read
        IGC_Double_Read.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        IGC_Double_Read.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleRight
        IGC_Double_Read.ValueType = GetType(Double)
        'PanelInfo
        PanelInfo.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right), AnchorStyles)
        PanelInfo.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        PanelInfo.Controls.Add(Check_Doc_Man)
        PanelInfo.Controls.Add(Label_magazzinoSCarico)
        PanelInfo.Controls.Add(ComboMagazzinoScarico)
        PanelInfo.Controls.Add(ck_Ana_SubAgente)
        PanelInfo.Controls.Add(LabelX6)
        PanelInfo.Controls.Add(LabelX2)
        PanelInfo.Controls.Add(LabelX1)
        PanelInfo.Controls.Add(LblSoggetto)
        PanelInfo.Controls.Add(TxtFornitore)
        PanelInfo.Controls.Add(TxtCodFornitore)
        PanelInfo.Controls.Add(txtNumerazione)
        PanelInfo.Controls.Add(Ck_Ana_Editori)
        PanelInfo.Controls.Add(ck_Ana_GruppoEditoriale)
        PanelInfo.Controls.Add(ComboMagazzinoCarico)
        PanelInfo.Controls.Add(LabelX4)
        PanelInfo.Controls.Add(TxtCausale)
        PanelInfo.Controls.Add(LabelX3)
        PanelInfo.Controls.Add(DDataDoc)
        PanelInfo.Controls.Add(comboTipoDoc)
        PanelInfo.Controls.Add(LabelTitolo)
        PanelInfo.Controls.Add(RCarico)
        PanelInfo.DisabledBackColor = Color.Empty
        PanelInfo.Location = New Point(0, 0)
        PanelInfo.Margin = New Padding(4, 5, 4, 5)
        PanelInfo.Name = "PanelInfo"
        PanelInfo.Size = New Size(1076, 177)
        PanelInfo.Style.Alignment = StringAlignment.Center
        PanelInfo.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        PanelInfo.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        PanelInfo.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        PanelInfo.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        PanelInfo.Style.GradientAngle = 90
        PanelInfo.TabIndex = 1
        'Check_Doc_Man
        Check_Doc_Man.BackColor = Color.Transparent
        Check_Doc_Man.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Check_Doc_Man.Enabled = False
        Check_Doc_Man.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Check_Doc_Man.Location = New Point(735, 113)
        Check_Doc_Man.Margin = New Padding(5)
        Check_Doc_Man.Name = "Check_Doc_Man"
        Check_Doc_Man.Size = New Size(107, 21)
        Check_Doc_Man.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Check_Doc_Man.TabIndex = 146
        Check_Doc_Man.Text = "Manuale"
        Check_Doc_Man.TextColor = Color.Red
        'Label_magazzinoSCarico
        Label_magazzinoSCarico.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Label_magazzinoSCarico.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Label_magazzinoSCarico.Enabled = False
        Label_magazzinoSCarico.Font = New Font("Tahoma", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label_magazzinoSCarico.ForeColor = Color.Silver
        Label_magazzinoSCarico.Image = CType(resources.GetObject("Label_magazzinoSCarico.Image"), Image)
        Label_magazzinoSCarico.Location = New Point(422, 37)
        Label_magazzinoSCarico.Margin = New Padding(5, 6, 5, 6)
        Label_magazzinoSCarico.Name = "Label_magazzinoSCarico"
        Label_magazzinoSCarico.PaddingRight = 3
        Label_magazzinoSCarico.Size = New Size(199, 29)
        Label_magazzinoSCarico.TabIndex = 145
        Label_magazzinoSCarico.Text = "Magazzino di Scarico"
        Label_magazzinoSCarico.TextAlignment = StringAlignment.Far
        'ComboMagazzinoScarico
        ComboMagazzinoScarico.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        ComboMagazzinoScarico.DisabledBackColor = Color.Silver
        ComboMagazzinoScarico.DisplayMember = "Text"
        ComboMagazzinoScarico.DrawMode = DrawMode.OwnerDrawFixed
        ComboMagazzinoScarico.DropDownStyle = ComboBoxStyle.DropDownList
        ComboMagazzinoScarico.FocusCuesEnabled = False
        ComboMagazzinoScarico.FocusHighlightEnabled = True
        ComboMagazzinoScarico.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ComboMagazzinoScarico.FormattingEnabled = True
        ComboMagazzinoScarico.ItemHeight = 23
        ComboMagazzinoScarico.Location = New Point(639, 37)
        ComboMagazzinoScarico.Margin = New Padding(4, 5, 4, 5)
        ComboMagazzinoScarico.Name = "ComboMagazzinoScarico"
        ComboMagazzinoScarico.Size = New Size(425, 29)
        ComboMagazzinoScarico.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        ComboMagazzinoScarico.TabIndex = 144
        ComboMagazzinoScarico.WatermarkColor = Color.Gray
        ComboMagazzinoScarico.WatermarkText = "Selezionare Magazzino di Scarico"
        'ck_Ana_SubAgente
        ck_Ana_SubAgente.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        ck_Ana_SubAgente.BackColor = Color.Transparent
        ck_Ana_SubAgente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        ck_Ana_SubAgente.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        ck_Ana_SubAgente.CheckSignSize = New Size(15, 15)
        ck_Ana_SubAgente.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ck_Ana_SubAgente.Location = New Point(954, 79)
        ck_Ana_SubAgente.Margin = New Padding(4, 5, 4, 5)
        ck_Ana_SubAgente.Name = "ck_Ana_SubAgente"
        ck_Ana_SubAgente.Size = New Size(112, 22)
        ck_Ana_SubAgente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        ck_Ana_SubAgente.TabIndex = 104
        ck_Ana_SubAgente.Tag = "AnagraficaSubAgente"
        ck_Ana_SubAgente.Text = "Sub Agente"
        ck_Ana_SubAgente.TextColor = Color.Red
        'LabelX6
        LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX6.Font = New Font("Tahoma", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LabelX6.ForeColor = Color.DarkGreen
        LabelX6.Image = CType(resources.GetObject("LabelX6.Image"), Image)
        LabelX6.Location = New Point(424, 7)
        LabelX6.Margin = New Padding(5, 6, 5, 6)
        LabelX6.Name = "LabelX6"
        LabelX6.PaddingRight = 3
        LabelX6.Size = New Size(183, 29)
        LabelX6.TabIndex = 136
        LabelX6.Text = "Magazzino di Carico"
        LabelX6.TextAlignment = StringAlignment.Far
        'LabelX2
        LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX2.Font = New Font("Tahoma", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LabelX2.ForeColor = Color.DarkGreen
        LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), Image)
        LabelX2.Location = New Point(20, 145)
        LabelX2.Margin = New Padding(5, 6, 5, 6)
        LabelX2.Name = "LabelX2"
        LabelX2.PaddingRight = 3
        LabelX2.Size = New Size(164, 27)
        LabelX2.TabIndex = 135
        LabelX2.Text = "Data Documento"
        LabelX2.TextAlignment = StringAlignment.Far
        'LabelX1
        LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX1.Font = New Font("Tahoma", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LabelX1.ForeColor = Color.DarkGreen
        LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), Image)
        LabelX1.Location = New Point(17, 113)
        LabelX1.Margin = New Padding(5, 6, 5, 6)
        LabelX1.Name = "LabelX1"
        LabelX1.PaddingRight = 3
        LabelX1.Size = New Size(164, 23)
        LabelX1.TabIndex = 132
        LabelX1.Text = "Tipo Documento"
        LabelX1.TextAlignment = StringAlignment.Far
        'LblSoggetto
        LblSoggetto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LblSoggetto.Font = New Font("Tahoma", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LblSoggetto.ForeColor = Color.DarkGreen
        LblSoggetto.Image = CType(resources.GetObject("LblSoggetto.Image"), Image)
        LblSoggetto.Location = New Point(17, 77)
        LblSoggetto.Margin = New Padding(5, 6, 5, 6)
        LblSoggetto.Name = "LblSoggetto"
        LblSoggetto.PaddingRight = 3
        LblSoggetto.Size = New Size(164, 23)
        LblSoggetto.TabIndex = 131
        LblSoggetto.Text = "Fornitore"
        LblSoggetto.TextAlignment = StringAlignment.Far
        'TxtFornitore
        TxtFornitore.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        TxtFornitore.BackColor = Color.White
        TxtFornitore.Border.Class = "TextBoxBorder"
        TxtFornitore.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TxtFornitore.ButtonCustom.Image = CType(resources.GetObject("TxtFornitore.ButtonCustom.Image"), Image)
        TxtFornitore.ButtonCustom.Visible = True
        TxtFornitore.ButtonCustom2.Image = CType(resources.GetObject("TxtFornitore.ButtonCustom2.Image"), Image)
        TxtFornitore.ButtonCustom2.Visible = True
        TxtFornitore.CharacterCasing = CharacterCasing.Upper
        TxtFornitore.DisabledBackColor = Color.White
        TxtFornitore.FocusHighlightEnabled = True
        TxtFornitore.Font = New Font("Tahoma", 9.0!)
        TxtFornitore.ForeColor = Color.Black
        TxtFornitore.HideSelection = False
        TxtFornitore.Location = New Point(278, 75)
        TxtFornitore.Margin = New Padding(4)
        TxtFornitore.Name = "TxtFornitore"
        TxtFornitore.Size = New Size(449, 26)
        TxtFornitore.TabIndex = 2
        TxtFornitore.WatermarkColor = Color.Gray
        TxtFornitore.WatermarkText = "Denominazione Fornitore"
        'TxtCodFornitore
        TxtCodFornitore.BackColor = Color.White
        TxtCodFornitore.Border.Class = "TextBoxBorder"
        TxtCodFornitore.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TxtCodFornitore.CharacterCasing = CharacterCasing.Upper
        TxtCodFornitore.DisabledBackColor = Color.White
        TxtCodFornitore.FocusHighlightEnabled = True
        TxtCodFornitore.Font = New Font("Tahoma", 9.0!)
        TxtCodFornitore.ForeColor = Color.Black
        TxtCodFornitore.HideSelection = False
        TxtCodFornitore.Location = New Point(190, 75)
        TxtCodFornitore.Margin = New Padding(4, 5, 4, 5)
        TxtCodFornitore.Name = "TxtCodFornitore"
        TxtCodFornitore.ReadOnly = True
        TxtCodFornitore.Size = New Size(80, 26)
        TxtCodFornitore.TabIndex = 124
        TxtCodFornitore.TabStop = False
        TxtCodFornitore.TextAlign = HorizontalAlignment.Center
        TxtCodFornitore.WatermarkColor = Color.Gray
        'txtNumerazione
        txtNumerazione.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        txtNumerazione.BackColor = Color.White
        txtNumerazione.Border.Class = "TextBoxBorder"
        txtNumerazione.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtNumerazione.CharacterCasing = CharacterCasing.Upper
        txtNumerazione.DisabledBackColor = Color.White
        txtNumerazione.FocusHighlightEnabled = True
        txtNumerazione.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNumerazione.ForeColor = Color.Black
        txtNumerazione.Location = New Point(932, 108)
        txtNumerazione.Margin = New Padding(4, 5, 4, 5)
        txtNumerazione.Name = "txtNumerazione"
        txtNumerazione.Size = New Size(133, 29)
        txtNumerazione.TabIndex = 4
        txtNumerazione.WatermarkText = "Numero doc"
        'Ck_Ana_Editori
        Ck_Ana_Editori.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        Ck_Ana_Editori.BackColor = Color.Transparent
        Ck_Ana_Editori.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Ck_Ana_Editori.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Ck_Ana_Editori.CheckSignSize = New Size(15, 15)
        Ck_Ana_Editori.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Ck_Ana_Editori.Location = New Point(867, 78)
        Ck_Ana_Editori.Margin = New Padding(4, 5, 4, 5)
        Ck_Ana_Editori.Name = "Ck_Ana_Editori"
        Ck_Ana_Editori.Size = New Size(75, 21)
        Ck_Ana_Editori.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Ck_Ana_Editori.TabIndex = 103
        Ck_Ana_Editori.Tag = "Editori"
        Ck_Ana_Editori.Text = "Editore"
        Ck_Ana_Editori.TextColor = Color.Red
        'ck_Ana_GruppoEditoriale
        ck_Ana_GruppoEditoriale.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        ck_Ana_GruppoEditoriale.BackColor = Color.Transparent
        ck_Ana_GruppoEditoriale.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        ck_Ana_GruppoEditoriale.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        ck_Ana_GruppoEditoriale.Checked = True
        ck_Ana_GruppoEditoriale.CheckSignSize = New Size(15, 15)
        ck_Ana_GruppoEditoriale.CheckState = CheckState.Checked
        ck_Ana_GruppoEditoriale.CheckValue = "Y"
        ck_Ana_GruppoEditoriale.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ck_Ana_GruppoEditoriale.Location = New Point(735, 78)
        ck_Ana_GruppoEditoriale.Margin = New Padding(4, 5, 4, 5)
        ck_Ana_GruppoEditoriale.Name = "ck_Ana_GruppoEditoriale"
        ck_Ana_GruppoEditoriale.Size = New Size(124, 21)
        ck_Ana_GruppoEditoriale.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        ck_Ana_GruppoEditoriale.TabIndex = 102
        ck_Ana_GruppoEditoriale.Tag = "GruppiEditoriali"
        ck_Ana_GruppoEditoriale.Text = "Gr. Editoriale"
        ck_Ana_GruppoEditoriale.TextColor = Color.DarkGreen
        'ComboMagazzinoCarico
        ComboMagazzinoCarico.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        ComboMagazzinoCarico.DisplayMember = "Text"
        ComboMagazzinoCarico.DrawMode = DrawMode.OwnerDrawFixed
        ComboMagazzinoCarico.DropDownStyle = ComboBoxStyle.DropDownList
        ComboMagazzinoCarico.FocusCuesEnabled = False
        ComboMagazzinoCarico.FocusHighlightEnabled = True
        ComboMagazzinoCarico.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ComboMagazzinoCarico.FormattingEnabled = True
        ComboMagazzinoCarico.ItemHeight = 23
        ComboMagazzinoCarico.Location = New Point(639, 7)
        ComboMagazzinoCarico.Margin = New Padding(4, 5, 4, 5)
        ComboMagazzinoCarico.Name = "ComboMagazzinoCarico"
        ComboMagazzinoCarico.Size = New Size(425, 29)
        ComboMagazzinoCarico.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        ComboMagazzinoCarico.TabIndex = 1
        ComboMagazzinoCarico.WatermarkColor = Color.Gray
        ComboMagazzinoCarico.WatermarkText = "Selezionare Magazzino di Destinazione"
        'LabelX4
        LabelX4.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX4.Font = New Font("Tahoma", 9.0!, FontStyle.Bold)
        LabelX4.ForeColor = Color.DarkGreen
        LabelX4.Location = New Point(860, 111)
        LabelX4.Margin = New Padding(4, 5, 4, 5)
        LabelX4.Name = "LabelX4"
        LabelX4.Size = New Size(64, 26)
        LabelX4.TabIndex = 98
        LabelX4.Text = "N° Doc."
        'TxtCausale
        TxtCausale.BackColor = Color.White
        TxtCausale.Border.Class = "TextBoxBorder"
        TxtCausale.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TxtCausale.CharacterCasing = CharacterCasing.Upper
        TxtCausale.DisabledBackColor = Color.White
        TxtCausale.FocusHighlightEnabled = True
        TxtCausale.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TxtCausale.ForeColor = Color.Black
        TxtCausale.Location = New Point(459, 146)
        TxtCausale.Margin = New Padding(4, 5, 4, 5)
        TxtCausale.Name = "TxtCausale"
        TxtCausale.Size = New Size(616, 29)
        TxtCausale.TabIndex = 6
        TxtCausale.WatermarkText = "Causale di Trasporto"
        'LabelX3
        LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX3.Font = New Font("Tahoma", 10.2!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelX3.ForeColor = Color.DarkGreen
        LabelX3.Location = New Point(377, 145)
        LabelX3.Margin = New Padding(4, 5, 4, 5)
        LabelX3.Name = "LabelX3"
        LabelX3.Size = New Size(78, 30)
        LabelX3.TabIndex = 97
        LabelX3.Text = "<b>Causale</b>" & ControlChars.CrLf
        'DDataDoc
        DDataDoc.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        DDataDoc.BackgroundStyle.Class = "DateTimeInputBackground"
        DDataDoc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        DDataDoc.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        DDataDoc.ButtonDropDown.Visible = True
        DDataDoc.DisabledBackColor = Color.WhiteSmoke
        DDataDoc.FocusHighlightEnabled = True
        DDataDoc.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        DDataDoc.IsPopupCalendarOpen = False
        DDataDoc.Location = New Point(190, 145)
        DDataDoc.Margin = New Padding(4, 5, 4, 5)
        DDataDoc.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        DDataDoc.MonthCalendar.BackgroundStyle.BackColor = SystemColors.Window
        DDataDoc.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        DDataDoc.MonthCalendar.ClearButtonVisible = True
        DDataDoc.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        DDataDoc.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        DDataDoc.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        DDataDoc.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        DDataDoc.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        DDataDoc.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        DDataDoc.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        DDataDoc.MonthCalendar.DisplayMonth = New Date(2013, 3, 1, 0, 0, 0, 0)
        DDataDoc.MonthCalendar.FirstDayOfWeek = DayOfWeek.Monday
        DDataDoc.MonthCalendar.MarkedDates = New Date(-1) {}
        DDataDoc.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        DDataDoc.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        DDataDoc.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        DDataDoc.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        DDataDoc.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        DDataDoc.MonthCalendar.TodayButtonVisible = True
        DDataDoc.MonthCalendar.WeeklyMarkedDays = New DayOfWeek(-1) {}
        DDataDoc.Name = "DDataDoc"
        DDataDoc.Size = New Size(170, 29)
        DDataDoc.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        DDataDoc.TabIndex = 5
        DDataDoc.WatermarkText = "Data Documento"
        'comboTipoDoc
        comboTipoDoc.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        comboTipoDoc.DisplayMember = "Text"
        comboTipoDoc.DrawMode = DrawMode.OwnerDrawFixed
        comboTipoDoc.DropDownStyle = ComboBoxStyle.DropDownList
        comboTipoDoc.FocusCuesEnabled = False
        comboTipoDoc.FocusHighlightEnabled = True
        comboTipoDoc.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        comboTipoDoc.FormattingEnabled = True
        comboTipoDoc.ItemHeight = 20
        comboTipoDoc.Location = New Point(190, 111)
        comboTipoDoc.Margin = New Padding(4, 5, 4, 5)
        comboTipoDoc.Name = "comboTipoDoc"
        comboTipoDoc.Size = New Size(536, 26)
        comboTipoDoc.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        comboTipoDoc.TabIndex = 3
        comboTipoDoc.WatermarkColor = Color.Gray
        comboTipoDoc.WatermarkText = "Selezionare Tipo Documento"
        'LabelTitolo
        LabelTitolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelTitolo.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelTitolo.ForeColor = Color.Navy
        LabelTitolo.Image = CType(resources.GetObject("LabelTitolo.Image"), Image)
        LabelTitolo.Location = New Point(17, 7)
        LabelTitolo.Margin = New Padding(4, 5, 4, 5)
        LabelTitolo.Name = "LabelTitolo"
        LabelTitolo.Size = New Size(367, 36)
        LabelTitolo.TabIndex = 1
        LabelTitolo.Text = "<font color=""green""><b>CREAZIONE DOCUMENTO DI CARICO X MAGAZZINO</b>" & ControlChars.CrLf & _
    "<br/>" & ControlChars.CrLf & _
    "</font>"
        'RCarico
        RCarico.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        RCarico.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        RCarico.Image = CType(resources.GetObject("RCarico.Image"), Image)
        RCarico.Location = New Point(1081, 7)
        RCarico.Margin = New Padding(4, 5, 4, 5)
        RCarico.Name = "RCarico"
        RCarico.Size = New Size(81, 72)
        RCarico.TabIndex = 0
        'Gr_BoxDatiDiCarico
        Gr_BoxDatiDiCarico.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Gr_BoxDatiDiCarico.BackColor = Color.White
        Gr_BoxDatiDiCarico.CanvasColor = SystemColors.Control
        Gr_BoxDatiDiCarico.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Gr_BoxDatiDiCarico.Controls.Add(TXTCODCATEGORIA)
        Gr_BoxDatiDiCarico.Controls.Add(txtIsbn)
        Gr_BoxDatiDiCarico.Controls.Add(iQtaInt)
        Gr_BoxDatiDiCarico.Controls.Add(LabelX5)
        Gr_BoxDatiDiCarico.Controls.Add(cmdInsArticolo)
        Gr_BoxDatiDiCarico.Controls.Add(lblTitolo)
        Gr_BoxDatiDiCarico.Controls.Add(LblTipoArticolo)
        Gr_BoxDatiDiCarico.Controls.Add(Txt_Libro)
        Gr_BoxDatiDiCarico.DisabledBackColor = Color.Empty
        Gr_BoxDatiDiCarico.Font = New Font("Tahoma", 10.2!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Gr_BoxDatiDiCarico.Location = New Point(0, 181)
        Gr_BoxDatiDiCarico.Margin = New Padding(3, 4, 3, 4)
        Gr_BoxDatiDiCarico.Name = "Gr_BoxDatiDiCarico"
        Gr_BoxDatiDiCarico.Size = New Size(1076, 117)
        Gr_BoxDatiDiCarico.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Gr_BoxDatiDiCarico.Style.BackColorGradientAngle = 90
        Gr_BoxDatiDiCarico.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Gr_BoxDatiDiCarico.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Gr_BoxDatiDiCarico.Style.BorderBottomWidth = 1
        Gr_BoxDatiDiCarico.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Gr_BoxDatiDiCarico.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Gr_BoxDatiDiCarico.Style.BorderLeftWidth = 1
        Gr_BoxDatiDiCarico.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Gr_BoxDatiDiCarico.Style.BorderRightWidth = 1
        Gr_BoxDatiDiCarico.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Gr_BoxDatiDiCarico.Style.BorderTopWidth = 1
        Gr_BoxDatiDiCarico.Style.CornerDiameter = 4
        Gr_BoxDatiDiCarico.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Gr_BoxDatiDiCarico.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Gr_BoxDatiDiCarico.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Gr_BoxDatiDiCarico.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Gr_BoxDatiDiCarico.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Gr_BoxDatiDiCarico.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Gr_BoxDatiDiCarico.TabIndex = 2
        'TXTCODCATEGORIA
        TXTCODCATEGORIA.BackColor = Color.White
        TXTCODCATEGORIA.Border.Class = "TextBoxBorder"
        TXTCODCATEGORIA.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        TXTCODCATEGORIA.CharacterCasing = CharacterCasing.Upper
        TXTCODCATEGORIA.DisabledBackColor = Color.White
        TXTCODCATEGORIA.FocusHighlightEnabled = True
        TXTCODCATEGORIA.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TXTCODCATEGORIA.ForeColor = Color.Black
        TXTCODCATEGORIA.HideSelection = False
        TXTCODCATEGORIA.Location = New Point(387, 84)
        TXTCODCATEGORIA.Margin = New Padding(4, 5, 4, 5)
        TXTCODCATEGORIA.Name = "TXTCODCATEGORIA"
        TXTCODCATEGORIA.ReadOnly = True
        TXTCODCATEGORIA.Size = New Size(129, 29)
        TXTCODCATEGORIA.TabIndex = 104
        TXTCODCATEGORIA.TabStop = False
        TXTCODCATEGORIA.WatermarkColor = Color.Gray
        TXTCODCATEGORIA.WatermarkText = "CATEGORIA"
        'txtIsbn
        txtIsbn.BackColor = Color.White
        txtIsbn.Border.Class = "TextBoxBorder"
        txtIsbn.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        txtIsbn.CharacterCasing = CharacterCasing.Upper
        txtIsbn.DisabledBackColor = Color.White
        txtIsbn.FocusHighlightEnabled = True
        txtIsbn.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtIsbn.ForeColor = Color.Black
        txtIsbn.HideSelection = False
        txtIsbn.Location = New Point(120, 84)
        txtIsbn.Margin = New Padding(4, 5, 4, 5)
        txtIsbn.Name = "txtIsbn"
        txtIsbn.Size = New Size(259, 29)
        txtIsbn.TabIndex = 2
        txtIsbn.TextAlign = HorizontalAlignment.Center
        txtIsbn.WatermarkColor = Color.Gray
        txtIsbn.WatermarkText = "CODICE ARTICOLO"
        'iQtaInt
        iQtaInt.BackgroundStyle.Class = "DateTimeInputBackground"
        iQtaInt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        iQtaInt.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        iQtaInt.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        iQtaInt.ForeColor = Color.Navy
        iQtaInt.Location = New Point(120, 47)
        iQtaInt.MinValue = 0
        iQtaInt.Name = "iQtaInt"
        iQtaInt.Size = New Size(102, 29)
        iQtaInt.TabIndex = 1
        iQtaInt.Value = 1
        'LabelX5
        LabelX5.BackColor = Color.Transparent
        LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelX5.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LabelX5.ForeColor = Color.Navy
        LabelX5.Location = New Point(6, 47)
        LabelX5.Margin = New Padding(4, 5, 4, 5)
        LabelX5.Name = "LabelX5"
        LabelX5.Size = New Size(106, 29)
        LabelX5.TabIndex = 103
        LabelX5.Text = "Q.ta : "
        LabelX5.TextAlignment = StringAlignment.Far
        'cmdInsArticolo
        cmdInsArticolo.AccessibleRole = AccessibleRole.PushButton
        cmdInsArticolo.Anchor = CType((AnchorStyles.Top Or AnchorStyles.Right), AnchorStyles)
        cmdInsArticolo.BackColor = Color.Transparent
        cmdInsArticolo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        cmdInsArticolo.Cursor = Cursors.Hand
        cmdInsArticolo.Font = New Font("Tahoma", 7.8!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        cmdInsArticolo.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        cmdInsArticolo.Image = CType(resources.GetObject("cmdInsArticolo.Image"), Image)
        cmdInsArticolo.ImageFixedSize = New Size(16, 16)
        cmdInsArticolo.Location = New Point(899, 4)
        cmdInsArticolo.Margin = New Padding(4, 5, 4, 5)
        cmdInsArticolo.Name = "cmdInsArticolo"
        cmdInsArticolo.Size = New Size(164, 32)
        cmdInsArticolo.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        cmdInsArticolo.TabIndex = 101
        cmdInsArticolo.TabStop = False
        cmdInsArticolo.Text = "NUOVO ARICOLO"
        'lblTitolo
        lblTitolo.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        lblTitolo.BackColor = Color.Transparent
        lblTitolo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        lblTitolo.BackgroundStyle.BorderBottomColor = Color.Navy
        lblTitolo.BackgroundStyle.BorderBottomWidth = 1
        lblTitolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        lblTitolo.Font = New Font("Tahoma", 10.2!, FontStyle.Italic, GraphicsUnit.Point, CByte(0))
        lblTitolo.ForeColor = Color.Navy
        lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), Image)
        lblTitolo.Location = New Point(4, 4)
        lblTitolo.Margin = New Padding(3, 4, 3, 4)
        lblTitolo.Name = "lblTitolo"
        lblTitolo.Size = New Size(1063, 34)
        lblTitolo.TabIndex = 0
        lblTitolo.Text = "Dati di Carico"
        'LblTipoArticolo
        LblTipoArticolo.BackColor = Color.Transparent
        LblTipoArticolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LblTipoArticolo.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        LblTipoArticolo.ForeColor = Color.Navy
        LblTipoArticolo.Location = New Point(6, 84)
        LblTipoArticolo.Margin = New Padding(4, 5, 4, 5)
        LblTipoArticolo.Name = "LblTipoArticolo"
        LblTipoArticolo.Size = New Size(106, 31)
        LblTipoArticolo.TabIndex = 1
        LblTipoArticolo.Text = "ARTICOLO :"
        LblTipoArticolo.TextAlignment = StringAlignment.Far
        'Txt_Libro
        Txt_Libro.Anchor = CType(((AnchorStyles.Top Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        Txt_Libro.BackColor = Color.White
        Txt_Libro.Border.Class = "TextBoxBorder"
        Txt_Libro.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Txt_Libro.ButtonCustom.Image = CType(resources.GetObject("Txt_Libro.ButtonCustom.Image"), Image)
        Txt_Libro.ButtonCustom.Visible = True
        Txt_Libro.ButtonCustom2.Image = CType(resources.GetObject("Txt_Libro.ButtonCustom2.Image"), Image)
        Txt_Libro.ButtonCustom2.Visible = True
        Txt_Libro.DisabledBackColor = Color.White
        Txt_Libro.Font = New Font("Tahoma", 10.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Txt_Libro.ForeColor = Color.Black
        Txt_Libro.Location = New Point(524, 84)
        Txt_Libro.Margin = New Padding(4, 5, 4, 5)
        Txt_Libro.Name = "Txt_Libro"
        Txt_Libro.PreventEnterBeep = True
        Txt_Libro.Size = New Size(539, 29)
        Txt_Libro.TabIndex = 3
        Txt_Libro.WatermarkText = "DESCRIZIONE"
        'cmdCancellaRiga
        cmdCancellaRiga.AccessibleRole = AccessibleRole.PushButton
        cmdCancellaRiga.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        cmdCancellaRiga.BackColor = Color.Transparent
        cmdCancellaRiga.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        cmdCancellaRiga.Cursor = Cursors.Hand
        cmdCancellaRiga.Font = New Font("Tahoma", 10.2!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        cmdCancellaRiga.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        cmdCancellaRiga.HoverImage = CType(resources.GetObject("cmdCancellaRiga.HoverImage"), Image)
        cmdCancellaRiga.Image = CType(resources.GetObject("cmdCancellaRiga.Image"), Image)
        cmdCancellaRiga.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        cmdCancellaRiga.Location = New Point(975, 401)
        cmdCancellaRiga.Margin = New Padding(4, 5, 4, 5)
        cmdCancellaRiga.Name = "cmdCancellaRiga"
        cmdCancellaRiga.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlD)
        cmdCancellaRiga.Size = New Size(101, 94)
        cmdCancellaRiga.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        cmdCancellaRiga.TabIndex = 89
        cmdCancellaRiga.TabStop = False
        cmdCancellaRiga.Text = "Cancella" & ControlChars.CrLf & "Riga"
        cmdCancellaRiga.TextColor = Color.Maroon
        'CmdEsci
        CmdEsci.AccessibleRole = AccessibleRole.PushButton
        CmdEsci.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        CmdEsci.BackColor = Color.Transparent
        CmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        CmdEsci.Cursor = Cursors.Hand
        CmdEsci.Font = New Font("Tahoma", 10.8!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        CmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        CmdEsci.HoverImage = CType(resources.GetObject("CmdEsci.HoverImage"), Image)
        CmdEsci.Image = CType(resources.GetObject("CmdEsci.Image"), Image)
        CmdEsci.ImageFixedSize = New Size(32, 32)
        CmdEsci.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        CmdEsci.Location = New Point(975, 609)
        CmdEsci.Margin = New Padding(4, 5, 4, 5)
        CmdEsci.Name = "CmdEsci"
        CmdEsci.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlE)
        CmdEsci.Size = New Size(101, 94)
        CmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        CmdEsci.TabIndex = 88
        CmdEsci.TabStop = False
        CmdEsci.Text = "ESCI"
        CmdEsci.TextColor = Color.Red
        'CmdSalva
        CmdSalva.AccessibleRole = AccessibleRole.PushButton
        CmdSalva.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        CmdSalva.BackColor = Color.Transparent
        CmdSalva.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        CmdSalva.Cursor = Cursors.Hand
        CmdSalva.Font = New Font("Tahoma", 10.8!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        CmdSalva.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        CmdSalva.HoverImage = CType(resources.GetObject("CmdSalva.HoverImage"), Image)
        CmdSalva.Image = CType(resources.GetObject("CmdSalva.Image"), Image)
        CmdSalva.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        CmdSalva.Location = New Point(975, 505)
        CmdSalva.Margin = New Padding(4, 5, 4, 5)
        CmdSalva.Name = "CmdSalva"
        CmdSalva.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlS)
        CmdSalva.Size = New Size(101, 94)
        CmdSalva.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        CmdSalva.TabIndex = 87
        CmdSalva.TabStop = False
        CmdSalva.Text = "SALVA"
        CmdSalva.TextColor = Color.DarkGreen
        'iGridBanco
        iGridBanco.Anchor = CType((((AnchorStyles.Top Or AnchorStyles.Bottom) _
            Or AnchorStyles.Left) _
            Or AnchorStyles.Right), AnchorStyles)
        iGridBanco.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        iGridBanco.BorderStyle = CType(2, EvteRio.Windows.iGridLib.iGBorderStyle)
        IColStIdRighe.CellStyle = IgCellTestoReadOnly
        IColStIdRighe.ColHdrStyle = iGColStyel
        IColStIdRighe.Key = "id"
        IColStIdRighe.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStIdRighe.Visible = False
        IColStIdTestata.CellStyle = IgCellTestoReadOnly
        IColStIdTestata.ColHdrStyle = iGColStyel
        IColStIdTestata.Key = "idTestata"
        IColStIdTestata.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStIdTestata.Visible = False
        IColStNumRiga.CellStyle = IGcellNRiga
        IColStNumRiga.ColHdrStyle = iGColStyel
        IColStNumRiga.Key = "NumRiga"
        IColStNumRiga.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStNumRiga.Text = "N.R"
        IColStNumRiga.Width = 65
        IColStTab.CellStyle = iGridBancoCol3CellStyle
        IColStTab.ColHdrStyle = iGridBancoCol3ColHdrStyle
        IColStTab.Key = "TabellaSoggetto"
        IColStTab.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStTab.Visible = False
        IColStDesTab.CellStyle = IgCellTestoReadOnly
        IColStDesTab.ColHdrStyle = iGColStyel
        IColStDesTab.Key = "DecodificaTabella"
        IColStDesTab.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStDesTab.Text = "Tipo. Sog."
        IColStDesTab.Visible = False
        IColStDesTab.Width = 120
        IColStCodSogg.CellStyle = IgCellTestoReadOnly
        IColStCodSogg.ColHdrStyle = iGColStyel
        IColStCodSogg.Key = "CodiceSoggetto"
        IColStCodSogg.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStCodSogg.Text = "Cod. For."
        IColStCodSogg.Visible = False
        IColStFK_SoggRif.CellStyle = IgCellTestoReadOnly
        IColStFK_SoggRif.ColHdrStyle = iGColStyel
        IColStFK_SoggRif.Key = "DenominazioneSoggetto"
        IColStFK_SoggRif.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStFK_SoggRif.Text = "Fornitore"
        IColStFK_SoggRif.Visible = False
        IColStFK_SoggRif.Width = 192
        IColStFK_Mag.CellStyle = iGridBancoCol7CellStyle
        IColStFK_Mag.ColHdrStyle = iGridBancoCol7ColHdrStyle
        IColStFK_Mag.Key = "Fk_Magazzino"
        IColStFK_Mag.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStFK_Mag.Visible = False
        IColStMag.CellStyle = iGridBancoCol8CellStyle
        IColStMag.ColHdrStyle = iGridBancoCol8ColHdrStyle
        IColStMag.Key = "Magazzino"
        IColStMag.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStMag.Visible = False
        IColStTipoMov.CellStyle = iGridBancoCol9CellStyle
        IColStTipoMov.ColHdrStyle = iGridBancoCol9ColHdrStyle
        IColStTipoMov.Key = "Tipo_Movimimento"
        IColStTipoMov.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStTipoMov.Visible = False
        IColStFk_TipoDoc.CellStyle = iGridBancoCol10CellStyle
        IColStFk_TipoDoc.ColHdrStyle = iGridBancoCol10ColHdrStyle
        IColStFk_TipoDoc.Key = "Fk_TipoDocumento"
        IColStFk_TipoDoc.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStFk_TipoDoc.Visible = False
        IColStFk_TipoDoc.Width = 112
        IColStTipoDoc.CellStyle = iGridBancoCol11CellStyle
        IColStTipoDoc.ColHdrStyle = iGridBancoCol11ColHdrStyle
        IColStTipoDoc.Key = "TipoDocumento"
        IColStTipoDoc.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStTipoDoc.Visible = False
        IColStCbMov.CellStyle = iGridBancoCol12CellStyle
        IColStCbMov.ColHdrStyle = iGridBancoCol12ColHdrStyle
        IColStCbMov.Key = "CbMovimento"
        IColStCbMov.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStCbMov.Visible = False
        IColStCodCategoria.CellStyle = iGridBancoCol29CellStyle
        IColStCodCategoria.ColHdrStyle = iGridBancoCol29ColHdrStyle
        IColStCodCategoria.Key = "CodiceCategoria"
        IColStCodCategoria.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStCodCategoria.Text = "CodiceCategoria"
        IColStCodCategoria.Visible = False
        IColStCodArt.CellStyle = IgCellTestoReadOnly
        IColStCodArt.ColHdrStyle = iGColStyel
        IColStCodArt.Key = "codiceArticolo"
        IColStCodArt.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStCodArt.Text = "CODICE"
        IColStCodArt.Width = 147
        IColStDesArt.CellStyle = IgCellTestoReadOnly
        IColStDesArt.ColHdrStyle = iGColStyel
        IColStDesArt.Key = "Articolo"
        IColStDesArt.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IColStDesArt.Text = "DESCRIZIONE"
        IColStDesArt.Width = 450
        iGridBancoCol18.CellStyle = IGCell_INTERO
        iGridBancoCol18.ColHdrStyle = iGColEditabile
        iGridBancoCol18.Key = "Qta"
        iGridBancoCol18.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol18.Text = "Q.ta"
        iGridBancoCol18.Width = 66
        iGridBancoCol19.CellStyle = IGCell_Double
        iGridBancoCol19.ColHdrStyle = iGColEditabile
        iGridBancoCol19.Key = "PrezzoUnitario"
        iGridBancoCol19.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol19.Text = "P.zzo Unit"
        iGridBancoCol19.Width = 111
        iGridBancoCol20.CellStyle = IGC_Double_Read
        iGridBancoCol20.ColHdrStyle = iGColStyel
        iGridBancoCol20.Key = "PrezzoTot"
        iGridBancoCol20.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol20.Text = "P.zzo Tot"
        iGridBancoCol20.Width = 125
        iGridBancoCol21.CellStyle = iGridBancoCol18CellStyle
        iGridBancoCol21.ColHdrStyle = iGridBancoCol18ColHdrStyle
        iGridBancoCol21.Key = "DataDocumento"
        iGridBancoCol21.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol21.Visible = False
        iGridBancoCol22.CellStyle = iGridBancoCol19CellStyle
        iGridBancoCol22.ColHdrStyle = iGridBancoCol19ColHdrStyle
        iGridBancoCol22.Key = "NumeroDocumento"
        iGridBancoCol22.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol22.Visible = False
        iGridBancoCol23.CellStyle = iGridBancoCol20CellStyle
        iGridBancoCol23.ColHdrStyle = iGridBancoCol20ColHdrStyle
        iGridBancoCol23.Key = "Causale"
        iGridBancoCol23.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol23.Text = "Causale"
        iGridBancoCol23.Visible = False
        iGridBancoCol24.CellStyle = iGridBancoCol21CellStyle
        iGridBancoCol24.ColHdrStyle = iGridBancoCol21ColHdrStyle
        iGridBancoCol24.Key = "Fk_Vettore"
        iGridBancoCol24.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol24.Visible = False
        iGridBancoCol25.CellStyle = iGridBancoCol22CellStyle
        iGridBancoCol25.ColHdrStyle = iGridBancoCol22ColHdrStyle
        iGridBancoCol25.Key = "Vettore"
        iGridBancoCol25.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol25.Visible = False
        iGridBancoCol26.CellStyle = iGridBancoCol23CellStyle
        iGridBancoCol26.ColHdrStyle = iGridBancoCol23ColHdrStyle
        iGridBancoCol26.Key = "DataIns"
        iGridBancoCol26.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol26.Visible = False
        iGridBancoCol27.CellStyle = iGridBancoCol24CellStyle
        iGridBancoCol27.ColHdrStyle = iGridBancoCol24ColHdrStyle
        iGridBancoCol27.Key = "DataMod"
        iGridBancoCol27.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol27.Visible = False
        iGridBancoCol28.CellStyle = iGridBancoCol25CellStyle
        iGridBancoCol28.ColHdrStyle = iGridBancoCol25ColHdrStyle
        iGridBancoCol28.Key = "Idutente"
        iGridBancoCol28.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol28.Visible = False
        iGridBancoCol29.CellStyle = iGridBancoCol26CellStyle
        iGridBancoCol29.ColHdrStyle = iGridBancoCol26ColHdrStyle
        iGridBancoCol29.Key = "utente"
        iGridBancoCol29.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol29.Visible = False
        iGridBancoCol30.CellStyle = iGridBancoCol27CellStyle
        iGridBancoCol30.ColHdrStyle = iGridBancoCol27ColHdrStyle
        iGridBancoCol30.Key = "IdutenteMod"
        iGridBancoCol30.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol30.Visible = False
        iGridBancoCol31.CellStyle = iGridBancoCol28CellStyle
        iGridBancoCol31.ColHdrStyle = iGridBancoCol28ColHdrStyle
        iGridBancoCol31.Key = "UtenteMod"
        iGridBancoCol31.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBancoCol31.Visible = False
        iGridBanco.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {IColStIdRighe, IColStIdTestata, IColStNumRiga, IColStTab, IColStDesTab, IColStCodSogg, IColStFK_SoggRif, IColStFK_Mag, IColStMag, IColStTipoMov, IColStFk_TipoDoc, IColStTipoDoc, IColStCbMov, IColStCodCategoria, IColStCodArt, IColStDesArt, iGridBancoCol18, iGridBancoCol19, iGridBancoCol20, iGridBancoCol21, iGridBancoCol22, iGridBancoCol23, iGridBancoCol24, iGridBancoCol25, iGridBancoCol26, iGridBancoCol27, iGridBancoCol28, iGridBancoCol29, iGridBancoCol30, iGridBancoCol31})
        iGridBanco.CurCellBackColor = Color.White
        iGridBanco.CurCellForeColor = Color.Maroon
        iGridBanco.DefaultAutoGroupRow.Height = 26
        iGridBanco.DefaultCol.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridBanco.DefaultRow.Height = 26
        iGridBanco.DefaultRow.NormalCellHeight = 26
        iGridBanco.EllipsisButtonGlyph = CType(resources.GetObject("iGridBanco.EllipsisButtonGlyph"), Image)
        iGridBanco.Font = New Font("Tahoma", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        iGridBanco.Header.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        iGridBanco.Header.Height = 26
        iGridBanco.Location = New Point(0, 305)
        iGridBanco.Name = "iGridBanco"
        iGridBanco.RowHeader.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        iGridBanco.RowMode = True
        iGridBanco.RowModeHasCurCell = True
        iGridBanco.RowSelectionInCellMode = CType(2, EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes)
        iGridBanco.ScrollBarSettings.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        iGridBanco.ScrollGroupRows = True
        iGridBanco.SelectionMode = CType(3, EvteRio.Windows.iGridLib.iGSelectionMode)
        iGridBanco.Size = New Size(968, 398)
        iGridBanco.TabIndex = 241
        iGridBanco.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(0, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), CType(6, EvteRio.Windows.iGridLib.iGActions), 0, "Vai Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(0, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), CType(8, EvteRio.Windows.iGridLib.iGActions), 1, "Vai All'ultima Riga", True, Nothing)})
        'URicerca
        URicerca.BackColor = Color.White
        URicerca.BorderStyle = BorderStyle.FixedSingle
        URicerca.Font = New Font("Tahoma", 7.8!)
        URicerca.Location = New Point(974, 305)
        URicerca.Name = "URicerca"
        URicerca.Size = New Size(91, 88)
        URicerca.TabIndex = 242
        URicerca.Visible = False
        'LabelXWait
        LabelXWait.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        LabelXWait.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelXWait.BackgroundStyle.BackColor = Color.White
        LabelXWait.BackgroundStyle.BorderBottom = CType(2, DevComponents.DotNetBar.eStyleBorderType)
        LabelXWait.BackgroundStyle.BorderBottomColor = Color.GreenYellow
        LabelXWait.BackgroundStyle.BorderBottomWidth = 1
        LabelXWait.BackgroundStyle.BorderLeft = CType(2, DevComponents.DotNetBar.eStyleBorderType)
        LabelXWait.BackgroundStyle.BorderLeftColor = Color.Navy
        LabelXWait.BackgroundStyle.BorderLeftWidth = 1
        LabelXWait.BackgroundStyle.BorderRight = CType(2, DevComponents.DotNetBar.eStyleBorderType)
        LabelXWait.BackgroundStyle.BorderRightColor = Color.Navy
        LabelXWait.BackgroundStyle.BorderRightWidth = 1
        LabelXWait.BackgroundStyle.BorderTop = CType(2, DevComponents.DotNetBar.eStyleBorderType)
        LabelXWait.BackgroundStyle.BorderTopColor = Color.Green
        LabelXWait.BackgroundStyle.BorderTopWidth = 1
        LabelXWait.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        LabelXWait.Font = New Font("Tahoma", 9.75!, CType((FontStyle.Bold Or FontStyle.Italic), FontStyle), GraphicsUnit.Point, CByte(0))
        LabelXWait.ForeColor = Color.Navy
        LabelXWait.Image = CType(resources.GetObject("LabelXWait.Image"), Image)
        LabelXWait.Location = New Point(377, 326)
        LabelXWait.Name = "LabelXWait"
        LabelXWait.Size = New Size(322, 42)
        LabelXWait.TabIndex = 245
        LabelXWait.Text = "Caricamento dati in corso..."
        LabelXWait.TextAlignment = StringAlignment.Center
        LabelXWait.TextLineAlignment = StringAlignment.Near
        LabelXWait.Visible = False
        LabelXWait.WordWrap = True
        'ProgressBar_Caricamento
        ProgressBar_Caricamento.Anchor = CType((AnchorStyles.Bottom Or AnchorStyles.Right), AnchorStyles)
        ProgressBar_Caricamento.BackColor = Color.White
        ProgressBar_Caricamento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        ProgressBar_Caricamento.ChunkColor = Color.Green
        ProgressBar_Caricamento.ChunkColor2 = Color.Green
        ProgressBar_Caricamento.Location = New Point(377, 365)
        ProgressBar_Caricamento.Name = "ProgressBar_Caricamento"
        ProgressBar_Caricamento.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
        ProgressBar_Caricamento.Size = New Size(322, 25)
        ProgressBar_Caricamento.Step = 20
        ProgressBar_Caricamento.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        ProgressBar_Caricamento.TabIndex = 246
        ProgressBar_Caricamento.Text = "Caricamento in corso ... "
        ProgressBar_Caricamento.TextVisible = True
        ProgressBar_Caricamento.Value = 50
        ProgressBar_Caricamento.Visible = False
        'Frm_MAG_CARICO
        AutoScaleDimensions = New SizeF(7.0!, 16.0!)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1077, 717)
        ControlBox = False
        Controls.Add(LabelXWait)
        Controls.Add(ProgressBar_Caricamento)
        Controls.Add(URicerca)
        Controls.Add(iGridBanco)
        Controls.Add(cmdCancellaRiga)
        Controls.Add(CmdEsci)
        Controls.Add(CmdSalva)
        Controls.Add(Gr_BoxDatiDiCarico)
        Controls.Add(PanelInfo)
        DoubleBuffered = True
        Font = New Font("Tahoma", 7.8!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        Name = "Frm_MAG_CARICO"
        StartPosition = FormStartPosition.CenterScreen
        Text = "M O V I M E N T O    D I    C A R I C O"
        PanelInfo.ResumeLayout(False)
        CType(DDataDoc, ComponentModel.ISupportInitialize).EndInit()
        Gr_BoxDatiDiCarico.ResumeLayout(False)
        CType(iQtaInt, ComponentModel.ISupportInitialize).EndInit()
        CType(iGridBanco, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub
End Class
