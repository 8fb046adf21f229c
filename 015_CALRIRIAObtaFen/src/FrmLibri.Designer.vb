<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLibri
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
    'Non modificarla nela Finestra del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLibri))
        Me.Labelinfo = New DevComponents.DotNetBar.LabelX()
        Me.utoolBar = New CALRIRIA.ObtaFen.UctoolBarClassica()
        Me.uGrigliaLibri = New CALRIRIA.GRIGLIA.uc.ucGriglia()
        Me.SuspendLayout()
        '
        'Labelinfo
        '
        Me.Labelinfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Labelinfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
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
        Me.Labelinfo.Size = New System.Drawing.Size(443, 44)
        Me.Labelinfo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Labelinfo.TabIndex = 251
        Me.Labelinfo.Text = "ARCHIVIO LIBRI"
        '
        'utoolBar
        '
        Me.utoolBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utoolBar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.utoolBar.Location = New System.Drawing.Point(450, 0)
        Me.utoolBar.Name = "utoolBar"
        Me.utoolBar.SetInterfaccia = CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.Nessuno
        Me.utoolBar.Size = New System.Drawing.Size(719, 44)
        Me.utoolBar.TabIndex = 252
        '
        'uGrigliaLibri
        '
        Me.uGrigliaLibri.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uGrigliaLibri.GetObjList = Nothing
        Me.uGrigliaLibri.GetStatoRigaInModifica = False
        Me.uGrigliaLibri.Location = New System.Drawing.Point(0, 50)
        Me.uGrigliaLibri.Name = "uGrigliaLibri"
        Me.uGrigliaLibri.SetGrigliaEditabile = False
        Me.uGrigliaLibri.SetisInizializzataGriglia = False
        Me.uGrigliaLibri.SetRigheCancellate = 0
        Me.uGrigliaLibri.SetRigheModificate = 0
        Me.uGrigliaLibri.SetStringaFiltriAttiviGrid = ""
        Me.uGrigliaLibri.SetTipoSelezione = False
        Me.uGrigliaLibri.SetVisibilitaNavigator = False
        Me.uGrigliaLibri.Size = New System.Drawing.Size(1169, 505)
        Me.uGrigliaLibri.TabIndex = 253
        '
        'FrmLibri
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1169, 557)
        Me.Controls.Add(Me.uGrigliaLibri)
        Me.Controls.Add(Me.utoolBar)
        Me.Controls.Add(Me.Labelinfo)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "FrmLibri"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Archivi Libri "
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Labelinfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents utoolBar As CALRIRIA.ObtaFen.UctoolBarClassica
    Friend WithEvents uGrigliaLibri As GRIGLIA.uc.ucGriglia
End Class
