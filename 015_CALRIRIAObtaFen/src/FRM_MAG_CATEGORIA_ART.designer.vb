<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_MAG_CATEGORIA_ART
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRM_MAG_CATEGORIA_ART))
        Me.Labelinfo = New DevComponents.DotNetBar.LabelX()
        Me.utoolBar = New CALRIRIA.ObtaFen.UcToolBarSalvaEsci()
        Me.labelTitolo = New DevComponents.DotNetBar.LabelX()
        Me.TxtDescrizione = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtCodice = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.labelUnitaMisuraBase = New DevComponents.DotNetBar.LabelX()
        Me.LABEL_PER_USOINTERNO = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'Labelinfo
        '
        Me.Labelinfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Labelinfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Labelinfo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Labelinfo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.DarkGreen
        Me.Labelinfo.BackgroundStyle.BorderBottomWidth = 1
        Me.Labelinfo.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Labelinfo.BackgroundStyle.BorderTopColor = System.Drawing.Color.DarkGreen
        Me.Labelinfo.BackgroundStyle.BorderTopWidth = 5
        Me.Labelinfo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Labelinfo.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinfo.ForeColor = System.Drawing.Color.Black
        Me.Labelinfo.Image = CType(resources.GetObject("Labelinfo.Image"), System.Drawing.Image)
        Me.Labelinfo.Location = New System.Drawing.Point(1, 0)
        Me.Labelinfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Labelinfo.Name = "Labelinfo"
        Me.Labelinfo.Size = New System.Drawing.Size(562, 44)
        Me.Labelinfo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Labelinfo.TabIndex = 250
        Me.Labelinfo.Text = "SEDI SCOLASTICHE"
        '
        'utoolBar
        '
        Me.utoolBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.utoolBar.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.utoolBar.Location = New System.Drawing.Point(570, 0)
        Me.utoolBar.Name = "utoolBar"
        Me.utoolBar.Size = New System.Drawing.Size(132, 44)
        Me.utoolBar.TabIndex = 249
        '
        'labelTitolo
        '
        Me.labelTitolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelTitolo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.labelTitolo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.labelTitolo.BackgroundStyle.BorderBottomWidth = 1
        Me.labelTitolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelTitolo.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTitolo.ForeColor = System.Drawing.Color.Navy
        Me.labelTitolo.Image = CType(resources.GetObject("labelTitolo.Image"), System.Drawing.Image)
        Me.labelTitolo.Location = New System.Drawing.Point(1, 51)
        Me.labelTitolo.Margin = New System.Windows.Forms.Padding(4)
        Me.labelTitolo.Name = "labelTitolo"
        Me.labelTitolo.Size = New System.Drawing.Size(701, 28)
        Me.labelTitolo.TabIndex = 251
        Me.labelTitolo.Text = "Dati Generali"
        '
        'TxtDescrizione
        '
        Me.TxtDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDescrizione.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtDescrizione.Border.Class = "TextBoxBorder"
        Me.TxtDescrizione.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtDescrizione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDescrizione.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescrizione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDescrizione.ForeColor = System.Drawing.Color.Black
        Me.TxtDescrizione.HideSelection = False
        Me.TxtDescrizione.Location = New System.Drawing.Point(189, 108)
        Me.TxtDescrizione.MaxLength = 50
        Me.TxtDescrizione.Name = "TxtDescrizione"
        Me.TxtDescrizione.PreventEnterBeep = True
        Me.TxtDescrizione.Size = New System.Drawing.Size(513, 26)
        Me.TxtDescrizione.TabIndex = 2
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Green
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(189, 87)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(180, 22)
        Me.LabelX1.TabIndex = 256
        Me.LabelX1.Text = "Descrizione"
        '
        'txtCodice
        '
        Me.txtCodice.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCodice.Border.Class = "TextBoxBorder"
        Me.txtCodice.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCodice.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodice.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodice.ForeColor = System.Drawing.Color.Black
        Me.txtCodice.HideSelection = False
        Me.txtCodice.Location = New System.Drawing.Point(1, 108)
        Me.txtCodice.MaxLength = 10
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.PreventEnterBeep = True
        Me.txtCodice.Size = New System.Drawing.Size(180, 26)
        Me.txtCodice.TabIndex = 1
        Me.txtCodice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelUnitaMisuraBase
        '
        Me.labelUnitaMisuraBase.BackColor = System.Drawing.Color.Transparent
        Me.labelUnitaMisuraBase.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelUnitaMisuraBase.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelUnitaMisuraBase.ForeColor = System.Drawing.Color.Green
        Me.labelUnitaMisuraBase.Image = CType(resources.GetObject("labelUnitaMisuraBase.Image"), System.Drawing.Image)
        Me.labelUnitaMisuraBase.Location = New System.Drawing.Point(1, 87)
        Me.labelUnitaMisuraBase.Margin = New System.Windows.Forms.Padding(4)
        Me.labelUnitaMisuraBase.Name = "labelUnitaMisuraBase"
        Me.labelUnitaMisuraBase.Size = New System.Drawing.Size(180, 22)
        Me.labelUnitaMisuraBase.TabIndex = 255
        Me.labelUnitaMisuraBase.Text = "Codice"
        '
        'LABEL_PER_USOINTERNO
        '
        Me.LABEL_PER_USOINTERNO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LABEL_PER_USOINTERNO.BackColor = System.Drawing.Color.Transparent
        Me.LABEL_PER_USOINTERNO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LABEL_PER_USOINTERNO.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LABEL_PER_USOINTERNO.ForeColor = System.Drawing.Color.Red
        Me.LABEL_PER_USOINTERNO.Location = New System.Drawing.Point(319, 141)
        Me.LABEL_PER_USOINTERNO.Margin = New System.Windows.Forms.Padding(4)
        Me.LABEL_PER_USOINTERNO.Name = "LABEL_PER_USOINTERNO"
        Me.LABEL_PER_USOINTERNO.Size = New System.Drawing.Size(382, 23)
        Me.LABEL_PER_USOINTERNO.TabIndex = 274
        Me.LABEL_PER_USOINTERNO.Text = "(*) CATEGORIA DI SISTEMA NON MODIFICABILE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LABEL_PER_USOINTERNO.Visible = False
        '
        'FRM_MAG_CATEGORIA_ART
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 169)
        Me.ControlBox = False
        Me.Controls.Add(Me.LABEL_PER_USOINTERNO)
        Me.Controls.Add(Me.TxtDescrizione)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtCodice)
        Me.Controls.Add(Me.labelUnitaMisuraBase)
        Me.Controls.Add(Me.labelTitolo)
        Me.Controls.Add(Me.Labelinfo)
        Me.Controls.Add(Me.utoolBar)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FRM_MAG_CATEGORIA_ART"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FRM_MAG_CATEGORIA_ART"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Labelinfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents utoolBar As UcToolBarSalvaEsci
    Private WithEvents labelTitolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDescrizione As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCodice As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents labelUnitaMisuraBase As DevComponents.DotNetBar.LabelX
    Private WithEvents LABEL_PER_USOINTERNO As DevComponents.DotNetBar.LabelX
End Class
