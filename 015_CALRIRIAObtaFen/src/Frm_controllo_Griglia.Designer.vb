<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_controllo_Griglia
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_controllo_Griglia))
        Me.ImageListGriglia = New System.Windows.Forms.ImageList(Me.components)
        Me.DgvOggetto = New EvteRio.Windows.iGridLib.iGrid()
        Me.LblMessaggio = New DevComponents.DotNetBar.LabelX()
        Me.CmdSalva = New DevComponents.DotNetBar.ButtonX()
        Me.CMDESCI = New DevComponents.DotNetBar.ButtonX()
        Me.iGridDettagli = New EvteRio.Windows.iGridLib.iGrid()
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iGridDettagli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.DgvOggetto.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvOggetto.BackColor = System.Drawing.Color.White
        Me.DgvOggetto.BackColorEvenRows = System.Drawing.Color.White
        Me.DgvOggetto.BackColorOddRows = System.Drawing.Color.White
        Me.DgvOggetto.BorderColor = System.Drawing.Color.Navy
        Me.DgvOggetto.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        Me.DgvOggetto.DefaultAutoGroupRow.Expanded = False
        Me.DgvOggetto.DefaultAutoGroupRow.Height = 23
        Me.DgvOggetto.DefaultRow.Height = 23
        Me.DgvOggetto.DefaultRow.NormalCellHeight = 23
        Me.DgvOggetto.FocusRectColor1 = System.Drawing.SystemColors.ControlLightLight
        Me.DgvOggetto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOggetto.ForeColor = System.Drawing.Color.Black
        Me.DgvOggetto.GroupBox.BackColor = System.Drawing.Color.Silver
        Me.DgvOggetto.GroupBox.ColHdrBorderColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Header.AllowPress = False
        Me.DgvOggetto.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvOggetto.Header.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOggetto.Header.ForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Header.Height = 25
        Me.DgvOggetto.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.Header Or EvteRio.Windows.iGridLib.iGLayoutFlags.AutoGroupRows) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Group) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Rows) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.CustomScrollBars) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.CustomHScrollBar), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.DgvOggetto.Location = New System.Drawing.Point(2, 0)
        Me.DgvOggetto.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvOggetto.Name = "DgvOggetto"
        Me.DgvOggetto.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvOggetto.RowHeader.HGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.RowHeader.VGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.RowHeader.Visible = True
        Me.DgvOggetto.RowHeader.Width = 30
        Me.DgvOggetto.RowModeHasCurCell = True
        Me.DgvOggetto.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.Enabled
        Me.DgvOggetto.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvOggetto.ScrollBarSettings.BackColor = System.Drawing.Color.White
        Me.DgvOggetto.ScrollBarSettings.ForeColor = System.Drawing.Color.Black
        Me.DgvOggetto.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.DgvOggetto.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvOggetto.SelCellsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.DgvOggetto.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvOggetto.SelRowsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Size = New System.Drawing.Size(603, 366)
        Me.DgvOggetto.StaySorted = True
        Me.DgvOggetto.TabIndex = 202
        Me.DgvOggetto.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.DgvOggetto.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.DgvOggetto.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.DgvOggetto.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BottomOrLeft, EvteRio.Windows.iGridLib.iGActions.Home, 0, "Vai Alla prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BottomOrLeft, EvteRio.Windows.iGridLib.iGActions.End, 1, "Vai All'ultima Riga", True, Nothing)})
        Me.DgvOggetto.VScrollBar.SmallChange = 24
        Me.DgvOggetto.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'LblMessaggio
        '
        Me.LblMessaggio.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMessaggio.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LblMessaggio.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LblMessaggio.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.LblMessaggio.BackgroundStyle.BorderBottomWidth = 1
        Me.LblMessaggio.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LblMessaggio.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LblMessaggio.BackgroundStyle.BorderTopWidth = 1
        Me.LblMessaggio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblMessaggio.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMessaggio.ForeColor = System.Drawing.Color.Navy
        Me.LblMessaggio.Image = CType(resources.GetObject("LblMessaggio.Image"), System.Drawing.Image)
        Me.LblMessaggio.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.LblMessaggio.Location = New System.Drawing.Point(612, 107)
        Me.LblMessaggio.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LblMessaggio.MaximumSize = New System.Drawing.Size(116, 259)
        Me.LblMessaggio.MinimumSize = New System.Drawing.Size(116, 259)
        Me.LblMessaggio.Name = "LblMessaggio"
        Me.LblMessaggio.Size = New System.Drawing.Size(116, 259)
        Me.LblMessaggio.TabIndex = 203
        Me.LblMessaggio.Text = "<p>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Selezionare le colonne che si int" & _
    "ende <b>visualizzare</b>, e deselezionare le colonne che si intende <b>oscurare<" & _
    "/b>. Infine Cliccare su <b>OK</b> per confermare " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "</p>"
        Me.LblMessaggio.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LblMessaggio.WordWrap = True
        '
        'CmdSalva
        '
        Me.CmdSalva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CmdSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSalva.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CmdSalva.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdSalva.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Underline
        Me.CmdSalva.HoverImage = CType(resources.GetObject("CmdSalva.HoverImage"), System.Drawing.Image)
        Me.CmdSalva.Image = CType(resources.GetObject("CmdSalva.Image"), System.Drawing.Image)
        Me.CmdSalva.Location = New System.Drawing.Point(612, 0)
        Me.CmdSalva.Name = "CmdSalva"
        Me.CmdSalva.Size = New System.Drawing.Size(117, 79)
        Me.CmdSalva.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CmdSalva.TabIndex = 205
        Me.CmdSalva.Text = "SALVA"
        Me.CmdSalva.TextColor = System.Drawing.Color.Green
        '
        'CMDESCI
        '
        Me.CMDESCI.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CMDESCI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMDESCI.CausesValidation = False
        Me.CMDESCI.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.CMDESCI.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDESCI.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Underline
        Me.CMDESCI.HoverImage = CType(resources.GetObject("CMDESCI.HoverImage"), System.Drawing.Image)
        Me.CMDESCI.Image = CType(resources.GetObject("CMDESCI.Image"), System.Drawing.Image)
        Me.CMDESCI.Location = New System.Drawing.Point(612, 94)
        Me.CMDESCI.Name = "CMDESCI"
        Me.CMDESCI.Size = New System.Drawing.Size(117, 79)
        Me.CMDESCI.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CMDESCI.TabIndex = 204
        Me.CMDESCI.Text = "ESCI"
        Me.CMDESCI.TextColor = System.Drawing.Color.Red
        '
        'iGridDettagli
        '
        Me.iGridDettagli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.iGridDettagli.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.iGridDettagli.BackColor = System.Drawing.Color.White
        Me.iGridDettagli.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        Me.iGridDettagli.DefaultAutoGroupRow.Height = 20
        Me.iGridDettagli.DefaultRow.Height = 20
        Me.iGridDettagli.DefaultRow.NormalCellHeight = 20
        Me.iGridDettagli.ForeColor = System.Drawing.Color.Black
        Me.iGridDettagli.Header.Height = 22
        Me.iGridDettagli.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.Header Or EvteRio.Windows.iGridLib.iGLayoutFlags.AutoGroupRows) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Group) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.Rows) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.CustomScrollBars) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.CustomHScrollBar), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.iGridDettagli.Location = New System.Drawing.Point(25, 253)
        Me.iGridDettagli.Name = "iGridDettagli"
        Me.iGridDettagli.ReadOnly = True
        Me.iGridDettagli.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.iGridDettagli.RowMode = True
        Me.iGridDettagli.RowModeHasCurCell = True
        Me.iGridDettagli.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.iGridDettagli.ScrollBarSettings.BackColor = System.Drawing.Color.White
        Me.iGridDettagli.ScrollBarSettings.ForeColor = System.Drawing.Color.Black
        Me.iGridDettagli.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.iGridDettagli.ScrollGroupRows = True
        Me.iGridDettagli.Size = New System.Drawing.Size(283, 0)
        Me.iGridDettagli.TabIndex = 208
        Me.iGridDettagli.Visible = False
        Me.iGridDettagli.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BottomOrLeft, EvteRio.Windows.iGridLib.iGActions.None, -1, Nothing, True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BottomOrLeft, EvteRio.Windows.iGridLib.iGActions.None, -1, Nothing, True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BottomOrLeft, EvteRio.Windows.iGridLib.iGActions.None, -1, Nothing, True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.BottomOrLeft, EvteRio.Windows.iGridLib.iGActions.None, -1, Nothing, True, Nothing)})
        '
        'Frm_controllo_Griglia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 453)
        Me.ControlBox = False
        Me.Controls.Add(Me.iGridDettagli)
        Me.Controls.Add(Me.CmdSalva)
        Me.Controls.Add(Me.CMDESCI)
        Me.Controls.Add(Me.LblMessaggio)
        Me.Controls.Add(Me.DgvOggetto)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(750, 500)
        Me.MinimumSize = New System.Drawing.Size(750, 500)
        Me.Name = "Frm_controllo_Griglia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AGGIUNGI/ELIMINA COLONNE"
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iGridDettagli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageListGriglia As System.Windows.Forms.ImageList
    Private WithEvents DgvOggetto As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents LblMessaggio As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmdSalva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CMDESCI As DevComponents.DotNetBar.ButtonX
    Private WithEvents iGridDettagli As EvteRio.Windows.iGridLib.iGrid
End Class
