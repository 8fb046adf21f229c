Partial Class Frm_SubAgente_Zonario_v2
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mai con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SubAgente_Zonario_v2))
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.Panel_TOP = New DevComponents.DotNetBar.PanelEx()
        Me.cmdCancellaAgente = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdSincronizzaAgente = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.tot_Classi1SU = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_alunni1su = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_alunni3su = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_Classi3su = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.tot_Classi1mm = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.tot_alunni1mm = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_Classi1EE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_alunni1EE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_alunni3EE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.tot_Classi3EE = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CmStampElenco_Agente = New DevComponents.DotNetBar.ButtonX()
        Me.Panel_selezineSUBAGENTE = New DevComponents.DotNetBar.PanelEx()
        Me.SLE_SubAgente = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.cmdStampaInizioCiclo = New DevComponents.DotNetBar.ButtonX()
        Me.CmStampElenco_Tutti = New DevComponents.DotNetBar.ButtonX()
        Me.Label_Titolo = New DevComponents.DotNetBar.LabelX()
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_PA_Paritarie_ZONARIO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_EE_ZONARIO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_MM_ZONARIO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_SUP_ZONARIO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_PA_Paritarie_DAASSEGNARE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_EE_DAASSEGNARE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_MM_DAASSEGNARE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_SUP_DAASSEGNARE = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Table_Panel = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel_ZONE_ASSEGNATE = New DevExpress.XtraEditors.PanelControl()
        Me.cmdDeassocia = New DevExpress.XtraEditors.SimpleButton()
        Me.uGridZonario = New CALRIRIA.GRIGLIA.uc.ucGriglia()
        Me.Panel_Zone_daassociare = New DevExpress.XtraEditors.PanelControl()
        Me.cmdAssocia = New DevExpress.XtraEditors.SimpleButton()
        Me.uGridDaAssegnare = New CALRIRIA.GRIGLIA.uc.ucGriglia()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm), True, True)
        Me.Panel_TOP.SuspendLayout()
        Me.Panel_selezineSUBAGENTE.SuspendLayout()
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Table_Panel.SuspendLayout()
        CType(Me.Panel_ZONE_ASSEGNATE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_ZONE_ASSEGNATE.SuspendLayout()
        CType(Me.Panel_Zone_daassociare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Zone_daassociare.SuspendLayout()
        Me.SuspendLayout()
        'Panel_TOP
        Me.Panel_TOP.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_TOP.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Panel_TOP.Controls.Add(Me.cmdCancellaAgente)
        Me.Panel_TOP.Controls.Add(Me.cmdSincronizzaAgente)
        Me.Panel_TOP.Controls.Add(Me.LabelX4)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi1SU)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni1su)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni3su)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi3su)
        Me.Panel_TOP.Controls.Add(Me.cmdEsci)
        Me.Panel_TOP.Controls.Add(Me.LabelX2)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi1mm)
        Me.Panel_TOP.Controls.Add(Me.LabelX1)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni1mm)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi1EE)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni1EE)
        Me.Panel_TOP.Controls.Add(Me.tot_alunni3EE)
        Me.Panel_TOP.Controls.Add(Me.tot_Classi3EE)
        Me.Panel_TOP.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_TOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_TOP.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TOP.Name = "Panel_TOP"
        Me.Panel_TOP.Size = New System.Drawing.Size(1197, 63)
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
        'cmdCancellaAgente
        Me.cmdCancellaAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancellaAgente.Appearance.BackColor = System.Drawing.Color.Red
        Me.cmdCancellaAgente.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.cmdCancellaAgente.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdCancellaAgente.Appearance.Options.UseBackColor = True
        Me.cmdCancellaAgente.Appearance.Options.UseBorderColor = True
        Me.cmdCancellaAgente.Appearance.Options.UseFont = True
        Me.cmdCancellaAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCancellaAgente.ImageOptions.SvgImage = CType(resources.GetObject("cmdCancellaAgente.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdCancellaAgente.Location = New System.Drawing.Point(862, 3)
        Me.cmdCancellaAgente.Name = "cmdCancellaAgente"
        Me.cmdCancellaAgente.Size = New System.Drawing.Size(170, 55)
        Me.cmdCancellaAgente.TabIndex = 219
        Me.cmdCancellaAgente.Text = "Elimina" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Agente" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdCancellaAgente.Visible = False
        'cmdSincronizzaAgente
        Me.cmdSincronizzaAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSincronizzaAgente.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.cmdSincronizzaAgente.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.cmdSincronizzaAgente.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdSincronizzaAgente.Appearance.Options.UseBackColor = True
        Me.cmdSincronizzaAgente.Appearance.Options.UseBorderColor = True
        Me.cmdSincronizzaAgente.Appearance.Options.UseFont = True
        Me.cmdSincronizzaAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSincronizzaAgente.ImageOptions.SvgImage = CType(resources.GetObject("cmdSincronizzaAgente.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.cmdSincronizzaAgente.Location = New System.Drawing.Point(686, 3)
        Me.cmdSincronizzaAgente.Name = "cmdSincronizzaAgente"
        Me.cmdSincronizzaAgente.Size = New System.Drawing.Size(170, 55)
        Me.cmdSincronizzaAgente.TabIndex = 218
        Me.cmdSincronizzaAgente.Text = "Sincronizza" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Agenti"
        'LabelX4
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX4.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX4.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Navy
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(357, 4)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 2
        Me.LabelX4.Size = New System.Drawing.Size(230, 26)
        Me.LabelX4.TabIndex = 213
        Me.LabelX4.Text = "-- SU --"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Center
        'tot_Classi1SU
        Me.tot_Classi1SU.BackColor = System.Drawing.Color.White
        Me.tot_Classi1SU.Border.Class = "TextBoxBorder"
        Me.tot_Classi1SU.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi1SU.ButtonCustom.Tooltip = ""
        Me.tot_Classi1SU.ButtonCustom2.Tooltip = ""
        Me.tot_Classi1SU.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi1SU.FocusHighlightEnabled = True
        Me.tot_Classi1SU.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi1SU.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi1SU.HideSelection = False
        Me.tot_Classi1SU.Location = New System.Drawing.Point(413, 32)
        Me.tot_Classi1SU.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi1SU.Name = "tot_Classi1SU"
        Me.tot_Classi1SU.ReadOnly = True
        Me.tot_Classi1SU.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi1SU.TabIndex = 217
        Me.tot_Classi1SU.TabStop = False
        Me.tot_Classi1SU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi1SU.WatermarkColor = System.Drawing.Color.Gray
        'tot_alunni1su
        Me.tot_alunni1su.BackColor = System.Drawing.Color.White
        Me.tot_alunni1su.Border.Class = "TextBoxBorder"
        Me.tot_alunni1su.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni1su.ButtonCustom.Tooltip = ""
        Me.tot_alunni1su.ButtonCustom2.Tooltip = ""
        Me.tot_alunni1su.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni1su.FocusHighlightEnabled = True
        Me.tot_alunni1su.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni1su.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni1su.HideSelection = False
        Me.tot_alunni1su.Location = New System.Drawing.Point(357, 32)
        Me.tot_alunni1su.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni1su.Name = "tot_alunni1su"
        Me.tot_alunni1su.ReadOnly = True
        Me.tot_alunni1su.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni1su.TabIndex = 216
        Me.tot_alunni1su.TabStop = False
        Me.tot_alunni1su.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni1su.WatermarkColor = System.Drawing.Color.Gray
        'tot_alunni3su
        Me.tot_alunni3su.BackColor = System.Drawing.Color.White
        Me.tot_alunni3su.Border.Class = "TextBoxBorder"
        Me.tot_alunni3su.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni3su.ButtonCustom.Tooltip = ""
        Me.tot_alunni3su.ButtonCustom2.Tooltip = ""
        Me.tot_alunni3su.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni3su.FocusHighlightEnabled = True
        Me.tot_alunni3su.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni3su.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni3su.HideSelection = False
        Me.tot_alunni3su.Location = New System.Drawing.Point(476, 32)
        Me.tot_alunni3su.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni3su.Name = "tot_alunni3su"
        Me.tot_alunni3su.ReadOnly = True
        Me.tot_alunni3su.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni3su.TabIndex = 214
        Me.tot_alunni3su.TabStop = False
        Me.tot_alunni3su.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni3su.WatermarkColor = System.Drawing.Color.Gray
        'tot_Classi3su
        Me.tot_Classi3su.BackColor = System.Drawing.Color.White
        Me.tot_Classi3su.Border.Class = "TextBoxBorder"
        Me.tot_Classi3su.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi3su.ButtonCustom.Tooltip = ""
        Me.tot_Classi3su.ButtonCustom2.Tooltip = ""
        Me.tot_Classi3su.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi3su.FocusHighlightEnabled = True
        Me.tot_Classi3su.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi3su.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi3su.HideSelection = False
        Me.tot_Classi3su.Location = New System.Drawing.Point(532, 32)
        Me.tot_Classi3su.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi3su.Name = "tot_Classi3su"
        Me.tot_Classi3su.ReadOnly = True
        Me.tot_Classi3su.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi3su.TabIndex = 215
        Me.tot_Classi3su.TabStop = False
        Me.tot_Classi3su.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi3su.WatermarkColor = System.Drawing.Color.Gray
        'cmdEsci
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 10
        Me.cmdEsci.Location = New System.Drawing.Point(1038, 3)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(153, 54)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdEsci.TabIndex = 109
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        'LabelX2
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX2.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX2.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Navy
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(242, 4)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(111, 26)
        Me.LabelX2.TabIndex = 212
        Me.LabelX2.Text = "-- MM --"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        'tot_Classi1mm
        Me.tot_Classi1mm.BackColor = System.Drawing.Color.White
        Me.tot_Classi1mm.Border.Class = "TextBoxBorder"
        Me.tot_Classi1mm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi1mm.ButtonCustom.Tooltip = ""
        Me.tot_Classi1mm.ButtonCustom2.Tooltip = ""
        Me.tot_Classi1mm.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi1mm.FocusHighlightEnabled = True
        Me.tot_Classi1mm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi1mm.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi1mm.HideSelection = False
        Me.tot_Classi1mm.Location = New System.Drawing.Point(298, 33)
        Me.tot_Classi1mm.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi1mm.Name = "tot_Classi1mm"
        Me.tot_Classi1mm.ReadOnly = True
        Me.tot_Classi1mm.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi1mm.TabIndex = 209
        Me.tot_Classi1mm.TabStop = False
        Me.tot_Classi1mm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi1mm.WatermarkColor = System.Drawing.Color.Gray
        'LabelX1
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX1.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Navy
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(4, 4)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(230, 26)
        Me.LabelX1.TabIndex = 202
        Me.LabelX1.Text = "-- EE --"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        'tot_alunni1mm
        Me.tot_alunni1mm.BackColor = System.Drawing.Color.White
        Me.tot_alunni1mm.Border.Class = "TextBoxBorder"
        Me.tot_alunni1mm.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni1mm.ButtonCustom.Tooltip = ""
        Me.tot_alunni1mm.ButtonCustom2.Tooltip = ""
        Me.tot_alunni1mm.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni1mm.FocusHighlightEnabled = True
        Me.tot_alunni1mm.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni1mm.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni1mm.HideSelection = False
        Me.tot_alunni1mm.Location = New System.Drawing.Point(242, 33)
        Me.tot_alunni1mm.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni1mm.Name = "tot_alunni1mm"
        Me.tot_alunni1mm.ReadOnly = True
        Me.tot_alunni1mm.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni1mm.TabIndex = 208
        Me.tot_alunni1mm.TabStop = False
        Me.tot_alunni1mm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni1mm.WatermarkColor = System.Drawing.Color.Gray
        'tot_Classi1EE
        Me.tot_Classi1EE.BackColor = System.Drawing.Color.White
        Me.tot_Classi1EE.Border.Class = "TextBoxBorder"
        Me.tot_Classi1EE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi1EE.ButtonCustom.Tooltip = ""
        Me.tot_Classi1EE.ButtonCustom2.Tooltip = ""
        Me.tot_Classi1EE.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi1EE.FocusHighlightEnabled = True
        Me.tot_Classi1EE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi1EE.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi1EE.HideSelection = False
        Me.tot_Classi1EE.Location = New System.Drawing.Point(60, 33)
        Me.tot_Classi1EE.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi1EE.Name = "tot_Classi1EE"
        Me.tot_Classi1EE.ReadOnly = True
        Me.tot_Classi1EE.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi1EE.TabIndex = 211
        Me.tot_Classi1EE.TabStop = False
        Me.tot_Classi1EE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi1EE.WatermarkColor = System.Drawing.Color.Gray
        'tot_alunni1EE
        Me.tot_alunni1EE.BackColor = System.Drawing.Color.White
        Me.tot_alunni1EE.Border.Class = "TextBoxBorder"
        Me.tot_alunni1EE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni1EE.ButtonCustom.Tooltip = ""
        Me.tot_alunni1EE.ButtonCustom2.Tooltip = ""
        Me.tot_alunni1EE.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni1EE.FocusHighlightEnabled = True
        Me.tot_alunni1EE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni1EE.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni1EE.HideSelection = False
        Me.tot_alunni1EE.Location = New System.Drawing.Point(4, 33)
        Me.tot_alunni1EE.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni1EE.Name = "tot_alunni1EE"
        Me.tot_alunni1EE.ReadOnly = True
        Me.tot_alunni1EE.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni1EE.TabIndex = 210
        Me.tot_alunni1EE.TabStop = False
        Me.tot_alunni1EE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni1EE.WatermarkColor = System.Drawing.Color.Gray
        'tot_alunni3EE
        Me.tot_alunni3EE.BackColor = System.Drawing.Color.White
        Me.tot_alunni3EE.Border.Class = "TextBoxBorder"
        Me.tot_alunni3EE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_alunni3EE.ButtonCustom.Tooltip = ""
        Me.tot_alunni3EE.ButtonCustom2.Tooltip = ""
        Me.tot_alunni3EE.DisabledBackColor = System.Drawing.Color.White
        Me.tot_alunni3EE.FocusHighlightEnabled = True
        Me.tot_alunni3EE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_alunni3EE.ForeColor = System.Drawing.Color.Black
        Me.tot_alunni3EE.HideSelection = False
        Me.tot_alunni3EE.Location = New System.Drawing.Point(123, 33)
        Me.tot_alunni3EE.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_alunni3EE.Name = "tot_alunni3EE"
        Me.tot_alunni3EE.ReadOnly = True
        Me.tot_alunni3EE.Size = New System.Drawing.Size(55, 26)
        Me.tot_alunni3EE.TabIndex = 206
        Me.tot_alunni3EE.TabStop = False
        Me.tot_alunni3EE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_alunni3EE.WatermarkColor = System.Drawing.Color.Gray
        'tot_Classi3EE
        Me.tot_Classi3EE.BackColor = System.Drawing.Color.White
        Me.tot_Classi3EE.Border.Class = "TextBoxBorder"
        Me.tot_Classi3EE.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.tot_Classi3EE.ButtonCustom.Tooltip = ""
        Me.tot_Classi3EE.ButtonCustom2.Tooltip = ""
        Me.tot_Classi3EE.DisabledBackColor = System.Drawing.Color.White
        Me.tot_Classi3EE.FocusHighlightEnabled = True
        Me.tot_Classi3EE.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tot_Classi3EE.ForeColor = System.Drawing.Color.Black
        Me.tot_Classi3EE.HideSelection = False
        Me.tot_Classi3EE.Location = New System.Drawing.Point(179, 33)
        Me.tot_Classi3EE.Margin = New System.Windows.Forms.Padding(4)
        Me.tot_Classi3EE.Name = "tot_Classi3EE"
        Me.tot_Classi3EE.ReadOnly = True
        Me.tot_Classi3EE.Size = New System.Drawing.Size(55, 26)
        Me.tot_Classi3EE.TabIndex = 207
        Me.tot_Classi3EE.TabStop = False
        Me.tot_Classi3EE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tot_Classi3EE.WatermarkColor = System.Drawing.Color.Gray
        'CmStampElenco_Agente
        Me.CmStampElenco_Agente.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmStampElenco_Agente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmStampElenco_Agente.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.CmStampElenco_Agente.Enabled = False
        Me.CmStampElenco_Agente.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmStampElenco_Agente.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmStampElenco_Agente.HoverImage = CType(resources.GetObject("CmStampElenco_Agente.HoverImage"), System.Drawing.Image)
        Me.CmStampElenco_Agente.Image = CType(resources.GetObject("CmStampElenco_Agente.Image"), System.Drawing.Image)
        Me.CmStampElenco_Agente.ImageTextSpacing = 5
        Me.CmStampElenco_Agente.Location = New System.Drawing.Point(862, 4)
        Me.CmStampElenco_Agente.Name = "CmStampElenco_Agente"
        Me.CmStampElenco_Agente.Size = New System.Drawing.Size(170, 54)
        Me.CmStampElenco_Agente.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CmStampElenco_Agente.TabIndex = 110
        Me.CmStampElenco_Agente.TabStop = False
        Me.CmStampElenco_Agente.Text = "Stampa Zona " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Agente"
        Me.CmStampElenco_Agente.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmStampElenco_Agente.TextColor = System.Drawing.SystemColors.Highlight
        'Panel_selezineSUBAGENTE
        Me.Panel_selezineSUBAGENTE.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_selezineSUBAGENTE.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.SLE_SubAgente)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.cmdStampaInizioCiclo)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.CmStampElenco_Tutti)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.Label_Titolo)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.CmStampElenco_Agente)
        Me.Panel_selezineSUBAGENTE.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_selezineSUBAGENTE.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_selezineSUBAGENTE.Location = New System.Drawing.Point(0, 63)
        Me.Panel_selezineSUBAGENTE.Name = "Panel_selezineSUBAGENTE"
        Me.Panel_selezineSUBAGENTE.Size = New System.Drawing.Size(1197, 63)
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
        Me.Panel_selezineSUBAGENTE.TabIndex = 110
        'SLE_SubAgente
        Me.SLE_SubAgente.Location = New System.Drawing.Point(3, 33)
        Me.SLE_SubAgente.Name = "SLE_SubAgente"
        Me.SLE_SubAgente.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.SLE_SubAgente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLE_SubAgente.Properties.Appearance.Options.UseFont = True
        EditorButtonImageOptions2.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_SubAgente.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.SLE_SubAgente.Properties.NullText = "-- Selezionare Agente --"
        Me.SLE_SubAgente.Properties.NullValuePrompt = "-- Selezionare Agente --"
        Me.SLE_SubAgente.Properties.PopupView = Me.GridView2
        Me.SLE_SubAgente.Size = New System.Drawing.Size(584, 28)
        Me.SLE_SubAgente.TabIndex = 206
        'GridView2
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        'cmdStampaInizioCiclo
        Me.cmdStampaInizioCiclo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdStampaInizioCiclo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStampaInizioCiclo.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.cmdStampaInizioCiclo.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStampaInizioCiclo.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdStampaInizioCiclo.HoverImage = CType(resources.GetObject("cmdStampaInizioCiclo.HoverImage"), System.Drawing.Image)
        Me.cmdStampaInizioCiclo.Image = CType(resources.GetObject("cmdStampaInizioCiclo.Image"), System.Drawing.Image)
        Me.cmdStampaInizioCiclo.ImageTextSpacing = 5
        Me.cmdStampaInizioCiclo.Location = New System.Drawing.Point(686, 3)
        Me.cmdStampaInizioCiclo.Name = "cmdStampaInizioCiclo"
        Me.cmdStampaInizioCiclo.Size = New System.Drawing.Size(170, 54)
        Me.cmdStampaInizioCiclo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdStampaInizioCiclo.TabIndex = 205
        Me.cmdStampaInizioCiclo.TabStop = False
        Me.cmdStampaInizioCiclo.Text = "Inizi Ciclo x " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sub-Agente"
        Me.cmdStampaInizioCiclo.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdStampaInizioCiclo.TextColor = System.Drawing.SystemColors.Highlight
        'CmStampElenco_Tutti
        Me.CmStampElenco_Tutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmStampElenco_Tutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmStampElenco_Tutti.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.CmStampElenco_Tutti.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmStampElenco_Tutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmStampElenco_Tutti.HoverImage = CType(resources.GetObject("CmStampElenco_Tutti.HoverImage"), System.Drawing.Image)
        Me.CmStampElenco_Tutti.Image = CType(resources.GetObject("CmStampElenco_Tutti.Image"), System.Drawing.Image)
        Me.CmStampElenco_Tutti.ImageTextSpacing = 5
        Me.CmStampElenco_Tutti.Location = New System.Drawing.Point(1038, 4)
        Me.CmStampElenco_Tutti.Name = "CmStampElenco_Tutti"
        Me.CmStampElenco_Tutti.Size = New System.Drawing.Size(153, 54)
        Me.CmStampElenco_Tutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CmStampElenco_Tutti.TabIndex = 202
        Me.CmStampElenco_Tutti.TabStop = False
        Me.CmStampElenco_Tutti.Text = "Stampa Zona (Tutti)"
        Me.CmStampElenco_Tutti.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmStampElenco_Tutti.TextColor = System.Drawing.SystemColors.Highlight
        'Label_Titolo
        Me.Label_Titolo.BackColor = System.Drawing.Color.Transparent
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
        Me.Label_Titolo.Size = New System.Drawing.Size(583, 26)
        Me.Label_Titolo.TabIndex = 200
        Me.Label_Titolo.Text = "SELEZIONE AGENTE"
        'Ck_Escludi_Tutte_Paritarie_ZONARIO
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.Checked = True
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.CheckValue = "Y"
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.Location = New System.Drawing.Point(292, 27)
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.Name = "Ck_Escludi_Tutte_Paritarie_ZONARIO"
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.Size = New System.Drawing.Size(93, 23)
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.TabIndex = 193
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.Text = "Escludi Tutte"
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.TextColor = System.Drawing.Color.Green
        Me.Ck_Escludi_Tutte_Paritarie_ZONARIO.Visible = False
        'Ck_Includi_Solo_Tutti_Partitarie_ZONARIO
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Location = New System.Drawing.Point(390, 27)
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Name = "Ck_Includi_Solo_Tutti_Partitarie_ZONARIO"
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Size = New System.Drawing.Size(93, 23)
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.TabIndex = 192
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Text = "Solo Partiar."
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.TextColor = System.Drawing.Color.Red
        Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Visible = False
        'ck_PA_Paritarie_ZONARIO
        Me.ck_PA_Paritarie_ZONARIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck_PA_Paritarie_ZONARIO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_PA_Paritarie_ZONARIO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_PA_Paritarie_ZONARIO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ck_PA_Paritarie_ZONARIO.Location = New System.Drawing.Point(174, 31)
        Me.ck_PA_Paritarie_ZONARIO.Name = "ck_PA_Paritarie_ZONARIO"
        Me.ck_PA_Paritarie_ZONARIO.Size = New System.Drawing.Size(114, 19)
        Me.ck_PA_Paritarie_ZONARIO.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_PA_Paritarie_ZONARIO.TabIndex = 191
        Me.ck_PA_Paritarie_ZONARIO.Tag = "SUBGRUPPO_TUTTI"
        Me.ck_PA_Paritarie_ZONARIO.Text = "PARITARIE"
        Me.ck_PA_Paritarie_ZONARIO.TextColor = System.Drawing.Color.Red
        'CK_EE_ZONARIO
        Me.CK_EE_ZONARIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_EE_ZONARIO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EE_ZONARIO.Checked = True
        Me.CK_EE_ZONARIO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_EE_ZONARIO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_EE_ZONARIO.CheckValue = "Y"
        Me.CK_EE_ZONARIO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_EE_ZONARIO.Location = New System.Drawing.Point(174, 2)
        Me.CK_EE_ZONARIO.Name = "CK_EE_ZONARIO"
        Me.CK_EE_ZONARIO.Size = New System.Drawing.Size(112, 23)
        Me.CK_EE_ZONARIO.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_EE_ZONARIO.TabIndex = 119
        Me.CK_EE_ZONARIO.Tag = "EE"
        Me.CK_EE_ZONARIO.Text = "Elementari"
        Me.CK_EE_ZONARIO.TextColor = System.Drawing.Color.DarkGreen
        'CK_MM_ZONARIO
        Me.CK_MM_ZONARIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_MM_ZONARIO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_MM_ZONARIO.Checked = True
        Me.CK_MM_ZONARIO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_MM_ZONARIO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_MM_ZONARIO.CheckValue = "Y"
        Me.CK_MM_ZONARIO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_MM_ZONARIO.Location = New System.Drawing.Point(294, 2)
        Me.CK_MM_ZONARIO.Name = "CK_MM_ZONARIO"
        Me.CK_MM_ZONARIO.Size = New System.Drawing.Size(74, 23)
        Me.CK_MM_ZONARIO.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_MM_ZONARIO.TabIndex = 118
        Me.CK_MM_ZONARIO.Tag = "MM"
        Me.CK_MM_ZONARIO.Text = "Medie"
        Me.CK_MM_ZONARIO.TextColor = System.Drawing.Color.DarkGreen
        'CK_SUP_ZONARIO
        Me.CK_SUP_ZONARIO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_SUP_ZONARIO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_SUP_ZONARIO.Checked = True
        Me.CK_SUP_ZONARIO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_SUP_ZONARIO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_SUP_ZONARIO.CheckValue = "Y"
        Me.CK_SUP_ZONARIO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_SUP_ZONARIO.Location = New System.Drawing.Point(386, 2)
        Me.CK_SUP_ZONARIO.Name = "CK_SUP_ZONARIO"
        Me.CK_SUP_ZONARIO.Size = New System.Drawing.Size(93, 23)
        Me.CK_SUP_ZONARIO.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_SUP_ZONARIO.TabIndex = 117
        Me.CK_SUP_ZONARIO.Tag = "SU"
        Me.CK_SUP_ZONARIO.Text = "Superiori"
        Me.CK_SUP_ZONARIO.TextColor = System.Drawing.Color.DarkGreen
        'Ck_Escludi_Tutte_Paritarie_DAASSEGNARE
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked = True
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckValue = "Y"
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Location = New System.Drawing.Point(495, 27)
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Name = "Ck_Escludi_Tutte_Paritarie_DAASSEGNARE"
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Size = New System.Drawing.Size(93, 23)
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.TabIndex = 190
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Tag = "SUBGRUPPO_NON_IN_POSSESSO"
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Text = "Escludi Tutte"
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.TextColor = System.Drawing.Color.Green
        Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Visible = False
        'Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Location = New System.Drawing.Point(594, 27)
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Name = "Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE"
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Size = New System.Drawing.Size(93, 23)
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.TabIndex = 189
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Tag = "SUBGRUPPO_INIZIO_CICLO"
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Text = "Solo Partiar."
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.TextColor = System.Drawing.Color.Red
        Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Visible = False
        'ck_PA_Paritarie_DAASSEGNARE
        Me.ck_PA_Paritarie_DAASSEGNARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ck_PA_Paritarie_DAASSEGNARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_PA_Paritarie_DAASSEGNARE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_PA_Paritarie_DAASSEGNARE.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.ck_PA_Paritarie_DAASSEGNARE.Location = New System.Drawing.Point(378, 31)
        Me.ck_PA_Paritarie_DAASSEGNARE.Name = "ck_PA_Paritarie_DAASSEGNARE"
        Me.ck_PA_Paritarie_DAASSEGNARE.Size = New System.Drawing.Size(114, 19)
        Me.ck_PA_Paritarie_DAASSEGNARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_PA_Paritarie_DAASSEGNARE.TabIndex = 181
        Me.ck_PA_Paritarie_DAASSEGNARE.Tag = "SUBGRUPPO_TUTTI"
        Me.ck_PA_Paritarie_DAASSEGNARE.Text = "PARITARIE"
        Me.ck_PA_Paritarie_DAASSEGNARE.TextColor = System.Drawing.Color.Red
        'CK_EE_DAASSEGNARE
        Me.CK_EE_DAASSEGNARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_EE_DAASSEGNARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_EE_DAASSEGNARE.Checked = True
        Me.CK_EE_DAASSEGNARE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_EE_DAASSEGNARE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_EE_DAASSEGNARE.CheckValue = "Y"
        Me.CK_EE_DAASSEGNARE.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_EE_DAASSEGNARE.Location = New System.Drawing.Point(378, 5)
        Me.CK_EE_DAASSEGNARE.Name = "CK_EE_DAASSEGNARE"
        Me.CK_EE_DAASSEGNARE.Size = New System.Drawing.Size(112, 23)
        Me.CK_EE_DAASSEGNARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_EE_DAASSEGNARE.TabIndex = 114
        Me.CK_EE_DAASSEGNARE.Tag = "EE"
        Me.CK_EE_DAASSEGNARE.Text = "Elementari"
        Me.CK_EE_DAASSEGNARE.TextColor = System.Drawing.Color.DarkGreen
        'CK_MM_DAASSEGNARE
        Me.CK_MM_DAASSEGNARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_MM_DAASSEGNARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_MM_DAASSEGNARE.Checked = True
        Me.CK_MM_DAASSEGNARE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_MM_DAASSEGNARE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_MM_DAASSEGNARE.CheckValue = "Y"
        Me.CK_MM_DAASSEGNARE.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_MM_DAASSEGNARE.Location = New System.Drawing.Point(495, 5)
        Me.CK_MM_DAASSEGNARE.Name = "CK_MM_DAASSEGNARE"
        Me.CK_MM_DAASSEGNARE.Size = New System.Drawing.Size(74, 23)
        Me.CK_MM_DAASSEGNARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_MM_DAASSEGNARE.TabIndex = 113
        Me.CK_MM_DAASSEGNARE.Tag = "MM"
        Me.CK_MM_DAASSEGNARE.Text = "Medie"
        Me.CK_MM_DAASSEGNARE.TextColor = System.Drawing.Color.DarkGreen
        'CK_SUP_DAASSEGNARE
        Me.CK_SUP_DAASSEGNARE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CK_SUP_DAASSEGNARE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_SUP_DAASSEGNARE.Checked = True
        Me.CK_SUP_DAASSEGNARE.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_SUP_DAASSEGNARE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_SUP_DAASSEGNARE.CheckValue = "Y"
        Me.CK_SUP_DAASSEGNARE.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_SUP_DAASSEGNARE.Location = New System.Drawing.Point(594, 5)
        Me.CK_SUP_DAASSEGNARE.Name = "CK_SUP_DAASSEGNARE"
        Me.CK_SUP_DAASSEGNARE.Size = New System.Drawing.Size(100, 23)
        Me.CK_SUP_DAASSEGNARE.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CK_SUP_DAASSEGNARE.TabIndex = 112
        Me.CK_SUP_DAASSEGNARE.Tag = "SU"
        Me.CK_SUP_DAASSEGNARE.Text = "Superiori"
        Me.CK_SUP_DAASSEGNARE.TextColor = System.Drawing.Color.DarkGreen
        'Table_Panel
        Me.Table_Panel.ColumnCount = 2
        Me.Table_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 41.17647!))
        Me.Table_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 58.82353!))
        Me.Table_Panel.Controls.Add(Me.Panel_ZONE_ASSEGNATE, 0, 0)
        Me.Table_Panel.Controls.Add(Me.Panel_Zone_daassociare, 1, 0)
        Me.Table_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Table_Panel.Location = New System.Drawing.Point(0, 126)
        Me.Table_Panel.Name = "Table_Panel"
        Me.Table_Panel.RowCount = 1
        Me.Table_Panel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Table_Panel.Size = New System.Drawing.Size(1197, 435)
        Me.Table_Panel.TabIndex = 111
        'Panel_ZONE_ASSEGNATE
        Me.Panel_ZONE_ASSEGNATE.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Panel_ZONE_ASSEGNATE.Appearance.BorderColor = System.Drawing.Color.Orange
        Me.Panel_ZONE_ASSEGNATE.Appearance.Options.UseBackColor = True
        Me.Panel_ZONE_ASSEGNATE.Appearance.Options.UseBorderColor = True
        Me.Panel_ZONE_ASSEGNATE.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.cmdDeassocia)
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.uGridZonario)
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.Ck_Escludi_Tutte_Paritarie_ZONARIO)
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.Ck_Includi_Solo_Tutti_Partitarie_ZONARIO)
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.ck_PA_Paritarie_ZONARIO)
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.CK_SUP_ZONARIO)
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.CK_EE_ZONARIO)
        Me.Panel_ZONE_ASSEGNATE.Controls.Add(Me.CK_MM_ZONARIO)
        Me.Panel_ZONE_ASSEGNATE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_ZONE_ASSEGNATE.Location = New System.Drawing.Point(3, 3)
        Me.Panel_ZONE_ASSEGNATE.Name = "Panel_ZONE_ASSEGNATE"
        Me.Panel_ZONE_ASSEGNATE.Size = New System.Drawing.Size(486, 429)
        Me.Panel_ZONE_ASSEGNATE.TabIndex = 113
        'cmdDeassocia
        Me.cmdDeassocia.Appearance.BackColor = System.Drawing.Color.White
        Me.cmdDeassocia.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeassocia.Appearance.ForeColor = System.Drawing.Color.Red
        Me.cmdDeassocia.Appearance.Options.UseBackColor = True
        Me.cmdDeassocia.Appearance.Options.UseFont = True
        Me.cmdDeassocia.Appearance.Options.UseForeColor = True
        Me.cmdDeassocia.Appearance.Options.UseTextOptions = True
        Me.cmdDeassocia.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cmdDeassocia.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.cmdDeassocia.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdDeassocia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDeassocia.ImageOptions.ImageUri.Uri = "DeleteDataSource"
        Me.cmdDeassocia.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.cmdDeassocia.Location = New System.Drawing.Point(6, 3)
        Me.cmdDeassocia.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
        Me.cmdDeassocia.Name = "cmdDeassocia"
        Me.cmdDeassocia.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.cmdDeassocia.Size = New System.Drawing.Size(158, 51)
        Me.cmdDeassocia.TabIndex = 195
        Me.cmdDeassocia.Text = "Rimuove Scuole Selezionate"
        Me.cmdDeassocia.ToolTip = "Rimuove Le Scuole Selezionate dallo Zonario Dell'agente Selezionato"
        Me.cmdDeassocia.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Error
        Me.cmdDeassocia.ToolTipTitle = "Rimuovi"
        'uGridZonario
        Me.uGridZonario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uGridZonario.Appearance.BorderColor = System.Drawing.Color.Navy
        Me.uGridZonario.Appearance.Options.UseBorderColor = True
        Me.uGridZonario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uGridZonario.GetObjList = Nothing
        Me.uGridZonario.GetStatoRigaInModifica = False
        Me.uGridZonario.Location = New System.Drawing.Point(6, 59)
        Me.uGridZonario.Name = "uGridZonario"
        Me.uGridZonario.SetGrigliaEditabile = False
        Me.uGridZonario.SetisInizializzataGriglia = False
        Me.uGridZonario.SetRigheCancellate = 0
        Me.uGridZonario.SetRigheModificate = 0
        Me.uGridZonario.SetStringaFiltriAttiviGrid = ""
        Me.uGridZonario.SetTipoSelezione = False
        Me.uGridZonario.SetVisibilitaNavigator = False
        Me.uGridZonario.Size = New System.Drawing.Size(475, 365)
        Me.uGridZonario.TabIndex = 194
        'Panel_Zone_daassociare
        Me.Panel_Zone_daassociare.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Panel_Zone_daassociare.Appearance.BorderColor = System.Drawing.Color.Orange
        Me.Panel_Zone_daassociare.Appearance.Options.UseBackColor = True
        Me.Panel_Zone_daassociare.Appearance.Options.UseBorderColor = True
        Me.Panel_Zone_daassociare.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.Panel_Zone_daassociare.Controls.Add(Me.cmdAssocia)
        Me.Panel_Zone_daassociare.Controls.Add(Me.uGridDaAssegnare)
        Me.Panel_Zone_daassociare.Controls.Add(Me.Ck_Escludi_Tutte_Paritarie_DAASSEGNARE)
        Me.Panel_Zone_daassociare.Controls.Add(Me.Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE)
        Me.Panel_Zone_daassociare.Controls.Add(Me.CK_SUP_DAASSEGNARE)
        Me.Panel_Zone_daassociare.Controls.Add(Me.ck_PA_Paritarie_DAASSEGNARE)
        Me.Panel_Zone_daassociare.Controls.Add(Me.CK_MM_DAASSEGNARE)
        Me.Panel_Zone_daassociare.Controls.Add(Me.CK_EE_DAASSEGNARE)
        Me.Panel_Zone_daassociare.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Zone_daassociare.Location = New System.Drawing.Point(495, 3)
        Me.Panel_Zone_daassociare.Name = "Panel_Zone_daassociare"
        Me.Panel_Zone_daassociare.Size = New System.Drawing.Size(699, 429)
        Me.Panel_Zone_daassociare.TabIndex = 112
        'cmdAssocia
        Me.cmdAssocia.Appearance.BackColor = System.Drawing.Color.White
        Me.cmdAssocia.Appearance.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAssocia.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.cmdAssocia.Appearance.Options.UseBackColor = True
        Me.cmdAssocia.Appearance.Options.UseFont = True
        Me.cmdAssocia.Appearance.Options.UseForeColor = True
        Me.cmdAssocia.Appearance.Options.UseTextOptions = True
        Me.cmdAssocia.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cmdAssocia.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.cmdAssocia.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.cmdAssocia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAssocia.ImageOptions.ImageUri.Uri = "icon%20builder/actions_hyperlink"
        Me.cmdAssocia.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.cmdAssocia.Location = New System.Drawing.Point(5, 3)
        Me.cmdAssocia.Margin = New System.Windows.Forms.Padding(3, 3, 5, 3)
        Me.cmdAssocia.Name = "cmdAssocia"
        Me.cmdAssocia.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.cmdAssocia.Size = New System.Drawing.Size(158, 51)
        Me.cmdAssocia.TabIndex = 196
        Me.cmdAssocia.Text = "Aggiungi Scuole Selezionate"
        Me.cmdAssocia.ToolTip = "Aggiunge le Scuole selezionate allo Zonario Dell'agente Selezionato "
        Me.cmdAssocia.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.cmdAssocia.ToolTipTitle = "Aggiunge"
        'uGridDaAssegnare
        Me.uGridDaAssegnare.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uGridDaAssegnare.Appearance.BorderColor = System.Drawing.Color.Orange
        Me.uGridDaAssegnare.Appearance.Options.UseBorderColor = True
        Me.uGridDaAssegnare.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uGridDaAssegnare.GetObjList = Nothing
        Me.uGridDaAssegnare.GetStatoRigaInModifica = False
        Me.uGridDaAssegnare.Location = New System.Drawing.Point(3, 59)
        Me.uGridDaAssegnare.Name = "uGridDaAssegnare"
        Me.uGridDaAssegnare.SetGrigliaEditabile = False
        Me.uGridDaAssegnare.SetisInizializzataGriglia = False
        Me.uGridDaAssegnare.SetRigheCancellate = 0
        Me.uGridDaAssegnare.SetRigheModificate = 0
        Me.uGridDaAssegnare.SetStringaFiltriAttiviGrid = ""
        Me.uGridDaAssegnare.SetTipoSelezione = False
        Me.uGridDaAssegnare.SetVisibilitaNavigator = False
        Me.uGridDaAssegnare.Size = New System.Drawing.Size(691, 365)
        Me.uGridDaAssegnare.TabIndex = 195
        'WaitManager
        Me.WaitManager.ClosingDelay = 500
        'Frm_SubAgente_Zonario_v2
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1197, 561)
        Me.Controls.Add(Me.Table_Panel)
        Me.Controls.Add(Me.Panel_selezineSUBAGENTE)
        Me.Controls.Add(Me.Panel_TOP)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_SubAgente_Zonario_v2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ASSOCIA SUB AGENTE"
        Me.Panel_TOP.ResumeLayout(False)
        Me.Panel_selezineSUBAGENTE.ResumeLayout(False)
        CType(Me.SLE_SubAgente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Table_Panel.ResumeLayout(False)
        CType(Me.Panel_ZONE_ASSEGNATE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_ZONE_ASSEGNATE.ResumeLayout(False)
        CType(Me.Panel_Zone_daassociare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Zone_daassociare.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
