<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SubAgente_SelEditore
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
    'Non modificarla all'interno dell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim IGColPattern1 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern
        Dim IGColPattern2 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern
        Dim IGColPattern3 As EvteRio.Windows.iGridLib.iGColPattern = New EvteRio.Windows.iGridLib.iGColPattern
        Dim IGScrollBarCustomButton1 As EvteRio.Windows.iGridLib.iGScrollBarCustomButton = New EvteRio.Windows.iGridLib.iGScrollBarCustomButton
        Dim IGScrollBarCustomButton2 As EvteRio.Windows.iGridLib.iGScrollBarCustomButton = New EvteRio.Windows.iGridLib.iGScrollBarCustomButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SubAgente_SelEditore))
        Me.igC_Checked = New EvteRio.Windows.iGridLib.iGCellStyleDesign
        Me.dgvEditori = New EvteRio.Windows.iGridLib.iGrid
        Me.cmdEsci = New DevComponents.DotNetBar.ButtonX
        Me.cmdSalvaPannello = New DevComponents.DotNetBar.ButtonX
        Me.cmd_DeselezionaTutti = New DevComponents.DotNetBar.ButtonX
        Me.cmd_SelezionaTutti = New DevComponents.DotNetBar.ButtonX
        Me.Cmd_InvertiSelezione = New DevComponents.DotNetBar.ButtonX
        Me.igC_Checked_enable = New EvteRio.Windows.iGridLib.iGCellStyleDesign
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'igC_Checked
        '
        Me.igC_Checked.Enabled = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.igC_Checked.ForeColor = System.Drawing.Color.Black
        Me.igC_Checked.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.igC_Checked.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        Me.igC_Checked.TypeFlags = EvteRio.Windows.iGridLib.iGCellTypeFlags.None
        Me.igC_Checked.ValueType = GetType(Boolean)
        '
        'dgvEditori
        '
        Me.dgvEditori.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgvEditori.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office
        Me.dgvEditori.BackColorEvenRows = System.Drawing.Color.White
        Me.dgvEditori.BackColorOddRows = System.Drawing.Color.White
        Me.dgvEditori.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.dgvEditori.BorderColor = System.Drawing.Color.Green
        Me.dgvEditori.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat
        IGColPattern1.AllowMoving = False
        IGColPattern1.CellStyle = Me.igC_Checked
        IGColPattern1.Key = "SEL"
        IGColPattern1.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        IGColPattern1.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IGColPattern1.Text = "SEL"
        IGColPattern1.Width = 66
        IGColPattern2.AllowMoving = False
        IGColPattern2.Key = "CodEd"
        IGColPattern2.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        IGColPattern2.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IGColPattern2.Text = "Codice"
        IGColPattern2.Visible = False
        IGColPattern2.Width = 108
        IGColPattern3.AllowMoving = False
        IGColPattern3.Key = "Editore"
        IGColPattern3.SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.None
        IGColPattern3.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        IGColPattern3.Text = "Editore"
        IGColPattern3.Width = 377
        Me.dgvEditori.Cols.AddRange(New EvteRio.Windows.iGridLib.iGColPattern() {IGColPattern1, IGColPattern2, IGColPattern3})
        Me.dgvEditori.DefaultAutoGroupRow.Expanded = False
        Me.dgvEditori.DefaultAutoGroupRow.Height = 26
        Me.dgvEditori.DefaultCol.AllowMoving = False
        Me.dgvEditori.DefaultCol.SortType = EvteRio.Windows.iGridLib.iGSortType.None
        Me.dgvEditori.DefaultRow.Height = 26
        Me.dgvEditori.DefaultRow.NormalCellHeight = 26
        Me.dgvEditori.Font = New System.Drawing.Font("Verdana", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEditori.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office
        Me.dgvEditori.Header.Height = 29
        Me.dgvEditori.LayoutObject.Flags = EvteRio.Windows.iGridLib.iGLayoutFlags.Header Or EvteRio.Windows.iGridLib.iGLayoutFlags.DefaultRow Or EvteRio.Windows.iGridLib.iGLayoutFlags.RowHeader Or EvteRio.Windows.iGridLib.iGLayoutFlags.DefaultEditControl Or EvteRio.Windows.iGridLib.iGLayoutFlags.ScrollBars Or EvteRio.Windows.iGridLib.iGLayoutFlags.OuterBorder
        Me.dgvEditori.Location = New System.Drawing.Point(13, 13)
        Me.dgvEditori.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEditori.Name = "dgvEditori"
        Me.dgvEditori.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office
        Me.dgvEditori.RowHeader.Width = 30
        Me.dgvEditori.RowMode = True
        Me.dgvEditori.RowModeHasCurCell = True
        Me.dgvEditori.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.EntireCell
        Me.dgvEditori.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office
        Me.dgvEditori.ScrollGroupRows = True
        Me.dgvEditori.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvEditori.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.dgvEditori.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.dgvEditori.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvEditori.SingleClickEdit = True
        Me.dgvEditori.Size = New System.Drawing.Size(460, 535)
        Me.dgvEditori.StaySorted = True
        Me.dgvEditori.TabIndex = 248
        Me.dgvEditori.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvEditori.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvEditori.UIStrings.SearchWindowLabelPrev = "Precedente"
        IGScrollBarCustomButton1.Action = EvteRio.Windows.iGridLib.iGActions.FirstRow
        IGScrollBarCustomButton1.Alignment = EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near
        IGScrollBarCustomButton1.Tag = Nothing
        IGScrollBarCustomButton1.ToolTipText = "Vai Alla Prima Riga"
        IGScrollBarCustomButton2.Action = EvteRio.Windows.iGridLib.iGActions.LastRow
        IGScrollBarCustomButton2.Alignment = EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near
        IGScrollBarCustomButton2.Tag = Nothing
        IGScrollBarCustomButton2.ToolTipText = "Vai All'ultima Riga"
        Me.dgvEditori.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {IGScrollBarCustomButton1, IGScrollBarCustomButton2})
        Me.dgvEditori.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'cmdEsci
        '
        Me.cmdEsci.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEsci.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdEsci.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsci.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdEsci.HoverImage = CType(resources.GetObject("cmdEsci.HoverImage"), System.Drawing.Image)
        Me.cmdEsci.Image = CType(resources.GetObject("cmdEsci.Image"), System.Drawing.Image)
        Me.cmdEsci.ImageTextSpacing = 5
        Me.cmdEsci.Location = New System.Drawing.Point(480, 13)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(139, 64)
        Me.cmdEsci.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdEsci.TabIndex = 249
        Me.cmdEsci.TabStop = False
        Me.cmdEsci.Text = "ESCI"
        Me.cmdEsci.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdEsci.TextColor = System.Drawing.Color.Red
        '
        'cmdSalvaPannello
        '
        Me.cmdSalvaPannello.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSalvaPannello.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSalvaPannello.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSalvaPannello.Enabled = False
        Me.cmdSalvaPannello.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalvaPannello.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmdSalvaPannello.HoverImage = CType(resources.GetObject("cmdSalvaPannello.HoverImage"), System.Drawing.Image)
        Me.cmdSalvaPannello.Image = CType(resources.GetObject("cmdSalvaPannello.Image"), System.Drawing.Image)
        Me.cmdSalvaPannello.ImageTextSpacing = 5
        Me.cmdSalvaPannello.Location = New System.Drawing.Point(480, 83)
        Me.cmdSalvaPannello.Name = "cmdSalvaPannello"
        Me.cmdSalvaPannello.Size = New System.Drawing.Size(139, 64)
        Me.cmdSalvaPannello.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdSalvaPannello.TabIndex = 250
        Me.cmdSalvaPannello.TabStop = False
        Me.cmdSalvaPannello.Text = "Salva Pannello"
        Me.cmdSalvaPannello.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.cmdSalvaPannello.TextColor = System.Drawing.Color.DarkGreen
        '
        'cmd_DeselezionaTutti
        '
        Me.cmd_DeselezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_DeselezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_DeselezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_DeselezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_DeselezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_DeselezionaTutti.HoverImage = CType(resources.GetObject("cmd_DeselezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.Image = CType(resources.GetObject("cmd_DeselezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_DeselezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_DeselezionaTutti.ImageTextSpacing = 2
        Me.cmd_DeselezionaTutti.Location = New System.Drawing.Point(480, 484)
        Me.cmd_DeselezionaTutti.Name = "cmd_DeselezionaTutti"
        Me.cmd_DeselezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 50, 0)
        Me.cmd_DeselezionaTutti.Size = New System.Drawing.Size(135, 64)
        Me.cmd_DeselezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmd_DeselezionaTutti.TabIndex = 259
        Me.cmd_DeselezionaTutti.TabStop = False
        Me.cmd_DeselezionaTutti.Text = "Deseleziona Tutti"
        Me.cmd_DeselezionaTutti.TextColor = System.Drawing.Color.Red
        '
        'cmd_SelezionaTutti
        '
        Me.cmd_SelezionaTutti.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmd_SelezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_SelezionaTutti.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmd_SelezionaTutti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_SelezionaTutti.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.cmd_SelezionaTutti.HoverImage = CType(resources.GetObject("cmd_SelezionaTutti.HoverImage"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.Image = CType(resources.GetObject("cmd_SelezionaTutti.Image"), System.Drawing.Image)
        Me.cmd_SelezionaTutti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.cmd_SelezionaTutti.ImageTextSpacing = 2
        Me.cmd_SelezionaTutti.Location = New System.Drawing.Point(480, 414)
        Me.cmd_SelezionaTutti.Name = "cmd_SelezionaTutti"
        Me.cmd_SelezionaTutti.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.cmd_SelezionaTutti.Size = New System.Drawing.Size(135, 64)
        Me.cmd_SelezionaTutti.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmd_SelezionaTutti.TabIndex = 258
        Me.cmd_SelezionaTutti.TabStop = False
        Me.cmd_SelezionaTutti.Text = "Seleziona " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tutti"
        Me.cmd_SelezionaTutti.TextColor = System.Drawing.SystemColors.Highlight
        '
        'Cmd_InvertiSelezione
        '
        Me.Cmd_InvertiSelezione.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Cmd_InvertiSelezione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cmd_InvertiSelezione.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.Cmd_InvertiSelezione.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cmd_InvertiSelezione.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.Cmd_InvertiSelezione.HoverImage = CType(resources.GetObject("Cmd_InvertiSelezione.HoverImage"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.Image = CType(resources.GetObject("Cmd_InvertiSelezione.Image"), System.Drawing.Image)
        Me.Cmd_InvertiSelezione.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.Cmd_InvertiSelezione.ImageTextSpacing = 10
        Me.Cmd_InvertiSelezione.Location = New System.Drawing.Point(480, 344)
        Me.Cmd_InvertiSelezione.Name = "Cmd_InvertiSelezione"
        Me.Cmd_InvertiSelezione.Size = New System.Drawing.Size(135, 64)
        Me.Cmd_InvertiSelezione.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Cmd_InvertiSelezione.TabIndex = 260
        Me.Cmd_InvertiSelezione.TabStop = False
        Me.Cmd_InvertiSelezione.Text = "Inverti Selezione"
        Me.Cmd_InvertiSelezione.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.Cmd_InvertiSelezione.TextColor = System.Drawing.SystemColors.Highlight
        '
        'igC_Checked_enable
        '
        Me.igC_Checked_enable.BackColor = System.Drawing.Color.Silver
        Me.igC_Checked_enable.Enabled = EvteRio.Windows.iGridLib.iGBool.[True]
        Me.igC_Checked_enable.ForeColor = System.Drawing.Color.Black
        Me.igC_Checked_enable.ImageAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked_enable.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.igC_Checked_enable.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        Me.igC_Checked_enable.Type = EvteRio.Windows.iGridLib.iGCellType.Check
        Me.igC_Checked_enable.TypeFlags = EvteRio.Windows.iGridLib.iGCellTypeFlags.None
        Me.igC_Checked_enable.ValueType = GetType(Boolean)
        '
        'Frm_SubAgente_SelEditore
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(620, 553)
        Me.ControlBox = False
        Me.Controls.Add(Me.Cmd_InvertiSelezione)
        Me.Controls.Add(Me.cmd_DeselezionaTutti)
        Me.Controls.Add(Me.cmd_SelezionaTutti)
        Me.Controls.Add(Me.cmdSalvaPannello)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.dgvEditori)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_SubAgente_SelEditore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_SubAgente_SelEditore"
        CType(Me.dgvEditori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents dgvEditori As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdSalvaPannello As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd_DeselezionaTutti As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd_SelezionaTutti As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Cmd_InvertiSelezione As DevComponents.DotNetBar.ButtonX
    Private WithEvents igC_Checked As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents igC_Checked_enable As EvteRio.Windows.iGridLib.iGCellStyleDesign
End Class
