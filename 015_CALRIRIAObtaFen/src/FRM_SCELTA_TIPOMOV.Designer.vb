<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_SCELTA_TIPOMOV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_SCELTA_TIPOMOV))
        Me.cmd_carico = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_Scarico = New DevComponents.DotNetBar.ButtonX()
        Me.cmd_annulla = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'cmd_carico
        '
        Me.cmd_carico.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_carico.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cmd_carico.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_carico.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_carico.HoverImage = CType(resources.GetObject("cmd_carico.HoverImage"), System.Drawing.Image)
        Me.cmd_carico.Image = CType(resources.GetObject("cmd_carico.Image"), System.Drawing.Image)
        Me.cmd_carico.ImageTextSpacing = 10
        Me.cmd_carico.Location = New System.Drawing.Point(0, 5)
        Me.cmd_carico.Margin = New System.Windows.Forms.Padding(4)
        Me.cmd_carico.Name = "cmd_carico"
        Me.cmd_carico.Size = New System.Drawing.Size(370, 83)
        Me.cmd_carico.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_carico.TabIndex = 2
        Me.cmd_carico.Text = "NUOVO DOC. CARICO"
        Me.cmd_carico.TextColor = System.Drawing.Color.DarkGreen
        '
        'cmd_Scarico
        '
        Me.cmd_Scarico.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_Scarico.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cmd_Scarico.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Scarico.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_Scarico.HoverImage = CType(resources.GetObject("cmd_Scarico.HoverImage"), System.Drawing.Image)
        Me.cmd_Scarico.Image = CType(resources.GetObject("cmd_Scarico.Image"), System.Drawing.Image)
        Me.cmd_Scarico.ImageTextSpacing = 10
        Me.cmd_Scarico.Location = New System.Drawing.Point(0, 88)
        Me.cmd_Scarico.Margin = New System.Windows.Forms.Padding(4)
        Me.cmd_Scarico.Name = "cmd_Scarico"
        Me.cmd_Scarico.Size = New System.Drawing.Size(370, 83)
        Me.cmd_Scarico.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_Scarico.TabIndex = 3
        Me.cmd_Scarico.Text = "NUOVO DOC. SCARICO"
        Me.cmd_Scarico.TextColor = System.Drawing.Color.Red
        '
        'cmd_annulla
        '
        Me.cmd_annulla.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_annulla.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.cmd_annulla.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_annulla.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_annulla.HoverImage = CType(resources.GetObject("cmd_annulla.HoverImage"), System.Drawing.Image)
        Me.cmd_annulla.Image = CType(resources.GetObject("cmd_annulla.Image"), System.Drawing.Image)
        Me.cmd_annulla.ImageTextSpacing = 10
        Me.cmd_annulla.Location = New System.Drawing.Point(0, 171)
        Me.cmd_annulla.Margin = New System.Windows.Forms.Padding(4)
        Me.cmd_annulla.Name = "cmd_annulla"
        Me.cmd_annulla.Size = New System.Drawing.Size(370, 83)
        Me.cmd_annulla.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmd_annulla.TabIndex = 4
        Me.cmd_annulla.Text = "ANNULLA"
        Me.cmd_annulla.TextColor = System.Drawing.Color.Navy
        '
        'FRM_SCELTA_TIPOMOV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 256)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmd_annulla)
        Me.Controls.Add(Me.cmd_Scarico)
        Me.Controls.Add(Me.cmd_carico)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(389, 303)
        Me.MinimumSize = New System.Drawing.Size(389, 303)
        Me.Name = "FRM_SCELTA_TIPOMOV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SELEZIONA TIPO DOCUMENTO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmd_carico As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd_Scarico As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd_annulla As DevComponents.DotNetBar.ButtonX
End Class
