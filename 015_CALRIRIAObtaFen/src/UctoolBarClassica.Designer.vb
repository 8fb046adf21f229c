<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UctoolBarClassica
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UctoolBarClassica))
        Me.cmdExcel = New DevComponents.DotNetBar.ButtonX()
        Me.label_RecordCount = New DevComponents.DotNetBar.LabelX()
        Me.cmdMod = New DevComponents.DotNetBar.ButtonX()
        Me.cmdADD = New DevComponents.DotNetBar.ButtonX()
        Me.Cmdminimize = New DevComponents.DotNetBar.ButtonX()
        Me.CMDeSCI = New DevComponents.DotNetBar.ButtonX()
        Me.cmdDEL = New DevComponents.DotNetBar.ButtonX()
        Me.superTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.cmdStampa = New DevComponents.DotNetBar.ButtonX()
        Me.cmsStampa_Item1 = New DevComponents.DotNetBar.ButtonItem()
        Me.cmsStampa_Item2 = New DevComponents.DotNetBar.ButtonItem()
        Me.cmsStampa_Item3 = New DevComponents.DotNetBar.ButtonItem()
        Me.cmsStampa_Item4 = New DevComponents.DotNetBar.ButtonItem()
        Me.cmsStampa_Item5 = New DevComponents.DotNetBar.ButtonItem()
        Me.cmsStampa_Item6 = New DevComponents.DotNetBar.ButtonItem()
        Me.SuspendLayout()
        '
        'cmdExcel
        '
        Me.cmdExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdExcel.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExcel.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdExcel.HoverImage = CType(resources.GetObject("cmdExcel.HoverImage"), System.Drawing.Image)
        Me.cmdExcel.Image = CType(resources.GetObject("cmdExcel.Image"), System.Drawing.Image)
        Me.cmdExcel.Location = New System.Drawing.Point(428, 0)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Size = New System.Drawing.Size(62, 44)
        Me.cmdExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdExcel.TabIndex = 235
        Me.cmdExcel.TabStop = False
        Me.cmdExcel.TextColor = System.Drawing.Color.Red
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
        Me.label_RecordCount.Size = New System.Drawing.Size(148, 44)
        Me.label_RecordCount.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.label_RecordCount.TabIndex = 234
        Me.label_RecordCount.Text = "0 su 0"
        Me.label_RecordCount.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmdMod
        '
        Me.cmdMod.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMod.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdMod.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMod.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdMod.HoverImage = CType(resources.GetObject("cmdMod.HoverImage"), System.Drawing.Image)
        Me.cmdMod.Image = CType(resources.GetObject("cmdMod.Image"), System.Drawing.Image)
        Me.cmdMod.Location = New System.Drawing.Point(224, 0)
        Me.cmdMod.Name = "cmdMod"
        Me.cmdMod.Size = New System.Drawing.Size(62, 44)
        Me.cmdMod.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.superTooltip1.SetSuperTooltip(Me.cmdMod, New DevComponents.DotNetBar.SuperTooltipInfo("", "MODIFICA IL RECORD SELEZIONATO", "", Nothing, CType(resources.GetObject("cmdMod.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Yellow))
        Me.cmdMod.TabIndex = 233
        Me.cmdMod.TabStop = False
        Me.cmdMod.TextColor = System.Drawing.Color.Red
        '
        'cmdADD
        '
        Me.cmdADD.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdADD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdADD.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdADD.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdADD.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdADD.HoverImage = CType(resources.GetObject("cmdADD.HoverImage"), System.Drawing.Image)
        Me.cmdADD.Image = CType(resources.GetObject("cmdADD.Image"), System.Drawing.Image)
        Me.cmdADD.Location = New System.Drawing.Point(157, 0)
        Me.cmdADD.Name = "cmdADD"
        Me.cmdADD.Size = New System.Drawing.Size(62, 44)
        Me.cmdADD.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.superTooltip1.SetSuperTooltip(Me.cmdADD, New DevComponents.DotNetBar.SuperTooltipInfo("", "INSERISCI UN NUOVO RECORD", "", Nothing, CType(resources.GetObject("cmdADD.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Blue))
        Me.cmdADD.TabIndex = 232
        Me.cmdADD.TabStop = False
        Me.cmdADD.TextColor = System.Drawing.Color.Red
        '
        'Cmdminimize
        '
        Me.Cmdminimize.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Cmdminimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmdminimize.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.Cmdminimize.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmdminimize.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Cmdminimize.HoverImage = CType(resources.GetObject("Cmdminimize.HoverImage"), System.Drawing.Image)
        Me.Cmdminimize.Image = CType(resources.GetObject("Cmdminimize.Image"), System.Drawing.Image)
        Me.Cmdminimize.Location = New System.Drawing.Point(496, 0)
        Me.Cmdminimize.Name = "Cmdminimize"
        Me.Cmdminimize.Size = New System.Drawing.Size(62, 44)
        Me.Cmdminimize.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.superTooltip1.SetSuperTooltip(Me.Cmdminimize, New DevComponents.DotNetBar.SuperTooltipInfo("", "MINIMIZZA LA MASCHERA", "", Nothing, CType(resources.GetObject("Cmdminimize.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.Cmdminimize.TabIndex = 231
        Me.Cmdminimize.TabStop = False
        Me.Cmdminimize.TextColor = System.Drawing.Color.Red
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
        Me.CMDeSCI.Location = New System.Drawing.Point(562, 0)
        Me.CMDeSCI.Name = "CMDeSCI"
        Me.CMDeSCI.Size = New System.Drawing.Size(62, 44)
        Me.CMDeSCI.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.superTooltip1.SetSuperTooltip(Me.CMDeSCI, New DevComponents.DotNetBar.SuperTooltipInfo("", "CHIUDI LA MASCHERA", "", Nothing, CType(resources.GetObject("CMDeSCI.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.CMDeSCI.TabIndex = 230
        Me.CMDeSCI.TabStop = False
        Me.CMDeSCI.TextColor = System.Drawing.Color.Red
        '
        'cmdDEL
        '
        Me.cmdDEL.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdDEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDEL.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdDEL.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDEL.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdDEL.HoverImage = CType(resources.GetObject("cmdDEL.HoverImage"), System.Drawing.Image)
        Me.cmdDEL.Image = CType(resources.GetObject("cmdDEL.Image"), System.Drawing.Image)
        Me.cmdDEL.Location = New System.Drawing.Point(291, 0)
        Me.cmdDEL.Name = "cmdDEL"
        Me.cmdDEL.Size = New System.Drawing.Size(62, 44)
        Me.cmdDEL.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.superTooltip1.SetSuperTooltip(Me.cmdDEL, New DevComponents.DotNetBar.SuperTooltipInfo("", "CANCELLA IL RECORD SELEZIONATO", "", Nothing, CType(resources.GetObject("cmdDEL.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Red))
        Me.cmdDEL.TabIndex = 229
        Me.cmdDEL.TabStop = False
        Me.cmdDEL.TextColor = System.Drawing.Color.Red
        '
        'superTooltip1
        '
        Me.superTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Office2007)
        Me.superTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'cmdStampa
        '
        Me.cmdStampa.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStampa.AutoExpandOnClick = True
        Me.cmdStampa.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStampa.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStampa.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdStampa.HoverImage = CType(resources.GetObject("cmdStampa.HoverImage"), System.Drawing.Image)
        Me.cmdStampa.Image = CType(resources.GetObject("cmdStampa.Image"), System.Drawing.Image)
        Me.cmdStampa.Location = New System.Drawing.Point(358, 0)
        Me.cmdStampa.Name = "cmdStampa"
        Me.cmdStampa.Size = New System.Drawing.Size(65, 44)
        Me.cmdStampa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.cmdStampa.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.cmsStampa_Item1, Me.cmsStampa_Item2, Me.cmsStampa_Item3, Me.cmsStampa_Item4, Me.cmsStampa_Item5, Me.cmsStampa_Item6})
        Me.superTooltip1.SetSuperTooltip(Me.cmdStampa, New DevComponents.DotNetBar.SuperTooltipInfo("", "MENU STAMPA", "", Nothing, CType(resources.GetObject("cmdStampa.SuperTooltip"), System.Drawing.Image), DevComponents.DotNetBar.eTooltipColor.Office2007))
        Me.cmdStampa.TabIndex = 246
        Me.cmdStampa.TabStop = False
        Me.cmdStampa.TextColor = System.Drawing.Color.Blue
        '
        'cmsStampa_Item1
        '
        Me.cmsStampa_Item1.GlobalItem = False
        Me.cmsStampa_Item1.HotFontUnderline = True
        Me.cmsStampa_Item1.HotForeColor = System.Drawing.Color.Blue
        Me.cmsStampa_Item1.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Default
        Me.cmsStampa_Item1.Image = CType(resources.GetObject("cmsStampa_Item1.Image"), System.Drawing.Image)
        Me.cmsStampa_Item1.Name = "cmsStampa_Item1"
        Me.cmsStampa_Item1.Text = "<testo>"
        Me.cmsStampa_Item1.Visible = False
        '
        'cmsStampa_Item2
        '
        Me.cmsStampa_Item2.GlobalItem = False
        Me.cmsStampa_Item2.HotFontUnderline = True
        Me.cmsStampa_Item2.HotForeColor = System.Drawing.Color.Blue
        Me.cmsStampa_Item2.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Default
        Me.cmsStampa_Item2.Image = CType(resources.GetObject("cmsStampa_Item2.Image"), System.Drawing.Image)
        Me.cmsStampa_Item2.Name = "cmsStampa_Item2"
        Me.cmsStampa_Item2.Text = "<testo>"
        Me.cmsStampa_Item2.Visible = False
        '
        'cmsStampa_Item3
        '
        Me.cmsStampa_Item3.GlobalItem = False
        Me.cmsStampa_Item3.HotFontUnderline = True
        Me.cmsStampa_Item3.HotForeColor = System.Drawing.Color.Blue
        Me.cmsStampa_Item3.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Default
        Me.cmsStampa_Item3.Image = CType(resources.GetObject("cmsStampa_Item3.Image"), System.Drawing.Image)
        Me.cmsStampa_Item3.Name = "cmsStampa_Item3"
        Me.cmsStampa_Item3.Text = "<testo>"
        Me.cmsStampa_Item3.Visible = False
        '
        'cmsStampa_Item4
        '
        Me.cmsStampa_Item4.GlobalItem = False
        Me.cmsStampa_Item4.HotFontUnderline = True
        Me.cmsStampa_Item4.HotForeColor = System.Drawing.Color.Blue
        Me.cmsStampa_Item4.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Default
        Me.cmsStampa_Item4.Image = CType(resources.GetObject("cmsStampa_Item4.Image"), System.Drawing.Image)
        Me.cmsStampa_Item4.Name = "cmsStampa_Item4"
        Me.cmsStampa_Item4.Text = "<testo>"
        Me.cmsStampa_Item4.Visible = False
        '
        'cmsStampa_Item5
        '
        Me.cmsStampa_Item5.GlobalItem = False
        Me.cmsStampa_Item5.HotFontUnderline = True
        Me.cmsStampa_Item5.HotForeColor = System.Drawing.Color.Blue
        Me.cmsStampa_Item5.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Default
        Me.cmsStampa_Item5.Image = CType(resources.GetObject("cmsStampa_Item5.Image"), System.Drawing.Image)
        Me.cmsStampa_Item5.Name = "cmsStampa_Item5"
        Me.cmsStampa_Item5.Text = "<Testo>"
        Me.cmsStampa_Item5.Visible = False
        '
        'cmsStampa_Item6
        '
        Me.cmsStampa_Item6.GlobalItem = False
        Me.cmsStampa_Item6.HotFontUnderline = True
        Me.cmsStampa_Item6.HotForeColor = System.Drawing.Color.Blue
        Me.cmsStampa_Item6.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Default
        Me.cmsStampa_Item6.Image = CType(resources.GetObject("cmsStampa_Item6.Image"), System.Drawing.Image)
        Me.cmsStampa_Item6.Name = "cmsStampa_Item6"
        Me.cmsStampa_Item6.Text = "<testo>"
        Me.cmsStampa_Item6.Visible = False
        '
        'UctoolBarClassica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdStampa)
        Me.Controls.Add(Me.cmdExcel)
        Me.Controls.Add(Me.label_RecordCount)
        Me.Controls.Add(Me.cmdMod)
        Me.Controls.Add(Me.cmdADD)
        Me.Controls.Add(Me.Cmdminimize)
        Me.Controls.Add(Me.CMDeSCI)
        Me.Controls.Add(Me.cmdDEL)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Name = "UctoolBarClassica"
        Me.Size = New System.Drawing.Size(627, 44)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents label_RecordCount As DevComponents.DotNetBar.LabelX
    Private WithEvents cmdMod As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdADD As DevComponents.DotNetBar.ButtonX
    Private WithEvents Cmdminimize As DevComponents.DotNetBar.ButtonX
    Private WithEvents CMDeSCI As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdDEL As DevComponents.DotNetBar.ButtonX
    Private WithEvents superTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents cmdStampa As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmsStampa_Item1 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents cmsStampa_Item2 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents cmsStampa_Item3 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents cmsStampa_Item4 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents cmsStampa_Item5 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents cmsStampa_Item6 As DevComponents.DotNetBar.ButtonItem
End Class
