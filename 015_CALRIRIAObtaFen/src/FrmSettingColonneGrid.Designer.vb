<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSettingColonneGrid
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSettingColonneGrid))
        Me.LblMessaggio1 = New DevComponents.DotNetBar.LabelX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.cmdOk = New DevComponents.DotNetBar.ButtonX()
        Me.UcAddDelColonneDG1 = New CALRIRIA.ObtaFen.UcAddDelColonneDG()
        Me.SuspendLayout()
        '
        'LblMessaggio1
        '
        Me.LblMessaggio1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMessaggio1.BackColor = System.Drawing.Color.Transparent
        Me.LblMessaggio1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LblMessaggio1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LblMessaggio1.BackgroundStyle.BorderBottomWidth = 1
        Me.LblMessaggio1.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LblMessaggio1.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LblMessaggio1.BackgroundStyle.BorderTopWidth = 1
        Me.LblMessaggio1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblMessaggio1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMessaggio1.ForeColor = System.Drawing.Color.Navy
        Me.LblMessaggio1.Image = CType(resources.GetObject("LblMessaggio1.Image"), System.Drawing.Image)
        Me.LblMessaggio1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.LblMessaggio1.Location = New System.Drawing.Point(378, 3)
        Me.LblMessaggio1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LblMessaggio1.Name = "LblMessaggio1"
        Me.LblMessaggio1.Size = New System.Drawing.Size(117, 308)
        Me.LblMessaggio1.TabIndex = 200
        Me.LblMessaggio1.Text = "<p>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selezionare le colonne che si intende <b" & _
    ">visualizzare</b>, e deselezionare le colonne che si intende <b>oscurare</b>. In" & _
    "fine Cliccare su <b>OK</b> per confermare " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</p>"
        Me.LblMessaggio1.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LblMessaggio1.WordWrap = True
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsci.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.Location = New System.Drawing.Point(378, 405)
        Me.cmdEsci.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(117, 69)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 202
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'cmdOk
        '
        Me.cmdOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdOk.Font = New System.Drawing.Font("Verdana", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.HoverImage = CType(resources.GetObject("cmdOk.HoverImage"), System.Drawing.Image)
        Me.cmdOk.Image = CType(resources.GetObject("cmdOk.Image"), System.Drawing.Image)
        Me.cmdOk.Location = New System.Drawing.Point(378, 330)
        Me.cmdOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(117, 69)
        Me.cmdOk.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdOk.TabIndex = 201
        Me.cmdOk.Text = "OK"
        Me.cmdOk.TextColor = System.Drawing.Color.Green
        '
        'UcAddDelColonneDG1
        '
        Me.UcAddDelColonneDG1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcAddDelColonneDG1.BackColor = System.Drawing.Color.Transparent
        Me.UcAddDelColonneDG1.Font = New System.Drawing.Font("Verdana", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UcAddDelColonneDG1.Location = New System.Drawing.Point(-2, 3)
        Me.UcAddDelColonneDG1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.UcAddDelColonneDG1.Name = "UcAddDelColonneDG1"
        Me.UcAddDelColonneDG1.Size = New System.Drawing.Size(371, 465)
        Me.UcAddDelColonneDG1.TabIndex = 203
        '
        'FrmSettingColonneGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 481)
        Me.ControlBox = False
        Me.Controls.Add(Me.UcAddDelColonneDG1)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.LblMessaggio1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmSettingColonneGrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmSettingColonneGridvb"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblMessaggio1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdOk As DevComponents.DotNetBar.ButtonX
    Friend WithEvents UcAddDelColonneDG1 As CALRIRIA.ObtaFen.UcAddDelColonneDG
End Class
