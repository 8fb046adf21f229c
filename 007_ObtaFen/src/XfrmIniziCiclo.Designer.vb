<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmIniziCiclo
    Inherits DevExpress.XtraEditors.XtraForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla tramite l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XfrmIniziCiclo))
        Me.chkSaltoPagina = New System.Windows.Forms.CheckBox()
        Me.cmbAgenti = New System.Windows.Forms.ComboBox()
        Me.grpAgente = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.rdTipoStampa = New DevExpress.XtraEditors.RadioGroup()
        Me.grpClassi = New DevExpress.XtraEditors.GroupControl()
        Me.chkSup3 = New System.Windows.Forms.CheckBox()
        Me.chkSup1 = New System.Windows.Forms.CheckBox()
        Me.chkMedie = New System.Windows.Forms.CheckBox()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.chkElementare1 = New System.Windows.Forms.CheckBox()
        Me.chkElementare4 = New System.Windows.Forms.CheckBox()
        CType(Me.grpAgente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAgente.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.rdTipoStampa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpClassi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpClassi.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkSaltoPagina
        '
        Me.chkSaltoPagina.AutoSize = True
        Me.chkSaltoPagina.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaltoPagina.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.chkSaltoPagina.Location = New System.Drawing.Point(5, 62)
        Me.chkSaltoPagina.Name = "chkSaltoPagina"
        Me.chkSaltoPagina.Size = New System.Drawing.Size(246, 21)
        Me.chkSaltoPagina.TabIndex = 44
        Me.chkSaltoPagina.Text = "Salto pagina per cambio sub-agente"
        Me.chkSaltoPagina.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSaltoPagina.UseVisualStyleBackColor = True
        '
        'cmbAgenti
        '
        Me.cmbAgenti.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbAgenti.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAgenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgenti.FormattingEnabled = True
        Me.cmbAgenti.Location = New System.Drawing.Point(5, 35)
        Me.cmbAgenti.Name = "cmbAgenti"
        Me.cmbAgenti.Size = New System.Drawing.Size(512, 21)
        Me.cmbAgenti.Sorted = True
        Me.cmbAgenti.TabIndex = 43
        '
        'grpAgente
        '
        Me.grpAgente.Controls.Add(Me.chkSaltoPagina)
        Me.grpAgente.Controls.Add(Me.cmbAgenti)
        Me.grpAgente.Location = New System.Drawing.Point(12, 12)
        Me.grpAgente.Name = "grpAgente"
        Me.grpAgente.Size = New System.Drawing.Size(531, 100)
        Me.grpAgente.TabIndex = 22
        Me.grpAgente.Text = "Seleziona Sub-Agente"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.rdTipoStampa)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 118)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(304, 100)
        Me.GroupControl1.TabIndex = 23
        Me.GroupControl1.Text = "Tipo Stampa"
        '
        'rdTipoStampa
        '
        Me.rdTipoStampa.EditValue = CType(1, Short)
        Me.rdTipoStampa.Location = New System.Drawing.Point(6, 25)
        Me.rdTipoStampa.Name = "rdTipoStampa"
        Me.rdTipoStampa.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdTipoStampa.Properties.Appearance.Options.UseBackColor = True
        Me.rdTipoStampa.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rdTipoStampa.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Stampa Totali"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Stampa con dettaglio scuole")})
        Me.rdTipoStampa.Size = New System.Drawing.Size(290, 70)
        Me.rdTipoStampa.TabIndex = 0
        '
        'grpClassi
        '
        Me.grpClassi.Controls.Add(Me.chkElementare4)
        Me.grpClassi.Controls.Add(Me.chkElementare1)
        Me.grpClassi.Controls.Add(Me.chkSup3)
        Me.grpClassi.Controls.Add(Me.chkSup1)
        Me.grpClassi.Controls.Add(Me.chkMedie)
        Me.grpClassi.Location = New System.Drawing.Point(322, 118)
        Me.grpClassi.Name = "grpClassi"
        Me.grpClassi.Size = New System.Drawing.Size(221, 100)
        Me.grpClassi.TabIndex = 24
        Me.grpClassi.Text = "Selezionare Classe/Scuola"
        '
        'chkSup3
        '
        Me.chkSup3.AutoSize = True
        Me.chkSup3.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkSup3.Location = New System.Drawing.Point(141, 56)
        Me.chkSup3.Name = "chkSup3"
        Me.chkSup3.Size = New System.Drawing.Size(66, 31)
        Me.chkSup3.TabIndex = 2
        Me.chkSup3.Text = "3 Superiore"
        Me.chkSup3.UseVisualStyleBackColor = True
        '
        'chkSup1
        '
        Me.chkSup1.AutoSize = True
        Me.chkSup1.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkSup1.Location = New System.Drawing.Point(69, 56)
        Me.chkSup1.Name = "chkSup1"
        Me.chkSup1.Size = New System.Drawing.Size(66, 31)
        Me.chkSup1.TabIndex = 1
        Me.chkSup1.Text = "1 Superiore"
        Me.chkSup1.UseVisualStyleBackColor = True
        '
        'chkMedie
        '
        Me.chkMedie.AutoSize = True
        Me.chkMedie.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkMedie.Location = New System.Drawing.Point(6, 56)
        Me.chkMedie.Name = "chkMedie"
        Me.chkMedie.Size = New System.Drawing.Size(48, 31)
        Me.chkMedie.TabIndex = 0
        Me.chkMedie.Text = "1 Media"
        Me.chkMedie.UseVisualStyleBackColor = True
        '
        'btnNuovo
        '
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(213, 233)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(130, 40)
        Me.btnNuovo.TabIndex = 27
        Me.btnNuovo.Text = "Nuova Ricerca"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = CType(resources.GetObject("btnStampa.Image"), System.Drawing.Image)
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(18, 233)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(130, 40)
        Me.btnStampa.TabIndex = 26
        Me.btnStampa.Text = "Stampa Elenco"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(413, 233)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 25
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'chkElementare1
        '
        Me.chkElementare1.AutoSize = True
        Me.chkElementare1.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkElementare1.Location = New System.Drawing.Point(17, 24)
        Me.chkElementare1.Name = "chkElementare1"
        Me.chkElementare1.Size = New System.Drawing.Size(74, 31)
        Me.chkElementare1.TabIndex = 3
        Me.chkElementare1.Text = "1 Elementare"
        Me.chkElementare1.UseVisualStyleBackColor = True
        '
        'chkElementare4
        '
        Me.chkElementare4.AutoSize = True
        Me.chkElementare4.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkElementare4.Location = New System.Drawing.Point(97, 25)
        Me.chkElementare4.Name = "chkElementare4"
        Me.chkElementare4.Size = New System.Drawing.Size(74, 31)
        Me.chkElementare4.TabIndex = 4
        Me.chkElementare4.Text = "4 Elementare"
        Me.chkElementare4.UseVisualStyleBackColor = True
        '
        'XfrmIniziCiclo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 287)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.grpClassi)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.grpAgente)
        Me.Name = "XfrmIniziCiclo"
        Me.Text = "Stampa inizi ciclo per sub-agenti"
        CType(Me.grpAgente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAgente.ResumeLayout(False)
        Me.grpAgente.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.rdTipoStampa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpClassi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpClassi.ResumeLayout(False)
        Me.grpClassi.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkSaltoPagina As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAgenti As System.Windows.Forms.ComboBox
    Friend WithEvents grpAgente As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rdTipoStampa As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents grpClassi As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkSup3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSup1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkMedie As System.Windows.Forms.CheckBox
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents chkElementare4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkElementare1 As System.Windows.Forms.CheckBox
End Class
