<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmListaAnagrafiche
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdTipoStampa4 = New System.Windows.Forms.RadioButton
        Me.rdTipoStampa3 = New System.Windows.Forms.RadioButton
        Me.rdTipoStampa2 = New System.Windows.Forms.RadioButton
        Me.rdTipoStampa1 = New System.Windows.Forms.RadioButton
        Me.grpFiltro = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSezione = New DevExpress.XtraEditors.ButtonEdit
        Me.txtComune = New DevExpress.XtraEditors.ButtonEdit
        Me.txtProvincia = New DevExpress.XtraEditors.ButtonEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnNuovo = New System.Windows.Forms.Button
        Me.btnStampa = New System.Windows.Forms.Button
        Me.btnEsci = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.grpFiltro.SuspendLayout()
        CType(Me.txtSezione.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvincia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdTipoStampa4)
        Me.GroupBox1.Controls.Add(Me.rdTipoStampa3)
        Me.GroupBox1.Controls.Add(Me.rdTipoStampa2)
        Me.GroupBox1.Controls.Add(Me.rdTipoStampa1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(151, 171)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo Stampa"
        '
        'rdTipoStampa4
        '
        Me.rdTipoStampa4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoStampa4.Location = New System.Drawing.Point(16, 131)
        Me.rdTipoStampa4.Name = "rdTipoStampa4"
        Me.rdTipoStampa4.Size = New System.Drawing.Size(118, 17)
        Me.rdTipoStampa4.TabIndex = 3
        Me.rdTipoStampa4.Text = "Anagrafica Scuole"
        Me.rdTipoStampa4.UseVisualStyleBackColor = True
        '
        'rdTipoStampa3
        '
        Me.rdTipoStampa3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoStampa3.Location = New System.Drawing.Point(16, 97)
        Me.rdTipoStampa3.Name = "rdTipoStampa3"
        Me.rdTipoStampa3.Size = New System.Drawing.Size(118, 17)
        Me.rdTipoStampa3.TabIndex = 2
        Me.rdTipoStampa3.Text = "Anagrafica Soci"
        Me.rdTipoStampa3.UseVisualStyleBackColor = True
        '
        'rdTipoStampa2
        '
        Me.rdTipoStampa2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoStampa2.Location = New System.Drawing.Point(16, 64)
        Me.rdTipoStampa2.Name = "rdTipoStampa2"
        Me.rdTipoStampa2.Size = New System.Drawing.Size(118, 17)
        Me.rdTipoStampa2.TabIndex = 1
        Me.rdTipoStampa2.Text = "Anagrafica Agenzie"
        Me.rdTipoStampa2.UseVisualStyleBackColor = True
        '
        'rdTipoStampa1
        '
        Me.rdTipoStampa1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdTipoStampa1.Checked = True
        Me.rdTipoStampa1.Location = New System.Drawing.Point(16, 31)
        Me.rdTipoStampa1.Name = "rdTipoStampa1"
        Me.rdTipoStampa1.Size = New System.Drawing.Size(118, 24)
        Me.rdTipoStampa1.TabIndex = 0
        Me.rdTipoStampa1.TabStop = True
        Me.rdTipoStampa1.Text = "Anagrafica Editori"
        Me.rdTipoStampa1.UseVisualStyleBackColor = True
        '
        'grpFiltro
        '
        Me.grpFiltro.Controls.Add(Me.Label3)
        Me.grpFiltro.Controls.Add(Me.txtSezione)
        Me.grpFiltro.Controls.Add(Me.txtComune)
        Me.grpFiltro.Controls.Add(Me.txtProvincia)
        Me.grpFiltro.Controls.Add(Me.Label2)
        Me.grpFiltro.Controls.Add(Me.Label1)
        Me.grpFiltro.Location = New System.Drawing.Point(179, 13)
        Me.grpFiltro.Name = "grpFiltro"
        Me.grpFiltro.Size = New System.Drawing.Size(398, 171)
        Me.grpFiltro.TabIndex = 1
        Me.grpFiltro.TabStop = False
        Me.grpFiltro.Text = "Filtro Stampa"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Sezione"
        '
        'txtSezione
        '
        Me.txtSezione.Enabled = False
        Me.txtSezione.EnterMoveNextControl = True
        Me.txtSezione.Location = New System.Drawing.Point(6, 46)
        Me.txtSezione.Name = "txtSezione"
        Me.txtSezione.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtSezione.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtSezione.Properties.Appearance.Options.UseBackColor = True
        Me.txtSezione.Properties.Appearance.Options.UseFont = True
        Me.txtSezione.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtSezione.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtSezione.Properties.ReadOnly = True
        Me.txtSezione.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSezione.Size = New System.Drawing.Size(374, 22)
        Me.txtSezione.TabIndex = 9
        '
        'txtComune
        '
        Me.txtComune.EnterMoveNextControl = True
        Me.txtComune.Location = New System.Drawing.Point(6, 92)
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtComune.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune.Properties.Appearance.Options.UseFont = True
        Me.txtComune.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtComune.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtComune.Properties.ReadOnly = True
        Me.txtComune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComune.Size = New System.Drawing.Size(310, 22)
        Me.txtComune.TabIndex = 6
        '
        'txtProvincia
        '
        Me.txtProvincia.EnterMoveNextControl = True
        Me.txtProvincia.Location = New System.Drawing.Point(320, 92)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtProvincia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtProvincia.Properties.Appearance.Options.UseBackColor = True
        Me.txtProvincia.Properties.Appearance.Options.UseFont = True
        Me.txtProvincia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.txtProvincia.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtProvincia.Properties.ReadOnly = True
        Me.txtProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProvincia.Size = New System.Drawing.Size(60, 22)
        Me.txtProvincia.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(317, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 17)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Provincia"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Comune"
        '
        'btnNuovo
        '
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(306, 208)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(125, 40)
        Me.btnNuovo.TabIndex = 18
        Me.btnNuovo.Text = "Nuova Ricerca"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = My.Resources.Resources.printer32
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(13, 208)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(125, 40)
        Me.btnStampa.TabIndex = 17
        Me.btnStampa.Text = "Stampa "
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStampa.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(452, 208)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(125, 40)
        Me.btnEsci.TabIndex = 16
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'XfrmListaAnagrafiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 262)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.grpFiltro)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "XfrmListaAnagrafiche"
        Me.Text = "Lista Anagrafiche"
        Me.GroupBox1.ResumeLayout(False)
        Me.grpFiltro.ResumeLayout(False)
        Me.grpFiltro.PerformLayout()
        CType(Me.txtSezione.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvincia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdTipoStampa4 As System.Windows.Forms.RadioButton
    Friend WithEvents rdTipoStampa3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdTipoStampa2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdTipoStampa1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpFiltro As System.Windows.Forms.GroupBox
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSezione As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtComune As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtProvincia As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
