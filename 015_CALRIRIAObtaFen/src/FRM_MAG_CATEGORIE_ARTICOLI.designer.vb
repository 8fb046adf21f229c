Imports System.Resources
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_MAG_CATEGORIE_ARTICOLI
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAG_CATEGORIE_ARTICOLI))
        Me.utoolBar = New CALRIRIA.ObtaFen.UctoolBarClassica()
        Me.Labelinfo = New DevComponents.DotNetBar.LabelX()
        Me.ugriglia = New CALRIRIA.ObtaFen.UcGriglia()
        Me.SuspendLayout()
        '
        'utoolBar
        '
        Me.utoolBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utoolBar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.utoolBar.Location = New System.Drawing.Point(478, 0)
        Me.utoolBar.Name = "utoolBar"
        Me.utoolBar.SetInterfaccia = CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.NESSUNO
        Me.utoolBar.Size = New System.Drawing.Size(724, 44)
        Me.utoolBar.TabIndex = 256
        '
        'Labelinfo
        '
        Me.Labelinfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Labelinfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        '
        '
        '
        Me.Labelinfo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Labelinfo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.Labelinfo.BackgroundStyle.BorderBottomWidth = 1
        Me.Labelinfo.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Labelinfo.BackgroundStyle.BorderTopColor = System.Drawing.Color.DarkGreen
        Me.Labelinfo.BackgroundStyle.BorderTopWidth = 5
        Me.Labelinfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Labelinfo.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinfo.ForeColor = System.Drawing.Color.Black
        Me.Labelinfo.Image = CType(resources.GetObject("Labelinfo.Image"), System.Drawing.Image)
        Me.Labelinfo.Location = New System.Drawing.Point(0, 0)
        Me.Labelinfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Labelinfo.Name = "Labelinfo"
        Me.Labelinfo.Size = New System.Drawing.Size(471, 44)
        Me.Labelinfo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Labelinfo.TabIndex = 255
        Me.Labelinfo.Text = "ARCHIVIO CAETGORIE ARTICOLO"
        '
        'ugriglia
        '
        Me.ugriglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ugriglia.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ugriglia.Location = New System.Drawing.Point(0, 50)
        Me.ugriglia.Name = "ugriglia"
        Me.ugriglia.SetIndicegriglia = -1
        Me.ugriglia.Size = New System.Drawing.Size(1202, 295)
        Me.ugriglia.TabIndex = 257
        '
        'FRM_MAG_CATEGORIE_ARTICOLI
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1204, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.ugriglia)
        Me.Controls.Add(Me.utoolBar)
        Me.Controls.Add(Me.Labelinfo)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Name = "FRM_MAG_CATEGORIE_ARTICOLI"
        Me.Text = "ARCHIVIO CATEGORIE ARTICOLO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents utoolBar As UctoolBarClassica
    Friend WithEvents Labelinfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents ugriglia As UcGriglia
End Class
