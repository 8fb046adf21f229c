Imports DevExpress.XtraSplashScreen
Imports CALRIRIA.STRUTTURE

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Anagrafica_Docenti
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Anagrafica_Docenti))
        Me.ToolStrip = New DevComponents.DotNetBar.Bar()
        Me.L_Move = New DevComponents.DotNetBar.LabelItem()
        Me.Tadd = New DevComponents.DotNetBar.ButtonItem()
        Me.TModifica = New DevComponents.DotNetBar.ButtonItem()
        Me.TSgancia = New DevComponents.DotNetBar.ButtonItem()
        Me.TCancella = New DevComponents.DotNetBar.ButtonItem()
        Me.Li_ModInsDel = New DevComponents.DotNetBar.LabelItem()
        Me.TSincronizza = New DevComponents.DotNetBar.ButtonItem()
        Me.Tstampa = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.Tminimizza = New DevComponents.DotNetBar.ButtonItem()
        Me.LI_Exit = New DevComponents.DotNetBar.LabelItem()
        Me.TEsci = New DevComponents.DotNetBar.ButtonItem()
        Me.TAB_Control = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.uGrigliaDocenti = New CALRIRIA.GRIGLIA.uc.ucGriglia()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.DgvIstituti = New EvteRio.Windows.iGridLib.iGrid()
        Me.CMenuDGProp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tx_AggiugiEliminaColonne = New System.Windows.Forms.ToolStripMenuItem()
        Me.SEP_Colonne = New System.Windows.Forms.ToolStripSeparator()
        Me.Tx_NuovaRiga = New System.Windows.Forms.ToolStripMenuItem()
        Me.TX_Modifica = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel_docenteSELEZIONATO = New DevComponents.DotNetBar.PanelEx()
        Me.LabelXUsoAnrpe = New DevComponents.DotNetBar.LabelX()
        Me.Label_Docente_SELEZIONATO = New DevComponents.DotNetBar.LabelX()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.ImageListGriglia = New System.Windows.Forms.ImageList(Me.components)
        Me.iFilter_Docenti = New EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager()
        Me.ifilterIstituti = New EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager()
        Me.WaitManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.CALRIRIA.ObtaFen.WaitForm), True, True)
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAB_Control, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TAB_Control.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.DgvIstituti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenuDGProp.SuspendLayout()
        Me.Panel_docenteSELEZIONATO.SuspendLayout()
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
        Me.ToolStrip.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.L_Move, Me.Tadd, Me.TModifica, Me.TSgancia, Me.TCancella, Me.Li_ModInsDel, Me.TSincronizza, Me.Tstampa, Me.LabelItem1, Me.Tminimizza, Me.LI_Exit, Me.TEsci})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Margin = New System.Windows.Forms.Padding(4)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.PaddingBottom = 0
        Me.ToolStrip.PaddingTop = 0
        Me.ToolStrip.SingleLineColor = System.Drawing.Color.Green
        Me.ToolStrip.Size = New System.Drawing.Size(1006, 64)
        Me.ToolStrip.Stretch = True
        Me.ToolStrip.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ToolStrip.TabIndex = 80
        Me.ToolStrip.TabNavigation = True
        Me.ToolStrip.TabStop = False
        Me.ToolStrip.ThemeAware = True
        '
        'L_Move
        '
        Me.L_Move.BeginGroup = True
        Me.L_Move.Name = "L_Move"
        Me.L_Move.ThemeAware = True
        '
        'Tadd
        '
        Me.Tadd.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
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
        Me.TModifica.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TModifica.ForeColor = System.Drawing.Color.Navy
        Me.TModifica.HoverImage = CType(resources.GetObject("TModifica.HoverImage"), System.Drawing.Image)
        Me.TModifica.Image = CType(resources.GetObject("TModifica.Image"), System.Drawing.Image)
        Me.TModifica.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TModifica.Name = "TModifica"
        Me.TModifica.Text = "Modifica"
        Me.TModifica.ThemeAware = True
        '
        'TSgancia
        '
        Me.TSgancia.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TSgancia.Enabled = False
        Me.TSgancia.ForeColor = System.Drawing.Color.Maroon
        Me.TSgancia.HoverImage = CType(resources.GetObject("TSgancia.HoverImage"), System.Drawing.Image)
        Me.TSgancia.Image = CType(resources.GetObject("TSgancia.Image"), System.Drawing.Image)
        Me.TSgancia.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TSgancia.Name = "TSgancia"
        Me.TSgancia.Text = "Disconnetti"
        Me.TSgancia.ThemeAware = True
        '
        'TCancella
        '
        Me.TCancella.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TCancella.ForeColor = System.Drawing.Color.Maroon
        Me.TCancella.HoverImage = CType(resources.GetObject("TCancella.HoverImage"), System.Drawing.Image)
        Me.TCancella.Image = CType(resources.GetObject("TCancella.Image"), System.Drawing.Image)
        Me.TCancella.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TCancella.Name = "TCancella"
        Me.TCancella.Text = "Cancella"
        Me.TCancella.ThemeAware = True
        '
        'Li_ModInsDel
        '
        Me.Li_ModInsDel.BeginGroup = True
        Me.Li_ModInsDel.Name = "Li_ModInsDel"
        Me.Li_ModInsDel.ThemeAware = True
        '
        'TSincronizza
        '
        Me.TSincronizza.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.TSincronizza.FontBold = True
        Me.TSincronizza.ForeColor = System.Drawing.Color.DarkOrange
        Me.TSincronizza.HoverImage = CType(resources.GetObject("TSincronizza.HoverImage"), System.Drawing.Image)
        Me.TSincronizza.Image = CType(resources.GetObject("TSincronizza.Image"), System.Drawing.Image)
        Me.TSincronizza.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.TSincronizza.Name = "TSincronizza"
        Me.TSincronizza.Text = "Aggiorna"
        Me.TSincronizza.ThemeAware = True
        Me.TSincronizza.Tooltip = "Effettua Consegna "
        '
        'Tstampa
        '
        Me.Tstampa.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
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
        Me.Tminimizza.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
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
        Me.TEsci.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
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
        'TAB_Control
        '
        Me.TAB_Control.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TAB_Control.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.TAB_Control.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.TAB_Control.ControlBox.MenuBox.Name = ""
        Me.TAB_Control.ControlBox.Name = ""
        Me.TAB_Control.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.TAB_Control.ControlBox.MenuBox, Me.TAB_Control.ControlBox.CloseBox})
        Me.TAB_Control.Controls.Add(Me.SuperTabControlPanel1)
        Me.TAB_Control.Controls.Add(Me.SuperTabControlPanel2)
        Me.TAB_Control.ForeColor = System.Drawing.Color.Black
        Me.TAB_Control.Location = New System.Drawing.Point(2, 71)
        Me.TAB_Control.Name = "TAB_Control"
        Me.TAB_Control.ReorderTabsEnabled = True
        Me.TAB_Control.SelectedTabFont = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        Me.TAB_Control.SelectedTabIndex = 0
        Me.TAB_Control.Size = New System.Drawing.Size(998, 484)
        Me.TAB_Control.TabFont = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAB_Control.TabIndex = 81
        Me.TAB_Control.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.TAB_Control.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.VisualStudio2008Document
        Me.TAB_Control.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.uGrigliaDocenti)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 38)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(998, 446)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'uGrigliaDocenti
        '
        Me.uGrigliaDocenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uGrigliaDocenti.GetObjList = Nothing
        Me.uGrigliaDocenti.GetStatoRigaInModifica = False
        Me.uGrigliaDocenti.Location = New System.Drawing.Point(0, 0)
        Me.uGrigliaDocenti.Name = "uGrigliaDocenti"
        Me.uGrigliaDocenti.SetGrigliaEditabile = False
        Me.uGrigliaDocenti.SetisInizializzataGriglia = False
        Me.uGrigliaDocenti.SetRigheCancellate = 0
        Me.uGrigliaDocenti.SetRigheModificate = 0
        Me.uGrigliaDocenti.SetStringaFiltriAttiviGrid = ""
        Me.uGrigliaDocenti.SetTipoSelezione = False
        Me.uGrigliaDocenti.SetVisibilitaNavigator = False
        Me.uGrigliaDocenti.Size = New System.Drawing.Size(998, 446)
        Me.uGrigliaDocenti.TabIndex = 0
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Image = CType(resources.GetObject("SuperTabItem1.Image"), System.Drawing.Image)
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "Docenti"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.DgvIstituti)
        Me.SuperTabControlPanel2.Controls.Add(Me.Panel_docenteSELEZIONATO)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 38)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(998, 446)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'DgvIstituti
        '
        Me.DgvIstituti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DgvIstituti.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvIstituti.BackColorEvenRows = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DgvIstituti.BackColorOddRows = System.Drawing.Color.White
        Me.DgvIstituti.BackgroundImage = CType(resources.GetObject("DgvIstituti.BackgroundImage"), System.Drawing.Image)
        Me.DgvIstituti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.DgvIstituti.BorderColor = System.Drawing.Color.Green
        Me.DgvIstituti.BorderStyle = EvteRio.Windows.iGridLib.iGBorderStyle.Flat3D
        Me.DgvIstituti.ContextMenuStrip = Me.CMenuDGProp
        '
        '
        '
        Me.DgvIstituti.DefaultAutoGroupRow.Expanded = False
        Me.DgvIstituti.DefaultAutoGroupRow.Height = 21
        Me.DgvIstituti.DefaultRow.Height = 21
        Me.DgvIstituti.DefaultRow.NormalCellHeight = 21
        Me.DgvIstituti.Font = New System.Drawing.Font("Verdana", 7.8!)
        '
        '
        '
        Me.DgvIstituti.Header.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvIstituti.Header.Height = 22
        Me.DgvIstituti.LayoutObject.Flags = CType((((((EvteRio.Windows.iGridLib.iGLayoutFlags.ColMoving Or EvteRio.Windows.iGridLib.iGLayoutFlags.ColResizing) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.ColStretching) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.HeaderDragDrop) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.AutoGroupExpanding) _
            Or EvteRio.Windows.iGridLib.iGLayoutFlags.AutoGroupReordering), EvteRio.Windows.iGridLib.iGLayoutFlags)
        Me.DgvIstituti.Location = New System.Drawing.Point(2, 57)
        Me.DgvIstituti.Margin = New System.Windows.Forms.Padding(4)
        Me.DgvIstituti.Name = "DgvIstituti"
        Me.DgvIstituti.ReadOnly = True
        '
        '
        '
        Me.DgvIstituti.RowHeader.Appearance = EvteRio.Windows.iGridLib.iGControlPaintAppearance.Flat
        Me.DgvIstituti.RowHeader.Visible = True
        Me.DgvIstituti.RowHeader.Width = 30
        Me.DgvIstituti.RowMode = True
        Me.DgvIstituti.RowModeHasCurCell = True
        Me.DgvIstituti.RowSelectionInCellMode = EvteRio.Windows.iGridLib.iGRowSelectionInCellModeTypes.BothCheckBoxColumnsAndCheckBoxCells
        Me.DgvIstituti.ScrollGroupRows = True
        Me.DgvIstituti.SelCellsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvIstituti.SelCellsForeColor = System.Drawing.Color.Navy
        Me.DgvIstituti.SelectionMode = EvteRio.Windows.iGridLib.iGSelectionMode.MultiExtended
        Me.DgvIstituti.SelRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DgvIstituti.SelRowsForeColor = System.Drawing.Color.Navy
        Me.DgvIstituti.Size = New System.Drawing.Size(990, 385)
        Me.DgvIstituti.TabIndex = 172
        Me.DgvIstituti.UIStrings.GroupBoxHintText = "Trascina qui il titolo di una colonna per ottenere un raggruppamento"
        Me.DgvIstituti.UIStrings.SearchWindowLabelNext = "Prossimo"
        Me.DgvIstituti.UIStrings.SearchWindowLabelPrev = "Precedente"
        '
        '
        '
        Me.DgvIstituti.VScrollBar.Visibility = EvteRio.Windows.iGridLib.iGScrollBarVisibility.Never
        '
        'CMenuDGProp
        '
        Me.CMenuDGProp.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.CMenuDGProp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tx_AggiugiEliminaColonne, Me.SEP_Colonne, Me.Tx_NuovaRiga, Me.TX_Modifica, Me.ToolStripMenuItem2})
        Me.CMenuDGProp.Name = "CMenuCampiDataGrid"
        Me.CMenuDGProp.Size = New System.Drawing.Size(253, 94)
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
        'Panel_docenteSELEZIONATO
        '
        Me.Panel_docenteSELEZIONATO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_docenteSELEZIONATO.CanvasColor = System.Drawing.SystemColors.Control
        Me.Panel_docenteSELEZIONATO.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.Panel_docenteSELEZIONATO.Controls.Add(Me.LabelXUsoAnrpe)
        Me.Panel_docenteSELEZIONATO.Controls.Add(Me.Label_Docente_SELEZIONATO)
        Me.Panel_docenteSELEZIONATO.DisabledBackColor = System.Drawing.Color.Empty
        Me.Panel_docenteSELEZIONATO.Location = New System.Drawing.Point(3, 3)
        Me.Panel_docenteSELEZIONATO.Name = "Panel_docenteSELEZIONATO"
        Me.Panel_docenteSELEZIONATO.Size = New System.Drawing.Size(992, 51)
        Me.Panel_docenteSELEZIONATO.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.Panel_docenteSELEZIONATO.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.Panel_docenteSELEZIONATO.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.Panel_docenteSELEZIONATO.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.Panel_docenteSELEZIONATO.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.Panel_docenteSELEZIONATO.Style.GradientAngle = 90
        Me.Panel_docenteSELEZIONATO.TabIndex = 0
        '
        'LabelXUsoAnrpe
        '
        Me.LabelXUsoAnrpe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelXUsoAnrpe.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelXUsoAnrpe.BackgroundStyle.BorderRightColor = System.Drawing.Color.Red
        Me.LabelXUsoAnrpe.BackgroundStyle.BorderRightWidth = 1
        Me.LabelXUsoAnrpe.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelXUsoAnrpe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXUsoAnrpe.Image = CType(resources.GetObject("LabelXUsoAnrpe.Image"), System.Drawing.Image)
        Me.LabelXUsoAnrpe.Location = New System.Drawing.Point(826, 3)
        Me.LabelXUsoAnrpe.Name = "LabelXUsoAnrpe"
        Me.LabelXUsoAnrpe.Size = New System.Drawing.Size(163, 43)
        Me.LabelXUsoAnrpe.TabIndex = 173
        Me.LabelXUsoAnrpe.Text = "<b><font color =""red"">Nessun Docente Selezionato</font></b>"
        Me.LabelXUsoAnrpe.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'Label_Docente_SELEZIONATO
        '
        Me.Label_Docente_SELEZIONATO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.Label_Docente_SELEZIONATO.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_Docente_SELEZIONATO.BackgroundStyle.BorderRightColor = System.Drawing.Color.Red
        Me.Label_Docente_SELEZIONATO.BackgroundStyle.BorderRightWidth = 1
        Me.Label_Docente_SELEZIONATO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_Docente_SELEZIONATO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Docente_SELEZIONATO.Image = CType(resources.GetObject("Label_Docente_SELEZIONATO.Image"), System.Drawing.Image)
        Me.Label_Docente_SELEZIONATO.Location = New System.Drawing.Point(4, 4)
        Me.Label_Docente_SELEZIONATO.Name = "Label_Docente_SELEZIONATO"
        Me.Label_Docente_SELEZIONATO.Size = New System.Drawing.Size(804, 43)
        Me.Label_Docente_SELEZIONATO.TabIndex = 0
        Me.Label_Docente_SELEZIONATO.Text = "<b><font color =""red"">Nessun Docente Selezionato</font></b>"
        Me.Label_Docente_SELEZIONATO.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Image = CType(resources.GetObject("SuperTabItem2.Image"), System.Drawing.Image)
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Istituti"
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
        'iFilter_Docenti
        '
        Me.iFilter_Docenti.FilterBoxFont = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.iFilter_Docenti.ProcessFrozenRows = True
        Me.iFilter_Docenti.ReapplyFilterAfterEditing = True
        Me.iFilter_Docenti.ShowInterfaceTips = True
        '
        '
        '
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
        '
        '
        '
        Me.iFilter_Docenti.UIStrings.FilterToolTip.ShowingAll = "(mostra tutto)"
        '
        '
        '
        Me.iFilter_Docenti.UIStrings.ItemList.AbsentItemAddition = "(Assente)"
        Me.iFilter_Docenti.UIStrings.ItemList.BlankItem = "(Vuoto)"
        Me.iFilter_Docenti.UIStrings.ItemList.CheckBoxChecked = "Selezionato"
        Me.iFilter_Docenti.UIStrings.ItemList.CheckBoxIndeterminate = "Non determinato"
        Me.iFilter_Docenti.UIStrings.ItemList.CheckBoxUnchecked = "non Selezionato"
        '
        '
        '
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
        '
        '
        '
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
        'ifilterIstituti
        '
        Me.ifilterIstituti.FilterBoxFont = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ifilterIstituti.Grid = Me.DgvIstituti
        Me.ifilterIstituti.ProcessFrozenRows = True
        Me.ifilterIstituti.ReapplyFilterAfterEditing = True
        Me.ifilterIstituti.ShowInterfaceTips = True
        '
        '
        '
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.Contains = "Contiene"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.DoesNotContain = "Non Contiene"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.DoesNotEndWith = "Non Termina Con"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.DoesNotEqual = "Non è Uguale a"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.DoesNotStartWith = "Non inizia Per"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.EndsWith = "Termina con"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.Equals = "Uguale "
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.GreaterThan = "Piu Grande"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.GreaterThanOrEqualTo = "Piu Grande o uguale"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.LessThan = "Minore di"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.LessThanOrEqualTo = "Minore o Uguale"
        Me.ifilterIstituti.UIStrings.CustomFilterOperators.StartsWith = "Inizia Per"
        '
        '
        '
        Me.ifilterIstituti.UIStrings.FilterToolTip.ShowingAll = "(mostra tutto)"
        '
        '
        '
        Me.ifilterIstituti.UIStrings.ItemList.AbsentItemAddition = "(Assente)"
        Me.ifilterIstituti.UIStrings.ItemList.BlankItem = "(Vuoto)"
        Me.ifilterIstituti.UIStrings.ItemList.CheckBoxChecked = "Selezionato"
        Me.ifilterIstituti.UIStrings.ItemList.CheckBoxIndeterminate = "Non determinato"
        Me.ifilterIstituti.UIStrings.ItemList.CheckBoxUnchecked = "non Selezionato"
        '
        '
        '
        Me.ifilterIstituti.UIStrings.MainControlsTexts.ButtonApply = "Applica"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.ButtonCancel = "Cancella"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.CheckBoxSelectAll = "(Seleziona tutto)"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.CheckBoxSelectAllSearchResults = "(Seleziona Tutti gli Elementi di Ricerca)"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.CustomConditionsAllTrue = "Mostra anche gli elementi, se tutte le condizioni di seguito sono vere"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.CustomConditionsAtLeastOneTrue = "Mostra anche gli elementi se almeno una condizione è vera"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.DropDownButtonClear = "&Pulisci"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.DropDownButtonMoreFilters = "Piu Filtri"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.DropDownButtonTools = "&Opzioni"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.FilterBoxCaptionTemplate = "Ricerca Per {0}"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.ItemListHintNext = "Successivo"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.ItemListHintPrev = "Precedente"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.MenuItemClearColumnFilter = "Pulisci i Filtri di Colonna"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.MenuItemClearGridFilter = "Pulisci i Filtri in GRiglia"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.MenuItemKeepAbsentCheckedItems = "Mantieni elementi assenti"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.MenuItemReapplyFilterAfterEditing = "Riapplica filtro dopo la modifica"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.MenuItemRestoreGridFilter = "Rest&ore i Filtri nella Griglia ..."
        Me.ifilterIstituti.UIStrings.MainControlsTexts.MenuItemSaveGridFilter = "Salva i Filtri nella Griglia"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.MenuItemShowInterfaceTips = "Mostra interfaccia suggerimenti"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.NoItemsAtAll = "Nessun Elemento da Mostrare"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.NoItemsInSearchResults = "Nessun Elemento Meccia con la Ricerca"
        Me.ifilterIstituti.UIStrings.MainControlsTexts.SearchBoxWatermark = "Ricerca "
        '
        '
        '
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.ButtonCancel = "Annulla le modifiche e chiudi la finestra di dialogo (ESC)"
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.ButtonOK = "Applica il filtro e chiudi la finestra di dialogo (Invio)"
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.CustomFilterDatePickerLine2 = "(Fare clic o premere Spazio per selezionare la data)"
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.CustomFilterOperatorLine2 = "(Clicca o premi Spazio per cambiare)"
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine1 = "Rimuovi icona"
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.CustomFilterRemoveIconLine2 = "(Fare clic o premere Spazio per rimuovere la condizione)"
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.DropDownButtonClear = "Cancella i comandi del filtro (Alt + C)"
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.DropDownButtonMoreFilters = "Aggiungi condizioni personalizzate (Alt + M)"
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.DropDownButtonTools = "Strumenti Extra (Alt+T)"
        Me.ifilterIstituti.UIStrings.MainControlsToolTips.ItemListLine1 = "Fai clic o premi Spazio per selezionare/deselezionare"
        '
        'WaitManager
        '
        Me.WaitManager.ClosingDelay = 500
        '
        'Frm_Anagrafica_Docenti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1006, 554)
        Me.ControlBox = False
        Me.Controls.Add(Me.TAB_Control)
        Me.Controls.Add(Me.ToolStrip)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Anagrafica_Docenti"
        Me.Text = "Anagrafica Docenti"
        CType(Me.ToolStrip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAB_Control, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TAB_Control.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.DgvIstituti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenuDGProp.ResumeLayout(False)
        Me.Panel_docenteSELEZIONATO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStrip As DevComponents.DotNetBar.Bar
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
    Friend WithEvents TAB_Control As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents CMenuDGProp As ContextMenuStrip
    Friend WithEvents Tx_AggiugiEliminaColonne As ToolStripMenuItem
    Friend WithEvents SEP_Colonne As ToolStripSeparator
    Friend WithEvents Tx_NuovaRiga As ToolStripMenuItem
    Friend WithEvents TX_Modifica As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents Panel_docenteSELEZIONATO As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label_Docente_SELEZIONATO As DevComponents.DotNetBar.LabelX
    Private WithEvents DgvIstituti As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents iFilter_Docenti As EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager
    Friend WithEvents ifilterIstituti As EvteRio.Windows.iGridLib.Filtering.iGAutoFilterManager
    Friend WithEvents ImageListGriglia As ImageList
    Friend WithEvents TSgancia As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelXUsoAnrpe As DevComponents.DotNetBar.LabelX
    Friend WithEvents WaitManager As SplashScreenManager
    Friend WithEvents uGrigliaDocenti As GRIGLIA.uc.ucGriglia
End Class
