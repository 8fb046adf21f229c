<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Add_ClassiDocente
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Add_ClassiDocente))
        Me.IGridMappa = New EvteRio.Windows.iGridLib.iGrid()
        Me.Label_RicercaProvincia = New DevComponents.DotNetBar.LabelX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.CmdSalva = New DevComponents.DotNetBar.ButtonX()
        Me.Label_Info = New DevComponents.DotNetBar.LabelX()
        Me.txtCombinazione = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtClasse = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtSezione = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.lblNumSel = New DevComponents.DotNetBar.LabelX()
        CType(Me.IGridMappa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IGridMappa
        '
        Me.IGridMappa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IGridMappa.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridMappa.BackColorEvenRows = System.Drawing.Color.LightBlue
        Me.IGridMappa.BackColorOddRows = System.Drawing.SystemColors.Window
        Me.IGridMappa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IGridMappa.BorderColor = System.Drawing.Color.Green
        Me.IGridMappa.BorderStyle = CType(2, EvteRio.Windows.iGridLib.iGBorderStyle)
        Me.IGridMappa.DefaultAutoGroupRow.Expanded = False
        Me.IGridMappa.DefaultAutoGroupRow.Height = 27
        Me.IGridMappa.DefaultRow.Height = 27
        Me.IGridMappa.DefaultRow.NormalCellHeight = 27
        Me.IGridMappa.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.IGridMappa.GridLines.ExtendMode = CType(3, EvteRio.Windows.iGridLib.iGGridLinesMode)
        Me.IGridMappa.GridLines.GroupRows = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.RoyalBlue, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridMappa.GridLines.Horizontal = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.SlateBlue, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridMappa.GridLines.Mode = CType(2, EvteRio.Windows.iGridLib.iGGridLinesMode)
        Me.IGridMappa.GridLines.Vertical = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.SlateBlue, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridMappa.GroupBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.IGridMappa.GroupBox.Visible = True
        Me.IGridMappa.Header.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridMappa.Header.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.IGridMappa.Header.ForeColor = System.Drawing.Color.Blue
        Me.IGridMappa.Header.Height = 26
        Me.IGridMappa.Header.HGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.SlateBlue, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridMappa.Header.SeparatingLine = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.Control, 0, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.IGridMappa.LayoutObject.Flags = CType(115, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.IGridMappa.Location = New System.Drawing.Point(1, 44)
        Me.IGridMappa.Margin = New System.Windows.Forms.Padding(4)
        Me.IGridMappa.Name = "IGridMappa"
        Me.IGridMappa.ReadOnly = True
        Me.IGridMappa.RowHeader.Appearance = CType(1, EvteRio.Windows.iGridLib.iGControlPaintAppearance)
        Me.IGridMappa.RowHeader.Visible = True
        Me.IGridMappa.RowHeader.Width = 30
        Me.IGridMappa.RowMode = True
        Me.IGridMappa.RowModeHasCurCell = True
        Me.IGridMappa.ScrollGroupRows = True
        Me.IGridMappa.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridMappa.SelCellsForeColor = System.Drawing.Color.Navy
        Me.IGridMappa.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.IGridMappa.SelRowsForeColor = System.Drawing.Color.Navy
        Me.IGridMappa.Size = New System.Drawing.Size(691, 561)
        Me.IGridMappa.TabIndex = 107
        Me.IGridMappa.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.IGridMappa.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.IGridMappa.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.IGridMappa.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), CType(6, EvteRio.Windows.iGridLib.iGActions), -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(1, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), CType(8, EvteRio.Windows.iGridLib.iGActions), -1, "Vai All'ultima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(0, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), CType(17, EvteRio.Windows.iGridLib.iGActions), -1, "Chiudi Tutte Le Righe", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(CType(0, EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign), CType(16, EvteRio.Windows.iGridLib.iGActions), -1, "Espandi Tutte le righe", True, Nothing)})
        Me.IGridMappa.VScrollBar.Visibility = CType(1, EvteRio.Windows.iGridLib.iGScrollBarVisibility)
        '
        'Label_RicercaProvincia
        '
        Me.Label_RicercaProvincia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_RicercaProvincia.BackColor = System.Drawing.Color.Transparent
        Me.Label_RicercaProvincia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_RicercaProvincia.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RicercaProvincia.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label_RicercaProvincia.Image = CType(resources.GetObject("Label_RicercaProvincia.Image"), System.Drawing.Image)
        Me.Label_RicercaProvincia.Location = New System.Drawing.Point(700, 44)
        Me.Label_RicercaProvincia.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_RicercaProvincia.Name = "Label_RicercaProvincia"
        Me.Label_RicercaProvincia.PaddingRight = 2
        Me.Label_RicercaProvincia.Size = New System.Drawing.Size(136, 26)
        Me.Label_RicercaProvincia.TabIndex = 156
        Me.Label_RicercaProvincia.Text = "Combinazione"
        Me.Label_RicercaProvincia.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 10
        Me.cmdEsci.Location = New System.Drawing.Point(807, 545)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(156, 60)
        Me.cmdEsci.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.cmdEsci.TabIndex = 157
        Me.cmdEsci.Text = "&ESCI"
        Me.cmdEsci.TextAlignment = CType(0, DevComponents.DotNetBar.eButtonTextAlignment)
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'CmdSalva
        '
        Me.CmdSalva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalva.ColorTable = CType(3, DevComponents.DotNetBar.eButtonColor)
        Me.CmdSalva.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalva.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmdSalva.HoverImage = CType(resources.GetObject("CmdSalva.HoverImage"), System.Drawing.Image)
        Me.CmdSalva.Image = CType(resources.GetObject("CmdSalva.Image"), System.Drawing.Image)
        Me.CmdSalva.ImageTextSpacing = 5
        Me.CmdSalva.Location = New System.Drawing.Point(807, 479)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(156, 60)
        Me.CmdSalva.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.CmdSalva.TabIndex = 158
        Me.CmdSalva.Text = "&SELEZIONA"
        Me.CmdSalva.TextAlignment = CType(0, DevComponents.DotNetBar.eButtonTextAlignment)
        Me.CmdSalva.TextColor = System.Drawing.Color.Navy
        '
        'Label_Info
        '
        Me.Label_Info.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Info.BackColor = System.Drawing.Color.Transparent
        Me.Label_Info.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Info.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.Label_Info.BackgroundStyle.BorderBottomWidth = 1
        Me.Label_Info.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Info.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Info.ForeColor = System.Drawing.Color.Navy
        Me.Label_Info.Image = CType(resources.GetObject("Label_Info.Image"), System.Drawing.Image)
        Me.Label_Info.Location = New System.Drawing.Point(1, 10)
        Me.Label_Info.Margin = New System.Windows.Forms.Padding(4)
        Me.Label_Info.Name = "Label_Info"
        Me.Label_Info.PaddingRight = 2
        Me.Label_Info.Size = New System.Drawing.Size(962, 27)
        Me.Label_Info.TabIndex = 178
        Me.Label_Info.Text = "Selezioanre le Classi Del Docente XXXX e CLiccare su SELEZIONA"
        Me.Label_Info.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'txtCombinazione
        '
        Me.txtCombinazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCombinazione.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtCombinazione.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCombinazione.Border.BorderBottomWidth = 1
        Me.txtCombinazione.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtCombinazione.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCombinazione.Border.BorderLeftWidth = 1
        Me.txtCombinazione.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCombinazione.Border.BorderRightWidth = 1
        Me.txtCombinazione.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtCombinazione.Border.BorderTopWidth = 1
        Me.txtCombinazione.Border.Class = "TextBoxBorder"
        Me.txtCombinazione.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCombinazione.ButtonCustom.Image = CType(resources.GetObject("txtCombinazione.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtCombinazione.ButtonCustom.Tooltip = ""
        Me.txtCombinazione.ButtonCustom.Visible = True
        Me.txtCombinazione.ButtonCustom2.Tooltip = ""
        Me.txtCombinazione.DisabledBackColor = System.Drawing.Color.White
        Me.txtCombinazione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCombinazione.ForeColor = System.Drawing.Color.Black
        Me.txtCombinazione.Location = New System.Drawing.Point(843, 43)
        Me.txtCombinazione.Name = "txtCombinazione"
        Me.txtCombinazione.PreventEnterBeep = True
        Me.txtCombinazione.Size = New System.Drawing.Size(120, 26)
        Me.txtCombinazione.TabIndex = 179
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(700, 78)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.PaddingRight = 2
        Me.LabelX1.Size = New System.Drawing.Size(136, 26)
        Me.LabelX1.TabIndex = 180
        Me.LabelX1.Text = "Classe"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX2
        '
        Me.LabelX2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelX2.Image = CType(resources.GetObject("LabelX2.Image"), System.Drawing.Image)
        Me.LabelX2.Location = New System.Drawing.Point(700, 112)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 2
        Me.LabelX2.Size = New System.Drawing.Size(136, 26)
        Me.LabelX2.TabIndex = 181
        Me.LabelX2.Text = "Sezione"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'TxtClasse
        '
        Me.TxtClasse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtClasse.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TxtClasse.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.TxtClasse.Border.BorderBottomWidth = 1
        Me.TxtClasse.Border.BorderColor = System.Drawing.Color.Orange
        Me.TxtClasse.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.TxtClasse.Border.BorderLeftWidth = 1
        Me.TxtClasse.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.TxtClasse.Border.BorderRightWidth = 1
        Me.TxtClasse.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.TxtClasse.Border.BorderTopWidth = 1
        Me.TxtClasse.Border.Class = "TextBoxBorder"
        Me.TxtClasse.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtClasse.ButtonCustom.Image = CType(resources.GetObject("TxtClasse.ButtonCustom.Image"), System.Drawing.Image)
        Me.TxtClasse.ButtonCustom.Tooltip = ""
        Me.TxtClasse.ButtonCustom.Visible = True
        Me.TxtClasse.ButtonCustom2.Tooltip = ""
        Me.TxtClasse.DisabledBackColor = System.Drawing.Color.White
        Me.TxtClasse.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtClasse.ForeColor = System.Drawing.Color.Black
        Me.TxtClasse.Location = New System.Drawing.Point(843, 78)
        Me.TxtClasse.Name = "TxtClasse"
        Me.TxtClasse.PreventEnterBeep = True
        Me.TxtClasse.Size = New System.Drawing.Size(120, 26)
        Me.TxtClasse.TabIndex = 182
        '
        'txtSezione
        '
        Me.txtSezione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSezione.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtSezione.Border.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSezione.Border.BorderBottomWidth = 1
        Me.txtSezione.Border.BorderColor = System.Drawing.Color.Orange
        Me.txtSezione.Border.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSezione.Border.BorderLeftWidth = 1
        Me.txtSezione.Border.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSezione.Border.BorderRightWidth = 1
        Me.txtSezione.Border.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.txtSezione.Border.BorderTopWidth = 1
        Me.txtSezione.Border.Class = "TextBoxBorder"
        Me.txtSezione.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSezione.ButtonCustom.Image = CType(resources.GetObject("txtSezione.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtSezione.ButtonCustom.Tooltip = ""
        Me.txtSezione.ButtonCustom.Visible = True
        Me.txtSezione.ButtonCustom2.Tooltip = ""
        Me.txtSezione.DisabledBackColor = System.Drawing.Color.White
        Me.txtSezione.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSezione.ForeColor = System.Drawing.Color.Black
        Me.txtSezione.Location = New System.Drawing.Point(843, 112)
        Me.txtSezione.Name = "txtSezione"
        Me.txtSezione.PreventEnterBeep = True
        Me.txtSezione.Size = New System.Drawing.Size(120, 26)
        Me.txtSezione.TabIndex = 183
        '
        'LabelX3
        '
        Me.LabelX3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX3.BackColor = System.Drawing.Color.Transparent
        Me.LabelX3.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX3.BackgroundStyle.BorderColor = System.Drawing.Color.Green
        Me.LabelX3.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX3.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LabelX3.BackgroundStyle.BorderTopWidth = 1
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.Green
        Me.LabelX3.Image = CType(resources.GetObject("LabelX3.Image"), System.Drawing.Image)
        Me.LabelX3.Location = New System.Drawing.Point(699, 146)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(264, 24)
        Me.LabelX3.TabIndex = 184
        Me.LabelX3.Text = "N° Classi Selezionate "
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'lblNumSel
        '
        Me.lblNumSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumSel.BackColor = System.Drawing.Color.Transparent
        Me.lblNumSel.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblNumSel.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Black
        Me.lblNumSel.BackgroundStyle.BorderBottomWidth = 1
        Me.lblNumSel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNumSel.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumSel.Location = New System.Drawing.Point(699, 545)
        Me.lblNumSel.Name = "lblNumSel"
        Me.lblNumSel.Size = New System.Drawing.Size(102, 60)
        Me.lblNumSel.TabIndex = 185
        Me.lblNumSel.Text = "0"
        Me.lblNumSel.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Frm_Add_ClassiDocente
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(965, 607)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNumSel)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.txtSezione)
        Me.Controls.Add(Me.TxtClasse)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtCombinazione)
        Me.Controls.Add(Me.Label_Info)
        Me.Controls.Add(Me.CmdSalva)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.Label_RicercaProvincia)
        Me.Controls.Add(Me.IGridMappa)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Add_ClassiDocente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ABBINA MAPPA SCUOLA GALTADEX"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.IGridMappa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents IGridMappa As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents Label_RicercaProvincia As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdSalva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label_Info As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCombinazione As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtClasse As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtSezione As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblNumSel As DevComponents.DotNetBar.LabelX
End Class
