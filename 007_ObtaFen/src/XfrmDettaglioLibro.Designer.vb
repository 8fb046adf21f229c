<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmDettaglioLibro
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPagine2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPagine = New DevExpress.XtraEditors.TextEdit()
        Me.txtPrezzo = New DevExpress.XtraEditors.TextEdit()
        Me.txtDataPrezzo = New DevExpress.XtraEditors.TextEdit()
        Me.txtVol = New DevExpress.XtraEditors.TextEdit()
        Me.txtMateria = New DevExpress.XtraEditors.TextEdit()
        Me.txtEditore = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAutore = New DevExpress.XtraEditors.TextEdit()
        Me.txtTitolo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCodISBN = New DevExpress.XtraEditors.TextEdit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagine2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrezzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDataPrezzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMateria.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEditore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAutore.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitolo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodISBN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.btnEsci)
        Me.GroupControl1.Controls.Add(Me.TextEdit12)
        Me.GroupControl1.Controls.Add(Me.TextEdit11)
        Me.GroupControl1.Controls.Add(Me.TextEdit10)
        Me.GroupControl1.Controls.Add(Me.TextEdit9)
        Me.GroupControl1.Controls.Add(Me.TextEdit8)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.TextEdit7)
        Me.GroupControl1.Controls.Add(Me.TextEdit6)
        Me.GroupControl1.Controls.Add(Me.TextEdit5)
        Me.GroupControl1.Controls.Add(Me.TextEdit4)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl13)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl1.Controls.Add(Me.txtPagine2)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.txtPagine)
        Me.GroupControl1.Controls.Add(Me.txtPrezzo)
        Me.GroupControl1.Controls.Add(Me.txtDataPrezzo)
        Me.GroupControl1.Controls.Add(Me.txtVol)
        Me.GroupControl1.Controls.Add(Me.txtMateria)
        Me.GroupControl1.Controls.Add(Me.txtEditore)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.txtAutore)
        Me.GroupControl1.Controls.Add(Me.txtTitolo)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.txtCodISBN)
        Me.GroupControl1.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(581, 372)
        Me.GroupControl1.TabIndex = 5
        Me.GroupControl1.Text = "Dettaglio Opera Selezionata"
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(424, 322)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(146, 40)
        Me.btnEsci.TabIndex = 57
        Me.btnEsci.Text = "Chiudi Dettaglio"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'TextEdit12
        '
        Me.TextEdit12.EnterMoveNextControl = True
        Me.TextEdit12.Location = New System.Drawing.Point(363, 288)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit12.Properties.MaxLength = 50
        Me.TextEdit12.Size = New System.Drawing.Size(26, 20)
        Me.TextEdit12.TabIndex = 56
        '
        'TextEdit11
        '
        Me.TextEdit11.EnterMoveNextControl = True
        Me.TextEdit11.Location = New System.Drawing.Point(331, 287)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit11.Properties.MaxLength = 50
        Me.TextEdit11.Size = New System.Drawing.Size(26, 20)
        Me.TextEdit11.TabIndex = 55
        '
        'TextEdit10
        '
        Me.TextEdit10.EnterMoveNextControl = True
        Me.TextEdit10.Location = New System.Drawing.Point(299, 287)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit10.Properties.MaxLength = 50
        Me.TextEdit10.Size = New System.Drawing.Size(26, 20)
        Me.TextEdit10.TabIndex = 54
        '
        'TextEdit9
        '
        Me.TextEdit9.EnterMoveNextControl = True
        Me.TextEdit9.Location = New System.Drawing.Point(266, 287)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit9.Properties.MaxLength = 50
        Me.TextEdit9.Size = New System.Drawing.Size(26, 20)
        Me.TextEdit9.TabIndex = 53
        '
        'TextEdit8
        '
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(231, 287)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit8.Properties.MaxLength = 50
        Me.TextEdit8.Size = New System.Drawing.Size(26, 20)
        Me.TextEdit8.TabIndex = 52
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(56, 274)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl17.TabIndex = 51
        Me.LabelControl17.Text = "Vol."
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(40, 290)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl16.TabIndex = 50
        Me.LabelControl16.Text = "/"
        '
        'TextEdit7
        '
        Me.TextEdit7.EnterMoveNextControl = True
        Me.TextEdit7.Location = New System.Drawing.Point(372, 237)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit7.Properties.MaxLength = 50
        Me.TextEdit7.Size = New System.Drawing.Size(44, 20)
        Me.TextEdit7.TabIndex = 49
        '
        'TextEdit6
        '
        Me.TextEdit6.EnterMoveNextControl = True
        Me.TextEdit6.Location = New System.Drawing.Point(513, 288)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit6.Properties.MaxLength = 50
        Me.TextEdit6.Size = New System.Drawing.Size(44, 20)
        Me.TextEdit6.TabIndex = 48
        '
        'TextEdit5
        '
        Me.TextEdit5.EnterMoveNextControl = True
        Me.TextEdit5.Location = New System.Drawing.Point(463, 288)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit5.Properties.MaxLength = 50
        Me.TextEdit5.Size = New System.Drawing.Size(44, 20)
        Me.TextEdit5.TabIndex = 47
        '
        'TextEdit4
        '
        Me.TextEdit4.EnterMoveNextControl = True
        Me.TextEdit4.Location = New System.Drawing.Point(413, 288)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit4.Properties.MaxLength = 50
        Me.TextEdit4.Size = New System.Drawing.Size(44, 20)
        Me.TextEdit4.TabIndex = 46
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(372, 222)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl15.TabIndex = 45
        Me.LabelControl15.Text = "Edizione"
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(448, 274)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl13.TabIndex = 44
        Me.LabelControl13.Text = "Specializzazioni"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelControl12.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelControl12.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl12.Location = New System.Drawing.Point(232, 271)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(158, 15)
        Me.LabelControl12.TabIndex = 43
        Me.LabelControl12.Text = "Classi"
        '
        'TextEdit3
        '
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(49, 287)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit3.Properties.MaxLength = 50
        Me.TextEdit3.Size = New System.Drawing.Size(29, 20)
        Me.TextEdit3.TabIndex = 42
        '
        'TextEdit2
        '
        Me.TextEdit2.EnterMoveNextControl = True
        Me.TextEdit2.Location = New System.Drawing.Point(124, 190)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.TextEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit2.Properties.MaxLength = 50
        Me.TextEdit2.Properties.ReadOnly = True
        Me.TextEdit2.Size = New System.Drawing.Size(433, 20)
        Me.TextEdit2.TabIndex = 41
        '
        'TextEdit1
        '
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(5, 190)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.TextEdit1.Properties.MaxLength = 13
        Me.TextEdit1.Size = New System.Drawing.Size(110, 20)
        Me.TextEdit1.TabIndex = 40
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(8, 176)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl10.TabIndex = 39
        Me.LabelControl10.Text = "Codice Opera"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(163, 274)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl9.TabIndex = 38
        Me.LabelControl9.Text = "Pag."
        '
        'txtPagine2
        '
        Me.txtPagine2.EnterMoveNextControl = True
        Me.txtPagine2.Location = New System.Drawing.Point(153, 287)
        Me.txtPagine2.Name = "txtPagine2"
        Me.txtPagine2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPagine2.Properties.MaxLength = 50
        Me.txtPagine2.Size = New System.Drawing.Size(44, 20)
        Me.txtPagine2.TabIndex = 37
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(139, 290)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(8, 13)
        Me.LabelControl8.TabIndex = 36
        Me.LabelControl8.Text = "+"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(101, 274)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl7.TabIndex = 35
        Me.LabelControl7.Text = "Pag."
        '
        'txtPagine
        '
        Me.txtPagine.EnterMoveNextControl = True
        Me.txtPagine.Location = New System.Drawing.Point(91, 287)
        Me.txtPagine.Name = "txtPagine"
        Me.txtPagine.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPagine.Properties.MaxLength = 50
        Me.txtPagine.Size = New System.Drawing.Size(44, 20)
        Me.txtPagine.TabIndex = 7
        '
        'txtPrezzo
        '
        Me.txtPrezzo.EnterMoveNextControl = True
        Me.txtPrezzo.Location = New System.Drawing.Point(276, 236)
        Me.txtPrezzo.Name = "txtPrezzo"
        Me.txtPrezzo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPrezzo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtPrezzo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtPrezzo.Properties.Mask.EditMask = "c2"
        Me.txtPrezzo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtPrezzo.Properties.MaxLength = 8
        Me.txtPrezzo.Size = New System.Drawing.Size(75, 20)
        Me.txtPrezzo.TabIndex = 9
        '
        'txtDataPrezzo
        '
        Me.txtDataPrezzo.EnterMoveNextControl = True
        Me.txtDataPrezzo.Location = New System.Drawing.Point(124, 237)
        Me.txtDataPrezzo.Name = "txtDataPrezzo"
        Me.txtDataPrezzo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtDataPrezzo.Properties.Mask.EditMask = "d"
        Me.txtDataPrezzo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.DateTime
        Me.txtDataPrezzo.Properties.MaxLength = 50
        Me.txtDataPrezzo.Size = New System.Drawing.Size(101, 20)
        Me.txtDataPrezzo.TabIndex = 8
        '
        'txtVol
        '
        Me.txtVol.EnterMoveNextControl = True
        Me.txtVol.Location = New System.Drawing.Point(9, 287)
        Me.txtVol.Name = "txtVol"
        Me.txtVol.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtVol.Properties.MaxLength = 50
        Me.txtVol.Size = New System.Drawing.Size(29, 20)
        Me.txtVol.TabIndex = 6
        '
        'txtMateria
        '
        Me.txtMateria.EnterMoveNextControl = True
        Me.txtMateria.Location = New System.Drawing.Point(124, 158)
        Me.txtMateria.Name = "txtMateria"
        Me.txtMateria.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMateria.Properties.Appearance.Options.UseBackColor = True
        Me.txtMateria.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtMateria.Properties.MaxLength = 50
        Me.txtMateria.Properties.ReadOnly = True
        Me.txtMateria.Size = New System.Drawing.Size(433, 20)
        Me.txtMateria.TabIndex = 5
        '
        'txtEditore
        '
        Me.txtEditore.EnterMoveNextControl = True
        Me.txtEditore.Location = New System.Drawing.Point(124, 120)
        Me.txtEditore.Name = "txtEditore"
        Me.txtEditore.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEditore.Properties.Appearance.Options.UseBackColor = True
        Me.txtEditore.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtEditore.Properties.MaxLength = 50
        Me.txtEditore.Properties.ReadOnly = True
        Me.txtEditore.Size = New System.Drawing.Size(433, 20)
        Me.txtEditore.TabIndex = 4
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(124, 105)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl14.TabIndex = 14
        Me.LabelControl14.Text = "Editore"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(276, 222)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl11.TabIndex = 22
        Me.LabelControl11.Text = "Prezzo"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(124, 144)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl6.TabIndex = 17
        Me.LabelControl6.Text = "Materia"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(124, 223)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(134, 13)
        Me.LabelControl5.TabIndex = 16
        Me.LabelControl5.Text = "Data Aggiornamento Prezzo"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(14, 275)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl4.TabIndex = 6
        Me.LabelControl4.Text = "Vol."
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(124, 21)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl3.TabIndex = 15
        Me.LabelControl3.Text = "Autore"
        '
        'txtAutore
        '
        Me.txtAutore.EnterMoveNextControl = True
        Me.txtAutore.Location = New System.Drawing.Point(124, 40)
        Me.txtAutore.Name = "txtAutore"
        Me.txtAutore.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtAutore.Properties.MaxLength = 50
        Me.txtAutore.Size = New System.Drawing.Size(433, 20)
        Me.txtAutore.TabIndex = 2
        '
        'txtTitolo
        '
        Me.txtTitolo.EnterMoveNextControl = True
        Me.txtTitolo.Location = New System.Drawing.Point(124, 78)
        Me.txtTitolo.Name = "txtTitolo"
        Me.txtTitolo.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtTitolo.Properties.MaxLength = 50
        Me.txtTitolo.Size = New System.Drawing.Size(433, 20)
        Me.txtTitolo.TabIndex = 3
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(124, 63)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "Titolo"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 25)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Codice ISBN"
        '
        'txtCodISBN
        '
        Me.txtCodISBN.EnterMoveNextControl = True
        Me.txtCodISBN.Location = New System.Drawing.Point(5, 40)
        Me.txtCodISBN.Name = "txtCodISBN"
        Me.txtCodISBN.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtCodISBN.Properties.MaxLength = 13
        Me.txtCodISBN.Size = New System.Drawing.Size(110, 20)
        Me.txtCodISBN.TabIndex = 1
        '
        'XfrmDettaglioLibro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 376)
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "XfrmDettaglioLibro"
        Me.Text = "XfrmDettaglioLibro"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagine2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPagine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrezzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDataPrezzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMateria.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEditore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAutore.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitolo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodISBN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPagine2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPagine As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtPrezzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDataPrezzo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtVol As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMateria As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEditore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAutore As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTitolo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCodISBN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
