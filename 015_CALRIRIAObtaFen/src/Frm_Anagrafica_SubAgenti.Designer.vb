<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Anagrafica_SubAgenti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Anagrafica_SubAgenti))
        Me.ToolStrip = New DevComponents.DotNetBar.Bar()
        Me.TPrimo = New DevComponents.DotNetBar.ButtonItem()
        Me.TPrec = New DevComponents.DotNetBar.ButtonItem()
        Me.TSucc = New DevComponents.DotNetBar.ButtonItem()
        Me.TUltimo = New DevComponents.DotNetBar.ButtonItem()
        Me.L_Move = New DevComponents.DotNetBar.LabelItem()
        Me.Tadd = New DevComponents.DotNetBar.ButtonItem()
        Me.TModifica = New DevComponents.DotNetBar.ButtonItem()
        Me.TCancella = New DevComponents.DotNetBar.ButtonItem()
        Me.TStoricizza = New DevComponents.DotNetBar.ButtonItem()
        Me.Li_ModInsDel = New DevComponents.DotNetBar.LabelItem()
        Me.TSincronizza = New DevComponents.DotNetBar.ButtonItem()
        Me.Tstampa = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.Tminimizza = New DevComponents.DotNetBar.ButtonItem()
        Me.LI_Exit = New DevComponents.DotNetBar.LabelItem()
        Me.TEsci = New DevComponents.DotNetBar.ButtonItem()
        Me.dgvSubAgenti = New EvteRio.Windows.iGridLib.iGrid()
        Me.CMenuDGProp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tx_AggiugiEliminaColonne = New System.Windows.Forms.ToolStripMenuItem()
        Me.SEP_Colonne = New System.Windows.Forms.ToolStripSeparator()
        Me.Tx_NuovaRiga = New System.Windows.Forms.ToolStripMenuItem()
        Me.TX_Modifica = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tx_Cancella = New System.Windows.Forms.ToolStripMenuItem()
        Me.iFilter_Docenti = New EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager()
        Me.WaitForm = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(WaitForm), True, True)
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSubAgenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenuDGProp.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.AccessibleDescription = "Bar1 (ToolStrip)"
        Me.ToolStrip.AccessibleName = "Bar1"
        Me.ToolStrip.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.ToolStrip.AntiAlias = True
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.BarType = DevComponents.DotNetBar.eBarType.MenuBar
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip.DockedBorderStyle = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.ToolStrip.FadeEffect = True
        Me.ToolStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip.ImageSize = DevComponents.DotNetBar.eBarImageSize.Medium
        Me.ToolStrip.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TPrimo, Me.TPrec, Me.TSucc, Me.TUltimo, Me.L_Move, Me.Tadd, Me.TModifica, Me.TCancella, Me.TStoricizza, Me.Li_ModInsDel, Me.TSincronizza, Me.Tstampa, Me.LabelItem1, Me.Tminimizza, Me.LI_Exit, Me.TEsci})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.PaddingBottom = 0
        Me.ToolStrip.PaddingTop = 0
        Me.ToolStrip.SingleLineColor = System.Drawing.Color.Green
        Me.ToolStrip.Size = New System.Drawing.Size(922, 64)
        Me.ToolStrip.Stretch = True
        Me.ToolStrip.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ToolStrip.TabIndex = 81
        Me.ToolStrip.TabNavigation = True
        Me.ToolStrip.TabStop = False
        Me.ToolStrip.ThemeAware = True
        '
        'TPrimo
        '
        Me.TPrimo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.TPrimo.FontBold = True
        Me.TPrimo.ForeColor = System.Drawing.Color.Navy
        Me.TPrimo.HoverImage = CType(resources.GetObject("TPrimo.HoverImage"), System.Drawing.Image)
        Me.TPrimo.Image = CType(resources.GetObject("TPrimo.Image"), System.Drawing.Image)
        Me.TPrimo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TPrimo.Name = "TPrimo"
        Me.TPrimo.Text = "Primo"
        Me.TPrimo.ThemeAware = True
        '
        'TPrec
        '
        Me.TPrec.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.TPrec.ForeColor = System.Drawing.Color.Navy
        Me.TPrec.HoverImage = CType(resources.GetObject("TPrec.HoverImage"), System.Drawing.Image)
        Me.TPrec.Image = CType(resources.GetObject("TPrec.Image"), System.Drawing.Image)
        Me.TPrec.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TPrec.Name = "TPrec"
        Me.TPrec.Text = "Precedente"
        Me.TPrec.ThemeAware = True
        '
        'TSucc
        '
        Me.TSucc.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.TSucc.ForeColor = System.Drawing.Color.Navy
        Me.TSucc.HoverImage = CType(resources.GetObject("TSucc.HoverImage"), System.Drawing.Image)
        Me.TSucc.Image = CType(resources.GetObject("TSucc.Image"), System.Drawing.Image)
        Me.TSucc.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TSucc.Name = "TSucc"
        Me.TSucc.Text = "Successivo"
        Me.TSucc.ThemeAware = True
        '
        'TUltimo
        '
        Me.TUltimo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.TUltimo.FontBold = True
        Me.TUltimo.ForeColor = System.Drawing.Color.Navy
        Me.TUltimo.HoverImage = CType(resources.GetObject("TUltimo.HoverImage"), System.Drawing.Image)
        Me.TUltimo.Image = CType(resources.GetObject("TUltimo.Image"), System.Drawing.Image)
        Me.TUltimo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TUltimo.Name = "TUltimo"
        Me.TUltimo.Text = "Ultimo"
        Me.TUltimo.ThemeAware = True
        '
        'L_Move
        '
        Me.L_Move.BeginGroup = True
        Me.L_Move.Name = "L_Move"
        Me.L_Move.ThemeAware = True
        '
        'Tadd
        '
        Me.Tadd.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.Tadd.ForeColor = System.Drawing.Color.DarkGreen
        Me.Tadd.HoverImage = CType(resources.GetObject("Tadd.HoverImage"), System.Drawing.Image)
        Me.Tadd.Image = CType(resources.GetObject("Tadd.Image"), System.Drawing.Image)
        Me.Tadd.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Tadd.Name = "Tadd"
        Me.Tadd.Text = "Nuovo"
        Me.Tadd.ThemeAware = True
        '
        'TModifica
        '
        Me.TModifica.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.TModifica.ForeColor = System.Drawing.Color.Navy
        Me.TModifica.HoverImage = CType(resources.GetObject("TModifica.HoverImage"), System.Drawing.Image)
        Me.TModifica.Image = CType(resources.GetObject("TModifica.Image"), System.Drawing.Image)
        Me.TModifica.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TModifica.Name = "TModifica"
        Me.TModifica.Text = "Modifica"
        Me.TModifica.ThemeAware = True
        '
        'TCancella
        '
        Me.TCancella.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.TCancella.Enabled = False
        Me.TCancella.ForeColor = System.Drawing.Color.Maroon
        Me.TCancella.HoverImage = CType(resources.GetObject("TCancella.HoverImage"), System.Drawing.Image)
        Me.TCancella.Image = CType(resources.GetObject("TCancella.Image"), System.Drawing.Image)
        Me.TCancella.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TCancella.Name = "TCancella"
        Me.TCancella.Text = "Cancella"
        Me.TCancella.ThemeAware = True
        '
        'TStoricizza
        '
        Me.TStoricizza.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.TStoricizza.FontBold = True
        Me.TStoricizza.ForeColor = System.Drawing.Color.Maroon
        Me.TStoricizza.HoverImage = CType(resources.GetObject("TStoricizza.HoverImage"), System.Drawing.Image)
        Me.TStoricizza.Image = CType(resources.GetObject("TStoricizza.Image"), System.Drawing.Image)
        Me.TStoricizza.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TStoricizza.Name = "TStoricizza"
        Me.TStoricizza.Tag = "STORICIZZA"
        Me.TStoricizza.Text = "Storicizza"
        Me.TStoricizza.ThemeAware = True
        '
        'Li_ModInsDel
        '
        Me.Li_ModInsDel.BeginGroup = True
        Me.Li_ModInsDel.Name = "Li_ModInsDel"
        Me.Li_ModInsDel.ThemeAware = True
        '
        'TSincronizza
        '
        Me.TSincronizza.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.TSincronizza.FontBold = True
        Me.TSincronizza.ForeColor = System.Drawing.Color.DarkOrange
        Me.TSincronizza.HoverImage = CType(resources.GetObject("TSincronizza.HoverImage"), System.Drawing.Image)
        Me.TSincronizza.Image = CType(resources.GetObject("TSincronizza.Image"), System.Drawing.Image)
        Me.TSincronizza.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TSincronizza.Name = "TSincronizza"
        Me.TSincronizza.Text = "Sicronizza"
        Me.TSincronizza.ThemeAware = True
        Me.TSincronizza.Tooltip = "Sincronizza Con Base di Dati Remota"
        Me.TSincronizza.Visible = False
        '
        'Tstampa
        '
        Me.Tstampa.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.Tstampa.ForeColor = System.Drawing.Color.Navy
        Me.Tstampa.HoverImage = CType(resources.GetObject("Tstampa.HoverImage"), System.Drawing.Image)
        Me.Tstampa.Image = CType(resources.GetObject("Tstampa.Image"), System.Drawing.Image)
        Me.Tstampa.ImagePaddingVertical = 2
        Me.Tstampa.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Tstampa.Name = "Tstampa"
        Me.Tstampa.Text = "Stampa"
        Me.Tstampa.ThemeAware = True
        '
        'LabelItem1
        '
        Me.LabelItem1.BeginGroup = True
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.ThemeAware = True
        '
        'Tminimizza
        '
        Me.Tminimizza.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.Tminimizza.FontBold = True
        Me.Tminimizza.ForeColor = System.Drawing.Color.DarkOrange
        Me.Tminimizza.Image = CType(resources.GetObject("Tminimizza.Image"), System.Drawing.Image)
        Me.Tminimizza.ImagePaddingVertical = 2
        Me.Tminimizza.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Tminimizza.Name = "Tminimizza"
        Me.Tminimizza.Text = "Minimizza"
        Me.Tminimizza.ThemeAware = True
        '
        'LI_Exit
        '
        Me.LI_Exit.BeginGroup = True
        Me.LI_Exit.Name = "LI_Exit"
        Me.LI_Exit.ThemeAware = True
        '
        'TEsci
        '
        Me.TEsci.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.TextOnlyAlways
        Me.TEsci.FontBold = True
        Me.TEsci.ForeColor = System.Drawing.Color.Red
        Me.TEsci.HoverImage = CType(resources.GetObject("TEsci.HoverImage"), System.Drawing.Image)
        Me.TEsci.Image = CType(resources.GetObject("TEsci.Image"), System.Drawing.Image)
        Me.TEsci.ImagePaddingVertical = 2
        Me.TEsci.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TEsci.Name = "TEsci"
        Me.TEsci.Text = "Esci"
        Me.TEsci.ThemeAware = True
        '
        'dgvSubAgenti
        '
        Me.dgvSubAgenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvSubAgenti.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvSubAgenti.BackColorEvenRows = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvSubAgenti.BackColorOddRows = System.Drawing.Color.White
        Me.dgvSubAgenti.BackgroundImage = CType(resources.GetObject("dgvSubAgenti.BackgroundImage"), System.Drawing.Image)
        Me.dgvSubAgenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.dgvSubAgenti.BorderColor = System.Drawing.Color.Green
        Me.dgvSubAgenti.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.FixedSingle
        Me.dgvSubAgenti.ContextMenuStrip = Me.CMenuDGProp
        Me.dgvSubAgenti.DefaultAutoGroupRow.Expanded = False
        Me.dgvSubAgenti.DefaultAutoGroupRow.Height = 21
        Me.dgvSubAgenti.DefaultRow.Height = 21
        Me.dgvSubAgenti.DefaultRow.NormalCellHeight = 21
        Me.dgvSubAgenti.Font = New System.Drawing.Font("Verdana", 7.8!)
        Me.dgvSubAgenti.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvSubAgenti.Header.Height = 22
        Me.dgvSubAgenti.LayoutObject.Flags = EvteRio.Windows.iGridLib.iGLayoutFlags.VerticalScrollBar Or EvteRio.Windows.iGridLib.iGLayoutFlags.HorizontalScrollBar Or EvteRio.Windows.iGridLib.iGLayoutFlags.Rows Or EvteRio.Windows.iGridLib.iGLayoutFlags.Cells Or EvteRio.Windows.iGridLib.iGLayoutFlags.RowTree
        Me.dgvSubAgenti.Location = New System.Drawing.Point(3, 71)
        Me.dgvSubAgenti.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvSubAgenti.Name = "dgvSubAgenti"
        Me.dgvSubAgenti.ReadOnly = True
        Me.dgvSubAgenti.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2010
        Me.dgvSubAgenti.RowHeader.Visible = True
        Me.dgvSubAgenti.RowHeader.Width = 30
        Me.dgvSubAgenti.RowMode = True
        Me.dgvSubAgenti.RowModeHasCurCell = True
        Me.dgvSubAgenti.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.FullSelectionCandidateCell
        Me.dgvSubAgenti.ScrollGroupRows = True
        Me.dgvSubAgenti.SearchAsType.Mode = EvteRio.Windows.iGridLib.iGSearchAsTypeMode.Filter
        Me.dgvSubAgenti.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgvSubAgenti.SelCellsForeColor = System.Drawing.Color.Navy
        Me.dgvSubAgenti.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.dgvSubAgenti.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dgvSubAgenti.SelRowsForeColor = System.Drawing.Color.Navy
        Me.dgvSubAgenti.Size = New System.Drawing.Size(919, 396)
        Me.dgvSubAgenti.TabIndex = 172
        Me.dgvSubAgenti.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.dgvSubAgenti.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.dgvSubAgenti.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.dgvSubAgenti.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Top, EvteRio.Windows.iGridLib.iGActions.ScrollToPrevRow, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.Top, EvteRio.Windows.iGridLib.iGActions.ScrollToNextRow, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.dgvSubAgenti.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'CMenuDGProp
        '
        Me.CMenuDGProp.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMenuDGProp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tx_AggiugiEliminaColonne, Me.SEP_Colonne, Me.Tx_NuovaRiga, Me.TX_Modifica, Me.ToolStripMenuItem2, Me.Tx_Cancella})
        Me.CMenuDGProp.Name = "CMenuCampiDataGrid"
        Me.CMenuDGProp.Size = New System.Drawing.Size(253, 120)
        '
        'Tx_AggiugiEliminaColonne
        '
        Me.Tx_AggiugiEliminaColonne.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tx_AggiugiEliminaColonne.ForeColor = System.Drawing.Color.Navy
        Me.Tx_AggiugiEliminaColonne.Image = CType(resources.GetObject("Tx_AggiugiEliminaColonne.Image"), System.Drawing.Image)
        Me.Tx_AggiugiEliminaColonne.Name = "Tx_AggiugiEliminaColonne"
        Me.Tx_AggiugiEliminaColonne.Size = New System.Drawing.Size(252, 26)
        Me.Tx_AggiugiEliminaColonne.Text = "Aggiungi/Elimina campi "
        '
        'SEP_Colonne
        '
        Me.SEP_Colonne.Name = "SEP_Colonne"
        Me.SEP_Colonne.Size = New System.Drawing.Size(249, 6)
        '
        'Tx_NuovaRiga
        '
        Me.Tx_NuovaRiga.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tx_NuovaRiga.ForeColor = System.Drawing.Color.Green
        Me.Tx_NuovaRiga.Image = CType(resources.GetObject("Tx_NuovaRiga.Image"), System.Drawing.Image)
        Me.Tx_NuovaRiga.Name = "Tx_NuovaRiga"
        Me.Tx_NuovaRiga.Size = New System.Drawing.Size(252, 26)
        Me.Tx_NuovaRiga.Text = "Nuovo"
        '
        'TX_Modifica
        '
        Me.TX_Modifica.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TX_Modifica.ForeColor = System.Drawing.Color.Navy
        Me.TX_Modifica.Image = CType(resources.GetObject("TX_Modifica.Image"), System.Drawing.Image)
        Me.TX_Modifica.Name = "TX_Modifica"
        Me.TX_Modifica.Size = New System.Drawing.Size(252, 26)
        Me.TX_Modifica.Text = "Modifica "
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(249, 6)
        '
        'Tx_Cancella
        '
        Me.Tx_Cancella.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Tx_Cancella.ForeColor = System.Drawing.Color.Red
        Me.Tx_Cancella.Image = CType(resources.GetObject("Tx_Cancella.Image"), System.Drawing.Image)
        Me.Tx_Cancella.Name = "Tx_Cancella"
        Me.Tx_Cancella.Size = New System.Drawing.Size(252, 26)
        Me.Tx_Cancella.Text = "Cancella"
        '
        'iFilter_Docenti
        '
        Me.iFilter_Docenti.FilterBoxFont = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iFilter_Docenti.Grid = Me.dgvSubAgenti
        Me.iFilter_Docenti.ProcessFrozenRows = True
        Me.iFilter_Docenti.ReapplyFilterAfterEditing = True
        Me.iFilter_Docenti.ShowInterfaceTips = True
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.Contains = "Contiene"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.DoesNotContain = "Non Contiene"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.DoesNotEndWith = "Non Termna Con"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.DoesNotEqual = "Non è Uguale a"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.DoesNotStartWith = "Non inizia Per"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.EndsWith = "Termina con"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.Equals = "Uguale "
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.GreaterThan = "Piu Grande"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.GreaterThanOrEqualTo = "Piu Grande o uguale"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.LessThan = "Minore di"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.LessThanOrEqualTo = "Minore o Uguale"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.StartsWith = "Inizia Per"
        Me.iFilter_Docenti.UIStrings.FilterToolTip.ShowingAll = "(mostra tutto)"
        Me.iFilter_Docenti.UIStrings.ItemList.AbsentItemAddition = "(Assente)"
        Me.iFilter_Docenti.UIStrings.ItemList.BlankItem = "(Vuoto)"
        Me.iFilter_Docenti.UIStrings.ItemList.CheckBoxChecked = "Selezionato"
        Me.iFilter_Docenti.UIStrings.ItemList.CheckBoxIndeterminate = "Non determinato"
        Me.iFilter_Docenti.UIStrings.ItemList.CheckBoxUnchecked = "non Selezionato"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.ButtonApply = "Applica"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.ButtonCancel = "Cancella"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.CheckBoxSelectAll = "(Seleziona tutto)"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.CheckBoxSelectAllSearchResults = "(Seleziona Tutti gli Elementi di Ricerca)"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.CustomConditionsAllTrue = "Mostra anche gli elementi, se tutte le condizioni di seguito sono vere"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.CustomConditionsAtLeastOneTrue = "Mostra anche gli elementi se almeno una condizione è vera"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.DropDownButtonClear = "&Pulisci"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.DropDownButtonMoreFilters = "Piu Filtri"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.DropDownButtonTools = "&Opzioni"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.FilterBoxCaptionTemplate = "Ricerca Per {0}"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.ItemListHintNext = "Successivo"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.ItemListHintPrev = "Precedente"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.MenuItemClearColumnFilter = "Pulisci i Filtri di Colonna"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.MenuItemClearGridFilter = "Pulisci i Filtri in GRiglia"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.MenuItemKeepAbsentCheckedItems = "Mantieni elementi assenti"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.MenuItemReapplyFilterAfterEditing = "Riapplica filtro dopo la modifica"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.MenuItemRestoreGridFilter = "Rest&ore i Filtri nella Griglia ..."
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.MenuItemSaveGridFilter = "Salva i Filtri nella Griglia"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.MenuItemShowInterfaceTips = "Mostra interfaccia suggerimenti"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.NoItemsAtAll = "Nessun Elemento da Mostrare"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.NoItemsInSearchResults = "Nessun Elemento Meccia con la Ricerca"
        Me.iFilter_Docenti.UIStrings.MainControlsTexts.SearchBoxWatermark = "Ricerca "
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.ButtonCancel = "Annulla le modifiche e chiudi la finestra di dialogo (ESC)"
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.ButtonOK = "Applica il filtro e chiudi la finestra di dialogo (Invio)"
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.CustomFilterDatePickerLine2 = "(Fare clic o premere Spazio per selezionare la data)"
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.CustomFilterOperatorLine2 = "(Clicca o premi Spazio per cambiare)"
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine1 = "Rimuovi icona"
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine2 = "(Fare clic o premere Spazio per rimuovere la condizione)"
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.DropDownButtonClear = "Cancella i comandi del filtro (Alt + C)"
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.DropDownButtonMoreFilters = "Aggiungi condizioni personalizzate (Alt + M)"
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.DropDownButtonTools = "Strumenti Extra (Alt+T)"
        Me.iFilter_Docenti.UIStrings.MainControlsToolTips.ItemListLine1 = "Fai clic o premi Spazio per selezionare/deselezionare"
        '
        'WaitForm
        '
        Me.WaitForm.ClosingDelay = 500
        '
        'Frm_Anagrafica_SubAgenti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(922, 467)
        Me.Controls.Add(Me.dgvSubAgenti)
        Me.Controls.Add(Me.ToolStrip)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Anagrafica_SubAgenti"
        Me.Text = "Anagrafica Sub Agenti"
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSubAgenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenuDGProp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip As DevComponents.DotNetBar.Bar
    Friend WithEvents TPrimo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TPrec As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TSucc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TUltimo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents L_Move As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Tadd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TModifica As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TCancella As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Li_ModInsDel As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TSincronizza As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Tstampa As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Tminimizza As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LI_Exit As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TEsci As DevComponents.DotNetBar.ButtonItem
    Private WithEvents dgvSubAgenti As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents CMenuDGProp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Tx_AggiugiEliminaColonne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SEP_Colonne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tx_NuovaRiga As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TX_Modifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tx_Cancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TStoricizza As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents iFilter_Docenti As EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager
    Friend WithEvents WaitForm As DevExpress.XtraSplashScreen.SplashScreenManager
End Class
