<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XfrmSelEditori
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
        Me.lstEditori = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        Me.btnDeseleziona = New System.Windows.Forms.Button()
        Me.btnSeleziona = New System.Windows.Forms.Button()
        CType(Me.lstEditori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstEditori
        '
        Me.lstEditori.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEditori.Appearance.Options.UseFont = True
        Me.lstEditori.CheckOnClick = True
        Me.lstEditori.Location = New System.Drawing.Point(12, 12)
        Me.lstEditori.Name = "lstEditori"
        Me.lstEditori.Size = New System.Drawing.Size(431, 498)
        Me.lstEditori.TabIndex = 47
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Image = Global.ObtaFen.My.Resources.Resources.save32
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.Location = New System.Drawing.Point(12, 577)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(130, 40)
        Me.btnOk.TabIndex = 49
        Me.btnOk.Text = "Salva "
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnEsci
        '
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEsci.Image = Global.ObtaFen.My.Resources.Resources.Close_window32
        Me.btnEsci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEsci.Location = New System.Drawing.Point(313, 577)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(130, 40)
        Me.btnEsci.TabIndex = 48
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEsci.UseVisualStyleBackColor = True
        '
        'btnDeseleziona
        '
        Me.btnDeseleziona.Image = Global.ObtaFen.My.Resources.Resources.deseleziona_User24
        Me.btnDeseleziona.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeseleziona.Location = New System.Drawing.Point(138, 516)
        Me.btnDeseleziona.Name = "btnDeseleziona"
        Me.btnDeseleziona.Size = New System.Drawing.Size(120, 33)
        Me.btnDeseleziona.TabIndex = 51
        Me.btnDeseleziona.Text = "Deseleziona tutti"
        Me.btnDeseleziona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeseleziona.UseVisualStyleBackColor = True
        '
        'btnSeleziona
        '
        Me.btnSeleziona.Image = Global.ObtaFen.My.Resources.Resources.seleziona_user24
        Me.btnSeleziona.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSeleziona.Location = New System.Drawing.Point(12, 516)
        Me.btnSeleziona.Name = "btnSeleziona"
        Me.btnSeleziona.Size = New System.Drawing.Size(120, 33)
        Me.btnSeleziona.TabIndex = 50
        Me.btnSeleziona.Text = "Seleziona Tutti"
        Me.btnSeleziona.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSeleziona.UseVisualStyleBackColor = True
        '
        'XfrmSelEditori
        '
        Me.Appearance.BackColor = System.Drawing.Color.Gray
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(455, 629)
        Me.Controls.Add(Me.btnDeseleziona)
        Me.Controls.Add(Me.btnSeleziona)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnEsci)
        Me.Controls.Add(Me.lstEditori)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "XfrmSelEditori"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "XfrmSelEditori"
        CType(Me.lstEditori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstEditori As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
    Friend WithEvents btnDeseleziona As System.Windows.Forms.Button
    Friend WithEvents btnSeleziona As System.Windows.Forms.Button
End Class
