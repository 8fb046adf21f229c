<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcGriglia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UcGriglia))
        Me.CMenuGriglia = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tx_AggiugiEliminaColonne = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tx_ResettaGriglia = New System.Windows.Forms.ToolStripMenuItem()
        Me.SEP_Colonne = New System.Windows.Forms.ToolStripSeparator()
        Me.Tx_NuovaRiga = New System.Windows.Forms.ToolStripMenuItem()
        Me.TX_Cancella = New System.Windows.Forms.ToolStripMenuItem()
        Me.TX_Modifica = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sep_AddmodCan = New System.Windows.Forms.ToolStripSeparator()
        Me.Tx_salvaConfigurazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TX_Speciale1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TX_Speciale2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TX_Speciale3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.iGCellStyleDefault = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.ImageListGriglia = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelXWait = New DevComponents.DotNetBar.LabelX()
        Me.ProgressBar_Caricamento = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.BgW_Griglia = New System.ComponentModel.BackgroundWorker()
        Me.IGCellStyleRicerca = New EvteRio.Windows.iGridLib.iGCellStyleDesign()
        Me.DgvOggetto = New EvteRio.Windows.iGridLib.iGrid()
        Me.IGrid1DefaultCellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.IGrid1DefaultColHdrStyle = New EvteRio.Windows.iGridLib.iGColHdrStyle(True)
        Me.IGrid1RowTextColCellStyle = New EvteRio.Windows.iGridLib.iGCellStyle(True)
        Me.iFilter_Zonario = New EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager()
        Me.ck_applicaExtraFiltri = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmdMinusFont = New DevComponents.DotNetBar.ButtonX()
        Me.cmdPlusFont = New DevComponents.DotNetBar.ButtonX()
        Me.CMenuGriglia.SuspendLayout()
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMenuGriglia
        '
        Me.CMenuGriglia.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMenuGriglia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tx_AggiugiEliminaColonne, Me.Tx_ResettaGriglia, Me.SEP_Colonne, Me.Tx_NuovaRiga, Me.TX_Cancella, Me.TX_Modifica, Me.Sep_AddmodCan, Me.Tx_salvaConfigurazione, Me.ToolStripMenuItem2, Me.TX_Speciale1, Me.TX_Speciale2, Me.TX_Speciale3})
        Me.CMenuGriglia.Name = "CMenuCampiDataGrid"
        Me.CMenuGriglia.Size = New System.Drawing.Size(257, 292)
        '
        'Tx_AggiugiEliminaColonne
        '
        Me.Tx_AggiugiEliminaColonne.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tx_AggiugiEliminaColonne.ForeColor = System.Drawing.Color.Navy
        Me.Tx_AggiugiEliminaColonne.Image = CType(resources.GetObject("Tx_AggiugiEliminaColonne.Image"), System.Drawing.Image)
        Me.Tx_AggiugiEliminaColonne.Name = "Tx_AggiugiEliminaColonne"
        Me.Tx_AggiugiEliminaColonne.Size = New System.Drawing.Size(256, 30)
        Me.Tx_AggiugiEliminaColonne.Text = "Aggiungi/Elimina campi "
        '
        'Tx_ResettaGriglia
        '
        Me.Tx_ResettaGriglia.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Tx_ResettaGriglia.ForeColor = System.Drawing.Color.DarkOrange
        Me.Tx_ResettaGriglia.Image = CType(resources.GetObject("Tx_ResettaGriglia.Image"), System.Drawing.Image)
        Me.Tx_ResettaGriglia.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tx_ResettaGriglia.Name = "Tx_ResettaGriglia"
        Me.Tx_ResettaGriglia.Size = New System.Drawing.Size(256, 30)
        Me.Tx_ResettaGriglia.Text = "Resetta Griglia"
        '
        'SEP_Colonne
        '
        Me.SEP_Colonne.Name = "SEP_Colonne"
        Me.SEP_Colonne.Size = New System.Drawing.Size(253, 6)
        '
        'Tx_NuovaRiga
        '
        Me.Tx_NuovaRiga.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tx_NuovaRiga.ForeColor = System.Drawing.Color.Green
        Me.Tx_NuovaRiga.Image = CType(resources.GetObject("Tx_NuovaRiga.Image"), System.Drawing.Image)
        Me.Tx_NuovaRiga.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tx_NuovaRiga.Name = "Tx_NuovaRiga"
        Me.Tx_NuovaRiga.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.Tx_NuovaRiga.Size = New System.Drawing.Size(256, 30)
        Me.Tx_NuovaRiga.Text = "Nuovo"
        '
        'TX_Cancella
        '
        Me.TX_Cancella.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Cancella.ForeColor = System.Drawing.Color.Red
        Me.TX_Cancella.Image = CType(resources.GetObject("TX_Cancella.Image"), System.Drawing.Image)
        Me.TX_Cancella.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TX_Cancella.Name = "TX_Cancella"
        Me.TX_Cancella.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.TX_Cancella.Size = New System.Drawing.Size(256, 30)
        Me.TX_Cancella.Text = "Cancella"
        '
        'TX_Modifica
        '
        Me.TX_Modifica.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Modifica.ForeColor = System.Drawing.Color.Navy
        Me.TX_Modifica.Image = CType(resources.GetObject("TX_Modifica.Image"), System.Drawing.Image)
        Me.TX_Modifica.Name = "TX_Modifica"
        Me.TX_Modifica.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.TX_Modifica.Size = New System.Drawing.Size(256, 30)
        Me.TX_Modifica.Text = "Modifica "
        '
        'Sep_AddmodCan
        '
        Me.Sep_AddmodCan.Name = "Sep_AddmodCan"
        Me.Sep_AddmodCan.Size = New System.Drawing.Size(253, 6)
        '
        'Tx_salvaConfigurazione
        '
        Me.Tx_salvaConfigurazione.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Tx_salvaConfigurazione.ForeColor = System.Drawing.Color.DarkGreen
        Me.Tx_salvaConfigurazione.Image = CType(resources.GetObject("Tx_salvaConfigurazione.Image"), System.Drawing.Image)
        Me.Tx_salvaConfigurazione.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Tx_salvaConfigurazione.Name = "Tx_salvaConfigurazione"
        Me.Tx_salvaConfigurazione.Size = New System.Drawing.Size(256, 30)
        Me.Tx_salvaConfigurazione.Text = "Salva Configurazione"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(253, 6)
        '
        'TX_Speciale1
        '
        Me.TX_Speciale1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Speciale1.ForeColor = System.Drawing.Color.Navy
        Me.TX_Speciale1.Image = CType(resources.GetObject("TX_Speciale1.Image"), System.Drawing.Image)
        Me.TX_Speciale1.Name = "TX_Speciale1"
        Me.TX_Speciale1.Size = New System.Drawing.Size(256, 30)
        Me.TX_Speciale1.Text = "Speciale 1"
        Me.TX_Speciale1.Visible = False
        '
        'TX_Speciale2
        '
        Me.TX_Speciale2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Speciale2.ForeColor = System.Drawing.Color.Navy
        Me.TX_Speciale2.Image = CType(resources.GetObject("TX_Speciale2.Image"), System.Drawing.Image)
        Me.TX_Speciale2.Name = "TX_Speciale2"
        Me.TX_Speciale2.Size = New System.Drawing.Size(256, 30)
        Me.TX_Speciale2.Text = "Speciale 2"
        Me.TX_Speciale2.Visible = False
        '
        'TX_Speciale3
        '
        Me.TX_Speciale3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Speciale3.ForeColor = System.Drawing.Color.Navy
        Me.TX_Speciale3.Image = CType(resources.GetObject("TX_Speciale3.Image"), System.Drawing.Image)
        Me.TX_Speciale3.Name = "TX_Speciale3"
        Me.TX_Speciale3.Size = New System.Drawing.Size(256, 30)
        Me.TX_Speciale3.Text = "Speciale 3"
        Me.TX_Speciale3.Visible = False
        '
        'iGCellStyleDefault
        '
        Me.iGCellStyleDefault.BackColor = System.Drawing.Color.White
        Me.iGCellStyleDefault.EmptyStringAs = EvteRio.Windows.iGridLib.iGEmptyStringAs.DBNull
        Me.iGCellStyleDefault.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iGCellStyleDefault.ForeColor = System.Drawing.Color.Navy
        Me.iGCellStyleDefault.ImageList = Me.ImageListGriglia
        Me.iGCellStyleDefault.ReadOnly = EvteRio.Windows.iGridLib.iGBool.True
        Me.iGCellStyleDefault.SingleClickEdit = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.iGCellStyleDefault.TextFormatFlags = CType(4096, EvteRio.Windows.iGridLib.iGStringFormatFlags)
        '
        'ImageListGriglia
        '
        Me.ImageListGriglia.Images.AddRange(Global.CALRIRIA.ObtaFen.My.Resources.Resources.ImmaginiVuote(6))
        Me.ImageListGriglia.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListGriglia.Images.SetKeyName(0, "Circled Up 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(1, "Circled Down 2-16.png")
        Me.ImageListGriglia.Images.SetKeyName(2, "Expand-16.png")
        Me.ImageListGriglia.Images.SetKeyName(3, "Collapse-16.png")
        Me.ImageListGriglia.Images.SetKeyName(4, "icons8-segno-a-v-sù-16.png")
        Me.ImageListGriglia.Images.SetKeyName(5, "icons8-segno-a-v-giù-16.png")
        '
        'LabelXWait
        '
        Me.LabelXWait.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        '
        '
        Me.LabelXWait.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.LabelXWait.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.LabelXWait.BackgroundStyle.BorderBottomColor = System.Drawing.Color.GreenYellow
        Me.LabelXWait.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelXWait.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.LabelXWait.BackgroundStyle.BorderLeftColor = System.Drawing.Color.Navy
        Me.LabelXWait.BackgroundStyle.BorderLeftWidth = 1
        Me.LabelXWait.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.LabelXWait.BackgroundStyle.BorderRightColor = System.Drawing.Color.Navy
        Me.LabelXWait.BackgroundStyle.BorderRightWidth = 1
        Me.LabelXWait.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Dash
        Me.LabelXWait.BackgroundStyle.BorderTopColor = System.Drawing.Color.Green
        Me.LabelXWait.BackgroundStyle.BorderTopWidth = 1
        Me.LabelXWait.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.LabelXWait.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXWait.ForeColor = System.Drawing.Color.Navy
        Me.LabelXWait.Image = CType(resources.GetObject("LabelXWait.Image"), System.Drawing.Image)
        Me.LabelXWait.Location = New System.Drawing.Point(253, 172)
        Me.LabelXWait.Name = "LabelXWait"
        Me.LabelXWait.Size = New System.Drawing.Size(298, 60)
        Me.LabelXWait.TabIndex = 247
        Me.LabelXWait.Text = "Caricamento dati in corso..."
        Me.LabelXWait.TextAlignment = System.Drawing.StringAlignment.Center
        Me.LabelXWait.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelXWait.Visible = False
        Me.LabelXWait.WordWrap = True
        '
        'ProgressBar_Caricamento
        '
        Me.ProgressBar_Caricamento.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ProgressBar_Caricamento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ProgressBar_Caricamento.ChunkColor = System.Drawing.Color.Green
        Me.ProgressBar_Caricamento.ChunkColor2 = System.Drawing.Color.Green
        Me.ProgressBar_Caricamento.Location = New System.Drawing.Point(253, 234)
        Me.ProgressBar_Caricamento.Name = "ProgressBar_Caricamento"
        Me.ProgressBar_Caricamento.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
        Me.ProgressBar_Caricamento.Size = New System.Drawing.Size(298, 23)
        Me.ProgressBar_Caricamento.Step = 20
        Me.ProgressBar_Caricamento.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ProgressBar_Caricamento.TabIndex = 248
        Me.ProgressBar_Caricamento.Text = "Caricamento in corso ... "
        Me.ProgressBar_Caricamento.TextVisible = True
        Me.ProgressBar_Caricamento.Value = 50
        Me.ProgressBar_Caricamento.Visible = False
        '
        'BgW_Griglia
        '
        Me.BgW_Griglia.WorkerReportsProgress = True
        Me.BgW_Griglia.WorkerSupportsCancellation = True
        '
        'IGCellStyleRicerca
        '
        Me.IGCellStyleRicerca.BackColor = System.Drawing.Color.LightGreen
        Me.IGCellStyleRicerca.EmptyStringAs = EvteRio.Windows.iGridLib.iGEmptyStringAs.DBNull
        Me.IGCellStyleRicerca.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IGCellStyleRicerca.ForeColor = System.Drawing.Color.Black
        Me.IGCellStyleRicerca.ReadOnly = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IGCellStyleRicerca.SingleClickEdit = EvteRio.Windows.iGridLib.iGBool.[False]
        Me.IGCellStyleRicerca.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        '
        'DgvOggetto
        '
        Me.DgvOggetto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvOggetto.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.DgvOggetto.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Solid3D
        Me.DgvOggetto.ContextMenuStrip = Me.CMenuGriglia
        Me.DgvOggetto.DefaultAutoGroupRow.Height = 23
        Me.DgvOggetto.DefaultCol.CellStyle = Me.IGrid1DefaultCellStyle
        Me.DgvOggetto.DefaultCol.ColHdrStyle = Me.IGrid1DefaultColHdrStyle
        Me.DgvOggetto.DefaultRow.Height = 23
        Me.DgvOggetto.DefaultRow.NormalCellHeight = 23
        Me.DgvOggetto.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvOggetto.Footer.BackColor = System.Drawing.Color.LightGreen
        Me.DgvOggetto.Footer.Height = 40
        Me.DgvOggetto.ForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.GroupBox.BackColor = System.Drawing.Color.Gainsboro
        Me.DgvOggetto.GroupBox.ColHdrBorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DgvOggetto.GroupBox.HintBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DgvOggetto.GroupBox.HintForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DgvOggetto.GroupBox.Visible = True
        Me.DgvOggetto.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.DgvOggetto.Header.Height = 25
        Me.DgvOggetto.ImageList = Me.ImageListGriglia
        Me.DgvOggetto.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.ToolBar Or EvteRio.Windows.iGridLib.iGLayoutFlags.[Property]) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.InclFooterToolBar) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.ShowTooltips) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.AllowIntelliMouse) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.AllowPaste), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.DgvOggetto.Location = New System.Drawing.Point(0, 32)
        Me.DgvOggetto.MarginAfterLastCol = 10
        Me.DgvOggetto.MarginAfterLastRow = 10
        Me.DgvOggetto.Name = "DgvOggetto"
        Me.DgvOggetto.PageCapacity = 1000
        Me.DgvOggetto.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.DgvOggetto.RowHeader.VGridLinesStyle = New EvteRio.Windows.iGridLib.iGPenStyle(System.Drawing.SystemColors.ControlDark, 1, System.Drawing.Drawing2D.DashStyle.Solid)
        Me.DgvOggetto.RowHeader.Visible = True
        Me.DgvOggetto.RowHeader.Width = 30
        Me.DgvOggetto.RowMode = True
        Me.DgvOggetto.RowModeHasCurCell = True
        Me.DgvOggetto.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.AllCellsInRowSelected
        Me.DgvOggetto.ScrollBarSettings.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.DgvOggetto.ScrollBarSettings.ImageList = Me.ImageListGriglia
        Me.DgvOggetto.ScrollGroupRows = True
        Me.DgvOggetto.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.DgvOggetto.Size = New System.Drawing.Size(802, 393)
        Me.DgvOggetto.TabIndex = 249
        Me.DgvOggetto.UIStrings.GroupBoxHintText = "Trascina una colonna per effettuare il raggruppamento"
        Me.DgvOggetto.UIStrings.SearchWindowLabelNext = "Precedente"
        Me.DgvOggetto.UIStrings.SearchWindowLabelPrev = "Successivo"
        Me.DgvOggetto.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, EvteRio.Windows.iGridLib.iGActions.ScrollOneUp, 4, "Pagina su", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, EvteRio.Windows.iGridLib.iGActions.ScrollToHome, 0, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, EvteRio.Windows.iGridLib.iGActions.ScrollToLastRow, 1, "Vai All'ultima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Near, EvteRio.Windows.iGridLib.iGActions.ScrollOneDown, 5, "Pagina Giu", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.GroupExpandAll, 2, "Espandi i Reggruppamenti", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Far, EvteRio.Windows.iGridLib.iGActions.GroupCollapseAll, 3, "Collassa i Raggruppamenti", True, Nothing)})
        Me.DgvOggetto.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Show
        '
        'iFilter_Zonario
        '
        Me.iFilter_Zonario.FilterBoxFont = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iFilter_Zonario.ProcessFrozenRows = True
        Me.iFilter_Zonario.ReapplyFilterAfterEditing = True
        Me.iFilter_Zonario.ShowInterfaceTips = True
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.Contains = "Contiene"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.DoesNotContain = "Non Contiene"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.DoesNotEndWith = "Non Termna Con"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.DoesNotEqual = "Non è Uguale a"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.DoesNotStartWith = "Non inizia Per"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.EndsWith = "Termina con"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.Equals = "Uguale "
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.GreaterThan = "Piu Grande"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.GreaterThanOrEqualTo = "Piu Grande o uguale"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.LessThan = "Minore di"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.LessThanOrEqualTo = "Minore o Uguale"
        Me.iFilter_Zonario.UIStrings.CustomFilterOperators.StartsWith = "Inizia Per"
        Me.iFilter_Zonario.UIStrings.FilterToolTip.ShowingAll = "(mostra tutto)"
        Me.iFilter_Zonario.UIStrings.ItemList.AbsentItemAddition = "(Assente)"
        Me.iFilter_Zonario.UIStrings.ItemList.BlankItem = "(Vuoto)"
        Me.iFilter_Zonario.UIStrings.ItemList.CheckBoxChecked = "Selezionato"
        Me.iFilter_Zonario.UIStrings.ItemList.CheckBoxIndeterminate = "Non determinato"
        Me.iFilter_Zonario.UIStrings.ItemList.CheckBoxUnchecked = "non Selezionato"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.ButtonApply = "Applica"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.ButtonCancel = "Cancella"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.CheckBoxSelectAll = "(Seleziona tutto)"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.CheckBoxSelectAllSearchResults = "(Seleziona Tutti gli Elementi di Ricerca)"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.CustomConditionsAllTrue = "Mostra anche gli elementi, se tutte le condizioni di seguito sono vere"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.CustomConditionsAtLeastOneTrue = "Mostra anche gli elementi se almeno una condizione è vera"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.DropDownButtonClear = "&Pulisci"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.DropDownButtonMoreFilters = "Piu Filtri"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.DropDownButtonTools = "&Opzioni"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.FilterBoxCaptionTemplate = "Ricerca Per {0}"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.ItemListHintNext = "Successivo"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.ItemListHintPrev = "Precedente"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemClearColumnFilter = "Pulisci i Filtri di Colonna"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemClearGridFilter = "Pulisci i Filtri in GRiglia"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemKeepAbsentCheckedItems = "Mantieni elementi assenti"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemReapplyFilterAfterEditing = "Riapplica filtro dopo la modifica"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemRestoreGridFilter = "Rest&ore i Filtri nella Griglia ..."
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemSaveGridFilter = "Salva i Filtri nella Griglia"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.MenuItemShowInterfaceTips = "Mostra interfaccia suggerimenti"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.NoItemsAtAll = "Nessun Elemento da Mostrare"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.NoItemsInSearchResults = "Nessun Elemento Meccia con la Ricerca"
        Me.iFilter_Zonario.UIStrings.MainControlsTexts.SearchBoxWatermark = "Ricerca "
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.ButtonCancel = "Annulla le modifiche e chiudi la finestra di dialogo (ESC)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.ButtonOK = "Applica il filtro e chiudi la finestra di dialogo (Invio)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.CustomFilterDatePickerLine2 = "(Fare clic o premere Spazio per selezionare la data)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.CustomFilterOperatorLine2 = "(Clicca o premi Spazio per cambiare)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine1 = "Rimuovi icona"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine2 = "(Fare clic o premere Spazio per rimuovere la condizione)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.DropDownButtonClear = "Cancella i comandi del filtro (Alt + C)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.DropDownButtonMoreFilters = "Aggiungi condizioni personalizzate (Alt + M)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.DropDownButtonTools = "Strumenti Extra (Alt+T)"
        Me.iFilter_Zonario.UIStrings.MainControlsToolTips.ItemListLine1 = "Fai clic o premi Spazio per selezionare/deselezionare"
        '
        'ck_applicaExtraFiltri
        '
        '
        '
        '
        Me.ck_applicaExtraFiltri.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.ck_applicaExtraFiltri.CheckSignSize = New System.Drawing.Size(15, 15)
        Me.ck_applicaExtraFiltri.Font = New System.Drawing.Font("Verdana", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_applicaExtraFiltri.Location = New System.Drawing.Point(3, 3)
        Me.ck_applicaExtraFiltri.Name = "ck_applicaExtraFiltri"
        Me.ck_applicaExtraFiltri.Size = New System.Drawing.Size(259, 23)
        Me.ck_applicaExtraFiltri.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ck_applicaExtraFiltri.TabIndex = 250
        Me.ck_applicaExtraFiltri.TabStop = False
        Me.ck_applicaExtraFiltri.Text = "APPLICA EXTRA FILTRI"
        Me.ck_applicaExtraFiltri.TextColor = System.Drawing.Color.Red
        '
        'cmdMinusFont
        '
        Me.cmdMinusFont.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdMinusFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMinusFont.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdMinusFont.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMinusFont.Image = CType(resources.GetObject("cmdMinusFont.Image"), System.Drawing.Image)
        Me.cmdMinusFont.Location = New System.Drawing.Point(747, 0)
        Me.cmdMinusFont.Name = "cmdMinusFont"
        Me.cmdMinusFont.Size = New System.Drawing.Size(56, 28)
        Me.cmdMinusFont.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdMinusFont.TabIndex = 252
        Me.cmdMinusFont.TextColor = System.Drawing.Color.Green
        '
        'cmdPlusFont
        '
        Me.cmdPlusFont.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdPlusFont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPlusFont.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdPlusFont.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlusFont.Image = CType(resources.GetObject("cmdPlusFont.Image"), System.Drawing.Image)
        Me.cmdPlusFont.Location = New System.Drawing.Point(685, 0)
        Me.cmdPlusFont.Name = "cmdPlusFont"
        Me.cmdPlusFont.Size = New System.Drawing.Size(56, 28)
        Me.cmdPlusFont.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmdPlusFont.TabIndex = 251
        Me.cmdPlusFont.TextColor = System.Drawing.Color.Green
        '
        'UcGriglia
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.cmdMinusFont)
        Me.Controls.Add(Me.cmdPlusFont)
        Me.Controls.Add(Me.ck_applicaExtraFiltri)
        Me.Controls.Add(Me.LabelXWait)
        Me.Controls.Add(Me.ProgressBar_Caricamento)
        Me.Controls.Add(Me.DgvOggetto)
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "UcGriglia"
        Me.Size = New System.Drawing.Size(805, 428)
        Me.CMenuGriglia.ResumeLayout(False)
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageListGriglia As ImageList
    Friend WithEvents CMenuGriglia As ContextMenuStrip
    Friend WithEvents Tx_AggiugiEliminaColonne As ToolStripMenuItem
    Friend WithEvents SEP_Colonne As ToolStripSeparator
    Friend WithEvents Tx_NuovaRiga As ToolStripMenuItem
    Friend WithEvents TX_Cancella As ToolStripMenuItem
    Friend WithEvents TX_Modifica As ToolStripMenuItem
    Friend WithEvents Sep_AddmodCan As ToolStripSeparator
    Private WithEvents Tx_salvaConfigurazione As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents ProgressBar_Caricamento As DevComponents.DotNetBar.Controls.ProgressBarX
    Private WithEvents iGCellStyleDefault As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents BgW_Griglia As System.ComponentModel.BackgroundWorker
    Private WithEvents IGCellStyleRicerca As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents Tx_ResettaGriglia As ToolStripMenuItem
    Friend WithEvents DgvOggetto As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents IGrid1DefaultCellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGrid1DefaultColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid1RowTextColCellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iFilter_Zonario As EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager
    Friend WithEvents TX_Speciale1 As ToolStripMenuItem
    Friend WithEvents TX_Speciale2 As ToolStripMenuItem
    Private WithEvents ck_applicaExtraFiltri As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TX_Speciale3 As ToolStripMenuItem
    Private WithEvents LabelXWait As DevComponents.DotNetBar.LabelX
    Private WithEvents cmdMinusFont As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdPlusFont As DevComponents.DotNetBar.ButtonX
End Class
