<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAntePrimaStampe
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAntePrimaStampe))
        Me.cr = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.SuspendLayout()
        '
        'cr
        '
        Me.cr.ActiveViewIndex = -1
        Me.cr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cr.Location = New System.Drawing.Point(0, 0)
        Me.cr.Name = "cr"
        Me.cr.ShowCloseButton = False
        Me.cr.ShowCopyButton = False
        Me.cr.ShowExportButton = False
        Me.cr.ShowLogo = False
        Me.cr.ShowParameterPanelButton = False
        Me.cr.Size = New System.Drawing.Size(1006, 699)
        Me.cr.TabIndex = 1
        Me.cr.ToolPanelWidth = 175
        '
        'FrmAntePrimaStampe
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1006, 699)
        Me.Controls.Add(Me.cr)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmAntePrimaStampe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anteprima Stampa "
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents cr As CrystalDecisions.Windows.Forms.CrystalReportViewer

End Class
