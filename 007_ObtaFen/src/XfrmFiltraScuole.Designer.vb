<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmFiltraScuole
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk1E = New System.Windows.Forms.CheckBox()
        Me.chk1M = New System.Windows.Forms.CheckBox()
        Me.chkXX = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbProvince = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTipiScuola = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtComune = New DevExpress.XtraEditors.ButtonEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbProvince.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTipiScuola.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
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
        Me.chk1E.ForeColor = System.Drawing.Color.White
        Me.chk1E.Location = New System.Drawing.Point(392, 29)
        Me.chk1E.Name = "chk1E"
        Me.chk1E.Size = New System.Drawing.Size(43, 22)
        Me.chk1E.TabIndex = 2
        Me.chk1E.Text = "1E"
        Me.chk1E.UseVisualStyleBackColor = True
        '
        'chk1M
        '
        Me.chk1M.AutoSize = True
        Me.chk1M.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk1M.Checked = True
        Me.chk1M.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk1M.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.chk1M.ForeColor = System.Drawing.Color.White
        Me.chk1M.Location = New System.Drawing.Point(336, 29)
        Me.chk1M.Name = "chk1M"
        Me.chk1M.Size = New System.Drawing.Size(47, 22)
        Me.chk1M.TabIndex = 1
        Me.chk1M.Text = "1M"
        Me.chk1M.UseVisualStyleBackColor = True
        '
        'chkXX
        '
        Me.chkXX.AutoSize = True
        Me.chkXX.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkXX.Checked = True
        Me.chkXX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkXX.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.chkXX.ForeColor = System.Drawing.Color.White
        Me.chkXX.Location = New System.Drawing.Point(279, 29)
        Me.chkXX.Name = "chkXX"
        Me.chkXX.Size = New System.Drawing.Size(45, 22)
        Me.chkXX.TabIndex = 0
        Me.chkXX.Text = "XX"
        Me.chkXX.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmbProvince)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.chk1E)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.chk1M)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkXX)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtTipiScuola)
        Me.GroupBox1.Controls.Add(Me.txtComune)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(611, 257)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'cmbProvince
        '
        Me.cmbProvince.EditValue = ""
        Me.cmbProvince.Location = New System.Drawing.Point(119, 90)
        Me.cmbProvince.Name = "cmbProvince"
        Me.cmbProvince.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.cmbProvince.Properties.Appearance.Options.UseFont = True
        Me.cmbProvince.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.cmbProvince.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing), New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing)})
        Me.cmbProvince.Properties.SelectAllItemCaption = "(Seleziona tutte le province)"
        Me.cmbProvince.Size = New System.Drawing.Size(374, 22)
        Me.cmbProvince.TabIndex = 44
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(120, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Tipi Scuola"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(116, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Provincia"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(116, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Comune"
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
        Me.txtTipiScuola.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtTipiScuola.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtTipiScuola.RightToLeft = System.Windows.Forms.RightToLeft.[No]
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
        Me.txtComune.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.txtComune.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.txtComune.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.txtComune.Size = New System.Drawing.Size(374, 22)
        Me.txtComune.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.btnEsci)
        Me.GroupBox2.Controls.Add(Me.btnSalva)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 264)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(609, 74)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.save32
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(71, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 40)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Salva Filtro"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(409, 22)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 11
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalva.Image = My.Resources.Resources.save32
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalva.Location = New System.Drawing.Point(-390, 22)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(130, 40)
        Me.btnSalva.TabIndex = 10
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'Appearance
        '
        Me.Appearance.BackColor = System.Drawing.Color.SteelBlue
        Me.Appearance.Options.UseBackColor = True
        '
        'XfrmFiltraScuole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(613, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "XfrmFiltraScuole"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Crea filtro ricerca scuole"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.cmbProvince.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTipiScuola.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComune.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTipiScuola As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtComune As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chk1E As System.Windows.Forms.CheckBox
    Friend WithEvents chk1M As System.Windows.Forms.CheckBox
    Friend WithEvents chkXX As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmbProvince As DevExpress.XtraEditors.CheckedComboBoxEdit
End Class
