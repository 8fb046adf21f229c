<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMessageBox
    Inherits DevComponents.DotNetBar.OfficeForm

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMessageBox))
        Me.lblTesto = New DevComponents.DotNetBar.LabelX()
        Me.Button_Positivo = New DevComponents.DotNetBar.ButtonX()
        Me.Button_Negativo = New DevComponents.DotNetBar.ButtonX()
        Me.ImgListMSGBOX = New System.Windows.Forms.ImageList(Me.components)
        Me.RImage = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Line1 = New DevComponents.DotNetBar.Controls.Line()
        Me.SuspendLayout()
        '
        'lblTesto
        '
        Me.lblTesto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.lblTesto.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTesto.BackgroundStyle.BorderTopColor = System.Drawing.Color.Navy
        Me.lblTesto.BackgroundStyle.BorderTopWidth = 2
        Me.lblTesto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblTesto.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTesto.Location = New System.Drawing.Point(114, 13)
        Me.lblTesto.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTesto.Name = "lblTesto"
        Me.lblTesto.Size = New System.Drawing.Size(555, 231)
        Me.lblTesto.TabIndex = 12
        Me.lblTesto.Text = "LabelX1"
        Me.lblTesto.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.lblTesto.WordWrap = True
        '
        'Button_Positivo
        '
        Me.Button_Positivo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Button_Positivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Positivo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Button_Positivo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Positivo.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Button_Positivo.HoverImage = CType(resources.GetObject("Button_Positivo.HoverImage"), System.Drawing.Image)
        Me.Button_Positivo.Image = CType(resources.GetObject("Button_Positivo.Image"), System.Drawing.Image)
        Me.Button_Positivo.ImageTextSpacing = 10
        Me.Button_Positivo.Location = New System.Drawing.Point(311, 268)
        Me.Button_Positivo.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_Positivo.Name = "Button_Positivo"
        Me.Button_Positivo.Size = New System.Drawing.Size(175, 83)
        Me.Button_Positivo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.Button_Positivo.TabIndex = 1
        Me.Button_Positivo.Text = "SI"
        Me.Button_Positivo.TextColor = System.Drawing.Color.DarkGreen
        '
        'Button_Negativo
        '
        Me.Button_Negativo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Button_Negativo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Negativo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Button_Negativo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Negativo.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Button_Negativo.HoverImage = CType(resources.GetObject("Button_Negativo.HoverImage"), System.Drawing.Image)
        Me.Button_Negativo.Image = CType(resources.GetObject("Button_Negativo.Image"), System.Drawing.Image)
        Me.Button_Negativo.ImageTextSpacing = 10
        Me.Button_Negativo.Location = New System.Drawing.Point(494, 268)
        Me.Button_Negativo.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_Negativo.Name = "Button_Negativo"
        Me.Button_Negativo.Size = New System.Drawing.Size(175, 83)
        Me.Button_Negativo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.Button_Negativo.TabIndex = 2
        Me.Button_Negativo.Text = "NO"
        Me.Button_Negativo.TextColor = System.Drawing.Color.DarkRed
        '
        'ImgListMSGBOX
        '
        Me.ImgListMSGBOX.Images.AddRange(Global.CALRIRIA.ObtaFen.My.Resources.Resources.ImmaginiVuote(3))
        Me.ImgListMSGBOX.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgListMSGBOX.Images.SetKeyName(0, "Info-64.png")
        Me.ImgListMSGBOX.Images.SetKeyName(1, "Help-64.png")
        Me.ImgListMSGBOX.Images.SetKeyName(2, "High Importance-64.png")
        '
        'RImage
        '
        '
        '
        '
        Me.RImage.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RImage.BackgroundStyle.BorderTopColor = System.Drawing.Color.Navy
        Me.RImage.BackgroundStyle.BorderTopWidth = 2
        Me.RImage.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RImage.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RImage.Image = CType(resources.GetObject("RImage.Image"), System.Drawing.Image)
        Me.RImage.Location = New System.Drawing.Point(0, 13)
        Me.RImage.Margin = New System.Windows.Forms.Padding(4)
        Me.RImage.Name = "RImage"
        Me.RImage.Size = New System.Drawing.Size(113, 111)
        Me.RImage.TabIndex = 14
        '
        'Line1
        '
        Me.Line1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line1.Location = New System.Drawing.Point(0, 251)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(671, 10)
        Me.Line1.TabIndex = 15
        Me.Line1.Text = "Line1"
        '
        'FrmMessageBox
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(673, 351)
        Me.ControlBox = False
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Button_Positivo)
        Me.Controls.Add(Me.Button_Negativo)
        Me.Controls.Add(Me.RImage)
        Me.Controls.Add(Me.lblTesto)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMessageBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attenzione"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTesto As DevComponents.DotNetBar.LabelX
    Friend WithEvents Button_Positivo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Button_Negativo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ImgListMSGBOX As System.Windows.Forms.ImageList
    Friend WithEvents RImage As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents Line1 As DevComponents.DotNetBar.Controls.Line
End Class
