Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls


Partial Class Frm_Anagrafica_Add
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Anagrafica_Add))
        Me.LabelX31.BackColor = System.Drawing.Color.Transparent
        Me.LabelX31.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX31.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX31.Image = CType(resources.GetObject("LabelX31.Image"), System.Drawing.Image)
        Me.LabelX31.ImagePosition = Global.DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX31.Location = New System.Drawing.Point(276, 35)
        Me.LabelX31.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX31.Name = "LabelX31"
        Me.LabelX31.PaddingRight = 2
        Me.LabelX31.Size = New System.Drawing.Size(28, 29)
        Me.LabelX31.TabIndex = 235
        Me.LabelX31.Text = "6°"
        Me.LabelX31.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX30
        '
        Me.LabelX30.BackColor = System.Drawing.Color.Transparent
        Me.LabelX30.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX30.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX30.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX30.Image = CType(resources.GetObject("LabelX30.Image"), System.Drawing.Image)
        Me.LabelX30.ImagePosition = Global.DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX30.Location = New System.Drawing.Point(240, 35)
        Me.LabelX30.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX30.Name = "LabelX30"
        Me.LabelX30.PaddingRight = 2
        Me.LabelX30.Size = New System.Drawing.Size(28, 29)
        Me.LabelX30.TabIndex = 234
        Me.LabelX30.Text = "5°"
        Me.LabelX30.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX29
        '
        Me.LabelX29.BackColor = System.Drawing.Color.Transparent
        Me.LabelX29.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX29.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX29.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX29.Image = CType(resources.GetObject("LabelX29.Image"), System.Drawing.Image)
        Me.LabelX29.ImagePosition = Global.DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX29.Location = New System.Drawing.Point(204, 35)
        Me.LabelX29.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX29.Name = "LabelX29"
        Me.LabelX29.PaddingRight = 2
        Me.LabelX29.Size = New System.Drawing.Size(28, 29)
        Me.LabelX29.TabIndex = 233
        Me.LabelX29.Text = "4°"
        Me.LabelX29.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX28
        '
        Me.LabelX28.BackColor = System.Drawing.Color.Transparent
        Me.LabelX28.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX28.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX28.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX28.Image = CType(resources.GetObject("LabelX28.Image"), System.Drawing.Image)
        Me.LabelX28.ImagePosition = Global.DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX28.Location = New System.Drawing.Point(168, 35)
        Me.LabelX28.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX28.Name = "LabelX28"
        Me.LabelX28.PaddingRight = 2
        Me.LabelX28.Size = New System.Drawing.Size(28, 29)
        Me.LabelX28.TabIndex = 232
        Me.LabelX28.Text = "3°"
        Me.LabelX28.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX27
        '
        Me.LabelX27.BackColor = System.Drawing.Color.Transparent
        Me.LabelX27.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX27.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX27.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX27.Image = CType(resources.GetObject("LabelX27.Image"), System.Drawing.Image)
        Me.LabelX27.ImagePosition = Global.DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX27.Location = New System.Drawing.Point(130, 35)
        Me.LabelX27.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX27.Name = "LabelX27"
        Me.LabelX27.PaddingRight = 2
        Me.LabelX27.Size = New System.Drawing.Size(28, 29)
        Me.LabelX27.TabIndex = 231
        Me.LabelX27.Text = "2°"
        Me.LabelX27.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'LabelX26
        '
        Me.LabelX26.BackColor = System.Drawing.Color.Transparent
        Me.LabelX26.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX26.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX26.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX26.Image = CType(resources.GetObject("LabelX26.Image"), System.Drawing.Image)
        Me.LabelX26.ImagePosition = Global.DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX26.Location = New System.Drawing.Point(94, 35)
        Me.LabelX26.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX26.Name = "LabelX26"
        Me.LabelX26.PaddingRight = 2
        Me.LabelX26.Size = New System.Drawing.Size(28, 29)
        Me.LabelX26.TabIndex = 230
        Me.LabelX26.Text = "1°"
        Me.LabelX26.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtSab7
        '
        Me.txtSab7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSab7.BackColor = System.Drawing.Color.White
        Me.txtSab7.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab7.Border.BorderBottomWidth = 1
        Me.txtSab7.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtSab7.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab7.Border.BorderLeftWidth = 1
        Me.txtSab7.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab7.Border.BorderRightWidth = 1
        Me.txtSab7.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab7.Border.BorderTopWidth = 1
        Me.txtSab7.Border.Class = "TextBoxBorder"
        Me.txtSab7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSab7.ButtonCustom.Tooltip = ""
        Me.txtSab7.ButtonCustom2.Tooltip = ""
        Me.txtSab7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSab7.DisabledBackColor = System.Drawing.Color.White
        Me.txtSab7.FocusHighlightEnabled = True
        Me.txtSab7.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSab7.ForeColor = System.Drawing.Color.Black
        Me.txtSab7.HideSelection = False
        Me.txtSab7.Location = New System.Drawing.Point(310, 220)
        Me.txtSab7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSab7.MaxLength = 1
        Me.txtSab7.Name = "txtSab7"
        Me.txtSab7.Size = New System.Drawing.Size(28, 23)
        Me.txtSab7.TabIndex = 229
        Me.txtSab7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSab7.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtSab6
        '
        Me.txtSab6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSab6.BackColor = System.Drawing.Color.White
        Me.txtSab6.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab6.Border.BorderBottomWidth = 1
        Me.txtSab6.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtSab6.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab6.Border.BorderLeftWidth = 1
        Me.txtSab6.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab6.Border.BorderRightWidth = 1
        Me.txtSab6.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab6.Border.BorderTopWidth = 1
        Me.txtSab6.Border.Class = "TextBoxBorder"
        Me.txtSab6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSab6.ButtonCustom.Tooltip = ""
        Me.txtSab6.ButtonCustom2.Tooltip = ""
        Me.txtSab6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSab6.DisabledBackColor = System.Drawing.Color.White
        Me.txtSab6.FocusHighlightEnabled = True
        Me.txtSab6.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSab6.ForeColor = System.Drawing.Color.Black
        Me.txtSab6.HideSelection = False
        Me.txtSab6.Location = New System.Drawing.Point(276, 220)
        Me.txtSab6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSab6.MaxLength = 1
        Me.txtSab6.Name = "txtSab6"
        Me.txtSab6.Size = New System.Drawing.Size(28, 23)
        Me.txtSab6.TabIndex = 228
        Me.txtSab6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSab6.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtSab5
        '
        Me.txtSab5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSab5.BackColor = System.Drawing.Color.White
        Me.txtSab5.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab5.Border.BorderBottomWidth = 1
        Me.txtSab5.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtSab5.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab5.Border.BorderLeftWidth = 1
        Me.txtSab5.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab5.Border.BorderRightWidth = 1
        Me.txtSab5.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab5.Border.BorderTopWidth = 1
        Me.txtSab5.Border.Class = "TextBoxBorder"
        Me.txtSab5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSab5.ButtonCustom.Tooltip = ""
        Me.txtSab5.ButtonCustom2.Tooltip = ""
        Me.txtSab5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSab5.DisabledBackColor = System.Drawing.Color.White
        Me.txtSab5.FocusHighlightEnabled = True
        Me.txtSab5.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSab5.ForeColor = System.Drawing.Color.Black
        Me.txtSab5.HideSelection = False
        Me.txtSab5.Location = New System.Drawing.Point(240, 220)
        Me.txtSab5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSab5.MaxLength = 1
        Me.txtSab5.Name = "txtSab5"
        Me.txtSab5.Size = New System.Drawing.Size(28, 23)
        Me.txtSab5.TabIndex = 227
        Me.txtSab5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSab5.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtSab4
        '
        Me.txtSab4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSab4.BackColor = System.Drawing.Color.White
        Me.txtSab4.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab4.Border.BorderBottomWidth = 1
        Me.txtSab4.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtSab4.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab4.Border.BorderLeftWidth = 1
        Me.txtSab4.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab4.Border.BorderRightWidth = 1
        Me.txtSab4.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab4.Border.BorderTopWidth = 1
        Me.txtSab4.Border.Class = "TextBoxBorder"
        Me.txtSab4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSab4.ButtonCustom.Tooltip = ""
        Me.txtSab4.ButtonCustom2.Tooltip = ""
        Me.txtSab4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSab4.DisabledBackColor = System.Drawing.Color.White
        Me.txtSab4.FocusHighlightEnabled = True
        Me.txtSab4.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSab4.ForeColor = System.Drawing.Color.Black
        Me.txtSab4.HideSelection = False
        Me.txtSab4.Location = New System.Drawing.Point(204, 220)
        Me.txtSab4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSab4.MaxLength = 1
        Me.txtSab4.Name = "txtSab4"
        Me.txtSab4.Size = New System.Drawing.Size(28, 23)
        Me.txtSab4.TabIndex = 226
        Me.txtSab4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSab4.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtSab3
        '
        Me.txtSab3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSab3.BackColor = System.Drawing.Color.White
        Me.txtSab3.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab3.Border.BorderBottomWidth = 1
        Me.txtSab3.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtSab3.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab3.Border.BorderLeftWidth = 1
        Me.txtSab3.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab3.Border.BorderRightWidth = 1
        Me.txtSab3.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab3.Border.BorderTopWidth = 1
        Me.txtSab3.Border.Class = "TextBoxBorder"
        Me.txtSab3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSab3.ButtonCustom.Tooltip = ""
        Me.txtSab3.ButtonCustom2.Tooltip = ""
        Me.txtSab3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSab3.DisabledBackColor = System.Drawing.Color.White
        Me.txtSab3.FocusHighlightEnabled = True
        Me.txtSab3.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSab3.ForeColor = System.Drawing.Color.Black
        Me.txtSab3.HideSelection = False
        Me.txtSab3.Location = New System.Drawing.Point(168, 220)
        Me.txtSab3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSab3.MaxLength = 1
        Me.txtSab3.Name = "txtSab3"
        Me.txtSab3.Size = New System.Drawing.Size(28, 23)
        Me.txtSab3.TabIndex = 225
        Me.txtSab3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSab3.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtSab2
        '
        Me.txtSab2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSab2.BackColor = System.Drawing.Color.White
        Me.txtSab2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab2.Border.BorderBottomWidth = 1
        Me.txtSab2.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtSab2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab2.Border.BorderLeftWidth = 1
        Me.txtSab2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab2.Border.BorderRightWidth = 1
        Me.txtSab2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab2.Border.BorderTopWidth = 1
        Me.txtSab2.Border.Class = "TextBoxBorder"
        Me.txtSab2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSab2.ButtonCustom.Tooltip = ""
        Me.txtSab2.ButtonCustom2.Tooltip = ""
        Me.txtSab2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSab2.DisabledBackColor = System.Drawing.Color.White
        Me.txtSab2.FocusHighlightEnabled = True
        Me.txtSab2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSab2.ForeColor = System.Drawing.Color.Black
        Me.txtSab2.HideSelection = False
        Me.txtSab2.Location = New System.Drawing.Point(130, 220)
        Me.txtSab2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSab2.MaxLength = 1
        Me.txtSab2.Name = "txtSab2"
        Me.txtSab2.Size = New System.Drawing.Size(28, 23)
        Me.txtSab2.TabIndex = 224
        Me.txtSab2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSab2.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtSab1
        '
        Me.txtSab1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSab1.BackColor = System.Drawing.Color.White
        Me.txtSab1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab1.Border.BorderBottomWidth = 1
        Me.txtSab1.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtSab1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab1.Border.BorderLeftWidth = 1
        Me.txtSab1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab1.Border.BorderRightWidth = 1
        Me.txtSab1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSab1.Border.BorderTopWidth = 1
        Me.txtSab1.Border.Class = "TextBoxBorder"
        Me.txtSab1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSab1.ButtonCustom.Tooltip = ""
        Me.txtSab1.ButtonCustom2.Tooltip = ""
        Me.txtSab1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSab1.DisabledBackColor = System.Drawing.Color.White
        Me.txtSab1.FocusHighlightEnabled = True
        Me.txtSab1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSab1.ForeColor = System.Drawing.Color.Black
        Me.txtSab1.HideSelection = False
        Me.txtSab1.Location = New System.Drawing.Point(94, 220)
        Me.txtSab1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSab1.MaxLength = 1
        Me.txtSab1.Name = "txtSab1"
        Me.txtSab1.Size = New System.Drawing.Size(28, 23)
        Me.txtSab1.TabIndex = 223
        Me.txtSab1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSab1.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtVen7
        '
        Me.txtVen7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVen7.BackColor = System.Drawing.Color.White
        Me.txtVen7.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen7.Border.BorderBottomWidth = 1
        Me.txtVen7.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtVen7.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen7.Border.BorderLeftWidth = 1
        Me.txtVen7.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen7.Border.BorderRightWidth = 1
        Me.txtVen7.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen7.Border.BorderTopWidth = 1
        Me.txtVen7.Border.Class = "TextBoxBorder"
        Me.txtVen7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVen7.ButtonCustom.Tooltip = ""
        Me.txtVen7.ButtonCustom2.Tooltip = ""
        Me.txtVen7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVen7.DisabledBackColor = System.Drawing.Color.White
        Me.txtVen7.FocusHighlightEnabled = True
        Me.txtVen7.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVen7.ForeColor = System.Drawing.Color.Black
        Me.txtVen7.HideSelection = False
        Me.txtVen7.Location = New System.Drawing.Point(310, 190)
        Me.txtVen7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVen7.MaxLength = 1
        Me.txtVen7.Name = "txtVen7"
        Me.txtVen7.Size = New System.Drawing.Size(28, 23)
        Me.txtVen7.TabIndex = 222
        Me.txtVen7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVen7.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtVen6
        '
        Me.txtVen6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVen6.BackColor = System.Drawing.Color.White
        Me.txtVen6.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen6.Border.BorderBottomWidth = 1
        Me.txtVen6.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtVen6.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen6.Border.BorderLeftWidth = 1
        Me.txtVen6.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen6.Border.BorderRightWidth = 1
        Me.txtVen6.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen6.Border.BorderTopWidth = 1
        Me.txtVen6.Border.Class = "TextBoxBorder"
        Me.txtVen6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVen6.ButtonCustom.Tooltip = ""
        Me.txtVen6.ButtonCustom2.Tooltip = ""
        Me.txtVen6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVen6.DisabledBackColor = System.Drawing.Color.White
        Me.txtVen6.FocusHighlightEnabled = True
        Me.txtVen6.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVen6.ForeColor = System.Drawing.Color.Black
        Me.txtVen6.HideSelection = False
        Me.txtVen6.Location = New System.Drawing.Point(276, 190)
        Me.txtVen6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVen6.MaxLength = 1
        Me.txtVen6.Name = "txtVen6"
        Me.txtVen6.Size = New System.Drawing.Size(28, 23)
        Me.txtVen6.TabIndex = 221
        Me.txtVen6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVen6.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtVen5
        '
        Me.txtVen5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVen5.BackColor = System.Drawing.Color.White
        Me.txtVen5.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen5.Border.BorderBottomWidth = 1
        Me.txtVen5.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtVen5.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen5.Border.BorderLeftWidth = 1
        Me.txtVen5.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen5.Border.BorderRightWidth = 1
        Me.txtVen5.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen5.Border.BorderTopWidth = 1
        Me.txtVen5.Border.Class = "TextBoxBorder"
        Me.txtVen5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVen5.ButtonCustom.Tooltip = ""
        Me.txtVen5.ButtonCustom2.Tooltip = ""
        Me.txtVen5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVen5.DisabledBackColor = System.Drawing.Color.White
        Me.txtVen5.FocusHighlightEnabled = True
        Me.txtVen5.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVen5.ForeColor = System.Drawing.Color.Black
        Me.txtVen5.HideSelection = False
        Me.txtVen5.Location = New System.Drawing.Point(240, 190)
        Me.txtVen5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVen5.MaxLength = 1
        Me.txtVen5.Name = "txtVen5"
        Me.txtVen5.Size = New System.Drawing.Size(28, 23)
        Me.txtVen5.TabIndex = 220
        Me.txtVen5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVen5.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtVen4
        '
        Me.txtVen4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVen4.BackColor = System.Drawing.Color.White
        Me.txtVen4.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen4.Border.BorderBottomWidth = 1
        Me.txtVen4.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtVen4.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen4.Border.BorderLeftWidth = 1
        Me.txtVen4.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen4.Border.BorderRightWidth = 1
        Me.txtVen4.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen4.Border.BorderTopWidth = 1
        Me.txtVen4.Border.Class = "TextBoxBorder"
        Me.txtVen4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVen4.ButtonCustom.Tooltip = ""
        Me.txtVen4.ButtonCustom2.Tooltip = ""
        Me.txtVen4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVen4.DisabledBackColor = System.Drawing.Color.White
        Me.txtVen4.FocusHighlightEnabled = True
        Me.txtVen4.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVen4.ForeColor = System.Drawing.Color.Black
        Me.txtVen4.HideSelection = False
        Me.txtVen4.Location = New System.Drawing.Point(204, 190)
        Me.txtVen4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVen4.MaxLength = 1
        Me.txtVen4.Name = "txtVen4"
        Me.txtVen4.Size = New System.Drawing.Size(28, 23)
        Me.txtVen4.TabIndex = 219
        Me.txtVen4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVen4.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtVen3
        '
        Me.txtVen3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVen3.BackColor = System.Drawing.Color.White
        Me.txtVen3.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen3.Border.BorderBottomWidth = 1
        Me.txtVen3.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtVen3.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen3.Border.BorderLeftWidth = 1
        Me.txtVen3.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen3.Border.BorderRightWidth = 1
        Me.txtVen3.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen3.Border.BorderTopWidth = 1
        Me.txtVen3.Border.Class = "TextBoxBorder"
        Me.txtVen3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVen3.ButtonCustom.Tooltip = ""
        Me.txtVen3.ButtonCustom2.Tooltip = ""
        Me.txtVen3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVen3.DisabledBackColor = System.Drawing.Color.White
        Me.txtVen3.FocusHighlightEnabled = True
        Me.txtVen3.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVen3.ForeColor = System.Drawing.Color.Black
        Me.txtVen3.HideSelection = False
        Me.txtVen3.Location = New System.Drawing.Point(168, 190)
        Me.txtVen3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVen3.MaxLength = 1
        Me.txtVen3.Name = "txtVen3"
        Me.txtVen3.Size = New System.Drawing.Size(28, 23)
        Me.txtVen3.TabIndex = 218
        Me.txtVen3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVen3.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtVen2
        '
        Me.txtVen2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVen2.BackColor = System.Drawing.Color.White
        Me.txtVen2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen2.Border.BorderBottomWidth = 1
        Me.txtVen2.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtVen2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen2.Border.BorderLeftWidth = 1
        Me.txtVen2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen2.Border.BorderRightWidth = 1
        Me.txtVen2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen2.Border.BorderTopWidth = 1
        Me.txtVen2.Border.Class = "TextBoxBorder"
        Me.txtVen2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVen2.ButtonCustom.Tooltip = ""
        Me.txtVen2.ButtonCustom2.Tooltip = ""
        Me.txtVen2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVen2.DisabledBackColor = System.Drawing.Color.White
        Me.txtVen2.FocusHighlightEnabled = True
        Me.txtVen2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVen2.ForeColor = System.Drawing.Color.Black
        Me.txtVen2.HideSelection = False
        Me.txtVen2.Location = New System.Drawing.Point(130, 190)
        Me.txtVen2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVen2.MaxLength = 1
        Me.txtVen2.Name = "txtVen2"
        Me.txtVen2.Size = New System.Drawing.Size(28, 23)
        Me.txtVen2.TabIndex = 217
        Me.txtVen2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVen2.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtVen1
        '
        Me.txtVen1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVen1.BackColor = System.Drawing.Color.White
        Me.txtVen1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen1.Border.BorderBottomWidth = 1
        Me.txtVen1.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtVen1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen1.Border.BorderLeftWidth = 1
        Me.txtVen1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen1.Border.BorderRightWidth = 1
        Me.txtVen1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtVen1.Border.BorderTopWidth = 1
        Me.txtVen1.Border.Class = "TextBoxBorder"
        Me.txtVen1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtVen1.ButtonCustom.Tooltip = ""
        Me.txtVen1.ButtonCustom2.Tooltip = ""
        Me.txtVen1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVen1.DisabledBackColor = System.Drawing.Color.White
        Me.txtVen1.FocusHighlightEnabled = True
        Me.txtVen1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVen1.ForeColor = System.Drawing.Color.Black
        Me.txtVen1.HideSelection = False
        Me.txtVen1.Location = New System.Drawing.Point(94, 190)
        Me.txtVen1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVen1.MaxLength = 1
        Me.txtVen1.Name = "txtVen1"
        Me.txtVen1.Size = New System.Drawing.Size(28, 23)
        Me.txtVen1.TabIndex = 216
        Me.txtVen1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtVen1.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtGio7
        '
        Me.txtGio7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGio7.BackColor = System.Drawing.Color.White
        Me.txtGio7.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio7.Border.BorderBottomWidth = 1
        Me.txtGio7.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtGio7.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio7.Border.BorderLeftWidth = 1
        Me.txtGio7.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio7.Border.BorderRightWidth = 1
        Me.txtGio7.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio7.Border.BorderTopWidth = 1
        Me.txtGio7.Border.Class = "TextBoxBorder"
        Me.txtGio7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGio7.ButtonCustom.Tooltip = ""
        Me.txtGio7.ButtonCustom2.Tooltip = ""
        Me.txtGio7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGio7.DisabledBackColor = System.Drawing.Color.White
        Me.txtGio7.FocusHighlightEnabled = True
        Me.txtGio7.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGio7.ForeColor = System.Drawing.Color.Black
        Me.txtGio7.HideSelection = False
        Me.txtGio7.Location = New System.Drawing.Point(310, 160)
        Me.txtGio7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGio7.MaxLength = 1
        Me.txtGio7.Name = "txtGio7"
        Me.txtGio7.Size = New System.Drawing.Size(28, 23)
        Me.txtGio7.TabIndex = 215
        Me.txtGio7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGio7.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtGio6
        '
        Me.txtGio6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGio6.BackColor = System.Drawing.Color.White
        Me.txtGio6.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio6.Border.BorderBottomWidth = 1
        Me.txtGio6.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtGio6.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio6.Border.BorderLeftWidth = 1
        Me.txtGio6.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio6.Border.BorderRightWidth = 1
        Me.txtGio6.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio6.Border.BorderTopWidth = 1
        Me.txtGio6.Border.Class = "TextBoxBorder"
        Me.txtGio6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGio6.ButtonCustom.Tooltip = ""
        Me.txtGio6.ButtonCustom2.Tooltip = ""
        Me.txtGio6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGio6.DisabledBackColor = System.Drawing.Color.White
        Me.txtGio6.FocusHighlightEnabled = True
        Me.txtGio6.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGio6.ForeColor = System.Drawing.Color.Black
        Me.txtGio6.HideSelection = False
        Me.txtGio6.Location = New System.Drawing.Point(276, 160)
        Me.txtGio6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGio6.MaxLength = 1
        Me.txtGio6.Name = "txtGio6"
        Me.txtGio6.Size = New System.Drawing.Size(28, 23)
        Me.txtGio6.TabIndex = 214
        Me.txtGio6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGio6.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtGio5
        '
        Me.txtGio5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGio5.BackColor = System.Drawing.Color.White
        Me.txtGio5.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio5.Border.BorderBottomWidth = 1
        Me.txtGio5.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtGio5.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio5.Border.BorderLeftWidth = 1
        Me.txtGio5.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio5.Border.BorderRightWidth = 1
        Me.txtGio5.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio5.Border.BorderTopWidth = 1
        Me.txtGio5.Border.Class = "TextBoxBorder"
        Me.txtGio5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGio5.ButtonCustom.Tooltip = ""
        Me.txtGio5.ButtonCustom2.Tooltip = ""
        Me.txtGio5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGio5.DisabledBackColor = System.Drawing.Color.White
        Me.txtGio5.FocusHighlightEnabled = True
        Me.txtGio5.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGio5.ForeColor = System.Drawing.Color.Black
        Me.txtGio5.HideSelection = False
        Me.txtGio5.Location = New System.Drawing.Point(240, 160)
        Me.txtGio5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGio5.MaxLength = 1
        Me.txtGio5.Name = "txtGio5"
        Me.txtGio5.Size = New System.Drawing.Size(28, 23)
        Me.txtGio5.TabIndex = 213
        Me.txtGio5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGio5.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtGio4
        '
        Me.txtGio4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGio4.BackColor = System.Drawing.Color.White
        Me.txtGio4.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio4.Border.BorderBottomWidth = 1
        Me.txtGio4.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtGio4.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio4.Border.BorderLeftWidth = 1
        Me.txtGio4.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio4.Border.BorderRightWidth = 1
        Me.txtGio4.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio4.Border.BorderTopWidth = 1
        Me.txtGio4.Border.Class = "TextBoxBorder"
        Me.txtGio4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGio4.ButtonCustom.Tooltip = ""
        Me.txtGio4.ButtonCustom2.Tooltip = ""
        Me.txtGio4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGio4.DisabledBackColor = System.Drawing.Color.White
        Me.txtGio4.FocusHighlightEnabled = True
        Me.txtGio4.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGio4.ForeColor = System.Drawing.Color.Black
        Me.txtGio4.HideSelection = False
        Me.txtGio4.Location = New System.Drawing.Point(204, 160)
        Me.txtGio4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGio4.MaxLength = 1
        Me.txtGio4.Name = "txtGio4"
        Me.txtGio4.Size = New System.Drawing.Size(28, 23)
        Me.txtGio4.TabIndex = 212
        Me.txtGio4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGio4.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtGio3
        '
        Me.txtGio3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGio3.BackColor = System.Drawing.Color.White
        Me.txtGio3.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio3.Border.BorderBottomWidth = 1
        Me.txtGio3.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtGio3.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio3.Border.BorderLeftWidth = 1
        Me.txtGio3.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio3.Border.BorderRightWidth = 1
        Me.txtGio3.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio3.Border.BorderTopWidth = 1
        Me.txtGio3.Border.Class = "TextBoxBorder"
        Me.txtGio3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGio3.ButtonCustom.Tooltip = ""
        Me.txtGio3.ButtonCustom2.Tooltip = ""
        Me.txtGio3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGio3.DisabledBackColor = System.Drawing.Color.White
        Me.txtGio3.FocusHighlightEnabled = True
        Me.txtGio3.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGio3.ForeColor = System.Drawing.Color.Black
        Me.txtGio3.HideSelection = False
        Me.txtGio3.Location = New System.Drawing.Point(168, 160)
        Me.txtGio3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGio3.MaxLength = 1
        Me.txtGio3.Name = "txtGio3"
        Me.txtGio3.Size = New System.Drawing.Size(28, 23)
        Me.txtGio3.TabIndex = 211
        Me.txtGio3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGio3.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtGio2
        '
        Me.txtGio2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGio2.BackColor = System.Drawing.Color.White
        Me.txtGio2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio2.Border.BorderBottomWidth = 1
        Me.txtGio2.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtGio2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio2.Border.BorderLeftWidth = 1
        Me.txtGio2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio2.Border.BorderRightWidth = 1
        Me.txtGio2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio2.Border.BorderTopWidth = 1
        Me.txtGio2.Border.Class = "TextBoxBorder"
        Me.txtGio2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGio2.ButtonCustom.Tooltip = ""
        Me.txtGio2.ButtonCustom2.Tooltip = ""
        Me.txtGio2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGio2.DisabledBackColor = System.Drawing.Color.White
        Me.txtGio2.FocusHighlightEnabled = True
        Me.txtGio2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGio2.ForeColor = System.Drawing.Color.Black
        Me.txtGio2.HideSelection = False
        Me.txtGio2.Location = New System.Drawing.Point(130, 160)
        Me.txtGio2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGio2.MaxLength = 1
        Me.txtGio2.Name = "txtGio2"
        Me.txtGio2.Size = New System.Drawing.Size(28, 23)
        Me.txtGio2.TabIndex = 210
        Me.txtGio2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGio2.WatermarkColor = System.Drawing.Color.Gray
        '
        'txtGio1
        '
        Me.txtGio1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGio1.BackColor = System.Drawing.Color.White
        Me.txtGio1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio1.Border.BorderBottomWidth = 1
        Me.txtGio1.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtGio1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio1.Border.BorderLeftWidth = 1
        Me.txtGio1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio1.Border.BorderRightWidth = 1
        Me.txtGio1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtGio1.Border.BorderTopWidth = 1
        Me.txtGio1.Border.Class = "TextBoxBorder"
        Me.txtGio1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGio1.ButtonCustom.Tooltip = ""
        Me.txtGio1.ButtonCustom2.Tooltip = ""
        Me.txtGio1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGio1.DisabledBackColor = System.Drawing.Color.White
        Me.txtGio1.FocusHighlightEnabled = True
        Me.txtGio1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGio1.ForeColor = System.Drawing.Color.Black
        Me.txtGio1.HideSelection = False
        Me.txtGio1.Location = New System.Drawing.Point(94, 160)
        Me.txtGio1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtGio1.MaxLength = 1
        Me.txtGio1.Name = "txtGio1"
        Me.txtGio1.Size = New System.Drawing.Size(28, 23)
        Me.txtGio1.TabIndex = 209
        Me.txtGio1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGio1.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmer7
        '
        Me.Txtmer7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmer7.BackColor = System.Drawing.Color.White
        Me.Txtmer7.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer7.Border.BorderBottomWidth = 1
        Me.Txtmer7.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmer7.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer7.Border.BorderLeftWidth = 1
        Me.Txtmer7.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer7.Border.BorderRightWidth = 1
        Me.Txtmer7.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer7.Border.BorderTopWidth = 1
        Me.Txtmer7.Border.Class = "TextBoxBorder"
        Me.Txtmer7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Txtmer7.ButtonCustom.Tooltip = ""
        Me.Txtmer7.ButtonCustom2.Tooltip = ""
        Me.Txtmer7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmer7.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmer7.FocusHighlightEnabled = True
        Me.Txtmer7.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmer7.ForeColor = System.Drawing.Color.Black
        Me.Txtmer7.HideSelection = False
        Me.Txtmer7.Location = New System.Drawing.Point(310, 130)
        Me.Txtmer7.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmer7.MaxLength = 1
        Me.Txtmer7.Name = "Txtmer7"
    End Sub

End Class
