Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcAddDelColonneDG
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ' NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    ' Può essere modificata in Progettazione Windows Form.  
    ' Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CkListCampi = New System.Windows.Forms.CheckedListBox()
        Me.SuspendLayout()
        '
        'CkListCampi
        '
        Me.CkListCampi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CkListCampi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CkListCampi.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CkListCampi.ForeColor = System.Drawing.Color.Navy
        Me.CkListCampi.FormattingEnabled = True
        Me.CkListCampi.Location = New System.Drawing.Point(0, 0)
        Me.CkListCampi.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.CkListCampi.Name = "CkListCampi"
        Me.CkListCampi.Size = New System.Drawing.Size(319, 308)
        Me.CkListCampi.TabIndex = 0
        '
        'UcAddDelColonneDG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.CkListCampi)
        Me.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "UcAddDelColonneDG"
        Me.Size = New System.Drawing.Size(319, 308)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CkListCampi As System.Windows.Forms.CheckedListBox

End Class
