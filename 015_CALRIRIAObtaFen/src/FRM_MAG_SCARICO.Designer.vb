<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_MAG_SCARICO
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAG_SCARICO))
        Dim iGridColPattern5 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern6 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern7 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern8 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern9 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern10 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern11 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern12 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern13 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern14 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern15 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern16 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern17 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern18 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern19 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern20 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern21 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern22 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern23 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern24 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern25 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern26 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern27 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern28 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern29 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern30 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern31 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern32 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern33 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGridColPattern34 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Me.IgCellTestoReadOnly = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.iGColStyel = New EvteRio.Windows.iGridLib.iGColHdrStyleDesign()
        Me.IGcellNRiga = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.IGCell_INTERO = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.iGColEditabile = New EvteRio.Windows.iGridLib.iGColHdrStyleDesign()
        Me.IGCell_Double = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.IGC_Double_Read = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.PanelInfo = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.ComboMagazzinoScarico = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label_magazzinoCarico = New DevComponents.DotNetBar.LabelX()
        Me.Ck_Ana_docente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodVettore = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtVettore = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblSoggetto = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Check_Doc_Man = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TxtFornitore = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtCodFornitore = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtNumerazione = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Ck_Ana_Presidenze = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_Ana_SubAgente = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ComboMagazzinoCarico = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCausale = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.DDataDoc = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.comboTipoDoc = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelTitolo = New DevComponents.DotNetBar.LabelX()
        Me.RCarico = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Gr_BoxDatiDiCarico = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.txtIsbn = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.iQtaInt = New DevComponents.Editors.IntegerInput()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.cmdInsArticolo = New DevComponents.DotNetBar.ButtonX()
        Me.lblTitolo = New DevComponents.DotNetBar.LabelX()
        Me.LblTipoArticolo = New DevComponents.DotNetBar.LabelX()
        Me.Txt_Libro = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.iGridBanco = New EvteRio.Windows.iGridLib.iGrid()
        Me.URicerca = New CALRIRIA.ObtaFen.ucRicerche()
        Me.cmdCancellaRiga = New DevComponents.DotNetBar.ButtonX()
        Me.CmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.CmdSalva = New DevComponents.DotNetBar.ButtonX()
        Me.LabelXWait = New DevComponents.DotNetBar.LabelX()
        Me.ProgressBar_Caricamento = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.TXTCODCATEGORIA = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.iGridBancoCol29CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.iGridBancoCol29ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.PanelInfo.SuspendLayout()
        CType(Me.DDataDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gr_BoxDatiDiCarico.SuspendLayout()
        CType(Me.iQtaInt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iGridBanco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IgCellTestoReadOnly
        '
        Me.IgCellTestoReadOnly.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IgCellTestoReadOnly.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.IgCellTestoReadOnly.TextTrimming = EvteRio.Windows.iGridLib.iGStringTrimming.Word
        '
        'iGColStyel
        '
        Me.iGColStyel.BackColor = System.Drawing.Color.LightGray
        Me.iGColStyel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iGColStyel.ForeColor = System.Drawing.Color.Navy
        Me.iGColStyel.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.TopCenter
        '
        'IGcellNRiga
        '
        Me.IGcellNRiga.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGcellNRiga.ForeColor = System.Drawing.Color.Navy
        Me.IGcellNRiga.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.IGcellNRiga.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        '
        'IGCell_INTERO
        '
        Me.IGCell_INTERO.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGCell_INTERO.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGCell_INTERO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGCell_INTERO.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IGCell_INTERO.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleRight
        Me.IGCell_INTERO.ValueType = GetType(Short)
        '
        'iGColEditabile
        '
        Me.iGColEditabile.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.iGColEditabile.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iGColEditabile.ForeColor = System.Drawing.Color.Navy
        Me.iGColEditabile.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.TopCenter
        '
        'IGCell_Double
        '
        Me.IGCell_Double.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGCell_Double.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGCell_Double.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGCell_Double.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IGCell_Double.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleRight
        Me.IGCell_Double.ValueType = GetType(Double)
        '
        'IGC_Double_Read
        '
        Me.IGC_Double_Read.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.IGC_Double_Read.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleRight
        Me.IGC_Double_Read.ValueType = GetType(Double)
        '
        'PanelInfo
        '
        Me.PanelInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelInfo.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelInfo.Controls.Add(Me.LabelX8)
        Me.PanelInfo.Controls.Add(Me.ComboMagazzinoScarico)
        Me.PanelInfo.Controls.Add(Me.Label_magazzinoCarico)
        Me.PanelInfo.Controls.Add(Me.Ck_Ana_docente)
        Me.PanelInfo.Controls.Add(Me.LabelX2)
        Me.PanelInfo.Controls.Add(Me.LabelX6)
        Me.PanelInfo.Controls.Add(Me.TxtCodVettore)
        Me.PanelInfo.Controls.Add(Me.TxtVettore)
        Me.PanelInfo.Controls.Add(Me.LblSoggetto)
        Me.PanelInfo.Controls.Add(Me.LabelX1)
        Me.PanelInfo.Controls.Add(Me.Check_Doc_Man)
        Me.PanelInfo.Controls.Add(Me.TxtFornitore)
        Me.PanelInfo.Controls.Add(Me.TxtCodFornitore)
        Me.PanelInfo.Controls.Add(Me.txtNumerazione)
        Me.PanelInfo.Controls.Add(Me.Ck_Ana_Presidenze)
        Me.PanelInfo.Controls.Add(Me.ck_Ana_SubAgente)
        Me.PanelInfo.Controls.Add(Me.ComboMagazzinoCarico)
        Me.PanelInfo.Controls.Add(Me.LabelX4)
        Me.PanelInfo.Controls.Add(Me.TxtCausale)
        Me.PanelInfo.Controls.Add(Me.LabelX3)
        Me.PanelInfo.Controls.Add(Me.DDataDoc)
        Me.PanelInfo.Controls.Add(Me.comboTipoDoc)
        Me.PanelInfo.Controls.Add(Me.LabelTitolo)
        Me.PanelInfo.Controls.Add(Me.RCarico)
        Me.PanelInfo.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelInfo.Location = New System.Drawing.Point(0, 0)
        Me.PanelInfo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PanelInfo.Name = "PanelInfo"
        Me.PanelInfo.Size = New System.Drawing.Size(1076, 205)
        Me.PanelInfo.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelInfo.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelInfo.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelInfo.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelInfo.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelInfo.Style.GradientAngle = 90
        Me.PanelInfo.TabIndex = 2
        '
        'LabelX8
        '
        Me.LabelX8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX8.ForeColor = System.Drawing.Color.Red
        Me.LabelX8.Image = CType(resources.GetObject("LabelX8.Image"), System.Drawing.Image)
        Me.LabelX8.Location = New System.Drawing.Point(341, 7)
        Me.LabelX8.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.PaddingRight = 3
        Me.LabelX8.Size = New System.Drawing.Size(199, 29)
        Me.LabelX8.TabIndex = 143
        Me.LabelX8.Text = "Magazzino di Scarico"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboMagazzinoScarico
        '
        Me.ComboMagazzinoScarico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboMagazzinoScarico.DisplayMember = "Text"
        Me.ComboMagazzinoScarico.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboMagazzinoScarico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMagazzinoScarico.FocusCuesEnabled = False
        Me.ComboMagazzinoScarico.FocusHighlightEnabled = True
        Me.ComboMagazzinoScarico.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboMagazzinoScarico.FormattingEnabled = True
        Me.ComboMagazzinoScarico.ItemHeight = 23
        Me.ComboMagazzinoScarico.Location = New System.Drawing.Point(549, 7)
        Me.ComboMagazzinoScarico.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboMagazzinoScarico.Name = "ComboMagazzinoScarico"
        Me.ComboMagazzinoScarico.Size = New System.Drawing.Size(513, 29)
        Me.ComboMagazzinoScarico.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboMagazzinoScarico.TabIndex = 2
        Me.ComboMagazzinoScarico.WatermarkColor = System.Drawing.Color.Gray
        Me.ComboMagazzinoScarico.WatermarkText = "Selezionare Magazzino di Scarico"
        '
        'Label_magazzinoCarico
        '
        Me.Label_magazzinoCarico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.Label_magazzinoCarico.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_magazzinoCarico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_magazzinoCarico.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_magazzinoCarico.Image = CType(resources.GetObject("Label_magazzinoCarico.Image"), System.Drawing.Image)
        Me.Label_magazzinoCarico.Location = New System.Drawing.Point(341, 37)
        Me.Label_magazzinoCarico.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.Label_magazzinoCarico.Name = "Label_magazzinoCarico"
        Me.Label_magazzinoCarico.PaddingRight = 3
        Me.Label_magazzinoCarico.Size = New System.Drawing.Size(199, 29)
        Me.Label_magazzinoCarico.TabIndex = 141
        Me.Label_magazzinoCarico.Text = "Magazzino di Carico"
        Me.Label_magazzinoCarico.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Ck_Ana_docente
        '
        Me.Ck_Ana_docente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Ana_docente.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Ck_Ana_docente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Ana_docente.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Ana_docente.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Ana_docente.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Ana_docente.Location = New System.Drawing.Point(969, 77)
        Me.Ck_Ana_docente.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ck_Ana_docente.Name = "Ck_Ana_docente"
        Me.Ck_Ana_docente.Size = New System.Drawing.Size(97, 22)
        Me.Ck_Ana_docente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Ana_docente.TabIndex = 140
        Me.Ck_Ana_docente.Tag = "Tbl_Docente"
        Me.Ck_Ana_docente.Text = "Docente"
        Me.Ck_Ana_docente.TextColor = System.Drawing.Color.Red
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(17, 171)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 3
        Me.LabelX2.Size = New System.Drawing.Size(164, 26)
        Me.LabelX2.TabIndex = 139
        Me.LabelX2.Text = "Data Documento"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX6.Image = CType(resources.GetObject("LabelX6.Image"), System.Drawing.Image)
        Me.LabelX6.Location = New System.Drawing.Point(17, 141)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.PaddingRight = 3
        Me.LabelX6.Size = New System.Drawing.Size(171, 24)
        Me.LabelX6.TabIndex = 138
        Me.LabelX6.Text = "Vettore"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtCodVettore
        '
        '
        '
        '
        Me.TxtCodVettore.BackColor = System.Drawing.Color.White
        Me.TxtCodVettore.Border.Class = "TextBoxBorder"
        Me.TxtCodVettore.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCodVettore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodVettore.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodVettore.FocusHighlightEnabled = True
        Me.TxtCodVettore.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.TxtCodVettore.ForeColor = System.Drawing.Color.Black
        Me.TxtCodVettore.HideSelection = False
        Me.TxtCodVettore.Location = New System.Drawing.Point(197, 139)
        Me.TxtCodVettore.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCodVettore.Name = "TxtCodVettore"
        Me.TxtCodVettore.ReadOnly = True
        Me.TxtCodVettore.Size = New System.Drawing.Size(66, 28)
        Me.TxtCodVettore.TabIndex = 137
        Me.TxtCodVettore.TabStop = False
        Me.TxtCodVettore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtCodVettore.WatermarkColor = System.Drawing.Color.Gray
        '
        'TxtVettore
        '
        Me.TxtVettore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.TxtVettore.BackColor = System.Drawing.Color.White
        Me.TxtVettore.Border.Class = "TextBoxBorder"
        Me.TxtVettore.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtVettore.ButtonCustom2.Image = CType(resources.GetObject("TxtVettore.ButtonCustom2.Image"), System.Drawing.Image)
        Me.TxtVettore.ButtonCustom2.Visible = True
        Me.TxtVettore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVettore.DisabledBackColor = System.Drawing.Color.White
        Me.TxtVettore.FocusHighlightEnabled = True
        Me.TxtVettore.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.TxtVettore.ForeColor = System.Drawing.Color.Black
        Me.TxtVettore.Location = New System.Drawing.Point(271, 139)
        Me.TxtVettore.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtVettore.Name = "TxtVettore"
        Me.TxtVettore.Size = New System.Drawing.Size(383, 28)
        Me.TxtVettore.TabIndex = 5
        Me.TxtVettore.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtVettore.WatermarkText = "Denominazione Vettore"
        '
        'LblSoggetto
        '
        '
        '
        '
        Me.LblSoggetto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblSoggetto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSoggetto.ForeColor = System.Drawing.Color.DarkGreen
        Me.LblSoggetto.Image = CType(resources.GetObject("LblSoggetto.Image"), System.Drawing.Image)
        Me.LblSoggetto.Location = New System.Drawing.Point(14, 77)
        Me.LblSoggetto.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.LblSoggetto.Name = "LblSoggetto"
        Me.LblSoggetto.PaddingRight = 3
        Me.LblSoggetto.Size = New System.Drawing.Size(85, 25)
        Me.LblSoggetto.TabIndex = 133
        Me.LblSoggetto.Text = "Cliente "
        Me.LblSoggetto.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(14, 108)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 3
        Me.LabelX1.Size = New System.Drawing.Size(174, 23)
        Me.LabelX1.TabIndex = 132
        Me.LabelX1.Text = "Tipo Documento"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Check_Doc_Man
        '
        Me.Check_Doc_Man.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Check_Doc_Man.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Check_Doc_Man.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_Doc_Man.Location = New System.Drawing.Point(694, 144)
        Me.Check_Doc_Man.Margin = New System.Windows.Forms.Padding(5)
        Me.Check_Doc_Man.Name = "Check_Doc_Man"
        Me.Check_Doc_Man.Size = New System.Drawing.Size(107, 21)
        Me.Check_Doc_Man.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Check_Doc_Man.TabIndex = 125
        Me.Check_Doc_Man.Text = "Manuale"
        Me.Check_Doc_Man.TextColor = System.Drawing.Color.Red
        '
        'TxtFornitore
        '
        Me.TxtFornitore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.TxtFornitore.BackColor = System.Drawing.Color.White
        Me.TxtFornitore.Border.Class = "TextBoxBorder"
        Me.TxtFornitore.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtFornitore.ButtonCustom.Image = CType(resources.GetObject("TxtFornitore.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtFornitore.ButtonCustom.Visible = True
        Me.TxtFornitore.ButtonCustom2.Image = CType(resources.GetObject("TxtFornitore.ButtonCustom2.Image"), System.Drawing.Image)
        Me.TxtFornitore.ButtonCustom2.Visible = True
        Me.TxtFornitore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFornitore.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFornitore.FocusHighlightEnabled = True
        Me.TxtFornitore.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtFornitore.ForeColor = System.Drawing.Color.Black
        Me.TxtFornitore.HideSelection = False
        Me.TxtFornitore.Location = New System.Drawing.Point(197, 76)
        Me.TxtFornitore.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtFornitore.Name = "TxtFornitore"
        Me.TxtFornitore.Size = New System.Drawing.Size(457, 26)
        Me.TxtFornitore.TabIndex = 3
        Me.TxtFornitore.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtFornitore.WatermarkText = "Denominazione Cliente"
        '
        'TxtCodFornitore
        '
        '
        '
        '
        Me.TxtCodFornitore.BackColor = System.Drawing.Color.White
        Me.TxtCodFornitore.Border.Class = "TextBoxBorder"
        Me.TxtCodFornitore.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCodFornitore.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodFornitore.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCodFornitore.FocusHighlightEnabled = True
        Me.TxtCodFornitore.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtCodFornitore.ForeColor = System.Drawing.Color.Black
        Me.TxtCodFornitore.HideSelection = False
        Me.TxtCodFornitore.Location = New System.Drawing.Point(108, 76)
        Me.TxtCodFornitore.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCodFornitore.Name = "TxtCodFornitore"
        Me.TxtCodFornitore.ReadOnly = True
        Me.TxtCodFornitore.Size = New System.Drawing.Size(80, 26)
        Me.TxtCodFornitore.TabIndex = 124
        Me.TxtCodFornitore.TabStop = False
        Me.TxtCodFornitore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtCodFornitore.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtNumerazione
        '
        Me.txtNumerazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtNumerazione.BackColor = System.Drawing.Color.White
        Me.txtNumerazione.Border.Class = "TextBoxBorder"
        Me.txtNumerazione.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNumerazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNumerazione.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumerazione.Enabled = False
        Me.txtNumerazione.FocusHighlightEnabled = True
        Me.txtNumerazione.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumerazione.ForeColor = System.Drawing.Color.Black
        Me.txtNumerazione.Location = New System.Drawing.Point(929, 138)
        Me.txtNumerazione.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtNumerazione.Name = "txtNumerazione"
        Me.txtNumerazione.Size = New System.Drawing.Size(143, 29)
        Me.txtNumerazione.TabIndex = 6
        Me.txtNumerazione.WatermarkText = "Numero doc"
        '
        'Ck_Ana_Presidenze
        '
        Me.Ck_Ana_Presidenze.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Ana_Presidenze.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Ck_Ana_Presidenze.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Ana_Presidenze.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Ana_Presidenze.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Ana_Presidenze.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_Ana_Presidenze.Location = New System.Drawing.Point(806, 77)
        Me.Ck_Ana_Presidenze.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Ck_Ana_Presidenze.Name = "Ck_Ana_Presidenze"
        Me.Ck_Ana_Presidenze.Size = New System.Drawing.Size(134, 22)
        Me.Ck_Ana_Presidenze.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ck_Ana_Presidenze.TabIndex = 103
        Me.Ck_Ana_Presidenze.Tag = "SediScolastiche"
        Me.Ck_Ana_Presidenze.Text = "Presidenza"
        Me.Ck_Ana_Presidenze.TextColor = System.Drawing.Color.Red
        '
        'ck_Ana_SubAgente
        '
        Me.ck_Ana_SubAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck_Ana_SubAgente.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ck_Ana_SubAgente.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_Ana_SubAgente.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_Ana_SubAgente.Checked = True
        Me.ck_Ana_SubAgente.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_Ana_SubAgente.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_Ana_SubAgente.CheckValue = "Y"
        Me.ck_Ana_SubAgente.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_Ana_SubAgente.Location = New System.Drawing.Point(662, 77)
        Me.ck_Ana_SubAgente.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ck_Ana_SubAgente.Name = "ck_Ana_SubAgente"
        Me.ck_Ana_SubAgente.Size = New System.Drawing.Size(120, 22)
        Me.ck_Ana_SubAgente.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_Ana_SubAgente.TabIndex = 102
        Me.ck_Ana_SubAgente.Tag = "AnagraficaSubAgente"
        Me.ck_Ana_SubAgente.Text = "Sub Agente"
        Me.ck_Ana_SubAgente.TextColor = System.Drawing.Color.DarkGreen
        '
        'ComboMagazzinoCarico
        '
        Me.ComboMagazzinoCarico.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboMagazzinoCarico.DisplayMember = "Text"
        Me.ComboMagazzinoCarico.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboMagazzinoCarico.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMagazzinoCarico.FocusCuesEnabled = False
        Me.ComboMagazzinoCarico.FocusHighlightEnabled = True
        Me.ComboMagazzinoCarico.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboMagazzinoCarico.FormattingEnabled = True
        Me.ComboMagazzinoCarico.ItemHeight = 23
        Me.ComboMagazzinoCarico.Location = New System.Drawing.Point(549, 37)
        Me.ComboMagazzinoCarico.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ComboMagazzinoCarico.Name = "ComboMagazzinoCarico"
        Me.ComboMagazzinoCarico.Size = New System.Drawing.Size(513, 29)
        Me.ComboMagazzinoCarico.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboMagazzinoCarico.TabIndex = 1
        Me.ComboMagazzinoCarico.WatermarkColor = System.Drawing.Color.Gray
        Me.ComboMagazzinoCarico.WatermarkText = "Selezionare Magazzino di Destinazione"
        '
        'LabelX4
        '
        Me.LabelX4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelX4.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX4.Location = New System.Drawing.Point(855, 138)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(66, 26)
        Me.LabelX4.TabIndex = 98
        Me.LabelX4.Text = "N° Doc."
        '
        'TxtCausale
        '
        '
        '
        '
        Me.TxtCausale.BackColor = System.Drawing.Color.White
        Me.TxtCausale.Border.Class = "TextBoxBorder"
        Me.TxtCausale.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCausale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCausale.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCausale.FocusHighlightEnabled = True
        Me.TxtCausale.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCausale.ForeColor = System.Drawing.Color.Black
        Me.TxtCausale.Location = New System.Drawing.Point(456, 171)
        Me.TxtCausale.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TxtCausale.Name = "TxtCausale"
        Me.TxtCausale.Size = New System.Drawing.Size(616, 29)
        Me.TxtCausale.TabIndex = 8
        Me.TxtCausale.WatermarkText = "Causale di Trasporto"
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX3.Location = New System.Drawing.Point(374, 170)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(78, 30)
        Me.LabelX3.TabIndex = 97
        Me.LabelX3.Text = "<b>Causale</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'DDataDoc
        '
        Me.DDataDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.DDataDoc.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DDataDoc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.DDataDoc.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
        Me.DDataDoc.ButtonDropDown.Visible = True
        Me.DDataDoc.DisabledBackColor = System.Drawing.Color.WhiteSmoke
        Me.DDataDoc.FocusHighlightEnabled = True
        Me.DDataDoc.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DDataDoc.IsPopupCalendarOpen = False
        Me.DDataDoc.Location = New System.Drawing.Point(196, 170)
        Me.DDataDoc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        '
        '
        '
        Me.DDataDoc.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.DDataDoc.MonthCalendar.BackgroundStyle.BackColor = System.Drawing.SystemColors.Window
        Me.DDataDoc.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDataDoc.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.DDataDoc.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DDataDoc.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DDataDoc.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DDataDoc.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DDataDoc.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DDataDoc.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DDataDoc.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDataDoc.MonthCalendar.DisplayMonth = New Date(2013, 3, 1, 0, 0, 0, 0)
        Me.DDataDoc.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.DDataDoc.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.DDataDoc.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.DDataDoc.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DDataDoc.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DDataDoc.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DDataDoc.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DDataDoc.MonthCalendar.TodayButtonVisible = True
        Me.DDataDoc.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.DDataDoc.Name = "DDataDoc"
        Me.DDataDoc.Size = New System.Drawing.Size(170, 29)
        Me.DDataDoc.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DDataDoc.TabIndex = 7
        Me.DDataDoc.WatermarkText = "Data Documento"
        '
        'comboTipoDoc
        '
        Me.comboTipoDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.comboTipoDoc.DisplayMember = "Text"
        Me.comboTipoDoc.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.comboTipoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTipoDoc.FocusCuesEnabled = False
        Me.comboTipoDoc.FocusHighlightEnabled = True
        Me.comboTipoDoc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.comboTipoDoc.FormattingEnabled = True
        Me.comboTipoDoc.ItemHeight = 20
        Me.comboTipoDoc.Location = New System.Drawing.Point(197, 108)
        Me.comboTipoDoc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.comboTipoDoc.Name = "comboTipoDoc"
        Me.comboTipoDoc.Size = New System.Drawing.Size(457, 26)
        Me.comboTipoDoc.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.comboTipoDoc.TabIndex = 4
        Me.comboTipoDoc.WatermarkColor = System.Drawing.Color.Gray
        Me.comboTipoDoc.WatermarkText = "Selezionare Tipo Documento"
        '
        'LabelTitolo
        '
        '
        '
        '
        Me.LabelTitolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelTitolo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitolo.ForeColor = System.Drawing.Color.Navy
        Me.LabelTitolo.Image = CType(resources.GetObject("LabelTitolo.Image"), System.Drawing.Image)
        Me.LabelTitolo.Location = New System.Drawing.Point(14, 7)
        Me.LabelTitolo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LabelTitolo.Name = "LabelTitolo"
        Me.LabelTitolo.Size = New System.Drawing.Size(318, 59)
        Me.LabelTitolo.TabIndex = 1
        Me.LabelTitolo.Text = "<font color=""RED""><b>CREAZIONE DOCUMENTO DI SCARICO X MAGAZZINO</b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<br/>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</font>"
        '
        'RCarico
        '
        '
        '
        '
        Me.RCarico.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RCarico.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RCarico.Image = CType(resources.GetObject("RCarico.Image"), System.Drawing.Image)
        Me.RCarico.Location = New System.Drawing.Point(1081, 7)
        Me.RCarico.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RCarico.Name = "RCarico"
        Me.RCarico.Size = New System.Drawing.Size(81, 72)
        Me.RCarico.TabIndex = 0
        '
        'Gr_BoxDatiDiCarico
        '
        Me.Gr_BoxDatiDiCarico.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gr_BoxDatiDiCarico.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Gr_BoxDatiDiCarico.CanvasColor = System.Drawing.SystemColors.Control
        Me.Gr_BoxDatiDiCarico.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Gr_BoxDatiDiCarico.Controls.Add(Me.TXTCODCATEGORIA)
        Me.Gr_BoxDatiDiCarico.Controls.Add(Me.txtIsbn)
        Me.Gr_BoxDatiDiCarico.Controls.Add(Me.iQtaInt)
        Me.Gr_BoxDatiDiCarico.Controls.Add(Me.LabelX5)
        Me.Gr_BoxDatiDiCarico.Controls.Add(Me.cmdInsArticolo)
        Me.Gr_BoxDatiDiCarico.Controls.Add(Me.lblTitolo)
        Me.Gr_BoxDatiDiCarico.Controls.Add(Me.LblTipoArticolo)
        Me.Gr_BoxDatiDiCarico.Controls.Add(Me.Txt_Libro)
        Me.Gr_BoxDatiDiCarico.DisabledBackColor = System.Drawing.Color.Empty
        Me.Gr_BoxDatiDiCarico.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gr_BoxDatiDiCarico.Location = New System.Drawing.Point(0, 212)
        Me.Gr_BoxDatiDiCarico.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Gr_BoxDatiDiCarico.Name = "Gr_BoxDatiDiCarico"
        Me.Gr_BoxDatiDiCarico.Size = New System.Drawing.Size(1076, 107)
        '
        '
        '
        Me.Gr_BoxDatiDiCarico.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.Gr_BoxDatiDiCarico.Style.BackColorGradientAngle = 90
        Me.Gr_BoxDatiDiCarico.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Gr_BoxDatiDiCarico.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Gr_BoxDatiDiCarico.Style.BorderBottomWidth = 1
        Me.Gr_BoxDatiDiCarico.Style.BorderColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Gr_BoxDatiDiCarico.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Gr_BoxDatiDiCarico.Style.BorderLeftWidth = 1
        Me.Gr_BoxDatiDiCarico.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Gr_BoxDatiDiCarico.Style.BorderRightWidth = 1
        Me.Gr_BoxDatiDiCarico.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Gr_BoxDatiDiCarico.Style.BorderTopWidth = 1
        Me.Gr_BoxDatiDiCarico.Style.CornerDiameter = 4
        Me.Gr_BoxDatiDiCarico.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Gr_BoxDatiDiCarico.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Gr_BoxDatiDiCarico.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Gr_BoxDatiDiCarico.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        '
        '
        Me.Gr_BoxDatiDiCarico.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Gr_BoxDatiDiCarico.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Gr_BoxDatiDiCarico.TabIndex = 3
        '
        'txtIsbn
        '
        '
        '
        '
        Me.txtIsbn.BackColor = System.Drawing.Color.White
        Me.txtIsbn.Border.Class = "TextBoxBorder"
        Me.txtIsbn.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtIsbn.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtIsbn.DisabledBackColor = System.Drawing.Color.White
        Me.txtIsbn.FocusHighlightEnabled = True
        Me.txtIsbn.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIsbn.ForeColor = System.Drawing.Color.Black
        Me.txtIsbn.HideSelection = False
        Me.txtIsbn.Location = New System.Drawing.Point(120, 74)
        Me.txtIsbn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtIsbn.Name = "txtIsbn"
        Me.txtIsbn.Size = New System.Drawing.Size(259, 29)
        Me.txtIsbn.TabIndex = 2
        Me.txtIsbn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtIsbn.WatermarkColor = System.Drawing.Color.Gray
        Me.txtIsbn.WatermarkText = "CODICE ISBN"
        '
        'iQtaInt
        '
        '
        '
        '
        Me.iQtaInt.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iQtaInt.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.iQtaInt.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iQtaInt.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iQtaInt.ForeColor = System.Drawing.Color.Navy
        Me.iQtaInt.Location = New System.Drawing.Point(120, 41)
        Me.iQtaInt.MinValue = 0
        Me.iQtaInt.Name = "iQtaInt"
        Me.iQtaInt.Size = New System.Drawing.Size(102, 29)
        Me.iQtaInt.TabIndex = 1
        Me.iQtaInt.Value = 1
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.Navy
        Me.LabelX5.Location = New System.Drawing.Point(6, 41)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(106, 23)
        Me.LabelX5.TabIndex = 103
        Me.LabelX5.Text = "Q.ta : "
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmdInsArticolo
        '
        Me.cmdInsArticolo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdInsArticolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdInsArticolo.BackColor = System.Drawing.Color.Transparent
        Me.cmdInsArticolo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdInsArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdInsArticolo.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInsArticolo.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdInsArticolo.Image = CType(resources.GetObject("cmdInsArticolo.Image"), System.Drawing.Image)
        Me.cmdInsArticolo.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.cmdInsArticolo.Location = New System.Drawing.Point(897, 4)
        Me.cmdInsArticolo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdInsArticolo.Name = "cmdInsArticolo"
        Me.cmdInsArticolo.Size = New System.Drawing.Size(164, 32)
        Me.cmdInsArticolo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdInsArticolo.TabIndex = 101
        Me.cmdInsArticolo.TabStop = False
        Me.cmdInsArticolo.Text = "NUOVO LIBRO"
        '
        'lblTitolo
        '
        Me.lblTitolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitolo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lblTitolo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTitolo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.lblTitolo.BackgroundStyle.BorderBottomWidth = 1
        Me.lblTitolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTitolo.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Navy
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.Location = New System.Drawing.Point(4, 4)
        Me.lblTitolo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(1061, 34)
        Me.lblTitolo.TabIndex = 0
        Me.lblTitolo.Text = "Dati di Scarico"
        '
        'LblTipoArticolo
        '
        Me.LblTipoArticolo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LblTipoArticolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTipoArticolo.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTipoArticolo.ForeColor = System.Drawing.Color.Navy
        Me.LblTipoArticolo.Location = New System.Drawing.Point(6, 74)
        Me.LblTipoArticolo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LblTipoArticolo.Name = "LblTipoArticolo"
        Me.LblTipoArticolo.Size = New System.Drawing.Size(106, 29)
        Me.LblTipoArticolo.TabIndex = 1
        Me.LblTipoArticolo.Text = "ARTICOLO :"
        Me.LblTipoArticolo.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Txt_Libro
        '
        Me.Txt_Libro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.Txt_Libro.BackColor = System.Drawing.Color.White
        Me.Txt_Libro.Border.Class = "TextBoxBorder"
        Me.Txt_Libro.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Txt_Libro.ButtonCustom.Image = CType(resources.GetObject("Txt_Libro.ButtonCustom.Image"), System.Drawing.Image)
        Me.Txt_Libro.ButtonCustom.Visible = True
        Me.Txt_Libro.ButtonCustom2.Image = CType(resources.GetObject("Txt_Libro.ButtonCustom2.Image"), System.Drawing.Image)
        Me.Txt_Libro.ButtonCustom2.Visible = True
        Me.Txt_Libro.DisabledBackColor = System.Drawing.Color.White
        Me.Txt_Libro.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Libro.ForeColor = System.Drawing.Color.Black
        Me.Txt_Libro.Location = New System.Drawing.Point(524, 74)
        Me.Txt_Libro.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Txt_Libro.Name = "Txt_Libro"
        Me.Txt_Libro.PreventEnterBeep = True
        Me.Txt_Libro.Size = New System.Drawing.Size(541, 29)
        Me.Txt_Libro.TabIndex = 3
        Me.Txt_Libro.WatermarkText = "TITOLO LIBRO"
        '
        'iGridBanco
        '
        Me.iGridBanco.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.iGridBanco.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.StyleFlat
        Me.iGridBanco.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Standard
        iGridColPattern5.CellStyle = Me.IgCellTestoReadOnly
        iGridColPattern5.ColHdrStyle = Me.iGColStyel
        iGridColPattern5.Key = "id"
        iGridColPattern5.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern5.Visible = False
        iGridColPattern6.CellStyle = Me.IgCellTestoReadOnly
        iGridColPattern6.ColHdrStyle = Me.iGColStyel
        iGridColPattern6.Key = "idTestata"
        iGridColPattern6.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern6.Visible = False
        iGridColPattern7.CellStyle = Me.IGcellNRiga
        iGridColPattern7.ColHdrStyle = Me.iGColStyel
        iGridColPattern7.Key = "NumRiga"
        iGridColPattern7.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern7.Text = "N.R"
        iGridColPattern7.Width = 65
        iGridColPattern8.Key = "TabellaSoggetto"
        iGridColPattern8.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern8.Visible = False
        iGridColPattern9.CellStyle = Me.IgCellTestoReadOnly
        iGridColPattern9.ColHdrStyle = Me.iGColStyel
        iGridColPattern9.Key = "DecodificaTabella"
        iGridColPattern9.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern9.Text = "Tipo. Sog."
        iGridColPattern9.Visible = False
        iGridColPattern9.Width = 120
        iGridColPattern10.CellStyle = Me.IgCellTestoReadOnly
        iGridColPattern10.ColHdrStyle = Me.iGColStyel
        iGridColPattern10.Key = "CodiceSoggetto"
        iGridColPattern10.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern10.Text = "Cod. For."
        iGridColPattern10.Visible = False
        iGridColPattern11.CellStyle = Me.IgCellTestoReadOnly
        iGridColPattern11.ColHdrStyle = Me.iGColStyel
        iGridColPattern11.Key = "DenominazioneSoggetto"
        iGridColPattern11.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern11.Text = "Fornitore"
        iGridColPattern11.Visible = False
        iGridColPattern11.Width = 192
        iGridColPattern12.Key = "Fk_Magazzino"
        iGridColPattern12.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern12.Visible = False
        iGridColPattern13.Key = "Magazzino"
        iGridColPattern13.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern13.Visible = False
        iGridColPattern14.Key = "Tipo_Movimimento"
        iGridColPattern14.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern14.Visible = False
        iGridColPattern15.Key = "Fk_TipoDocumento"
        iGridColPattern15.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern15.Visible = False
        iGridColPattern15.Width = 112
        iGridColPattern16.Key = "TipoDocumento"
        iGridColPattern16.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern16.Visible = False
        iGridColPattern17.Key = "CbMovimento"
        iGridColPattern17.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern17.Visible = False
        iGridColPattern18.CellStyle = Me.iGridBancoCol29CellStyle
        iGridColPattern18.ColHdrStyle = Me.iGridBancoCol29ColHdrStyle
        iGridColPattern18.Key = "CodiceCategoria"
        iGridColPattern18.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern18.Text = "CodiceCategoria"
        iGridColPattern18.Visible = False
        iGridColPattern19.CellStyle = Me.IgCellTestoReadOnly
        iGridColPattern19.ColHdrStyle = Me.iGColStyel
        iGridColPattern19.Key = "codiceArticolo"
        iGridColPattern19.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern19.Text = "CODICE"
        iGridColPattern19.Width = 147
        iGridColPattern20.CellStyle = Me.IgCellTestoReadOnly
        iGridColPattern20.ColHdrStyle = Me.iGColStyel
        iGridColPattern20.Key = "Articolo"
        iGridColPattern20.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern20.Text = "DESCRIZIONE"
        iGridColPattern20.Width = 450
        iGridColPattern21.CellStyle = Me.IGCell_INTERO
        iGridColPattern21.ColHdrStyle = Me.iGColEditabile
        iGridColPattern21.Key = "Qta"
        iGridColPattern21.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern21.Text = "Q.ta"
        iGridColPattern21.Width = 66
        iGridColPattern22.CellStyle = Me.IGCell_Double
        iGridColPattern22.ColHdrStyle = Me.iGColEditabile
        iGridColPattern22.Key = "PrezzoUnitario"
        iGridColPattern22.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern22.Text = "P.zzo Unit"
        iGridColPattern22.Width = 111
        iGridColPattern23.CellStyle = Me.IGC_Double_Read
        iGridColPattern23.ColHdrStyle = Me.iGColStyel
        iGridColPattern23.Key = "PrezzoTot"
        iGridColPattern23.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern23.Text = "P.zzo Tot"
        iGridColPattern23.Width = 125
        iGridColPattern24.Key = "DataDocumento"
        iGridColPattern24.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern24.Visible = False
        iGridColPattern25.Key = "NumeroDocumento"
        iGridColPattern25.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern25.Visible = False
        iGridColPattern26.Key = "Causale"
        iGridColPattern26.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern26.Text = "Causale"
        iGridColPattern26.Visible = False
        iGridColPattern27.Key = "Fk_Vettore"
        iGridColPattern27.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern27.Visible = False
        iGridColPattern28.Key = "Vettore"
        iGridColPattern28.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern28.Visible = False
        iGridColPattern29.Key = "DataIns"
        iGridColPattern29.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern29.Visible = False
        iGridColPattern30.Key = "DataMod"
        iGridColPattern30.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern30.Visible = False
        iGridColPattern31.Key = "Idutente"
        iGridColPattern31.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern31.Visible = False
        iGridColPattern32.Key = "utente"
        iGridColPattern32.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern32.Visible = False
        iGridColPattern33.Key = "IdutenteMod"
        iGridColPattern33.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern33.Visible = False
        iGridColPattern34.Key = "UtenteMod"
        iGridColPattern34.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        iGridColPattern34.Visible = False
        Me.iGridBanco.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGridColPattern5, iGridColPattern6, iGridColPattern7, iGridColPattern8, iGridColPattern9, iGridColPattern10, iGridColPattern11, iGridColPattern12, iGridColPattern13, iGridColPattern14, iGridColPattern15, iGridColPattern16, iGridColPattern17, iGridColPattern18, iGridColPattern19, iGridColPattern20, iGridColPattern21, iGridColPattern22, iGridColPattern23, iGridColPattern24, iGridColPattern25, iGridColPattern26, iGridColPattern27, iGridColPattern28, iGridColPattern29, iGridColPattern30, iGridColPattern31, iGridColPattern32, iGridColPattern33, iGridColPattern34})
        Me.iGridBanco.CurCellBackColor = System.Drawing.Color.White
        Me.iGridBanco.CurCellForeColor = System.Drawing.Color.Maroon
        Me.iGridBanco.DefaultAutoGroupRow.Height = 26
        Me.iGridBanco.DefaultCol.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        Me.iGridBanco.DefaultRow.Height = 26
        Me.iGridBanco.DefaultRow.NormalCellHeight = 26
        Me.iGridBanco.EllipsisButtonGlyph = CType(resources.GetObject("iGridBanco.EllipsisButtonGlyph"), System.Drawing.Image)
        Me.iGridBanco.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iGridBanco.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.StyleFlat
        Me.iGridBanco.Header.Height = 26
        Me.iGridBanco.Location = New System.Drawing.Point(0, 326)
        Me.iGridBanco.Name = "iGridBanco"
        Me.iGridBanco.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.StyleFlat
        Me.iGridBanco.RowMode = True
        Me.iGridBanco.RowModeHasCurCell = True
        Me.iGridBanco.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.MultipleRows
        Me.iGridBanco.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.StyleFlat
        Me.iGridBanco.ScrollGroupRows = True
        Me.iGridBanco.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.iGridBanco.Size = New System.Drawing.Size(969, 388)
        Me.iGridBanco.TabIndex = 242
        Me.iGridBanco.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, EvteRio.Windows.iGridLib.iGActions.GotoFirstCell, 0, "Vai Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, EvteRio.Windows.iGridLib.iGActions.GotoLastCell, 1, "Vai All'ultima Riga", True, Nothing)})
        '
        'URicerca
        '
        Me.URicerca.BackColor = System.Drawing.Color.White
        Me.URicerca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URicerca.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.URicerca.Location = New System.Drawing.Point(981, 310)
        Me.URicerca.Name = "URicerca"
        Me.URicerca.Size = New System.Drawing.Size(91, 103)
        Me.URicerca.TabIndex = 246
        Me.URicerca.Visible = False
        '
        'cmdCancellaRiga
        '
        Me.cmdCancellaRiga.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCancellaRiga.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancellaRiga.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancellaRiga.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdCancellaRiga.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCancellaRiga.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancellaRiga.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdCancellaRiga.HoverImage = CType(resources.GetObject("cmdCancellaRiga.HoverImage"), System.Drawing.Image)
        Me.cmdCancellaRiga.Image = CType(resources.GetObject("cmdCancellaRiga.Image"), System.Drawing.Image)
        Me.cmdCancellaRiga.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.cmdCancellaRiga.Location = New System.Drawing.Point(975, 412)
        Me.cmdCancellaRiga.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmdCancellaRiga.Name = "cmdCancellaRiga"
        Me.cmdCancellaRiga.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlD)
        Me.cmdCancellaRiga.Size = New System.Drawing.Size(101, 94)
        Me.cmdCancellaRiga.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdCancellaRiga.TabIndex = 245
        Me.cmdCancellaRiga.TabStop = False
        Me.cmdCancellaRiga.Text = "Cancella" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Riga"
        Me.cmdCancellaRiga.TextColor = System.Drawing.Color.Maroon
        '
        'CmdEsci
        '
        Me.CmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdEsci.BackColor = System.Drawing.Color.Transparent
        Me.CmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdEsci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdEsci.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmdEsci.HoverImage = CType(resources.GetObject("CmdEsci.HoverImage"), System.Drawing.Image)
        Me.CmdEsci.Image = CType(resources.GetObject("CmdEsci.Image"), System.Drawing.Image)
        Me.CmdEsci.ImageFixedSize = New System.Drawing.Size(32, 32)
        Me.CmdEsci.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.CmdEsci.Location = New System.Drawing.Point(975, 620)
        Me.CmdEsci.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdEsci.Name = "CmdEsci"
        Me.CmdEsci.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlE)
        Me.CmdEsci.Size = New System.Drawing.Size(101, 94)
        Me.CmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdEsci.TabIndex = 244
        Me.CmdEsci.TabStop = False
        Me.CmdEsci.Text = "ESCI"
        Me.CmdEsci.TextColor = System.Drawing.Color.Red
        '
        'CmdSalva
        '
        Me.CmdSalva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalva.BackColor = System.Drawing.Color.Transparent
        Me.CmdSalva.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdSalva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdSalva.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalva.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmdSalva.HoverImage = CType(resources.GetObject("CmdSalva.HoverImage"), System.Drawing.Image)
        Me.CmdSalva.Image = CType(resources.GetObject("CmdSalva.Image"), System.Drawing.Image)
        Me.CmdSalva.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.CmdSalva.Location = New System.Drawing.Point(975, 516)
        Me.CmdSalva.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlS)
        Me.CmdSalva.Size = New System.Drawing.Size(101, 94)
        Me.CmdSalva.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdSalva.TabIndex = 243
        Me.CmdSalva.TabStop = False
        Me.CmdSalva.Text = "SALVA"
        Me.CmdSalva.TextColor = System.Drawing.Color.DarkGreen
        '
        'LabelXWait
        '
        Me.LabelXWait.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelXWait.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        '
        '
        Me.LabelXWait.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.LabelXWait.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.LabelXWait.BackgroundStyle.BorderBottomColor = System.Drawing.Color.GreenYellow
        Me.LabelXWait.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelXWait.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.LabelXWait.BackgroundStyle.BorderLeftColor = System.Drawing.Color.Navy
        Me.LabelXWait.BackgroundStyle.BorderLeftWidth = 1
        Me.LabelXWait.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.LabelXWait.BackgroundStyle.BorderRightColor = System.Drawing.Color.Navy
        Me.LabelXWait.BackgroundStyle.BorderRightWidth = 1
        Me.LabelXWait.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.LabelXWait.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LabelXWait.BackgroundStyle.BorderTopWidth = 1
        Me.LabelXWait.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXWait.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXWait.ForeColor = System.Drawing.Color.Navy
        Me.LabelXWait.Image = CType(resources.GetObject("LabelXWait.Image"), System.Drawing.Image)
        Me.LabelXWait.Location = New System.Drawing.Point(377, 326)
        Me.LabelXWait.Name = "LabelXWait"
        Me.LabelXWait.Size = New System.Drawing.Size(322, 42)
        Me.LabelXWait.TabIndex = 247
        Me.LabelXWait.Text = "Caricamento dati in corso..."
        Me.LabelXWait.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LabelXWait.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelXWait.Visible = False
        Me.LabelXWait.WordWrap = True
        '
        'ProgressBar_Caricamento
        '
        Me.ProgressBar_Caricamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_Caricamento.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ProgressBar_Caricamento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBar_Caricamento.ChunkColor = System.Drawing.Color.Green
        Me.ProgressBar_Caricamento.ChunkColor2 = System.Drawing.Color.Green
        Me.ProgressBar_Caricamento.Location = New System.Drawing.Point(377, 365)
        Me.ProgressBar_Caricamento.Name = "ProgressBar_Caricamento"
        Me.ProgressBar_Caricamento.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
        Me.ProgressBar_Caricamento.Size = New System.Drawing.Size(322, 25)
        Me.ProgressBar_Caricamento.Step = 20
        Me.ProgressBar_Caricamento.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ProgressBar_Caricamento.TabIndex = 248
        Me.ProgressBar_Caricamento.Text = "Caricamento in corso ... "
        Me.ProgressBar_Caricamento.TextVisible = True
        Me.ProgressBar_Caricamento.Value = 50
        Me.ProgressBar_Caricamento.Visible = False
        '
        'TXTCODCATEGORIA
        '
        '
        '
        '
        Me.TXTCODCATEGORIA.BackColor = System.Drawing.Color.White
        Me.TXTCODCATEGORIA.Border.Class = "TextBoxBorder"
        Me.TXTCODCATEGORIA.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TXTCODCATEGORIA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TXTCODCATEGORIA.DisabledBackColor = System.Drawing.Color.White
        Me.TXTCODCATEGORIA.FocusHighlightEnabled = True
        Me.TXTCODCATEGORIA.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTCODCATEGORIA.ForeColor = System.Drawing.Color.Black
        Me.TXTCODCATEGORIA.HideSelection = False
        Me.TXTCODCATEGORIA.Location = New System.Drawing.Point(387, 74)
        Me.TXTCODCATEGORIA.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TXTCODCATEGORIA.Name = "TXTCODCATEGORIA"
        Me.TXTCODCATEGORIA.ReadOnly = True
        Me.TXTCODCATEGORIA.Size = New System.Drawing.Size(129, 29)
        Me.TXTCODCATEGORIA.TabIndex = 105
        Me.TXTCODCATEGORIA.TabStop = False
        Me.TXTCODCATEGORIA.WatermarkColor = System.Drawing.Color.Gray
        Me.TXTCODCATEGORIA.WatermarkText = "CATEGORIA"
        '
        'FRM_MAG_SCARICO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1077, 717)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelXWait)
        Me.Controls.Add(Me.ProgressBar_Caricamento)
        Me.Controls.Add(Me.URicerca)
        Me.Controls.Add(Me.cmdCancellaRiga)
        Me.Controls.Add(Me.CmdEsci)
        Me.Controls.Add(Me.CmdSalva)
        Me.Controls.Add(Me.iGridBanco)
        Me.Controls.Add(Me.Gr_BoxDatiDiCarico)
        Me.Controls.Add(Me.PanelInfo)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_MAG_SCARICO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "M O V I M E N T O    D I   S  C A R I C O"
        Me.PanelInfo.ResumeLayout(False)
        CType(Me.DDataDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gr_BoxDatiDiCarico.ResumeLayout(False)
        CType(Me.iQtaInt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iGridBanco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelInfo As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LblSoggetto As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Check_Doc_Man As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TxtFornitore As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtCodFornitore As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNumerazione As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Ck_Ana_Presidenze As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_Ana_SubAgente As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ComboMagazzinoCarico As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCausale As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DDataDoc As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents comboTipoDoc As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelTitolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents RCarico As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodVettore As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtVettore As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Gr_BoxDatiDiCarico As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txtIsbn As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents iQtaInt As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdInsArticolo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblTitolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTipoArticolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_Libro As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents IgCellTestoReadOnly As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents iGColStyel As EvteRio.Windows.iGridLib.iGColHdrStyleDesign
    Private WithEvents IGcellNRiga As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents IGCell_INTERO As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents iGColEditabile As EvteRio.Windows.iGridLib.iGColHdrStyleDesign
    Private WithEvents IGCell_Double As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents IGC_Double_Read As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents iGridBanco As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents URicerca As CALRIRIA.ObtaFen.ucRicerche
    Friend WithEvents cmdCancellaRiga As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdSalva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelXWait As DevComponents.DotNetBar.LabelX
    Friend WithEvents ProgressBar_Caricamento As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents Ck_Ana_docente As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ComboMagazzinoScarico As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label_magazzinoCarico As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TXTCODCATEGORIA As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents iGridBancoCol29CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol29ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
End Class
