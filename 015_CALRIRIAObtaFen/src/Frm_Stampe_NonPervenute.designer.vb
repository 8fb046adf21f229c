<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Stampe_NonPervenute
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Stampe_NonPervenute))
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
        Me.DgvOggettoCol0ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.DgvOggettoCol1ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.DgvOggettoCol2ColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.Panel_TOP = New DevComponents.DotNetBar.PanelEx()
        Me.CmStampElenco = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdEsci = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.SLE_SubAgente = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CK_SELEZIONA_TUTTI_Isubagenti = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.SLE_Comune = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.ComboCheckProvincia = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_PA_Paritarie_DAASSEGNARE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.ck_SU = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_MM = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_EE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.ck_SoloNonPervenute = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_SoloPervenute = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_tutte = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.CALRIRIA.ObtaFen.WaitForm), True, True)
        Me.Panel_TOP.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        CType(Me.SLE_Comune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboCheckProvincia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DgvOggettoCol0ColHdrStyle
        '
        '
        'DgvOggettoCol1ColHdrStyle
        '
        '
        'DgvOggettoCol2ColHdrStyle
        '
        '
        'Panel_TOP
        '
        Me.Panel_TOP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel_TOP.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TOP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_TOP.Controls.Add(Me.CmStampElenco)
        Me.Panel_TOP.Controls.Add(Me.cmdEsci)
        Me.Panel_TOP.Controls.Add(Me.PanelEx4)
        Me.Panel_TOP.Controls.Add(Me.PanelEx3)
        Me.Panel_TOP.Controls.Add(Me.PanelEx2)
        Me.Panel_TOP.Controls.Add(Me.PanelEx1)
        Me.Panel_TOP.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TOP.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TOP.Name = "Panel_TOP"
        Me.Panel_TOP.Size = New System.Drawing.Size(631, 456)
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
        Me.Panel_TOP.TabIndex = 110
        '
        'CmStampElenco
        '
        Me.CmStampElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmStampElenco.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Question
        Me.CmStampElenco.Appearance.BorderColor = System.Drawing.Color.White
        Me.CmStampElenco.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmStampElenco.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.CmStampElenco.Appearance.Options.UseBackColor = True
        Me.CmStampElenco.Appearance.Options.UseBorderColor = True
        Me.CmStampElenco.Appearance.Options.UseFont = True
        Me.CmStampElenco.Appearance.Options.UseImage = True
        Me.CmStampElenco.ImageOptions.SvgImage = CType(resources.GetObject("CmStampElenco.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CmStampElenco.Location = New System.Drawing.Point(8, 380)
        Me.CmStampElenco.Name = "CmStampElenco"
        Me.CmStampElenco.Size = New System.Drawing.Size(233, 73)
        Me.CmStampElenco.TabIndex = 281
        Me.CmStampElenco.TabStop = False
        Me.CmStampElenco.Text = "AVVIA STAMPA"
        '
        'cmdEsci
        '
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.Appearance.BackColor = System.Drawing.Color.White
        Me.cmdEsci.Appearance.BorderColor = System.Drawing.Color.White
        Me.cmdEsci.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.Appearance.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.cmdEsci.Appearance.ForeColor = System.Drawing.Color.Red
        Me.cmdEsci.Appearance.Options.UseBackColor = True
        Me.cmdEsci.Appearance.Options.UseBorderColor = True
        Me.cmdEsci.Appearance.Options.UseFont = True
        Me.cmdEsci.Appearance.Options.UseForeColor = True
        Me.cmdEsci.Appearance.Options.UseImage = True
        Me.cmdEsci.ImageOptions.SvgImage = CType(resources.GetObject("cmdEsci.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdEsci.Location = New System.Drawing.Point(453, 380)
        Me.cmdEsci.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.cmdEsci.Size = New System.Drawing.Size(172, 73)
        Me.cmdEsci.TabIndex = 280
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        '
        'PanelEx4
        '
        Me.PanelEx4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.SLE_SubAgente)
        Me.PanelEx4.Controls.Add(Me.CK_SELEZIONA_TUTTI_Isubagenti)
        Me.PanelEx4.Controls.Add(Me.LabelX4)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Location = New System.Drawing.Point(8, 293)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(620, 71)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx4.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.PanelEx4.TabIndex = 279
        '
        'SLE_SubAgente
        '
        Me.SLE_SubAgente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SLE_SubAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_SubAgente.Location = New System.Drawing.Point(7, 37)
        Me.SLE_SubAgente.Name = "SLE_SubAgente"
        Me.SLE_SubAgente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLE_SubAgente.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions1.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_SubAgente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "Clicca per Annullare il Filtro", CType("DEL", Object), Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_SubAgente.Properties.NullText = "-- SELEZIONARE SUB AGENTE --"
        Me.SLE_SubAgente.Properties.NullValuePrompt = "-- SELEZIONARE SUB AGENTE --"
        Me.SLE_SubAgente.Properties.PopupView = Me.GridView2
        Me.SLE_SubAgente.Size = New System.Drawing.Size(607, 28)
        Me.SLE_SubAgente.TabIndex = 273
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'CK_SELEZIONA_TUTTI_Isubagenti
        '
        '
        '
        '
        Me.CK_SELEZIONA_TUTTI_Isubagenti.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Checked = True
        Me.CK_SELEZIONA_TUTTI_Isubagenti.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_SELEZIONA_TUTTI_Isubagenti.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_SELEZIONA_TUTTI_Isubagenti.CheckValue = "Y"
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Location = New System.Drawing.Point(339, 8)
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Name = "CK_SELEZIONA_TUTTI_Isubagenti"
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Size = New System.Drawing.Size(278, 23)
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_SELEZIONA_TUTTI_Isubagenti.TabIndex = 272
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Text = "SELEZIONA TUTTI I SUB AGENTI"
        Me.CK_SELEZIONA_TUTTI_Isubagenti.TextColor = System.Drawing.Color.Green
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Navy
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(5, 4)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 2
        Me.LabelX4.Size = New System.Drawing.Size(249, 26)
        Me.LabelX4.TabIndex = 269
        Me.LabelX4.Text = "SUB AGENTE"
        '
        'PanelEx3
        '
        Me.PanelEx3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.SLE_Comune)
        Me.PanelEx3.Controls.Add(Me.LabelX3)
        Me.PanelEx3.Controls.Add(Me.LabelX6)
        Me.PanelEx3.Controls.Add(Me.LabelX5)
        Me.PanelEx3.Controls.Add(Me.ComboCheckProvincia)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Location = New System.Drawing.Point(8, 177)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(620, 106)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx3.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.PanelEx3.TabIndex = 278
        '
        'SLE_Comune
        '
        Me.SLE_Comune.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SLE_Comune.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SLE_Comune.EditValue = ""
        Me.SLE_Comune.Enabled = False
        Me.SLE_Comune.Location = New System.Drawing.Point(132, 72)
        Me.SLE_Comune.Name = "SLE_Comune"
        Me.SLE_Comune.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_Comune.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions2.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_Comune.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clicca per Annullare il Filtro", CType("DEL", Object), Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.SLE_Comune.Properties.NullText = "-- SELEZIONARE COMUNE --"
        Me.SLE_Comune.Properties.NullValuePrompt = "-- SELEZIONARE COMUNE --"
        Me.SLE_Comune.Properties.PopupView = Me.GridView1
        Me.SLE_Comune.Size = New System.Drawing.Size(482, 24)
        Me.SLE_Comune.TabIndex = 275
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Navy
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"), System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(5, 4)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 2
        Me.LabelX3.Size = New System.Drawing.Size(249, 26)
        Me.LabelX3.TabIndex = 269
        Me.LabelX3.Text = "PROVINCIA/COMUNE"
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
        Me.LabelX6.Location = New System.Drawing.Point(7, 38)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.PaddingRight = 2
        Me.LabelX6.Size = New System.Drawing.Size(118, 26)
        Me.LabelX6.TabIndex = 267
        Me.LabelX6.Text = "Provincia"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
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
        Me.LabelX5.Location = New System.Drawing.Point(11, 72)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.PaddingRight = 2
        Me.LabelX5.Size = New System.Drawing.Size(114, 25)
        Me.LabelX5.TabIndex = 268
        Me.LabelX5.Text = "Comune"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ComboCheckProvincia
        '
        Me.ComboCheckProvincia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboCheckProvincia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboCheckProvincia.Location = New System.Drawing.Point(133, 38)
        Me.ComboCheckProvincia.Name = "ComboCheckProvincia"
        Me.ComboCheckProvincia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ComboCheckProvincia.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions3.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions3.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.ComboCheckProvincia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Clicca per Annullare il Filtro", CType("DEL", Object), Nothing, DevExpress.Utils.ToolTipAnchor.[Object])})
        Me.ComboCheckProvincia.Properties.NullText = "-- SELEZIONARE PROVINCIA --"
        Me.ComboCheckProvincia.Properties.NullValuePrompt = "-- SELEZIONARE PROVINCIA --"
        Me.ComboCheckProvincia.Size = New System.Drawing.Size(481, 24)
        Me.ComboCheckProvincia.TabIndex = 274
        '
        'PanelEx2
        '
        Me.PanelEx2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE)
        Me.PanelEx2.Controls.Add(Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE)
        Me.PanelEx2.Controls.Add(Me.ck_PA_Paritarie_DAASSEGNARE)
        Me.PanelEx2.Controls.Add(Me.LabelX2)
        Me.PanelEx2.Controls.Add(Me.ck_SU)
        Me.PanelEx2.Controls.Add(Me.ck_MM)
        Me.PanelEx2.Controls.Add(Me.ck_EE)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Location = New System.Drawing.Point(8, 86)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(620, 85)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx2.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.PanelEx2.TabIndex = 277
        '
        'Ck_Escludi_Tutte_Paritarie_DAASSEGNARE
        '
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked = True
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckValue = "Y"
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Location = New System.Drawing.Point(140, 62)
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Name = "Ck_Escludi_Tutte_Paritarie_DAASSEGNARE"
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Size = New System.Drawing.Size(114, 19)
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.TabIndex = 272
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Text = "Escludi Tutti"
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.TextColor = System.Drawing.Color.Green
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Visible = False
        '
        'Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE
        '
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Location = New System.Drawing.Point(260, 62)
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Name = "Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE"
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Size = New System.Drawing.Size(157, 19)
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.TabIndex = 271
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Text = "Solo Paritarie"
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.TextColor = System.Drawing.Color.Red
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Visible = False
        '
        'ck_PA_Paritarie_DAASSEGNARE
        '
        Me.ck_PA_Paritarie_DAASSEGNARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.ck_PA_Paritarie_DAASSEGNARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_PA_Paritarie_DAASSEGNARE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_PA_Paritarie_DAASSEGNARE.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ck_PA_Paritarie_DAASSEGNARE.Location = New System.Drawing.Point(4, 63)
        Me.ck_PA_Paritarie_DAASSEGNARE.Name = "ck_PA_Paritarie_DAASSEGNARE"
        Me.ck_PA_Paritarie_DAASSEGNARE.Size = New System.Drawing.Size(114, 19)
        Me.ck_PA_Paritarie_DAASSEGNARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_PA_Paritarie_DAASSEGNARE.TabIndex = 270
        Me.ck_PA_Paritarie_DAASSEGNARE.Tag = "SUBGRUPPO_TUTTI"
        Me.ck_PA_Paritarie_DAASSEGNARE.Text = "PARITARIE"
        Me.ck_PA_Paritarie_DAASSEGNARE.TextColor = System.Drawing.Color.Red
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Navy
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(5, 4)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(249, 26)
        Me.LabelX2.TabIndex = 269
        Me.LabelX2.Text = "TIPO SCUOLE "
        '
        'ck_SU
        '
        '
        '
        '
        Me.ck_SU.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_SU.Checked = True
        Me.ck_SU.CheckSignSize = New System.Drawing.Size(16, 16)
        Me.ck_SU.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_SU.CheckValue = "Y"
        Me.ck_SU.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.ck_SU.Location = New System.Drawing.Point(398, 36)
        Me.ck_SU.Name = "ck_SU"
        Me.ck_SU.Size = New System.Drawing.Size(213, 24)
        Me.ck_SU.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_SU.TabIndex = 2
        Me.ck_SU.Text = "SUPERIORI"
        Me.ck_SU.TextColor = System.Drawing.Color.Green
        '
        'ck_MM
        '
        '
        '
        '
        Me.ck_MM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_MM.Checked = True
        Me.ck_MM.CheckSignSize = New System.Drawing.Size(16, 16)
        Me.ck_MM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_MM.CheckValue = "Y"
        Me.ck_MM.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.ck_MM.Location = New System.Drawing.Point(209, 33)
        Me.ck_MM.Name = "ck_MM"
        Me.ck_MM.Size = New System.Drawing.Size(170, 24)
        Me.ck_MM.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_MM.TabIndex = 1
        Me.ck_MM.Text = "MEDIE"
        Me.ck_MM.TextColor = System.Drawing.Color.Green
        '
        'ck_EE
        '
        '
        '
        '
        Me.ck_EE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_EE.Checked = True
        Me.ck_EE.CheckSignSize = New System.Drawing.Size(16, 16)
        Me.ck_EE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_EE.CheckValue = "Y"
        Me.ck_EE.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.ck_EE.Location = New System.Drawing.Point(5, 32)
        Me.ck_EE.Name = "ck_EE"
        Me.ck_EE.Size = New System.Drawing.Size(152, 24)
        Me.ck_EE.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_EE.TabIndex = 0
        Me.ck_EE.Text = "ELEMENTARI"
        Me.ck_EE.TextColor = System.Drawing.Color.Green
        '
        'PanelEx1
        '
        Me.PanelEx1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.Controls.Add(Me.ck_SoloNonPervenute)
        Me.PanelEx1.Controls.Add(Me.ck_SoloPervenute)
        Me.PanelEx1.Controls.Add(Me.ck_tutte)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Location = New System.Drawing.Point(8, 8)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(620, 75)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx1.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.PanelEx1.TabIndex = 276
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Navy
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(5, 5)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(249, 26)
        Me.LabelX1.TabIndex = 268
        Me.LabelX1.Text = "TIPO STAMPA"
        '
        'ck_SoloNonPervenute
        '
        '
        '
        '
        Me.ck_SoloNonPervenute.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_SoloNonPervenute.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_SoloNonPervenute.CheckSignSize = New System.Drawing.Size(16, 16)
        Me.ck_SoloNonPervenute.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.ck_SoloNonPervenute.Location = New System.Drawing.Point(398, 38)
        Me.ck_SoloNonPervenute.Name = "ck_SoloNonPervenute"
        Me.ck_SoloNonPervenute.Size = New System.Drawing.Size(219, 34)
        Me.ck_SoloNonPervenute.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_SoloNonPervenute.TabIndex = 2
        Me.ck_SoloNonPervenute.Text = "SOLO NON PERVENUTE"
        Me.ck_SoloNonPervenute.TextColor = System.Drawing.Color.Red
        '
        'ck_SoloPervenute
        '
        '
        '
        '
        Me.ck_SoloPervenute.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_SoloPervenute.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_SoloPervenute.CheckSignSize = New System.Drawing.Size(16, 16)
        Me.ck_SoloPervenute.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.ck_SoloPervenute.Location = New System.Drawing.Point(209, 37)
        Me.ck_SoloPervenute.Name = "ck_SoloPervenute"
        Me.ck_SoloPervenute.Size = New System.Drawing.Size(183, 34)
        Me.ck_SoloPervenute.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_SoloPervenute.TabIndex = 1
        Me.ck_SoloPervenute.Text = "SOLO PERVENUTE"
        Me.ck_SoloPervenute.TextColor = System.Drawing.Color.Red
        '
        'ck_tutte
        '
        '
        '
        '
        Me.ck_tutte.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_tutte.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_tutte.Checked = True
        Me.ck_tutte.CheckSignSize = New System.Drawing.Size(16, 16)
        Me.ck_tutte.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_tutte.CheckValue = "Y"
        Me.ck_tutte.Font = New System.Drawing.Font("Tahoma", 10.2!)
        Me.ck_tutte.Location = New System.Drawing.Point(4, 38)
        Me.ck_tutte.Name = "ck_tutte"
        Me.ck_tutte.Size = New System.Drawing.Size(182, 34)
        Me.ck_tutte.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_tutte.TabIndex = 0
        Me.ck_tutte.Text = "TUTTE LE SCUOLE"
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'Frm_Stampe_NonPervenute
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 456)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_TOP)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Stampe_NonPervenute"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selezione Filtri SCUOLE PERVENUTE/NON PERVENUTE"
        Me.Panel_TOP.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.SLE_Comune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboCheckProvincia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_TOP As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DgvOggettoCol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents DgvOggettoCol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents DgvOggettoCol2ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ck_SoloNonPervenute As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_SoloPervenute As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_tutte As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ck_SU As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_MM As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_EE As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CK_SELEZIONA_TUTTI_Isubagenti As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Ck_Escludi_Tutte_Paritarie_DAASSEGNARE As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_PA_Paritarie_DAASSEGNARE As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents SLE_SubAgente As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents ComboCheckProvincia As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents SLE_Comune As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents cmdEsci As DevExpress.XtraEditors.SimpleButton
    Private WithEvents CmStampElenco As DevExpress.XtraEditors.SimpleButton
End Class
