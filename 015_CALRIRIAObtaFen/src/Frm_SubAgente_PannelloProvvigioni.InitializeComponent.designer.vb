Partial Class Frm_SubAgente_PannelloProvvigioni
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SubAgente_PannelloProvvigioni))
        Dim iGColPattern1 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern2 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern3 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern4 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern5 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern6 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern9 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern10 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern11 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern12 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern13 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern14 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern15 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern16 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern17 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern18 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern19 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern20 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern21 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern22 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern23 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern24 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Me.IGCELL_DESCRIZIONE = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.IGrid_TIPOsCUOLACol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.ICG_CHECK = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.IGrid_TIPOsCUOLACol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.ICG_Classe = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.IGrid_TIPOsCUOLACol2ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGC_TipoAzione = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.IGrid_TIPOsCUOLACol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_ISBNCol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_ISBNCol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_ISBNCol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_ISBNCol4ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_EDITORICol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_EDITORICol3CellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid_EDITORICol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_EDITORICol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_EDITORICol4ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_DisplineCol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_DisplineCol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_DisplineCol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid_DisplineCol2ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.Igrid_ProvinceCol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.Igrid_ProvinceCol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.Igrid_ProvinceCol3ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.Panel_selezineSUBAGENTE = New DevComponents.DotNetBar.PanelEx()
        Me.CmdStampElenco = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_duplicaCondizioni = New DevComponents.DotNetBar.ButtonX()
        Me.cmdSalvaPannello = New DevComponents.DotNetBar.ButtonX()
        Me.cmdAzzeraPannello = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.txtCodSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_Titolo = New DevComponents.DotNetBar.LabelX()
        Me.Tbl_Griglie = New System.Windows.Forms.TableLayoutPanel()
        Me.CMDdeltiposcuola = New DevComponents.DotNetBar.ButtonX()
        Me.CMDdelISBN = New DevComponents.DotNetBar.ButtonX()
        Me.cmdDelEditori = New DevComponents.DotNetBar.ButtonX()
        Me.cmdDelProvince = New DevComponents.DotNetBar.ButtonX()
        Me.cmdDelDiscipline = New DevComponents.DotNetBar.ButtonX()
        Me.IGrid_TIPOsCUOLA = New EvteRio.Windows.iGridLib.iGrid()
        Me.CMDADDTIPOSCUOLA = New DevComponents.DotNetBar.ButtonX()
        Me.CMDADDEDITORE = New DevComponents.DotNetBar.ButtonX()
        Me.IGrid_ISBN = New EvteRio.Windows.iGridLib.iGrid()
        Me.IGrid_EDITORI = New EvteRio.Windows.iGridLib.iGrid()
        Me.Label_editori = New DevComponents.DotNetBar.LabelX()
        Me.Label_discpline = New DevComponents.DotNetBar.LabelX()
        Me.IGrid_Displine = New EvteRio.Windows.iGridLib.iGrid()
        Me.Label_TipoScuola = New DevComponents.DotNetBar.LabelX()
        Me.Panel_rENDICONTI = New DevComponents.DotNetBar.PanelEx()
        Me.Label_TitoloRendiconti = New DevComponents.DotNetBar.LabelX()
        Me.cmdAddProvincia = New DevComponents.DotNetBar.ButtonX()
        Me.Label_Province = New DevComponents.DotNetBar.LabelX()
        Me.Igrid_Province = New EvteRio.Windows.iGridLib.iGrid()
        Me.Label_CodIsbn = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.Panel_ABBATTIMENTI = New DevComponents.DotNetBar.PanelEx()
        Me.CK_POSSESSO_MANUALE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.dProvSU = New DevComponents.Editors.DoubleInput()
        Me.dProvEE = New DevComponents.Editors.DoubleInput()
        Me.dProvMM = New DevComponents.Editors.DoubleInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.d_Abbattimento = New DevComponents.Editors.DoubleInput()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.CMDADDISBN = New DevComponents.DotNetBar.ButtonX()
        Me.cmdAddDispline = New DevComponents.DotNetBar.ButtonX()
        Me.URicerche = New CALRIRIA.ObtaFen.ucRicerche()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.ck_monomandatario = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_trattenuta = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.ck_defiscalizzazione = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.IGrid_ISBNCol2ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(CALRIRIA.ObtaFen.WaitForm), True, True)
        Me.Panel_selezineSUBAGENTE.SuspendLayout()
        Me.Tbl_Griglie.SuspendLayout()
        CType(Me.IGrid_TIPOsCUOLA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGrid_ISBN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGrid_EDITORI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IGrid_Displine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_rENDICONTI.SuspendLayout()
        CType(Me.Igrid_Province, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_ABBATTIMENTI.SuspendLayout()
        CType(Me.dProvSU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dProvEE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dProvMM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.d_Abbattimento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'IGCELL_DESCRIZIONE
        '
        Me.IGCELL_DESCRIZIONE.ForeColor = System.Drawing.Color.Navy
        Me.IGCELL_DESCRIZIONE.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IGCELL_DESCRIZIONE.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleLeft
        Me.IGCELL_DESCRIZIONE.Type = EvteRio.Windows.iGridLib.iGCellType.Text
        '
        'ICG_CHECK
        '
        Me.ICG_CHECK.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.ICG_CHECK.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.ICG_CHECK.Selectable = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.ICG_CHECK.SingleClickEdit = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.ICG_CHECK.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.ICG_CHECK.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        Me.ICG_CHECK.TypeFlags = EvteRio.Windows.iGridLib.iGCellTypeFlags.None
        Me.ICG_CHECK.ValueType = GetType(Boolean)
        '
        'ICG_Classe
        '
        Me.ICG_Classe.MaxInputLength = 1
        Me.ICG_Classe.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.ICG_Classe.Selectable = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.ICG_Classe.SingleClickEdit = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.ICG_Classe.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.ICG_Classe.ValueType = GetType(Short)
        '
        'IGC_TipoAzione
        '
        Me.IGC_TipoAzione.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGC_TipoAzione.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IGC_TipoAzione.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        '
        'Panel_selezineSUBAGENTE
        '
        Me.Panel_selezineSUBAGENTE.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_selezineSUBAGENTE.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.CmdStampElenco)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.cmd_duplicaCondizioni)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.cmdSalvaPannello)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.cmdAzzeraPannello)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.cmdEsci)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.txtCodSubAgenzia)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.TxtSubAgenzia)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.Label_Titolo)
        Me.Panel_selezineSUBAGENTE.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_selezineSUBAGENTE.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_selezineSUBAGENTE.Location = New System.Drawing.Point(0, 0)
        Me.Panel_selezineSUBAGENTE.Name = "Panel_selezineSUBAGENTE"
        Me.Panel_selezineSUBAGENTE.Size = New System.Drawing.Size(1036, 63)
        Me.Panel_selezineSUBAGENTE.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_selezineSUBAGENTE.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_selezineSUBAGENTE.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_selezineSUBAGENTE.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_selezineSUBAGENTE.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_selezineSUBAGENTE.Style.GradientAngle = 90
        Me.Panel_selezineSUBAGENTE.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_selezineSUBAGENTE.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_selezineSUBAGENTE.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_selezineSUBAGENTE.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_selezineSUBAGENTE.TabIndex = 111
        '
        'CmdStampElenco
        '
        Me.CmdStampElenco.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdStampElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdStampElenco.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdStampElenco.Enabled = False
        Me.CmdStampElenco.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdStampElenco.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmdStampElenco.HoverImage = CType(resources.GetObject("CmdStampElenco.HoverImage"), System.Drawing.Image)
        Me.CmdStampElenco.Image = CType(resources.GetObject("CmdStampElenco.Image"), System.Drawing.Image)
        Me.CmdStampElenco.ImageTextSpacing = 2
        Me.CmdStampElenco.Location = New System.Drawing.Point(511, 3)
        Me.CmdStampElenco.Name = "CmdStampElenco"
        Me.CmdStampElenco.Size = New System.Drawing.Size(130, 54)
        Me.CmdStampElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdStampElenco.TabIndex = 209
        Me.CmdStampElenco.TabStop = False
        Me.CmdStampElenco.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Provvigioni"
        Me.CmdStampElenco.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmdStampElenco.TextColor = System.Drawing.SystemColors.Highlight
        '
        'cmd_duplicaCondizioni
        '
        Me.cmd_duplicaCondizioni.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_duplicaCondizioni.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_duplicaCondizioni.Enabled = False
        Me.cmd_duplicaCondizioni.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_duplicaCondizioni.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_duplicaCondizioni.HoverImage = CType(resources.GetObject("cmd_duplicaCondizioni.HoverImage"), System.Drawing.Image)
        Me.cmd_duplicaCondizioni.Image = CType(resources.GetObject("cmd_duplicaCondizioni.Image"), System.Drawing.Image)
        Me.cmd_duplicaCondizioni.ImageTextSpacing = 3
        Me.cmd_duplicaCondizioni.Location = New System.Drawing.Point(450, 4)
        Me.cmd_duplicaCondizioni.Name = "cmd_duplicaCondizioni"
        Me.cmd_duplicaCondizioni.Size = New System.Drawing.Size(120, 54)
        Me.cmd_duplicaCondizioni.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_duplicaCondizioni.TabIndex = 208
        Me.cmd_duplicaCondizioni.TabStop = False
        Me.cmd_duplicaCondizioni.Text = "Duplica " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "condizioni"
        Me.cmd_duplicaCondizioni.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmd_duplicaCondizioni.TextColor = System.Drawing.Color.Navy
        '
        'cmdSalvaPannello
        '
        Me.cmdSalvaPannello.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSalvaPannello.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalvaPannello.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSalvaPannello.Enabled = False
        Me.cmdSalvaPannello.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalvaPannello.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdSalvaPannello.HoverImage = CType(resources.GetObject("cmdSalvaPannello.HoverImage"), System.Drawing.Image)
        Me.cmdSalvaPannello.Image = CType(resources.GetObject("cmdSalvaPannello.Image"), System.Drawing.Image)
        Me.cmdSalvaPannello.ImageTextSpacing = 5
        Me.cmdSalvaPannello.Location = New System.Drawing.Point(641, 4)
        Me.cmdSalvaPannello.Name = "cmdSalvaPannello"
        Me.cmdSalvaPannello.Size = New System.Drawing.Size(130, 54)
        Me.cmdSalvaPannello.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdSalvaPannello.TabIndex = 207
        Me.cmdSalvaPannello.TabStop = False
        Me.cmdSalvaPannello.Text = "Salva Pannello"
        Me.cmdSalvaPannello.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdSalvaPannello.TextColor = System.Drawing.Color.DarkGreen
        '
        'cmdAzzeraPannello
        '
        Me.cmdAzzeraPannello.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAzzeraPannello.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAzzeraPannello.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdAzzeraPannello.Enabled = False
        Me.cmdAzzeraPannello.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAzzeraPannello.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdAzzeraPannello.HoverImage = CType(resources.GetObject("cmdAzzeraPannello.HoverImage"), System.Drawing.Image)
        Me.cmdAzzeraPannello.Image = CType(resources.GetObject("cmdAzzeraPannello.Image"), System.Drawing.Image)
        Me.cmdAzzeraPannello.ImageTextSpacing = 5
        Me.cmdAzzeraPannello.Location = New System.Drawing.Point(771, 4)
        Me.cmdAzzeraPannello.Name = "cmdAzzeraPannello"
        Me.cmdAzzeraPannello.Size = New System.Drawing.Size(130, 54)
        Me.cmdAzzeraPannello.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdAzzeraPannello.TabIndex = 206
        Me.cmdAzzeraPannello.TabStop = False
        Me.cmdAzzeraPannello.Text = "Azzera" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pannello"
        Me.cmdAzzeraPannello.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdAzzeraPannello.TextColor = System.Drawing.Color.Red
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
        Me.cmdEsci.Location = New System.Drawing.Point(901, 4)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(130, 54)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 205
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'txtCodSubAgenzia
        '
        Me.txtCodSubAgenzia.BackColor = System.Drawing.Color.White
        '
        '
        '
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
        Me.txtCodSubAgenzia.Location = New System.Drawing.Point(4, 33)
        Me.txtCodSubAgenzia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodSubAgenzia.MaxLength = 10
        Me.txtCodSubAgenzia.Name = "txtCodSubAgenzia"
        Me.txtCodSubAgenzia.ReadOnly = True
        Me.txtCodSubAgenzia.Size = New System.Drawing.Size(71, 26)
        Me.txtCodSubAgenzia.TabIndex = 204
        Me.txtCodSubAgenzia.TabStop = False
        Me.txtCodSubAgenzia.WatermarkColor = System.Drawing.Color.Gray
        '
        'TxtSubAgenzia
        '
        Me.TxtSubAgenzia.BackColor = System.Drawing.Color.White
        '
        '
        '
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
        Me.TxtSubAgenzia.Location = New System.Drawing.Point(76, 33)
        Me.TxtSubAgenzia.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSubAgenzia.MaxLength = 10
        Me.TxtSubAgenzia.Name = "TxtSubAgenzia"
        Me.TxtSubAgenzia.Size = New System.Drawing.Size(367, 26)
        Me.TxtSubAgenzia.TabIndex = 203
        Me.TxtSubAgenzia.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtSubAgenzia.WatermarkText = "-- SELEZIONARE AGENTE --"
        '
        'Label_Titolo
        '
        Me.Label_Titolo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_Titolo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Titolo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_Titolo.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_Titolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Titolo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titolo.ForeColor = System.Drawing.Color.Navy
        Me.Label_Titolo.Image = CType(resources.GetObject("Label_Titolo.Image"), System.Drawing.Image)
        Me.Label_Titolo.Location = New System.Drawing.Point(4, 4)
        Me.Label_Titolo.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_Titolo.Name = "Label_Titolo"
        Me.Label_Titolo.PaddingRight = 2
        Me.Label_Titolo.Size = New System.Drawing.Size(436, 26)
        Me.Label_Titolo.TabIndex = 200
        Me.Label_Titolo.Text = "SELEZIONE AGENTE"
        '
        'Tbl_Griglie
        '
        Me.Tbl_Griglie.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tbl_Griglie.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Tbl_Griglie.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.Tbl_Griglie.ColumnCount = 7
        Me.Tbl_Griglie.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.Tbl_Griglie.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tbl_Griglie.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tbl_Griglie.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.Tbl_Griglie.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tbl_Griglie.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Tbl_Griglie.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.Tbl_Griglie.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Tbl_Griglie.Controls.Add(Me.CMDdeltiposcuola, 2, 4)
        Me.Tbl_Griglie.Controls.Add(Me.CMDdelISBN, 5, 2)
        Me.Tbl_Griglie.Controls.Add(Me.cmdDelEditori, 2, 2)
        Me.Tbl_Griglie.Controls.Add(Me.cmdDelProvince, 5, 0)
        Me.Tbl_Griglie.Controls.Add(Me.cmdDelDiscipline, 2, 0)
        Me.Tbl_Griglie.Controls.Add(Me.IGrid_TIPOsCUOLA, 0, 5)
        Me.Tbl_Griglie.Controls.Add(Me.CMDADDTIPOSCUOLA, 1, 4)
        Me.Tbl_Griglie.Controls.Add(Me.CMDADDEDITORE, 1, 2)
        Me.Tbl_Griglie.Controls.Add(Me.IGrid_ISBN, 3, 3)
        Me.Tbl_Griglie.Controls.Add(Me.IGrid_EDITORI, 0, 3)
        Me.Tbl_Griglie.Controls.Add(Me.Label_editori, 0, 2)
        Me.Tbl_Griglie.Controls.Add(Me.Label_discpline, 0, 0)
        Me.Tbl_Griglie.Controls.Add(Me.IGrid_Displine, 0, 1)
        Me.Tbl_Griglie.Controls.Add(Me.Label_TipoScuola, 0, 4)
        Me.Tbl_Griglie.Controls.Add(Me.Panel_rENDICONTI, 6, 0)
        Me.Tbl_Griglie.Controls.Add(Me.cmdAddProvincia, 4, 0)
        Me.Tbl_Griglie.Controls.Add(Me.Label_Province, 3, 0)
        Me.Tbl_Griglie.Controls.Add(Me.Igrid_Province, 3, 1)
        Me.Tbl_Griglie.Controls.Add(Me.Label_CodIsbn, 3, 2)
        Me.Tbl_Griglie.Controls.Add(Me.LabelX6, 3, 4)
        Me.Tbl_Griglie.Controls.Add(Me.Panel_ABBATTIMENTI, 3, 5)
        Me.Tbl_Griglie.Controls.Add(Me.CMDADDISBN, 4, 2)
        Me.Tbl_Griglie.Controls.Add(Me.cmdAddDispline, 1, 0)
        Me.Tbl_Griglie.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.Tbl_Griglie.Location = New System.Drawing.Point(0, 69)
        Me.Tbl_Griglie.Name = "Tbl_Griglie"
        Me.Tbl_Griglie.RowCount = 6
        Me.Tbl_Griglie.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tbl_Griglie.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.Tbl_Griglie.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tbl_Griglie.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.Tbl_Griglie.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.Tbl_Griglie.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.Tbl_Griglie.Size = New System.Drawing.Size(1033, 461)
        Me.Tbl_Griglie.TabIndex = 260
        '
        'CMDdeltiposcuola
        '
        Me.CMDdeltiposcuola.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDdeltiposcuola.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDdeltiposcuola.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDdeltiposcuola.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDdeltiposcuola.HoverImage = CType(resources.GetObject("CMDdeltiposcuola.HoverImage"), System.Drawing.Image)
        Me.CMDdeltiposcuola.Image = CType(resources.GetObject("CMDdeltiposcuola.Image"), System.Drawing.Image)
        Me.CMDdeltiposcuola.ImageTextSpacing = 3
        Me.CMDdeltiposcuola.Location = New System.Drawing.Point(344, 310)
        Me.CMDdeltiposcuola.Name = "CMDdeltiposcuola"
        Me.CMDdeltiposcuola.Size = New System.Drawing.Size(44, 24)
        Me.CMDdeltiposcuola.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CMDdeltiposcuola.TabIndex = 230
        Me.CMDdeltiposcuola.TabStop = False
        Me.CMDdeltiposcuola.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CMDdeltiposcuola.TextColor = System.Drawing.Color.Navy
        Me.CMDdeltiposcuola.Tooltip = "Clicca Per Aggiungere una Displina"
        '
        'CMDdelISBN
        '
        Me.CMDdelISBN.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDdelISBN.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDdelISBN.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDdelISBN.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDdelISBN.HoverImage = CType(resources.GetObject("CMDdelISBN.HoverImage"), System.Drawing.Image)
        Me.CMDdelISBN.Image = CType(resources.GetObject("CMDdelISBN.Image"), System.Drawing.Image)
        Me.CMDdelISBN.ImageTextSpacing = 3
        Me.CMDdelISBN.Location = New System.Drawing.Point(735, 157)
        Me.CMDdelISBN.Name = "CMDdelISBN"
        Me.CMDdelISBN.Size = New System.Drawing.Size(44, 24)
        Me.CMDdelISBN.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CMDdelISBN.TabIndex = 229
        Me.CMDdelISBN.TabStop = False
        Me.CMDdelISBN.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CMDdelISBN.TextColor = System.Drawing.Color.Navy
        Me.CMDdelISBN.Tooltip = "Clicca Per Cancellare l'ISBN Selezionato"
        '
        'cmdDelEditori
        '
        Me.cmdDelEditori.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDelEditori.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdDelEditori.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelEditori.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdDelEditori.HoverImage = CType(resources.GetObject("cmdDelEditori.HoverImage"), System.Drawing.Image)
        Me.cmdDelEditori.Image = CType(resources.GetObject("cmdDelEditori.Image"), System.Drawing.Image)
        Me.cmdDelEditori.ImageTextSpacing = 3
        Me.cmdDelEditori.Location = New System.Drawing.Point(344, 157)
        Me.cmdDelEditori.Name = "cmdDelEditori"
        Me.cmdDelEditori.Size = New System.Drawing.Size(44, 24)
        Me.cmdDelEditori.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdDelEditori.TabIndex = 228
        Me.cmdDelEditori.TabStop = False
        Me.cmdDelEditori.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdDelEditori.TextColor = System.Drawing.Color.Navy
        Me.cmdDelEditori.Tooltip = "Clicca Per Cancellare l'editore Selezionato"
        '
        'cmdDelProvince
        '
        Me.cmdDelProvince.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDelProvince.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdDelProvince.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelProvince.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdDelProvince.HoverImage = CType(resources.GetObject("cmdDelProvince.HoverImage"), System.Drawing.Image)
        Me.cmdDelProvince.Image = CType(resources.GetObject("cmdDelProvince.Image"), System.Drawing.Image)
        Me.cmdDelProvince.ImageTextSpacing = 3
        Me.cmdDelProvince.Location = New System.Drawing.Point(735, 4)
        Me.cmdDelProvince.Name = "cmdDelProvince"
        Me.cmdDelProvince.Size = New System.Drawing.Size(44, 24)
        Me.cmdDelProvince.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdDelProvince.TabIndex = 227
        Me.cmdDelProvince.TabStop = False
        Me.cmdDelProvince.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdDelProvince.TextColor = System.Drawing.Color.Navy
        Me.cmdDelProvince.Tooltip = "Clicca Per Cancellare  La Provincia Selezionata"
        '
        'cmdDelDiscipline
        '
        Me.cmdDelDiscipline.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDelDiscipline.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdDelDiscipline.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelDiscipline.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdDelDiscipline.HoverImage = CType(resources.GetObject("cmdDelDiscipline.HoverImage"), System.Drawing.Image)
        Me.cmdDelDiscipline.Image = CType(resources.GetObject("cmdDelDiscipline.Image"), System.Drawing.Image)
        Me.cmdDelDiscipline.ImageTextSpacing = 3
        Me.cmdDelDiscipline.Location = New System.Drawing.Point(344, 4)
        Me.cmdDelDiscipline.Name = "cmdDelDiscipline"
        Me.cmdDelDiscipline.Size = New System.Drawing.Size(44, 24)
        Me.cmdDelDiscipline.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdDelDiscipline.TabIndex = 226
        Me.cmdDelDiscipline.TabStop = False
        Me.cmdDelDiscipline.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdDelDiscipline.TextColor = System.Drawing.Color.Navy
        Me.cmdDelDiscipline.Tooltip = "Clicca Per Cancellare la Displina selezionata"
        '
        'IGrid_TIPOsCUOLA
        '
        Me.IGrid_TIPOsCUOLA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGrid_TIPOsCUOLA.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_TIPOsCUOLA.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        iGColPattern1.CellStyle = Me.IGCELL_DESCRIZIONE
        iGColPattern1.ColHdrStyle = Me.IGrid_TIPOsCUOLACol0ColHdrStyle
        iGColPattern1.Key = "scelta"
        iGColPattern1.Text = "TIPO SCUOLA"
        iGColPattern1.Width = 240
        iGColPattern2.CellStyle = Me.ICG_CHECK
        iGColPattern2.ColHdrStyle = Me.IGrid_TIPOsCUOLACol1ColHdrStyle
        iGColPattern2.Key = "AZIONE"
        iGColPattern2.Text = "AZIONE"
        iGColPattern2.Width = 70
        iGColPattern3.CellStyle = Me.ICG_Classe
        iGColPattern3.ColHdrStyle = Me.IGrid_TIPOsCUOLACol2ColHdrStyle
        iGColPattern3.Key = "Classe"
        iGColPattern3.Text = "CLASSE"
        iGColPattern3.Width = 68
        iGColPattern4.CellStyle = Me.IGC_TipoAzione
        iGColPattern4.ColHdrStyle = Me.IGrid_TIPOsCUOLACol3ColHdrStyle
        iGColPattern4.Key = "TIPOAZIONE"
        iGColPattern4.Text = "TIPO AZ."
        iGColPattern4.Width = 95
        Me.IGrid_TIPOsCUOLA.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern1, iGColPattern2, iGColPattern3, iGColPattern4})
        Me.Tbl_Griglie.SetColumnSpan(Me.IGrid_TIPOsCUOLA, 3)
        Me.IGrid_TIPOsCUOLA.DefaultAutoGroupRow.Height = 21
        Me.IGrid_TIPOsCUOLA.DefaultRow.Height = 21
        Me.IGrid_TIPOsCUOLA.DefaultRow.NormalCellHeight = 21
        Me.IGrid_TIPOsCUOLA.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_TIPOsCUOLA.Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGrid_TIPOsCUOLA.Footer.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_TIPOsCUOLA.Footer.ForeColor = System.Drawing.Color.Navy
        Me.IGrid_TIPOsCUOLA.Footer.Height = 70
        Me.IGrid_TIPOsCUOLA.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_TIPOsCUOLA.Header.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold)
        Me.IGrid_TIPOsCUOLA.Header.Height = 24
        Me.IGrid_TIPOsCUOLA.Location = New System.Drawing.Point(4, 341)
        Me.IGrid_TIPOsCUOLA.Name = "IGrid_TIPOsCUOLA"
        Me.IGrid_TIPOsCUOLA.RowMode = True
        Me.IGrid_TIPOsCUOLA.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.CurCell
        Me.IGrid_TIPOsCUOLA.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_TIPOsCUOLA.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultipleRectangular
        Me.IGrid_TIPOsCUOLA.Size = New System.Drawing.Size(384, 116)
        Me.IGrid_TIPOsCUOLA.StaySorted = True
        Me.IGrid_TIPOsCUOLA.TabIndex = 223
        Me.IGrid_TIPOsCUOLA.UIStrings.GroupBoxHintText = "Trascina la colonna da raggruppare"
        Me.IGrid_TIPOsCUOLA.UIStrings.SearchWindowLabelNext = "Successivo"
        Me.IGrid_TIPOsCUOLA.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGrid_TIPOsCUOLA.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Auto
        '
        'CMDADDTIPOSCUOLA
        '
        Me.CMDADDTIPOSCUOLA.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDADDTIPOSCUOLA.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDADDTIPOSCUOLA.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDADDTIPOSCUOLA.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDADDTIPOSCUOLA.HoverImage = CType(resources.GetObject("CMDADDTIPOSCUOLA.HoverImage"), System.Drawing.Image)
        Me.CMDADDTIPOSCUOLA.Image = CType(resources.GetObject("CMDADDTIPOSCUOLA.Image"), System.Drawing.Image)
        Me.CMDADDTIPOSCUOLA.ImageTextSpacing = 3
        Me.CMDADDTIPOSCUOLA.Location = New System.Drawing.Point(293, 310)
        Me.CMDADDTIPOSCUOLA.Name = "CMDADDTIPOSCUOLA"
        Me.CMDADDTIPOSCUOLA.Size = New System.Drawing.Size(44, 24)
        Me.CMDADDTIPOSCUOLA.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CMDADDTIPOSCUOLA.TabIndex = 220
        Me.CMDADDTIPOSCUOLA.TabStop = False
        Me.CMDADDTIPOSCUOLA.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CMDADDTIPOSCUOLA.TextColor = System.Drawing.Color.Navy
        Me.CMDADDTIPOSCUOLA.Tooltip = "Clicca Per Aggiungere una Displina"
        '
        'CMDADDEDITORE
        '
        Me.CMDADDEDITORE.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDADDEDITORE.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDADDEDITORE.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDADDEDITORE.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDADDEDITORE.HoverImage = CType(resources.GetObject("CMDADDEDITORE.HoverImage"), System.Drawing.Image)
        Me.CMDADDEDITORE.Image = CType(resources.GetObject("CMDADDEDITORE.Image"), System.Drawing.Image)
        Me.CMDADDEDITORE.ImageTextSpacing = 3
        Me.CMDADDEDITORE.Location = New System.Drawing.Point(293, 157)
        Me.CMDADDEDITORE.Name = "CMDADDEDITORE"
        Me.CMDADDEDITORE.Size = New System.Drawing.Size(44, 24)
        Me.CMDADDEDITORE.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CMDADDEDITORE.TabIndex = 218
        Me.CMDADDEDITORE.TabStop = False
        Me.CMDADDEDITORE.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CMDADDEDITORE.TextColor = System.Drawing.Color.Navy
        Me.CMDADDEDITORE.Tooltip = "Clicca Per Aggiungere un Editore"
        '
        'IGrid_ISBN
        '
        Me.IGrid_ISBN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGrid_ISBN.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_ISBN.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        iGColPattern5.CellStyle = Me.IGCELL_DESCRIZIONE
        iGColPattern5.ColHdrStyle = Me.IGrid_ISBNCol0ColHdrStyle
        iGColPattern5.Key = "SCELTA"
        iGColPattern5.Text = "CODICE ISBN"
        iGColPattern5.Width = 120
        iGColPattern6.CellStyle = Me.IGCELL_DESCRIZIONE
        iGColPattern6.ColHdrStyle = Me.IGrid_ISBNCol3ColHdrStyle
        iGColPattern6.Key = "NOTE"
        iGColPattern6.Text = "Titolo"
        iGColPattern6.Width = 255
        iGColPattern9.CellStyle = Me.ICG_CHECK
        iGColPattern9.ColHdrStyle = Me.IGrid_ISBNCol1ColHdrStyle
        iGColPattern9.Key = "AZIONE"
        iGColPattern9.Text = "AZIONE"
        iGColPattern9.Width = 70
        iGColPattern10.CellStyle = Me.ICG_Classe
        iGColPattern10.ColHdrStyle = Me.IGrid_ISBNCol4ColHdrStyle
        iGColPattern10.Key = "Classe"
        iGColPattern10.Text = "CLASSE"
        iGColPattern10.Width = 68
        iGColPattern11.CellStyle = Me.IGC_TipoAzione
        iGColPattern11.ColHdrStyle = Me.IGrid_ISBNCol4ColHdrStyle
        iGColPattern11.Key = "TIPOAZIONE"
        iGColPattern11.Text = "TIPO AZ."
        iGColPattern11.Width = 95
        Me.IGrid_ISBN.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern5, iGColPattern6, iGColPattern9, iGColPattern10, iGColPattern11})
        Me.Tbl_Griglie.SetColumnSpan(Me.IGrid_ISBN, 3)
        Me.IGrid_ISBN.DefaultAutoGroupRow.Height = 21
        Me.IGrid_ISBN.DefaultRow.Height = 21
        Me.IGrid_ISBN.DefaultRow.NormalCellHeight = 21
        Me.IGrid_ISBN.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_ISBN.Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGrid_ISBN.Footer.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_ISBN.Footer.ForeColor = System.Drawing.Color.Navy
        Me.IGrid_ISBN.Footer.Height = 70
        Me.IGrid_ISBN.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_ISBN.Header.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold)
        Me.IGrid_ISBN.Header.Height = 24
        Me.IGrid_ISBN.Location = New System.Drawing.Point(395, 188)
        Me.IGrid_ISBN.Name = "IGrid_ISBN"
        Me.IGrid_ISBN.RowMode = True
        Me.IGrid_ISBN.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.CurCell
        Me.IGrid_ISBN.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_ISBN.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultipleRectangular
        Me.IGrid_ISBN.Size = New System.Drawing.Size(384, 115)
        Me.IGrid_ISBN.StaySorted = True
        Me.IGrid_ISBN.TabIndex = 217
        Me.IGrid_ISBN.UIStrings.GroupBoxHintText = "Trascina la colonna da raggruppare"
        Me.IGrid_ISBN.UIStrings.SearchWindowLabelNext = "Successivo"
        Me.IGrid_ISBN.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGrid_ISBN.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Auto
        '
        'IGrid_EDITORI
        '
        Me.IGrid_EDITORI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGrid_EDITORI.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_EDITORI.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        iGColPattern12.CellStyle = Me.IGCELL_DESCRIZIONE
        iGColPattern12.ColHdrStyle = Me.IGrid_EDITORICol0ColHdrStyle
        iGColPattern12.Key = "SCELTA"
        iGColPattern12.Text = "COD.ED."
        iGColPattern12.Width = 117
        iGColPattern13.CellStyle = Me.IGrid_EDITORICol3CellStyle
        iGColPattern13.ColHdrStyle = Me.IGrid_EDITORICol3ColHdrStyle
        iGColPattern13.Key = "editore"
        iGColPattern13.Text = "EDITORE"
        iGColPattern13.Width = 200
        iGColPattern14.CellStyle = Me.ICG_CHECK
        iGColPattern14.ColHdrStyle = Me.IGrid_EDITORICol1ColHdrStyle
        iGColPattern14.Key = "AZIONE"
        iGColPattern14.Text = "AZIONE"
        iGColPattern14.Width = 70
        iGColPattern15.CellStyle = Me.ICG_Classe
        iGColPattern15.ColHdrStyle = Me.IGrid_EDITORICol4ColHdrStyle
        iGColPattern15.Key = "Classe"
        iGColPattern15.Text = "CLASSE"
        iGColPattern16.CellStyle = Me.IGC_TipoAzione
        iGColPattern16.ColHdrStyle = Me.IGrid_EDITORICol4ColHdrStyle
        iGColPattern16.Key = "TIPOAZIONE"
        iGColPattern16.Text = "TIPO AZ."
        iGColPattern16.Width = 95
        Me.IGrid_EDITORI.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern12, iGColPattern13, iGColPattern14, iGColPattern15, iGColPattern16})
        Me.Tbl_Griglie.SetColumnSpan(Me.IGrid_EDITORI, 3)
        Me.IGrid_EDITORI.DefaultAutoGroupRow.Height = 21
        Me.IGrid_EDITORI.DefaultRow.Height = 21
        Me.IGrid_EDITORI.DefaultRow.NormalCellHeight = 21
        Me.IGrid_EDITORI.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_EDITORI.Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGrid_EDITORI.Footer.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_EDITORI.Footer.ForeColor = System.Drawing.Color.Navy
        Me.IGrid_EDITORI.Footer.Height = 70
        Me.IGrid_EDITORI.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_EDITORI.Header.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold)
        Me.IGrid_EDITORI.Header.Height = 24
        Me.IGrid_EDITORI.Location = New System.Drawing.Point(4, 188)
        Me.IGrid_EDITORI.Name = "IGrid_EDITORI"
        Me.IGrid_EDITORI.RowMode = True
        Me.IGrid_EDITORI.RowModeHasCurCell = True
        Me.IGrid_EDITORI.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.CurCell
        Me.IGrid_EDITORI.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_EDITORI.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultipleRectangular
        Me.IGrid_EDITORI.Size = New System.Drawing.Size(384, 115)
        Me.IGrid_EDITORI.StretchComboButton = True
        Me.IGrid_EDITORI.TabIndex = 216
        Me.IGrid_EDITORI.UIStrings.GroupBoxHintText = "Trascina la colonna da raggruppare"
        Me.IGrid_EDITORI.UIStrings.SearchWindowLabelNext = "Successivo"
        Me.IGrid_EDITORI.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGrid_EDITORI.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Auto
        '
        'Label_editori
        '
        Me.Label_editori.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_editori.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_editori.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_editori.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_editori.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_editori.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_editori.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_editori.ForeColor = System.Drawing.Color.Navy
        Me.Label_editori.Image = CType(resources.GetObject("Label_editori.Image"), System.Drawing.Image)
        Me.Label_editori.Location = New System.Drawing.Point(5, 158)
        Me.Label_editori.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_editori.Name = "Label_editori"
        Me.Label_editori.PaddingRight = 2
        Me.Label_editori.Size = New System.Drawing.Size(280, 22)
        Me.Label_editori.TabIndex = 213
        Me.Label_editori.Text = "EDITORI"
        '
        'Label_discpline
        '
        Me.Label_discpline.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_discpline.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_discpline.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_discpline.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_discpline.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_discpline.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_discpline.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_discpline.ForeColor = System.Drawing.Color.Navy
        Me.Label_discpline.Image = CType(resources.GetObject("Label_discpline.Image"), System.Drawing.Image)
        Me.Label_discpline.Location = New System.Drawing.Point(5, 5)
        Me.Label_discpline.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_discpline.Name = "Label_discpline"
        Me.Label_discpline.PaddingRight = 2
        Me.Label_discpline.Size = New System.Drawing.Size(280, 22)
        Me.Label_discpline.TabIndex = 201
        Me.Label_discpline.Text = "DISPLINE"
        '
        'IGrid_Displine
        '
        Me.IGrid_Displine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGrid_Displine.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_Displine.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        iGColPattern17.CellStyle = Me.IGCELL_DESCRIZIONE
        iGColPattern17.ColHdrStyle = Me.IGrid_DisplineCol0ColHdrStyle
        iGColPattern17.Key = "SCELTA"
        iGColPattern17.Text = "DISCIPLINA"
        iGColPattern17.Width = 277
        iGColPattern18.CellStyle = Me.ICG_CHECK
        iGColPattern18.ColHdrStyle = Me.IGrid_DisplineCol1ColHdrStyle
        iGColPattern18.Key = "AZIONE"
        iGColPattern18.Text = "AZIONE"
        iGColPattern18.Width = 70
        iGColPattern19.CellStyle = Me.ICG_Classe
        iGColPattern19.ColHdrStyle = Me.IGrid_DisplineCol3ColHdrStyle
        iGColPattern19.Key = "Classe"
        iGColPattern19.Text = "CLASSE"
        iGColPattern20.CellStyle = Me.IGC_TipoAzione
        iGColPattern20.ColHdrStyle = Me.IGrid_DisplineCol2ColHdrStyle
        iGColPattern20.Key = "TipoAzione"
        iGColPattern20.Text = "TIPO AZ."
        iGColPattern20.Width = 95
        Me.IGrid_Displine.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern17, iGColPattern18, iGColPattern19, iGColPattern20})
        Me.Tbl_Griglie.SetColumnSpan(Me.IGrid_Displine, 3)
        Me.IGrid_Displine.DefaultAutoGroupRow.Height = 21
        Me.IGrid_Displine.DefaultRow.Height = 21
        Me.IGrid_Displine.DefaultRow.NormalCellHeight = 21
        Me.IGrid_Displine.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_Displine.Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGrid_Displine.Footer.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGrid_Displine.Footer.ForeColor = System.Drawing.Color.Navy
        Me.IGrid_Displine.Footer.Height = 70
        Me.IGrid_Displine.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_Displine.Header.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold)
        Me.IGrid_Displine.Header.Height = 24
        Me.IGrid_Displine.Location = New System.Drawing.Point(4, 35)
        Me.IGrid_Displine.Name = "IGrid_Displine"
        Me.IGrid_Displine.RowMode = True
        Me.IGrid_Displine.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.CurCell
        Me.IGrid_Displine.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGrid_Displine.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultipleRectangular
        Me.IGrid_Displine.Size = New System.Drawing.Size(384, 115)
        Me.IGrid_Displine.StaySorted = True
        Me.IGrid_Displine.TabIndex = 2
        Me.IGrid_Displine.UIStrings.GroupBoxHintText = "Trascina la colonna da raggruppare"
        Me.IGrid_Displine.UIStrings.SearchWindowLabelNext = "Successivo"
        Me.IGrid_Displine.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGrid_Displine.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Auto
        '
        'Label_TipoScuola
        '
        Me.Label_TipoScuola.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_TipoScuola.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_TipoScuola.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_TipoScuola.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_TipoScuola.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_TipoScuola.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_TipoScuola.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TipoScuola.ForeColor = System.Drawing.Color.Navy
        Me.Label_TipoScuola.Image = CType(resources.GetObject("Label_TipoScuola.Image"), System.Drawing.Image)
        Me.Label_TipoScuola.Location = New System.Drawing.Point(5, 311)
        Me.Label_TipoScuola.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_TipoScuola.Name = "Label_TipoScuola"
        Me.Label_TipoScuola.PaddingRight = 2
        Me.Label_TipoScuola.Size = New System.Drawing.Size(280, 22)
        Me.Label_TipoScuola.TabIndex = 215
        Me.Label_TipoScuola.Text = "TIPO SCUOLA"
        '
        'Panel_rENDICONTI
        '
        Me.Panel_rENDICONTI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_rENDICONTI.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_rENDICONTI.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Panel_rENDICONTI.Controls.Add(Me.Label_TitoloRendiconti)
        Me.Panel_rENDICONTI.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_rENDICONTI.Location = New System.Drawing.Point(786, 4)
        Me.Panel_rENDICONTI.Name = "Panel_rENDICONTI"
        Me.Tbl_Griglie.SetRowSpan(Me.Panel_rENDICONTI, 6)
        Me.Panel_rENDICONTI.Size = New System.Drawing.Size(243, 453)
        Me.Panel_rENDICONTI.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_rENDICONTI.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_rENDICONTI.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_rENDICONTI.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_rENDICONTI.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_rENDICONTI.Style.GradientAngle = 90
        Me.Panel_rENDICONTI.TabIndex = 225
        '
        'Label_TitoloRendiconti
        '
        Me.Label_TitoloRendiconti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_TitoloRendiconti.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_TitoloRendiconti.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_TitoloRendiconti.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_TitoloRendiconti.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_TitoloRendiconti.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_TitoloRendiconti.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TitoloRendiconti.ForeColor = System.Drawing.Color.Navy
        Me.Label_TitoloRendiconti.Image = CType(resources.GetObject("Label_TitoloRendiconti.Image"), System.Drawing.Image)
        Me.Label_TitoloRendiconti.Location = New System.Drawing.Point(0, 4)
        Me.Label_TitoloRendiconti.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_TitoloRendiconti.Name = "Label_TitoloRendiconti"
        Me.Label_TitoloRendiconti.PaddingRight = 2
        Me.Label_TitoloRendiconti.Size = New System.Drawing.Size(239, 22)
        Me.Label_TitoloRendiconti.TabIndex = 213
        Me.Label_TitoloRendiconti.Text = "TITOLO"
        '
        'cmdAddProvincia
        '
        Me.cmdAddProvincia.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAddProvincia.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdAddProvincia.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddProvincia.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdAddProvincia.HoverImage = CType(resources.GetObject("cmdAddProvincia.HoverImage"), System.Drawing.Image)
        Me.cmdAddProvincia.Image = CType(resources.GetObject("cmdAddProvincia.Image"), System.Drawing.Image)
        Me.cmdAddProvincia.ImageTextSpacing = 3
        Me.cmdAddProvincia.Location = New System.Drawing.Point(684, 4)
        Me.cmdAddProvincia.Name = "cmdAddProvincia"
        Me.cmdAddProvincia.Size = New System.Drawing.Size(44, 24)
        Me.cmdAddProvincia.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdAddProvincia.TabIndex = 210
        Me.cmdAddProvincia.TabStop = False
        Me.cmdAddProvincia.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdAddProvincia.TextColor = System.Drawing.Color.Navy
        Me.cmdAddProvincia.Tooltip = "Clicca Per Aggiungere una Provincia"
        '
        'Label_Province
        '
        Me.Label_Province.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Province.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_Province.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Province.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_Province.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_Province.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Province.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Province.ForeColor = System.Drawing.Color.Navy
        Me.Label_Province.Image = CType(resources.GetObject("Label_Province.Image"), System.Drawing.Image)
        Me.Label_Province.Location = New System.Drawing.Point(396, 5)
        Me.Label_Province.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_Province.Name = "Label_Province"
        Me.Label_Province.PaddingRight = 2
        Me.Label_Province.Size = New System.Drawing.Size(280, 22)
        Me.Label_Province.TabIndex = 212
        Me.Label_Province.Text = "PROVINCE"
        '
        'Igrid_Province
        '
        Me.Igrid_Province.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Igrid_Province.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.Igrid_Province.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        iGColPattern21.CellStyle = Me.IGCELL_DESCRIZIONE
        iGColPattern21.ColHdrStyle = Me.Igrid_ProvinceCol0ColHdrStyle
        iGColPattern21.Key = "SCELTA"
        iGColPattern21.Text = "PROVINCIA"
        iGColPattern21.Width = 307
        iGColPattern22.CellStyle = Me.ICG_CHECK
        iGColPattern22.ColHdrStyle = Me.Igrid_ProvinceCol1ColHdrStyle
        iGColPattern22.Key = "AZIONE"
        iGColPattern22.Text = "AZIONE"
        iGColPattern22.Width = 70
        iGColPattern23.CellStyle = Me.ICG_Classe
        iGColPattern23.ColHdrStyle = Me.Igrid_ProvinceCol3ColHdrStyle
        iGColPattern23.Key = "Classe"
        iGColPattern23.Text = "CLASSE"
        iGColPattern23.Width = 68
        iGColPattern24.CellStyle = Me.IGC_TipoAzione
        iGColPattern24.ColHdrStyle = Me.Igrid_ProvinceCol3ColHdrStyle
        iGColPattern24.Key = "TipoAzione"
        iGColPattern24.Text = "TIPO AZ."
        Me.Igrid_Province.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern21, iGColPattern22, iGColPattern23, iGColPattern24})
        Me.Tbl_Griglie.SetColumnSpan(Me.Igrid_Province, 3)
        Me.Igrid_Province.DefaultAutoGroupRow.Height = 21
        Me.Igrid_Province.DefaultRow.Height = 21
        Me.Igrid_Province.DefaultRow.NormalCellHeight = 21
        Me.Igrid_Province.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Igrid_Province.Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Igrid_Province.Footer.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Igrid_Province.Footer.ForeColor = System.Drawing.Color.Navy
        Me.Igrid_Province.Footer.Height = 70
        Me.Igrid_Province.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.Igrid_Province.Header.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Bold)
        Me.Igrid_Province.Header.Height = 24
        Me.Igrid_Province.Location = New System.Drawing.Point(395, 35)
        Me.Igrid_Province.Name = "Igrid_Province"
        Me.Igrid_Province.RowMode = True
        Me.Igrid_Province.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.CurCell
        Me.Igrid_Province.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.Igrid_Province.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultipleRectangular
        Me.Igrid_Province.Size = New System.Drawing.Size(384, 115)
        Me.Igrid_Province.StaySorted = True
        Me.Igrid_Province.TabIndex = 211
        Me.Igrid_Province.UIStrings.GroupBoxHintText = "Trascina la colonna da raggruppare"
        Me.Igrid_Province.UIStrings.SearchWindowLabelNext = "Successivo"
        Me.Igrid_Province.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.Igrid_Province.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Auto
        '
        'Label_CodIsbn
        '
        Me.Label_CodIsbn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_CodIsbn.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_CodIsbn.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_CodIsbn.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_CodIsbn.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_CodIsbn.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_CodIsbn.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_CodIsbn.ForeColor = System.Drawing.Color.Navy
        Me.Label_CodIsbn.Image = CType(resources.GetObject("Label_CodIsbn.Image"), System.Drawing.Image)
        Me.Label_CodIsbn.Location = New System.Drawing.Point(396, 158)
        Me.Label_CodIsbn.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_CodIsbn.Name = "Label_CodIsbn"
        Me.Label_CodIsbn.PaddingRight = 2
        Me.Label_CodIsbn.Size = New System.Drawing.Size(280, 22)
        Me.Label_CodIsbn.TabIndex = 214
        Me.Label_CodIsbn.Text = "CODICI ISBN"
        '
        'LabelX6
        '
        Me.LabelX6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX6.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX6.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Tbl_Griglie.SetColumnSpan(Me.LabelX6, 3)
        Me.LabelX6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.Navy
        Me.LabelX6.Image = CType(resources.GetObject("LabelX6.Image"), System.Drawing.Image)
        Me.LabelX6.Location = New System.Drawing.Point(396, 311)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.PaddingRight = 2
        Me.LabelX6.Size = New System.Drawing.Size(382, 22)
        Me.LabelX6.TabIndex = 222
        Me.LabelX6.Text = "ABBATTIMENTI/PROVVIGIONI"
        '
        'Panel_ABBATTIMENTI
        '
        Me.Panel_ABBATTIMENTI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_ABBATTIMENTI.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_ABBATTIMENTI.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Tbl_Griglie.SetColumnSpan(Me.Panel_ABBATTIMENTI, 3)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.CK_POSSESSO_MANUALE)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.LabelX5)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.LabelX4)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.LabelX3)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.dProvSU)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.dProvEE)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.dProvMM)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.LabelX2)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.d_Abbattimento)
        Me.Panel_ABBATTIMENTI.Controls.Add(Me.LabelX1)
        Me.Panel_ABBATTIMENTI.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_ABBATTIMENTI.Location = New System.Drawing.Point(395, 341)
        Me.Panel_ABBATTIMENTI.Name = "Panel_ABBATTIMENTI"
        Me.Panel_ABBATTIMENTI.Size = New System.Drawing.Size(384, 116)
        Me.Panel_ABBATTIMENTI.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_ABBATTIMENTI.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_ABBATTIMENTI.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_ABBATTIMENTI.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_ABBATTIMENTI.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_ABBATTIMENTI.Style.GradientAngle = 90
        Me.Panel_ABBATTIMENTI.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_ABBATTIMENTI.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_ABBATTIMENTI.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_ABBATTIMENTI.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_ABBATTIMENTI.TabIndex = 224
        '
        'CK_POSSESSO_MANUALE
        '
        Me.CK_POSSESSO_MANUALE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.CK_POSSESSO_MANUALE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_POSSESSO_MANUALE.CheckBoxPosition = DevComponents.DotNetBar.eCheckBoxPosition.Right
        Me.CK_POSSESSO_MANUALE.Checked = True
        Me.CK_POSSESSO_MANUALE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_POSSESSO_MANUALE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_POSSESSO_MANUALE.CheckValue = "Y"
        Me.CK_POSSESSO_MANUALE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_POSSESSO_MANUALE.Location = New System.Drawing.Point(3, 88)
        Me.CK_POSSESSO_MANUALE.Name = "CK_POSSESSO_MANUALE"
        Me.CK_POSSESSO_MANUALE.Size = New System.Drawing.Size(314, 23)
        Me.CK_POSSESSO_MANUALE.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_POSSESSO_MANUALE.TabIndex = 223
        Me.CK_POSSESSO_MANUALE.Text = "NON IN POSSESSO DA VERIFICA MANUALE"
        Me.CK_POSSESSO_MANUALE.TextColor = System.Drawing.Color.DarkGreen
        Me.CK_POSSESSO_MANUALE.Visible = False
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX5.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX5.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.Navy
        Me.LabelX5.Image = CType(resources.GetObject("LabelX5.Image"), System.Drawing.Image)
        Me.LabelX5.Location = New System.Drawing.Point(312, 31)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.PaddingRight = 2
        Me.LabelX5.Size = New System.Drawing.Size(47, 22)
        Me.LabelX5.TabIndex = 222
        Me.LabelX5.Text = "SU"
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX4.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Navy
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(255, 31)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 2
        Me.LabelX4.Size = New System.Drawing.Size(50, 22)
        Me.LabelX4.TabIndex = 221
        Me.LabelX4.Text = "MM"
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX3.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Navy
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"), System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(199, 31)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 2
        Me.LabelX3.Size = New System.Drawing.Size(47, 22)
        Me.LabelX3.TabIndex = 220
        Me.LabelX3.Text = "EE"
        '
        'dProvSU
        '
        '
        '
        '
        Me.dProvSU.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dProvSU.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dProvSU.ButtonCalculator.Tooltip = ""
        Me.dProvSU.ButtonClear.Tooltip = ""
        Me.dProvSU.ButtonCustom.Tooltip = ""
        Me.dProvSU.ButtonCustom2.Tooltip = ""
        Me.dProvSU.ButtonDropDown.Tooltip = ""
        Me.dProvSU.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.dProvSU.ButtonFreeText.Tooltip = ""
        Me.dProvSU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dProvSU.Increment = 1.0R
        Me.dProvSU.Location = New System.Drawing.Point(312, 56)
        Me.dProvSU.MaxValue = 99.0R
        Me.dProvSU.MinValue = 0R
        Me.dProvSU.Name = "dProvSU"
        Me.dProvSU.Size = New System.Drawing.Size(47, 26)
        Me.dProvSU.TabIndex = 4
        '
        'dProvEE
        '
        '
        '
        '
        Me.dProvEE.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dProvEE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dProvEE.ButtonCalculator.Tooltip = ""
        Me.dProvEE.ButtonClear.Tooltip = ""
        Me.dProvEE.ButtonCustom.Tooltip = ""
        Me.dProvEE.ButtonCustom2.Tooltip = ""
        Me.dProvEE.ButtonDropDown.Tooltip = ""
        Me.dProvEE.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.dProvEE.ButtonFreeText.Tooltip = ""
        Me.dProvEE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dProvEE.Increment = 1.0R
        Me.dProvEE.Location = New System.Drawing.Point(199, 56)
        Me.dProvEE.MaxValue = 99.0R
        Me.dProvEE.MinValue = 0R
        Me.dProvEE.Name = "dProvEE"
        Me.dProvEE.Size = New System.Drawing.Size(47, 26)
        Me.dProvEE.TabIndex = 2
        '
        'dProvMM
        '
        '
        '
        '
        Me.dProvMM.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dProvMM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dProvMM.ButtonCalculator.Tooltip = ""
        Me.dProvMM.ButtonClear.Tooltip = ""
        Me.dProvMM.ButtonCustom.Tooltip = ""
        Me.dProvMM.ButtonCustom2.Tooltip = ""
        Me.dProvMM.ButtonDropDown.Tooltip = ""
        Me.dProvMM.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.dProvMM.ButtonFreeText.Tooltip = ""
        Me.dProvMM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dProvMM.Increment = 1.0R
        Me.dProvMM.Location = New System.Drawing.Point(255, 56)
        Me.dProvMM.MaxValue = 99.0R
        Me.dProvMM.MinValue = 0R
        Me.dProvMM.Name = "dProvMM"
        Me.dProvMM.Size = New System.Drawing.Size(50, 26)
        Me.dProvMM.TabIndex = 3
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX2.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Navy
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(4, 55)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(188, 26)
        Me.LabelX2.TabIndex = 216
        Me.LabelX2.Text = "PROVVIGIONALE:"
        '
        'd_Abbattimento
        '
        '
        '
        '
        Me.d_Abbattimento.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.d_Abbattimento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.d_Abbattimento.ButtonCalculator.Tooltip = ""
        Me.d_Abbattimento.ButtonClear.Tooltip = ""
        Me.d_Abbattimento.ButtonCustom.Tooltip = ""
        Me.d_Abbattimento.ButtonCustom2.Tooltip = ""
        Me.d_Abbattimento.ButtonDropDown.Tooltip = ""
        Me.d_Abbattimento.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.d_Abbattimento.ButtonFreeText.Tooltip = ""
        Me.d_Abbattimento.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.d_Abbattimento.Increment = 1.0R
        Me.d_Abbattimento.Location = New System.Drawing.Point(257, 4)
        Me.d_Abbattimento.MaxValue = 99.0R
        Me.d_Abbattimento.MinValue = 0R
        Me.d_Abbattimento.Name = "d_Abbattimento"
        Me.d_Abbattimento.Size = New System.Drawing.Size(47, 26)
        Me.d_Abbattimento.TabIndex = 1
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX1.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Navy
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(4, 4)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(242, 26)
        Me.LabelX1.TabIndex = 214
        Me.LabelX1.Text = "ABBATTIMENTO PREZZO:"
        '
        'CMDADDISBN
        '
        Me.CMDADDISBN.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDADDISBN.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDADDISBN.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDADDISBN.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDADDISBN.HoverImage = CType(resources.GetObject("CMDADDISBN.HoverImage"), System.Drawing.Image)
        Me.CMDADDISBN.Image = CType(resources.GetObject("CMDADDISBN.Image"), System.Drawing.Image)
        Me.CMDADDISBN.ImageTextSpacing = 3
        Me.CMDADDISBN.Location = New System.Drawing.Point(684, 157)
        Me.CMDADDISBN.Name = "CMDADDISBN"
        Me.CMDADDISBN.Size = New System.Drawing.Size(44, 24)
        Me.CMDADDISBN.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CMDADDISBN.TabIndex = 219
        Me.CMDADDISBN.TabStop = False
        Me.CMDADDISBN.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CMDADDISBN.TextColor = System.Drawing.Color.Navy
        Me.CMDADDISBN.Tooltip = "Clicca Per Aggiungere un ISBN"
        '
        'cmdAddDispline
        '
        Me.cmdAddDispline.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAddDispline.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdAddDispline.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddDispline.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdAddDispline.HoverImage = CType(resources.GetObject("cmdAddDispline.HoverImage"), System.Drawing.Image)
        Me.cmdAddDispline.Image = CType(resources.GetObject("cmdAddDispline.Image"), System.Drawing.Image)
        Me.cmdAddDispline.ImageTextSpacing = 3
        Me.cmdAddDispline.Location = New System.Drawing.Point(293, 4)
        Me.cmdAddDispline.Name = "cmdAddDispline"
        Me.cmdAddDispline.Size = New System.Drawing.Size(44, 24)
        Me.cmdAddDispline.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdAddDispline.TabIndex = 209
        Me.cmdAddDispline.TabStop = False
        Me.cmdAddDispline.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdAddDispline.TextColor = System.Drawing.Color.Navy
        Me.cmdAddDispline.Tooltip = "Clicca Per Aggiungere una Displina"
        '
        'URicerche
        '
        Me.URicerche.BackColor = System.Drawing.Color.White
        Me.URicerche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URicerche.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.URicerche.Location = New System.Drawing.Point(76, 271)
        Me.URicerche.Name = "URicerche"
        Me.URicerche.Size = New System.Drawing.Size(636, 132)
        Me.URicerche.TabIndex = 259
        Me.URicerche.Visible = False
        '
        'PanelEx1
        '
        Me.PanelEx1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.PanelEx1.Controls.Add(Me.ck_monomandatario)
        Me.PanelEx1.Controls.Add(Me.ck_trattenuta)
        Me.PanelEx1.Controls.Add(Me.LabelX8)
        Me.PanelEx1.Controls.Add(Me.ck_defiscalizzazione)
        Me.PanelEx1.Controls.Add(Me.LabelX7)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Location = New System.Drawing.Point(0, 533)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1033, 30)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 263
        '
        'ck_monomandatario
        '
        '
        '
        '
        Me.ck_monomandatario.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_monomandatario.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_monomandatario.Location = New System.Drawing.Point(852, 3)
        Me.ck_monomandatario.Name = "ck_monomandatario"
        Me.ck_monomandatario.Size = New System.Drawing.Size(172, 23)
        Me.ck_monomandatario.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_monomandatario.TabIndex = 219
        Me.ck_monomandatario.Text = "MONOMANDATARIO"
        Me.ck_monomandatario.TextColor = System.Drawing.Color.Red
        Me.ck_monomandatario.Visible = False
        '
        'ck_trattenuta
        '
        '
        '
        '
        Me.ck_trattenuta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_trattenuta.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_trattenuta.Location = New System.Drawing.Point(794, 3)
        Me.ck_trattenuta.Name = "ck_trattenuta"
        Me.ck_trattenuta.Size = New System.Drawing.Size(48, 23)
        Me.ck_trattenuta.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_trattenuta.TabIndex = 218
        Me.ck_trattenuta.Text = "NO"
        Me.ck_trattenuta.TextColor = System.Drawing.Color.Red
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX8.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX8.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX8.ForeColor = System.Drawing.Color.Navy
        Me.LabelX8.Image = CType(resources.GetObject("LabelX8.Image"), System.Drawing.Image)
        Me.LabelX8.Location = New System.Drawing.Point(357, 2)
        Me.LabelX8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.PaddingRight = 2
        Me.LabelX8.Size = New System.Drawing.Size(430, 24)
        Me.LabelX8.TabIndex = 217
        Me.LabelX8.Text = "CON TRATTENUTA PREVIDENZIALE ENASARCO/CATTOLICA"
        '
        'ck_defiscalizzazione
        '
        '
        '
        '
        Me.ck_defiscalizzazione.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_defiscalizzazione.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_defiscalizzazione.Location = New System.Drawing.Point(293, 3)
        Me.ck_defiscalizzazione.Name = "ck_defiscalizzazione"
        Me.ck_defiscalizzazione.Size = New System.Drawing.Size(48, 23)
        Me.ck_defiscalizzazione.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_defiscalizzazione.TabIndex = 216
        Me.ck_defiscalizzazione.Text = "NO"
        Me.ck_defiscalizzazione.TextColor = System.Drawing.Color.Red
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX7.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX7.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.ForeColor = System.Drawing.Color.Navy
        Me.LabelX7.Image = CType(resources.GetObject("LabelX7.Image"), System.Drawing.Image)
        Me.LabelX7.Location = New System.Drawing.Point(4, 2)
        Me.LabelX7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.PaddingRight = 2
        Me.LabelX7.Size = New System.Drawing.Size(281, 24)
        Me.LabelX7.TabIndex = 215
        Me.LabelX7.Text = "DEFISCALIZZA PREZZI COPERTINA"
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'Frm_SubAgente_PannelloProvvigioni
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1036, 563)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.URicerche)
        Me.Controls.Add(Me.Panel_selezineSUBAGENTE)
        Me.Controls.Add(Me.Tbl_Griglie)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1054, 610)
        Me.Name = "Frm_SubAgente_PannelloProvvigioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PANNELLO PROVVIGIONI  SUB AGENTE"
        Me.Panel_selezineSUBAGENTE.ResumeLayout(False)
        Me.Tbl_Griglie.ResumeLayout(False)
        CType(Me.IGrid_TIPOsCUOLA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGrid_ISBN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGrid_EDITORI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IGrid_Displine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_rENDICONTI.ResumeLayout(False)
        CType(Me.Igrid_Province, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_ABBATTIMENTI.ResumeLayout(False)
        CType(Me.dProvSU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dProvEE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dProvMM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.d_Abbattimento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
