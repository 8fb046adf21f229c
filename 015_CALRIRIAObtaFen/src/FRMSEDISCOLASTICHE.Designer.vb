<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSediScolastiche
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSediScolastiche))
        Me.DgvOggetto = New EvteRio.Windows.iGridLib.iGrid()
        Me.dSolutionProperties = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer4 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.dSolutionExplorer = New DevComponents.DotNetBar.DockContainerItem()
        Me.PanelDockContainer3 = New DevComponents.DotNetBar.PanelDockContainer()
        Me.txtDescrizioneSearc4 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelDescrizione4 = New DevComponents.DotNetBar.LabelX()
        Me.txtDescrizioneSearc3 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelDescrizione3 = New DevComponents.DotNetBar.LabelX()
        Me.txtDescrizioneSearch2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelDescrizione2 = New DevComponents.DotNetBar.LabelX()
        Me.txtDescrizioneSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelDescrizione = New DevComponents.DotNetBar.LabelX()
        Me.ComboComuni = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.ComboProvince = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Ribon_statusStrip = New DevComponents.DotNetBar.RibbonBar()
        Me.StatusNumero = New DevComponents.DotNetBar.LabelItem()
        Me.lbl_UtenteRuolo = New DevComponents.DotNetBar.LabelItem()
        Me.barSolutionExplorer = New DevComponents.DotNetBar.Bar()
        Me.ToolStrip = New DevComponents.DotNetBar.Bar()
        Me.TPrimo = New DevComponents.DotNetBar.ButtonItem()
        Me.TPrec = New DevComponents.DotNetBar.ButtonItem()
        Me.TSucc = New DevComponents.DotNetBar.ButtonItem()
        Me.TUltimo = New DevComponents.DotNetBar.ButtonItem()
        Me.L_Move = New DevComponents.DotNetBar.LabelItem()
        Me.Tminimizza = New DevComponents.DotNetBar.ButtonItem()
        Me.LI_Exit = New DevComponents.DotNetBar.LabelItem()
        Me.TEsci = New DevComponents.DotNetBar.ButtonItem()
        Me.barRightDockSite = New DevComponents.DotNetBar.DockSite()
        Me.DockSite1 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite2 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite3 = New DevComponents.DotNetBar.DockSite()
        Me.DockSite4 = New DevComponents.DotNetBar.DockSite()
        Me.barTopDockSite = New DevComponents.DotNetBar.DockSite()
        Me.barLeftDockSite = New DevComponents.DotNetBar.DockSite()
        Me.DotNetBarManager1 = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.barBottomDockSite = New DevComponents.DotNetBar.DockSite()
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDockContainer3.SuspendLayout()
        CType(Me.barSolutionExplorer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.barSolutionExplorer.SuspendLayout()
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.barRightDockSite.SuspendLayout()
        Me.SuspendLayout()
        '
        'DgvOggetto
        '
        Me.DgvOggetto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvOggetto.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.DgvOggetto.BackColorEvenRows = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DgvOggetto.BackColorOddRows = System.Drawing.Color.White
        Me.DgvOggetto.BackgroundImage = CType(resources.GetObject("DgvOggetto.BackgroundImage"), System.Drawing.Image)
        Me.DgvOggetto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DgvOggetto.BorderColor = System.Drawing.Color.Green
        Me.DgvOggetto.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.None
        ' 
        ' 
        ' 
        Me.DgvOggetto.DefaultAutoGroupRow.Expanded = False
        Me.DgvOggetto.DefaultAutoGroupRow.Height = 27
        Me.DgvOggetto.DefaultRow.Height = 27
        Me.DgvOggetto.DefaultRow.NormalCellHeight = 27
        Me.DgvOggetto.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        ' 
        ' 
        ' 
        Me.DgvOggetto.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.DgvOggetto.Header.Height = 28
        Me.DgvOggetto.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.DgvOggetto.Location = New System.Drawing.Point(0, 140)
        Me.DgvOggetto.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvOggetto.Name = "DgvOggetto"
        Me.DgvOggetto.ReadOnly = True
        ' 
        ' 
        ' 
        Me.DgvOggetto.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.DgvOggetto.RowHeader.Visible = True
        Me.DgvOggetto.RowHeader.Width = 30
        Me.DgvOggetto.RowMode = True
        Me.DgvOggetto.RowModeHasCurCell = True
        Me.DgvOggetto.ScrollGroupRows = True
        Me.DgvOggetto.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvOggetto.SelCellsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.DgvOggetto.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvOggetto.SelRowsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Size = New System.Drawing.Size(885, 379)
        Me.DgvOggetto.TabIndex = 91
        Me.DgvOggetto.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.DgvOggetto.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.DgvOggetto.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.DgvOggetto.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.FirstButton, EvteRio.Windows.iGridLib.iGActions.Top, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.FirstButton, EvteRio.Windows.iGridLib.iGActions.NavigateBottom, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.DgvOggetto.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'dSolutionProperties
        '
        Me.dSolutionProperties.Control = Me.PanelDockContainer4
        Me.dSolutionProperties.GlobalItem = True
        Me.dSolutionProperties.GlobalName = "dSolutionProperties"
        Me.dSolutionProperties.Image = CType(resources.GetObject("dSolutionProperties.Image"), System.Drawing.Image)
        Me.dSolutionProperties.ImageIndex = 1
        Me.dSolutionProperties.Name = "dSolutionProperties"
        Me.dSolutionProperties.Text = "Scheda"
        '
        'PanelDockContainer4
        '
        Me.PanelDockContainer4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelDockContainer4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer4.Location = New System.Drawing.Point(6, 26)
        Me.PanelDockContainer4.Name = "PanelDockContainer4"
        Me.PanelDockContainer4.Size = New System.Drawing.Size(269, 500)
        '
        '
        '
        Me.PanelDockContainer4.Style.Alignment = System.Drawing.StringAlignment.Center
        '
        '
        '
        Me.PanelDockContainer4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBackground
        Me.PanelDockContainer4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelToolBarText
        Me.PanelDockContainer4.Style.GradientAngle = 90
        Me.PanelDockContainer4.TabIndex = 2
        '
        'dSolutionExplorer
        '
        Me.dSolutionExplorer.Control = Me.PanelDockContainer3
        Me.dSolutionExplorer.GlobalItem = True
        Me.dSolutionExplorer.GlobalName = "dSolutionExplorer"
        Me.dSolutionExplorer.Image = CType(resources.GetObject("dSolutionExplorer.Image"), System.Drawing.Image)
        Me.dSolutionExplorer.ImageIndex = 0
        Me.dSolutionExplorer.Name = "dSolutionExplorer"
        Me.dSolutionExplorer.Text = "Ricerche"
        '
        'PanelDockContainer3
        '
        Me.PanelDockContainer3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelDockContainer3.Controls.Add(Me.txtDescrizioneSearc4)
        Me.PanelDockContainer3.Controls.Add(Me.LabelDescrizione4)
        Me.PanelDockContainer3.Controls.Add(Me.txtDescrizioneSearc3)
        Me.PanelDockContainer3.Controls.Add(Me.LabelDescrizione3)
        Me.PanelDockContainer3.Controls.Add(Me.txtDescrizioneSearch2)
        Me.PanelDockContainer3.Controls.Add(Me.LabelDescrizione2)
        Me.PanelDockContainer3.Controls.Add(Me.txtDescrizioneSearch)
        Me.PanelDockContainer3.Controls.Add(Me.LabelDescrizione)
        Me.PanelDockContainer3.Controls.Add(Me.ComboComuni)
        Me.PanelDockContainer3.Controls.Add(Me.LabelX2)
        Me.PanelDockContainer3.Controls.Add(Me.LabelX1)
        Me.PanelDockContainer3.Controls.Add(Me.ComboProvince)
        Me.PanelDockContainer3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDockContainer3.Location = New System.Drawing.Point(6, 26)
        Me.PanelDockContainer3.Name = "PanelDockContainer3"
        Me.PanelDockContainer3.Size = New System.Drawing.Size(269, 500)
        '
        '
        '
        Me.PanelDockContainer3.Style.Alignment = System.Drawing.StringAlignment.Center
        '
        '
        '
        Me.PanelDockContainer3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBackground
        Me.PanelDockContainer3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelToolBarText
        Me.PanelDockContainer3.Style.GradientAngle = 90
        Me.PanelDockContainer3.TabIndex = 1
        '
        'txtDescrizioneSearc4
        '
        Me.txtDescrizioneSearc4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrizioneSearc4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtDescrizioneSearc4.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearc4.Border.BorderBottomWidth = 1
        Me.txtDescrizioneSearc4.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtDescrizioneSearc4.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearc4.Border.BorderLeftWidth = 1
        Me.txtDescrizioneSearc4.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearc4.Border.BorderRightWidth = 1
        Me.txtDescrizioneSearc4.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearc4.Border.BorderTopWidth = 1
        Me.txtDescrizioneSearc4.Border.Class = "TextBoxBorder"
        Me.txtDescrizioneSearc4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtDescrizioneSearc4.ButtonCustom.Image = CType(resources.GetObject("txtDescrizioneSearc4.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDescrizioneSearc4.ButtonCustom.Visible = True
        Me.txtDescrizioneSearc4.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescrizioneSearc4.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneSearc4.ForeColor = System.Drawing.Color.Black
        Me.txtDescrizioneSearc4.Location = New System.Drawing.Point(7, 410)
        Me.txtDescrizioneSearc4.Name = "txtDescrizioneSearc4"
        Me.txtDescrizioneSearc4.PreventEnterBeep = True
        Me.txtDescrizioneSearc4.Size = New System.Drawing.Size(257, 28)
        Me.txtDescrizioneSearc4.TabIndex = 116
        Me.txtDescrizioneSearc4.Visible = False
        '
        'LabelDescrizione4
        '
        Me.LabelDescrizione4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizione4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelDescrizione4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelDescrizione4.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizione4.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelDescrizione4.Image = CType(resources.GetObject("LabelDescrizione4.Image"), System.Drawing.Image)
        Me.LabelDescrizione4.ImageTextSpacing = 5
        Me.LabelDescrizione4.Location = New System.Drawing.Point(8, 380)
        Me.LabelDescrizione4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelDescrizione4.Name = "LabelDescrizione4"
        Me.LabelDescrizione4.Size = New System.Drawing.Size(254, 23)
        Me.LabelDescrizione4.TabIndex = 115
        Me.LabelDescrizione4.Text = "Descrizione"
        Me.LabelDescrizione4.Visible = False
        '
        'txtDescrizioneSearc3
        '
        Me.txtDescrizioneSearc3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrizioneSearc3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtDescrizioneSearc3.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearc3.Border.BorderBottomWidth = 1
        Me.txtDescrizioneSearc3.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtDescrizioneSearc3.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearc3.Border.BorderLeftWidth = 1
        Me.txtDescrizioneSearc3.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearc3.Border.BorderRightWidth = 1
        Me.txtDescrizioneSearc3.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearc3.Border.BorderTopWidth = 1
        Me.txtDescrizioneSearc3.Border.Class = "TextBoxBorder"
        Me.txtDescrizioneSearc3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtDescrizioneSearc3.ButtonCustom.Image = CType(resources.GetObject("txtDescrizioneSearc3.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDescrizioneSearc3.ButtonCustom.Visible = True
        Me.txtDescrizioneSearc3.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescrizioneSearc3.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneSearc3.ForeColor = System.Drawing.Color.Black
        Me.txtDescrizioneSearc3.Location = New System.Drawing.Point(6, 345)
        Me.txtDescrizioneSearc3.Name = "txtDescrizioneSearc3"
        Me.txtDescrizioneSearc3.PreventEnterBeep = True
        Me.txtDescrizioneSearc3.Size = New System.Drawing.Size(257, 28)
        Me.txtDescrizioneSearc3.TabIndex = 114
        Me.txtDescrizioneSearc3.Visible = False
        '
        'LabelDescrizione3
        '
        Me.LabelDescrizione3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizione3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelDescrizione3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelDescrizione3.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizione3.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelDescrizione3.Image = CType(resources.GetObject("LabelDescrizione3.Image"), System.Drawing.Image)
        Me.LabelDescrizione3.ImageTextSpacing = 5
        Me.LabelDescrizione3.Location = New System.Drawing.Point(7, 315)
        Me.LabelDescrizione3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelDescrizione3.Name = "LabelDescrizione3"
        Me.LabelDescrizione3.Size = New System.Drawing.Size(254, 23)
        Me.LabelDescrizione3.TabIndex = 113
        Me.LabelDescrizione3.Text = "Descrizione"
        Me.LabelDescrizione3.Visible = False
        '
        'txtDescrizioneSearch2
        '
        Me.txtDescrizioneSearch2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrizioneSearch2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtDescrizioneSearch2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearch2.Border.BorderBottomWidth = 1
        Me.txtDescrizioneSearch2.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtDescrizioneSearch2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearch2.Border.BorderLeftWidth = 1
        Me.txtDescrizioneSearch2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearch2.Border.BorderRightWidth = 1
        Me.txtDescrizioneSearch2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearch2.Border.BorderTopWidth = 1
        Me.txtDescrizioneSearch2.Border.Class = "TextBoxBorder"
        Me.txtDescrizioneSearch2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtDescrizioneSearch2.ButtonCustom.Image = CType(resources.GetObject("txtDescrizioneSearch2.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDescrizioneSearch2.ButtonCustom.Visible = True
        Me.txtDescrizioneSearch2.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescrizioneSearch2.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneSearch2.ForeColor = System.Drawing.Color.Black
        Me.txtDescrizioneSearch2.Location = New System.Drawing.Point(5, 280)
        Me.txtDescrizioneSearch2.Name = "txtDescrizioneSearch2"
        Me.txtDescrizioneSearch2.PreventEnterBeep = True
        Me.txtDescrizioneSearch2.Size = New System.Drawing.Size(257, 28)
        Me.txtDescrizioneSearch2.TabIndex = 112
        Me.txtDescrizioneSearch2.Visible = False
        '
        'LabelDescrizione2
        '
        Me.LabelDescrizione2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizione2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelDescrizione2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelDescrizione2.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizione2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelDescrizione2.Image = CType(resources.GetObject("LabelDescrizione2.Image"), System.Drawing.Image)
        Me.LabelDescrizione2.ImageTextSpacing = 5
        Me.LabelDescrizione2.Location = New System.Drawing.Point(6, 250)
        Me.LabelDescrizione2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelDescrizione2.Name = "LabelDescrizione2"
        Me.LabelDescrizione2.Size = New System.Drawing.Size(255, 23)
        Me.LabelDescrizione2.TabIndex = 111
        Me.LabelDescrizione2.Text = "Descrizione"
        Me.LabelDescrizione2.Visible = False
        '
        'txtDescrizioneSearch
        '
        Me.txtDescrizioneSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescrizioneSearch.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtDescrizioneSearch.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearch.Border.BorderBottomWidth = 1
        Me.txtDescrizioneSearch.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtDescrizioneSearch.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearch.Border.BorderLeftWidth = 1
        Me.txtDescrizioneSearch.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearch.Border.BorderRightWidth = 1
        Me.txtDescrizioneSearch.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtDescrizioneSearch.Border.BorderTopWidth = 1
        Me.txtDescrizioneSearch.Border.Class = "TextBoxBorder"
        Me.txtDescrizioneSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.txtDescrizioneSearch.ButtonCustom.Image = CType(resources.GetObject("txtDescrizioneSearch.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtDescrizioneSearch.ButtonCustom.Visible = True
        Me.txtDescrizioneSearch.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescrizioneSearch.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescrizioneSearch.ForeColor = System.Drawing.Color.Black
        Me.txtDescrizioneSearch.Location = New System.Drawing.Point(5, 215)
        Me.txtDescrizioneSearch.Name = "txtDescrizioneSearch"
        Me.txtDescrizioneSearch.PreventEnterBeep = True
        Me.txtDescrizioneSearch.Size = New System.Drawing.Size(257, 28)
        Me.txtDescrizioneSearch.TabIndex = 110
        Me.txtDescrizioneSearch.Visible = False
        '
        'LabelDescrizione
        '
        Me.LabelDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizione.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelDescrizione.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelDescrizione.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizione.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelDescrizione.Image = CType(resources.GetObject("LabelDescrizione.Image"), System.Drawing.Image)
        Me.LabelDescrizione.ImageTextSpacing = 5
        Me.LabelDescrizione.Location = New System.Drawing.Point(6, 185)
        Me.LabelDescrizione.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelDescrizione.Name = "LabelDescrizione"
        Me.LabelDescrizione.Size = New System.Drawing.Size(255, 23)
        Me.LabelDescrizione.TabIndex = 109
        Me.LabelDescrizione.Text = "Descrizione"
        '
        'ComboComuni
        '
        Me.ComboComuni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboComuni.DisabledBackColor = System.Drawing.Color.White
        Me.ComboComuni.DisabledForeColor = System.Drawing.Color.Navy
        Me.ComboComuni.DisplayMember = "Text"
        Me.ComboComuni.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboComuni.Enabled = False
        Me.ComboComuni.FocusCuesEnabled = False
        Me.ComboComuni.FocusHighlightEnabled = True
        Me.ComboComuni.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboComuni.FormattingEnabled = True
        Me.ComboComuni.ItemHeight = 22
        Me.ComboComuni.Location = New System.Drawing.Point(8, 124)
        Me.ComboComuni.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboComuni.Name = "ComboComuni"
        Me.ComboComuni.Size = New System.Drawing.Size(251, 28)
        Me.ComboComuni.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboComuni.TabIndex = 108
        Me.ComboComuni.WatermarkColor = System.Drawing.Color.Gray
        Me.ComboComuni.WatermarkText = "Selezionare Comune"
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.ImageTextSpacing = 5
        Me.LabelX2.Location = New System.Drawing.Point(6, 93)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(254, 23)
        Me.LabelX2.TabIndex = 107
        Me.LabelX2.Text = "Comuni"
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.ImageTextSpacing = 5
        Me.LabelX1.Location = New System.Drawing.Point(8, 17)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(254, 23)
        Me.LabelX1.TabIndex = 105
        Me.LabelX1.Text = "Province"
        '
        'ComboProvince
        '
        Me.ComboProvince.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboProvince.DisabledBackColor = System.Drawing.Color.White
        Me.ComboProvince.DisabledForeColor = System.Drawing.Color.Navy
        Me.ComboProvince.DisplayMember = "Text"
        Me.ComboProvince.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboProvince.DropDownHeight = 150
        Me.ComboProvince.DropDownWidth = 400
        Me.ComboProvince.FocusCuesEnabled = False
        Me.ComboProvince.FocusHighlightEnabled = True
        Me.ComboProvince.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboProvince.FormattingEnabled = True
        Me.ComboProvince.IntegralHeight = False
        Me.ComboProvince.ItemHeight = 22
        Me.ComboProvince.Location = New System.Drawing.Point(7, 48)
        Me.ComboProvince.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboProvince.Name = "ComboProvince"
        Me.ComboProvince.Size = New System.Drawing.Size(253, 28)
        Me.ComboProvince.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ComboProvince.TabIndex = 104
        Me.ComboProvince.WatermarkColor = System.Drawing.Color.Gray
        Me.ComboProvince.WatermarkText = "Selezionare Provincia"
        '
        'Ribon_statusStrip
        '
        Me.Ribon_statusStrip.AutoOverflowEnabled = True
        '
        '
        '
        Me.Ribon_statusStrip.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribon_statusStrip.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribon_statusStrip.ContainerControlProcessDialogKey = True
        Me.Ribon_statusStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Ribon_statusStrip.DragDropSupport = True
        Me.Ribon_statusStrip.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StatusNumero, Me.lbl_UtenteRuolo})
        Me.Ribon_statusStrip.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Ribon_statusStrip.Location = New System.Drawing.Point(0, 519)
        Me.Ribon_statusStrip.Name = "Ribon_statusStrip"
        Me.Ribon_statusStrip.Size = New System.Drawing.Size(885, 38)
        Me.Ribon_statusStrip.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Ribon_statusStrip.TabIndex = 86
        Me.Ribon_statusStrip.Text = "..."
        '
        '
        '
        Me.Ribon_statusStrip.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribon_statusStrip.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribon_statusStrip.TitleVisible = False
        '
        'StatusNumero
        '
        Me.StatusNumero.ContainerNewLineAfter = True
        Me.StatusNumero.DividerStyle = True
        Me.StatusNumero.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusNumero.ForeColor = System.Drawing.Color.DarkGreen
        Me.StatusNumero.Image = CType(resources.GetObject("StatusNumero.Image"), System.Drawing.Image)
        Me.StatusNumero.Name = "StatusNumero"
        Me.StatusNumero.Text = "Numero Articoli : "
        Me.StatusNumero.Width = 250
        Me.StatusNumero.WordWrap = True
        '
        'lbl_UtenteRuolo
        '
        Me.lbl_UtenteRuolo.BeginGroup = True
        Me.lbl_UtenteRuolo.Name = "lbl_UtenteRuolo"
        '
        'barSolutionExplorer
        '
        '
        '
        '
        Me.barSolutionExplorer.AccessibleDescription = "DotNetBar Bar (barSolutionExplorer)"
        Me.barSolutionExplorer.AccessibleName = "DotNetBar Bar"
        Me.barSolutionExplorer.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.barSolutionExplorer.AutoHideAnimationTime = 0
        Me.barSolutionExplorer.AutoSyncBarCaption = True
        Me.barSolutionExplorer.CanDockTop = False
        Me.barSolutionExplorer.CanHide = True
        Me.barSolutionExplorer.CloseSingleTab = True
        Me.barSolutionExplorer.Controls.Add(Me.PanelDockContainer3)
        Me.barSolutionExplorer.Controls.Add(Me.PanelDockContainer4)
        Me.barSolutionExplorer.DockedBorderStyle = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.barSolutionExplorer.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barSolutionExplorer.GrabHandleStyle = DevComponents.DotNetBar.eGrabHandleStyle.ResizeHandle
        Me.barSolutionExplorer.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.dSolutionExplorer, Me.dSolutionProperties})
        Me.barSolutionExplorer.LayoutType = DevComponents.DotNetBar.eLayoutType.DockContainer
        Me.barSolutionExplorer.Location = New System.Drawing.Point(3, 0)
        Me.barSolutionExplorer.Name = "barSolutionExplorer"
        Me.barSolutionExplorer.SelectedDockTab = 0
        Me.barSolutionExplorer.SingleLineColor = System.Drawing.Color.DarkGreen
        Me.barSolutionExplorer.Size = New System.Drawing.Size(281, 557)
        Me.barSolutionExplorer.Stretch = True
        Me.barSolutionExplorer.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.barSolutionExplorer.TabIndex = 0
        Me.barSolutionExplorer.TabNavigation = True
        Me.barSolutionExplorer.TabStop = False
        Me.barSolutionExplorer.Text = "Ricerche"
        '
        'ToolStrip
        '
        '
        '
        '
        Me.ToolStrip.AccessibleDescription = "Bar1 (ToolStrip)"
        Me.ToolStrip.AccessibleName = "Bar1"
        Me.ToolStrip.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.ToolStrip.AntiAlias = True
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.BarType = DevComponents.DotNetBar.eBarType.MenuBar
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip.DockedBorderStyle = DevComponents.DotNetBar.eBorderType.RaisedInner
        Me.ToolStrip.FadeEffect = True
        Me.ToolStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStrip.ImageSize = DevComponents.DotNetBar.eBarImageSize.Default
        Me.ToolStrip.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TPrimo, Me.TPrec, Me.TSucc, Me.TUltimo, Me.L_Move, Me.Tminimizza, Me.LI_Exit, Me.TEsci})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.SingleLineColor = System.Drawing.Color.Green
        Me.ToolStrip.Size = New System.Drawing.Size(885, 66)
        Me.ToolStrip.Stretch = True
        Me.ToolStrip.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ToolStrip.TabIndex = 85
        Me.ToolStrip.TabNavigation = True
        Me.ToolStrip.TabStop = False
        Me.ToolStrip.ThemeAware = True
        '
        'TPrimo
        '
        Me.TPrimo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TPrimo.FontBold = True
        Me.TPrimo.ForeColor = System.Drawing.Color.Navy
        Me.TPrimo.Image = CType(resources.GetObject("TPrimo.Image"), System.Drawing.Image)
        Me.TPrimo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TPrimo.Name = "TPrimo"
        Me.TPrimo.Text = "Primo"
        Me.TPrimo.ThemeAware = True
        '
        'TPrec
        '
        Me.TPrec.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TPrec.ForeColor = System.Drawing.Color.Navy
        Me.TPrec.Image = CType(resources.GetObject("TPrec.Image"), System.Drawing.Image)
        Me.TPrec.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TPrec.Name = "TPrec"
        Me.TPrec.Text = "Precedente"
        Me.TPrec.ThemeAware = True
        '
        'TSucc
        '
        Me.TSucc.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TSucc.ForeColor = System.Drawing.Color.Navy
        Me.TSucc.Image = CType(resources.GetObject("TSucc.Image"), System.Drawing.Image)
        Me.TSucc.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TSucc.Name = "TSucc"
        Me.TSucc.Text = "Successivo"
        Me.TSucc.ThemeAware = True
        '
        'TUltimo
        '
        Me.TUltimo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TUltimo.FontBold = True
        Me.TUltimo.ForeColor = System.Drawing.Color.Navy
        Me.TUltimo.Image = CType(resources.GetObject("TUltimo.Image"), System.Drawing.Image)
        Me.TUltimo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TUltimo.Name = "TUltimo"
        Me.TUltimo.Text = "Ultimo"
        Me.TUltimo.ThemeAware = True
        '
        'L_Move
        '
        Me.L_Move.BeginGroup = True
        Me.L_Move.Name = "L_Move"
        Me.L_Move.ThemeAware = True
        '
        'Tminimizza
        '
        Me.Tminimizza.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Tminimizza.FontBold = True
        Me.Tminimizza.ForeColor = System.Drawing.Color.DarkOrange
        Me.Tminimizza.Image = CType(resources.GetObject("Tminimizza.Image"), System.Drawing.Image)
        Me.Tminimizza.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Tminimizza.Name = "Tminimizza"
        Me.Tminimizza.Text = "Minimizza"
        Me.Tminimizza.ThemeAware = True
        '
        'LI_Exit
        '
        Me.LI_Exit.BeginGroup = True
        Me.LI_Exit.Name = "LI_Exit"
        Me.LI_Exit.ThemeAware = True
        '
        'TEsci
        '
        Me.TEsci.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TEsci.FontBold = True
        Me.TEsci.ForeColor = System.Drawing.Color.Red
        Me.TEsci.HoverImage = CType(resources.GetObject("TEsci.HoverImage"), System.Drawing.Image)
        Me.TEsci.Image = CType(resources.GetObject("TEsci.Image"), System.Drawing.Image)
        Me.TEsci.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TEsci.Name = "TEsci"
        Me.TEsci.Text = "Esci"
        Me.TEsci.ThemeAware = True
        '
        'barRightDockSite
        '
        Me.barRightDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barRightDockSite.BackColor = System.Drawing.Color.Green
        Me.barRightDockSite.BackColor2 = System.Drawing.Color.Green
        Me.barRightDockSite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.barRightDockSite.Controls.Add(Me.barSolutionExplorer)
        Me.barRightDockSite.Dock = System.Windows.Forms.DockStyle.Right
        Me.barRightDockSite.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer(New DevComponents.DotNetBar.DocumentBaseContainer() {New DevComponents.DotNetBar.DocumentBarContainer(Me.barSolutionExplorer, 281, 557)}, DevComponents.DotNetBar.eOrientation.Horizontal)
        Me.barRightDockSite.Location = New System.Drawing.Point(885, 0)
        Me.barRightDockSite.Name = "barRightDockSite"
        Me.barRightDockSite.Size = New System.Drawing.Size(284, 557)
        Me.barRightDockSite.TabIndex = 88
        Me.barRightDockSite.TabStop = False
        '
        'DockSite1
        '
        Me.DockSite1.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DockSite1.Location = New System.Drawing.Point(0, 0)
        Me.DockSite1.Name = "DockSite1"
        Me.DockSite1.Size = New System.Drawing.Size(0, 557)
        Me.DockSite1.TabIndex = 92
        Me.DockSite1.TabStop = False
        '
        'DockSite2
        '
        Me.DockSite2.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DockSite2.Location = New System.Drawing.Point(1169, 0)
        Me.DockSite2.Name = "DockSite2"
        Me.DockSite2.Size = New System.Drawing.Size(0, 557)
        Me.DockSite2.TabIndex = 93
        Me.DockSite2.TabStop = False
        '
        'DockSite3
        '
        Me.DockSite3.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DockSite3.Location = New System.Drawing.Point(0, 0)
        Me.DockSite3.Name = "DockSite3"
        Me.DockSite3.Size = New System.Drawing.Size(1169, 0)
        Me.DockSite3.TabIndex = 94
        Me.DockSite3.TabStop = False
        '
        'DockSite4
        '
        Me.DockSite4.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.DockSite4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DockSite4.Location = New System.Drawing.Point(0, 557)
        Me.DockSite4.Name = "DockSite4"
        Me.DockSite4.Size = New System.Drawing.Size(1169, 0)
        Me.DockSite4.TabIndex = 95
        Me.DockSite4.TabStop = False
        '
        'barTopDockSite
        '
        Me.barTopDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barTopDockSite.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTopDockSite.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.barTopDockSite.Location = New System.Drawing.Point(0, 0)
        Me.barTopDockSite.Name = "barTopDockSite"
        Me.barTopDockSite.Size = New System.Drawing.Size(1169, 0)
        Me.barTopDockSite.TabIndex = 89
        Me.barTopDockSite.TabStop = False
        '
        'barLeftDockSite
        '
        Me.barLeftDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barLeftDockSite.Dock = System.Windows.Forms.DockStyle.Left
        Me.barLeftDockSite.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.barLeftDockSite.Location = New System.Drawing.Point(0, 0)
        Me.barLeftDockSite.Name = "barLeftDockSite"
        Me.barLeftDockSite.Size = New System.Drawing.Size(0, 557)
        Me.barLeftDockSite.TabIndex = 87
        Me.barLeftDockSite.TabStop = False
        '
        'DotNetBarManager1
        '
        Me.DotNetBarManager1.BottomDockSite = Me.barBottomDockSite
        Me.DotNetBarManager1.ColorScheme.BarBackground2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DotNetBarManager1.LeftDockSite = Me.barLeftDockSite
        Me.DotNetBarManager1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.DotNetBarManager1.ParentForm = Nothing
        Me.DotNetBarManager1.RightDockSite = Me.barRightDockSite
        Me.DotNetBarManager1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DotNetBarManager1.ToolbarBottomDockSite = Me.DockSite4
        Me.DotNetBarManager1.ToolbarLeftDockSite = Me.DockSite1
        Me.DotNetBarManager1.ToolbarRightDockSite = Me.DockSite2
        Me.DotNetBarManager1.ToolbarTopDockSite = Me.DockSite3
        Me.DotNetBarManager1.TopDockSite = Me.barTopDockSite
        '
        'barBottomDockSite
        '
        Me.barBottomDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barBottomDockSite.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barBottomDockSite.DocumentDockContainer = New DevComponents.DotNetBar.DocumentDockContainer()
        Me.barBottomDockSite.Location = New System.Drawing.Point(0, 557)
        Me.barBottomDockSite.Name = "barBottomDockSite"
        Me.barBottomDockSite.Size = New System.Drawing.Size(1169, 0)
        Me.barBottomDockSite.TabIndex = 90
        Me.barBottomDockSite.TabStop = False
        '
        'FrmSediScolastiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1169, 557)
        Me.Controls.Add(Me.DgvOggetto)
        Me.Controls.Add(Me.Ribon_statusStrip)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.barRightDockSite)
        Me.Controls.Add(Me.DockSite1)
        Me.Controls.Add(Me.DockSite2)
        Me.Controls.Add(Me.DockSite3)
        Me.Controls.Add(Me.DockSite4)
        Me.Controls.Add(Me.barTopDockSite)
        Me.Controls.Add(Me.barLeftDockSite)
        Me.Controls.Add(Me.barBottomDockSite)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "FrmSediScolastiche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmSediScolastiche"
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDockContainer3.ResumeLayout(False)
        CType(Me.barSolutionExplorer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barSolutionExplorer.ResumeLayout(False)
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.barRightDockSite.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents DgvOggetto As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents dSolutionProperties As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents PanelDockContainer4 As DevComponents.DotNetBar.PanelDockContainer
    Friend WithEvents dSolutionExplorer As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents PanelDockContainer3 As DevComponents.DotNetBar.PanelDockContainer
    Friend WithEvents Ribon_statusStrip As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents StatusNumero As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lbl_UtenteRuolo As DevComponents.DotNetBar.LabelItem
    Friend WithEvents barSolutionExplorer As DevComponents.DotNetBar.Bar
    Friend WithEvents ToolStrip As DevComponents.DotNetBar.Bar
    Friend WithEvents TPrimo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TPrec As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TSucc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TUltimo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents L_Move As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Tminimizza As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LI_Exit As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TEsci As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents barRightDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite1 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite2 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite3 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite4 As DevComponents.DotNetBar.DockSite
    Friend WithEvents barTopDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barLeftDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents DotNetBarManager1 As DevComponents.DotNetBar.DotNetBarManager
    Friend WithEvents barBottomDockSite As DevComponents.DotNetBar.DockSite

    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboProvince As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboComuni As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtDescrizioneSearc4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelDescrizione4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDescrizioneSearc3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelDescrizione3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDescrizioneSearch2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelDescrizione2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtDescrizioneSearch As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelDescrizione As DevComponents.DotNetBar.LabelX
End Class
