<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Remote_AgenzieAlnerel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Remote_AgenzieAlnerel))
        Me.ucgriglia = New CALRIRIA.ObtaFen.UcGriglia()
        Me.cmdMinusFont = New DevComponents.DotNetBar.ButtonX()
        Me.cmdPlusFont = New DevComponents.DotNetBar.ButtonX()
        Me.LblInfo = New DevComponents.DotNetBar.LabelX()
        Me.CmdSalva = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'ucgriglia
        '
        Me.ucgriglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ucgriglia.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucgriglia.Location = New System.Drawing.Point(0, 62)
        Me.ucgriglia.Name = "ucgriglia"
        Me.ucgriglia.SetIndicegriglia = -1
        Me.ucgriglia.Size = New System.Drawing.Size(889, 405)
        Me.ucgriglia.TabIndex = 251
        '
        'cmdMinusFont
        '
        Me.cmdMinusFont.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdMinusFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinusFont.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdMinusFont.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMinusFont.Image = CType(resources.GetObject("cmdMinusFont.Image"), System.Drawing.Image)
        Me.cmdMinusFont.Location = New System.Drawing.Point(840, 12)
        Me.cmdMinusFont.Name = "cmdMinusFont"
        Me.cmdMinusFont.Size = New System.Drawing.Size(49, 28)
        Me.cmdMinusFont.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.cmdMinusFont.TabIndex = 256
        Me.cmdMinusFont.TextColor = System.Drawing.Color.Green
        '
        'cmdPlusFont
        '
        Me.cmdPlusFont.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdPlusFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPlusFont.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdPlusFont.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlusFont.Image = CType(resources.GetObject("cmdPlusFont.Image"), System.Drawing.Image)
        Me.cmdPlusFont.Location = New System.Drawing.Point(776, 12)
        Me.cmdPlusFont.Name = "cmdPlusFont"
        Me.cmdPlusFont.Size = New System.Drawing.Size(49, 28)
        Me.cmdPlusFont.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.cmdPlusFont.TabIndex = 255
        Me.cmdPlusFont.TextColor = System.Drawing.Color.Green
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
        Me.LblInfo.Location = New System.Drawing.Point(0, 0)
        Me.LblInfo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(889, 49)
        Me.LblInfo.TabIndex = 254
        Me.LblInfo.Text = "Compilare i dati e cliccare sul tasto <b>SELEZIONA</b>, per confermere"
        Me.LblInfo.TextAlignment = System.Drawing.StringAlignment.Far
        Me.LblInfo.WordWrap = True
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
        Me.CmdSalva.Location = New System.Drawing.Point(741, 473)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(148, 60)
        Me.CmdSalva.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdSalva.TabIndex = 252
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
        Me.cmdEsci.Location = New System.Drawing.Point(598, 473)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(137, 60)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 253
        Me.cmdEsci.Text = "&ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'Frm_Remote_AgenzieAlnerel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(901, 545)
        Me.Controls.Add(Me.cmdMinusFont)
        Me.Controls.Add(Me.cmdPlusFont)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.CmdSalva)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.ucgriglia)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Remote_AgenzieAlnerel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_Remote_AgenzieAlnerel"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ucgriglia As UcGriglia
    Friend WithEvents cmdMinusFont As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdPlusFont As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblInfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmdSalva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
End Class
