<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmSostituzioneAgente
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
        Me.grpAgente = New System.Windows.Forms.GroupBox()
        Me.txtSubAgente1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtDescAgente1 = New DevExpress.XtraEditors.TextEdit()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSubAgente2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtDescAgente2 = New DevExpress.XtraEditors.TextEdit()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.grpAgente.SuspendLayout()
        CType(Me.txtSubAgente1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescAgente1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtSubAgente2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescAgente2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpAgente
        '
        Me.grpAgente.Controls.Add(Me.txtSubAgente1)
        Me.grpAgente.Controls.Add(Me.txtDescAgente1)
        Me.grpAgente.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAgente.ForeColor = System.Drawing.Color.Maroon
        Me.grpAgente.Location = New System.Drawing.Point(16, 12)
        Me.grpAgente.Name = "grpAgente"
        Me.grpAgente.Size = New System.Drawing.Size(592, 51)
        Me.grpAgente.TabIndex = 2
        Me.grpAgente.TabStop = False
        Me.grpAgente.Text = "Seleziona Agente da Sostituire"
        '
        'txtSubAgente1
        '
        Me.txtSubAgente1.Location = New System.Drawing.Point(6, 19)
        Me.txtSubAgente1.Name = "txtSubAgente1"
        Me.txtSubAgente1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtSubAgente1.Properties.Appearance.Options.UseFont = True
        Me.txtSubAgente1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True)})
        Me.txtSubAgente1.Properties.ReadOnly = True
        Me.txtSubAgente1.Size = New System.Drawing.Size(111, 22)
        Me.txtSubAgente1.TabIndex = 2
        '
        'txtDescAgente1
        '
        Me.txtDescAgente1.Location = New System.Drawing.Point(123, 19)
        Me.txtDescAgente1.Name = "txtDescAgente1"
        Me.txtDescAgente1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtDescAgente1.Properties.Appearance.Options.UseFont = True
        Me.txtDescAgente1.Size = New System.Drawing.Size(460, 22)
        Me.txtDescAgente1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSubAgente2)
        Me.GroupBox1.Controls.Add(Me.txtDescAgente2)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(16, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(592, 51)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Seleziona Nuovo Agente "
        '
        'txtSubAgente2
        '
        Me.txtSubAgente2.Location = New System.Drawing.Point(6, 19)
        Me.txtSubAgente2.Name = "txtSubAgente2"
        Me.txtSubAgente2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtSubAgente2.Properties.Appearance.Options.UseFont = True
        Me.txtSubAgente2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.find_16x16, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True)})
        Me.txtSubAgente2.Properties.ReadOnly = True
        Me.txtSubAgente2.Size = New System.Drawing.Size(111, 22)
        Me.txtSubAgente2.TabIndex = 2
        '
        'txtDescAgente2
        '
        Me.txtDescAgente2.Location = New System.Drawing.Point(123, 19)
        Me.txtDescAgente2.Name = "txtDescAgente2"
        Me.txtDescAgente2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.txtDescAgente2.Properties.Appearance.Options.UseFont = True
        Me.txtDescAgente2.Size = New System.Drawing.Size(460, 22)
        Me.txtDescAgente2.TabIndex = 1
        '
        'btnChiudi
        '
        Me.btnChiudi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChiudi.Image = My.Resources.Resources.Close_window32
        Me.btnChiudi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChiudi.Location = New System.Drawing.Point(367, 180)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(130, 40)
        Me.btnChiudi.TabIndex = 6
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'btnSalva
        '
        Me.btnSalva.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalva.Image = My.Resources.Resources.save32
        Me.btnSalva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalva.Location = New System.Drawing.Point(111, 180)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(130, 40)
        Me.btnSalva.TabIndex = 7
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'XfrmSostituzioneAgente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 255)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSalva)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpAgente)
        Me.KeyPreview = True
        Me.Name = "XfrmSostituzioneAgente"
        Me.Text = "Sostituzione Agente"
        Me.grpAgente.ResumeLayout(False)
        CType(Me.txtSubAgente1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescAgente1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.txtSubAgente2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescAgente2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAgente As System.Windows.Forms.GroupBox
    Friend WithEvents txtSubAgente1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtDescAgente1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSubAgente2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtDescAgente2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
End Class
