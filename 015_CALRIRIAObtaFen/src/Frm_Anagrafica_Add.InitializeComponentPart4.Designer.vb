Partial Class Frm_Anagrafica_Add
    Inherits DevComponents.DotNetBar.OfficeForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Anagrafica_Add))
        Me.Txtmer7.Size = New System.Drawing.Size(28, 23)
        Me.Txtmer7.TabIndex = 208
        Me.Txtmer7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmer7.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmer6
        '
        Me.Txtmer6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmer6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmer6.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer6.Border.BorderBottomWidth = 1
        Me.Txtmer6.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmer6.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer6.Border.BorderLeftWidth = 1
        Me.Txtmer6.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer6.Border.BorderRightWidth = 1
        Me.Txtmer6.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer6.Border.BorderTopWidth = 1
        Me.Txtmer6.Border.Class = "TextBoxBorder"
        Me.Txtmer6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmer6.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmer6.ButtonCustom2.Tooltip = ""
        Me.Txtmer6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmer6.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmer6.FocusHighlightEnabled = True
        Me.Txtmer6.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmer6.ForeColor = System.Drawing.Color.Black
        Me.Txtmer6.HideSelection = False
        Me.Txtmer6.Location = New System.Drawing.Point(276, 130)
        Me.Txtmer6.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmer6.MaxLength = 1
        Me.Txtmer6.Name = "Txtmer6"
        Me.Txtmer6.Size = New System.Drawing.Size(28, 23)
        Me.Txtmer6.TabIndex = 207
        Me.Txtmer6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmer6.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmer5
        '
        Me.Txtmer5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmer5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmer5.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer5.Border.BorderBottomWidth = 1
        Me.Txtmer5.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmer5.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer5.Border.BorderLeftWidth = 1
        Me.Txtmer5.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer5.Border.BorderRightWidth = 1
        Me.Txtmer5.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer5.Border.BorderTopWidth = 1
        Me.Txtmer5.Border.Class = "TextBoxBorder"
        Me.Txtmer5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmer5.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmer5.ButtonCustom2.Tooltip = ""
        Me.Txtmer5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmer5.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmer5.FocusHighlightEnabled = True
        Me.Txtmer5.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmer5.ForeColor = System.Drawing.Color.Black
        Me.Txtmer5.HideSelection = False
        Me.Txtmer5.Location = New System.Drawing.Point(240, 130)
        Me.Txtmer5.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmer5.MaxLength = 1
        Me.Txtmer5.Name = "Txtmer5"
        Me.Txtmer5.Size = New System.Drawing.Size(28, 23)
        Me.Txtmer5.TabIndex = 206
        Me.Txtmer5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmer5.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmer4
        '
        Me.Txtmer4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmer4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmer4.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer4.Border.BorderBottomWidth = 1
        Me.Txtmer4.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmer4.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer4.Border.BorderLeftWidth = 1
        Me.Txtmer4.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer4.Border.BorderRightWidth = 1
        Me.Txtmer4.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer4.Border.BorderTopWidth = 1
        Me.Txtmer4.Border.Class = "TextBoxBorder"
        Me.Txtmer4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmer4.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmer4.ButtonCustom2.Tooltip = ""
        Me.Txtmer4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmer4.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmer4.FocusHighlightEnabled = True
        Me.Txtmer4.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmer4.ForeColor = System.Drawing.Color.Black
        Me.Txtmer4.HideSelection = False
        Me.Txtmer4.Location = New System.Drawing.Point(204, 130)
        Me.Txtmer4.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmer4.MaxLength = 1
        Me.Txtmer4.Name = "Txtmer4"
        Me.Txtmer4.Size = New System.Drawing.Size(28, 23)
        Me.Txtmer4.TabIndex = 205
        Me.Txtmer4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmer4.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmer3
        '
        Me.Txtmer3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmer3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmer3.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer3.Border.BorderBottomWidth = 1
        Me.Txtmer3.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmer3.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer3.Border.BorderLeftWidth = 1
        Me.Txtmer3.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer3.Border.BorderRightWidth = 1
        Me.Txtmer3.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer3.Border.BorderTopWidth = 1
        Me.Txtmer3.Border.Class = "TextBoxBorder"
        Me.Txtmer3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmer3.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmer3.ButtonCustom2.Tooltip = ""
        Me.Txtmer3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmer3.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmer3.FocusHighlightEnabled = True
        Me.Txtmer3.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmer3.ForeColor = System.Drawing.Color.Black
        Me.Txtmer3.HideSelection = False
        Me.Txtmer3.Location = New System.Drawing.Point(168, 130)
        Me.Txtmer3.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmer3.MaxLength = 1
        Me.Txtmer3.Name = "Txtmer3"
        Me.Txtmer3.Size = New System.Drawing.Size(28, 23)
        Me.Txtmer3.TabIndex = 204
        Me.Txtmer3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmer3.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmer2
        '
        Me.Txtmer2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmer2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmer2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer2.Border.BorderBottomWidth = 1
        Me.Txtmer2.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmer2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer2.Border.BorderLeftWidth = 1
        Me.Txtmer2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer2.Border.BorderRightWidth = 1
        Me.Txtmer2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer2.Border.BorderTopWidth = 1
        Me.Txtmer2.Border.Class = "TextBoxBorder"
        Me.Txtmer2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmer2.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmer2.ButtonCustom2.Tooltip = ""
        Me.Txtmer2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmer2.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmer2.FocusHighlightEnabled = True
        Me.Txtmer2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmer2.ForeColor = System.Drawing.Color.Black
        Me.Txtmer2.HideSelection = False
        Me.Txtmer2.Location = New System.Drawing.Point(130, 130)
        Me.Txtmer2.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmer2.MaxLength = 1
        Me.Txtmer2.Name = "Txtmer2"
        Me.Txtmer2.Size = New System.Drawing.Size(28, 23)
        Me.Txtmer2.TabIndex = 203
        Me.Txtmer2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmer2.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmer1
        '
        Me.Txtmer1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmer1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmer1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer1.Border.BorderBottomWidth = 1
        Me.Txtmer1.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmer1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer1.Border.BorderLeftWidth = 1
        Me.Txtmer1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer1.Border.BorderRightWidth = 1
        Me.Txtmer1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmer1.Border.BorderTopWidth = 1
        Me.Txtmer1.Border.Class = "TextBoxBorder"
        Me.Txtmer1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmer1.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmer1.ButtonCustom2.Tooltip = ""
        Me.Txtmer1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmer1.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmer1.FocusHighlightEnabled = True
        Me.Txtmer1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmer1.ForeColor = System.Drawing.Color.Black
        Me.Txtmer1.HideSelection = False
        Me.Txtmer1.Location = New System.Drawing.Point(94, 130)
        Me.Txtmer1.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmer1.MaxLength = 1
        Me.Txtmer1.Name = "Txtmer1"
        Me.Txtmer1.Size = New System.Drawing.Size(28, 23)
        Me.Txtmer1.TabIndex = 202
        Me.Txtmer1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmer1.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmar7
        '
        Me.Txtmar7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmar7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmar7.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar7.Border.BorderBottomWidth = 1
        Me.Txtmar7.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmar7.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar7.Border.BorderLeftWidth = 1
        Me.Txtmar7.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar7.Border.BorderRightWidth = 1
        Me.Txtmar7.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar7.Border.BorderTopWidth = 1
        Me.Txtmar7.Border.Class = "TextBoxBorder"
        Me.Txtmar7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmar7.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmar7.ButtonCustom2.Tooltip = ""
        Me.Txtmar7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmar7.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmar7.FocusHighlightEnabled = True
        Me.Txtmar7.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmar7.ForeColor = System.Drawing.Color.Black
        Me.Txtmar7.HideSelection = False
        Me.Txtmar7.Location = New System.Drawing.Point(310, 98)
        Me.Txtmar7.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmar7.MaxLength = 1
        Me.Txtmar7.Name = "Txtmar7"
        Me.Txtmar7.Size = New System.Drawing.Size(28, 23)
        Me.Txtmar7.TabIndex = 201
        Me.Txtmar7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmar7.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmar6
        '
        Me.Txtmar6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmar6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmar6.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar6.Border.BorderBottomWidth = 1
        Me.Txtmar6.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmar6.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar6.Border.BorderLeftWidth = 1
        Me.Txtmar6.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar6.Border.BorderRightWidth = 1
        Me.Txtmar6.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar6.Border.BorderTopWidth = 1
        Me.Txtmar6.Border.Class = "TextBoxBorder"
        Me.Txtmar6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmar6.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmar6.ButtonCustom2.Tooltip = ""
        Me.Txtmar6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmar6.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmar6.FocusHighlightEnabled = True
        Me.Txtmar6.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmar6.ForeColor = System.Drawing.Color.Black
        Me.Txtmar6.HideSelection = False
        Me.Txtmar6.Location = New System.Drawing.Point(276, 98)
        Me.Txtmar6.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmar6.MaxLength = 1
        Me.Txtmar6.Name = "Txtmar6"
        Me.Txtmar6.Size = New System.Drawing.Size(28, 23)
        Me.Txtmar6.TabIndex = 200
        Me.Txtmar6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmar6.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmar5
        '
        Me.Txtmar5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmar5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmar5.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar5.Border.BorderBottomWidth = 1
        Me.Txtmar5.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmar5.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar5.Border.BorderLeftWidth = 1
        Me.Txtmar5.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar5.Border.BorderRightWidth = 1
        Me.Txtmar5.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar5.Border.BorderTopWidth = 1
        Me.Txtmar5.Border.Class = "TextBoxBorder"
        Me.Txtmar5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmar5.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmar5.ButtonCustom2.Tooltip = ""
        Me.Txtmar5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmar5.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmar5.FocusHighlightEnabled = True
        Me.Txtmar5.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmar5.ForeColor = System.Drawing.Color.Black
        Me.Txtmar5.HideSelection = False
        Me.Txtmar5.Location = New System.Drawing.Point(240, 98)
        Me.Txtmar5.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmar5.MaxLength = 1
        Me.Txtmar5.Name = "Txtmar5"
        Me.Txtmar5.Size = New System.Drawing.Size(28, 23)
        Me.Txtmar5.TabIndex = 199
        Me.Txtmar5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmar5.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmar4
        '
        Me.Txtmar4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmar4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmar4.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar4.Border.BorderBottomWidth = 1
        Me.Txtmar4.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmar4.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar4.Border.BorderLeftWidth = 1
        Me.Txtmar4.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar4.Border.BorderRightWidth = 1
        Me.Txtmar4.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar4.Border.BorderTopWidth = 1
        Me.Txtmar4.Border.Class = "TextBoxBorder"
        Me.Txtmar4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmar4.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmar4.ButtonCustom2.Tooltip = ""
        Me.Txtmar4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmar4.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmar4.FocusHighlightEnabled = True
        Me.Txtmar4.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmar4.ForeColor = System.Drawing.Color.Black
        Me.Txtmar4.HideSelection = False
        Me.Txtmar4.Location = New System.Drawing.Point(204, 98)
        Me.Txtmar4.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmar4.MaxLength = 1
        Me.Txtmar4.Name = "Txtmar4"
        Me.Txtmar4.Size = New System.Drawing.Size(28, 23)
        Me.Txtmar4.TabIndex = 198
        Me.Txtmar4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmar4.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmar3
        '
        Me.Txtmar3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmar3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmar3.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar3.Border.BorderBottomWidth = 1
        Me.Txtmar3.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmar3.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar3.Border.BorderLeftWidth = 1
        Me.Txtmar3.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar3.Border.BorderRightWidth = 1
        Me.Txtmar3.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar3.Border.BorderTopWidth = 1
        Me.Txtmar3.Border.Class = "TextBoxBorder"
        Me.Txtmar3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmar3.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmar3.ButtonCustom2.Tooltip = ""
        Me.Txtmar3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmar3.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmar3.FocusHighlightEnabled = True
        Me.Txtmar3.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmar3.ForeColor = System.Drawing.Color.Black
        Me.Txtmar3.HideSelection = False
        Me.Txtmar3.Location = New System.Drawing.Point(168, 98)
        Me.Txtmar3.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmar3.MaxLength = 1
        Me.Txtmar3.Name = "Txtmar3"
        Me.Txtmar3.Size = New System.Drawing.Size(28, 23)
        Me.Txtmar3.TabIndex = 197
        Me.Txtmar3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmar3.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmar2
        '
        Me.Txtmar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmar2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmar2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar2.Border.BorderBottomWidth = 1
        Me.Txtmar2.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmar2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar2.Border.BorderLeftWidth = 1
        Me.Txtmar2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar2.Border.BorderRightWidth = 1
        Me.Txtmar2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar2.Border.BorderTopWidth = 1
        Me.Txtmar2.Border.Class = "TextBoxBorder"
        Me.Txtmar2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmar2.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmar2.ButtonCustom2.Tooltip = ""
        Me.Txtmar2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmar2.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmar2.FocusHighlightEnabled = True
        Me.Txtmar2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmar2.ForeColor = System.Drawing.Color.Black
        Me.Txtmar2.HideSelection = False
        Me.Txtmar2.Location = New System.Drawing.Point(130, 98)
        Me.Txtmar2.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmar2.MaxLength = 1
        Me.Txtmar2.Name = "Txtmar2"
        Me.Txtmar2.Size = New System.Drawing.Size(28, 23)
        Me.Txtmar2.TabIndex = 196
        Me.Txtmar2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmar2.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtmar1
        '
        Me.Txtmar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtmar1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtmar1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar1.Border.BorderBottomWidth = 1
        Me.Txtmar1.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtmar1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar1.Border.BorderLeftWidth = 1
        Me.Txtmar1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar1.Border.BorderRightWidth = 1
        Me.Txtmar1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtmar1.Border.BorderTopWidth = 1
        Me.Txtmar1.Border.Class = "TextBoxBorder"
        Me.Txtmar1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtmar1.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtmar1.ButtonCustom2.Tooltip = ""
        Me.Txtmar1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtmar1.DisabledBackColor = System.Drawing.Color.White
        Me.Txtmar1.FocusHighlightEnabled = True
        Me.Txtmar1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtmar1.ForeColor = System.Drawing.Color.Black
        Me.Txtmar1.HideSelection = False
        Me.Txtmar1.Location = New System.Drawing.Point(94, 98)
        Me.Txtmar1.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtmar1.MaxLength = 1
        Me.Txtmar1.Name = "Txtmar1"
        Me.Txtmar1.Size = New System.Drawing.Size(28, 23)
        Me.Txtmar1.TabIndex = 195
        Me.Txtmar1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtmar1.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtlun7
        '
        Me.Txtlun7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtlun7.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtlun7.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun7.Border.BorderBottomWidth = 1
        Me.Txtlun7.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtlun7.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun7.Border.BorderLeftWidth = 1
        Me.Txtlun7.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun7.Border.BorderRightWidth = 1
        Me.Txtlun7.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun7.Border.BorderTopWidth = 1
        Me.Txtlun7.Border.Class = "TextBoxBorder"
        Me.Txtlun7.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtlun7.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtlun7.ButtonCustom2.Tooltip = ""
        Me.Txtlun7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtlun7.DisabledBackColor = System.Drawing.Color.White
        Me.Txtlun7.FocusHighlightEnabled = True
        Me.Txtlun7.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtlun7.ForeColor = System.Drawing.Color.Black
        Me.Txtlun7.HideSelection = False
        Me.Txtlun7.Location = New System.Drawing.Point(310, 67)
        Me.Txtlun7.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtlun7.MaxLength = 1
        Me.Txtlun7.Name = "Txtlun7"
        Me.Txtlun7.Size = New System.Drawing.Size(28, 23)
        Me.Txtlun7.TabIndex = 194
        Me.Txtlun7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtlun7.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtlun6
        '
        Me.Txtlun6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtlun6.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtlun6.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun6.Border.BorderBottomWidth = 1
        Me.Txtlun6.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtlun6.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun6.Border.BorderLeftWidth = 1
        Me.Txtlun6.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun6.Border.BorderRightWidth = 1
        Me.Txtlun6.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun6.Border.BorderTopWidth = 1
        Me.Txtlun6.Border.Class = "TextBoxBorder"
        Me.Txtlun6.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtlun6.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtlun6.ButtonCustom2.Tooltip = ""
        Me.Txtlun6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtlun6.DisabledBackColor = System.Drawing.Color.White
        Me.Txtlun6.FocusHighlightEnabled = True
        Me.Txtlun6.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtlun6.ForeColor = System.Drawing.Color.Black
        Me.Txtlun6.HideSelection = False
        Me.Txtlun6.Location = New System.Drawing.Point(276, 67)
        Me.Txtlun6.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtlun6.MaxLength = 1
        Me.Txtlun6.Name = "Txtlun6"
        Me.Txtlun6.Size = New System.Drawing.Size(28, 23)
        Me.Txtlun6.TabIndex = 193
        Me.Txtlun6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtlun6.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtlun5
        '
        Me.Txtlun5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtlun5.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtlun5.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun5.Border.BorderBottomWidth = 1
        Me.Txtlun5.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtlun5.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun5.Border.BorderLeftWidth = 1
        Me.Txtlun5.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun5.Border.BorderRightWidth = 1
        Me.Txtlun5.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun5.Border.BorderTopWidth = 1
        Me.Txtlun5.Border.Class = "TextBoxBorder"
        Me.Txtlun5.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtlun5.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtlun5.ButtonCustom2.Tooltip = ""
        Me.Txtlun5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtlun5.DisabledBackColor = System.Drawing.Color.White
        Me.Txtlun5.FocusHighlightEnabled = True
        Me.Txtlun5.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtlun5.ForeColor = System.Drawing.Color.Black
        Me.Txtlun5.HideSelection = False
        Me.Txtlun5.Location = New System.Drawing.Point(240, 67)
        Me.Txtlun5.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtlun5.MaxLength = 1
        Me.Txtlun5.Name = "Txtlun5"
        Me.Txtlun5.Size = New System.Drawing.Size(28, 23)
        Me.Txtlun5.TabIndex = 192
        Me.Txtlun5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtlun5.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtlun4
        '
        Me.Txtlun4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtlun4.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtlun4.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun4.Border.BorderBottomWidth = 1
        Me.Txtlun4.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtlun4.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun4.Border.BorderLeftWidth = 1
        Me.Txtlun4.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun4.Border.BorderRightWidth = 1
        Me.Txtlun4.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun4.Border.BorderTopWidth = 1
        Me.Txtlun4.Border.Class = "TextBoxBorder"
        Me.Txtlun4.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtlun4.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtlun4.ButtonCustom2.Tooltip = ""
        Me.Txtlun4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtlun4.DisabledBackColor = System.Drawing.Color.White
        Me.Txtlun4.FocusHighlightEnabled = True
        Me.Txtlun4.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtlun4.ForeColor = System.Drawing.Color.Black
        Me.Txtlun4.HideSelection = False
        Me.Txtlun4.Location = New System.Drawing.Point(204, 67)
        Me.Txtlun4.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtlun4.MaxLength = 1
        Me.Txtlun4.Name = "Txtlun4"
        Me.Txtlun4.Size = New System.Drawing.Size(28, 23)
        Me.Txtlun4.TabIndex = 191
        Me.Txtlun4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtlun4.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtlun3
        '
        Me.Txtlun3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtlun3.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtlun3.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun3.Border.BorderBottomWidth = 1
        Me.Txtlun3.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtlun3.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun3.Border.BorderLeftWidth = 1
        Me.Txtlun3.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun3.Border.BorderRightWidth = 1
        Me.Txtlun3.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun3.Border.BorderTopWidth = 1
        Me.Txtlun3.Border.Class = "TextBoxBorder"
        Me.Txtlun3.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtlun3.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtlun3.ButtonCustom2.Tooltip = ""
        Me.Txtlun3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtlun3.DisabledBackColor = System.Drawing.Color.White
        Me.Txtlun3.FocusHighlightEnabled = True
        Me.Txtlun3.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtlun3.ForeColor = System.Drawing.Color.Black
        Me.Txtlun3.HideSelection = False
        Me.Txtlun3.Location = New System.Drawing.Point(168, 67)
        Me.Txtlun3.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtlun3.MaxLength = 1
        Me.Txtlun3.Name = "Txtlun3"
        Me.Txtlun3.Size = New System.Drawing.Size(28, 23)
        Me.Txtlun3.TabIndex = 190
        Me.Txtlun3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtlun3.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtlun2
        '
        Me.Txtlun2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtlun2.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtlun2.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun2.Border.BorderBottomWidth = 1
        Me.Txtlun2.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtlun2.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun2.Border.BorderLeftWidth = 1
        Me.Txtlun2.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun2.Border.BorderRightWidth = 1
        Me.Txtlun2.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun2.Border.BorderTopWidth = 1
        Me.Txtlun2.Border.Class = "TextBoxBorder"
        Me.Txtlun2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtlun2.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtlun2.ButtonCustom2.Tooltip = ""
        Me.Txtlun2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtlun2.DisabledBackColor = System.Drawing.Color.White
        Me.Txtlun2.FocusHighlightEnabled = True
        Me.Txtlun2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtlun2.ForeColor = System.Drawing.Color.Black
        Me.Txtlun2.HideSelection = False
        Me.Txtlun2.Location = New System.Drawing.Point(130, 67)
        Me.Txtlun2.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtlun2.MaxLength = 1
        Me.Txtlun2.Name = "Txtlun2"
        Me.Txtlun2.Size = New System.Drawing.Size(28, 23)
        Me.Txtlun2.TabIndex = 189
        Me.Txtlun2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtlun2.WatermarkColor = System.Drawing.Color.Gray
        '
        'Txtlun1
        '
        Me.Txtlun1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txtlun1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txtlun1.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun1.Border.BorderBottomWidth = 1
        Me.Txtlun1.Border.BorderColor = System.Drawing.Color.Orange
        Me.Txtlun1.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun1.Border.BorderLeftWidth = 1
        Me.Txtlun1.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun1.Border.BorderRightWidth = 1
        Me.Txtlun1.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Txtlun1.Border.BorderTopWidth = 1
        Me.Txtlun1.Border.Class = "TextBoxBorder"
        Me.Txtlun1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Txtlun1.ButtonCustom.Tooltip = ""
        '
        '
        '
        Me.Txtlun1.ButtonCustom2.Tooltip = ""
        Me.Txtlun1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtlun1.DisabledBackColor = System.Drawing.Color.White
        Me.Txtlun1.FocusHighlightEnabled = True
        Me.Txtlun1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtlun1.ForeColor = System.Drawing.Color.Black
        Me.Txtlun1.HideSelection = False
        Me.Txtlun1.Location = New System.Drawing.Point(94, 67)
        Me.Txtlun1.Margin = New System.Windows.Forms.Padding(4)
        Me.Txtlun1.MaxLength = 1
        Me.Txtlun1.Name = "Txtlun1"
        Me.Txtlun1.Size = New System.Drawing.Size(28, 23)
        Me.Txtlun1.TabIndex = 188
        Me.Txtlun1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Txtlun1.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX23
        '
        Me.LabelX23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX23.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX23.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX23.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LabelX23.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX23.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX23.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX23.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX23.Image = CType(resources.GetObject("LabelX23.Image"), System.Drawing.Image)
        Me.LabelX23.Location = New System.Drawing.Point(4, 251)
        Me.LabelX23.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX23.Name = "LabelX23"
        Me.LabelX23.PaddingRight = 2
        Me.LabelX23.Size = New System.Drawing.Size(329, 88)
        Me.LabelX23.TabIndex = 187
        Me.LabelX23.Text = "Legenda :  <b>#</b> LEZIONE - <b>?</b> ALTRO - <b>B</b> BIBLIOTECA - <b>D</b> DISPO" & _
    "SIZIONE - <b>F</b> LIBERO - <b>L</b> LABORATORIO - <b>M</b> MENSA - <b>R</b> RICE" & _
    "VIMENTO - <b>S</b> SUPPLENZA"
        Me.LabelX23.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'LabelX24
        '
        Me.LabelX24.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX24.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX24.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX24.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX24.Image = CType(resources.GetObject("LabelX24.Image"), System.Drawing.Image)
        Me.LabelX24.Location = New System.Drawing.Point(4, 217)
        Me.LabelX24.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX24.Name = "LabelX24"
        Me.LabelX24.PaddingRight = 2
        Me.LabelX24.Size = New System.Drawing.Size(80, 22)
        Me.LabelX24.TabIndex = 185
        Me.LabelX24.Text = "SABATO"
        Me.LabelX24.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX25
        '
        Me.LabelX25.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX25.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX25.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX25.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX25.Image = CType(resources.GetObject("LabelX25.Image"), System.Drawing.Image)
        Me.LabelX25.Location = New System.Drawing.Point(4, 187)
        Me.LabelX25.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX25.Name = "LabelX25"
        Me.LabelX25.PaddingRight = 2
        Me.LabelX25.Size = New System.Drawing.Size(80, 22)
        Me.LabelX25.TabIndex = 184
        Me.LabelX25.Text = "VENER."
        Me.LabelX25.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX21
        '
        Me.LabelX21.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX21.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX21.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX21.Image = CType(resources.GetObject("LabelX21.Image"), System.Drawing.Image)
        Me.LabelX21.Location = New System.Drawing.Point(4, 157)
        Me.LabelX21.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX21.Name = "LabelX21"
        Me.LabelX21.PaddingRight = 2
        Me.LabelX21.Size = New System.Drawing.Size(80, 22)
        Me.LabelX21.TabIndex = 183
        Me.LabelX21.Text = "GIOV."
        Me.LabelX21.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX22
        '
        Me.LabelX22.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX22.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX22.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX22.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX22.Image = CType(resources.GetObject("LabelX22.Image"), System.Drawing.Image)
        Me.LabelX22.Location = New System.Drawing.Point(4, 127)
        Me.LabelX22.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX22.Name = "LabelX22"
        Me.LabelX22.PaddingRight = 2
        Me.LabelX22.Size = New System.Drawing.Size(80, 22)
        Me.LabelX22.TabIndex = 182
        Me.LabelX22.Text = "MERC."
        Me.LabelX22.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX20
        '
        Me.LabelX20.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX20.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX20.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX20.Image = CType(resources.GetObject("LabelX20.Image"), System.Drawing.Image)
        Me.LabelX20.Location = New System.Drawing.Point(4, 97)
        Me.LabelX20.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX20.Name = "LabelX20"
        Me.LabelX20.PaddingRight = 2
        Me.LabelX20.Size = New System.Drawing.Size(80, 22)
        Me.LabelX20.TabIndex = 181
        Me.LabelX20.Text = "MART."
        Me.LabelX20.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX18
        '
        Me.LabelX18.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX18.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX18.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX18.Image = CType(resources.GetObject("LabelX18.Image"), System.Drawing.Image)
        Me.LabelX18.Location = New System.Drawing.Point(4, 67)
        Me.LabelX18.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX18.Name = "LabelX18"
        Me.LabelX18.PaddingRight = 2
        Me.LabelX18.Size = New System.Drawing.Size(80, 22)
        Me.LabelX18.TabIndex = 180
        Me.LabelX18.Text = "LUNEDI"
        Me.LabelX18.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX17
        '
        Me.LabelX17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX17.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX17.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX17.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LabelX17.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX17.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX17.ForeColor = System.Drawing.Color.Navy
        Me.LabelX17.Image = CType(resources.GetObject("LabelX17.Image"), System.Drawing.Image)
        Me.LabelX17.Location = New System.Drawing.Point(4, 4)
        Me.LabelX17.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.PaddingRight = 2
        Me.LabelX17.Size = New System.Drawing.Size(331, 23)
        Me.LabelX17.TabIndex = 179
        Me.LabelX17.Text = "Orario  Docente :"
        Me.LabelX17.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'CmdCancellaIstituto
        '
        Me.CmdCancellaIstituto.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdCancellaIstituto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdCancellaIstituto.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CmdCancellaIstituto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdCancellaIstituto.Image = CType(resources.GetObject("CmdCancellaIstituto.Image"), System.Drawing.Image)
        Me.CmdCancellaIstituto.Location = New System.Drawing.Point(328, 115)
        Me.CmdCancellaIstituto.Name = "CmdCancellaIstituto"
    End Sub

End Class
