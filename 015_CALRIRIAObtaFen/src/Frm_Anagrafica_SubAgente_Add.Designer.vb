<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Anagrafica_SubAgente_Add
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
    'Non modificarla mai utilizzare l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Anagrafica_SubAgente_Add))
        Me.Label_RicercaProvincia = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.Txt_cognome = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Nome = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.Text_Email = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Text_iNDIRIZZO = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.Text_Cap = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.Text_Provincia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Text_Comune = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTelefono2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtTelefono1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CmdSalva = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.Label_Titolo = New DevComponents.DotNetBar.LabelX()
        Me.dDatanascita = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line2 = New DevComponents.DotNetBar.Controls.Line()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.txt_User = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txt_Password = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_DataLogin = New DevComponents.DotNetBar.LabelX()
        Me.Label_DataLogout = New DevComponents.DotNetBar.LabelX()
        Me.cK_ATTIVA_SCADENZA_PASSWORD = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ddataScadenzaPwd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label_UtenteLoggato = New DevComponents.DotNetBar.LabelX()
        Me.CK_UTENTE_STORICIZZATO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.txt_CodFis = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.txt_ParitaIva = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.lbl_NUMTESSERA = New DevComponents.DotNetBar.LabelX()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm), True, True)
        CType(Me.dDatanascita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddataScadenzaPwd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_RicercaProvincia
        '
        Me.Label_RicercaProvincia.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_RicercaProvincia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaProvincia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaProvincia.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaProvincia.Image = CType(resources.GetObject("Label_RicercaProvincia.Image"), System.Drawing.Image)
        Me.Label_RicercaProvincia.Location = New System.Drawing.Point(0, 36)
        Me.Label_RicercaProvincia.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaProvincia.Name = "Label_RicercaProvincia"
        Me.Label_RicercaProvincia.PaddingRight = 2
        Me.Label_RicercaProvincia.Size = New System.Drawing.Size(138, 22)
        Me.Label_RicercaProvincia.TabIndex = 157
        Me.Label_RicercaProvincia.Text = "Cognome"
        Me.Label_RicercaProvincia.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(0, 67)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(138, 22)
        Me.LabelX1.TabIndex = 158
        Me.LabelX1.Text = "Nome"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Txt_cognome
        '
        Me.Txt_cognome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_cognome.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txt_cognome.Border.Class = "TextBoxBorder"
        Me.Txt_cognome.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Txt_cognome.ButtonCustom.Image = CType(resources.GetObject("Txt_cognome.ButtonCustom.Image"), System.Drawing.Image)
        Me.Txt_cognome.ButtonCustom.Tooltip = ""
        Me.Txt_cognome.ButtonCustom.Visible = True
        Me.Txt_cognome.ButtonCustom2.Tooltip = ""
        Me.Txt_cognome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_cognome.DisabledBackColor = System.Drawing.Color.White
        Me.Txt_cognome.FocusHighlightEnabled = True
        Me.Txt_cognome.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_cognome.ForeColor = System.Drawing.Color.Black
        Me.Txt_cognome.HideSelection = False
        Me.Txt_cognome.Location = New System.Drawing.Point(146, 34)
        Me.Txt_cognome.Margin = New System.Windows.Forms.Padding(4)
        Me.Txt_cognome.Name = "Txt_cognome"
        Me.Txt_cognome.Size = New System.Drawing.Size(617, 26)
        Me.Txt_cognome.TabIndex = 0
        Me.Txt_cognome.WatermarkColor = System.Drawing.Color.Gray
        Me.Txt_cognome.WatermarkText = "Cognome Sub Agente"
        '
        'txt_Nome
        '
        Me.txt_Nome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Nome.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_Nome.Border.Class = "TextBoxBorder"
        Me.txt_Nome.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Nome.ButtonCustom.Image = CType(resources.GetObject("txt_Nome.ButtonCustom.Image"), System.Drawing.Image)
        Me.txt_Nome.ButtonCustom.Tooltip = ""
        Me.txt_Nome.ButtonCustom.Visible = True
        Me.txt_Nome.ButtonCustom2.Tooltip = ""
        Me.txt_Nome.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_Nome.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Nome.FocusHighlightEnabled = True
        Me.txt_Nome.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Nome.ForeColor = System.Drawing.Color.Black
        Me.txt_Nome.HideSelection = False
        Me.txt_Nome.Location = New System.Drawing.Point(146, 65)
        Me.txt_Nome.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Nome.Name = "txt_Nome"
        Me.txt_Nome.Size = New System.Drawing.Size(357, 26)
        Me.txt_Nome.TabIndex = 1
        Me.txt_Nome.WatermarkColor = System.Drawing.Color.Gray
        Me.txt_Nome.WatermarkText = "Nome Sub Agente"
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(511, 65)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(132, 26)
        Me.LabelX2.TabIndex = 161
        Me.LabelX2.Text = "Data di Nascita"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX12
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX12.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX12.Image = CType(resources.GetObject("LabelX12.Image"), System.Drawing.Image)
        Me.LabelX12.Location = New System.Drawing.Point(0, 251)
        Me.LabelX12.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.PaddingRight = 2
        Me.LabelX12.Size = New System.Drawing.Size(138, 22)
        Me.LabelX12.TabIndex = 185
        Me.LabelX12.Text = "Indirizzo Email"
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX11
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX11.Image = CType(resources.GetObject("LabelX11.Image"), System.Drawing.Image)
        Me.LabelX11.Location = New System.Drawing.Point(398, 219)
        Me.LabelX11.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.PaddingRight = 2
        Me.LabelX11.Size = New System.Drawing.Size(138, 26)
        Me.LabelX11.TabIndex = 184
        Me.LabelX11.Text = "Cellulare"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX10.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX10.Image = CType(resources.GetObject("LabelX10.Image"), System.Drawing.Image)
        Me.LabelX10.Location = New System.Drawing.Point(0, 221)
        Me.LabelX10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.PaddingRight = 2
        Me.LabelX10.Size = New System.Drawing.Size(138, 22)
        Me.LabelX10.TabIndex = 183
        Me.LabelX10.Text = "Telefono"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_Email
        '
        Me.Text_Email.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Email.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Email.Border.Class = "TextBoxBorder"
        Me.Text_Email.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Email.ButtonCustom.Image = CType(resources.GetObject("Text_Email.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Email.ButtonCustom.Tooltip = ""
        Me.Text_Email.ButtonCustom.Visible = True
        Me.Text_Email.ButtonCustom2.Tooltip = ""
        Me.Text_Email.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Email.FocusHighlightEnabled = True
        Me.Text_Email.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Email.ForeColor = System.Drawing.Color.Black
        Me.Text_Email.HideSelection = False
        Me.Text_Email.Location = New System.Drawing.Point(146, 249)
        Me.Text_Email.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Email.MaxLength = 100
        Me.Text_Email.Name = "Text_Email"
        Me.Text_Email.Size = New System.Drawing.Size(617, 26)
        Me.Text_Email.TabIndex = 11
        Me.Text_Email.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Email.WatermarkText = "Inserire indirizzi Emai (in caso di piu indirizzi dividerli con la VIRGOLA)"
        '
        'Text_iNDIRIZZO
        '
        Me.Text_iNDIRIZZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_iNDIRIZZO.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_iNDIRIZZO.Border.Class = "TextBoxBorder"
        Me.Text_iNDIRIZZO.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_iNDIRIZZO.ButtonCustom.Image = CType(resources.GetObject("Text_iNDIRIZZO.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_iNDIRIZZO.ButtonCustom.Tooltip = ""
        Me.Text_iNDIRIZZO.ButtonCustom.Visible = True
        Me.Text_iNDIRIZZO.ButtonCustom2.Tooltip = ""
        Me.Text_iNDIRIZZO.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_iNDIRIZZO.DisabledBackColor = System.Drawing.Color.White
        Me.Text_iNDIRIZZO.FocusHighlightEnabled = True
        Me.Text_iNDIRIZZO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_iNDIRIZZO.ForeColor = System.Drawing.Color.Black
        Me.Text_iNDIRIZZO.HideSelection = False
        Me.Text_iNDIRIZZO.Location = New System.Drawing.Point(146, 127)
        Me.Text_iNDIRIZZO.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_iNDIRIZZO.Name = "Text_iNDIRIZZO"
        Me.Text_iNDIRIZZO.Size = New System.Drawing.Size(617, 26)
        Me.Text_iNDIRIZZO.TabIndex = 5
        Me.Text_iNDIRIZZO.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_iNDIRIZZO.WatermarkText = "inserire indirizzo di riferimento"
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX8.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX8.Image = CType(resources.GetObject("LabelX8.Image"), System.Drawing.Image)
        Me.LabelX8.Location = New System.Drawing.Point(0, 129)
        Me.LabelX8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.PaddingRight = 2
        Me.LabelX8.Size = New System.Drawing.Size(138, 22)
        Me.LabelX8.TabIndex = 188
        Me.LabelX8.Text = "Indirizzo"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_Cap
        '
        Me.Text_Cap.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Cap.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Cap.Border.Class = "TextBoxBorder"
        Me.Text_Cap.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Cap.ButtonCustom.Image = CType(resources.GetObject("Text_Cap.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Cap.ButtonCustom.Tooltip = ""
        Me.Text_Cap.ButtonCustom.Visible = True
        Me.Text_Cap.ButtonCustom2.Tooltip = ""
        Me.Text_Cap.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Cap.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Cap.FocusHighlightEnabled = True
        Me.Text_Cap.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Cap.ForeColor = System.Drawing.Color.Black
        Me.Text_Cap.HideSelection = False
        Me.Text_Cap.Location = New System.Drawing.Point(671, 189)
        Me.Text_Cap.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Cap.MaxLength = 6
        Me.Text_Cap.Name = "Text_Cap"
        Me.Text_Cap.Size = New System.Drawing.Size(92, 26)
        Me.Text_Cap.TabIndex = 8
        Me.Text_Cap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Cap.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Cap.WatermarkText = "C.A.P"
        '
        'LabelX7
        '
        Me.LabelX7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX7.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX7.Image = CType(resources.GetObject("LabelX7.Image"), System.Drawing.Image)
        Me.LabelX7.Location = New System.Drawing.Point(551, 191)
        Me.LabelX7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.PaddingRight = 2
        Me.LabelX7.Size = New System.Drawing.Size(110, 22)
        Me.LabelX7.TabIndex = 194
        Me.LabelX7.Text = "C.A.P"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX6.Image = CType(resources.GetObject("LabelX6.Image"), System.Drawing.Image)
        Me.LabelX6.Location = New System.Drawing.Point(0, 191)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.PaddingRight = 2
        Me.LabelX6.Size = New System.Drawing.Size(138, 22)
        Me.LabelX6.TabIndex = 193
        Me.LabelX6.Text = "Provincia"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_Provincia
        '
        Me.Text_Provincia.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Provincia.Border.Class = "TextBoxBorder"
        Me.Text_Provincia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Provincia.ButtonCustom.Image = CType(resources.GetObject("Text_Provincia.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Provincia.ButtonCustom.Tooltip = ""
        Me.Text_Provincia.ButtonCustom.Visible = True
        Me.Text_Provincia.ButtonCustom2.Tooltip = ""
        Me.Text_Provincia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Provincia.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Provincia.FocusHighlightEnabled = True
        Me.Text_Provincia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Provincia.ForeColor = System.Drawing.Color.Black
        Me.Text_Provincia.HideSelection = False
        Me.Text_Provincia.Location = New System.Drawing.Point(146, 189)
        Me.Text_Provincia.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Provincia.MaxLength = 3
        Me.Text_Provincia.Name = "Text_Provincia"
        Me.Text_Provincia.Size = New System.Drawing.Size(105, 26)
        Me.Text_Provincia.TabIndex = 7
        Me.Text_Provincia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Provincia.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Provincia.WatermarkText = "Provincia"
        '
        'Text_Comune
        '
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
        Me.Text_Comune.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Comune.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Comune.FocusHighlightEnabled = True
        Me.Text_Comune.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Comune.ForeColor = System.Drawing.Color.Black
        Me.Text_Comune.HideSelection = False
        Me.Text_Comune.Location = New System.Drawing.Point(146, 158)
        Me.Text_Comune.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Comune.Name = "Text_Comune"
        Me.Text_Comune.Size = New System.Drawing.Size(617, 26)
        Me.Text_Comune.TabIndex = 6
        Me.Text_Comune.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Comune.WatermarkText = "Ricerca per Denominazione"
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX5.Image = CType(resources.GetObject("LabelX5.Image"), System.Drawing.Image)
        Me.LabelX5.Location = New System.Drawing.Point(0, 160)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.PaddingRight = 2
        Me.LabelX5.Size = New System.Drawing.Size(138, 22)
        Me.LabelX5.TabIndex = 192
        Me.LabelX5.Text = "Comune"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtTelefono2
        '
        Me.TxtTelefono2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTelefono2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtTelefono2.Border.Class = "TextBoxBorder"
        Me.TxtTelefono2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtTelefono2.ButtonCustom.Image = CType(resources.GetObject("TxtTelefono2.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtTelefono2.ButtonCustom.Tooltip = ""
        Me.TxtTelefono2.ButtonCustom.Visible = True
        Me.TxtTelefono2.ButtonCustom2.Tooltip = ""
        Me.TxtTelefono2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTelefono2.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTelefono2.FocusHighlightEnabled = True
        Me.TxtTelefono2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTelefono2.ForeColor = System.Drawing.Color.Black
        Me.TxtTelefono2.HideSelection = False
        Me.TxtTelefono2.Location = New System.Drawing.Point(551, 219)
        Me.TxtTelefono2.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTelefono2.MaxLength = 20
        Me.TxtTelefono2.Name = "TxtTelefono2"
        Me.TxtTelefono2.Size = New System.Drawing.Size(212, 26)
        Me.TxtTelefono2.TabIndex = 10
        Me.TxtTelefono2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtTelefono2.WatermarkColor = System.Drawing.Color.Gray
        '
        'TxtTelefono1
        '
        Me.TxtTelefono1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtTelefono1.Border.Class = "TextBoxBorder"
        Me.TxtTelefono1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtTelefono1.ButtonCustom.Image = CType(resources.GetObject("TxtTelefono1.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtTelefono1.ButtonCustom.Tooltip = ""
        Me.TxtTelefono1.ButtonCustom.Visible = True
        Me.TxtTelefono1.ButtonCustom2.Tooltip = ""
        Me.TxtTelefono1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTelefono1.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTelefono1.FocusHighlightEnabled = True
        Me.TxtTelefono1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTelefono1.ForeColor = System.Drawing.Color.Black
        Me.TxtTelefono1.HideSelection = False
        Me.TxtTelefono1.Location = New System.Drawing.Point(146, 219)
        Me.TxtTelefono1.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtTelefono1.MaxLength = 20
        Me.TxtTelefono1.Name = "TxtTelefono1"
        Me.TxtTelefono1.Size = New System.Drawing.Size(244, 26)
        Me.TxtTelefono1.TabIndex = 9
        Me.TxtTelefono1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtTelefono1.WatermarkColor = System.Drawing.Color.Gray
        '
        'CmdSalva
        '
        Me.CmdSalva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalva.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdSalva.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalva.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.CmdSalva.Image = CType(resources.GetObject("CmdSalva.Image"), System.Drawing.Image)
        Me.CmdSalva.ImageTextSpacing = 10
        Me.CmdSalva.Location = New System.Drawing.Point(612, 462)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(151, 60)
        Me.CmdSalva.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.CmdSalva.TabIndex = 14
        Me.CmdSalva.Text = "SALVA"
        Me.CmdSalva.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmdSalva.TextColor = System.Drawing.Color.Green
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Glow
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 10
        Me.cmdEsci.Location = New System.Drawing.Point(470, 462)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(138, 60)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdEsci.TabIndex = 198
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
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
        Me.Label_Titolo.Location = New System.Drawing.Point(-1, 0)
        Me.Label_Titolo.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_Titolo.Name = "Label_Titolo"
        Me.Label_Titolo.PaddingRight = 2
        Me.Label_Titolo.Size = New System.Drawing.Size(764, 26)
        Me.Label_Titolo.TabIndex = 199
        Me.Label_Titolo.Text = "Inserire Informazioni Professionali rispetto al nominativo. Cliccare Altri Dati p" &
    "er completare "
        Me.Label_Titolo.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'dDatanascita
        '
        Me.dDatanascita.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.dDatanascita.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dDatanascita.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dDatanascita.ButtonClear.Tooltip = ""
        '
        '
        '
        Me.dDatanascita.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.dDatanascita.ButtonCustom2.Tooltip = ""
        Me.dDatanascita.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dDatanascita.ButtonDropDown.Tooltip = ""
        Me.dDatanascita.ButtonDropDown.Visible = True
        Me.dDatanascita.ButtonFreeText.Tooltip = ""
        Me.dDatanascita.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dDatanascita.IsPopupCalendarOpen = False
        Me.dDatanascita.Location = New System.Drawing.Point(650, 65)
        '
        '
        '
        Me.dDatanascita.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dDatanascita.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dDatanascita.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dDatanascita.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dDatanascita.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dDatanascita.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dDatanascita.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dDatanascita.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dDatanascita.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dDatanascita.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dDatanascita.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dDatanascita.MonthCalendar.DisplayMonth = New Date(2017, 6, 1, 0, 0, 0, 0)
        Me.dDatanascita.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.dDatanascita.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.dDatanascita.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.dDatanascita.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.dDatanascita.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dDatanascita.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.dDatanascita.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dDatanascita.MonthCalendar.TodayButtonVisible = True
        Me.dDatanascita.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.dDatanascita.Name = "dDatanascita"
        Me.dDatanascita.Size = New System.Drawing.Size(113, 26)
        Me.dDatanascita.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dDatanascita.TabIndex = 2
        '
        'Line1
        '
        Me.Line1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line1.Location = New System.Drawing.Point(0, 314)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(763, 9)
        Me.Line1.TabIndex = 248
        Me.Line1.Text = "Line1"
        '
        'Line2
        '
        Me.Line2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line2.Location = New System.Drawing.Point(0, 449)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(763, 12)
        Me.Line2.TabIndex = 249
        Me.Line2.Text = "Line2"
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
        Me.LabelX3.Location = New System.Drawing.Point(-1, 330)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 2
        Me.LabelX3.Size = New System.Drawing.Size(764, 25)
        Me.LabelX3.TabIndex = 250
        Me.LabelX3.Text = "DATI DI ACCESSO SUB AGENTE "
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(-1, 363)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 2
        Me.LabelX4.Size = New System.Drawing.Size(138, 22)
        Me.LabelX4.TabIndex = 251
        Me.LabelX4.Text = "Nome Utente"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX9.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX9.Image = CType(resources.GetObject("LabelX9.Image"), System.Drawing.Image)
        Me.LabelX9.Location = New System.Drawing.Point(0, 394)
        Me.LabelX9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.PaddingRight = 2
        Me.LabelX9.Size = New System.Drawing.Size(138, 22)
        Me.LabelX9.TabIndex = 252
        Me.LabelX9.Text = "Password"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txt_User
        '
        Me.txt_User.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_User.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_User.Border.Class = "TextBoxBorder"
        Me.txt_User.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_User.ButtonCustom.Image = CType(resources.GetObject("txt_User.ButtonCustom.Image"), System.Drawing.Image)
        Me.txt_User.ButtonCustom.Tooltip = ""
        Me.txt_User.ButtonCustom.Visible = True
        Me.txt_User.ButtonCustom2.Tooltip = ""
        Me.txt_User.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_User.DisabledBackColor = System.Drawing.Color.White
        Me.txt_User.FocusHighlightEnabled = True
        Me.txt_User.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_User.ForeColor = System.Drawing.Color.Black
        Me.txt_User.HideSelection = False
        Me.txt_User.Location = New System.Drawing.Point(146, 364)
        Me.txt_User.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_User.Name = "txt_User"
        Me.txt_User.Size = New System.Drawing.Size(244, 26)
        Me.txt_User.TabIndex = 12
        Me.txt_User.WatermarkColor = System.Drawing.Color.Gray
        Me.txt_User.WatermarkText = "Nome Utente"
        '
        'txt_Password
        '
        Me.txt_Password.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Password.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_Password.Border.Class = "TextBoxBorder"
        Me.txt_Password.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Password.ButtonCustom.Image = CType(resources.GetObject("txt_Password.ButtonCustom.Image"), System.Drawing.Image)
        Me.txt_Password.ButtonCustom.Tooltip = ""
        Me.txt_Password.ButtonCustom.Visible = True
        Me.txt_Password.ButtonCustom2.Tooltip = ""
        Me.txt_Password.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_Password.DisabledBackColor = System.Drawing.Color.White
        Me.txt_Password.FocusHighlightEnabled = True
        Me.txt_Password.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Password.ForeColor = System.Drawing.Color.Black
        Me.txt_Password.HideSelection = False
        Me.txt_Password.Location = New System.Drawing.Point(146, 394)
        Me.txt_Password.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Password.Name = "txt_Password"
        Me.txt_Password.Size = New System.Drawing.Size(244, 26)
        Me.txt_Password.TabIndex = 13
        Me.txt_Password.WatermarkColor = System.Drawing.Color.Gray
        Me.txt_Password.WatermarkText = "Password"
        '
        'Label_DataLogin
        '
        Me.Label_DataLogin.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_DataLogin.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_DataLogin.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DataLogin.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_DataLogin.Image = CType(resources.GetObject("Label_DataLogin.Image"), System.Drawing.Image)
        Me.Label_DataLogin.Location = New System.Drawing.Point(470, 363)
        Me.Label_DataLogin.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_DataLogin.Name = "Label_DataLogin"
        Me.Label_DataLogin.PaddingRight = 2
        Me.Label_DataLogin.Size = New System.Drawing.Size(293, 22)
        Me.Label_DataLogin.TabIndex = 255
        Me.Label_DataLogin.Text = "Data Ultimo Log-In :"
        Me.Label_DataLogin.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Label_DataLogout
        '
        Me.Label_DataLogout.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_DataLogout.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_DataLogout.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DataLogout.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_DataLogout.Image = CType(resources.GetObject("Label_DataLogout.Image"), System.Drawing.Image)
        Me.Label_DataLogout.Location = New System.Drawing.Point(470, 393)
        Me.Label_DataLogout.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_DataLogout.Name = "Label_DataLogout"
        Me.Label_DataLogout.PaddingRight = 2
        Me.Label_DataLogout.Size = New System.Drawing.Size(293, 22)
        Me.Label_DataLogout.TabIndex = 256
        Me.Label_DataLogout.Text = "Data Ultimo Log-Out :"
        Me.Label_DataLogout.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cK_ATTIVA_SCADENZA_PASSWORD
        '
        '
        '
        '
        Me.cK_ATTIVA_SCADENZA_PASSWORD.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cK_ATTIVA_SCADENZA_PASSWORD.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.cK_ATTIVA_SCADENZA_PASSWORD.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cK_ATTIVA_SCADENZA_PASSWORD.Location = New System.Drawing.Point(0, 424)
        Me.cK_ATTIVA_SCADENZA_PASSWORD.Name = "cK_ATTIVA_SCADENZA_PASSWORD"
        Me.cK_ATTIVA_SCADENZA_PASSWORD.Size = New System.Drawing.Size(271, 23)
        Me.cK_ATTIVA_SCADENZA_PASSWORD.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cK_ATTIVA_SCADENZA_PASSWORD.TabIndex = 257
        Me.cK_ATTIVA_SCADENZA_PASSWORD.Text = "ATTIVA SCADENZA PASSWORD"
        Me.cK_ATTIVA_SCADENZA_PASSWORD.TextColor = System.Drawing.Color.Red
        '
        'ddataScadenzaPwd
        '
        '
        '
        '
        Me.ddataScadenzaPwd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.ddataScadenzaPwd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ddataScadenzaPwd.ButtonClear.Tooltip = ""
        '
        '
        '
        Me.ddataScadenzaPwd.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.ddataScadenzaPwd.ButtonCustom2.Tooltip = ""
        Me.ddataScadenzaPwd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.ddataScadenzaPwd.ButtonDropDown.Tooltip = ""
        Me.ddataScadenzaPwd.ButtonDropDown.Visible = True
        Me.ddataScadenzaPwd.ButtonFreeText.Tooltip = ""
        Me.ddataScadenzaPwd.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddataScadenzaPwd.IsPopupCalendarOpen = False
        Me.ddataScadenzaPwd.Location = New System.Drawing.Point(277, 424)
        '
        '
        '
        Me.ddataScadenzaPwd.MonthCalendar.AnnuallyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.ddataScadenzaPwd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ddataScadenzaPwd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.ddataScadenzaPwd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.ddataScadenzaPwd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.ddataScadenzaPwd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.ddataScadenzaPwd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.ddataScadenzaPwd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ddataScadenzaPwd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.ddataScadenzaPwd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.ddataScadenzaPwd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ddataScadenzaPwd.MonthCalendar.DisplayMonth = New Date(2017, 6, 1, 0, 0, 0, 0)
        Me.ddataScadenzaPwd.MonthCalendar.FirstDayOfWeek = System.DayOfWeek.Monday
        Me.ddataScadenzaPwd.MonthCalendar.MarkedDates = New Date(-1) {}
        Me.ddataScadenzaPwd.MonthCalendar.MonthlyMarkedDates = New Date(-1) {}
        '
        '
        '
        Me.ddataScadenzaPwd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.ddataScadenzaPwd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.ddataScadenzaPwd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.ddataScadenzaPwd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ddataScadenzaPwd.MonthCalendar.TodayButtonVisible = True
        Me.ddataScadenzaPwd.MonthCalendar.WeeklyMarkedDays = New System.DayOfWeek(-1) {}
        Me.ddataScadenzaPwd.Name = "ddataScadenzaPwd"
        Me.ddataScadenzaPwd.Size = New System.Drawing.Size(113, 26)
        Me.ddataScadenzaPwd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ddataScadenzaPwd.TabIndex = 258
        '
        'Label_UtenteLoggato
        '
        Me.Label_UtenteLoggato.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_UtenteLoggato.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_UtenteLoggato.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_UtenteLoggato.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_UtenteLoggato.Image = CType(resources.GetObject("Label_UtenteLoggato.Image"), System.Drawing.Image)
        Me.Label_UtenteLoggato.Location = New System.Drawing.Point(470, 424)
        Me.Label_UtenteLoggato.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_UtenteLoggato.Name = "Label_UtenteLoggato"
        Me.Label_UtenteLoggato.PaddingRight = 2
        Me.Label_UtenteLoggato.Size = New System.Drawing.Size(293, 22)
        Me.Label_UtenteLoggato.TabIndex = 259
        Me.Label_UtenteLoggato.Text = "Utente Loggato :"
        Me.Label_UtenteLoggato.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'CK_UTENTE_STORICIZZATO
        '
        '
        '
        '
        Me.CK_UTENTE_STORICIZZATO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_UTENTE_STORICIZZATO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_UTENTE_STORICIZZATO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_UTENTE_STORICIZZATO.Location = New System.Drawing.Point(529, 290)
        Me.CK_UTENTE_STORICIZZATO.Name = "CK_UTENTE_STORICIZZATO"
        Me.CK_UTENTE_STORICIZZATO.Size = New System.Drawing.Size(234, 21)
        Me.CK_UTENTE_STORICIZZATO.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CK_UTENTE_STORICIZZATO.TabIndex = 260
        Me.CK_UTENTE_STORICIZZATO.Text = "SUB AGENTE STORICIZZATO"
        Me.CK_UTENTE_STORICIZZATO.TextColor = System.Drawing.Color.Red
        '
        'LabelX13
        '
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX13.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX13.Image = CType(resources.GetObject("LabelX13.Image"), System.Drawing.Image)
        Me.LabelX13.Location = New System.Drawing.Point(0, 98)
        Me.LabelX13.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.PaddingRight = 2
        Me.LabelX13.Size = New System.Drawing.Size(138, 22)
        Me.LabelX13.TabIndex = 261
        Me.LabelX13.Text = "Codice Fiscale"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txt_CodFis
        '
        Me.txt_CodFis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_CodFis.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_CodFis.Border.Class = "TextBoxBorder"
        Me.txt_CodFis.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_CodFis.ButtonCustom.Image = CType(resources.GetObject("txt_CodFis.ButtonCustom.Image"), System.Drawing.Image)
        Me.txt_CodFis.ButtonCustom.Tooltip = ""
        Me.txt_CodFis.ButtonCustom.Visible = True
        Me.txt_CodFis.ButtonCustom2.Tooltip = ""
        Me.txt_CodFis.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_CodFis.DisabledBackColor = System.Drawing.Color.White
        Me.txt_CodFis.FocusHighlightEnabled = True
        Me.txt_CodFis.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_CodFis.ForeColor = System.Drawing.Color.Black
        Me.txt_CodFis.HideSelection = False
        Me.txt_CodFis.Location = New System.Drawing.Point(146, 96)
        Me.txt_CodFis.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_CodFis.MaxLength = 16
        Me.txt_CodFis.Name = "txt_CodFis"
        Me.txt_CodFis.Size = New System.Drawing.Size(244, 26)
        Me.txt_CodFis.TabIndex = 3
        Me.txt_CodFis.WatermarkColor = System.Drawing.Color.Gray
        Me.txt_CodFis.WatermarkText = "Inserire Codice Fiscale"
        '
        'LabelX14
        '
        Me.LabelX14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX14.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX14.Image = CType(resources.GetObject("LabelX14.Image"), System.Drawing.Image)
        Me.LabelX14.Location = New System.Drawing.Point(398, 98)
        Me.LabelX14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.PaddingRight = 2
        Me.LabelX14.Size = New System.Drawing.Size(138, 22)
        Me.LabelX14.TabIndex = 263
        Me.LabelX14.Text = "Partita Iva"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txt_ParitaIva
        '
        Me.txt_ParitaIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_ParitaIva.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txt_ParitaIva.Border.Class = "TextBoxBorder"
        Me.txt_ParitaIva.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_ParitaIva.ButtonCustom.Image = CType(resources.GetObject("txt_ParitaIva.ButtonCustom.Image"), System.Drawing.Image)
        Me.txt_ParitaIva.ButtonCustom.Tooltip = ""
        Me.txt_ParitaIva.ButtonCustom.Visible = True
        Me.txt_ParitaIva.ButtonCustom2.Tooltip = ""
        Me.txt_ParitaIva.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_ParitaIva.DisabledBackColor = System.Drawing.Color.White
        Me.txt_ParitaIva.FocusHighlightEnabled = True
        Me.txt_ParitaIva.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ParitaIva.ForeColor = System.Drawing.Color.Black
        Me.txt_ParitaIva.HideSelection = False
        Me.txt_ParitaIva.Location = New System.Drawing.Point(544, 96)
        Me.txt_ParitaIva.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_ParitaIva.MaxLength = 23
        Me.txt_ParitaIva.Name = "txt_ParitaIva"
        Me.txt_ParitaIva.Size = New System.Drawing.Size(219, 26)
        Me.txt_ParitaIva.TabIndex = 4
        Me.txt_ParitaIva.WatermarkColor = System.Drawing.Color.Gray
        Me.txt_ParitaIva.WatermarkText = "inserire Partita Iva"
        '
        'LabelX15
        '
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX15.ForeColor = System.Drawing.Color.Navy
        Me.LabelX15.Image = CType(resources.GetObject("LabelX15.Image"), System.Drawing.Image)
        Me.LabelX15.Location = New System.Drawing.Point(0, 289)
        Me.LabelX15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.PaddingRight = 2
        Me.LabelX15.Size = New System.Drawing.Size(174, 22)
        Me.LabelX15.TabIndex = 264
        Me.LabelX15.Text = "TESSERA ALNEREL"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lbl_NUMTESSERA
        '
        Me.lbl_NUMTESSERA.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.lbl_NUMTESSERA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lbl_NUMTESSERA.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NUMTESSERA.ForeColor = System.Drawing.Color.Navy
        Me.lbl_NUMTESSERA.ImageTextSpacing = 5
        Me.lbl_NUMTESSERA.Location = New System.Drawing.Point(182, 289)
        Me.lbl_NUMTESSERA.Margin = New System.Windows.Forms.Padding(4)
        Me.lbl_NUMTESSERA.Name = "lbl_NUMTESSERA"
        Me.lbl_NUMTESSERA.PaddingRight = 2
        Me.lbl_NUMTESSERA.Size = New System.Drawing.Size(89, 22)
        Me.lbl_NUMTESSERA.TabIndex = 265
        Me.lbl_NUMTESSERA.Text = "---"
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'Frm_Anagrafica_SubAgente_Add
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(768, 523)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_NUMTESSERA)
        Me.Controls.Add(Me.LabelX15)
        Me.Controls.Add(Me.txt_ParitaIva)
        Me.Controls.Add(Me.LabelX14)
        Me.Controls.Add(Me.txt_CodFis)
        Me.Controls.Add(Me.LabelX13)
        Me.Controls.Add(Me.CK_UTENTE_STORICIZZATO)
        Me.Controls.Add(Me.Label_UtenteLoggato)
        Me.Controls.Add(Me.ddataScadenzaPwd)
        Me.Controls.Add(Me.cK_ATTIVA_SCADENZA_PASSWORD)
        Me.Controls.Add(Me.Label_DataLogout)
        Me.Controls.Add(Me.Label_DataLogin)
        Me.Controls.Add(Me.txt_Password)
        Me.Controls.Add(Me.txt_User)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.dDatanascita)
        Me.Controls.Add(Me.Label_Titolo)
        Me.Controls.Add(Me.CmdSalva)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.TxtTelefono2)
        Me.Controls.Add(Me.TxtTelefono1)
        Me.Controls.Add(Me.Text_Cap)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.Text_Provincia)
        Me.Controls.Add(Me.Text_Comune)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.Text_iNDIRIZZO)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.Text_Email)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txt_Nome)
        Me.Controls.Add(Me.Txt_cognome)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.Label_RicercaProvincia)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Anagrafica_SubAgente_Add"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MetroForm"
        CType(Me.dDatanascita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddataScadenzaPwd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_RicercaProvincia As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_cognome As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Nome As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Text_Email As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Text_iNDIRIZZO As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Text_Cap As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Text_Provincia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Text_Comune As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTelefono2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtTelefono1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CmdSalva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label_Titolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents dDatanascita As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents Line2 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txt_User As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Password As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label_DataLogin As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_DataLogout As DevComponents.DotNetBar.LabelX
    Friend WithEvents cK_ATTIVA_SCADENZA_PASSWORD As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ddataScadenzaPwd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Label_UtenteLoggato As DevComponents.DotNetBar.LabelX
    Friend WithEvents CK_UTENTE_STORICIZZATO As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txt_CodFis As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_ParitaIva As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_NUMTESSERA As DevComponents.DotNetBar.LabelX
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
