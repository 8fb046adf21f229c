Partial Class Frm_Anagrafica_Add
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Anagrafica_Add))
        Dim EditorButtonImageOptions160 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim iGColPattern15 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern16 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern17 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern18 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern19 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern20 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Dim iGColPattern21 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern()
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX6.Image = CType(resources.GetObject("LabelX6.Image"), System.Drawing.Image)
        Me.LabelX6.Location = New System.Drawing.Point(13, 247)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.PaddingRight = 2
        Me.LabelX6.Size = New System.Drawing.Size(153, 22)
        Me.LabelX6.TabIndex = 172
        Me.LabelX6.Text = "Provincia"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_Provincia
        '
        Me.Text_Provincia.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Provincia.Border.Class = "TextBoxBorder"
        Me.Text_Provincia.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Provincia.ButtonCustom.Image = CType(resources.GetObject("Text_Provincia.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Provincia.ButtonCustom.Tooltip = ""
        Me.Text_Provincia.ButtonCustom.Visible = True
        Me.Text_Provincia.ButtonCustom2.Tooltip = ""
        Me.Text_Provincia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Provincia.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Provincia.FocusHighlightEnabled = True
        Me.Text_Provincia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Provincia.ForeColor = System.Drawing.Color.Black
        Me.Text_Provincia.HideSelection = False
        Me.Text_Provincia.Location = New System.Drawing.Point(173, 245)
        Me.Text_Provincia.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Provincia.MaxLength = 3
        Me.Text_Provincia.Name = "Text_Provincia"
        Me.Text_Provincia.Size = New System.Drawing.Size(105, 26)
        Me.Text_Provincia.TabIndex = 9
        Me.Text_Provincia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Text_Provincia.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Provincia.WatermarkText = "Provincia"
        '
        'Text_Comune
        '
        Me.Text_Comune.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Comune.Border.Class = "TextBoxBorder"
        Me.Text_Comune.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Comune.ButtonCustom.Image = CType(resources.GetObject("Text_Comune.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Comune.ButtonCustom.Tooltip = ""
        Me.Text_Comune.ButtonCustom.Visible = True
        Me.Text_Comune.ButtonCustom2.Tooltip = ""
        Me.Text_Comune.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Comune.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Comune.FocusHighlightEnabled = True
        Me.Text_Comune.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Comune.ForeColor = System.Drawing.Color.Black
        Me.Text_Comune.HideSelection = False
        Me.Text_Comune.Location = New System.Drawing.Point(173, 214)
        Me.Text_Comune.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Comune.Name = "Text_Comune"
        Me.Text_Comune.Size = New System.Drawing.Size(603, 26)
        Me.Text_Comune.TabIndex = 8
        Me.Text_Comune.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Comune.WatermarkText = "Ricerca per Denominazione"
        '
        'LabelX5
        '
        Me.LabelX5.BackColor = System.Drawing.Color.Transparent
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX5.Image = CType(resources.GetObject("LabelX5.Image"), System.Drawing.Image)
        Me.LabelX5.Location = New System.Drawing.Point(13, 216)
        Me.LabelX5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.PaddingRight = 2
        Me.LabelX5.Size = New System.Drawing.Size(153, 22)
        Me.LabelX5.TabIndex = 169
        Me.LabelX5.Text = "Citta"
        Me.LabelX5.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_CodiceFiscale
        '
        Me.Text_CodiceFiscale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_CodiceFiscale.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_CodiceFiscale.Border.Class = "TextBoxBorder"
        Me.Text_CodiceFiscale.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_CodiceFiscale.ButtonCustom.Image = CType(resources.GetObject("Text_CodiceFiscale.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_CodiceFiscale.ButtonCustom.Tooltip = ""
        Me.Text_CodiceFiscale.ButtonCustom.Visible = True
        Me.Text_CodiceFiscale.ButtonCustom2.Image = CType(resources.GetObject("Text_CodiceFiscale.ButtonCustom2.Image"), System.Drawing.Image)
        Me.Text_CodiceFiscale.ButtonCustom2.Tooltip = ""
        Me.Text_CodiceFiscale.ButtonCustom2.Visible = True
        Me.Text_CodiceFiscale.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_CodiceFiscale.DisabledBackColor = System.Drawing.Color.White
        Me.Text_CodiceFiscale.FocusHighlightEnabled = True
        Me.Text_CodiceFiscale.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_CodiceFiscale.ForeColor = System.Drawing.Color.Black
        Me.Text_CodiceFiscale.HideSelection = False
        Me.Text_CodiceFiscale.Location = New System.Drawing.Point(449, 184)
        Me.Text_CodiceFiscale.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_CodiceFiscale.MaxLength = 16
        Me.Text_CodiceFiscale.Name = "Text_CodiceFiscale"
        Me.Text_CodiceFiscale.Size = New System.Drawing.Size(327, 26)
        Me.Text_CodiceFiscale.TabIndex = 7
        Me.Text_CodiceFiscale.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX4.Image = CType(resources.GetObject("LabelX4.Image"), System.Drawing.Image)
        Me.LabelX4.Location = New System.Drawing.Point(311, 186)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 2
        Me.LabelX4.Size = New System.Drawing.Size(134, 22)
        Me.LabelX4.TabIndex = 167
        Me.LabelX4.Text = "Codice Univoco"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Ck_Donna
        '
        Me.Ck_Donna.BackColor = System.Drawing.Color.Transparent
        Me.Ck_Donna.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ck_Donna.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.Ck_Donna.Location = New System.Drawing.Point(241, 186)
        Me.Ck_Donna.Name = "Ck_Donna"
        Me.Ck_Donna.Size = New System.Drawing.Size(68, 23)
        Me.Ck_Donna.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Ck_Donna.TabIndex = 6
        Me.Ck_Donna.Tag = "Gent.ma Prof.ssa"
        Me.Ck_Donna.Text = "DONNA"
        Me.Ck_Donna.TextColor = System.Drawing.Color.Red
        '
        'ck_uomo
        '
        Me.ck_uomo.BackColor = System.Drawing.Color.Transparent
        Me.ck_uomo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_uomo.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.ck_uomo.Location = New System.Drawing.Point(173, 186)
        Me.ck_uomo.Name = "ck_uomo"
        Me.ck_uomo.Size = New System.Drawing.Size(62, 23)
        Me.ck_uomo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ck_uomo.TabIndex = 5
        Me.ck_uomo.Tag = "Egr."
        Me.ck_uomo.Text = "UOMO"
        Me.ck_uomo.TextColor = System.Drawing.Color.Red
        '
        'Text_Note
        '
        Me.Text_Note.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Note.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Note.Border.Class = "TextBoxBorder"
        Me.Text_Note.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Note.ButtonCustom.Image = CType(resources.GetObject("Text_Note.ButtonCustom.Image"), System.Drawing.Image)
        Me.Text_Note.ButtonCustom.Tooltip = ""
        Me.Text_Note.ButtonCustom.Visible = True
        Me.Text_Note.ButtonCustom2.Tooltip = ""
        Me.Text_Note.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Note.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Note.FocusHighlightEnabled = True
        Me.Text_Note.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Note.ForeColor = System.Drawing.Color.Black
        Me.Text_Note.HideSelection = False
        Me.Text_Note.Location = New System.Drawing.Point(171, 400)
        Me.Text_Note.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Note.MaxLength = 300
        Me.Text_Note.Multiline = True
        Me.Text_Note.Name = "Text_Note"
        Me.Text_Note.Size = New System.Drawing.Size(604, 60)
        Me.Text_Note.TabIndex = 17
        Me.Text_Note.WatermarkColor = System.Drawing.Color.Gray
        '
        'LabelX3
        '
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LabelX3.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"), System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(11, 399)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 2
        Me.LabelX3.Size = New System.Drawing.Size(146, 22)
        Me.LabelX3.TabIndex = 163
        Me.LabelX3.Text = "Note"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(13, 186)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(153, 22)
        Me.LabelX2.TabIndex = 162
        Me.LabelX2.Text = "Sesso"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Txt_TitoloDocenti
        '
        Me.Txt_TitoloDocenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_TitoloDocenti.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Txt_TitoloDocenti.Border.Class = "TextBoxBorder"
        Me.Txt_TitoloDocenti.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Txt_TitoloDocenti.ButtonCustom.Image = CType(resources.GetObject("Txt_TitoloDocenti.ButtonCustom.Image"), System.Drawing.Image)
        Me.Txt_TitoloDocenti.ButtonCustom.Tooltip = ""
        Me.Txt_TitoloDocenti.ButtonCustom.Visible = True
        Me.Txt_TitoloDocenti.ButtonCustom2.Image = CType(resources.GetObject("Txt_TitoloDocenti.ButtonCustom2.Image"), System.Drawing.Image)
        Me.Txt_TitoloDocenti.ButtonCustom2.Tooltip = ""
        Me.Txt_TitoloDocenti.ButtonCustom2.Visible = True
        Me.Txt_TitoloDocenti.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txt_TitoloDocenti.DisabledBackColor = System.Drawing.Color.White
        Me.Txt_TitoloDocenti.FocusHighlightEnabled = True
        Me.Txt_TitoloDocenti.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_TitoloDocenti.ForeColor = System.Drawing.Color.Black
        Me.Txt_TitoloDocenti.HideSelection = False
        Me.Txt_TitoloDocenti.Location = New System.Drawing.Point(414, 154)
        Me.Txt_TitoloDocenti.Margin = New System.Windows.Forms.Padding(4)
        Me.Txt_TitoloDocenti.Name = "Txt_TitoloDocenti"
        Me.Txt_TitoloDocenti.Size = New System.Drawing.Size(362, 26)
        Me.Txt_TitoloDocenti.TabIndex = 5000
        Me.Txt_TitoloDocenti.TabStop = False
        Me.Txt_TitoloDocenti.Visible = False
        Me.Txt_TitoloDocenti.WatermarkColor = System.Drawing.Color.Gray
        Me.Txt_TitoloDocenti.WatermarkText = "Titolo Docente "
        '
        'cmdAddTitoloDocenti
        '
        Me.cmdAddTitoloDocenti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAddTitoloDocenti.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdAddTitoloDocenti.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddTitoloDocenti.Image = CType(resources.GetObject("cmdAddTitoloDocenti.Image"), System.Drawing.Image)
        Me.cmdAddTitoloDocenti.Location = New System.Drawing.Point(311, 154)
        Me.cmdAddTitoloDocenti.Name = "cmdAddTitoloDocenti"
        Me.cmdAddTitoloDocenti.Size = New System.Drawing.Size(96, 26)
        Me.cmdAddTitoloDocenti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdAddTitoloDocenti.TabIndex = 160
        Me.cmdAddTitoloDocenti.TabStop = False
        Me.cmdAddTitoloDocenti.Text = "Nuovo"
        Me.cmdAddTitoloDocenti.TextColor = System.Drawing.Color.Green
        '
        'ComboTitoloDocenti
        '
        Me.ComboTitoloDocenti.DisplayMember = "Text"
        Me.ComboTitoloDocenti.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboTitoloDocenti.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboTitoloDocenti.FormattingEnabled = True
        Me.ComboTitoloDocenti.ItemHeight = 20
        Me.ComboTitoloDocenti.Location = New System.Drawing.Point(173, 154)
        Me.ComboTitoloDocenti.Name = "ComboTitoloDocenti"
        Me.ComboTitoloDocenti.Size = New System.Drawing.Size(132, 26)
        Me.ComboTitoloDocenti.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ComboTitoloDocenti.TabIndex = 4
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(13, 156)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(152, 22)
        Me.LabelX1.TabIndex = 158
        Me.LabelX1.Text = "Titolo"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Text_Denominazione
        '
        Me.Text_Denominazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Text_Denominazione.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.Text_Denominazione.Border.Class = "TextBoxBorder"
        Me.Text_Denominazione.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Text_Denominazione.ButtonCustom.Tooltip = ""
        Me.Text_Denominazione.ButtonCustom2.Tooltip = ""
        Me.Text_Denominazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Text_Denominazione.DisabledBackColor = System.Drawing.Color.White
        Me.Text_Denominazione.FocusHighlightEnabled = True
        Me.Text_Denominazione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_Denominazione.ForeColor = System.Drawing.Color.Black
        Me.Text_Denominazione.HideSelection = False
        Me.Text_Denominazione.Location = New System.Drawing.Point(173, 125)
        Me.Text_Denominazione.Margin = New System.Windows.Forms.Padding(4)
        Me.Text_Denominazione.Name = "Text_Denominazione"
        Me.Text_Denominazione.ReadOnly = True
        Me.Text_Denominazione.Size = New System.Drawing.Size(603, 26)
        Me.Text_Denominazione.TabIndex = 2000
        Me.Text_Denominazione.TabStop = False
        Me.Text_Denominazione.WatermarkColor = System.Drawing.Color.Gray
        Me.Text_Denominazione.WatermarkText = "Denominazine Docente"
        '
        'Label_RicercaProvincia
        '
        Me.Label_RicercaProvincia.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaProvincia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaProvincia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaProvincia.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaProvincia.Image = CType(resources.GetObject("Label_RicercaProvincia.Image"), System.Drawing.Image)
        Me.Label_RicercaProvincia.Location = New System.Drawing.Point(12, 125)
        Me.Label_RicercaProvincia.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaProvincia.Name = "Label_RicercaProvincia"
        Me.Label_RicercaProvincia.PaddingRight = 2
        Me.Label_RicercaProvincia.Size = New System.Drawing.Size(153, 22)
        Me.Label_RicercaProvincia.TabIndex = 156
        Me.Label_RicercaProvincia.Text = "Denominazione"
        Me.Label_RicercaProvincia.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TabItemDAtiAnagrafici
        '
        Me.TabItemDAtiAnagrafici.AttachedControl = Me.TabControlDatianagrafici
        Me.TabItemDAtiAnagrafici.Name = "TabItemDAtiAnagrafici"
        Me.TabItemDAtiAnagrafici.Text = "Dati &Anagrafici"
        '
        'TabControlCattedra
        '
        Me.TabControlCattedra.Controls.Add(Me.SLE_Cattedra)
        Me.TabControlCattedra.Controls.Add(Me.ButtonDel_TutteLeClassi)
        Me.TabControlCattedra.Controls.Add(Me.ButtonDelClasse)
        Me.TabControlCattedra.Controls.Add(Me.cmdAbbinaMappa)
        Me.TabControlCattedra.Controls.Add(Me.ButtonAddClasse)
        Me.TabControlCattedra.Controls.Add(Me.IGridMappa)
        Me.TabControlCattedra.Controls.Add(Me.Line2)
        Me.TabControlCattedra.Controls.Add(Me.LabelXCattedra)
        Me.TabControlCattedra.Controls.Add(Me.Label_InfoCattedra)
        Me.TabControlCattedra.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlCattedra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlCattedra.Location = New System.Drawing.Point(0, 30)
        Me.TabControlCattedra.Name = "TabControlCattedra"
        Me.TabControlCattedra.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlCattedra.Size = New System.Drawing.Size(780, 462)
        Me.TabControlCattedra.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlCattedra.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlCattedra.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlCattedra.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlCattedra.Style.GradientAngle = 90
        Me.TabControlCattedra.TabIndex = 3
        Me.TabControlCattedra.TabItem = Me.TabItemCattedre
        '
        'SLE_Cattedra
        '
        Me.SLE_Cattedra.EditValue = ""
        Me.SLE_Cattedra.EnterMoveNextControl = True
        Me.SLE_Cattedra.Location = New System.Drawing.Point(204, 39)
        Me.SLE_Cattedra.Name = "SLE_Cattedra"
        Me.SLE_Cattedra.Properties.AllowMouseWheel = False
        Me.SLE_Cattedra.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.SLE_Cattedra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SLE_Cattedra.Properties.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.SLE_Cattedra.Properties.Appearance.Options.UseFont = True
        Me.SLE_Cattedra.Properties.Appearance.Options.UseForeColor = True
        EditorButtonImageOptions160.ImageUri.Uri = "outlook%20inspired/about"
        EditorButtonImageOptions160.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.SLE_Cattedra.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "", -1, True, True, False, EditorButtonImageOptions160, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "Clicca per Annullare il Filtro", "DEL", Nothing, DevExpress.Utils.ToolTipAnchor.[Object])})
        Me.SLE_Cattedra.Properties.NullText = "-- Selezionare Cattedra --"
        Me.SLE_Cattedra.Properties.PopupView = Me.GridView2
        Me.SLE_Cattedra.Size = New System.Drawing.Size(573, 24)
        Me.SLE_Cattedra.TabIndex = 1
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'ButtonDel_TutteLeClassi
        '
        Me.ButtonDel_TutteLeClassi.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonDel_TutteLeClassi.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonDel_TutteLeClassi.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDel_TutteLeClassi.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.ButtonDel_TutteLeClassi.HoverImage = CType(resources.GetObject("ButtonDel_TutteLeClassi.HoverImage"), System.Drawing.Image)
        Me.ButtonDel_TutteLeClassi.Image = CType(resources.GetObject("ButtonDel_TutteLeClassi.Image"), System.Drawing.Image)
        Me.ButtonDel_TutteLeClassi.Location = New System.Drawing.Point(287, 72)
        Me.ButtonDel_TutteLeClassi.Name = "ButtonDel_TutteLeClassi"
        Me.ButtonDel_TutteLeClassi.Size = New System.Drawing.Size(174, 26)
        Me.ButtonDel_TutteLeClassi.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonDel_TutteLeClassi.TabIndex = 257
        Me.ButtonDel_TutteLeClassi.TabStop = False
        Me.ButtonDel_TutteLeClassi.Text = "Cancella Tutte Le Riga"
        Me.ButtonDel_TutteLeClassi.TextColor = System.Drawing.Color.Red
        '
        'ButtonDelClasse
        '
        Me.ButtonDelClasse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonDelClasse.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonDelClasse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDelClasse.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.ButtonDelClasse.HoverImage = CType(resources.GetObject("ButtonDelClasse.HoverImage"), System.Drawing.Image)
        Me.ButtonDelClasse.Image = CType(resources.GetObject("ButtonDelClasse.Image"), System.Drawing.Image)
        Me.ButtonDelClasse.Location = New System.Drawing.Point(149, 72)
        Me.ButtonDelClasse.Name = "ButtonDelClasse"
        Me.ButtonDelClasse.Size = New System.Drawing.Size(132, 26)
        Me.ButtonDelClasse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonDelClasse.TabIndex = 253
        Me.ButtonDelClasse.TabStop = False
        Me.ButtonDelClasse.Text = "Cancella Riga"
        Me.ButtonDelClasse.TextColor = System.Drawing.Color.Red
        '
        'cmdAbbinaMappa
        '
        Me.cmdAbbinaMappa.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdAbbinaMappa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAbbinaMappa.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.cmdAbbinaMappa.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAbbinaMappa.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdAbbinaMappa.HoverImage = CType(resources.GetObject("cmdAbbinaMappa.HoverImage"), System.Drawing.Image)
        Me.cmdAbbinaMappa.Image = CType(resources.GetObject("cmdAbbinaMappa.Image"), System.Drawing.Image)
        Me.cmdAbbinaMappa.Location = New System.Drawing.Point(485, 72)
        Me.cmdAbbinaMappa.Name = "cmdAbbinaMappa"
        Me.cmdAbbinaMappa.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.cmdAbbinaMappa.Size = New System.Drawing.Size(290, 26)
        Me.cmdAbbinaMappa.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdAbbinaMappa.TabIndex = 2
        Me.cmdAbbinaMappa.Text = "Abbina alla Mappa Classi da &GaltaDex"
        Me.cmdAbbinaMappa.TextColor = System.Drawing.Color.Navy
        '
        'ButtonAddClasse
        '
        Me.ButtonAddClasse.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonAddClasse.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.ButtonAddClasse.Enabled = False
        Me.ButtonAddClasse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAddClasse.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.ButtonAddClasse.HoverImage = CType(resources.GetObject("ButtonAddClasse.HoverImage"), System.Drawing.Image)
        Me.ButtonAddClasse.Image = CType(resources.GetObject("ButtonAddClasse.Image"), System.Drawing.Image)
        Me.ButtonAddClasse.Location = New System.Drawing.Point(11, 72)
        Me.ButtonAddClasse.Name = "ButtonAddClasse"
        Me.ButtonAddClasse.Size = New System.Drawing.Size(132, 26)
        Me.ButtonAddClasse.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonAddClasse.TabIndex = 251
        Me.ButtonAddClasse.TabStop = False
        Me.ButtonAddClasse.Text = "Aggiungi Riga"
        Me.ButtonAddClasse.TextColor = System.Drawing.Color.Green
        '
        'IGridMappa
        '
        Me.IGridMappa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGridMappa.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGridMappa.BackColorEvenRows = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IGridMappa.BackColorOddRows = System.Drawing.Color.White
        Me.IGridMappa.BackgroundImage = CType(resources.GetObject("IGridMappa.BackgroundImage"), System.Drawing.Image)
        Me.IGridMappa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.IGridMappa.BorderColor = System.Drawing.Color.Green
        Me.IGridMappa.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.UltraFlat
        iGColPattern15.CellStyle = Me.IGridMappaCol5CellStyle
        iGColPattern15.ColHdrStyle = Me.IGridMappaCol5ColHdrStyle
        iGColPattern15.Key = "Codice"
        iGColPattern15.Text = "Codice"
        iGColPattern15.Visible = False
        iGColPattern16.CellStyle = Me.IGridOrarioCol0CellStyle
        iGColPattern16.ColHdrStyle = Me.IGridOrarioCol0ColHdrStyle
        iGColPattern16.Key = "Classe"
        iGColPattern16.Text = "Classe"
        iGColPattern17.CellStyle = Me.IGridOrarioCol1CellStyle
        iGColPattern17.ColHdrStyle = Me.IGridOrarioCol1ColHdrStyle
        iGColPattern17.Key = "Sez"
        iGColPattern17.Text = "Sez"
        iGColPattern18.CellStyle = Me.IGridOrarioCol2CellStyle
        iGColPattern18.ColHdrStyle = Me.IGridOrarioCol2ColHdrStyle
        iGColPattern18.Key = "CodSperimentazione"
        iGColPattern18.Text = "Combinazione"
        iGColPattern18.Visible = False
        iGColPattern18.Width = 110
        iGColPattern19.CellStyle = Me.IGridOrarioCol3CellStyle
        iGColPattern19.ColHdrStyle = Me.IGridOrarioCol3ColHdrStyle
        iGColPattern19.Key = "CodSpecializzazione"
        iGColPattern19.Text = "Combinazione"
        iGColPattern19.Visible = False
        iGColPattern19.Width = 110
        iGColPattern20.CellStyle = Me.IGridMappaCol6CellStyle
        iGColPattern20.ColHdrStyle = Me.IGridMappaCol6ColHdrStyle
        iGColPattern20.Key = "TipoSpecializzazine"
        iGColPattern20.Text = "Tipo Specializzazione"
        iGColPattern20.Width = 525
        iGColPattern21.CellStyle = Me.IGridOrarioCol4CellStyle
        iGColPattern21.ColHdrStyle = Me.IGridOrarioCol4ColHdrStyle
        iGColPattern21.Key = "CodMateria"
        iGColPattern21.Text = "Materia"
        iGColPattern21.Visible = False
        Me.IGridMappa.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {iGColPattern15, iGColPattern16, iGColPattern17, iGColPattern18, iGColPattern19, iGColPattern20, iGColPattern21})
        Me.IGridMappa.DefaultAutoGroupRow.Expanded = False
        Me.IGridMappa.DefaultAutoGroupRow.Height = 24
        Me.IGridMappa.DefaultRow.Height = 24
        Me.IGridMappa.DefaultRow.NormalCellHeight = 24
        Me.IGridMappa.Font = New System.Drawing.Font("Verdana", 7.8!)
        Me.IGridMappa.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGridMappa.Header.Height = 24
        Me.IGridMappa.LayoutObject.Flags = CType(((((EvteRio.Windows.iGridLib.iGLayoutFlags.FreezeTopRows Or EvteRio.Windows.iGridLib.iGLayoutFlags.FreezeBottomRows) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.FreezeLeftCols) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.FreezeRightCols) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.DisplayCut), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridMappa.Location = New System.Drawing.Point(10, 118)
        Me.IGridMappa.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridMappa.Name = "IGridMappa"
        Me.IGridMappa.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.IGridMappa.RowHeader.Visible = True
        Me.IGridMappa.RowHeader.Width = 30
        Me.IGridMappa.RowMode = True
        Me.IGridMappa.RowModeHasCurCell = True
        Me.IGridMappa.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.FocusCellOnly
        Me.IGridMappa.ScrollGroupRows = True
        Me.IGridMappa.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridMappa.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridMappa.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.IGridMappa.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridMappa.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridMappa.Size = New System.Drawing.Size(770, 335)
        Me.IGridMappa.TabIndex = 3
        Me.IGridMappa.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridMappa.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridMappa.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridMappa.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.TopLeft, EvteRio.Windows.iGridLib.iGActions.MoveCurCellToHome, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.TopLeft, EvteRio.Windows.iGridLib.iGActions.MoveCurCellToEnd, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.IGridMappa.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Never
        '
        'Line2
        '
        Me.Line2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line2.BackColor = System.Drawing.Color.Transparent
        Me.Line2.Location = New System.Drawing.Point(10, 101)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(761, 7)
        Me.Line2.TabIndex = 249
        Me.Line2.Text = "Line2"
        '
        'LabelXCattedra
        '
        Me.LabelXCattedra.BackColor = System.Drawing.Color.Transparent
        Me.LabelXCattedra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXCattedra.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXCattedra.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelXCattedra.Image = CType(resources.GetObject("LabelXCattedra.Image"), System.Drawing.Image)
        Me.LabelXCattedra.Location = New System.Drawing.Point(8, 40)
        Me.LabelXCattedra.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelXCattedra.Name = "LabelXCattedra"
        Me.LabelXCattedra.PaddingRight = 2
        Me.LabelXCattedra.Size = New System.Drawing.Size(186, 22)
        Me.LabelXCattedra.TabIndex = 246
        Me.LabelXCattedra.Text = "Cattedra"
        Me.LabelXCattedra.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'Label_InfoCattedra
        '
        Me.Label_InfoCattedra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_InfoCattedra.BackColor = System.Drawing.Color.Transparent
        Me.Label_InfoCattedra.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_InfoCattedra.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_InfoCattedra.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_InfoCattedra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_InfoCattedra.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_InfoCattedra.ForeColor = System.Drawing.Color.Navy
        Me.Label_InfoCattedra.Image = CType(resources.GetObject("Label_InfoCattedra.Image"), System.Drawing.Image)
        Me.Label_InfoCattedra.Location = New System.Drawing.Point(11, 5)
        Me.Label_InfoCattedra.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_InfoCattedra.Name = "Label_InfoCattedra"
        Me.Label_InfoCattedra.PaddingRight = 2
        Me.Label_InfoCattedra.Size = New System.Drawing.Size(765, 26)
        Me.Label_InfoCattedra.TabIndex = 179
        Me.Label_InfoCattedra.Text = "Inserire Informazioni Professionali rispetto al nominativo. Cliccare Altri Dati p" &
    "er completare "
        Me.Label_InfoCattedra.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'TabItemCattedre
        '
        Me.TabItemCattedre.AttachedControl = Me.TabControlCattedra
        Me.TabItemCattedre.Name = "TabItemCattedre"
        Me.TabItemCattedre.Text = "&Cattedra"
        Me.TabItemCattedre.Tooltip = "Usa CTRL+C per passare alla Tab Cattedra"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.Panel_orario)
        Me.TabControlPanel2.Controls.Add(Me.CmdCancellaIstituto)
        Me.TabControlPanel2.Controls.Add(Me.CmdAddNuovoIstituto)
        Me.TabControlPanel2.Controls.Add(Me.LabelX16)
        Me.TabControlPanel2.Controls.Add(Me.dgvIstituti)
        Me.TabControlPanel2.Controls.Add(Me.Line1)
        Me.TabControlPanel2.Controls.Add(Me.ComboGiornoLibero)
        Me.TabControlPanel2.Controls.Add(Me.LabelGiornoLibero)
        Me.TabControlPanel2.Controls.Add(Me.Label_InfoOrePlessi)
        Me.TabControlPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 30)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(780, 462)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 0
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'Panel_orario
        '
        Me.Panel_orario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_orario.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_orario.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_orario.Controls.Add(Me.LabelX32)
        Me.Panel_orario.Controls.Add(Me.LabelX31)
        Me.Panel_orario.Controls.Add(Me.LabelX30)
        Me.Panel_orario.Controls.Add(Me.LabelX29)
        Me.Panel_orario.Controls.Add(Me.LabelX28)
        Me.Panel_orario.Controls.Add(Me.LabelX27)
        Me.Panel_orario.Controls.Add(Me.LabelX26)
        Me.Panel_orario.Controls.Add(Me.txtSab7)
        Me.Panel_orario.Controls.Add(Me.txtSab6)
        Me.Panel_orario.Controls.Add(Me.txtSab5)
        Me.Panel_orario.Controls.Add(Me.txtSab4)
        Me.Panel_orario.Controls.Add(Me.txtSab3)
        Me.Panel_orario.Controls.Add(Me.txtSab2)
        Me.Panel_orario.Controls.Add(Me.txtSab1)
        Me.Panel_orario.Controls.Add(Me.txtVen7)
        Me.Panel_orario.Controls.Add(Me.txtVen6)
        Me.Panel_orario.Controls.Add(Me.txtVen5)
        Me.Panel_orario.Controls.Add(Me.txtVen4)
        Me.Panel_orario.Controls.Add(Me.txtVen3)
        Me.Panel_orario.Controls.Add(Me.txtVen2)
        Me.Panel_orario.Controls.Add(Me.txtVen1)
        Me.Panel_orario.Controls.Add(Me.txtGio7)
        Me.Panel_orario.Controls.Add(Me.txtGio6)
        Me.Panel_orario.Controls.Add(Me.txtGio5)
        Me.Panel_orario.Controls.Add(Me.txtGio4)
        Me.Panel_orario.Controls.Add(Me.txtGio3)
        Me.Panel_orario.Controls.Add(Me.txtGio2)
        Me.Panel_orario.Controls.Add(Me.txtGio1)
        Me.Panel_orario.Controls.Add(Me.Txtmer7)
        Me.Panel_orario.Controls.Add(Me.Txtmer6)
        Me.Panel_orario.Controls.Add(Me.Txtmer5)
        Me.Panel_orario.Controls.Add(Me.Txtmer4)
        Me.Panel_orario.Controls.Add(Me.Txtmer3)
        Me.Panel_orario.Controls.Add(Me.Txtmer2)
        Me.Panel_orario.Controls.Add(Me.Txtmer1)
        Me.Panel_orario.Controls.Add(Me.Txtmar7)
        Me.Panel_orario.Controls.Add(Me.Txtmar6)
        Me.Panel_orario.Controls.Add(Me.Txtmar5)
        Me.Panel_orario.Controls.Add(Me.Txtmar4)
        Me.Panel_orario.Controls.Add(Me.Txtmar3)
        Me.Panel_orario.Controls.Add(Me.Txtmar2)
        Me.Panel_orario.Controls.Add(Me.Txtmar1)
        Me.Panel_orario.Controls.Add(Me.Txtlun7)
        Me.Panel_orario.Controls.Add(Me.Txtlun6)
        Me.Panel_orario.Controls.Add(Me.Txtlun5)
        Me.Panel_orario.Controls.Add(Me.Txtlun4)
        Me.Panel_orario.Controls.Add(Me.Txtlun3)
        Me.Panel_orario.Controls.Add(Me.Txtlun2)
        Me.Panel_orario.Controls.Add(Me.Txtlun1)
        Me.Panel_orario.Controls.Add(Me.LabelX23)
        Me.Panel_orario.Controls.Add(Me.LabelX24)
        Me.Panel_orario.Controls.Add(Me.LabelX25)
        Me.Panel_orario.Controls.Add(Me.LabelX21)
        Me.Panel_orario.Controls.Add(Me.LabelX22)
        Me.Panel_orario.Controls.Add(Me.LabelX20)
        Me.Panel_orario.Controls.Add(Me.LabelX18)
        Me.Panel_orario.Controls.Add(Me.LabelX17)
        Me.Panel_orario.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_orario.Location = New System.Drawing.Point(434, 83)
        Me.Panel_orario.Name = "Panel_orario"
        Me.Panel_orario.Size = New System.Drawing.Size(341, 374)
        Me.Panel_orario.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_orario.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_orario.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_orario.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_orario.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_orario.Style.GradientAngle = 90
        Me.Panel_orario.TabIndex = 253
        '
        'LabelX32
        '
        Me.LabelX32.BackColor = System.Drawing.Color.Transparent
        Me.LabelX32.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX32.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX32.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX32.Image = CType(resources.GetObject("LabelX32.Image"), System.Drawing.Image)
        Me.LabelX32.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.LabelX32.Location = New System.Drawing.Point(309, 35)
        Me.LabelX32.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX32.Name = "LabelX32"
        Me.LabelX32.PaddingRight = 2
        Me.LabelX32.Size = New System.Drawing.Size(28, 29)
        Me.LabelX32.TabIndex = 236
        Me.LabelX32.Text = "7°"
        Me.LabelX32.TextAlignment = System.Drawing.StringAlignment.Center
    End Sub

End Class
