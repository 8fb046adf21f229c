<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Modifica_SediScolastiche
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Modifica_SediScolastiche))
        Me.Labelinfo = New DevComponents.DotNetBar.LabelX()
        Me.labelTitolo = New DevComponents.DotNetBar.LabelX()
        Me.labelUnitaMisuraBase = New DevComponents.DotNetBar.LabelX()
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.txtCodSede = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtnomeSede = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtIndirizzo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtCap = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtComune = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtProvincia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtTelefono1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtTelefono2 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtFax = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtnoteStampa = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtnoteIntarne = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtSantoPatrono = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.Txt_EmailIst = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlDatianagrafici = New DevComponents.DotNetBar.TabControlPanel()
        Me.TxtSitoInternet = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.Txt_Email = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.LabelX24 = New DevComponents.DotNetBar.LabelX()
        Me.ck_foglioScuola = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtPomeeriggioAlle_Intervallo = New System.Windows.Forms.MaskedTextBox()
        Me.txtPomeriggioDalle_Intervallo = New System.Windows.Forms.MaskedTextBox()
        Me.txtMattinoAlle_intervallo = New System.Windows.Forms.MaskedTextBox()
        Me.TxtMattinoDalle_INTERVALLO = New System.Windows.Forms.MaskedTextBox()
        Me.txtPomeeriggioAlle = New System.Windows.Forms.MaskedTextBox()
        Me.txtPomeriggioDalle = New System.Windows.Forms.MaskedTextBox()
        Me.txtMattinoAlle = New System.Windows.Forms.MaskedTextBox()
        Me.TxtMattinoDalle = New System.Windows.Forms.MaskedTextBox()
        Me.ck_ScuolaStatale = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX20 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX21 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX19 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX18 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.Ck_sabatoChiuso = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.CK_SEGGIO = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TxtBibbliotecario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtVicePreside = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.Txt_Preside = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Label_RicercaProvincia = New DevComponents.DotNetBar.LabelX()
        Me.LINE_personaleATA = New DevComponents.DotNetBar.Controls.Line()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.LabelX23 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX22 = New DevComponents.DotNetBar.LabelX()
        Me.Tab_Note = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.TabItemPreside = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.LABEL_PER_ALNEREL = New DevComponents.DotNetBar.LabelX()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.Line2 = New DevComponents.DotNetBar.Controls.Line()
        Me.LABEL_PER_USOINTERNO = New DevComponents.DotNetBar.LabelX()
        Me.utoolBar = New CALRIRIA.ObtaFen.UcToolBarSalvaEsci()
        Me.UctoolBarClassica1 = New CALRIRIA.ObtaFen.UctoolBarClassica()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlDatianagrafici.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Labelinfo
        '
        Me.Labelinfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Labelinfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Labelinfo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Labelinfo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.Labelinfo.BackgroundStyle.BorderBottomWidth = 1
        Me.Labelinfo.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Labelinfo.BackgroundStyle.BorderTopColor = System.Drawing.Color.DarkGreen
        Me.Labelinfo.BackgroundStyle.BorderTopWidth = 5
        Me.Labelinfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Labelinfo.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinfo.ForeColor = System.Drawing.Color.Black
        Me.Labelinfo.Image = CType(resources.GetObject("Labelinfo.Image"), System.Drawing.Image)
        Me.Labelinfo.Location = New System.Drawing.Point(0, 0)
        Me.Labelinfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Labelinfo.Name = "Labelinfo"
        Me.Labelinfo.Size = New System.Drawing.Size(866, 44)
        Me.Labelinfo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Labelinfo.TabIndex = 248
        Me.Labelinfo.Text = "SEDI SCOLASTICHE"
        '
        'labelTitolo
        '
        Me.labelTitolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelTitolo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.labelTitolo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.labelTitolo.BackgroundStyle.BorderBottomWidth = 1
        Me.labelTitolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelTitolo.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTitolo.ForeColor = System.Drawing.Color.Navy
        Me.labelTitolo.Image = CType(resources.GetObject("labelTitolo.Image"), System.Drawing.Image)
        Me.labelTitolo.Location = New System.Drawing.Point(0, 51)
        Me.labelTitolo.Margin = New System.Windows.Forms.Padding(4)
        Me.labelTitolo.Name = "labelTitolo"
        Me.labelTitolo.Size = New System.Drawing.Size(1005, 28)
        Me.labelTitolo.TabIndex = 249
        Me.labelTitolo.Text = "Dati Generali"
        '
        'labelUnitaMisuraBase
        '
        Me.labelUnitaMisuraBase.BackColor = System.Drawing.Color.Transparent
        Me.labelUnitaMisuraBase.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelUnitaMisuraBase.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelUnitaMisuraBase.ForeColor = System.Drawing.Color.Green
        Me.labelUnitaMisuraBase.Image = CType(resources.GetObject("labelUnitaMisuraBase.Image"), System.Drawing.Image)
        Me.labelUnitaMisuraBase.Location = New System.Drawing.Point(0, 87)
        Me.labelUnitaMisuraBase.Margin = New System.Windows.Forms.Padding(4)
        Me.labelUnitaMisuraBase.Name = "labelUnitaMisuraBase"
        Me.labelUnitaMisuraBase.Size = New System.Drawing.Size(180, 22)
        Me.labelUnitaMisuraBase.TabIndex = 250
        Me.labelUnitaMisuraBase.Text = "Codice Sede"
        '
        'highlighter1
        '
        Me.highlighter1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'txtCodSede
        '
        Me.txtCodSede.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCodSede.Border.Class = "TextBoxBorder"
        Me.txtCodSede.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodSede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodSede.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodSede.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodSede.ForeColor = System.Drawing.Color.Black
        Me.txtCodSede.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.txtCodSede, True)
        Me.txtCodSede.Location = New System.Drawing.Point(0, 108)
        Me.txtCodSede.MaxLength = 10
        Me.txtCodSede.Name = "txtCodSede"
        Me.txtCodSede.PreventEnterBeep = True
        Me.txtCodSede.Size = New System.Drawing.Size(180, 26)
        Me.txtCodSede.TabIndex = 1
        Me.txtCodSede.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtnomeSede
        '
        Me.TxtnomeSede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtnomeSede.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtnomeSede.Border.Class = "TextBoxBorder"
        Me.TxtnomeSede.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtnomeSede.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtnomeSede.DisabledBackColor = System.Drawing.Color.White
        Me.TxtnomeSede.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtnomeSede.ForeColor = System.Drawing.Color.Black
        Me.TxtnomeSede.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.TxtnomeSede, True)
        Me.TxtnomeSede.Location = New System.Drawing.Point(188, 108)
        Me.TxtnomeSede.MaxLength = 50
        Me.TxtnomeSede.Name = "TxtnomeSede"
        Me.TxtnomeSede.PreventEnterBeep = True
        Me.TxtnomeSede.Size = New System.Drawing.Size(817, 26)
        Me.TxtnomeSede.TabIndex = 2
        '
        'TxtIndirizzo
        '
        Me.TxtIndirizzo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtIndirizzo.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtIndirizzo.Border.Class = "TextBoxBorder"
        Me.TxtIndirizzo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtIndirizzo.ButtonCustom.Image = CType(resources.GetObject("TxtIndirizzo.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtIndirizzo.ButtonCustom.Visible = True
        Me.TxtIndirizzo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIndirizzo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIndirizzo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtIndirizzo.ForeColor = System.Drawing.Color.Black
        Me.TxtIndirizzo.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.TxtIndirizzo, True)
        Me.TxtIndirizzo.Location = New System.Drawing.Point(0, 165)
        Me.TxtIndirizzo.MaxLength = 55
        Me.TxtIndirizzo.Name = "TxtIndirizzo"
        Me.TxtIndirizzo.PreventEnterBeep = True
        Me.TxtIndirizzo.Size = New System.Drawing.Size(1005, 26)
        Me.TxtIndirizzo.TabIndex = 3
        '
        'txtCap
        '
        Me.txtCap.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCap.Border.Class = "TextBoxBorder"
        Me.txtCap.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCap.ButtonCustom.Image = CType(resources.GetObject("txtCap.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtCap.ButtonCustom.Visible = True
        Me.txtCap.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCap.DisabledBackColor = System.Drawing.Color.White
        Me.txtCap.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCap.ForeColor = System.Drawing.Color.Black
        Me.txtCap.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.txtCap, True)
        Me.txtCap.Location = New System.Drawing.Point(0, 218)
        Me.txtCap.MaxLength = 55
        Me.txtCap.Name = "txtCap"
        Me.txtCap.PreventEnterBeep = True
        Me.txtCap.Size = New System.Drawing.Size(180, 26)
        Me.txtCap.TabIndex = 256
        '
        'TxtComune
        '
        Me.TxtComune.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtComune.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtComune.Border.Class = "TextBoxBorder"
        Me.TxtComune.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtComune.ButtonCustom.Image = CType(resources.GetObject("TxtComune.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtComune.ButtonCustom.Visible = True
        Me.TxtComune.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComune.DisabledBackColor = System.Drawing.Color.White
        Me.TxtComune.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComune.ForeColor = System.Drawing.Color.Black
        Me.TxtComune.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.TxtComune, True)
        Me.TxtComune.Location = New System.Drawing.Point(188, 218)
        Me.TxtComune.MaxLength = 55
        Me.TxtComune.Name = "TxtComune"
        Me.TxtComune.PreventEnterBeep = True
        Me.TxtComune.Size = New System.Drawing.Size(716, 26)
        Me.TxtComune.TabIndex = 257
        '
        'TxtProvincia
        '
        Me.TxtProvincia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtProvincia.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtProvincia.Border.Class = "TextBoxBorder"
        Me.TxtProvincia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtProvincia.ButtonCustom.Image = CType(resources.GetObject("TxtProvincia.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtProvincia.ButtonCustom.Visible = True
        Me.TxtProvincia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtProvincia.DisabledBackColor = System.Drawing.Color.White
        Me.TxtProvincia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtProvincia.ForeColor = System.Drawing.Color.Black
        Me.TxtProvincia.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.TxtProvincia, True)
        Me.TxtProvincia.Location = New System.Drawing.Point(912, 218)
        Me.TxtProvincia.MaxLength = 55
        Me.TxtProvincia.Name = "TxtProvincia"
        Me.TxtProvincia.PreventEnterBeep = True
        Me.TxtProvincia.Size = New System.Drawing.Size(95, 26)
        Me.TxtProvincia.TabIndex = 260
        '
        'txtTelefono1
        '
        Me.txtTelefono1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtTelefono1.Border.Class = "TextBoxBorder"
        Me.txtTelefono1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTelefono1.ButtonCustom.Image = CType(resources.GetObject("txtTelefono1.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtTelefono1.ButtonCustom.Visible = True
        Me.txtTelefono1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelefono1.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono1.ForeColor = System.Drawing.Color.Black
        Me.txtTelefono1.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.txtTelefono1, True)
        Me.txtTelefono1.Location = New System.Drawing.Point(12, 24)
        Me.txtTelefono1.MaxLength = 55
        Me.txtTelefono1.Name = "txtTelefono1"
        Me.txtTelefono1.PreventEnterBeep = True
        Me.txtTelefono1.Size = New System.Drawing.Size(251, 26)
        Me.txtTelefono1.TabIndex = 262
        '
        'txtTelefono2
        '
        Me.txtTelefono2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtTelefono2.Border.Class = "TextBoxBorder"
        Me.txtTelefono2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtTelefono2.ButtonCustom.Image = CType(resources.GetObject("txtTelefono2.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtTelefono2.ButtonCustom.Visible = True
        Me.txtTelefono2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTelefono2.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefono2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono2.ForeColor = System.Drawing.Color.Black
        Me.txtTelefono2.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.txtTelefono2, True)
        Me.txtTelefono2.Location = New System.Drawing.Point(12, 80)
        Me.txtTelefono2.MaxLength = 55
        Me.txtTelefono2.Name = "txtTelefono2"
        Me.txtTelefono2.PreventEnterBeep = True
        Me.txtTelefono2.Size = New System.Drawing.Size(251, 26)
        Me.txtTelefono2.TabIndex = 264
        '
        'txtFax
        '
        Me.txtFax.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtFax.Border.Class = "TextBoxBorder"
        Me.txtFax.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtFax.ButtonCustom.Image = CType(resources.GetObject("txtFax.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtFax.ButtonCustom.Visible = True
        Me.txtFax.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtFax.DisabledBackColor = System.Drawing.Color.White
        Me.txtFax.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.ForeColor = System.Drawing.Color.Black
        Me.txtFax.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.txtFax, True)
        Me.txtFax.Location = New System.Drawing.Point(11, 137)
        Me.txtFax.MaxLength = 55
        Me.txtFax.Name = "txtFax"
        Me.txtFax.PreventEnterBeep = True
        Me.txtFax.Size = New System.Drawing.Size(252, 26)
        Me.txtFax.TabIndex = 266
        '
        'txtnoteStampa
        '
        Me.txtnoteStampa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtnoteStampa.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtnoteStampa.Border.Class = "TextBoxBorder"
        Me.txtnoteStampa.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtnoteStampa.ButtonCustom.Image = CType(resources.GetObject("txtnoteStampa.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtnoteStampa.ButtonCustom.Visible = True
        Me.txtnoteStampa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtnoteStampa.DisabledBackColor = System.Drawing.Color.White
        Me.txtnoteStampa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnoteStampa.ForeColor = System.Drawing.Color.Black
        Me.txtnoteStampa.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.txtnoteStampa, True)
        Me.txtnoteStampa.Location = New System.Drawing.Point(5, 34)
        Me.txtnoteStampa.MaxLength = 250
        Me.txtnoteStampa.Multiline = True
        Me.txtnoteStampa.Name = "txtnoteStampa"
        Me.txtnoteStampa.PreventEnterBeep = True
        Me.txtnoteStampa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtnoteStampa.Size = New System.Drawing.Size(1000, 75)
        Me.txtnoteStampa.TabIndex = 249
        '
        'TxtnoteIntarne
        '
        Me.TxtnoteIntarne.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtnoteIntarne.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtnoteIntarne.Border.Class = "TextBoxBorder"
        Me.TxtnoteIntarne.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtnoteIntarne.ButtonCustom.Image = CType(resources.GetObject("TxtnoteIntarne.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtnoteIntarne.ButtonCustom.Visible = True
        Me.TxtnoteIntarne.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtnoteIntarne.DisabledBackColor = System.Drawing.Color.White
        Me.TxtnoteIntarne.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtnoteIntarne.ForeColor = System.Drawing.Color.Black
        Me.TxtnoteIntarne.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.TxtnoteIntarne, True)
        Me.TxtnoteIntarne.Location = New System.Drawing.Point(5, 145)
        Me.TxtnoteIntarne.MaxLength = 250
        Me.TxtnoteIntarne.Multiline = True
        Me.TxtnoteIntarne.Name = "TxtnoteIntarne"
        Me.TxtnoteIntarne.PreventEnterBeep = True
        Me.TxtnoteIntarne.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtnoteIntarne.Size = New System.Drawing.Size(1000, 178)
        Me.TxtnoteIntarne.TabIndex = 251
        '
        'TxtSantoPatrono
        '
        Me.TxtSantoPatrono.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtSantoPatrono.Border.Class = "TextBoxBorder"
        Me.TxtSantoPatrono.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtSantoPatrono.ButtonCustom.Image = CType(resources.GetObject("TxtSantoPatrono.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtSantoPatrono.ButtonCustom.Visible = True
        Me.TxtSantoPatrono.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSantoPatrono.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSantoPatrono.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSantoPatrono.ForeColor = System.Drawing.Color.Black
        Me.TxtSantoPatrono.HideSelection = False
        Me.highlighter1.SetHighlightOnFocus(Me.TxtSantoPatrono, True)
        Me.TxtSantoPatrono.Location = New System.Drawing.Point(164, 144)
        Me.TxtSantoPatrono.MaxLength = 4
        Me.TxtSantoPatrono.Name = "TxtSantoPatrono"
        Me.TxtSantoPatrono.PreventEnterBeep = True
        Me.TxtSantoPatrono.Size = New System.Drawing.Size(117, 26)
        Me.TxtSantoPatrono.TabIndex = 4
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Green
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(188, 87)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(180, 22)
        Me.LabelX1.TabIndex = 252
        Me.LabelX1.Text = "Nome Sede"
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Green
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(0, 141)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(180, 22)
        Me.LabelX2.TabIndex = 254
        Me.LabelX2.Text = "Indirizzo"
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Green
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"), System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(0, 198)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(93, 22)
        Me.LabelX3.TabIndex = 255
        Me.LabelX3.Text = "C.A.P."
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Green
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(188, 198)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(93, 22)
        Me.LabelX4.TabIndex = 258
        Me.LabelX4.Text = "Comune"
        '
        'LabelX5
        '
        Me.LabelX5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX5.Image = CType(resources.GetObject("LabelX5.Image"), System.Drawing.Image)
        Me.LabelX5.Location = New System.Drawing.Point(912, 198)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(93, 22)
        Me.LabelX5.TabIndex = 259
        Me.LabelX5.Text = "Province"
        '
        'LabelX10
        '
        Me.LabelX10.BackColor = System.Drawing.Color.Transparent
        Me.LabelX10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX10.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LabelX10.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX10.Image = CType(resources.GetObject("LabelX10.Image"), System.Drawing.Image)
        Me.LabelX10.Location = New System.Drawing.Point(12, 5)
        Me.LabelX10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.PaddingRight = 2
        Me.LabelX10.Size = New System.Drawing.Size(108, 18)
        Me.LabelX10.TabIndex = 261
        Me.LabelX10.Text = "Telefono 1"
        Me.LabelX10.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX6
        '
        Me.LabelX6.BackColor = System.Drawing.Color.Transparent
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LabelX6.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX6.Image = CType(resources.GetObject("LabelX6.Image"), System.Drawing.Image)
        Me.LabelX6.Location = New System.Drawing.Point(11, 58)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.PaddingRight = 2
        Me.LabelX6.Size = New System.Drawing.Size(108, 18)
        Me.LabelX6.TabIndex = 263
        Me.LabelX6.Text = "Telefono 2"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX7
        '
        Me.LabelX7.BackColor = System.Drawing.Color.Transparent
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LabelX7.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX7.Image = CType(resources.GetObject("LabelX7.Image"), System.Drawing.Image)
        Me.LabelX7.Location = New System.Drawing.Point(12, 116)
        Me.LabelX7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.PaddingRight = 2
        Me.LabelX7.Size = New System.Drawing.Size(73, 18)
        Me.LabelX7.TabIndex = 265
        Me.LabelX7.Text = "Fax"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Txt_EmailIst
        '
        Me.Txt_EmailIst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_EmailIst.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txt_EmailIst.Border.Class = "TextBoxBorder"
        Me.Txt_EmailIst.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Txt_EmailIst.ButtonCustom.Image = CType(resources.GetObject("Txt_EmailIst.ButtonCustom.Image"), System.Drawing.Image)
        Me.Txt_EmailIst.ButtonCustom.Visible = True
        Me.Txt_EmailIst.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_EmailIst.DisabledBackColor = System.Drawing.Color.White
        Me.Txt_EmailIst.FocusHighlightEnabled = True
        Me.Txt_EmailIst.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_EmailIst.ForeColor = System.Drawing.Color.Black
        Me.Txt_EmailIst.HideSelection = False
        Me.Txt_EmailIst.Location = New System.Drawing.Point(274, 24)
        Me.Txt_EmailIst.Margin = New System.Windows.Forms.Padding(4)
        Me.Txt_EmailIst.MaxLength = 100
        Me.Txt_EmailIst.Name = "Txt_EmailIst"
        Me.Txt_EmailIst.Size = New System.Drawing.Size(724, 26)
        Me.Txt_EmailIst.TabIndex = 267
        Me.Txt_EmailIst.WatermarkColor = System.Drawing.Color.Gray
        Me.Txt_EmailIst.WatermarkText = "Inserire indirizzi Emai (in caso di piu indirizzi dividerli con la VIRGOLA)"
        '
        'LabelX12
        '
        Me.LabelX12.BackColor = System.Drawing.Color.Transparent
        Me.LabelX12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX12.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LabelX12.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX12.Image = CType(resources.GetObject("LabelX12.Image"), System.Drawing.Image)
        Me.LabelX12.Location = New System.Drawing.Point(274, 5)
        Me.LabelX12.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.PaddingRight = 2
        Me.LabelX12.Size = New System.Drawing.Size(189, 18)
        Me.LabelX12.TabIndex = 268
        Me.LabelX12.Text = "Indirizzo Email Ist."
        Me.LabelX12.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.BackColor = System.Drawing.Color.White
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlDatianagrafici)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ForeColor = System.Drawing.Color.Black
        Me.TabControl1.Location = New System.Drawing.Point(0, 299)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1007, 359)
        Me.TabControl1.Style = DevComponents.DotNetBar.eTabStripStyle.VS2005
        Me.TabControl1.TabIndex = 269
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem1)
        Me.TabControl1.Tabs.Add(Me.TabItem2)
        Me.TabControl1.Tabs.Add(Me.TabItemPreside)
        Me.TabControl1.Tabs.Add(Me.Tab_Note)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlDatianagrafici
        '
        Me.TabControlDatianagrafici.Controls.Add(Me.TxtSitoInternet)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX13)
        Me.TabControlDatianagrafici.Controls.Add(Me.Txt_Email)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX8)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX10)
        Me.TabControlDatianagrafici.Controls.Add(Me.Txt_EmailIst)
        Me.TabControlDatianagrafici.Controls.Add(Me.txtTelefono1)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX12)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX6)
        Me.TabControlDatianagrafici.Controls.Add(Me.txtFax)
        Me.TabControlDatianagrafici.Controls.Add(Me.txtTelefono2)
        Me.TabControlDatianagrafici.Controls.Add(Me.LabelX7)
        Me.TabControlDatianagrafici.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlDatianagrafici.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlDatianagrafici.Location = New System.Drawing.Point(0, 32)
        Me.TabControlDatianagrafici.Name = "TabControlDatianagrafici"
        Me.TabControlDatianagrafici.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlDatianagrafici.Size = New System.Drawing.Size(1007, 327)
        Me.TabControlDatianagrafici.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlDatianagrafici.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlDatianagrafici.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlDatianagrafici.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlDatianagrafici.Style.GradientAngle = 90
        Me.TabControlDatianagrafici.TabIndex = 1
        Me.TabControlDatianagrafici.TabItem = Me.TabItem1
        '
        'TxtSitoInternet
        '
        Me.TxtSitoInternet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSitoInternet.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtSitoInternet.Border.Class = "TextBoxBorder"
        Me.TxtSitoInternet.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtSitoInternet.ButtonCustom.Image = CType(resources.GetObject("TxtSitoInternet.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtSitoInternet.ButtonCustom.Visible = True
        Me.TxtSitoInternet.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSitoInternet.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSitoInternet.FocusHighlightEnabled = True
        Me.TxtSitoInternet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSitoInternet.ForeColor = System.Drawing.Color.Black
        Me.TxtSitoInternet.HideSelection = False
        Me.TxtSitoInternet.Location = New System.Drawing.Point(274, 137)
        Me.TxtSitoInternet.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtSitoInternet.MaxLength = 100
        Me.TxtSitoInternet.Name = "TxtSitoInternet"
        Me.TxtSitoInternet.Size = New System.Drawing.Size(724, 26)
        Me.TxtSitoInternet.TabIndex = 272
        Me.TxtSitoInternet.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtSitoInternet.WatermarkText = "Indirizzo Sito Web"
        '
        'LabelX13
        '
        Me.LabelX13.BackColor = System.Drawing.Color.Transparent
        Me.LabelX13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX13.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LabelX13.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX13.Image = CType(resources.GetObject("LabelX13.Image"), System.Drawing.Image)
        Me.LabelX13.Location = New System.Drawing.Point(274, 116)
        Me.LabelX13.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.PaddingRight = 2
        Me.LabelX13.Size = New System.Drawing.Size(189, 18)
        Me.LabelX13.TabIndex = 271
        Me.LabelX13.Text = "Sito Internet"
        Me.LabelX13.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Txt_Email
        '
        Me.Txt_Email.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Email.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txt_Email.Border.Class = "TextBoxBorder"
        Me.Txt_Email.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Txt_Email.ButtonCustom.Image = CType(resources.GetObject("Txt_Email.ButtonCustom.Image"), System.Drawing.Image)
        Me.Txt_Email.ButtonCustom.Visible = True
        Me.Txt_Email.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_Email.DisabledBackColor = System.Drawing.Color.White
        Me.Txt_Email.FocusHighlightEnabled = True
        Me.Txt_Email.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Email.ForeColor = System.Drawing.Color.Black
        Me.Txt_Email.HideSelection = False
        Me.Txt_Email.Location = New System.Drawing.Point(274, 79)
        Me.Txt_Email.Margin = New System.Windows.Forms.Padding(4)
        Me.Txt_Email.MaxLength = 100
        Me.Txt_Email.Name = "Txt_Email"
        Me.Txt_Email.Size = New System.Drawing.Size(724, 26)
        Me.Txt_Email.TabIndex = 270
        Me.Txt_Email.WatermarkColor = System.Drawing.Color.Gray
        Me.Txt_Email.WatermarkText = "Inserire indirizzi Emai (in caso di piu indirizzi dividerli con la VIRGOLA)"
        '
        'LabelX8
        '
        Me.LabelX8.BackColor = System.Drawing.Color.Transparent
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LabelX8.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX8.Image = CType(resources.GetObject("LabelX8.Image"), System.Drawing.Image)
        Me.LabelX8.Location = New System.Drawing.Point(274, 58)
        Me.LabelX8.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.PaddingRight = 2
        Me.LabelX8.Size = New System.Drawing.Size(189, 18)
        Me.LabelX8.TabIndex = 269
        Me.LabelX8.Text = "Indirizzo Email Ist."
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlDatianagrafici
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "Recapiti / indirizzi email"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.TxtSantoPatrono)
        Me.TabControlPanel2.Controls.Add(Me.LabelX24)
        Me.TabControlPanel2.Controls.Add(Me.ck_foglioScuola)
        Me.TabControlPanel2.Controls.Add(Me.txtPomeeriggioAlle_Intervallo)
        Me.TabControlPanel2.Controls.Add(Me.txtPomeriggioDalle_Intervallo)
        Me.TabControlPanel2.Controls.Add(Me.txtMattinoAlle_intervallo)
        Me.TabControlPanel2.Controls.Add(Me.TxtMattinoDalle_INTERVALLO)
        Me.TabControlPanel2.Controls.Add(Me.txtPomeeriggioAlle)
        Me.TabControlPanel2.Controls.Add(Me.txtPomeriggioDalle)
        Me.TabControlPanel2.Controls.Add(Me.txtMattinoAlle)
        Me.TabControlPanel2.Controls.Add(Me.TxtMattinoDalle)
        Me.TabControlPanel2.Controls.Add(Me.ck_ScuolaStatale)
        Me.TabControlPanel2.Controls.Add(Me.LabelX20)
        Me.TabControlPanel2.Controls.Add(Me.LabelX21)
        Me.TabControlPanel2.Controls.Add(Me.LabelX19)
        Me.TabControlPanel2.Controls.Add(Me.LabelX18)
        Me.TabControlPanel2.Controls.Add(Me.LabelX17)
        Me.TabControlPanel2.Controls.Add(Me.LabelX16)
        Me.TabControlPanel2.Controls.Add(Me.LabelX15)
        Me.TabControlPanel2.Controls.Add(Me.LabelX14)
        Me.TabControlPanel2.Controls.Add(Me.Ck_sabatoChiuso)
        Me.TabControlPanel2.Controls.Add(Me.CK_SEGGIO)
        Me.TabControlPanel2.Controls.Add(Me.TxtBibbliotecario)
        Me.TabControlPanel2.Controls.Add(Me.LabelX11)
        Me.TabControlPanel2.Controls.Add(Me.txtVicePreside)
        Me.TabControlPanel2.Controls.Add(Me.LabelX9)
        Me.TabControlPanel2.Controls.Add(Me.Txt_Preside)
        Me.TabControlPanel2.Controls.Add(Me.Label_RicercaProvincia)
        Me.TabControlPanel2.Controls.Add(Me.LINE_personaleATA)
        Me.TabControlPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(1007, 327)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 0
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'LabelX24
        '
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX24.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX24.Image = CType(resources.GetObject("LabelX24.Image"), System.Drawing.Image)
        Me.LabelX24.Location = New System.Drawing.Point(13, 146)
        Me.LabelX24.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.PaddingRight = 2
        Me.LabelX24.Size = New System.Drawing.Size(144, 22)
        Me.LabelX24.TabIndex = 280
        Me.LabelX24.Text = "Santo Patrono"
        Me.LabelX24.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ck_foglioScuola
        '
        Me.ck_foglioScuola.BackColor = System.Drawing.Color.Transparent
        Me.ck_foglioScuola.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_foglioScuola.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_foglioScuola.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_foglioScuola.Location = New System.Drawing.Point(299, 115)
        Me.ck_foglioScuola.Name = "ck_foglioScuola"
        Me.ck_foglioScuola.Size = New System.Drawing.Size(144, 23)
        Me.ck_foglioScuola.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_foglioScuola.TabIndex = 279
        Me.ck_foglioScuola.Text = "Foglio Scuola"
        Me.ck_foglioScuola.TextColor = System.Drawing.Color.Red
        '
        'txtPomeeriggioAlle_Intervallo
        '
        Me.txtPomeeriggioAlle_Intervallo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPomeeriggioAlle_Intervallo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPomeeriggioAlle_Intervallo.Location = New System.Drawing.Point(922, 237)
        Me.txtPomeeriggioAlle_Intervallo.Mask = "00:00"
        Me.txtPomeeriggioAlle_Intervallo.Name = "txtPomeeriggioAlle_Intervallo"
        Me.txtPomeeriggioAlle_Intervallo.Size = New System.Drawing.Size(84, 26)
        Me.txtPomeeriggioAlle_Intervallo.TabIndex = 12
        Me.txtPomeeriggioAlle_Intervallo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPomeeriggioAlle_Intervallo.ValidatingType = GetType(Date)
        '
        'txtPomeriggioDalle_Intervallo
        '
        Me.txtPomeriggioDalle_Intervallo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPomeriggioDalle_Intervallo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPomeriggioDalle_Intervallo.Location = New System.Drawing.Point(830, 238)
        Me.txtPomeriggioDalle_Intervallo.Mask = "00:00"
        Me.txtPomeriggioDalle_Intervallo.Name = "txtPomeriggioDalle_Intervallo"
        Me.txtPomeriggioDalle_Intervallo.Size = New System.Drawing.Size(84, 26)
        Me.txtPomeriggioDalle_Intervallo.TabIndex = 11
        Me.txtPomeriggioDalle_Intervallo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPomeriggioDalle_Intervallo.ValidatingType = GetType(Date)
        '
        'txtMattinoAlle_intervallo
        '
        Me.txtMattinoAlle_intervallo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMattinoAlle_intervallo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMattinoAlle_intervallo.Location = New System.Drawing.Point(922, 203)
        Me.txtMattinoAlle_intervallo.Mask = "00:00"
        Me.txtMattinoAlle_intervallo.Name = "txtMattinoAlle_intervallo"
        Me.txtMattinoAlle_intervallo.Size = New System.Drawing.Size(84, 26)
        Me.txtMattinoAlle_intervallo.TabIndex = 8
        Me.txtMattinoAlle_intervallo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMattinoAlle_intervallo.ValidatingType = GetType(Date)
        '
        'TxtMattinoDalle_INTERVALLO
        '
        Me.TxtMattinoDalle_INTERVALLO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMattinoDalle_INTERVALLO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMattinoDalle_INTERVALLO.Location = New System.Drawing.Point(830, 204)
        Me.TxtMattinoDalle_INTERVALLO.Mask = "00:00"
        Me.TxtMattinoDalle_INTERVALLO.Name = "TxtMattinoDalle_INTERVALLO"
        Me.TxtMattinoDalle_INTERVALLO.Size = New System.Drawing.Size(84, 26)
        Me.TxtMattinoDalle_INTERVALLO.TabIndex = 7
        Me.TxtMattinoDalle_INTERVALLO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtMattinoDalle_INTERVALLO.ValidatingType = GetType(Date)
        '
        'txtPomeeriggioAlle
        '
        Me.txtPomeeriggioAlle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPomeeriggioAlle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPomeeriggioAlle.Location = New System.Drawing.Point(739, 238)
        Me.txtPomeeriggioAlle.Mask = "00:00"
        Me.txtPomeeriggioAlle.Name = "txtPomeeriggioAlle"
        Me.txtPomeeriggioAlle.Size = New System.Drawing.Size(84, 26)
        Me.txtPomeeriggioAlle.TabIndex = 10
        Me.txtPomeeriggioAlle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPomeeriggioAlle.ValidatingType = GetType(Date)
        '
        'txtPomeriggioDalle
        '
        Me.txtPomeriggioDalle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPomeriggioDalle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPomeriggioDalle.Location = New System.Drawing.Point(647, 239)
        Me.txtPomeriggioDalle.Mask = "00:00"
        Me.txtPomeriggioDalle.Name = "txtPomeriggioDalle"
        Me.txtPomeriggioDalle.Size = New System.Drawing.Size(84, 26)
        Me.txtPomeriggioDalle.TabIndex = 9
        Me.txtPomeriggioDalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPomeriggioDalle.ValidatingType = GetType(Date)
        '
        'txtMattinoAlle
        '
        Me.txtMattinoAlle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMattinoAlle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMattinoAlle.Location = New System.Drawing.Point(739, 204)
        Me.txtMattinoAlle.Mask = "00:00"
        Me.txtMattinoAlle.Name = "txtMattinoAlle"
        Me.txtMattinoAlle.Size = New System.Drawing.Size(84, 26)
        Me.txtMattinoAlle.TabIndex = 6
        Me.txtMattinoAlle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMattinoAlle.ValidatingType = GetType(Date)
        '
        'TxtMattinoDalle
        '
        Me.TxtMattinoDalle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtMattinoDalle.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMattinoDalle.Location = New System.Drawing.Point(647, 205)
        Me.TxtMattinoDalle.Mask = "00:00"
        Me.TxtMattinoDalle.Name = "TxtMattinoDalle"
        Me.TxtMattinoDalle.Size = New System.Drawing.Size(84, 26)
        Me.TxtMattinoDalle.TabIndex = 5
        Me.TxtMattinoDalle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtMattinoDalle.ValidatingType = GetType(Date)
        '
        'ck_ScuolaStatale
        '
        Me.ck_ScuolaStatale.BackColor = System.Drawing.Color.Transparent
        Me.ck_ScuolaStatale.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_ScuolaStatale.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_ScuolaStatale.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_ScuolaStatale.Location = New System.Drawing.Point(165, 115)
        Me.ck_ScuolaStatale.Name = "ck_ScuolaStatale"
        Me.ck_ScuolaStatale.Size = New System.Drawing.Size(128, 23)
        Me.ck_ScuolaStatale.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_ScuolaStatale.TabIndex = 270
        Me.ck_ScuolaStatale.Text = "Scuola Statale"
        Me.ck_ScuolaStatale.TextColor = System.Drawing.Color.Red
        '
        'LabelX20
        '
        Me.LabelX20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        Me.LabelX20.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX20.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX20.BackgroundStyle.BorderBottomWidth = 2
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX20.ForeColor = System.Drawing.Color.Red
        Me.LabelX20.Image = CType(resources.GetObject("LabelX20.Image"), System.Drawing.Image)
        Me.LabelX20.Location = New System.Drawing.Point(922, 173)
        Me.LabelX20.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.PaddingRight = 5
        Me.LabelX20.Size = New System.Drawing.Size(84, 24)
        Me.LabelX20.TabIndex = 269
        Me.LabelX20.Text = "ALLE"
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX21
        '
        Me.LabelX21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        Me.LabelX21.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX21.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX21.BackgroundStyle.BorderBottomWidth = 2
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX21.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX21.Image = CType(resources.GetObject("LabelX21.Image"), System.Drawing.Image)
        Me.LabelX21.Location = New System.Drawing.Point(830, 172)
        Me.LabelX21.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.PaddingRight = 5
        Me.LabelX21.Size = New System.Drawing.Size(84, 25)
        Me.LabelX21.TabIndex = 268
        Me.LabelX21.Text = "DALLE"
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX19
        '
        Me.LabelX19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX19.BackColor = System.Drawing.Color.Transparent
        Me.LabelX19.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX19.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX19.BackgroundStyle.BorderBottomWidth = 2
        Me.LabelX19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX19.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX19.Image = CType(resources.GetObject("LabelX19.Image"), System.Drawing.Image)
        Me.LabelX19.Location = New System.Drawing.Point(831, 144)
        Me.LabelX19.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX19.Name = "LabelX19"
        Me.LabelX19.PaddingRight = 5
        Me.LabelX19.Size = New System.Drawing.Size(171, 22)
        Me.LabelX19.TabIndex = 267
        Me.LabelX19.Text = "Intervallo"
        Me.LabelX19.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX18
        '
        Me.LabelX18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        Me.LabelX18.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX18.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX18.BackgroundStyle.BorderBottomWidth = 2
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX18.ForeColor = System.Drawing.Color.Red
        Me.LabelX18.Image = CType(resources.GetObject("LabelX18.Image"), System.Drawing.Image)
        Me.LabelX18.Location = New System.Drawing.Point(739, 145)
        Me.LabelX18.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.PaddingRight = 5
        Me.LabelX18.Size = New System.Drawing.Size(84, 52)
        Me.LabelX18.TabIndex = 266
        Me.LabelX18.Text = "ALLE"
        Me.LabelX18.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX17
        '
        Me.LabelX17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        Me.LabelX17.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX17.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX17.BackgroundStyle.BorderBottomWidth = 2
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX17.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX17.Image = CType(resources.GetObject("LabelX17.Image"), System.Drawing.Image)
        Me.LabelX17.Location = New System.Drawing.Point(647, 144)
        Me.LabelX17.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.PaddingRight = 5
        Me.LabelX17.Size = New System.Drawing.Size(84, 54)
        Me.LabelX17.TabIndex = 265
        Me.LabelX17.Text = "DALLE"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX16
        '
        Me.LabelX16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX16.BackColor = System.Drawing.Color.Transparent
        Me.LabelX16.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX16.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX16.BackgroundStyle.BorderBottomWidth = 2
        Me.LabelX16.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX16.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX16.Image = CType(resources.GetObject("LabelX16.Image"), System.Drawing.Image)
        Me.LabelX16.Location = New System.Drawing.Point(483, 239)
        Me.LabelX16.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.PaddingRight = 5
        Me.LabelX16.Size = New System.Drawing.Size(148, 26)
        Me.LabelX16.TabIndex = 264
        Me.LabelX16.Text = "Pomeriggio"
        Me.LabelX16.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX15
        '
        Me.LabelX15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX15.BackColor = System.Drawing.Color.Transparent
        Me.LabelX15.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX15.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX15.BackgroundStyle.BorderBottomWidth = 2
        Me.LabelX15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX15.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX15.Image = CType(resources.GetObject("LabelX15.Image"), System.Drawing.Image)
        Me.LabelX15.Location = New System.Drawing.Point(483, 205)
        Me.LabelX15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.PaddingRight = 5
        Me.LabelX15.Size = New System.Drawing.Size(148, 26)
        Me.LabelX15.TabIndex = 263
        Me.LabelX15.Text = "Mattina"
        Me.LabelX15.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX14
        '
        Me.LabelX14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX14.BackColor = System.Drawing.Color.Transparent
        Me.LabelX14.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX14.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX14.BackgroundStyle.BorderBottomWidth = 2
        Me.LabelX14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX14.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX14.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX14.Image = CType(resources.GetObject("LabelX14.Image"), System.Drawing.Image)
        Me.LabelX14.Location = New System.Drawing.Point(483, 114)
        Me.LabelX14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.PaddingRight = 2
        Me.LabelX14.Size = New System.Drawing.Size(520, 27)
        Me.LabelX14.TabIndex = 262
        Me.LabelX14.Text = "Orario della Scuola"
        Me.LabelX14.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Ck_sabatoChiuso
        '
        Me.Ck_sabatoChiuso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ck_sabatoChiuso.BackColor = System.Drawing.Color.Transparent
        Me.Ck_sabatoChiuso.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_sabatoChiuso.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.Ck_sabatoChiuso.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ck_sabatoChiuso.Location = New System.Drawing.Point(483, 145)
        Me.Ck_sabatoChiuso.Name = "Ck_sabatoChiuso"
        Me.Ck_sabatoChiuso.Size = New System.Drawing.Size(144, 23)
        Me.Ck_sabatoChiuso.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.Ck_sabatoChiuso.TabIndex = 261
        Me.Ck_sabatoChiuso.Text = "Sabato chiuso"
        Me.Ck_sabatoChiuso.TextColor = System.Drawing.Color.Red
        '
        'CK_SEGGIO
        '
        Me.CK_SEGGIO.BackColor = System.Drawing.Color.Transparent
        Me.CK_SEGGIO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CK_SEGGIO.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.CK_SEGGIO.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_SEGGIO.Location = New System.Drawing.Point(13, 115)
        Me.CK_SEGGIO.Name = "CK_SEGGIO"
        Me.CK_SEGGIO.Size = New System.Drawing.Size(144, 23)
        Me.CK_SEGGIO.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.CK_SEGGIO.TabIndex = 255
        Me.CK_SEGGIO.Text = "Seggio Elettorale"
        Me.CK_SEGGIO.TextColor = System.Drawing.Color.Red
        '
        'TxtBibbliotecario
        '
        Me.TxtBibbliotecario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtBibbliotecario.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtBibbliotecario.Border.Class = "TextBoxBorder"
        Me.TxtBibbliotecario.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtBibbliotecario.ButtonCustom.Image = CType(resources.GetObject("TxtBibbliotecario.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtBibbliotecario.ButtonCustom.Visible = True
        Me.TxtBibbliotecario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtBibbliotecario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtBibbliotecario.FocusHighlightEnabled = True
        Me.TxtBibbliotecario.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBibbliotecario.ForeColor = System.Drawing.Color.Black
        Me.TxtBibbliotecario.HideSelection = False
        Me.TxtBibbliotecario.Location = New System.Drawing.Point(165, 63)
        Me.TxtBibbliotecario.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtBibbliotecario.Name = "TxtBibbliotecario"
        Me.TxtBibbliotecario.Size = New System.Drawing.Size(840, 26)
        Me.TxtBibbliotecario.TabIndex = 3
        Me.TxtBibbliotecario.WatermarkColor = System.Drawing.Color.Gray
        Me.TxtBibbliotecario.WatermarkText = "Denominazione Bibliotecario"
        '
        'LabelX11
        '
        Me.LabelX11.BackColor = System.Drawing.Color.Transparent
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX11.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX11.Image = CType(resources.GetObject("LabelX11.Image"), System.Drawing.Image)
        Me.LabelX11.Location = New System.Drawing.Point(4, 65)
        Me.LabelX11.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.PaddingRight = 2
        Me.LabelX11.Size = New System.Drawing.Size(153, 22)
        Me.LabelX11.TabIndex = 251
        Me.LabelX11.Text = "Bibbliotecario"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtVicePreside
        '
        Me.txtVicePreside.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVicePreside.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtVicePreside.Border.Class = "TextBoxBorder"
        Me.txtVicePreside.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVicePreside.ButtonCustom.Image = CType(resources.GetObject("txtVicePreside.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtVicePreside.ButtonCustom.Visible = True
        Me.txtVicePreside.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVicePreside.DisabledBackColor = System.Drawing.Color.White
        Me.txtVicePreside.FocusHighlightEnabled = True
        Me.txtVicePreside.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVicePreside.ForeColor = System.Drawing.Color.Black
        Me.txtVicePreside.HideSelection = False
        Me.txtVicePreside.Location = New System.Drawing.Point(165, 33)
        Me.txtVicePreside.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVicePreside.Name = "txtVicePreside"
        Me.txtVicePreside.Size = New System.Drawing.Size(840, 26)
        Me.txtVicePreside.TabIndex = 2
        Me.txtVicePreside.WatermarkColor = System.Drawing.Color.Gray
        Me.txtVicePreside.WatermarkText = "Denominazione Vice Preside"
        '
        'LabelX9
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX9.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX9.Image = CType(resources.GetObject("LabelX9.Image"), System.Drawing.Image)
        Me.LabelX9.Location = New System.Drawing.Point(4, 35)
        Me.LabelX9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.PaddingRight = 2
        Me.LabelX9.Size = New System.Drawing.Size(153, 22)
        Me.LabelX9.TabIndex = 249
        Me.LabelX9.Text = "Vice Preside"
        Me.LabelX9.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Txt_Preside
        '
        Me.Txt_Preside.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Preside.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txt_Preside.Border.Class = "TextBoxBorder"
        Me.Txt_Preside.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Txt_Preside.ButtonCustom.Image = CType(resources.GetObject("Txt_Preside.ButtonCustom.Image"), System.Drawing.Image)
        Me.Txt_Preside.ButtonCustom.Visible = True
        Me.Txt_Preside.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_Preside.DisabledBackColor = System.Drawing.Color.White
        Me.Txt_Preside.FocusHighlightEnabled = True
        Me.Txt_Preside.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Preside.ForeColor = System.Drawing.Color.Black
        Me.Txt_Preside.HideSelection = False
        Me.Txt_Preside.Location = New System.Drawing.Point(165, 3)
        Me.Txt_Preside.Margin = New System.Windows.Forms.Padding(4)
        Me.Txt_Preside.Name = "Txt_Preside"
        Me.Txt_Preside.Size = New System.Drawing.Size(840, 26)
        Me.Txt_Preside.TabIndex = 1
        Me.Txt_Preside.WatermarkColor = System.Drawing.Color.Gray
        Me.Txt_Preside.WatermarkText = "Denominazione Preside"
        '
        'Label_RicercaProvincia
        '
        Me.Label_RicercaProvincia.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaProvincia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaProvincia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaProvincia.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaProvincia.Image = CType(resources.GetObject("Label_RicercaProvincia.Image"), System.Drawing.Image)
        Me.Label_RicercaProvincia.Location = New System.Drawing.Point(4, 5)
        Me.Label_RicercaProvincia.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaProvincia.Name = "Label_RicercaProvincia"
        Me.Label_RicercaProvincia.PaddingRight = 2
        Me.Label_RicercaProvincia.Size = New System.Drawing.Size(153, 22)
        Me.Label_RicercaProvincia.TabIndex = 247
        Me.Label_RicercaProvincia.Text = "Preside"
        Me.Label_RicercaProvincia.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LINE_personaleATA
        '
        Me.LINE_personaleATA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LINE_personaleATA.BackColor = System.Drawing.Color.Transparent
        Me.LINE_personaleATA.Location = New System.Drawing.Point(6, 96)
        Me.LINE_personaleATA.Name = "LINE_personaleATA"
        Me.LINE_personaleATA.Size = New System.Drawing.Size(999, 13)
        Me.LINE_personaleATA.TabIndex = 246
        Me.LINE_personaleATA.Text = "Line1"
        '
        'TabItem2
        '
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = ""
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.TxtnoteIntarne)
        Me.TabControlPanel1.Controls.Add(Me.LabelX23)
        Me.TabControlPanel1.Controls.Add(Me.txtnoteStampa)
        Me.TabControlPanel1.Controls.Add(Me.LabelX22)
        Me.TabControlPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(1007, 327)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 3
        Me.TabControlPanel1.TabItem = Me.Tab_Note
        '
        'LabelX23
        '
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX23.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX23.Image = CType(resources.GetObject("LabelX23.Image"), System.Drawing.Image)
        Me.LabelX23.Location = New System.Drawing.Point(5, 116)
        Me.LabelX23.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.PaddingRight = 2
        Me.LabelX23.Size = New System.Drawing.Size(153, 22)
        Me.LabelX23.TabIndex = 250
        Me.LabelX23.Text = "Note <b>Interne</b>"
        Me.LabelX23.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX22
        '
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX22.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX22.Image = CType(resources.GetObject("LabelX22.Image"), System.Drawing.Image)
        Me.LabelX22.Location = New System.Drawing.Point(5, 5)
        Me.LabelX22.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.PaddingRight = 2
        Me.LabelX22.Size = New System.Drawing.Size(153, 22)
        Me.LabelX22.TabIndex = 248
        Me.LabelX22.Text = "Note In <b>Stampa</b>"
        Me.LabelX22.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Tab_Note
        '
        Me.Tab_Note.AttachedControl = Me.TabControlPanel1
        Me.Tab_Note.Name = "Tab_Note"
        Me.Tab_Note.Text = "Note"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(1007, 327)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 2
        Me.TabControlPanel4.TabItem = Me.TabItemPreside
        '
        'TabItemPreside
        '
        Me.TabItemPreside.AttachedControl = Me.TabControlPanel2
        Me.TabItemPreside.Name = "TabItemPreside"
        Me.TabItemPreside.Text = "Personale  A.T.A / Altri Dati"
        '
        'LABEL_PER_ALNEREL
        '
        Me.LABEL_PER_ALNEREL.BackColor = System.Drawing.Color.Transparent
        Me.LABEL_PER_ALNEREL.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LABEL_PER_ALNEREL.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LABEL_PER_ALNEREL.ForeColor = System.Drawing.Color.Green
        Me.LABEL_PER_ALNEREL.Location = New System.Drawing.Point(4, 262)
        Me.LABEL_PER_ALNEREL.Margin = New System.Windows.Forms.Padding(4)
        Me.LABEL_PER_ALNEREL.Name = "LABEL_PER_ALNEREL"
        Me.LABEL_PER_ALNEREL.Size = New System.Drawing.Size(176, 19)
        Me.LABEL_PER_ALNEREL.TabIndex = 259
        Me.LABEL_PER_ALNEREL.Text = "(*) PER ALNEREL (SI)"
        '
        'Line1
        '
        Me.Line1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line1.ForeColor = System.Drawing.Color.Green
        Me.Line1.Location = New System.Drawing.Point(0, 251)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1005, 11)
        Me.Line1.TabIndex = 270
        Me.Line1.Text = "Line1"
        Me.Line1.Thickness = 2
        '
        'Line2
        '
        Me.Line2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line2.ForeColor = System.Drawing.Color.Green
        Me.Line2.Location = New System.Drawing.Point(1, 288)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(1005, 5)
        Me.Line2.TabIndex = 271
        Me.Line2.Text = "Line2"
        Me.Line2.Thickness = 2
        '
        'LABEL_PER_USOINTERNO
        '
        Me.LABEL_PER_USOINTERNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LABEL_PER_USOINTERNO.BackColor = System.Drawing.Color.Transparent
        Me.LABEL_PER_USOINTERNO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LABEL_PER_USOINTERNO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LABEL_PER_USOINTERNO.ForeColor = System.Drawing.Color.Red
        Me.LABEL_PER_USOINTERNO.Location = New System.Drawing.Point(779, 262)
        Me.LABEL_PER_USOINTERNO.Margin = New System.Windows.Forms.Padding(4)
        Me.LABEL_PER_USOINTERNO.Name = "LABEL_PER_USOINTERNO"
        Me.LABEL_PER_USOINTERNO.Size = New System.Drawing.Size(223, 19)
        Me.LABEL_PER_USOINTERNO.TabIndex = 273
        Me.LABEL_PER_USOINTERNO.Text = "(*) PER USO INTERNO (NO)"
        '
        'utoolBar
        '
        Me.utoolBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utoolBar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.utoolBar.Location = New System.Drawing.Point(873, 0)
        Me.utoolBar.Name = "utoolBar"
        Me.utoolBar.Size = New System.Drawing.Size(132, 44)
        Me.utoolBar.TabIndex = 1
        '
        'UctoolBarClassica1
        '
        Me.UctoolBarClassica1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.UctoolBarClassica1.Location = New System.Drawing.Point(379, 126)
        Me.UctoolBarClassica1.Name = "UctoolBarClassica1"
        Me.UctoolBarClassica1.SetInterfaccia = CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.NESSUNA
        Me.UctoolBarClassica1.Size = New System.Drawing.Size(8, 8)
        Me.UctoolBarClassica1.TabIndex = 0
        '
        'Frm_Modifica_SediScolastiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 657)
        Me.ControlBox = False
        Me.Controls.Add(Me.LABEL_PER_USOINTERNO)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TxtProvincia)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.TxtComune)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.txtCap)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.TxtIndirizzo)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtnomeSede)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtCodSede)
        Me.Controls.Add(Me.labelUnitaMisuraBase)
        Me.Controls.Add(Me.labelTitolo)
        Me.Controls.Add(Me.Labelinfo)
        Me.Controls.Add(Me.utoolBar)
        Me.Controls.Add(Me.UctoolBarClassica1)
        Me.Controls.Add(Me.LABEL_PER_ALNEREL)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1024, 675)
        Me.Name = "Frm_Modifica_SediScolastiche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Modifica_SediScolastiche"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlDatianagrafici.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.TabControlPanel2.PerformLayout()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UctoolBarClassica1 As CALRIRIA.ObtaFen.UctoolBarClassica
    Friend WithEvents utoolBar As CALRIRIA.ObtaFen.UcToolBarSalvaEsci
    Friend WithEvents Labelinfo As DevComponents.DotNetBar.LabelX
    Private WithEvents labelTitolo As DevComponents.DotNetBar.LabelX
    Private WithEvents labelUnitaMisuraBase As DevComponents.DotNetBar.LabelX
    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents txtCodSede As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtnomeSede As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtIndirizzo As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCap As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtComune As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtProvincia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTelefono1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtTelefono2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtFax As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_EmailIst As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlDatianagrafici As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents LINE_personaleATA As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents Tab_Note As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabItemPreside As DevComponents.DotNetBar.TabItem
    Friend WithEvents Txt_Email As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_RicercaProvincia As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_Preside As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtVicePreside As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtBibbliotecario As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSitoInternet As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CK_SEGGIO As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LABEL_PER_ALNEREL As DevComponents.DotNetBar.LabelX
    Friend WithEvents Ck_sabatoChiuso As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txtPomeeriggioAlle_Intervallo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPomeriggioDalle_Intervallo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtMattinoAlle_intervallo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtMattinoDalle_INTERVALLO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPomeeriggioAlle As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPomeriggioDalle As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtMattinoAlle As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtMattinoDalle As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ck_ScuolaStatale As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtnoteIntarne As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtnoteStampa As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ck_foglioScuola As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents Line2 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents TxtSantoPatrono As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Private WithEvents LABEL_PER_USOINTERNO As DevComponents.DotNetBar.LabelX
End Class
