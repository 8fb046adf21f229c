<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmListaScuolePervenute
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtTipiScuola = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtComune = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtProvincia = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk1E = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chk1M = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkXX = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnStampa = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.grpTipoStampa = New System.Windows.Forms.GroupBox()
        Me.rdSceltaStampa = New DevExpress.XtraEditors.RadioGroup()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtTipiScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvincia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTipoStampa.SuspendLayout()
        CType(Me.rdSceltaStampa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTipiScuola)
        Me.GroupBox1.Controls.Add(Me.txtComune)
        Me.GroupBox1.Controls.Add(Me.txtProvincia)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.chk1E)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chk1M)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkXX)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(611, 257)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'txtTipiScuola
        '
        Me.txtTipiScuola.EnterMoveNextControl = True
        Me.txtTipiScuola.Location = New System.Drawing.Point(119, 197)
        Me.txtTipiScuola.Name = "txtTipiScuola"
        Me.txtTipiScuola.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtTipiScuola.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtTipiScuola.Properties.Appearance.Options.UseBackColor = True
        Me.txtTipiScuola.Properties.Appearance.Options.UseFont = True
        Me.txtTipiScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtTipiScuola.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtTipiScuola.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTipiScuola.Size = New System.Drawing.Size(374, 22)
        Me.txtTipiScuola.TabIndex = 2
        '
        'txtComune
        '
        Me.txtComune.EnterMoveNextControl = True
        Me.txtComune.Location = New System.Drawing.Point(119, 141)
        Me.txtComune.Name = "txtComune"
        Me.txtComune.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtComune.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtComune.Properties.Appearance.Options.UseBackColor = True
        Me.txtComune.Properties.Appearance.Options.UseFont = True
        Me.txtComune.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtComune.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtComune.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComune.Size = New System.Drawing.Size(374, 22)
        Me.txtComune.TabIndex = 1
        '
        'txtProvincia
        '
        Me.txtProvincia.EnterMoveNextControl = True
        Me.txtProvincia.Location = New System.Drawing.Point(119, 86)
        Me.txtProvincia.Name = "txtProvincia"
        Me.txtProvincia.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtProvincia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtProvincia.Properties.Appearance.Options.UseBackColor = True
        Me.txtProvincia.Properties.Appearance.Options.UseFont = True
        Me.txtProvincia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.txtProvincia.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtProvincia.Size = New System.Drawing.Size(374, 22)
        Me.txtProvincia.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label4.Location = New System.Drawing.Point(116, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 18)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Esclusione Paritarie"
        '
        'chk1E
        '
        Me.chk1E.AutoSize = True
        Me.chk1E.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk1E.Checked = True
        Me.chk1E.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk1E.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.chk1E.Location = New System.Drawing.Point(392, 29)
        Me.chk1E.Name = "chk1E"
        Me.chk1E.Size = New System.Drawing.Size(43, 22)
        Me.chk1E.TabIndex = 2
        Me.chk1E.Text = "1E"
        Me.chk1E.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(120, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Tipi Scuola"
        '
        'chk1M
        '
        Me.chk1M.AutoSize = True
        Me.chk1M.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk1M.Checked = True
        Me.chk1M.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk1M.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.chk1M.Location = New System.Drawing.Point(336, 29)
        Me.chk1M.Name = "chk1M"
        Me.chk1M.Size = New System.Drawing.Size(47, 22)
        Me.chk1M.TabIndex = 1
        Me.chk1M.Text = "1M"
        Me.chk1M.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(116, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Provincia"
        '
        'chkXX
        '
        Me.chkXX.AutoSize = True
        Me.chkXX.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkXX.Checked = True
        Me.chkXX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkXX.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.chkXX.Location = New System.Drawing.Point(279, 29)
        Me.chkXX.Name = "chkXX"
        Me.chkXX.Size = New System.Drawing.Size(45, 22)
        Me.chkXX.TabIndex = 0
        Me.chkXX.Text = "XX"
        Me.chkXX.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(116, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Comune"
        '
        'btnNuovo
        '
        Me.btnNuovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuovo.Image = My.Resources.Resources.refresh32
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Location = New System.Drawing.Point(352, 332)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(125, 40)
        Me.btnNuovo.TabIndex = 21
        Me.btnNuovo.Text = "Nuova Ricerca"
        Me.btnNuovo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNuovo.UseVisualStyleBackColor = True
        '
        'btnStampa
        '
        Me.btnStampa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.Image = My.Resources.Resources.printer32
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(13, 332)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(125, 40)
        Me.btnStampa.TabIndex = 20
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
        Me.btnEsci.Location = New System.Drawing.Point(498, 332)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(125, 40)
        Me.btnEsci.TabIndex = 19
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'grpTipoStampa
        '
        Me.grpTipoStampa.Controls.Add(Me.rdSceltaStampa)
        Me.grpTipoStampa.Location = New System.Drawing.Point(12, 13)
        Me.grpTipoStampa.Name = "grpTipoStampa"
        Me.grpTipoStampa.Size = New System.Drawing.Size(611, 58)
        Me.grpTipoStampa.TabIndex = 22
        Me.grpTipoStampa.TabStop = False
        Me.grpTipoStampa.Text = "Tipo Stampa"
        '
        'rdSceltaStampa
        '
        Me.rdSceltaStampa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdSceltaStampa.Location = New System.Drawing.Point(3, 17)
        Me.rdSceltaStampa.Name = "rdSceltaStampa"
        Me.rdSceltaStampa.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rdSceltaStampa.Properties.Appearance.Options.UseBackColor = True
        Me.rdSceltaStampa.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1, Short), "Tutte le Scuole"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2, Short), "Solo Scuole Pervenute"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3, Short), "Solo Scuole non Pervenute")})
        Me.rdSceltaStampa.Size = New System.Drawing.Size(605, 38)
        Me.rdSceltaStampa.TabIndex = 0
        '
        'XfrmListaScuolePervenute
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 392)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpTipoStampa)
        Me.Controls.Add(Me.btnNuovo)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "XfrmListaScuolePervenute"
        Me.Text = "Lista Scuole Pervenute e Non"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtTipiScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvincia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTipoStampa.ResumeLayout(False)
        CType(Me.rdSceltaStampa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTipiScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtComune As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtProvincia As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chk1E As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chk1M As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkXX As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents grpTipoStampa As System.Windows.Forms.GroupBox
    Friend WithEvents rdSceltaStampa As DevExpress.XtraEditors.RadioGroup
End Class
