<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPlessi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPlessi))
        Me.DgvOggetto = New EvteRio.Windows.iGridLib.iGrid()
        Me.Ribon_statusStrip = New DevComponents.DotNetBar.RibbonBar()
        Me.StatusNumero = New DevComponents.DotNetBar.LabelItem()
        Me.lbl_UtenteRuolo = New DevComponents.DotNetBar.LabelItem()
        Me.barSolutionExplorer = New DevComponents.DotNetBar.Bar()
        Me.ToolStrip = New DevComponents.DotNetBar.Bar()
        Me.TPrimo = New DevComponents.DotNetBar.ButtonItem()
        Me.TPrec = New DevComponents.DotNetBar.ButtonItem()
        Me.TSucc = New DevComponents.DotNetBar.ButtonItem()
        Me.TUltimo = New DevComponents.DotNetBar.ButtonItem()
        Me.L_Move = New DevComponents.DotNetBar.LabelItem()
        Me.Li_ModInsDel = New DevComponents.DotNetBar.LabelItem()
        Me.TModifica = New DevComponents.DotNetBar.ButtonItem()
        Me.Tadd = New DevComponents.DotNetBar.ButtonItem()
        Me.Tminimizza = New DevComponents.DotNetBar.ButtonItem()
        Me.LI_Exit = New DevComponents.DotNetBar.LabelItem()
        Me.TEsci = New DevComponents.DotNetBar.ButtonItem()
        Me.iFilter_Docenti = New EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager()
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barSolutionExplorer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DgvOggetto
        '
        Me.DgvOggetto.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.DgvOggetto.BackColorEvenRows = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DgvOggetto.BackColorOddRows = System.Drawing.Color.White
        Me.DgvOggetto.BackgroundImage = CType(resources.GetObject("DgvOggetto.BackgroundImage"), System.Drawing.Image)
        Me.DgvOggetto.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DgvOggetto.BorderColor = System.Drawing.Color.Green
        Me.DgvOggetto.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.ThreeD
        Me.DgvOggetto.DefaultAutoGroupRow.Expanded = False
        Me.DgvOggetto.DefaultAutoGroupRow.Height = 27
        Me.DgvOggetto.DefaultRow.Height = 27
        Me.DgvOggetto.DefaultRow.NormalCellHeight = 27
        Me.DgvOggetto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvOggetto.Font = New System.Drawing.Font("Tahoma", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.DgvOggetto.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.DgvOggetto.Header.Height = 28
        Me.DgvOggetto.LayoutObject.Flags = CType(119, EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.DgvOggetto.Location = New System.Drawing.Point(0, 70)
        Me.DgvOggetto.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvOggetto.Name = "DgvOggetto"
        Me.DgvOggetto.ReadOnly = True
        Me.DgvOggetto.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Office2007
        Me.DgvOggetto.RowHeader.Visible = True
        Me.DgvOggetto.RowHeader.Width = 30
        Me.DgvOggetto.RowMode = True
        Me.DgvOggetto.RowModeHasCurCell = True
        Me.DgvOggetto.ScrollGroupRows = True
        Me.DgvOggetto.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvOggetto.SelCellsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.DgvOggetto.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvOggetto.SelRowsForeColor = System.Drawing.Color.Navy
        Me.DgvOggetto.Size = New System.Drawing.Size(1169, 449)
        Me.DgvOggetto.TabIndex = 91
        Me.DgvOggetto.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.DgvOggetto.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.DgvOggetto.UIStrings.SearchWindowLabelPrev = "Precedente"
        Me.DgvOggetto.VScrollBar.CustomButtons.AddRange(New EvteRio.Windows.iGridLib.iGScrollBarCustomButton() {New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.TopLeft, EvteRio.Windows.iGridLib.iGActions.ActionMoveFirst, -1, "Vai Alla Prima Riga", True, Nothing), New EvteRio.Windows.iGridLib.iGScrollBarCustomButton(EvteRio.Windows.iGridLib.iGScrollBarCustomButtonAlign.TopLeft, EvteRio.Windows.iGridLib.iGActions.ActionMoveLast, -1, "Vai All'ultima Riga", True, Nothing)})
        Me.DgvOggetto.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Always
        '
        'Ribon_statusStrip
        '
        Me.Ribon_statusStrip.AutoOverflowEnabled = True
        Me.Ribon_statusStrip.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribon_statusStrip.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribon_statusStrip.ContainerControlProcessDialogKey = True
        Me.Ribon_statusStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Ribon_statusStrip.DragDropSupport = True
        Me.Ribon_statusStrip.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StatusNumero, Me.lbl_UtenteRuolo})
        Me.Ribon_statusStrip.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Ribon_statusStrip.Location = New System.Drawing.Point(0, 519)
        Me.Ribon_statusStrip.Name = "Ribon_statusStrip"
        Me.Ribon_statusStrip.Size = New System.Drawing.Size(1169, 38)
        Me.Ribon_statusStrip.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.Ribon_statusStrip.TabIndex = 86
        Me.Ribon_statusStrip.Text = "..."
        Me.Ribon_statusStrip.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribon_statusStrip.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribon_statusStrip.TitleVisible = False
        '
        'StatusNumero
        '
        Me.StatusNumero.ContainerNewLineAfter = True
        Me.StatusNumero.DividerStyle = True
        Me.StatusNumero.Font = New System.Drawing.Font("Tahoma", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusNumero.ForeColor = System.Drawing.Color.DarkGreen
        Me.StatusNumero.Image = CType(resources.GetObject("StatusNumero.Image"), System.Drawing.Image)
        Me.StatusNumero.Name = "StatusNumero"
        Me.StatusNumero.Text = "Numero Articoli : "
        Me.StatusNumero.Width = 250
        Me.StatusNumero.WordWrap = True
        '
        'lbl_UtenteRuolo
        '
        Me.lbl_UtenteRuolo.BeginGroup = True
        Me.lbl_UtenteRuolo.Name = "lbl_UtenteRuolo"
        '
        'barSolutionExplorer
        '
        Me.barSolutionExplorer.DockSide = DevComponents.DotNetBar.eDockSide.Top
        Me.barSolutionExplorer.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.barSolutionExplorer.Location = New System.Drawing.Point(3, 0)
        Me.barSolutionExplorer.Name = "barSolutionExplorer"
        Me.barSolutionExplorer.Size = New System.Drawing.Size(36, 25)
        Me.barSolutionExplorer.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.barSolutionExplorer.TabIndex = 0
        Me.barSolutionExplorer.TabStop = False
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
        Me.ToolStrip.DockedBorderStyle = DevComponents.DotNetBar.eBorderType.Etched
        Me.ToolStrip.FadeEffect = True
        Me.ToolStrip.Font = New System.Drawing.Font("Segoe UI", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip.ImageSize = DevComponents.DotNetBar.eBarImageSize.Small
        Me.ToolStrip.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TPrimo, Me.TPrec, Me.TSucc, Me.TUltimo, Me.L_Move, Me.Li_ModInsDel, Me.Tminimizza, Me.LI_Exit, Me.TEsci})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.SingleLineColor = System.Drawing.Color.Green
        Me.ToolStrip.Size = New System.Drawing.Size(1169, 70)
        Me.ToolStrip.Stretch = True
        Me.ToolStrip.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ToolStrip.TabIndex = 85
        Me.ToolStrip.TabNavigation = True
        Me.ToolStrip.TabStop = False
        Me.ToolStrip.ThemeAware = True
        '
        'TPrimo
        '
        Me.TPrimo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TPrimo.FontBold = True
        Me.TPrimo.ForeColor = System.Drawing.Color.Navy
        Me.TPrimo.Image = CType(resources.GetObject("TPrimo.Image"), System.Drawing.Image)
        Me.TPrimo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TPrimo.Name = "TPrimo"
        Me.TPrimo.Text = "Primo"
        Me.TPrimo.ThemeAware = True
        '
        'TPrec
        '
        Me.TPrec.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TPrec.ForeColor = System.Drawing.Color.Navy
        Me.TPrec.Image = CType(resources.GetObject("TPrec.Image"), System.Drawing.Image)
        Me.TPrec.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TPrec.Name = "TPrec"
        Me.TPrec.Text = "Precedente"
        Me.TPrec.ThemeAware = True
        '
        'TSucc
        '
        Me.TSucc.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TSucc.ForeColor = System.Drawing.Color.Navy
        Me.TSucc.Image = CType(resources.GetObject("TSucc.Image"), System.Drawing.Image)
        Me.TSucc.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TSucc.Name = "TSucc"
        Me.TSucc.Text = "Successivo"
        Me.TSucc.ThemeAware = True
        '
        'TUltimo
        '
        Me.TUltimo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TUltimo.FontBold = True
        Me.TUltimo.ForeColor = System.Drawing.Color.Navy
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
        'Li_ModInsDel
        '
        Me.Li_ModInsDel.BeginGroup = True
        Me.Li_ModInsDel.Name = "Li_ModInsDel"
        Me.Li_ModInsDel.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TModifica})
        Me.Li_ModInsDel.ThemeAware = True
        '
        'TModifica
        '
        Me.TModifica.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TModifica.ForeColor = System.Drawing.Color.Navy
        Me.TModifica.Image = CType(resources.GetObject("TModifica.Image"), System.Drawing.Image)
        Me.TModifica.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TModifica.Name = "TModifica"
        Me.TModifica.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Tadd})
        Me.TModifica.Text = "Modifica"
        Me.TModifica.ThemeAware = True
        '
        'Tadd
        '
        Me.Tadd.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Tadd.ForeColor = System.Drawing.Color.Navy
        Me.Tadd.Image = CType(resources.GetObject("Tadd.Image"), System.Drawing.Image)
        Me.Tadd.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Tadd.Name = "Tadd"
        Me.Tadd.Text = "Nuovo"
        Me.Tadd.ThemeAware = True
        '
        'Tminimizza
        '
        Me.Tminimizza.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Tminimizza.FontBold = True
        Me.Tminimizza.ForeColor = System.Drawing.Color.DarkOrange
        Me.Tminimizza.Image = CType(resources.GetObject("Tminimizza.Image"), System.Drawing.Image)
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
        Me.TEsci.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TEsci.FontBold = True
        Me.TEsci.ForeColor = System.Drawing.Color.Red
        Me.TEsci.HoverImage = CType(resources.GetObject("TEsci.HoverImage"), System.Drawing.Image)
        Me.TEsci.Image = CType(resources.GetObject("TEsci.Image"), System.Drawing.Image)
        Me.TEsci.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TEsci.Name = "TEsci"
        Me.TEsci.Text = "Esci"
        Me.TEsci.ThemeAware = True
        '
        'iFilter_Docenti
        '
        Me.iFilter_Docenti.FilterBoxFont = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iFilter_Docenti.Grid = Me.DgvOggetto
        Me.iFilter_Docenti.ProcessFrozenRows = True
        Me.iFilter_Docenti.ReapplyFilterAfterEditing = True
        Me.iFilter_Docenti.ShowInterfaceTips = True
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.Contains = "Contiene"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.DoesNotContain = "Non Contiene"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.DoesNotEndWith = "Non Termna Con"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.DoesNotEqual = "Non è Uguale a"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.DoesNotStartWith = "Non inizia Per"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.EndsWith = "Termina con"
        Me.iFilter_Docenti.UIStrings.CustomFilterOperators.[Equals] = "Uguale "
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
        'FrmPlessi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1169, 557)
        Me.Controls.Add(Me.DgvOggetto)
        Me.Controls.Add(Me.Ribon_statusStrip)
        Me.Controls.Add(Me.ToolStrip)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "FrmPlessi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmSediScolastiche"
        CType(Me.DgvOggetto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barSolutionExplorer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents DgvOggetto As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents dSolutionProperties As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents dSolutionExplorer As DevComponents.DotNetBar.DockContainerItem
    Friend WithEvents Ribon_statusStrip As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents StatusNumero As DevComponents.DotNetBar.LabelItem
    Friend WithEvents lbl_UtenteRuolo As DevComponents.DotNetBar.LabelItem
    Friend WithEvents barSolutionExplorer As DevComponents.DotNetBar.Bar
    Friend WithEvents ToolStrip As DevComponents.DotNetBar.Bar
    Friend WithEvents TPrimo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TPrec As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TSucc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TUltimo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents L_Move As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Li_ModInsDel As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TModifica As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Tadd As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Tminimizza As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LI_Exit As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TEsci As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents iFilter_Docenti As EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager
End Class
