<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class uToolBarSoloLetture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uToolBarSoloLetture))
        Me.CMDFIRST = New DevComponents.DotNetBar.ButtonX()
        Me.CMDPREV = New DevComponents.DotNetBar.ButtonX()
        Me.CMDLAST = New DevComponents.DotNetBar.ButtonX()
        Me.CMDNEXT = New DevComponents.DotNetBar.ButtonX()
        Me.Cmdminimize = New DevComponents.DotNetBar.ButtonX()
        Me.CMDeSCI = New DevComponents.DotNetBar.ButtonX()
        Me.label_RecordCount = New DevComponents.DotNetBar.LabelX()
        Me.superTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.SuspendLayout()
        '
        'CMDFIRST
        '
        Me.CMDFIRST.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDFIRST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMDFIRST.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDFIRST.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDFIRST.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDFIRST.HoverImage = CType(resources.GetObject("CMDFIRST.HoverImage"), System.Drawing.Image)
        Me.CMDFIRST.Image = CType(resources.GetObject("CMDFIRST.Image"), System.Drawing.Image)
        Me.CMDFIRST.Location = New System.Drawing.Point(198, 0)
        Me.CMDFIRST.Name = "CMDFIRST"
        Me.CMDFIRST.Size = New System.Drawing.Size(65, 44)
        Me.CMDFIRST.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CMDFIRST.TabIndex = 238
        Me.CMDFIRST.TabStop = False
        Me.CMDFIRST.TextColor = System.Drawing.Color.Green
        '
        'CMDPREV
        '
        Me.CMDPREV.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDPREV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMDPREV.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDPREV.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDPREV.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDPREV.HoverImage = CType(resources.GetObject("CMDPREV.HoverImage"), System.Drawing.Image)
        Me.CMDPREV.Image = CType(resources.GetObject("CMDPREV.Image"), System.Drawing.Image)
        Me.CMDPREV.Location = New System.Drawing.Point(269, 0)
        Me.CMDPREV.Name = "CMDPREV"
        Me.CMDPREV.Size = New System.Drawing.Size(65, 44)
        Me.CMDPREV.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CMDPREV.TabIndex = 237
        Me.CMDPREV.TabStop = False
        Me.CMDPREV.TextColor = System.Drawing.Color.Green
        '
        'CMDLAST
        '
        Me.CMDLAST.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDLAST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMDLAST.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDLAST.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDLAST.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDLAST.HoverImage = CType(resources.GetObject("CMDLAST.HoverImage"), System.Drawing.Image)
        Me.CMDLAST.Image = CType(resources.GetObject("CMDLAST.Image"), System.Drawing.Image)
        Me.CMDLAST.Location = New System.Drawing.Point(411, 0)
        Me.CMDLAST.Name = "CMDLAST"
        Me.CMDLAST.Size = New System.Drawing.Size(65, 44)
        Me.CMDLAST.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CMDLAST.TabIndex = 236
        Me.CMDLAST.TabStop = False
        Me.CMDLAST.TextColor = System.Drawing.Color.Green
        '
        'CMDNEXT
        '
        Me.CMDNEXT.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDNEXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMDNEXT.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDNEXT.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDNEXT.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDNEXT.HoverImage = CType(resources.GetObject("CMDNEXT.HoverImage"), System.Drawing.Image)
        Me.CMDNEXT.Image = CType(resources.GetObject("CMDNEXT.Image"), System.Drawing.Image)
        Me.CMDNEXT.Location = New System.Drawing.Point(340, 0)
        Me.CMDNEXT.Name = "CMDNEXT"
        Me.CMDNEXT.Size = New System.Drawing.Size(65, 44)
        Me.CMDNEXT.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CMDNEXT.TabIndex = 235
        Me.CMDNEXT.TabStop = False
        Me.CMDNEXT.TextColor = System.Drawing.Color.Green
        '
        'Cmdminimize
        '
        Me.Cmdminimize.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Cmdminimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmdminimize.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Cmdminimize.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmdminimize.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Cmdminimize.HoverImage = CType(resources.GetObject("Cmdminimize.HoverImage"), System.Drawing.Image)
        Me.Cmdminimize.Image = CType(resources.GetObject("Cmdminimize.Image"), System.Drawing.Image)
        Me.Cmdminimize.Location = New System.Drawing.Point(493, 0)
        Me.Cmdminimize.Name = "Cmdminimize"
        Me.Cmdminimize.Size = New System.Drawing.Size(62, 44)
        Me.Cmdminimize.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Cmdminimize.TabIndex = 240
        Me.Cmdminimize.TabStop = False
        Me.Cmdminimize.TextColor = System.Drawing.Color.Red
        '
        'CMDeSCI
        '
        Me.CMDeSCI.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDeSCI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMDeSCI.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CMDeSCI.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDeSCI.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CMDeSCI.HoverImage = CType(resources.GetObject("CMDeSCI.HoverImage"), System.Drawing.Image)
        Me.CMDeSCI.Image = CType(resources.GetObject("CMDeSCI.Image"), System.Drawing.Image)
        Me.CMDeSCI.Location = New System.Drawing.Point(558, 0)
        Me.CMDeSCI.Name = "CMDeSCI"
        Me.CMDeSCI.Size = New System.Drawing.Size(62, 44)
        Me.CMDeSCI.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.superTooltip1.SetSuperTooltip(Me.CMDeSCI, New DevComponents.DotNetBar.SuperTooltipInfo("", "CHIUDI LA MASCHERA", "", Nothing, CType(resources.GetObject("CMDeSCI.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.CMDeSCI.TabIndex = 239
        Me.CMDeSCI.TabStop = False
        Me.CMDeSCI.TextColor = System.Drawing.Color.Red
        '
        'label_RecordCount
        '
        Me.label_RecordCount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label_RecordCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        '
        '
        '
        Me.label_RecordCount.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.label_RecordCount.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.label_RecordCount.BackgroundStyle.BorderBottomWidth = 1
        Me.label_RecordCount.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.label_RecordCount.BackgroundStyle.BorderTopColor = System.Drawing.Color.DarkGreen
        Me.label_RecordCount.BackgroundStyle.BorderTopWidth = 5
        Me.label_RecordCount.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_RecordCount.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_RecordCount.ForeColor = System.Drawing.Color.Black
        Me.label_RecordCount.Image = CType(resources.GetObject("label_RecordCount.Image"), System.Drawing.Image)
        Me.label_RecordCount.Location = New System.Drawing.Point(3, 0)
        Me.label_RecordCount.Name = "label_RecordCount"
        Me.label_RecordCount.PaddingRight = 5
        Me.label_RecordCount.Size = New System.Drawing.Size(189, 44)
        Me.label_RecordCount.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.label_RecordCount.TabIndex = 241
        Me.label_RecordCount.Text = "0 su 0"
        Me.label_RecordCount.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'superTooltip1
        '
        Me.superTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.System)
        Me.superTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'uToolBarSoloLetture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.label_RecordCount)
        Me.Controls.Add(Me.Cmdminimize)
        Me.Controls.Add(Me.CMDeSCI)
        Me.Controls.Add(Me.CMDFIRST)
        Me.Controls.Add(Me.CMDPREV)
        Me.Controls.Add(Me.CMDLAST)
        Me.Controls.Add(Me.CMDNEXT)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Name = "uToolBarSoloLetture"
        Me.Size = New System.Drawing.Size(621, 44)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents CMDFIRST As DevComponents.DotNetBar.ButtonX
    Private WithEvents CMDPREV As DevComponents.DotNetBar.ButtonX
    Private WithEvents CMDLAST As DevComponents.DotNetBar.ButtonX
    Private WithEvents CMDNEXT As DevComponents.DotNetBar.ButtonX
    Private WithEvents Cmdminimize As DevComponents.DotNetBar.ButtonX
    Private WithEvents CMDeSCI As DevComponents.DotNetBar.ButtonX
    Friend WithEvents label_RecordCount As DevComponents.DotNetBar.LabelX
    Private WithEvents superTooltip1 As DevComponents.DotNetBar.SuperTooltip

End Class
