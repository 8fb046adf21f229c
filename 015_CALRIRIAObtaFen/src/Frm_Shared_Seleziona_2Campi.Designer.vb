<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Shared_Seleziona_2Campi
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Shared_Seleziona_2Campi))
        Me.CmdSalva = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.LblInfo = New DevComponents.DotNetBar.LabelX()
        Me.UGriglia = New CALRIRIA.GRIGLIA.uc.ucGriglia()
        Me.SuspendLayout()
        '
        'CmdSalva
        '
        Me.CmdSalva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalva.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmdSalva.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalva.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmdSalva.HoverImage = CType(resources.GetObject("CmdSalva.HoverImage"), System.Drawing.Image)
        Me.CmdSalva.Image = CType(resources.GetObject("CmdSalva.Image"), System.Drawing.Image)
        Me.CmdSalva.ImageTextSpacing = 5
        Me.CmdSalva.Location = New System.Drawing.Point(564, 438)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(151, 60)
        Me.CmdSalva.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdSalva.TabIndex = 3
        Me.CmdSalva.Text = "&SELEZIONA"
        Me.CmdSalva.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.CmdSalva.TextColor = System.Drawing.Color.Navy
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 10
        Me.cmdEsci.Location = New System.Drawing.Point(420, 438)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(138, 60)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 4
        Me.cmdEsci.Text = "&ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'Line1
        '
        Me.Line1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line1.Location = New System.Drawing.Point(-2, 425)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(718, 7)
        Me.Line1.TabIndex = 204
        Me.Line1.Text = "Line1"
        '
        'LblInfo
        '
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LblInfo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LblInfo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LblInfo.BackgroundStyle.BorderBottomWidth = 1
        Me.LblInfo.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LblInfo.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LblInfo.BackgroundStyle.BorderTopWidth = 1
        Me.LblInfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblInfo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInfo.ForeColor = System.Drawing.Color.Black
        Me.LblInfo.Image = CType(resources.GetObject("LblInfo.Image"), System.Drawing.Image)
        Me.LblInfo.Location = New System.Drawing.Point(12, 0)
        Me.LblInfo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(703, 44)
        Me.LblInfo.TabIndex = 205
        Me.LblInfo.Text = "<p>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Compilare i dati e cliccare sul tasto <b>SELEZIONA</b>, per confermere" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</p>"
        Me.LblInfo.WordWrap = True
        '
        'UGriglia
        '
        Me.UGriglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UGriglia.GetObjList = Nothing
        Me.UGriglia.GetStatoRigaInModifica = False
        Me.UGriglia.Location = New System.Drawing.Point(-2, 53)
        Me.UGriglia.Name = "UGriglia"
        Me.UGriglia.SetGrigliaEditabile = False
        Me.UGriglia.SetisInizializzataGriglia = False
        Me.UGriglia.SetRigheCancellate = 0
        Me.UGriglia.SetRigheModificate = 0
        Me.UGriglia.SetStringaFiltriAttiviGrid = ""
        Me.UGriglia.SetTipoSelezione = False
        Me.UGriglia.SetVisibilitaNavigator = False
        Me.UGriglia.Size = New System.Drawing.Size(717, 366)
        Me.UGriglia.TabIndex = 206
        '
        'Frm_Shared_Seleziona_2Campi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(721, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.UGriglia)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.CmdSalva)
        Me.Controls.Add(Me.cmdEsci)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Shared_Seleziona_2Campi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Shared_Seleziona_2Campi"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdSalva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
    Friend WithEvents LblInfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents UGriglia As CALRIRIA.GRIGLIA.uc.ucGriglia
End Class
