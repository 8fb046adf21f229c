<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaStampante
    Inherits System.Windows.Forms.Form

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbStampanti = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.numCopie = New System.Windows.Forms.NumericUpDown
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnAnteprima = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numCopie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbStampanti)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(461, 65)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Stampanti "
        '
        'cmbStampanti
        '
        Me.cmbStampanti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStampanti.FormattingEnabled = True
        Me.cmbStampanti.Location = New System.Drawing.Point(6, 28)
        Me.cmbStampanti.Name = "cmbStampanti"
        Me.cmbStampanti.Size = New System.Drawing.Size(443, 21)
        Me.cmbStampanti.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.numCopie)
        Me.GroupBox3.Location = New System.Drawing.Point(222, 84)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(252, 64)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(105, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Numero Copie"
        '
        'numCopie
        '
        Me.numCopie.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numCopie.Location = New System.Drawing.Point(185, 19)
        Me.numCopie.Name = "numCopie"
        Me.numCopie.Size = New System.Drawing.Size(60, 24)
        Me.numCopie.TabIndex = 1
        Me.numCopie.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnExit
        '
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnExit.Image = Global.ObtaFen.My.Resources.Resources.Close_window32
        Me.btnExit.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExit.Location = New System.Drawing.Point(376, 175)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(86, 60)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "Uscita"
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnAnteprima
        '
        Me.btnAnteprima.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.btnAnteprima.Image = Global.ObtaFen.My.Resources.Resources.search32
        Me.btnAnteprima.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAnteprima.Location = New System.Drawing.Point(203, 174)
        Me.btnAnteprima.Name = "btnAnteprima"
        Me.btnAnteprima.Size = New System.Drawing.Size(86, 61)
        Me.btnAnteprima.TabIndex = 4
        Me.btnAnteprima.Text = "Anteprima"
        Me.btnAnteprima.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnteprima.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Image = Global.ObtaFen.My.Resources.Resources.printer32
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOk.Location = New System.Drawing.Point(36, 174)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(89, 63)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "Ok"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'frmSceltaStampante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 243)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnAnteprima)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmSceltaStampante"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selezionare la stampante"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numCopie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbStampanti As System.Windows.Forms.ComboBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnAnteprima As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents numCopie As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
