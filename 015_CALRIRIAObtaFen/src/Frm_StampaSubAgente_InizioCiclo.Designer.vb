<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_StampaSubAgente_InizioCiclo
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
    'Non modificarla invece con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_StampaSubAgente_InizioCiclo))
        Me.ck_1_sup = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_1_Media = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_4_elementare = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ck_1_elementare = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_STAMPA_CON_DETTAGLIO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_STAMPA_TOTALI = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.URicerche = New CALRIRIA.ObtaFen.ucRicerche()
        Me.CK_SELEZIONA_TUTTI_Isubagenti = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCodSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtSubAgenzia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_Titolo = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.ck_3_sup = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.CK_saltopagina = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Panel_selezineSUBAGENTE = New DevComponents.DotNetBar.PanelEx()
        Me.CmdStampElenco = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.CALRIRIA.ObtaFen.WaitForm), True, True)
        Me.PanelEx2.SuspendLayout()
        Me.Panel_selezineSUBAGENTE.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ck_1_sup
        '
        Me.ck_1_sup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_1_sup.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_1_sup.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_1_sup.Location = New System.Drawing.Point(5, 114)
        Me.ck_1_sup.Name = "ck_1_sup"
        Me.ck_1_sup.Size = New System.Drawing.Size(149, 23)
        Me.ck_1_sup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_1_sup.TabIndex = 222
        Me.ck_1_sup.Text = "1 Superiore"
        Me.ck_1_sup.TextColor = System.Drawing.Color.Red
        '
        'ck_1_Media
        '
        Me.ck_1_Media.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_1_Media.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_1_Media.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_1_Media.Location = New System.Drawing.Point(5, 87)
        Me.ck_1_Media.Name = "ck_1_Media"
        Me.ck_1_Media.Size = New System.Drawing.Size(149, 23)
        Me.ck_1_Media.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_1_Media.TabIndex = 221
        Me.ck_1_Media.Text = "1 Media"
        Me.ck_1_Media.TextColor = System.Drawing.Color.Red
        '
        'ck_4_elementare
        '
        Me.ck_4_elementare.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_4_elementare.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_4_elementare.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_4_elementare.Location = New System.Drawing.Point(5, 60)
        Me.ck_4_elementare.Name = "ck_4_elementare"
        Me.ck_4_elementare.Size = New System.Drawing.Size(149, 23)
        Me.ck_4_elementare.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_4_elementare.TabIndex = 220
        Me.ck_4_elementare.Text = "4 Elementare"
        Me.ck_4_elementare.TextColor = System.Drawing.Color.Red
        '
        'ck_1_elementare
        '
        Me.ck_1_elementare.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_1_elementare.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_1_elementare.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_1_elementare.Location = New System.Drawing.Point(5, 33)
        Me.ck_1_elementare.Name = "ck_1_elementare"
        Me.ck_1_elementare.Size = New System.Drawing.Size(149, 23)
        Me.ck_1_elementare.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_1_elementare.TabIndex = 219
        Me.ck_1_elementare.Text = "1 Elementare"
        Me.ck_1_elementare.TextColor = System.Drawing.Color.Red
        '
        'CK_STAMPA_CON_DETTAGLIO
        '
        Me.CK_STAMPA_CON_DETTAGLIO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_STAMPA_CON_DETTAGLIO.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CK_STAMPA_CON_DETTAGLIO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_STAMPA_CON_DETTAGLIO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_STAMPA_CON_DETTAGLIO.Location = New System.Drawing.Point(390, 37)
        Me.CK_STAMPA_CON_DETTAGLIO.Name = "CK_STAMPA_CON_DETTAGLIO"
        Me.CK_STAMPA_CON_DETTAGLIO.Size = New System.Drawing.Size(384, 23)
        Me.CK_STAMPA_CON_DETTAGLIO.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_STAMPA_CON_DETTAGLIO.TabIndex = 218
        Me.CK_STAMPA_CON_DETTAGLIO.Tag = "INIZIO_CICLO_CONDETTAGLIO_EDITORE"
        Me.CK_STAMPA_CON_DETTAGLIO.Text = "STAMPA TOTALI CON DETTAGLIO EDITORE"
        Me.CK_STAMPA_CON_DETTAGLIO.TextColor = System.Drawing.Color.Red
        '
        'CK_STAMPA_TOTALI
        '
        Me.CK_STAMPA_TOTALI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_STAMPA_TOTALI.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CK_STAMPA_TOTALI.Checked = True
        Me.CK_STAMPA_TOTALI.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_STAMPA_TOTALI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CK_STAMPA_TOTALI.CheckValue = "Y"
        Me.CK_STAMPA_TOTALI.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_STAMPA_TOTALI.Location = New System.Drawing.Point(35, 37)
        Me.CK_STAMPA_TOTALI.Name = "CK_STAMPA_TOTALI"
        Me.CK_STAMPA_TOTALI.Size = New System.Drawing.Size(304, 23)
        Me.CK_STAMPA_TOTALI.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_STAMPA_TOTALI.TabIndex = 217
        Me.CK_STAMPA_TOTALI.Tag = "INIZIO_CICLO_SENZANDETTAGLIO_EDITORE"
        Me.CK_STAMPA_TOTALI.Text = "STAMPA TOTALI"
        Me.CK_STAMPA_TOTALI.TextColor = System.Drawing.Color.DarkGreen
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
        Me.LabelX1.Size = New System.Drawing.Size(770, 26)
        Me.LabelX1.TabIndex = 200
        Me.LabelX1.Text = "SELEZIONE TIPO STAMPA"
        '
        'URicerche
        '
        Me.URicerche.BackColor = System.Drawing.Color.White
        Me.URicerche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.URicerche.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.URicerche.Location = New System.Drawing.Point(15, 263)
        Me.URicerche.Name = "URicerche"
        Me.URicerche.Size = New System.Drawing.Size(303, 72)
        Me.URicerche.TabIndex = 268
        Me.URicerche.Visible = False
        '
        'CK_SELEZIONA_TUTTI_Isubagenti
        '
        Me.CK_SELEZIONA_TUTTI_Isubagenti.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_SELEZIONA_TUTTI_Isubagenti.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Location = New System.Drawing.Point(4, 66)
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Name = "CK_SELEZIONA_TUTTI_Isubagenti"
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Size = New System.Drawing.Size(360, 23)
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_SELEZIONA_TUTTI_Isubagenti.TabIndex = 220
        Me.CK_SELEZIONA_TUTTI_Isubagenti.Text = "SELEZIONA TUTTI I SUB AGENTI"
        Me.CK_SELEZIONA_TUTTI_Isubagenti.TextColor = System.Drawing.Color.Red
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
        Me.txtCodSubAgenzia.Size = New System.Drawing.Size(74, 26)
        Me.txtCodSubAgenzia.TabIndex = 204
        Me.txtCodSubAgenzia.WatermarkColor = System.Drawing.Color.Gray
        '
        'TxtSubAgenzia
        '
        Me.TxtSubAgenzia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        'PanelEx2
        '
        Me.PanelEx2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx2.Controls.Add(Me.ck_3_sup)
        Me.PanelEx2.Controls.Add(Me.ck_1_sup)
        Me.PanelEx2.Controls.Add(Me.ck_1_Media)
        Me.PanelEx2.Controls.Add(Me.ck_4_elementare)
        Me.PanelEx2.Controls.Add(Me.ck_1_elementare)
        Me.PanelEx2.Controls.Add(Me.LabelX3)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Location = New System.Drawing.Point(398, 89)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(399, 168)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx2.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.PanelEx2.TabIndex = 267
        '
        'ck_3_sup
        '
        Me.ck_3_sup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_3_sup.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_3_sup.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_3_sup.Location = New System.Drawing.Point(5, 141)
        Me.ck_3_sup.Name = "ck_3_sup"
        Me.ck_3_sup.Size = New System.Drawing.Size(149, 23)
        Me.ck_3_sup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_3_sup.TabIndex = 223
        Me.ck_3_sup.Text = "3 Superiore"
        Me.ck_3_sup.TextColor = System.Drawing.Color.Red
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
        Me.LabelX3.Size = New System.Drawing.Size(391, 26)
        Me.LabelX3.TabIndex = 200
        Me.LabelX3.Text = "CLASSE / SCUOLA"
        '
        'CK_saltopagina
        '
        Me.CK_saltopagina.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_saltopagina.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_saltopagina.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_saltopagina.Location = New System.Drawing.Point(3, 141)
        Me.CK_saltopagina.Name = "CK_saltopagina"
        Me.CK_saltopagina.Size = New System.Drawing.Size(360, 23)
        Me.CK_saltopagina.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_saltopagina.TabIndex = 221
        Me.CK_saltopagina.Text = "Salto pagina x cambio sub-Agente"
        Me.CK_saltopagina.TextColor = System.Drawing.Color.Red
        '
        'Panel_selezineSUBAGENTE
        '
        Me.Panel_selezineSUBAGENTE.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_selezineSUBAGENTE.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.CK_saltopagina)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.CK_SELEZIONA_TUTTI_Isubagenti)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.txtCodSubAgenzia)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.TxtSubAgenzia)
        Me.Panel_selezineSUBAGENTE.Controls.Add(Me.Label_Titolo)
        Me.Panel_selezineSUBAGENTE.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_selezineSUBAGENTE.Location = New System.Drawing.Point(12, 89)
        Me.Panel_selezineSUBAGENTE.Name = "Panel_selezineSUBAGENTE"
        Me.Panel_selezineSUBAGENTE.Size = New System.Drawing.Size(380, 168)
        Me.Panel_selezineSUBAGENTE.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_selezineSUBAGENTE.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.Panel_selezineSUBAGENTE.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_selezineSUBAGENTE.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_selezineSUBAGENTE.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_selezineSUBAGENTE.Style.GradientAngle = 90
        Me.Panel_selezineSUBAGENTE.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_selezineSUBAGENTE.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.Panel_selezineSUBAGENTE.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_selezineSUBAGENTE.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.Panel_selezineSUBAGENTE.TabIndex = 265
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
        Me.CmdStampElenco.ImageTextSpacing = 10
        Me.CmdStampElenco.Location = New System.Drawing.Point(520, 263)
        Me.CmdStampElenco.Name = "CmdStampElenco"
        Me.CmdStampElenco.Size = New System.Drawing.Size(130, 66)
        Me.CmdStampElenco.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.CmdStampElenco.TabIndex = 264
        Me.CmdStampElenco.TabStop = False
        Me.CmdStampElenco.Text = "Avvia" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Stampa"
        Me.CmdStampElenco.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmdStampElenco.TextColor = System.Drawing.SystemColors.Highlight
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
        Me.cmdEsci.Location = New System.Drawing.Point(667, 263)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(130, 66)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdEsci.TabIndex = 263
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'PanelEx1
        '
        Me.PanelEx1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.PanelEx1.Controls.Add(Me.CK_STAMPA_CON_DETTAGLIO)
        Me.PanelEx1.Controls.Add(Me.CK_STAMPA_TOTALI)
        Me.PanelEx1.Controls.Add(Me.LabelX1)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Location = New System.Drawing.Point(12, 12)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(785, 71)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.StyleMouseDown.BorderColor.Color = System.Drawing.Color.Green
        Me.PanelEx1.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.StyleMouseOver.BorderColor.Color = System.Drawing.Color.DarkGreen
        Me.PanelEx1.TabIndex = 266
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'Frm_StampaSubAgente_InizioCiclo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(798, 329)
        Me.ControlBox = False
        Me.Controls.Add(Me.URicerche)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.Panel_selezineSUBAGENTE)
        Me.Controls.Add(Me.CmdStampElenco)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Name = "Frm_StampaSubAgente_InizioCiclo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_StampaSubAgente_InizioCiclo"
        Me.PanelEx2.ResumeLayout(False)
        Me.Panel_selezineSUBAGENTE.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ck_1_sup As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_1_Media As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_4_elementare As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_1_elementare As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CK_STAMPA_CON_DETTAGLIO As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents CK_STAMPA_TOTALI As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents URicerche As CALRIRIA.ObtaFen.ucRicerche
    Friend WithEvents CK_SELEZIONA_TUTTI_Isubagenti As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtCodSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label_Titolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CK_saltopagina As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Panel_selezineSUBAGENTE As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CmdStampElenco As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ck_3_sup As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
