<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmVisualizzaLicenza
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCodice = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblMail = New System.Windows.Forms.Label()
        Me.lblWeb = New System.Windows.Forms.Label()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblTel2 = New System.Windows.Forms.Label()
        Me.lblTel1 = New System.Windows.Forms.Label()
        Me.lblPr = New System.Windows.Forms.Label()
        Me.lblComune = New System.Windows.Forms.Label()
        Me.lblCap = New System.Windows.Forms.Label()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRagSoc = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbSubAgenti = New System.Windows.Forms.ComboBox()
        Me.numImportTrend = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.numImport = New System.Windows.Forms.NumericUpDown()
        Me.txtPartitaIva = New System.Windows.Forms.TextBox()
        Me.txtNumUtente = New System.Windows.Forms.TextBox()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numImportTrend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCodice)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.lblMail)
        Me.GroupBox1.Controls.Add(Me.lblWeb)
        Me.GroupBox1.Controls.Add(Me.lblFax)
        Me.GroupBox1.Controls.Add(Me.lblTel2)
        Me.GroupBox1.Controls.Add(Me.lblTel1)
        Me.GroupBox1.Controls.Add(Me.lblPr)
        Me.GroupBox1.Controls.Add(Me.lblComune)
        Me.GroupBox1.Controls.Add(Me.lblCap)
        Me.GroupBox1.Controls.Add(Me.lblIndirizzo)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblRagSoc)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(648, 274)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dati anagrafici intestatario licenza"
        '
        'lblCodice
        '
        Me.lblCodice.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCodice.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblCodice.Location = New System.Drawing.Point(317, -12)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(331, 21)
        Me.lblCodice.TabIndex = 17
        Me.lblCodice.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label21.Location = New System.Drawing.Point(432, 163)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 17)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "Fax"
        '
        'lblMail
        '
        Me.lblMail.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMail.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblMail.Location = New System.Drawing.Point(65, 238)
        Me.lblMail.Name = "lblMail"
        Me.lblMail.Size = New System.Drawing.Size(573, 22)
        Me.lblMail.TabIndex = 20
        '
        'lblWeb
        '
        Me.lblWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblWeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWeb.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblWeb.Location = New System.Drawing.Point(65, 197)
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.Size = New System.Drawing.Size(573, 22)
        Me.lblWeb.TabIndex = 19
        '
        'lblFax
        '
        Me.lblFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFax.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblFax.Location = New System.Drawing.Point(467, 158)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(171, 22)
        Me.lblFax.TabIndex = 18
        '
        'lblTel2
        '
        Me.lblTel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTel2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblTel2.Location = New System.Drawing.Point(255, 158)
        Me.lblTel2.Name = "lblTel2"
        Me.lblTel2.Size = New System.Drawing.Size(171, 22)
        Me.lblTel2.TabIndex = 17
        '
        'lblTel1
        '
        Me.lblTel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTel1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblTel1.Location = New System.Drawing.Point(66, 158)
        Me.lblTel1.Name = "lblTel1"
        Me.lblTel1.Size = New System.Drawing.Size(170, 22)
        Me.lblTel1.TabIndex = 16
        '
        'lblPr
        '
        Me.lblPr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPr.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblPr.Location = New System.Drawing.Point(597, 116)
        Me.lblPr.Name = "lblPr"
        Me.lblPr.Size = New System.Drawing.Size(41, 22)
        Me.lblPr.TabIndex = 15
        '
        'lblComune
        '
        Me.lblComune.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblComune.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblComune.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblComune.Location = New System.Drawing.Point(190, 116)
        Me.lblComune.Name = "lblComune"
        Me.lblComune.Size = New System.Drawing.Size(369, 22)
        Me.lblComune.TabIndex = 14
        '
        'lblCap
        '
        Me.lblCap.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCap.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblCap.Location = New System.Drawing.Point(66, 116)
        Me.lblCap.Name = "lblCap"
        Me.lblCap.Size = New System.Drawing.Size(59, 22)
        Me.lblCap.TabIndex = 13
        '
        'lblIndirizzo
        '
        Me.lblIndirizzo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblIndirizzo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIndirizzo.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblIndirizzo.Location = New System.Drawing.Point(66, 76)
        Me.lblIndirizzo.Name = "lblIndirizzo"
        Me.lblIndirizzo.Size = New System.Drawing.Size(572, 22)
        Me.lblIndirizzo.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label8.Location = New System.Drawing.Point(9, 239)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "e-mail"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(6, 202)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 17)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Web"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label6.Location = New System.Drawing.Point(6, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 17)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Tel."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label5.Location = New System.Drawing.Point(577, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 17)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Pr"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label4.Location = New System.Drawing.Point(131, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 17)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Località"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(6, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Cap"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(6, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Indirizzo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(6, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Agenzia"
        '
        'lblRagSoc
        '
        Me.lblRagSoc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRagSoc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRagSoc.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblRagSoc.Location = New System.Drawing.Point(66, 37)
        Me.lblRagSoc.Name = "lblRagSoc"
        Me.lblRagSoc.Size = New System.Drawing.Size(572, 22)
        Me.lblRagSoc.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label9.Location = New System.Drawing.Point(6, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 17)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Num.Utente"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label10.Location = New System.Drawing.Point(200, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 17)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "P.Iva"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label11.Location = New System.Drawing.Point(464, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(117, 17)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "N.Import Adozioni"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.cmbSubAgenti)
        Me.GroupBox2.Controls.Add(Me.numImportTrend)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.numImport)
        Me.GroupBox2.Controls.Add(Me.txtPartitaIva)
        Me.GroupBox2.Controls.Add(Me.txtNumUtente)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 292)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(648, 131)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label13.Location = New System.Drawing.Point(6, 81)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(253, 17)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "Selezionare tipologia gestione sub-Agenti"
        '
        'cmbSubAgenti
        '
        Me.cmbSubAgenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubAgenti.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbSubAgenti.FormattingEnabled = True
        Me.cmbSubAgenti.Items.AddRange(New Object() {"0 - Gestione senza dettaglio per editore", "1 - Gestione con dettaglio per editore"})
        Me.cmbSubAgenti.Location = New System.Drawing.Point(6, 101)
        Me.cmbSubAgenti.Name = "cmbSubAgenti"
        Me.cmbSubAgenti.Size = New System.Drawing.Size(456, 24)
        Me.cmbSubAgenti.TabIndex = 56
        '
        'numImportTrend
        '
        Me.numImportTrend.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numImportTrend.Location = New System.Drawing.Point(589, 65)
        Me.numImportTrend.Name = "numImportTrend"
        Me.numImportTrend.Size = New System.Drawing.Size(49, 24)
        Me.numImportTrend.TabIndex = 16
        Me.numImportTrend.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label22.Location = New System.Drawing.Point(464, 67)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 17)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "N.Import Trend"
        Me.Label22.Visible = False
        '
        'numImport
        '
        Me.numImport.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.numImport.Location = New System.Drawing.Point(591, 24)
        Me.numImport.Name = "numImport"
        Me.numImport.Size = New System.Drawing.Size(47, 24)
        Me.numImport.TabIndex = 14
        '
        'txtPartitaIva
        '
        Me.txtPartitaIva.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtPartitaIva.Location = New System.Drawing.Point(245, 24)
        Me.txtPartitaIva.Name = "txtPartitaIva"
        Me.txtPartitaIva.Size = New System.Drawing.Size(217, 24)
        Me.txtPartitaIva.TabIndex = 13
        '
        'txtNumUtente
        '
        Me.txtNumUtente.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtNumUtente.Location = New System.Drawing.Point(94, 24)
        Me.txtNumUtente.Name = "txtNumUtente"
        Me.txtNumUtente.Size = New System.Drawing.Size(100, 24)
        Me.txtNumUtente.TabIndex = 12
        '
        'btnSalva
        '
        Me.btnSalva.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSalva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalva.Image = My.Resources.Resources.save32
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalva.Location = New System.Drawing.Point(109, 443)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(130, 40)
        Me.btnSalva.TabIndex = 25
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(447, 444)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 24
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = My.Resources.Resources.printer32
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(280, 443)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(130, 40)
        Me.btnStampa.TabIndex = 26
        Me.btnStampa.Text = "Stampa "
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'XfrmVisualizzaLicenza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 496)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "XfrmVisualizzaLicenza"
        Me.Text = "Dati Licenza"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numImportTrend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblMail As System.Windows.Forms.Label
    Friend WithEvents lblWeb As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblTel2 As System.Windows.Forms.Label
    Friend WithEvents lblTel1 As System.Windows.Forms.Label
    Friend WithEvents lblPr As System.Windows.Forms.Label
    Friend WithEvents lblComune As System.Windows.Forms.Label
    Friend WithEvents lblCap As System.Windows.Forms.Label
    Friend WithEvents lblIndirizzo As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRagSoc As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents numImportTrend As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents numImport As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtPartitaIva As System.Windows.Forms.TextBox
    Friend WithEvents txtNumUtente As System.Windows.Forms.TextBox
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents lblCodice As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbSubAgenti As System.Windows.Forms.ComboBox
End Class
