<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucRicerche
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucRicerche))
        Me.lblTitolo = New DevComponents.DotNetBar.LabelX()
        Me.txtRicerca = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ImageListGriglia = New System.Windows.Forms.ImageList(Me.components)
        Me.DgvOggetto = New EvteRio.Windows.iGridLib.iGrid()
        Me.CmdSalva = New DevComponents.DotNetBar.ButtonX()
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX()
        Me.igFilter = New EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager()
        Me.ck_applicaExtraFiltri = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmdMinusFont = New DevComponents.DotNetBar.ButtonX()
        Me.cmdPlusFont = New DevComponents.DotNetBar.ButtonX()
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitolo
        '
        Me.lblTitolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitolo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitolo.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTitolo.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.lblTitolo.BackgroundStyle.BorderBottomWidth = 1
        Me.lblTitolo.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTitolo.BackgroundStyle.BorderLeftColor = System.Drawing.Color.Navy
        Me.lblTitolo.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.lblTitolo.BackgroundStyle.BorderRightColor = System.Drawing.Color.Navy
        Me.lblTitolo.BackgroundStyle.BorderRightWidth = 5
        Me.lblTitolo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.lblTitolo.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitolo.ForeColor = System.Drawing.Color.Navy
        Me.lblTitolo.Image = CType(resources.GetObject("lblTitolo.Image"), System.Drawing.Image)
        Me.lblTitolo.Location = New System.Drawing.Point(3, 4)
        Me.lblTitolo.Margin = New System.Windows.Forms.Padding(4)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.Size = New System.Drawing.Size(320, 23)
        Me.lblTitolo.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.lblTitolo.TabIndex = 141
        Me.lblTitolo.Text = "Seleziona Articolo :"
        Me.lblTitolo.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lblTitolo.WordWrap = True
        '
        'txtRicerca
        '
        Me.txtRicerca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRicerca.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtRicerca.Border.Class = "TextBoxBorder"
        Me.txtRicerca.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.txtRicerca.ButtonCustom.Image = CType(resources.GetObject("txtRicerca.ButtonCustom.Image"), System.Drawing.Image)
        Me.txtRicerca.ButtonCustom.Visible = True
        Me.txtRicerca.DisabledBackColor = System.Drawing.Color.White
        Me.txtRicerca.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRicerca.ForeColor = System.Drawing.Color.Black
        Me.txtRicerca.Location = New System.Drawing.Point(3, 30)
        Me.txtRicerca.Name = "txtRicerca"
        Me.txtRicerca.PreventEnterBeep = True
        Me.txtRicerca.Size = New System.Drawing.Size(319, 26)
        Me.txtRicerca.TabIndex = 1
        Me.txtRicerca.WatermarkText = "digita ..."
        '
        'ImageListGriglia
        '
        Me.ImageListGriglia.Images.AddRange(Global.CALRIRIA.ObtaFen.My.Resources.Resources.ImmaginiVuote(4))
        Me.ImageListGriglia.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListGriglia.Images.SetKeyName(0, "Circled Up 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(1, "Circled Down 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(2, "Expand-16.png")
        Me.ImageListGriglia.Images.SetKeyName(3, "Collapse-16.png")
        '
        'DgvOggetto
        '
        Me.DgvOggetto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvOggetto.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Normal
        Me.DgvOggetto.BackColor = System.Drawing.Color.White
        Me.DgvOggetto.BackColorEvenRows = System.Drawing.Color.White
        Me.DgvOggetto.BackColorOddRows = System.Drawing.Color.LightYellow
        Me.DgvOggetto.BorderColor = System.Drawing.Color.Navy
        Me.DgvOggetto.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        Me.DgvOggetto.DefaultAutoGroupRow.Expanded = False
        Me.DgvOggetto.DefaultAutoGroupRow.Height = 26
        Me.DgvOggetto.DefaultRow.Height = 26
        Me.DgvOggetto.DefaultRow.NormalCellHeight = 26
        Me.DgvOggetto.FocusRectColor1 = System.Drawing.SystemColors.ControlLightLight
        Me.DgvOggetto.FocusRectColor2 = System.Drawing.Color.White
        Me.DgvOggetto.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOggetto.ForeColor = System.Drawing.Color.Black
        Me.DgvOggetto.GridLines.Horizontal = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.SteelBlue, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.GridLines.HorizontalExtended = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.SteelBlue, 1, System.Drawing.Drawing2D.DashStyle.Dot)
        Me.DgvOggetto.GridLines.HorizontalLastRow = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.Navy, 3, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.GroupBox.BackColor = System.Drawing.Color.Silver
        Me.DgvOggetto.GroupBox.ColHdrBorderColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Normal
        Me.DgvOggetto.Header.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOggetto.Header.ForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Header.Height = 25
        Me.DgvOggetto.ImageList = Me.ImageListGriglia
        Me.DgvOggetto.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.MultiRowHeader Or EvteRio.Windows.iGridLib.iGLayoutFlags.HScroll) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.VScroll) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.RowResizing) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.ColResizing) _
                    Or EvteRio.Windows.iGridLib.iGLayoutFlags.GroupBox), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.DgvOggetto.Location = New System.Drawing.Point(3, 63)
        Me.DgvOggetto.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvOggetto.Name = "DgvOggetto"
        Me.DgvOggetto.PageCapacity = 1000
        Me.DgvOggetto.ReadOnly = True
        Me.DgvOggetto.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Normal
        Me.DgvOggetto.RowHeader.HGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.Navy, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.RowHeader.VGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.Color.Navy, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.RowHeader.Visible = True
        Me.DgvOggetto.RowHeader.Width = 30
        Me.DgvOggetto.RowMode = True
        Me.DgvOggetto.RowModeHasCurCell = True
        Me.DgvOggetto.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Normal
        Me.DgvOggetto.ScrollBarSettings.BackColor = System.Drawing.Color.White
        Me.DgvOggetto.ScrollBarSettings.ForeColor = System.Drawing.Color.Black
        Me.DgvOggetto.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.DgvOggetto.ScrollGroupRows = True
        Me.DgvOggetto.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DgvOggetto.SelCellsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.DgvOggetto.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DgvOggetto.SelRowsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Size = New System.Drawing.Size(443, 226)
        Me.DgvOggetto.TabIndex = 2
        Me.DgvOggetto.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.DgvOggetto.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.DgvOggetto.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.DgvOggetto.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BelowScrollBar, EvteRio.Windows.iGridLib.iGActions.CollapseAllRows, 3, "Chiudi Tutte Le Righe", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BelowScrollBar, EvteRio.Windows.iGridLib.iGActions.ExpandAllRows, 2, "Apri Tutte Le Righe", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.AboveScrollBar, EvteRio.Windows.iGridLib.iGActions.Top, 0, "Vai Alla prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.AboveScrollBar, EvteRio.Windows.iGridLib.iGActions.Bottom, 1, "Vai All'ultima Riga", True, Nothing)})
        Me.DgvOggetto.VScrollBar.SmallChange = 24
        Me.DgvOggetto.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'CmdSalva
        '
        Me.CmdSalva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalva.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.CmdSalva.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalva.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.CmdSalva.HoverImage = CType(resources.GetObject("CmdSalva.HoverImage"), System.Drawing.Image)
        Me.CmdSalva.Image = CType(resources.GetObject("CmdSalva.Image"), System.Drawing.Image)
        Me.CmdSalva.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.CmdSalva.ImageTextSpacing = 2
        Me.CmdSalva.Location = New System.Drawing.Point(326, 3)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(58, 53)
        Me.CmdSalva.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CmdSalva.TabIndex = 3
        Me.CmdSalva.TabStop = False
        Me.CmdSalva.Text = "&OK"
        Me.CmdSalva.TextColor = System.Drawing.Color.Green
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdEsci.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic)
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.cmdEsci.ImageTextSpacing = 2
        Me.cmdEsci.Location = New System.Drawing.Point(390, 4)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(58, 53)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdEsci.TabIndex = 4
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "E&sci"
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'igFilter
        '
        '
        'ck_applicaExtraFiltri
        '
        Me.ck_applicaExtraFiltri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ck_applicaExtraFiltri.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ck_applicaExtraFiltri.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_applicaExtraFiltri.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_applicaExtraFiltri.Location = New System.Drawing.Point(3, 296)
        Me.ck_applicaExtraFiltri.Name = "ck_applicaExtraFiltri"
        Me.ck_applicaExtraFiltri.Size = New System.Drawing.Size(199, 23)
        Me.ck_applicaExtraFiltri.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.ck_applicaExtraFiltri.TabIndex = 156
        Me.ck_applicaExtraFiltri.TabStop = False
        Me.ck_applicaExtraFiltri.Text = "APPLICA EXTRA FILTRI"
        Me.ck_applicaExtraFiltri.TextColor = System.Drawing.Color.Red
        '
        'cmdMinusFont
        '
        Me.cmdMinusFont.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdMinusFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinusFont.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdMinusFont.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMinusFont.Image = CType(resources.GetObject("cmdMinusFont.Image"), System.Drawing.Image)
        Me.cmdMinusFont.Location = New System.Drawing.Point(390, 291)
        Me.cmdMinusFont.Name = "cmdMinusFont"
        Me.cmdMinusFont.Size = New System.Drawing.Size(56, 28)
        Me.cmdMinusFont.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.cmdMinusFont.TabIndex = 191
        Me.cmdMinusFont.TextColor = System.Drawing.Color.Green
        '
        'cmdPlusFont
        '
        Me.cmdPlusFont.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdPlusFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPlusFont.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.cmdPlusFont.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlusFont.Image = CType(resources.GetObject("cmdPlusFont.Image"), System.Drawing.Image)
        Me.cmdPlusFont.Location = New System.Drawing.Point(328, 291)
        Me.cmdPlusFont.Name = "cmdPlusFont"
        Me.cmdPlusFont.Size = New System.Drawing.Size(56, 28)
        Me.cmdPlusFont.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.cmdPlusFont.TabIndex = 190
        Me.cmdPlusFont.TextColor = System.Drawing.Color.Green
        '
        'ucRicerche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.cmdMinusFont)
        Me.Controls.Add(Me.cmdPlusFont)
        Me.Controls.Add(Me.ck_applicaExtraFiltri)
        Me.Controls.Add(Me.CmdSalva)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.DgvOggetto)
        Me.Controls.Add(Me.txtRicerca)
        Me.Controls.Add(Me.lblTitolo)
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Name = "ucRicerche"
        Me.Size = New System.Drawing.Size(451, 322)
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRicerca As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ImageListGriglia As ImageList
    Private WithEvents DgvOggetto As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents CmdSalva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents igFilter As EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager
    Private WithEvents ck_applicaExtraFiltri As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmdMinusFont As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdPlusFont As DevComponents.DotNetBar.ButtonX
End Class
