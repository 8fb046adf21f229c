<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Stampe_Fogli_Scuole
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

    'Richiesto da Progettazione Form Windows
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Stampe_Fogli_Scuole))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim IGColPattern1 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IGColPattern2 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim IGColPattern8 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Me.IG_StyleTesto = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.DgvOggettoCol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.DgvOggettoCol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IG_Check = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.DgvOggettoCol2ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.Panel_TOP = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.SLE_SubAgente = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LblInfo = New DevComponents.DotNetBar.LabelX()
        Me.cmd_DeselezionaTutti = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_SelezionaTutti = New DevComponents.DotNetBar.ButtonX()
        Me.Cmd_InvertiSelezione = New DevComponents.DotNetBar.ButtonX()
        Me.txt_CON_DOC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_Con_Doc = New DevComponents.DotNetBar.LabelX()
        Me.label_Zero_DOc = New DevComponents.DotNetBar.LabelX()
        Me.label_Footer = New DevComponents.DotNetBar.LabelX()
        Me.txt_ZERO_DOC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtRicercaCattedra = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DgvOggetto = New EvteRio.Windows.iGridLib.iGrid()
        Me.ImageListGriglia = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.txtCodMeccanografico = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX()
        Me.TxtTarga = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.cmdCercaSediScalastiche = New DevComponents.DotNetBar.ButtonX()
        Me.LabelXCattedra = New DevComponents.DotNetBar.LabelX()
        Me.TxtIstituto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Text_Comune = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Text_Ricerca_Province = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.CmStampElenco = New DevComponents.DotNetBar.ButtonX()
        Me.Folder_PDF = New System.Windows.Forms.FolderBrowserDialog()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm), True, True)
        Me.Panel_TOP.SuspendLayout()
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IG_StyleTesto
        '
        Me.IG_StyleTesto.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IG_StyleTesto.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleLeft
        Me.IG_StyleTesto.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.WordWrap
        Me.IG_StyleTesto.ValueType = GetType(String)
        '
        'IG_Check
        '
        Me.IG_Check.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IG_Check.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.IG_Check.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.IG_Check.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        '
        'Panel_TOP
        '
        Me.Panel_TOP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_TOP.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TOP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_TOP.Controls.Add(Me.LabelX1)
        Me.Panel_TOP.Controls.Add(Me.SLE_SubAgente)
        Me.Panel_TOP.Controls.Add(Me.LblInfo)
        Me.Panel_TOP.Controls.Add(Me.cmd_DeselezionaTutti)
        Me.Panel_TOP.Controls.Add(Me.cmd_SelezionaTutti)
        Me.Panel_TOP.Controls.Add(Me.Cmd_InvertiSelezione)
        Me.Panel_TOP.Controls.Add(Me.txt_CON_DOC)
        Me.Panel_TOP.Controls.Add(Me.Label_Con_Doc)
        Me.Panel_TOP.Controls.Add(Me.label_Zero_DOc)
        Me.Panel_TOP.Controls.Add(Me.label_Footer)
        Me.Panel_TOP.Controls.Add(Me.txt_ZERO_DOC)
        Me.Panel_TOP.Controls.Add(Me.txtRicercaCattedra)
        Me.Panel_TOP.Controls.Add(Me.DgvOggetto)
        Me.Panel_TOP.Controls.Add(Me.LabelX19)
        Me.Panel_TOP.Controls.Add(Me.txtCodMeccanografico)
        Me.Panel_TOP.Controls.Add(Me.LabelX5)
        Me.Panel_TOP.Controls.Add(Me.LabelX6)
        Me.Panel_TOP.Controls.Add(Me.ButtonX3)
        Me.Panel_TOP.Controls.Add(Me.TxtTarga)
        Me.Panel_TOP.Controls.Add(Me.ButtonX2)
        Me.Panel_TOP.Controls.Add(Me.cmdCercaSediScalastiche)
        Me.Panel_TOP.Controls.Add(Me.LabelXCattedra)
        Me.Panel_TOP.Controls.Add(Me.TxtIstituto)
        Me.Panel_TOP.Controls.Add(Me.Text_Comune)
        Me.Panel_TOP.Controls.Add(Me.Text_Ricerca_Province)
        Me.Panel_TOP.Controls.Add(Me.cmdEsci)
        Me.Panel_TOP.Controls.Add(Me.CmStampElenco)
        Me.Panel_TOP.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TOP.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TOP.Name = "Panel_TOP"
        Me.Panel_TOP.Size = New System.Drawing.Size(932, 628)
        Me.Panel_TOP.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_TOP.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.Panel_TOP.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_TOP.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.Panel_TOP.Style.GradientAngle = 90
        Me.Panel_TOP.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_TOP.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_TOP.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_TOP.TabIndex = 110
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(5, 98)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(114, 25)
        Me.LabelX1.TabIndex = 287
        Me.LabelX1.Text = "Sub. Ag."
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'SLE_SubAgente
        '
        Me.SLE_SubAgente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SLE_SubAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_SubAgente.Location = New System.Drawing.Point(126, 98)
        Me.SLE_SubAgente.Name = "SLE_SubAgente"
        Me.SLE_SubAgente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_SubAgente.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions1.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_SubAgente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_SubAgente.Properties.PopupView = Me.GridView2
        Me.SLE_SubAgente.Size = New System.Drawing.Size(565, 24)
        Me.SLE_SubAgente.TabIndex = 286
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'LblInfo
        '
        Me.LblInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LblInfo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LblInfo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LblInfo.BackgroundStyle.BorderBottomWidth = 1
        Me.LblInfo.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LblInfo.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LblInfo.BackgroundStyle.BorderTopWidth = 1
        Me.LblInfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Black
        Me.LblInfo.Image = CType(resources.GetObject("LblInfo.Image"), System.Drawing.Image)
        Me.LblInfo.Location = New System.Drawing.Point(563, 594)
        Me.LblInfo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.PaddingRight = 5
        Me.LblInfo.Size = New System.Drawing.Size(361, 28)
        Me.LblInfo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.LblInfo.TabIndex = 285
        Me.LblInfo.Text = "0 FVS ELABORATI"
        Me.LblInfo.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LblInfo.WordWrap = True
        '
        'cmd_DeselezionaTutti
        '
        Me.cmd_DeselezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_DeselezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_DeselezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmd_DeselezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DeselezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_DeselezionaTutti.HoverImage = CType(resources.GetObject("cmd_DeselezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.Image = CType(resources.GetObject("cmd_DeselezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_DeselezionaTutti.ImageTextSpacing = 2
        Me.cmd_DeselezionaTutti.Location = New System.Drawing.Point(562, 240)
        Me.cmd_DeselezionaTutti.Name = "cmd_DeselezionaTutti"
        Me.cmd_DeselezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.cmd_DeselezionaTutti.Size = New System.Drawing.Size(165, 37)
        Me.cmd_DeselezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_DeselezionaTutti.TabIndex = 284
        Me.cmd_DeselezionaTutti.TabStop = False
        Me.cmd_DeselezionaTutti.Text = "Deseleziona Tutti"
        Me.cmd_DeselezionaTutti.TextColor = System.Drawing.Color.Red
        '
        'cmd_SelezionaTutti
        '
        Me.cmd_SelezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmd_SelezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaTutti.HoverImage = CType(resources.GetObject("cmd_SelezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.Image = CType(resources.GetObject("cmd_SelezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaTutti.ImageTextSpacing = 2
        Me.cmd_SelezionaTutti.Location = New System.Drawing.Point(562, 197)
        Me.cmd_SelezionaTutti.Name = "cmd_SelezionaTutti"
        Me.cmd_SelezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.cmd_SelezionaTutti.Size = New System.Drawing.Size(362, 37)
        Me.cmd_SelezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_SelezionaTutti.TabIndex = 283
        Me.cmd_SelezionaTutti.TabStop = False
        Me.cmd_SelezionaTutti.Text = "Seleziona Tutti"
        Me.cmd_SelezionaTutti.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Cmd_InvertiSelezione
        '
        Me.Cmd_InvertiSelezione.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Cmd_InvertiSelezione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_InvertiSelezione.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.Cmd_InvertiSelezione.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_InvertiSelezione.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Cmd_InvertiSelezione.HoverImage = CType(resources.GetObject("Cmd_InvertiSelezione.HoverImage"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.Image = CType(resources.GetObject("Cmd_InvertiSelezione.Image"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.Cmd_InvertiSelezione.ImageTextSpacing = 10
        Me.Cmd_InvertiSelezione.Location = New System.Drawing.Point(756, 240)
        Me.Cmd_InvertiSelezione.Name = "Cmd_InvertiSelezione"
        Me.Cmd_InvertiSelezione.Size = New System.Drawing.Size(168, 37)
        Me.Cmd_InvertiSelezione.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Cmd_InvertiSelezione.TabIndex = 282
        Me.Cmd_InvertiSelezione.TabStop = False
        Me.Cmd_InvertiSelezione.Text = "Inverti Selezione"
        Me.Cmd_InvertiSelezione.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.Cmd_InvertiSelezione.TextColor = System.Drawing.SystemColors.Highlight
        '
        'txt_CON_DOC
        '
        Me.txt_CON_DOC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_CON_DOC.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_CON_DOC.Border.Class = "TextBoxBorder"
        Me.txt_CON_DOC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_CON_DOC.ButtonCustom.Tooltip = ""
        Me.txt_CON_DOC.ButtonCustom2.Tooltip = ""
        Me.txt_CON_DOC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_CON_DOC.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CON_DOC.FocusHighlightEnabled = True
        Me.txt_CON_DOC.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CON_DOC.ForeColor = System.Drawing.Color.Black
        Me.txt_CON_DOC.HideSelection = False
        Me.txt_CON_DOC.Location = New System.Drawing.Point(563, 315)
        Me.txt_CON_DOC.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_CON_DOC.Multiline = True
        Me.txt_CON_DOC.Name = "txt_CON_DOC"
        Me.txt_CON_DOC.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_CON_DOC.Size = New System.Drawing.Size(173, 276)
        Me.txt_CON_DOC.TabIndex = 281
        Me.txt_CON_DOC.WatermarkColor = System.Drawing.Color.Gray
        Me.txt_CON_DOC.WatermarkText = "Elenco Fogli Stampati"
        '
        'Label_Con_Doc
        '
        Me.Label_Con_Doc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Con_Doc.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_Con_Doc.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Con_Doc.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.Label_Con_Doc.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_Con_Doc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Con_Doc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Con_Doc.ForeColor = System.Drawing.Color.Navy
        Me.Label_Con_Doc.Image = CType(resources.GetObject("Label_Con_Doc.Image"), System.Drawing.Image)
        Me.Label_Con_Doc.Location = New System.Drawing.Point(563, 285)
        Me.Label_Con_Doc.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_Con_Doc.Name = "Label_Con_Doc"
        Me.Label_Con_Doc.PaddingRight = 2
        Me.Label_Con_Doc.Size = New System.Drawing.Size(168, 22)
        Me.Label_Con_Doc.TabIndex = 280
        Me.Label_Con_Doc.Text = "Stampati"
        Me.Label_Con_Doc.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'label_Zero_DOc
        '
        Me.label_Zero_DOc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_Zero_DOc.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.label_Zero_DOc.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.label_Zero_DOc.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Red
        Me.label_Zero_DOc.BackgroundStyle.BorderBottomWidth = 1
        Me.label_Zero_DOc.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_Zero_DOc.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Zero_DOc.ForeColor = System.Drawing.Color.Red
        Me.label_Zero_DOc.Image = CType(resources.GetObject("label_Zero_DOc.Image"), System.Drawing.Image)
        Me.label_Zero_DOc.Location = New System.Drawing.Point(751, 285)
        Me.label_Zero_DOc.Margin = New System.Windows.Forms.Padding(4)
        Me.label_Zero_DOc.Name = "label_Zero_DOc"
        Me.label_Zero_DOc.PaddingRight = 2
        Me.label_Zero_DOc.Size = New System.Drawing.Size(168, 22)
        Me.label_Zero_DOc.TabIndex = 279
        Me.label_Zero_DOc.Text = "Non Stampati"
        Me.label_Zero_DOc.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'label_Footer
        '
        Me.label_Footer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_Footer.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.label_Footer.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.label_Footer.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.label_Footer.BackgroundStyle.BorderBottomWidth = 1
        Me.label_Footer.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.label_Footer.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.label_Footer.BackgroundStyle.BorderTopWidth = 1
        Me.label_Footer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_Footer.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_Footer.ForeColor = System.Drawing.Color.Black
        Me.label_Footer.Image = CType(resources.GetObject("label_Footer.Image"), System.Drawing.Image)
        Me.label_Footer.Location = New System.Drawing.Point(0, 594)
        Me.label_Footer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.label_Footer.Name = "label_Footer"
        Me.label_Footer.PaddingRight = 5
        Me.label_Footer.Size = New System.Drawing.Size(555, 28)
        Me.label_Footer.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.label_Footer.TabIndex = 278
        Me.label_Footer.Text = "0 CATTEDRE SELEZIONATE"
        Me.label_Footer.TextAlignment = System.Drawing.StringAlignment.Center
        Me.label_Footer.WordWrap = True
        '
        'txt_ZERO_DOC
        '
        Me.txt_ZERO_DOC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_ZERO_DOC.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_ZERO_DOC.Border.Class = "TextBoxBorder"
        Me.txt_ZERO_DOC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_ZERO_DOC.ButtonCustom.Tooltip = ""
        Me.txt_ZERO_DOC.ButtonCustom2.Tooltip = ""
        Me.txt_ZERO_DOC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_ZERO_DOC.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ZERO_DOC.FocusHighlightEnabled = True
        Me.txt_ZERO_DOC.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ZERO_DOC.ForeColor = System.Drawing.Color.Black
        Me.txt_ZERO_DOC.HideSelection = False
        Me.txt_ZERO_DOC.Location = New System.Drawing.Point(751, 315)
        Me.txt_ZERO_DOC.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_ZERO_DOC.Multiline = True
        Me.txt_ZERO_DOC.Name = "txt_ZERO_DOC"
        Me.txt_ZERO_DOC.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_ZERO_DOC.Size = New System.Drawing.Size(173, 276)
        Me.txt_ZERO_DOC.TabIndex = 277
        Me.txt_ZERO_DOC.WatermarkColor = System.Drawing.Color.Gray
        Me.txt_ZERO_DOC.WatermarkText = "elenco fogli non stampanti"
        '
        'txtRicercaCattedra
        '
        Me.txtRicercaCattedra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRicercaCattedra.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRicercaCattedra.Border.Class = "TextBoxBorder"
        Me.txtRicercaCattedra.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRicercaCattedra.ButtonCustom.Image = CType(resources.GetObject("txtRicercaCattedra.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtRicercaCattedra.ButtonCustom.Tooltip = ""
        Me.txtRicercaCattedra.ButtonCustom.Visible = True
        Me.txtRicercaCattedra.ButtonCustom2.Tooltip = ""
        Me.txtRicercaCattedra.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRicercaCattedra.DisabledBackColor = System.Drawing.Color.White
        Me.txtRicercaCattedra.FocusHighlightEnabled = True
        Me.txtRicercaCattedra.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRicercaCattedra.ForeColor = System.Drawing.Color.Black
        Me.txtRicercaCattedra.HideSelection = False
        Me.txtRicercaCattedra.Location = New System.Drawing.Point(4, 163)
        Me.txtRicercaCattedra.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRicercaCattedra.Name = "txtRicercaCattedra"
        Me.txtRicercaCattedra.Size = New System.Drawing.Size(551, 26)
        Me.txtRicercaCattedra.TabIndex = 6
        Me.txtRicercaCattedra.WatermarkColor = System.Drawing.Color.Gray
        Me.txtRicercaCattedra.WatermarkText = "Ricerca Per Cattedra"
        '
        'DgvOggetto
        '
        Me.DgvOggetto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvOggetto.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.DgvOggetto.BackColor = System.Drawing.Color.White
        Me.DgvOggetto.BackColorEvenRows = System.Drawing.Color.White
        Me.DgvOggetto.BackColorOddRows = System.Drawing.Color.LightYellow
        Me.DgvOggetto.BorderColor = System.Drawing.Color.Navy
        Me.DgvOggetto.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Office2007
        IGColPattern1.CellStyle = Me.IG_StyleTesto
        IGColPattern1.ColHdrStyle = Me.DgvOggettoCol0ColHdrStyle
        IGColPattern1.Key = "COD"
        IGColPattern1.Text = "Codice"
        IGColPattern1.Visible = False
        IGColPattern2.CellStyle = Me.IG_StyleTesto
        IGColPattern2.ColHdrStyle = Me.DgvOggettoCol1ColHdrStyle
        IGColPattern2.Key = "DESCRI"
        IGColPattern2.Text = "Materia Min."
        IGColPattern2.Width = 421
        IGColPattern8.CellStyle = Me.IG_Check
        IGColPattern8.ColHdrStyle = Me.DgvOggettoCol2ColHdrStyle
        IGColPattern8.Key = "SEL"
        IGColPattern8.Text = "Sel."
        IGColPattern8.Width = 68
        Me.DgvOggetto.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {IGColPattern1, IGColPattern2, IGColPattern8})
        Me.DgvOggetto.DefaultAutoGroupRow.Expanded = False
        Me.DgvOggetto.DefaultAutoGroupRow.Height = 23
        Me.DgvOggetto.DefaultRow.Height = 23
        Me.DgvOggetto.DefaultRow.NormalCellHeight = 23
        Me.DgvOggetto.FocusRectColor1 = System.Drawing.SystemColors.ControlLightLight
        Me.DgvOggetto.FocusRectColor2 = System.Drawing.Color.White
        Me.DgvOggetto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOggetto.ForeColor = System.Drawing.Color.Black
        Me.DgvOggetto.GroupBox.BackColor = System.Drawing.Color.Silver
        Me.DgvOggetto.GroupBox.ColHdrBorderColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.DgvOggetto.Header.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOggetto.Header.ForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Header.Height = 27
        Me.DgvOggetto.ImageList = Me.ImageListGriglia
        Me.DgvOggetto.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.DgvOggetto.Location = New System.Drawing.Point(0, 197)
        Me.DgvOggetto.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvOggetto.Name = "DgvOggetto"
        Me.DgvOggetto.PageCapacity = 1000
        Me.DgvOggetto.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.DgvOggetto.RowHeader.HGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.RowHeader.VGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.RowHeader.Visible = True
        Me.DgvOggetto.RowHeader.Width = 30
        Me.DgvOggetto.RowMode = True
        Me.DgvOggetto.RowModeHasCurCell = True
        Me.DgvOggetto.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.DgvOggetto.ScrollBarSettings.BackColor = System.Drawing.Color.White
        Me.DgvOggetto.ScrollBarSettings.ForeColor = System.Drawing.Color.Black
        Me.DgvOggetto.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.DgvOggetto.ScrollGroupRows = True
        Me.DgvOggetto.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DgvOggetto.SelCellsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.DgvOggetto.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DgvOggetto.SelRowsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Size = New System.Drawing.Size(555, 394)
        Me.DgvOggetto.TabIndex = 271
        Me.DgvOggetto.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.DgvOggetto.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.DgvOggetto.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.DgvOggetto.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.CollapseAllRows, 3, "Chiudi Tutte Le Righe", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.ExpandAllRows, 2, "Apri Tutte Le Righe", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, EvteRio.Windows.iGridLib.iGActions.GoFirstRow, 0, "Vai Alla prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, EvteRio.Windows.iGridLib.iGActions.GoLastRow, 1, "Vai All'ultima Riga", True, Nothing)})
        Me.DgvOggetto.VScrollBar.SmallChange = 24
        Me.DgvOggetto.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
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
        'LabelX19
        '
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX19.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX19.Image = CType(resources.GetObject("LabelX19.Image"), System.Drawing.Image)
        Me.LabelX19.Location = New System.Drawing.Point(4, 66)
        Me.LabelX19.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.PaddingRight = 2
        Me.LabelX19.Size = New System.Drawing.Size(114, 27)
        Me.LabelX19.TabIndex = 270
        Me.LabelX19.Text = "Istituto"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtCodMeccanografico
        '
        Me.txtCodMeccanografico.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCodMeccanografico.Border.Class = "TextBoxBorder"
        Me.txtCodMeccanografico.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodMeccanografico.ButtonCustom.Tooltip = ""
        Me.txtCodMeccanografico.ButtonCustom2.Enabled = False
        Me.txtCodMeccanografico.ButtonCustom2.Tooltip = ""
        Me.txtCodMeccanografico.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodMeccanografico.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodMeccanografico.FocusHighlightEnabled = True
        Me.txtCodMeccanografico.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodMeccanografico.ForeColor = System.Drawing.Color.Black
        Me.txtCodMeccanografico.HideSelection = False
        Me.txtCodMeccanografico.Location = New System.Drawing.Point(126, 66)
        Me.txtCodMeccanografico.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodMeccanografico.MaxLength = 10
        Me.txtCodMeccanografico.Name = "txtCodMeccanografico"
        Me.txtCodMeccanografico.ReadOnly = True
        Me.txtCodMeccanografico.Size = New System.Drawing.Size(111, 26)
        Me.txtCodMeccanografico.TabIndex = 3
        Me.txtCodMeccanografico.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX5.Image = CType(resources.GetObject("LabelX5.Image"), System.Drawing.Image)
        Me.LabelX5.Location = New System.Drawing.Point(4, 35)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.PaddingRight = 2
        Me.LabelX5.Size = New System.Drawing.Size(114, 25)
        Me.LabelX5.TabIndex = 268
        Me.LabelX5.Text = "Comune"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX6.Image = CType(resources.GetObject("LabelX6.Image"), System.Drawing.Image)
        Me.LabelX6.Location = New System.Drawing.Point(0, 3)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.PaddingRight = 2
        Me.LabelX6.Size = New System.Drawing.Size(118, 26)
        Me.LabelX6.TabIndex = 267
        Me.LabelX6.Text = "Provincia"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX3.HoverImage = CType(resources.GetObject("ButtonX3.HoverImage"), System.Drawing.Image)
        Me.ButtonX3.Image = CType(resources.GetObject("ButtonX3.Image"), System.Drawing.Image)
        Me.ButtonX3.Location = New System.Drawing.Point(650, 3)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(41, 26)
        Me.ButtonX3.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ButtonX3.TabIndex = 266
        Me.ButtonX3.TabStop = False
        Me.ButtonX3.TextColor = System.Drawing.Color.Navy
        '
        'TxtTarga
        '
        Me.TxtTarga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTarga.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtTarga.Border.Class = "TextBoxBorder"
        Me.TxtTarga.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtTarga.ButtonCustom.Tooltip = ""
        Me.TxtTarga.ButtonCustom2.Tooltip = ""
        Me.TxtTarga.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTarga.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTarga.FocusHighlightEnabled = True
        Me.TxtTarga.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTarga.ForeColor = System.Drawing.Color.Black
        Me.TxtTarga.HideSelection = False
        Me.TxtTarga.Location = New System.Drawing.Point(553, 3)
        Me.TxtTarga.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTarga.MaxLength = 10
        Me.TxtTarga.Name = "TxtTarga"
        Me.TxtTarga.ReadOnly = True
        Me.TxtTarga.Size = New System.Drawing.Size(90, 26)
        Me.TxtTarga.TabIndex = 265
        Me.TxtTarga.TabStop = False
        Me.TxtTarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtTarga.WatermarkColor = System.Drawing.Color.Gray
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.ButtonX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX2.HoverImage = CType(resources.GetObject("ButtonX2.HoverImage"), System.Drawing.Image)
        Me.ButtonX2.Image = CType(resources.GetObject("ButtonX2.Image"), System.Drawing.Image)
        Me.ButtonX2.Location = New System.Drawing.Point(650, 34)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(41, 26)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ButtonX2.TabIndex = 264
        Me.ButtonX2.TabStop = False
        Me.ButtonX2.TextColor = System.Drawing.Color.Navy
        '
        'cmdCercaSediScalastiche
        '
        Me.cmdCercaSediScalastiche.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdCercaSediScalastiche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCercaSediScalastiche.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdCercaSediScalastiche.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCercaSediScalastiche.HoverImage = CType(resources.GetObject("cmdCercaSediScalastiche.HoverImage"), System.Drawing.Image)
        Me.cmdCercaSediScalastiche.Image = CType(resources.GetObject("cmdCercaSediScalastiche.Image"), System.Drawing.Image)
        Me.cmdCercaSediScalastiche.Location = New System.Drawing.Point(650, 66)
        Me.cmdCercaSediScalastiche.Name = "cmdCercaSediScalastiche"
        Me.cmdCercaSediScalastiche.Size = New System.Drawing.Size(41, 26)
        Me.cmdCercaSediScalastiche.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.cmdCercaSediScalastiche.TabIndex = 5
        Me.cmdCercaSediScalastiche.TextColor = System.Drawing.Color.Navy
        '
        'LabelXCattedra
        '
        Me.LabelXCattedra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelXCattedra.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelXCattedra.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelXCattedra.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelXCattedra.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelXCattedra.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelXCattedra.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LabelXCattedra.BackgroundStyle.BorderTopWidth = 1
        Me.LabelXCattedra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXCattedra.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.LabelXCattedra.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelXCattedra.Image = CType(resources.GetObject("LabelXCattedra.Image"), System.Drawing.Image)
        Me.LabelXCattedra.Location = New System.Drawing.Point(4, 135)
        Me.LabelXCattedra.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelXCattedra.Name = "LabelXCattedra"
        Me.LabelXCattedra.PaddingRight = 2
        Me.LabelXCattedra.Size = New System.Drawing.Size(551, 26)
        Me.LabelXCattedra.TabIndex = 262
        Me.LabelXCattedra.Text = "Cattedra"
        Me.LabelXCattedra.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'TxtIstituto
        '
        Me.TxtIstituto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIstituto.BackColor = System.Drawing.Color.White
        '
        '
        '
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
        Me.TxtIstituto.Location = New System.Drawing.Point(245, 66)
        Me.TxtIstituto.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtIstituto.Name = "TxtIstituto"
        Me.TxtIstituto.Size = New System.Drawing.Size(398, 26)
        Me.TxtIstituto.TabIndex = 4
        Me.TxtIstituto.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtIstituto.WatermarkText = "Ricerca per Istituto"
        '
        'Text_Comune
        '
        Me.Text_Comune.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Comune.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Comune.Border.Class = "TextBoxBorder"
        Me.Text_Comune.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Comune.ButtonCustom.Image = CType(resources.GetObject("Text_Comune.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Comune.ButtonCustom.Tooltip = ""
        Me.Text_Comune.ButtonCustom.Visible = True
        Me.Text_Comune.ButtonCustom2.Tooltip = ""
        Me.Text_Comune.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Comune.FocusHighlightEnabled = True
        Me.Text_Comune.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Comune.ForeColor = System.Drawing.Color.Black
        Me.Text_Comune.HideSelection = False
        Me.Text_Comune.Location = New System.Drawing.Point(126, 34)
        Me.Text_Comune.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Comune.Name = "Text_Comune"
        Me.Text_Comune.Size = New System.Drawing.Size(517, 26)
        Me.Text_Comune.TabIndex = 2
        Me.Text_Comune.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Comune.WatermarkText = "Ricerca per Comune Scuola"
        '
        'Text_Ricerca_Province
        '
        Me.Text_Ricerca_Province.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Ricerca_Province.BackColor = System.Drawing.Color.White
        '
        '
        '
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
        Me.Text_Ricerca_Province.Location = New System.Drawing.Point(126, 3)
        Me.Text_Ricerca_Province.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Ricerca_Province.Name = "Text_Ricerca_Province"
        Me.Text_Ricerca_Province.Size = New System.Drawing.Size(419, 26)
        Me.Text_Ricerca_Province.TabIndex = 1
        Me.Text_Ricerca_Province.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Ricerca_Province.WatermarkText = "Ricerca per Provincia"
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 5
        Me.cmdEsci.Location = New System.Drawing.Point(756, 3)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(173, 89)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 109
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'CmStampElenco
        '
        Me.CmStampElenco.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmStampElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmStampElenco.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.CmStampElenco.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmStampElenco.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmStampElenco.HoverImage = CType(resources.GetObject("CmStampElenco.HoverImage"), System.Drawing.Image)
        Me.CmStampElenco.Image = CType(resources.GetObject("CmStampElenco.Image"), System.Drawing.Image)
        Me.CmStampElenco.ImageTextSpacing = 10
        Me.CmStampElenco.Location = New System.Drawing.Point(562, 135)
        Me.CmStampElenco.Name = "CmStampElenco"
        Me.CmStampElenco.Size = New System.Drawing.Size(362, 50)
        Me.CmStampElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmStampElenco.TabIndex = 7
        Me.CmStampElenco.Text = "GENERA PDF"
        Me.CmStampElenco.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Folder_PDF
        '
        Me.Folder_PDF.Description = "Selezionare la cartella"
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'Frm_Stampe_Fogli_Scuole
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(932, 628)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_TOP)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Stampe_Fogli_Scuole"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selezione Filtri STAMPA FOGLI SCUOLA"
        Me.Panel_TOP.ResumeLayout(False)
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_TOP As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmStampElenco As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Text_Ricerca_Province As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Text_Comune As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtIstituto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdCercaSediScalastiche As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtTarga As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCodMeccanografico As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelXCattedra As DevComponents.DotNetBar.LabelX
    Private WithEvents DgvOggetto As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents ImageListGriglia As System.Windows.Forms.ImageList
    Friend WithEvents IG_StyleTesto As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents DgvOggettoCol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents DgvOggettoCol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IG_Check As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents DgvOggettoCol2ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents txtRicercaCattedra As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Folder_PDF As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txt_ZERO_DOC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents label_Footer As DevComponents.DotNetBar.LabelX
    Friend WithEvents txt_CON_DOC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label_Con_Doc As DevComponents.DotNetBar.LabelX
    Friend WithEvents label_Zero_DOc As DevComponents.DotNetBar.LabelX
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Private WithEvents cmd_DeselezionaTutti As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmd_SelezionaTutti As DevComponents.DotNetBar.ButtonX
    Private WithEvents Cmd_InvertiSelezione As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblInfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SLE_SubAgente As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView

End Class
