<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcToolBarSalvaEsci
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UcToolBarSalvaEsci))
        Me.cmdSALVA = New DevComponents.DotNetBar.ButtonX()
        Me.CMDeSCI = New DevComponents.DotNetBar.ButtonX()
        Me.superTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.SuspendLayout()
        '
        'cmdSALVA
        '
        Me.cmdSALVA.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSALVA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSALVA.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdSALVA.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSALVA.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdSALVA.HoverImage = CType(resources.GetObject("cmdSALVA.HoverImage"), System.Drawing.Image)
        Me.cmdSALVA.Image = CType(resources.GetObject("cmdSALVA.Image"), System.Drawing.Image)
        Me.cmdSALVA.Location = New System.Drawing.Point(4, 0)
        Me.cmdSALVA.Name = "cmdSALVA"
        Me.cmdSALVA.Size = New System.Drawing.Size(62, 44)
        Me.cmdSALVA.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.superTooltip1.SetSuperTooltip(Me.cmdSALVA, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER SALVARE", "", Nothing, CType(resources.GetObject("cmdSALVA.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Green))
        Me.cmdSALVA.TabIndex = 230
        Me.cmdSALVA.TabStop = False
        Me.cmdSALVA.TextColor = System.Drawing.Color.Green
        '
        'CMDeSCI
        '
        Me.CMDeSCI.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDeSCI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMDeSCI.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.CMDeSCI.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDeSCI.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDeSCI.HoverImage = CType(resources.GetObject("CMDeSCI.HoverImage"), System.Drawing.Image)
        Me.CMDeSCI.Image = CType(resources.GetObject("CMDeSCI.Image"), System.Drawing.Image)
        Me.CMDeSCI.Location = New System.Drawing.Point(72, 0)
        Me.CMDeSCI.Name = "CMDeSCI"
        Me.CMDeSCI.Size = New System.Drawing.Size(62, 44)
        Me.CMDeSCI.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.superTooltip1.SetSuperTooltip(Me.CMDeSCI, New DevComponents.DotNetBar.SuperTooltipInfo("", "CLICCA PER USCIRE DALLA MASCHERA SENZA SALVARE", "", Nothing, CType(resources.GetObject("CMDeSCI.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Red))
        Me.CMDeSCI.TabIndex = 229
        Me.CMDeSCI.TabStop = False
        Me.CMDeSCI.TextColor = System.Drawing.Color.Red
        '
        'superTooltip1
        '
        Me.superTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2003)
        Me.superTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'UcToolBarSalvaEsci
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdSALVA)
        Me.Controls.Add(Me.CMDeSCI)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Name = "UcToolBarSalvaEsci"
        Me.Size = New System.Drawing.Size(134, 44)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents CMDeSCI As DevComponents.DotNetBar.ButtonX
    Private WithEvents superTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Public WithEvents cmdSALVA As DevComponents.DotNetBar.ButtonX

End Class
