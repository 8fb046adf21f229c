<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Stampe_Provvigioni_SubAgenti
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Stampe_Provvigioni_SubAgenti))
    Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
    Me.CmdStampElenco = New DevComponents.DotNetBar.ButtonX()
    Me.Panel_selezineSUBAGENTE = New DevComponents.DotNetBar.PanelEx()
    Me.CK_ESCLUDICONSIGLIATI = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.CK_SELEZIONA_TUTTI_Isubagenti = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.txtCodSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
    Me.TxtSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
    Me.Label_Titolo = New DevComponents.DotNetBar.LabelX()
    Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
    Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
    Me.OPZ_PROV_SCUOLA = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.OPZ_PROV_EDITORE = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
    Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
    Me.OPZ_TIPO_ADO_NONINPOSSESSO = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.OPZ_TIPO_ADO_NUOVA = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.OPZ_TIPO_ADO_INZIOCICLO = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.OPZ_TIPO_ADO_TUTTI = New DevComponents.DotNetBar.Controls.CheckBoxX()
    Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
    Me.LabelXWait = New DevComponents.DotNetBar.LabelX()
    Me.ProgressBar_Caricamento = New DevComponents.DotNetBar.Controls.ProgressBarX()
    Me.URicerche = New CALRIRIA.ObtaFen.ucRicerche()
    Me.Panel_selezineSUBAGENTE.SuspendLayout()
    Me.PanelEx1.SuspendLayout()
    Me.PanelEx2.SuspendLayout()
    Me.SuspendLayout()
    '
    'cmdEsci
    '
    Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
    Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
    Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
    Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
    Me.cmdEsci.ImageTextSpacing = 10
    Me.cmdEsci.Location = New System.Drawing.Point(636, 269)
    Me.cmdEsci.Name = "cmdEsci"
    Me.cmdEsci.Size = New System.Drawing.Size(130, 66)
    Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    Me.cmdEsci.TabIndex = 206
    Me.cmdEsci.Text = "ESCI"
    Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
    Me.cmdEsci.TextColor = System.Drawing.Color.Red
    '
    'CmdStampElenco
    '
    Me.CmdStampElenco.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
    Me.CmdStampElenco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CmdStampElenco.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
    Me.CmdStampElenco.Enabled = False
    Me.CmdStampElenco.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CmdStampElenco.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
    Me.CmdStampElenco.HoverImage = CType(resources.GetObject("CmdStampElenco.HoverImage"), System.Drawing.Image)
    Me.CmdStampElenco.Image = CType(resources.GetObject("CmdStampElenco.Image"), System.Drawing.Image)
    Me.CmdStampElenco.ImageTextSpacing = 10
    Me.CmdStampElenco.Location = New System.Drawing.Point(493, 269)
    Me.CmdStampElenco.Name = "CmdStampElenco"
    Me.CmdStampElenco.Size = New System.Drawing.Size(130, 66)
    Me.CmdStampElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    Me.CmdStampElenco.TabIndex = 207
    Me.CmdStampElenco.TabStop = False
    Me.CmdStampElenco.Text = "Stampa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Elenco"
    Me.CmdStampElenco.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
    Me.CmdStampElenco.TextColor = System.Drawing.SystemColors.Highlight
    '
    'Panel_selezineSUBAGENTE
    '
    Me.Panel_selezineSUBAGENTE.CanvasColor = System.Drawing.SystemColors.Control
    Me.Panel_selezineSUBAGENTE.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    Me.Panel_selezineSUBAGENTE.Controls.Add(Me.CK_ESCLUDICONSIGLIATI)
    Me.Panel_selezineSUBAGENTE.Controls.Add(Me.CK_SELEZIONA_TUTTI_Isubagenti)
    Me.Panel_selezineSUBAGENTE.Controls.Add(Me.txtCodSubAgenzia)
    Me.Panel_selezineSUBAGENTE.Controls.Add(Me.TxtSubAgenzia)
    Me.Panel_selezineSUBAGENTE.Controls.Add(Me.Label_Titolo)
    Me.Panel_selezineSUBAGENTE.DisabledBackColor = System.Drawing.Color.Empty
    Me.Panel_selezineSUBAGENTE.Location = New System.Drawing.Point(0, 120)
    Me.Panel_selezineSUBAGENTE.Name = "Panel_selezineSUBAGENTE"
    Me.Panel_selezineSUBAGENTE.Size = New System.Drawing.Size(380, 143)
    Me.Panel_selezineSUBAGENTE.Style.Alignment = System.Drawing.StringAlignment.Center
    Me.Panel_selezineSUBAGENTE.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
    Me.Panel_selezineSUBAGENTE.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.Panel_selezineSUBAGENTE.Style.BorderColor.Color = System.Drawing.Color.Green
    Me.Panel_selezineSUBAGENTE.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
    Me.Panel_selezineSUBAGENTE.Style.GradientAngle = 90
    Me.Panel_selezineSUBAGENTE.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.Panel_selezineSUBAGENTE.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
    Me.Panel_selezineSUBAGENTE.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.Panel_selezineSUBAGENTE.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
    Me.Panel_selezineSUBAGENTE.TabIndex = 208
    '
    'CK_ESCLUDICONSIGLIATI
    '
    '
    '
    '
    Me.CK_ESCLUDICONSIGLIATI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.CK_ESCLUDICONSIGLIATI.CheckSignSize = New System.Drawing.Size(15, 15)
    Me.CK_ESCLUDICONSIGLIATI.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CK_ESCLUDICONSIGLIATI.Location = New System.Drawing.Point(4, 114)
    Me.CK_ESCLUDICONSIGLIATI.Name = "CK_ESCLUDICONSIGLIATI"
    Me.CK_ESCLUDICONSIGLIATI.Size = New System.Drawing.Size(360, 23)
    Me.CK_ESCLUDICONSIGLIATI.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
    Me.CK_ESCLUDICONSIGLIATI.TabIndex = 221
    Me.CK_ESCLUDICONSIGLIATI.Text = "ESCLUDI CONSIGLIATI"
    Me.CK_ESCLUDICONSIGLIATI.TextColor = System.Drawing.Color.Red
    '
    'CK_SELEZIONA_TUTTI_Isubagenti
    '
    '
    '
    '
    Me.CK_SELEZIONA_TUTTI_Isubagenti.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.CK_SELEZIONA_TUTTI_Isubagenti.CheckSignSize = New System.Drawing.Size(15, 15)
    Me.CK_SELEZIONA_TUTTI_Isubagenti.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CK_SELEZIONA_TUTTI_Isubagenti.Location = New System.Drawing.Point(3, 60)
    Me.CK_SELEZIONA_TUTTI_Isubagenti.Name = "CK_SELEZIONA_TUTTI_Isubagenti"
    Me.CK_SELEZIONA_TUTTI_Isubagenti.Size = New System.Drawing.Size(360, 23)
    Me.CK_SELEZIONA_TUTTI_Isubagenti.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
    Me.CK_SELEZIONA_TUTTI_Isubagenti.TabIndex = 220
    Me.CK_SELEZIONA_TUTTI_Isubagenti.Text = "SELEZIONA TUTTI I SUB AGENTI"
    Me.CK_SELEZIONA_TUTTI_Isubagenti.TextColor = System.Drawing.Color.Red
    '
    'txtCodSubAgenzia
    '
    '
    '
    '
    Me.txtCodSubAgenzia.BackColor = System.Drawing.Color.White
    Me.txtCodSubAgenzia.Border.Class = "TextBoxBorder"
    Me.txtCodSubAgenzia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    '
    '
    '
    Me.txtCodSubAgenzia.ButtonCustom.Tooltip = ""
    '
    '
    '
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
    Me.txtCodSubAgenzia.Size = New System.Drawing.Size(74, 26)
    Me.txtCodSubAgenzia.TabIndex = 204
    Me.txtCodSubAgenzia.WatermarkColor = System.Drawing.Color.Gray
    '
    'TxtSubAgenzia
    '
    Me.TxtSubAgenzia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    '
    '
    '
    Me.TxtSubAgenzia.BackColor = System.Drawing.Color.White
    Me.TxtSubAgenzia.Border.Class = "TextBoxBorder"
    Me.TxtSubAgenzia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    '
    '
    '
    Me.TxtSubAgenzia.ButtonCustom.Image = CType(resources.GetObject("TxtSubAgenzia.ButtonCustom.Image"), System.Drawing.Image)
    Me.TxtSubAgenzia.ButtonCustom.Tooltip = ""
    Me.TxtSubAgenzia.ButtonCustom.Visible = True
    '
    '
    '
    Me.TxtSubAgenzia.ButtonCustom2.Tooltip = ""
    Me.TxtSubAgenzia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.TxtSubAgenzia.DisabledBackColor = System.Drawing.Color.White
    Me.TxtSubAgenzia.FocusHighlightEnabled = True
    Me.TxtSubAgenzia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TxtSubAgenzia.ForeColor = System.Drawing.Color.Black
    Me.TxtSubAgenzia.HideSelection = False
    Me.TxtSubAgenzia.Location = New System.Drawing.Point(86, 33)
    Me.TxtSubAgenzia.Margin = New System.Windows.Forms.Padding(4)
    Me.TxtSubAgenzia.MaxLength = 10
    Me.TxtSubAgenzia.Name = "TxtSubAgenzia"
    Me.TxtSubAgenzia.Size = New System.Drawing.Size(290, 26)
    Me.TxtSubAgenzia.TabIndex = 203
    Me.TxtSubAgenzia.WatermarkColor = System.Drawing.Color.Gray
    Me.TxtSubAgenzia.WatermarkText = "-- SELEZIONARE AGENTE --"
    '
    'Label_Titolo
    '
    Me.Label_Titolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
    Me.Label_Titolo.Size = New System.Drawing.Size(372, 26)
    Me.Label_Titolo.TabIndex = 200
    Me.Label_Titolo.Text = "SELEZIONE AGENTE"
    '
    'PanelEx1
    '
    Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
    Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    Me.PanelEx1.Controls.Add(Me.LabelX2)
    Me.PanelEx1.Controls.Add(Me.OPZ_PROV_SCUOLA)
    Me.PanelEx1.Controls.Add(Me.OPZ_PROV_EDITORE)
    Me.PanelEx1.Controls.Add(Me.LabelX1)
    Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
    Me.PanelEx1.Location = New System.Drawing.Point(0, 12)
    Me.PanelEx1.Name = "PanelEx1"
    Me.PanelEx1.Size = New System.Drawing.Size(766, 102)
    Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
    Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
    Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.PanelEx1.Style.BorderColor.Color = System.Drawing.Color.Green
    Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
    Me.PanelEx1.Style.GradientAngle = 90
    Me.PanelEx1.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.PanelEx1.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
    Me.PanelEx1.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.PanelEx1.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
    Me.PanelEx1.TabIndex = 209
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
    Me.LabelX2.Location = New System.Drawing.Point(4, 72)
    Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelX2.Name = "LabelX2"
    Me.LabelX2.PaddingRight = 2
    Me.LabelX2.Size = New System.Drawing.Size(753, 26)
    Me.LabelX2.TabIndex = 219
    Me.LabelX2.Text = "<b>N.B.</b> i dati in input sono coerenti con i criteri stabiliti nel pannello pro" & _
    "vvigioni per ciascin sub-Agente"
    '
    'OPZ_PROV_SCUOLA
    '
    '
    '
    '
    Me.OPZ_PROV_SCUOLA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.OPZ_PROV_SCUOLA.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.OPZ_PROV_SCUOLA.CheckSignSize = New System.Drawing.Size(15, 15)
    Me.OPZ_PROV_SCUOLA.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OPZ_PROV_SCUOLA.Location = New System.Drawing.Point(390, 37)
    Me.OPZ_PROV_SCUOLA.Name = "OPZ_PROV_SCUOLA"
    Me.OPZ_PROV_SCUOLA.Size = New System.Drawing.Size(360, 23)
    Me.OPZ_PROV_SCUOLA.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
    Me.OPZ_PROV_SCUOLA.TabIndex = 218
    Me.OPZ_PROV_SCUOLA.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
    Me.OPZ_PROV_SCUOLA.Text = "PROVVIGIONI PER SCUOLA"
    Me.OPZ_PROV_SCUOLA.TextColor = System.Drawing.Color.Red
    '
    'OPZ_PROV_EDITORE
    '
    '
    '
    '
    Me.OPZ_PROV_EDITORE.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.OPZ_PROV_EDITORE.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.OPZ_PROV_EDITORE.Checked = True
    Me.OPZ_PROV_EDITORE.CheckSignSize = New System.Drawing.Size(15, 15)
    Me.OPZ_PROV_EDITORE.CheckState = System.Windows.Forms.CheckState.Checked
    Me.OPZ_PROV_EDITORE.CheckValue = "Y"
    Me.OPZ_PROV_EDITORE.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OPZ_PROV_EDITORE.Location = New System.Drawing.Point(35, 37)
    Me.OPZ_PROV_EDITORE.Name = "OPZ_PROV_EDITORE"
    Me.OPZ_PROV_EDITORE.Size = New System.Drawing.Size(346, 23)
    Me.OPZ_PROV_EDITORE.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
    Me.OPZ_PROV_EDITORE.TabIndex = 217
    Me.OPZ_PROV_EDITORE.Text = "PROVVIGIONI PER EDITORE"
    Me.OPZ_PROV_EDITORE.TextColor = System.Drawing.Color.DarkGreen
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
    Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelX1.ForeColor = System.Drawing.Color.Navy
    Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
    Me.LabelX1.Location = New System.Drawing.Point(4, 4)
    Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelX1.Name = "LabelX1"
    Me.LabelX1.PaddingRight = 2
    Me.LabelX1.Size = New System.Drawing.Size(753, 26)
    Me.LabelX1.TabIndex = 200
    Me.LabelX1.Text = "TIPO RIEPILOGO PROVVIGIONALE"
    '
    'PanelEx2
    '
    Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
    Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    Me.PanelEx2.Controls.Add(Me.OPZ_TIPO_ADO_NONINPOSSESSO)
    Me.PanelEx2.Controls.Add(Me.OPZ_TIPO_ADO_NUOVA)
    Me.PanelEx2.Controls.Add(Me.OPZ_TIPO_ADO_INZIOCICLO)
    Me.PanelEx2.Controls.Add(Me.OPZ_TIPO_ADO_TUTTI)
    Me.PanelEx2.Controls.Add(Me.LabelX3)
    Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
    Me.PanelEx2.Location = New System.Drawing.Point(386, 120)
    Me.PanelEx2.Name = "PanelEx2"
    Me.PanelEx2.Size = New System.Drawing.Size(380, 143)
    Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
    Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
    Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.Green
    Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
    Me.PanelEx2.Style.GradientAngle = 90
    Me.PanelEx2.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.PanelEx2.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
    Me.PanelEx2.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    Me.PanelEx2.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
    Me.PanelEx2.TabIndex = 210
    '
    'OPZ_TIPO_ADO_NONINPOSSESSO
    '
    '
    '
    '
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.CheckSignSize = New System.Drawing.Size(15, 15)
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.Location = New System.Drawing.Point(5, 114)
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.Name = "OPZ_TIPO_ADO_NONINPOSSESSO"
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.Size = New System.Drawing.Size(372, 23)
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.TabIndex = 222
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.Text = "NON IN POSSESSO"
    Me.OPZ_TIPO_ADO_NONINPOSSESSO.TextColor = System.Drawing.Color.Red
    '
    'OPZ_TIPO_ADO_NUOVA
    '
    '
    '
    '
    Me.OPZ_TIPO_ADO_NUOVA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.OPZ_TIPO_ADO_NUOVA.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.OPZ_TIPO_ADO_NUOVA.CheckSignSize = New System.Drawing.Size(15, 15)
    Me.OPZ_TIPO_ADO_NUOVA.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OPZ_TIPO_ADO_NUOVA.Location = New System.Drawing.Point(5, 87)
    Me.OPZ_TIPO_ADO_NUOVA.Name = "OPZ_TIPO_ADO_NUOVA"
    Me.OPZ_TIPO_ADO_NUOVA.Size = New System.Drawing.Size(372, 23)
    Me.OPZ_TIPO_ADO_NUOVA.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
    Me.OPZ_TIPO_ADO_NUOVA.TabIndex = 221
    Me.OPZ_TIPO_ADO_NUOVA.Text = "NUOVA ADOZIONE"
    Me.OPZ_TIPO_ADO_NUOVA.TextColor = System.Drawing.Color.Red
    '
    'OPZ_TIPO_ADO_INZIOCICLO
    '
    '
    '
    '
    Me.OPZ_TIPO_ADO_INZIOCICLO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.OPZ_TIPO_ADO_INZIOCICLO.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.OPZ_TIPO_ADO_INZIOCICLO.CheckSignSize = New System.Drawing.Size(15, 15)
    Me.OPZ_TIPO_ADO_INZIOCICLO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OPZ_TIPO_ADO_INZIOCICLO.Location = New System.Drawing.Point(5, 60)
    Me.OPZ_TIPO_ADO_INZIOCICLO.Name = "OPZ_TIPO_ADO_INZIOCICLO"
    Me.OPZ_TIPO_ADO_INZIOCICLO.Size = New System.Drawing.Size(372, 23)
    Me.OPZ_TIPO_ADO_INZIOCICLO.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
    Me.OPZ_TIPO_ADO_INZIOCICLO.TabIndex = 220
    Me.OPZ_TIPO_ADO_INZIOCICLO.Text = "INZIO CICLO"
    Me.OPZ_TIPO_ADO_INZIOCICLO.TextColor = System.Drawing.Color.Red
    '
    'OPZ_TIPO_ADO_TUTTI
    '
    '
    '
    '
    Me.OPZ_TIPO_ADO_TUTTI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.OPZ_TIPO_ADO_TUTTI.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
    Me.OPZ_TIPO_ADO_TUTTI.Checked = True
    Me.OPZ_TIPO_ADO_TUTTI.CheckSignSize = New System.Drawing.Size(15, 15)
    Me.OPZ_TIPO_ADO_TUTTI.CheckState = System.Windows.Forms.CheckState.Checked
    Me.OPZ_TIPO_ADO_TUTTI.CheckValue = "Y"
    Me.OPZ_TIPO_ADO_TUTTI.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.OPZ_TIPO_ADO_TUTTI.Location = New System.Drawing.Point(5, 33)
    Me.OPZ_TIPO_ADO_TUTTI.Name = "OPZ_TIPO_ADO_TUTTI"
    Me.OPZ_TIPO_ADO_TUTTI.Size = New System.Drawing.Size(372, 23)
    Me.OPZ_TIPO_ADO_TUTTI.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
    Me.OPZ_TIPO_ADO_TUTTI.TabIndex = 219
    Me.OPZ_TIPO_ADO_TUTTI.Text = "TUTTI"
    Me.OPZ_TIPO_ADO_TUTTI.TextColor = System.Drawing.Color.DarkGreen
    '
    'LabelX3
    '
    Me.LabelX3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
    Me.LabelX3.Location = New System.Drawing.Point(4, 4)
    Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
    Me.LabelX3.Name = "LabelX3"
    Me.LabelX3.PaddingRight = 2
    Me.LabelX3.Size = New System.Drawing.Size(372, 26)
    Me.LabelX3.TabIndex = 200
    Me.LabelX3.Text = "TIPO ADOZIONE"
    '
    'LabelXWait
    '
    Me.LabelXWait.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    '
    '
    '
    Me.LabelXWait.BackgroundStyle.BackColor = System.Drawing.Color.White
    Me.LabelXWait.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Groove
    Me.LabelXWait.BackgroundStyle.BorderBottomColor = System.Drawing.Color.GreenYellow
    Me.LabelXWait.BackgroundStyle.BorderBottomWidth = 1
    Me.LabelXWait.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Groove
    Me.LabelXWait.BackgroundStyle.BorderLeftColor = System.Drawing.Color.Navy
    Me.LabelXWait.BackgroundStyle.BorderLeftWidth = 1
    Me.LabelXWait.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Groove
    Me.LabelXWait.BackgroundStyle.BorderRightColor = System.Drawing.Color.Navy
    Me.LabelXWait.BackgroundStyle.BorderRightWidth = 1
    Me.LabelXWait.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Groove
    Me.LabelXWait.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
    Me.LabelXWait.BackgroundStyle.BorderTopWidth = 1
    Me.LabelXWait.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.LabelXWait.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelXWait.ForeColor = System.Drawing.Color.Navy
    Me.LabelXWait.Image = CType(resources.GetObject("LabelXWait.Image"), System.Drawing.Image)
    Me.LabelXWait.Location = New System.Drawing.Point(234, 86)
    Me.LabelXWait.Name = "LabelXWait"
    Me.LabelXWait.Size = New System.Drawing.Size(298, 60)
    Me.LabelXWait.TabIndex = 261
    Me.LabelXWait.Text = "Caricamento dati in corso..."
    Me.LabelXWait.TextAlignment = System.Drawing.StringAlignment.Center
    Me.LabelXWait.TextLineAlignment = System.Drawing.StringAlignment.Near
    Me.LabelXWait.Visible = False
    Me.LabelXWait.WordWrap = True
    '
    'ProgressBar_Caricamento
    '
    Me.ProgressBar_Caricamento.BackColor = System.Drawing.Color.White
    '
    '
    '
    Me.ProgressBar_Caricamento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    Me.ProgressBar_Caricamento.ChunkColor = System.Drawing.Color.Green
    Me.ProgressBar_Caricamento.ChunkColor2 = System.Drawing.Color.Green
    Me.ProgressBar_Caricamento.Location = New System.Drawing.Point(234, 148)
    Me.ProgressBar_Caricamento.Name = "ProgressBar_Caricamento"
    Me.ProgressBar_Caricamento.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
    Me.ProgressBar_Caricamento.Size = New System.Drawing.Size(298, 23)
    Me.ProgressBar_Caricamento.Step = 20
    Me.ProgressBar_Caricamento.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    Me.ProgressBar_Caricamento.TabIndex = 262
    Me.ProgressBar_Caricamento.Text = "Caricamento in corso ... "
    Me.ProgressBar_Caricamento.TextVisible = True
    Me.ProgressBar_Caricamento.Value = 50
    Me.ProgressBar_Caricamento.Visible = False
    '
    'URicerche
    '
    Me.URicerche.BackColor = System.Drawing.Color.White
    Me.URicerche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.URicerche.Font = New System.Drawing.Font("Tahoma", 7.8!)
    Me.URicerche.Location = New System.Drawing.Point(3, 263)
    Me.URicerche.Name = "URicerche"
    Me.URicerche.Size = New System.Drawing.Size(303, 72)
    Me.URicerche.TabIndex = 260
    Me.URicerche.Visible = False
    '
    'Frm_Stampe_Provvigioni_SubAgenti
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(767, 338)
    Me.ControlBox = False
    Me.Controls.Add(Me.LabelXWait)
    Me.Controls.Add(Me.ProgressBar_Caricamento)
    Me.Controls.Add(Me.URicerche)
    Me.Controls.Add(Me.PanelEx2)
    Me.Controls.Add(Me.PanelEx1)
    Me.Controls.Add(Me.Panel_selezineSUBAGENTE)
    Me.Controls.Add(Me.CmdStampElenco)
    Me.Controls.Add(Me.cmdEsci)
    Me.DoubleBuffered = True
    Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "Frm_Stampe_Provvigioni_SubAgenti"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "PANNELLO STAMPA PROVVIGIONI SUB AGENTE "
    Me.Panel_selezineSUBAGENTE.ResumeLayout(False)
    Me.PanelEx1.ResumeLayout(False)
    Me.PanelEx2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
  Friend WithEvents CmdStampElenco As DevComponents.DotNetBar.ButtonX
  Friend WithEvents Panel_selezineSUBAGENTE As DevComponents.DotNetBar.PanelEx
  Friend WithEvents txtCodSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
  Friend WithEvents TxtSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
  Friend WithEvents Label_Titolo As DevComponents.DotNetBar.LabelX
  Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
  Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
  Friend WithEvents OPZ_TIPO_ADO_TUTTI As DevComponents.DotNetBar.Controls.CheckBoxX
  Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
  Friend WithEvents OPZ_PROV_SCUOLA As DevComponents.DotNetBar.Controls.CheckBoxX
  Friend WithEvents OPZ_PROV_EDITORE As DevComponents.DotNetBar.Controls.CheckBoxX
  Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
  Friend WithEvents OPZ_TIPO_ADO_NONINPOSSESSO As DevComponents.DotNetBar.Controls.CheckBoxX
  Friend WithEvents OPZ_TIPO_ADO_NUOVA As DevComponents.DotNetBar.Controls.CheckBoxX
  Friend WithEvents OPZ_TIPO_ADO_INZIOCICLO As DevComponents.DotNetBar.Controls.CheckBoxX
  Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
  Friend WithEvents URicerche As ucRicerche
  Friend WithEvents LabelXWait As DevComponents.DotNetBar.LabelX
  Friend WithEvents ProgressBar_Caricamento As DevComponents.DotNetBar.Controls.ProgressBarX
  Friend WithEvents CK_SELEZIONA_TUTTI_Isubagenti As DevComponents.DotNetBar.Controls.CheckBoxX
  Friend WithEvents CK_ESCLUDICONSIGLIATI As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
