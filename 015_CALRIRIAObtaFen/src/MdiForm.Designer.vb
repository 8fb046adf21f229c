Partial Class MdiForm
    Inherits DevComponents.DotNetBar.RibbonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MdiForm))
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.RControlMain = New DevComponents.DotNetBar.RibbonControl()
        Me.Ribbon_PanelAdozioni = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar_Adozioni = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_ado_VisualizzaAdozioni = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_ado_VisualizzaAdozioni_V2 = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_ado_Sincronizza = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel9 = New DevComponents.DotNetBar.RibbonPanel()
        Me.Panel_Stampe = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_Stampe_Statiche_MAMM = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar2 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Stampe_FogliScuola = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Stampe_Pervenute_E_Non = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Stampe_Statiche_Adozionali = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.Ribon_ArchiviBase = New DevComponents.DotNetBar.RibbonPanel()
        Me.Panel_ArchBase_AnagrafichelIBRI = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_ARCBASE_LibriDiTesto = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Anag_SubAgenti = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel_ArchBase_AnagraficheISTITUTO = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_ARCBASE_SEDISCOLATICHE = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel_ArchBase_AnagraficheAlnerel = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_AGENZIE = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_SOCI = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_EDITORI = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_DOCENTI = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel3 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RB_Ordini = New DevComponents.DotNetBar.RibbonBar()
        Me.Ribbon_Bar_Prenotazioni = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_Prenotazioni_Lista = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Ordini_Lista = New DevComponents.DotNetBar.ButtonItem()
        Me.Label_Vuoti = New DevComponents.DotNetBar.LabelItem()
        Me.RibbonPanel7 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RB_Annagrafiche = New DevComponents.DotNetBar.RibbonBar()
        Me.Ribbon_Strumenti = New DevComponents.DotNetBar.RibbonPanel()
        Me.Panel_Strumenti_Assistenza = New DevComponents.DotNetBar.RibbonBar()
        Me.Brn_Assistenza_SE = New DevComponents.DotNetBar.ButtonItem()
        Me.Brn_Assistenza_CalriRia = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel_Strumenti_Settings = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_Stru_SchedaAziendale = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Stru_Backup = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem()
        Me.Brn_Scarica_Archivi = New DevComponents.DotNetBar.ButtonItem()
        Me.Brn_Settaggi_RecuperaDati = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel_Magazzino = New DevComponents.DotNetBar.RibbonPanel()
        Me.Panel_Mag_articoli = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_MAGAZZINO_CategoriaArticoli = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_MAGAZZINO_ARTICOLI = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel_Mag_ArcBase = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_MAGAZZINO_TipoDocumento = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_MAGAZZINO_AnagrafeMagazzino = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel_MAG_MOVIMENTI = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_MAGAZZINO_carico = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_MAGAZZINO_Scarico = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_MAGAZZINO_ElencoDocumeenti = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel5 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonPanel6 = New DevComponents.DotNetBar.RibbonPanel()
        Me.Panel_SubAgenti = New DevComponents.DotNetBar.RibbonPanel()
        Me.Bi_Azioni_annoSuccessivo = New DevComponents.DotNetBar.RibbonBar()
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_SUBAGENTE_AnnoSuccessivo = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel_SubAgente_Stampe = New DevComponents.DotNetBar.RibbonBar()
        Me.Bi_Azioni_Provvigioni_stampe = New DevComponents.DotNetBar.ButtonItem()
        Me.Panel_SubAgente_Azioni = New DevComponents.DotNetBar.RibbonBar()
        Me.bi_Anagrafica_SubAgente = New DevComponents.DotNetBar.ButtonItem()
        Me.Bi_sub_Agente = New DevComponents.DotNetBar.ButtonItem()
        Me.Bi_Azioni_Provvigioni = New DevComponents.DotNetBar.ButtonItem()
        Me.Tab_archiviBase = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Tab_SubAgenti = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Tab_Adozioni = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Tab_Stampe = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Tab_Ordini = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Tab_Statistiche = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Tab_Aanagrafiche = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Tab_Magazzino = New DevComponents.DotNetBar.RibbonTabItem()
        Me.Tab_Strumenti = New DevComponents.DotNetBar.RibbonTabItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_ATTENZIONE = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Home = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_DASHBOARD = New DevComponents.DotNetBar.ButtonItem()
        Me.Ribon_statusStrip = New DevComponents.DotNetBar.RibbonBar()
        Me.PAllamAdozioni = New System.Windows.Forms.PictureBox()
        Me.Label_SYNCROGIADA = New DevComponents.DotNetBar.LabelX()
        Me.Sw_SYNCROGaltadex = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.P_ImageAzienda = New System.Windows.Forms.PictureBox()
        Me.ControlContainerItem1 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.TUtente = New DevComponents.DotNetBar.LabelItem()
        Me.TRuolo = New DevComponents.DotNetBar.LabelItem()
        Me.TSocio = New DevComponents.DotNetBar.LabelItem()
        Me.TServer = New DevComponents.DotNetBar.LabelItem()
        Me.TDataBase = New DevComponents.DotNetBar.LabelItem()
        Me.TAnnoSociale = New DevComponents.DotNetBar.LabelItem()
        Me.TConnessione = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem5 = New DevComponents.DotNetBar.LabelItem()
        Me.TGestioneAgenti = New DevComponents.DotNetBar.LabelItem()
        Me.Label_messaggio = New DevComponents.DotNetBar.LabelX()
        Me.PAlert = New System.Windows.Forms.PictureBox()
        Me.ProgressBar_Caricamento = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.ControlContainerItem2 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.TimercontrolliRemoti = New System.Windows.Forms.Timer(Me.components)
        Me.BI_Associazioni = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Cooperativa = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Socio = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.BI_Vettori = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Autisti = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.BI_Clienti = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Fornitori = New DevComponents.DotNetBar.ButtonItem()
        Me.BI_Venditori = New DevComponents.DotNetBar.ButtonItem()
        Me.Li_Anagrafiche_Agenti = New DevComponents.DotNetBar.LabelItem()
        Me.Bi_Agenti = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.WorkerCheckremoto = New System.ComponentModel.BackgroundWorker()
        Me.ImgConnessione = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.PanelAlarm = New DevComponents.DotNetBar.ExpandablePanel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.ProgressBar_stato = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.ImgNotification = New System.Windows.Forms.ImageList(Me.components)
        Me.WorkerAdozioni = New System.ComponentModel.BackgroundWorker()
        Me.TimerAdozioni = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Voice = New DevComponents.DotNetBar.LabelItem()
        Me.lbl_RuoloServer = New DevComponents.DotNetBar.LabelItem()
        Me.Label_alarmAdozioni = New DevComponents.DotNetBar.LabelX()
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.PanelDashBoard = New DevComponents.DotNetBar.ExpandablePanel()
        Me.panel_Vuoti = New System.Windows.Forms.Panel()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.label_PercentualiPlessiNUM = New DevComponents.DotNetBar.LabelX()
        Me.label_totPlessiPervenuteNUM = New DevComponents.DotNetBar.LabelX()
        Me.label_totPlessiNUM = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.panel_Scuole = New System.Windows.Forms.Panel()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.label_PercentualiScuoleNUM = New DevComponents.DotNetBar.LabelX()
        Me.label_totScuolePervenuteNUM = New DevComponents.DotNetBar.LabelX()
        Me.label_totScuoleNUM = New DevComponents.DotNetBar.LabelX()
        Me.label_PercentualiScuole = New DevComponents.DotNetBar.LabelX()
        Me.label_totScuolePervenute = New DevComponents.DotNetBar.LabelX()
        Me.label_totScuole = New DevComponents.DotNetBar.LabelX()
        Me.FolderToSave = New System.Windows.Forms.FolderBrowserDialog()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.RControlMain.SuspendLayout()
        Me.Ribbon_PanelAdozioni.SuspendLayout()
        Me.RibbonPanel9.SuspendLayout()
        Me.Panel_Stampe.SuspendLayout()
        Me.Ribon_ArchiviBase.SuspendLayout()
        Me.RibbonPanel3.SuspendLayout()
        Me.RB_Ordini.SuspendLayout()
        Me.RibbonPanel7.SuspendLayout()
        Me.Ribbon_Strumenti.SuspendLayout()
        Me.Panel_Magazzino.SuspendLayout()
        Me.RibbonPanel6.SuspendLayout()
        Me.Panel_SubAgenti.SuspendLayout()
        Me.Ribon_statusStrip.SuspendLayout()
        CType(Me.PAllamAdozioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_ImageAzienda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAlarm.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDashBoard.SuspendLayout()
        Me.panel_Vuoti.SuspendLayout()
        Me.panel_Scuole.SuspendLayout()
        Me.SuspendLayout()
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.Silver
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Metro
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.Green)
        '
        'RControlMain
        '
        Me.RControlMain.BackColor = System.Drawing.Color.White
        Me.RControlMain.BackgroundStyle.BackgroundImagePosition = CType(6, DevComponents.DotNetBar.eStyleBackgroundImage)
        Me.RControlMain.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RControlMain.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Green
        Me.RControlMain.BackgroundStyle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.RControlMain.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RControlMain.CanCustomize = False
        Me.RControlMain.CaptionVisible = True
        Me.RControlMain.Controls.Add(Me.Ribbon_Strumenti)
        Me.RControlMain.Controls.Add(Me.Ribbon_PanelAdozioni)
        Me.RControlMain.Controls.Add(Me.RibbonPanel9)
        Me.RControlMain.Controls.Add(Me.Ribon_ArchiviBase)
        Me.RControlMain.Controls.Add(Me.RibbonPanel3)
        Me.RControlMain.Controls.Add(Me.RibbonPanel7)
        Me.RControlMain.Controls.Add(Me.Panel_Magazzino)
        Me.RControlMain.Controls.Add(Me.RibbonPanel5)
        Me.RControlMain.Controls.Add(Me.RibbonPanel6)
        Me.RControlMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.RControlMain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RControlMain.ForeColor = System.Drawing.Color.Navy
        Me.RControlMain.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Tab_archiviBase, Me.Tab_SubAgenti, Me.Tab_Adozioni, Me.Tab_Stampe, Me.Tab_Ordini, Me.Tab_Statistiche, Me.Tab_Aanagrafiche, Me.Tab_Magazzino, Me.Tab_Strumenti})
        Me.RControlMain.KeyTipsFont = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RControlMain.Location = New System.Drawing.Point(5, 1)
        Me.RControlMain.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.RControlMain.Name = "RControlMain"
        Me.RControlMain.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1, Me.BI_ATTENZIONE, Me.BI_Home, Me.BI_DASHBOARD})
        Me.RControlMain.RibbonStripFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RControlMain.Size = New System.Drawing.Size(1272, 143)
        Me.RControlMain.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RControlMain.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.RControlMain.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.RControlMain.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.RControlMain.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.RControlMain.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.RControlMain.SystemText.QatDialogAddButton = "&Add >>"
        Me.RControlMain.SystemText.QatDialogCancelButton = "Cancel"
        Me.RControlMain.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.RControlMain.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.RControlMain.SystemText.QatDialogOkButton = "OK"
        Me.RControlMain.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.RControlMain.SystemText.QatDialogRemoveButton = "&Remove"
        Me.RControlMain.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.RControlMain.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.RControlMain.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.RControlMain.TabGroupHeight = 14
        Me.RControlMain.TabGroupsVisible = True
        Me.RControlMain.TabIndex = 10
        Me.RControlMain.Visible = False
        '
        'Ribbon_PanelAdozioni
        '
        Me.Ribbon_PanelAdozioni.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ribbon_PanelAdozioni.Controls.Add(Me.RibbonBar_Adozioni)
        Me.Ribbon_PanelAdozioni.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ribbon_PanelAdozioni.Location = New System.Drawing.Point(0, 57)
        Me.Ribbon_PanelAdozioni.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ribbon_PanelAdozioni.Name = "Ribbon_PanelAdozioni"
        Me.Ribbon_PanelAdozioni.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.Ribbon_PanelAdozioni.Size = New System.Drawing.Size(1272, 86)
        '
        '
        '
        Me.Ribbon_PanelAdozioni.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribbon_PanelAdozioni.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribbon_PanelAdozioni.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribbon_PanelAdozioni.TabIndex = 1
        Me.Ribbon_PanelAdozioni.Visible = False
        '
        'RibbonBar_Adozioni
        '
        Me.RibbonBar_Adozioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RibbonBar_Adozioni.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar_Adozioni.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar_Adozioni.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar_Adozioni.ContainerControlProcessDialogKey = True
        Me.RibbonBar_Adozioni.DragDropSupport = True
        Me.RibbonBar_Adozioni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonBar_Adozioni.ForeColor = System.Drawing.Color.Green
        Me.RibbonBar_Adozioni.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_ado_VisualizzaAdozioni, Me.BI_ado_VisualizzaAdozioni_V2, Me.BI_ado_Sincronizza})
        Me.RibbonBar_Adozioni.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar_Adozioni.Location = New System.Drawing.Point(3, 3)
        Me.RibbonBar_Adozioni.Name = "RibbonBar_Adozioni"
        Me.RibbonBar_Adozioni.Size = New System.Drawing.Size(590, 83)
        Me.RibbonBar_Adozioni.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar_Adozioni.TabIndex = 3
        Me.RibbonBar_Adozioni.Text = "Adozioni"
        '
        '
        '
        Me.RibbonBar_Adozioni.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RibbonBar_Adozioni.TitleStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonBar_Adozioni.TitleStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonBar_Adozioni.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonBar_Adozioni.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.RibbonBar_Adozioni.TitleStyle.BorderTopWidth = 1
        Me.RibbonBar_Adozioni.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar_Adozioni.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonBar_Adozioni.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RibbonBar_Adozioni.TitleStyle.TextColor = System.Drawing.Color.Green
        Me.RibbonBar_Adozioni.TitleStyle.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.RibbonBar_Adozioni.TitleStyle.TextShadowColorSchemePart = CType(6, DevComponents.DotNetBar.eColorSchemePart)
        '
        '
        '
        Me.RibbonBar_Adozioni.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_ado_VisualizzaAdozioni
        '
        Me.BI_ado_VisualizzaAdozioni.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_ado_VisualizzaAdozioni.HotFontUnderline = True
        Me.BI_ado_VisualizzaAdozioni.HotForeColor = System.Drawing.Color.Navy
        Me.BI_ado_VisualizzaAdozioni.HoverImage = CType(resources.GetObject("BI_ado_VisualizzaAdozioni.HoverImage"), System.Drawing.Image)
        Me.BI_ado_VisualizzaAdozioni.Image = CType(resources.GetObject("BI_ado_VisualizzaAdozioni.Image"), System.Drawing.Image)
        Me.BI_ado_VisualizzaAdozioni.ImagePaddingHorizontal = 15
        Me.BI_ado_VisualizzaAdozioni.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_ado_VisualizzaAdozioni.Name = "BI_ado_VisualizzaAdozioni"
        Me.BI_ado_VisualizzaAdozioni.PopupAnimation = CType(5, DevComponents.DotNetBar.ePopupAnimation)
        Me.BI_ado_VisualizzaAdozioni.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem8})
        Me.BI_ado_VisualizzaAdozioni.Text = "Visualizza/Stampa"
        '
        'ButtonItem8
        '
        Me.ButtonItem8.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem8.HotFontUnderline = True
        Me.ButtonItem8.HotForeColor = System.Drawing.Color.Navy
        Me.ButtonItem8.HoverImage = CType(resources.GetObject("ButtonItem8.HoverImage"), System.Drawing.Image)
        Me.ButtonItem8.Image = CType(resources.GetObject("ButtonItem8.Image"), System.Drawing.Image)
        Me.ButtonItem8.ImagePaddingHorizontal = 15
        Me.ButtonItem8.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.PopupAnimation = CType(5, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem8.Text = "Visualizza/Stampa"
        '
        'BI_ado_VisualizzaAdozioni_V2
        '
        Me.BI_ado_VisualizzaAdozioni_V2.HotFontBold = True
        Me.BI_ado_VisualizzaAdozioni_V2.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_ado_VisualizzaAdozioni_V2.Image = CType(resources.GetObject("BI_ado_VisualizzaAdozioni_V2.Image"), System.Drawing.Image)
        Me.BI_ado_VisualizzaAdozioni_V2.ImagePaddingHorizontal = 55
        Me.BI_ado_VisualizzaAdozioni_V2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_ado_VisualizzaAdozioni_V2.Name = "BI_ado_VisualizzaAdozioni_V2"
        Me.BI_ado_VisualizzaAdozioni_V2.SubItemsExpandWidth = 14
        Me.BI_ado_VisualizzaAdozioni_V2.Text = "Analisi x Agenzia"
        '
        'BI_ado_Sincronizza
        '
        Me.BI_ado_Sincronizza.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_ado_Sincronizza.HotFontBold = True
        Me.BI_ado_Sincronizza.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_ado_Sincronizza.Image = CType(resources.GetObject("BI_ado_Sincronizza.Image"), System.Drawing.Image)
        Me.BI_ado_Sincronizza.ImagePaddingHorizontal = 55
        Me.BI_ado_Sincronizza.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_ado_Sincronizza.Name = "BI_ado_Sincronizza"
        Me.BI_ado_Sincronizza.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem9})
        Me.BI_ado_Sincronizza.Text = "Sincronizza Dati"
        Me.BI_ado_Sincronizza.Tooltip = "Clicca per soncronizzare i Dati adozionali dal Server Remoto"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "ButtonItem9"
        '
        'RibbonPanel9
        '
        Me.RibbonPanel9.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanel9.Controls.Add(Me.Panel_Stampe)
        Me.RibbonPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel9.Location = New System.Drawing.Point(0, 57)
        Me.RibbonPanel9.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.RibbonPanel9.Name = "RibbonPanel9"
        Me.RibbonPanel9.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.RibbonPanel9.Size = New System.Drawing.Size(1272, 86)
        '
        '
        '
        Me.RibbonPanel9.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel9.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel9.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel9.TabIndex = 10
        Me.RibbonPanel9.Visible = False
        '
        'Panel_Stampe
        '
        Me.Panel_Stampe.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_Stampe.Controls.Add(Me.RibbonBar3)
        Me.Panel_Stampe.Controls.Add(Me.RibbonBar2)
        Me.Panel_Stampe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Stampe.Location = New System.Drawing.Point(5, 0)
        Me.Panel_Stampe.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel_Stampe.Name = "Panel_Stampe"
        Me.Panel_Stampe.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.Panel_Stampe.Size = New System.Drawing.Size(1262, 84)
        '
        '
        '
        Me.Panel_Stampe.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_Stampe.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_Stampe.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Stampe.TabIndex = 10
        '
        'RibbonBar3
        '
        Me.RibbonBar3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RibbonBar3.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar3.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar3.ContainerControlProcessDialogKey = True
        Me.RibbonBar3.DragDropSupport = True
        Me.RibbonBar3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonBar3.ForeColor = System.Drawing.Color.Green
        Me.RibbonBar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_Stampe_Statiche_MAMM})
        Me.RibbonBar3.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar3.Location = New System.Drawing.Point(717, 3)
        Me.RibbonBar3.Name = "RibbonBar3"
        Me.RibbonBar3.Size = New System.Drawing.Size(385, 81)
        Me.RibbonBar3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar3.TabIndex = 23
        Me.RibbonBar3.Text = "Cambi"
        '
        '
        '
        Me.RibbonBar3.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RibbonBar3.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonBar3.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.RibbonBar3.TitleStyle.BorderTopWidth = 1
        Me.RibbonBar3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar3.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.RibbonBar3.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RibbonBar3.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.RibbonBar3.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_Stampe_Statiche_MAMM
        '
        Me.BI_Stampe_Statiche_MAMM.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_Stampe_Statiche_MAMM.HotFontUnderline = True
        Me.BI_Stampe_Statiche_MAMM.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_Stampe_Statiche_MAMM.HoverImage = CType(resources.GetObject("BI_Stampe_Statiche_MAMM.HoverImage"), System.Drawing.Image)
        Me.BI_Stampe_Statiche_MAMM.Image = CType(resources.GetObject("BI_Stampe_Statiche_MAMM.Image"), System.Drawing.Image)
        Me.BI_Stampe_Statiche_MAMM.ImagePaddingHorizontal = 290
        Me.BI_Stampe_Statiche_MAMM.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Stampe_Statiche_MAMM.Name = "BI_Stampe_Statiche_MAMM"
        Me.BI_Stampe_Statiche_MAMM.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_Stampe_Statiche_MAMM.Text = "TRIENNI Scuole Medie e Adozioni x Anno 1° Adoz."
        '
        'RibbonBar2
        '
        Me.RibbonBar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RibbonBar2.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar2.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.ContainerControlProcessDialogKey = True
        Me.RibbonBar2.DragDropSupport = True
        Me.RibbonBar2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RibbonBar2.ForeColor = System.Drawing.Color.Green
        Me.RibbonBar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem12, Me.BI_Stampe_FogliScuola, Me.BI_Stampe_Pervenute_E_Non, Me.BI_Stampe_Statiche_Adozionali})
        Me.RibbonBar2.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar2.Location = New System.Drawing.Point(3, 3)
        Me.RibbonBar2.Name = "RibbonBar2"
        Me.RibbonBar2.Size = New System.Drawing.Size(708, 81)
        Me.RibbonBar2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonBar2.TabIndex = 3
        Me.RibbonBar2.Text = "Stampe"
        '
        '
        '
        Me.RibbonBar2.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RibbonBar2.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonBar2.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.RibbonBar2.TitleStyle.BorderTopWidth = 1
        Me.RibbonBar2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.RibbonBar2.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RibbonBar2.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.RibbonBar2.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItem12
        '
        Me.ButtonItem12.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem12.Enabled = False
        Me.ButtonItem12.HotFontUnderline = True
        Me.ButtonItem12.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonItem12.HoverImage = CType(resources.GetObject("ButtonItem12.HoverImage"), System.Drawing.Image)
        Me.ButtonItem12.Image = CType(resources.GetObject("ButtonItem12.Image"), System.Drawing.Image)
        Me.ButtonItem12.ImagePaddingHorizontal = 78
        Me.ButtonItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.ButtonItem12.Text = "Anagrafiche"
        '
        'BI_Stampe_FogliScuola
        '
        Me.BI_Stampe_FogliScuola.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_Stampe_FogliScuola.HotFontUnderline = True
        Me.BI_Stampe_FogliScuola.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_Stampe_FogliScuola.HoverImage = CType(resources.GetObject("BI_Stampe_FogliScuola.HoverImage"), System.Drawing.Image)
        Me.BI_Stampe_FogliScuola.Image = CType(resources.GetObject("BI_Stampe_FogliScuola.Image"), System.Drawing.Image)
        Me.BI_Stampe_FogliScuola.ImagePaddingHorizontal = 100
        Me.BI_Stampe_FogliScuola.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Stampe_FogliScuola.Name = "BI_Stampe_FogliScuola"
        Me.BI_Stampe_FogliScuola.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_Stampe_FogliScuola.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem19})
        Me.BI_Stampe_FogliScuola.Text = "Fogli Scuola"
        '
        'ButtonItem19
        '
        Me.ButtonItem19.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem19.HotFontUnderline = True
        Me.ButtonItem19.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonItem19.HoverImage = CType(resources.GetObject("ButtonItem19.HoverImage"), System.Drawing.Image)
        Me.ButtonItem19.Image = CType(resources.GetObject("ButtonItem19.Image"), System.Drawing.Image)
        Me.ButtonItem19.ImagePaddingHorizontal = 100
        Me.ButtonItem19.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem19.Name = "ButtonItem19"
        Me.ButtonItem19.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.ButtonItem19.Text = "Statistiche Adozionali"
        '
        'BI_Stampe_Pervenute_E_Non
        '
        Me.BI_Stampe_Pervenute_E_Non.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_Stampe_Pervenute_E_Non.HotFontUnderline = True
        Me.BI_Stampe_Pervenute_E_Non.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_Stampe_Pervenute_E_Non.HoverImage = CType(resources.GetObject("BI_Stampe_Pervenute_E_Non.HoverImage"), System.Drawing.Image)
        Me.BI_Stampe_Pervenute_E_Non.Image = CType(resources.GetObject("BI_Stampe_Pervenute_E_Non.Image"), System.Drawing.Image)
        Me.BI_Stampe_Pervenute_E_Non.ImagePaddingHorizontal = 135
        Me.BI_Stampe_Pervenute_E_Non.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Stampe_Pervenute_E_Non.Name = "BI_Stampe_Pervenute_E_Non"
        Me.BI_Stampe_Pervenute_E_Non.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_Stampe_Pervenute_E_Non.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem14})
        Me.BI_Stampe_Pervenute_E_Non.Text = "Scuole Pervenute/non Pervenute"
        '
        'ButtonItem14
        '
        Me.ButtonItem14.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem14.HotFontUnderline = True
        Me.ButtonItem14.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonItem14.HoverImage = CType(resources.GetObject("ButtonItem14.HoverImage"), System.Drawing.Image)
        Me.ButtonItem14.Image = CType(resources.GetObject("ButtonItem14.Image"), System.Drawing.Image)
        Me.ButtonItem14.ImagePaddingHorizontal = 135
        Me.ButtonItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.ButtonItem14.Text = "Scuole Pervente/non Assegnate"
        '
        'BI_Stampe_Statiche_Adozionali
        '
        Me.BI_Stampe_Statiche_Adozionali.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_Stampe_Statiche_Adozionali.HotFontUnderline = True
        Me.BI_Stampe_Statiche_Adozionali.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_Stampe_Statiche_Adozionali.HoverImage = CType(resources.GetObject("BI_Stampe_Statiche_Adozionali.HoverImage"), System.Drawing.Image)
        Me.BI_Stampe_Statiche_Adozionali.Image = CType(resources.GetObject("BI_Stampe_Statiche_Adozionali.Image"), System.Drawing.Image)
        Me.BI_Stampe_Statiche_Adozionali.ImagePaddingHorizontal = 100
        Me.BI_Stampe_Statiche_Adozionali.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Stampe_Statiche_Adozionali.Name = "BI_Stampe_Statiche_Adozionali"
        Me.BI_Stampe_Statiche_Adozionali.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_Stampe_Statiche_Adozionali.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem17})
        Me.BI_Stampe_Statiche_Adozionali.Text = "Statistiche Adozionali"
        '
        'ButtonItem17
        '
        Me.ButtonItem17.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem17.HotFontUnderline = True
        Me.ButtonItem17.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonItem17.ImagePaddingHorizontal = 100
        Me.ButtonItem17.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.ButtonItem17.Text = "Statistiche Adozionali"
        '
        'Ribon_ArchiviBase
        '
        Me.Ribon_ArchiviBase.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ribon_ArchiviBase.Controls.Add(Me.Panel_ArchBase_AnagrafichelIBRI)
        Me.Ribon_ArchiviBase.Controls.Add(Me.Panel_ArchBase_AnagraficheISTITUTO)
        Me.Ribon_ArchiviBase.Controls.Add(Me.Panel_ArchBase_AnagraficheAlnerel)
        Me.Ribon_ArchiviBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ribon_ArchiviBase.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ribon_ArchiviBase.Location = New System.Drawing.Point(0, 57)
        Me.Ribon_ArchiviBase.Name = "Ribon_ArchiviBase"
        Me.Ribon_ArchiviBase.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.Ribon_ArchiviBase.Size = New System.Drawing.Size(1272, 86)
        '
        '
        '
        Me.Ribon_ArchiviBase.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribon_ArchiviBase.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribon_ArchiviBase.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribon_ArchiviBase.TabIndex = 12
        Me.Ribon_ArchiviBase.Visible = False
        '
        'Panel_ArchBase_AnagrafichelIBRI
        '
        Me.Panel_ArchBase_AnagrafichelIBRI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_ArchBase_AnagrafichelIBRI.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_ArchBase_AnagrafichelIBRI.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_ArchBase_AnagrafichelIBRI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_ArchBase_AnagrafichelIBRI.ContainerControlProcessDialogKey = True
        Me.Panel_ArchBase_AnagrafichelIBRI.DragDropSupport = True
        Me.Panel_ArchBase_AnagrafichelIBRI.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_ArchBase_AnagrafichelIBRI.ForeColor = System.Drawing.Color.Green
        Me.Panel_ArchBase_AnagrafichelIBRI.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_ARCBASE_LibriDiTesto, Me.BI_Anag_SubAgenti})
        Me.Panel_ArchBase_AnagrafichelIBRI.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_ArchBase_AnagrafichelIBRI.Location = New System.Drawing.Point(361, 3)
        Me.Panel_ArchBase_AnagrafichelIBRI.Name = "Panel_ArchBase_AnagrafichelIBRI"
        Me.Panel_ArchBase_AnagrafichelIBRI.Size = New System.Drawing.Size(278, 83)
        Me.Panel_ArchBase_AnagrafichelIBRI.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_ArchBase_AnagrafichelIBRI.TabIndex = 4
        Me.Panel_ArchBase_AnagrafichelIBRI.Text = "Altre Anagrafiche"
        '
        '
        '
        Me.Panel_ArchBase_AnagrafichelIBRI.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_ArchBase_AnagrafichelIBRI.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_ArchBase_AnagrafichelIBRI.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_ArchBase_AnagrafichelIBRI.TitleStyle.BorderTopWidth = 1
        Me.Panel_ArchBase_AnagrafichelIBRI.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_ArchBase_AnagrafichelIBRI.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_ArchBase_AnagrafichelIBRI.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_ArchBase_AnagrafichelIBRI.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_ArchBase_AnagrafichelIBRI.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_ARCBASE_LibriDiTesto
        '
        Me.BI_ARCBASE_LibriDiTesto.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_ARCBASE_LibriDiTesto.Enabled = False
        Me.BI_ARCBASE_LibriDiTesto.HotFontUnderline = True
        Me.BI_ARCBASE_LibriDiTesto.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_ARCBASE_LibriDiTesto.HoverImage = CType(resources.GetObject("BI_ARCBASE_LibriDiTesto.HoverImage"), System.Drawing.Image)
        Me.BI_ARCBASE_LibriDiTesto.Image = CType(resources.GetObject("BI_ARCBASE_LibriDiTesto.Image"), System.Drawing.Image)
        Me.BI_ARCBASE_LibriDiTesto.ImagePaddingHorizontal = 55
        Me.BI_ARCBASE_LibriDiTesto.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_ARCBASE_LibriDiTesto.Name = "BI_ARCBASE_LibriDiTesto"
        Me.BI_ARCBASE_LibriDiTesto.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_ARCBASE_LibriDiTesto.Text = "Libri Di Testo"
        '
        'BI_Anag_SubAgenti
        '
        Me.BI_Anag_SubAgenti.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_Anag_SubAgenti.HotFontUnderline = True
        Me.BI_Anag_SubAgenti.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_Anag_SubAgenti.HoverImage = CType(resources.GetObject("BI_Anag_SubAgenti.HoverImage"), System.Drawing.Image)
        Me.BI_Anag_SubAgenti.Image = CType(resources.GetObject("BI_Anag_SubAgenti.Image"), System.Drawing.Image)
        Me.BI_Anag_SubAgenti.ImagePaddingHorizontal = 80
        Me.BI_Anag_SubAgenti.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Anag_SubAgenti.Name = "BI_Anag_SubAgenti"
        Me.BI_Anag_SubAgenti.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_Anag_SubAgenti.Text = "Anagrafica Sub Agenti"
        '
        'Panel_ArchBase_AnagraficheISTITUTO
        '
        Me.Panel_ArchBase_AnagraficheISTITUTO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_ArchBase_AnagraficheISTITUTO.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_ArchBase_AnagraficheISTITUTO.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_ArchBase_AnagraficheISTITUTO.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_ArchBase_AnagraficheISTITUTO.ContainerControlProcessDialogKey = True
        Me.Panel_ArchBase_AnagraficheISTITUTO.DragDropSupport = True
        Me.Panel_ArchBase_AnagraficheISTITUTO.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_ArchBase_AnagraficheISTITUTO.ForeColor = System.Drawing.Color.Green
        Me.Panel_ArchBase_AnagraficheISTITUTO.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_ARCBASE_SEDISCOLATICHE})
        Me.Panel_ArchBase_AnagraficheISTITUTO.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_ArchBase_AnagraficheISTITUTO.Location = New System.Drawing.Point(226, 3)
        Me.Panel_ArchBase_AnagraficheISTITUTO.Name = "Panel_ArchBase_AnagraficheISTITUTO"
        Me.Panel_ArchBase_AnagraficheISTITUTO.Size = New System.Drawing.Size(129, 83)
        Me.Panel_ArchBase_AnagraficheISTITUTO.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_ArchBase_AnagraficheISTITUTO.TabIndex = 3
        Me.Panel_ArchBase_AnagraficheISTITUTO.Text = "Anagrafiche Istituti"
        '
        '
        '
        Me.Panel_ArchBase_AnagraficheISTITUTO.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_ArchBase_AnagraficheISTITUTO.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_ArchBase_AnagraficheISTITUTO.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_ArchBase_AnagraficheISTITUTO.TitleStyle.BorderTopWidth = 1
        Me.Panel_ArchBase_AnagraficheISTITUTO.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_ArchBase_AnagraficheISTITUTO.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_ArchBase_AnagraficheISTITUTO.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_ArchBase_AnagraficheISTITUTO.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_ArchBase_AnagraficheISTITUTO.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_ARCBASE_SEDISCOLATICHE
        '
        Me.BI_ARCBASE_SEDISCOLATICHE.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_ARCBASE_SEDISCOLATICHE.HotFontUnderline = True
        Me.BI_ARCBASE_SEDISCOLATICHE.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_ARCBASE_SEDISCOLATICHE.HoverImage = CType(resources.GetObject("BI_ARCBASE_SEDISCOLATICHE.HoverImage"), System.Drawing.Image)
        Me.BI_ARCBASE_SEDISCOLATICHE.Image = CType(resources.GetObject("BI_ARCBASE_SEDISCOLATICHE.Image"), System.Drawing.Image)
        Me.BI_ARCBASE_SEDISCOLATICHE.ImagePaddingHorizontal = 35
        Me.BI_ARCBASE_SEDISCOLATICHE.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_ARCBASE_SEDISCOLATICHE.Name = "BI_ARCBASE_SEDISCOLATICHE"
        Me.BI_ARCBASE_SEDISCOLATICHE.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_ARCBASE_SEDISCOLATICHE.Text = "Sedi Scolastiche"
        '
        'Panel_ArchBase_AnagraficheAlnerel
        '
        Me.Panel_ArchBase_AnagraficheAlnerel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_ArchBase_AnagraficheAlnerel.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_ArchBase_AnagraficheAlnerel.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_ArchBase_AnagraficheAlnerel.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_ArchBase_AnagraficheAlnerel.ContainerControlProcessDialogKey = True
        Me.Panel_ArchBase_AnagraficheAlnerel.DragDropSupport = True
        Me.Panel_ArchBase_AnagraficheAlnerel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_ArchBase_AnagraficheAlnerel.ForeColor = System.Drawing.Color.Green
        Me.Panel_ArchBase_AnagraficheAlnerel.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_AGENZIE, Me.BI_SOCI, Me.BI_EDITORI, Me.BI_DOCENTI})
        Me.Panel_ArchBase_AnagraficheAlnerel.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_ArchBase_AnagraficheAlnerel.Location = New System.Drawing.Point(3, 3)
        Me.Panel_ArchBase_AnagraficheAlnerel.Name = "Panel_ArchBase_AnagraficheAlnerel"
        Me.Panel_ArchBase_AnagraficheAlnerel.Size = New System.Drawing.Size(217, 83)
        Me.Panel_ArchBase_AnagraficheAlnerel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_ArchBase_AnagraficheAlnerel.TabIndex = 2
        Me.Panel_ArchBase_AnagraficheAlnerel.Text = "Anagrafiche Alnerel"
        '
        '
        '
        Me.Panel_ArchBase_AnagraficheAlnerel.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_ArchBase_AnagraficheAlnerel.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_ArchBase_AnagraficheAlnerel.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_ArchBase_AnagraficheAlnerel.TitleStyle.BorderTopWidth = 1
        Me.Panel_ArchBase_AnagraficheAlnerel.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_ArchBase_AnagraficheAlnerel.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_ArchBase_AnagraficheAlnerel.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_ArchBase_AnagraficheAlnerel.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_ArchBase_AnagraficheAlnerel.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_AGENZIE
        '
        Me.BI_AGENZIE.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_AGENZIE.HotFontUnderline = True
        Me.BI_AGENZIE.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_AGENZIE.HoverImage = CType(resources.GetObject("BI_AGENZIE.HoverImage"), System.Drawing.Image)
        Me.BI_AGENZIE.Image = CType(resources.GetObject("BI_AGENZIE.Image"), System.Drawing.Image)
        Me.BI_AGENZIE.ImagePaddingVertical = 2
        Me.BI_AGENZIE.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_AGENZIE.KeyTips = "CTRL+A"
        Me.BI_AGENZIE.Name = "BI_AGENZIE"
        Me.BI_AGENZIE.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_AGENZIE.Text = "Agenzie"
        '
        'BI_SOCI
        '
        Me.BI_SOCI.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_SOCI.HotFontUnderline = True
        Me.BI_SOCI.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_SOCI.HoverImage = CType(resources.GetObject("BI_SOCI.HoverImage"), System.Drawing.Image)
        Me.BI_SOCI.Image = CType(resources.GetObject("BI_SOCI.Image"), System.Drawing.Image)
        Me.BI_SOCI.ImagePaddingVertical = 2
        Me.BI_SOCI.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_SOCI.Name = "BI_SOCI"
        Me.BI_SOCI.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_SOCI.Text = "Soci"
        '
        'BI_EDITORI
        '
        Me.BI_EDITORI.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_EDITORI.Enabled = False
        Me.BI_EDITORI.HotFontUnderline = True
        Me.BI_EDITORI.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_EDITORI.HoverImage = CType(resources.GetObject("BI_EDITORI.HoverImage"), System.Drawing.Image)
        Me.BI_EDITORI.Image = CType(resources.GetObject("BI_EDITORI.Image"), System.Drawing.Image)
        Me.BI_EDITORI.ImagePaddingVertical = 2
        Me.BI_EDITORI.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_EDITORI.KeyTips = "CTRL+A"
        Me.BI_EDITORI.Name = "BI_EDITORI"
        Me.BI_EDITORI.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_EDITORI.Text = "Editori"
        '
        'BI_DOCENTI
        '
        Me.BI_DOCENTI.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_DOCENTI.HotFontUnderline = True
        Me.BI_DOCENTI.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_DOCENTI.HoverImage = CType(resources.GetObject("BI_DOCENTI.HoverImage"), System.Drawing.Image)
        Me.BI_DOCENTI.Image = CType(resources.GetObject("BI_DOCENTI.Image"), System.Drawing.Image)
        Me.BI_DOCENTI.ImagePaddingVertical = 2
        Me.BI_DOCENTI.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_DOCENTI.KeyTips = "CTRL+D"
        Me.BI_DOCENTI.Name = "BI_DOCENTI"
        Me.BI_DOCENTI.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_DOCENTI.Text = "Docenti"
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanel3.Controls.Add(Me.RB_Ordini)
        Me.RibbonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel3.Location = New System.Drawing.Point(0, 57)
        Me.RibbonPanel3.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.RibbonPanel3.Name = "RibbonPanel3"
        Me.RibbonPanel3.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.RibbonPanel3.Size = New System.Drawing.Size(1272, 86)
        '
        '
        '
        Me.RibbonPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.TabIndex = 3
        Me.RibbonPanel3.Visible = False
        '
        'RB_Ordini
        '
        Me.RB_Ordini.AutoOverflowEnabled = True
        Me.RB_Ordini.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.RB_Ordini.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RB_Ordini.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RB_Ordini.ContainerControlProcessDialogKey = True
        Me.RB_Ordini.Controls.Add(Me.Ribbon_Bar_Prenotazioni)
        Me.RB_Ordini.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB_Ordini.DragDropSupport = True
        Me.RB_Ordini.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_Ordini.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Label_Vuoti})
        Me.RB_Ordini.ItemSpacing = 10
        Me.RB_Ordini.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RB_Ordini.Location = New System.Drawing.Point(5, 0)
        Me.RB_Ordini.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.RB_Ordini.Name = "RB_Ordini"
        Me.RB_Ordini.Size = New System.Drawing.Size(1262, 84)
        Me.RB_Ordini.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RB_Ordini.TabIndex = 0
        Me.RB_Ordini.Text = "RibbonBar1"
        '
        '
        '
        Me.RB_Ordini.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RB_Ordini.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RB_Ordini.TitleVisible = False
        '
        'Ribbon_Bar_Prenotazioni
        '
        Me.Ribbon_Bar_Prenotazioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Ribbon_Bar_Prenotazioni.AutoOverflowEnabled = True
        '
        '
        '
        Me.Ribbon_Bar_Prenotazioni.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribbon_Bar_Prenotazioni.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribbon_Bar_Prenotazioni.ContainerControlProcessDialogKey = True
        Me.Ribbon_Bar_Prenotazioni.DragDropSupport = True
        Me.Ribbon_Bar_Prenotazioni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ribbon_Bar_Prenotazioni.ForeColor = System.Drawing.Color.Green
        Me.Ribbon_Bar_Prenotazioni.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_Prenotazioni_Lista, Me.BI_Ordini_Lista})
        Me.Ribbon_Bar_Prenotazioni.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Ribbon_Bar_Prenotazioni.Location = New System.Drawing.Point(0, 2)
        Me.Ribbon_Bar_Prenotazioni.Name = "Ribbon_Bar_Prenotazioni"
        Me.Ribbon_Bar_Prenotazioni.Size = New System.Drawing.Size(590, 83)
        Me.Ribbon_Bar_Prenotazioni.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ribbon_Bar_Prenotazioni.TabIndex = 26
        Me.Ribbon_Bar_Prenotazioni.Text = "Ordini e Prenotazioni"
        '
        '
        '
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.BorderTopWidth = 1
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.TextColor = System.Drawing.Color.Green
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.Ribbon_Bar_Prenotazioni.TitleStyle.TextShadowColorSchemePart = CType(6, DevComponents.DotNetBar.eColorSchemePart)
        '
        '
        '
        Me.Ribbon_Bar_Prenotazioni.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_Prenotazioni_Lista
        '
        Me.BI_Prenotazioni_Lista.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_Prenotazioni_Lista.HotFontUnderline = True
        Me.BI_Prenotazioni_Lista.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_Prenotazioni_Lista.HoverImage = CType(resources.GetObject("BI_Prenotazioni_Lista.HoverImage"), System.Drawing.Image)
        Me.BI_Prenotazioni_Lista.Image = CType(resources.GetObject("BI_Prenotazioni_Lista.Image"), System.Drawing.Image)
        Me.BI_Prenotazioni_Lista.ImagePaddingHorizontal = 76
        Me.BI_Prenotazioni_Lista.ImagePaddingVertical = 4
        Me.BI_Prenotazioni_Lista.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Prenotazioni_Lista.Name = "BI_Prenotazioni_Lista"
        Me.BI_Prenotazioni_Lista.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_Prenotazioni_Lista.Text = "Lista Prenotazioni"
        '
        'BI_Ordini_Lista
        '
        Me.BI_Ordini_Lista.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_Ordini_Lista.HotFontUnderline = True
        Me.BI_Ordini_Lista.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_Ordini_Lista.HoverImage = CType(resources.GetObject("BI_Ordini_Lista.HoverImage"), System.Drawing.Image)
        Me.BI_Ordini_Lista.Image = CType(resources.GetObject("BI_Ordini_Lista.Image"), System.Drawing.Image)
        Me.BI_Ordini_Lista.ImagePaddingHorizontal = 76
        Me.BI_Ordini_Lista.ImagePaddingVertical = 4
        Me.BI_Ordini_Lista.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Ordini_Lista.Name = "BI_Ordini_Lista"
        Me.BI_Ordini_Lista.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_Ordini_Lista.Text = "Lista Ordini"
        '
        'Label_Vuoti
        '
        Me.Label_Vuoti.BeginGroup = True
        Me.Label_Vuoti.Name = "Label_Vuoti"
        Me.Label_Vuoti.Visible = False
        '
        'RibbonPanel7
        '
        Me.RibbonPanel7.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanel7.Controls.Add(Me.RB_Annagrafiche)
        Me.RibbonPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel7.Location = New System.Drawing.Point(0, 57)
        Me.RibbonPanel7.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.RibbonPanel7.Name = "RibbonPanel7"
        Me.RibbonPanel7.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.RibbonPanel7.Size = New System.Drawing.Size(1272, 86)
        '
        '
        '
        Me.RibbonPanel7.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel7.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel7.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel7.TabIndex = 7
        Me.RibbonPanel7.Visible = False
        '
        'RB_Annagrafiche
        '
        Me.RB_Annagrafiche.AutoOverflowEnabled = True
        Me.RB_Annagrafiche.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.RB_Annagrafiche.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RB_Annagrafiche.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RB_Annagrafiche.ContainerControlProcessDialogKey = True
        Me.RB_Annagrafiche.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RB_Annagrafiche.DragDropSupport = True
        Me.RB_Annagrafiche.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB_Annagrafiche.ItemSpacing = 10
        Me.RB_Annagrafiche.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RB_Annagrafiche.Location = New System.Drawing.Point(5, 0)
        Me.RB_Annagrafiche.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.RB_Annagrafiche.Name = "RB_Annagrafiche"
        Me.RB_Annagrafiche.Size = New System.Drawing.Size(1262, 84)
        Me.RB_Annagrafiche.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RB_Annagrafiche.TabIndex = 0
        Me.RB_Annagrafiche.Text = "RibbonBar5"
        '
        '
        '
        Me.RB_Annagrafiche.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RB_Annagrafiche.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RB_Annagrafiche.TitleVisible = False
        '
        'Ribbon_Strumenti
        '
        Me.Ribbon_Strumenti.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ribbon_Strumenti.Controls.Add(Me.Panel_Strumenti_Assistenza)
        Me.Ribbon_Strumenti.Controls.Add(Me.Panel_Strumenti_Settings)
        Me.Ribbon_Strumenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ribbon_Strumenti.Location = New System.Drawing.Point(0, 57)
        Me.Ribbon_Strumenti.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Ribbon_Strumenti.Name = "Ribbon_Strumenti"
        Me.Ribbon_Strumenti.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.Ribbon_Strumenti.Size = New System.Drawing.Size(1272, 86)
        '
        '
        '
        Me.Ribbon_Strumenti.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribbon_Strumenti.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribbon_Strumenti.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribbon_Strumenti.TabIndex = 8
        '
        'Panel_Strumenti_Assistenza
        '
        Me.Panel_Strumenti_Assistenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Strumenti_Assistenza.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_Strumenti_Assistenza.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_Strumenti_Assistenza.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Strumenti_Assistenza.ContainerControlProcessDialogKey = True
        Me.Panel_Strumenti_Assistenza.DragDropSupport = True
        Me.Panel_Strumenti_Assistenza.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Strumenti_Assistenza.ForeColor = System.Drawing.Color.Green
        Me.Panel_Strumenti_Assistenza.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Brn_Assistenza_SE, Me.Brn_Assistenza_CalriRia, Me.ButtonItem2})
        Me.Panel_Strumenti_Assistenza.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_Strumenti_Assistenza.Location = New System.Drawing.Point(645, 0)
        Me.Panel_Strumenti_Assistenza.Name = "Panel_Strumenti_Assistenza"
        Me.Panel_Strumenti_Assistenza.Size = New System.Drawing.Size(372, 83)
        Me.Panel_Strumenti_Assistenza.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_Strumenti_Assistenza.TabIndex = 6
        Me.Panel_Strumenti_Assistenza.Text = "Assistenza"
        '
        '
        '
        Me.Panel_Strumenti_Assistenza.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Strumenti_Assistenza.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_Strumenti_Assistenza.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_Strumenti_Assistenza.TitleStyle.BorderTopWidth = 1
        Me.Panel_Strumenti_Assistenza.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Strumenti_Assistenza.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_Strumenti_Assistenza.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_Strumenti_Assistenza.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_Strumenti_Assistenza.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'Brn_Assistenza_SE
        '
        Me.Brn_Assistenza_SE.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Brn_Assistenza_SE.HotFontBold = True
        Me.Brn_Assistenza_SE.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Brn_Assistenza_SE.Image = CType(resources.GetObject("Brn_Assistenza_SE.Image"), System.Drawing.Image)
        Me.Brn_Assistenza_SE.ImagePaddingHorizontal = 55
        Me.Brn_Assistenza_SE.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Brn_Assistenza_SE.Name = "Brn_Assistenza_SE"
        Me.Brn_Assistenza_SE.Text = "Servizi Editoriali"
        '
        'Brn_Assistenza_CalriRia
        '
        Me.Brn_Assistenza_CalriRia.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Brn_Assistenza_CalriRia.HotFontBold = True
        Me.Brn_Assistenza_CalriRia.HotForeColor = System.Drawing.Color.Navy
        Me.Brn_Assistenza_CalriRia.Image = CType(resources.GetObject("Brn_Assistenza_CalriRia.Image"), System.Drawing.Image)
        Me.Brn_Assistenza_CalriRia.ImagePaddingHorizontal = 68
        Me.Brn_Assistenza_CalriRia.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Brn_Assistenza_CalriRia.Name = "Brn_Assistenza_CalriRia"
        Me.Brn_Assistenza_CalriRia.PopupAnimation = CType(5, DevComponents.DotNetBar.ePopupAnimation)
        Me.Brn_Assistenza_CalriRia.Text = "Calriria"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.HotFontBold = True
        Me.ButtonItem2.HotForeColor = System.Drawing.Color.Navy
        Me.ButtonItem2.Image = CType(resources.GetObject("ButtonItem2.Image"), System.Drawing.Image)
        Me.ButtonItem2.ImagePaddingHorizontal = 68
        Me.ButtonItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.PopupAnimation = CType(5, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem2.Text = "imp. Man"
        '
        'Panel_Strumenti_Settings
        '
        Me.Panel_Strumenti_Settings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Strumenti_Settings.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_Strumenti_Settings.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_Strumenti_Settings.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Strumenti_Settings.ContainerControlProcessDialogKey = True
        Me.Panel_Strumenti_Settings.DragDropSupport = True
        Me.Panel_Strumenti_Settings.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Strumenti_Settings.ForeColor = System.Drawing.Color.Green
        Me.Panel_Strumenti_Settings.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_Stru_SchedaAziendale, Me.BI_Stru_Backup, Me.ButtonItem4, Me.Brn_Scarica_Archivi, Me.Brn_Settaggi_RecuperaDati})
        Me.Panel_Strumenti_Settings.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_Strumenti_Settings.Location = New System.Drawing.Point(3, 0)
        Me.Panel_Strumenti_Settings.Name = "Panel_Strumenti_Settings"
        Me.Panel_Strumenti_Settings.Size = New System.Drawing.Size(636, 83)
        Me.Panel_Strumenti_Settings.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_Strumenti_Settings.TabIndex = 5
        Me.Panel_Strumenti_Settings.Text = "Settaggi"
        '
        '
        '
        Me.Panel_Strumenti_Settings.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Strumenti_Settings.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_Strumenti_Settings.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_Strumenti_Settings.TitleStyle.BorderTopWidth = 1
        Me.Panel_Strumenti_Settings.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Strumenti_Settings.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_Strumenti_Settings.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_Strumenti_Settings.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_Strumenti_Settings.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_Stru_SchedaAziendale
        '
        Me.BI_Stru_SchedaAziendale.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_Stru_SchedaAziendale.HotFontBold = True
        Me.BI_Stru_SchedaAziendale.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_Stru_SchedaAziendale.Image = CType(resources.GetObject("BI_Stru_SchedaAziendale.Image"), System.Drawing.Image)
        Me.BI_Stru_SchedaAziendale.ImagePaddingHorizontal = 55
        Me.BI_Stru_SchedaAziendale.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Stru_SchedaAziendale.Name = "BI_Stru_SchedaAziendale"
        Me.BI_Stru_SchedaAziendale.Text = "Scheda Aziendale"
        '
        'BI_Stru_Backup
        '
        Me.BI_Stru_Backup.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_Stru_Backup.HotFontBold = True
        Me.BI_Stru_Backup.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_Stru_Backup.Image = CType(resources.GetObject("BI_Stru_Backup.Image"), System.Drawing.Image)
        Me.BI_Stru_Backup.ImagePaddingHorizontal = 55
        Me.BI_Stru_Backup.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Stru_Backup.Name = "BI_Stru_Backup"
        Me.BI_Stru_Backup.Text = "Backup"
        Me.BI_Stru_Backup.Tooltip = "EFFETTUA IL BACKUP DEL DATABASE CORRENTE"
        '
        'ButtonItem4
        '
        Me.ButtonItem4.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem4.Enabled = False
        Me.ButtonItem4.HotFontBold = True
        Me.ButtonItem4.HotForeColor = System.Drawing.Color.Navy
        Me.ButtonItem4.Image = CType(resources.GetObject("ButtonItem4.Image"), System.Drawing.Image)
        Me.ButtonItem4.ImagePaddingHorizontal = 68
        Me.ButtonItem4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.PopupAnimation = CType(5, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem4.Text = "Invia DB"
        '
        'Brn_Scarica_Archivi
        '
        Me.Brn_Scarica_Archivi.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Brn_Scarica_Archivi.HotFontBold = True
        Me.Brn_Scarica_Archivi.HotForeColor = System.Drawing.Color.Navy
        Me.Brn_Scarica_Archivi.Image = CType(resources.GetObject("Brn_Scarica_Archivi.Image"), System.Drawing.Image)
        Me.Brn_Scarica_Archivi.ImagePaddingHorizontal = 68
        Me.Brn_Scarica_Archivi.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Brn_Scarica_Archivi.Name = "Brn_Scarica_Archivi"
        Me.Brn_Scarica_Archivi.PopupAnimation = CType(5, DevComponents.DotNetBar.ePopupAnimation)
        Me.Brn_Scarica_Archivi.Text = "Sincronizza Archivi"
        Me.Brn_Scarica_Archivi.Tooltip = "SINCRONIZZA I DATI DAL SERVER REMOTO"
        '
        'Brn_Settaggi_RecuperaDati
        '
        Me.Brn_Settaggi_RecuperaDati.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Brn_Settaggi_RecuperaDati.Enabled = False
        Me.Brn_Settaggi_RecuperaDati.HotFontBold = True
        Me.Brn_Settaggi_RecuperaDati.HotForeColor = System.Drawing.Color.Navy
        Me.Brn_Settaggi_RecuperaDati.Image = CType(resources.GetObject("Brn_Settaggi_RecuperaDati.Image"), System.Drawing.Image)
        Me.Brn_Settaggi_RecuperaDati.ImagePaddingHorizontal = 68
        Me.Brn_Settaggi_RecuperaDati.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Brn_Settaggi_RecuperaDati.Name = "Brn_Settaggi_RecuperaDati"
        Me.Brn_Settaggi_RecuperaDati.PopupAnimation = CType(5, DevComponents.DotNetBar.ePopupAnimation)
        Me.Brn_Settaggi_RecuperaDati.Text = "Recupera Dati"
        Me.Brn_Settaggi_RecuperaDati.Tooltip = "FUNZIONE RISERVATA AL SUPER ADMIN"
        '
        'Panel_Magazzino
        '
        Me.Panel_Magazzino.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_Magazzino.Controls.Add(Me.Panel_Mag_articoli)
        Me.Panel_Magazzino.Controls.Add(Me.Panel_Mag_ArcBase)
        Me.Panel_Magazzino.Controls.Add(Me.Panel_MAG_MOVIMENTI)
        Me.Panel_Magazzino.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Magazzino.Location = New System.Drawing.Point(0, 57)
        Me.Panel_Magazzino.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel_Magazzino.Name = "Panel_Magazzino"
        Me.Panel_Magazzino.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.Panel_Magazzino.Size = New System.Drawing.Size(1272, 86)
        '
        '
        '
        Me.Panel_Magazzino.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_Magazzino.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_Magazzino.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Magazzino.TabIndex = 9
        Me.Panel_Magazzino.Visible = False
        '
        'Panel_Mag_articoli
        '
        Me.Panel_Mag_articoli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Mag_articoli.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_Mag_articoli.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_Mag_articoli.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Mag_articoli.ContainerControlProcessDialogKey = True
        Me.Panel_Mag_articoli.DragDropSupport = True
        Me.Panel_Mag_articoli.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Mag_articoli.ForeColor = System.Drawing.Color.Green
        Me.Panel_Mag_articoli.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_MAGAZZINO_CategoriaArticoli, Me.BI_MAGAZZINO_ARTICOLI})
        Me.Panel_Mag_articoli.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_Mag_articoli.Location = New System.Drawing.Point(305, 2)
        Me.Panel_Mag_articoli.Name = "Panel_Mag_articoli"
        Me.Panel_Mag_articoli.Size = New System.Drawing.Size(294, 83)
        Me.Panel_Mag_articoli.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_Mag_articoli.TabIndex = 5
        Me.Panel_Mag_articoli.Text = "Articoli"
        '
        '
        '
        Me.Panel_Mag_articoli.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Mag_articoli.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_Mag_articoli.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_Mag_articoli.TitleStyle.BorderTopWidth = 1
        Me.Panel_Mag_articoli.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Mag_articoli.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_Mag_articoli.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_Mag_articoli.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_Mag_articoli.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_MAGAZZINO_CategoriaArticoli
        '
        Me.BI_MAGAZZINO_CategoriaArticoli.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_MAGAZZINO_CategoriaArticoli.Enabled = False
        Me.BI_MAGAZZINO_CategoriaArticoli.HotFontUnderline = True
        Me.BI_MAGAZZINO_CategoriaArticoli.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_MAGAZZINO_CategoriaArticoli.HoverImage = CType(resources.GetObject("BI_MAGAZZINO_CategoriaArticoli.HoverImage"), System.Drawing.Image)
        Me.BI_MAGAZZINO_CategoriaArticoli.Image = CType(resources.GetObject("BI_MAGAZZINO_CategoriaArticoli.Image"), System.Drawing.Image)
        Me.BI_MAGAZZINO_CategoriaArticoli.ImagePaddingHorizontal = 76
        Me.BI_MAGAZZINO_CategoriaArticoli.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_MAGAZZINO_CategoriaArticoli.Name = "BI_MAGAZZINO_CategoriaArticoli"
        Me.BI_MAGAZZINO_CategoriaArticoli.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_MAGAZZINO_CategoriaArticoli.Text = "Categorie Articoli"
        '
        'BI_MAGAZZINO_ARTICOLI
        '
        Me.BI_MAGAZZINO_ARTICOLI.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_MAGAZZINO_ARTICOLI.Enabled = False
        Me.BI_MAGAZZINO_ARTICOLI.HotFontUnderline = True
        Me.BI_MAGAZZINO_ARTICOLI.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_MAGAZZINO_ARTICOLI.HoverImage = CType(resources.GetObject("BI_MAGAZZINO_ARTICOLI.HoverImage"), System.Drawing.Image)
        Me.BI_MAGAZZINO_ARTICOLI.Image = CType(resources.GetObject("BI_MAGAZZINO_ARTICOLI.Image"), System.Drawing.Image)
        Me.BI_MAGAZZINO_ARTICOLI.ImagePaddingHorizontal = 76
        Me.BI_MAGAZZINO_ARTICOLI.ImagePaddingVertical = 4
        Me.BI_MAGAZZINO_ARTICOLI.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_MAGAZZINO_ARTICOLI.Name = "BI_MAGAZZINO_ARTICOLI"
        Me.BI_MAGAZZINO_ARTICOLI.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_MAGAZZINO_ARTICOLI.Text = "Categorie Articoli"
        '
        'Panel_Mag_ArcBase
        '
        Me.Panel_Mag_ArcBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_Mag_ArcBase.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_Mag_ArcBase.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_Mag_ArcBase.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Mag_ArcBase.ContainerControlProcessDialogKey = True
        Me.Panel_Mag_ArcBase.DragDropSupport = True
        Me.Panel_Mag_ArcBase.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_Mag_ArcBase.ForeColor = System.Drawing.Color.Green
        Me.Panel_Mag_ArcBase.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_MAGAZZINO_TipoDocumento, Me.BI_MAGAZZINO_AnagrafeMagazzino})
        Me.Panel_Mag_ArcBase.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_Mag_ArcBase.Location = New System.Drawing.Point(3, 2)
        Me.Panel_Mag_ArcBase.Name = "Panel_Mag_ArcBase"
        Me.Panel_Mag_ArcBase.Size = New System.Drawing.Size(296, 83)
        Me.Panel_Mag_ArcBase.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_Mag_ArcBase.TabIndex = 4
        Me.Panel_Mag_ArcBase.Text = "Archivi Base"
        '
        '
        '
        Me.Panel_Mag_ArcBase.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Mag_ArcBase.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_Mag_ArcBase.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_Mag_ArcBase.TitleStyle.BorderTopWidth = 1
        Me.Panel_Mag_ArcBase.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_Mag_ArcBase.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_Mag_ArcBase.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_Mag_ArcBase.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_Mag_ArcBase.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_MAGAZZINO_TipoDocumento
        '
        Me.BI_MAGAZZINO_TipoDocumento.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_MAGAZZINO_TipoDocumento.Enabled = False
        Me.BI_MAGAZZINO_TipoDocumento.HotFontUnderline = True
        Me.BI_MAGAZZINO_TipoDocumento.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_MAGAZZINO_TipoDocumento.HoverImage = CType(resources.GetObject("BI_MAGAZZINO_TipoDocumento.HoverImage"), System.Drawing.Image)
        Me.BI_MAGAZZINO_TipoDocumento.Image = CType(resources.GetObject("BI_MAGAZZINO_TipoDocumento.Image"), System.Drawing.Image)
        Me.BI_MAGAZZINO_TipoDocumento.ImagePaddingHorizontal = 76
        Me.BI_MAGAZZINO_TipoDocumento.ImagePaddingVertical = 4
        Me.BI_MAGAZZINO_TipoDocumento.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_MAGAZZINO_TipoDocumento.Name = "BI_MAGAZZINO_TipoDocumento"
        Me.BI_MAGAZZINO_TipoDocumento.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_MAGAZZINO_TipoDocumento.Text = "Tipo Documenti"
        '
        'BI_MAGAZZINO_AnagrafeMagazzino
        '
        Me.BI_MAGAZZINO_AnagrafeMagazzino.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_MAGAZZINO_AnagrafeMagazzino.Enabled = False
        Me.BI_MAGAZZINO_AnagrafeMagazzino.HotFontUnderline = True
        Me.BI_MAGAZZINO_AnagrafeMagazzino.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_MAGAZZINO_AnagrafeMagazzino.HoverImage = CType(resources.GetObject("BI_MAGAZZINO_AnagrafeMagazzino.HoverImage"), System.Drawing.Image)
        Me.BI_MAGAZZINO_AnagrafeMagazzino.Image = CType(resources.GetObject("BI_MAGAZZINO_AnagrafeMagazzino.Image"), System.Drawing.Image)
        Me.BI_MAGAZZINO_AnagrafeMagazzino.ImagePaddingHorizontal = 76
        Me.BI_MAGAZZINO_AnagrafeMagazzino.ImagePaddingVertical = 4
        Me.BI_MAGAZZINO_AnagrafeMagazzino.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_MAGAZZINO_AnagrafeMagazzino.Name = "BI_MAGAZZINO_AnagrafeMagazzino"
        Me.BI_MAGAZZINO_AnagrafeMagazzino.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_MAGAZZINO_AnagrafeMagazzino.Text = "Anagrafe Magazzini"
        '
        'Panel_MAG_MOVIMENTI
        '
        Me.Panel_MAG_MOVIMENTI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_MAG_MOVIMENTI.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_MAG_MOVIMENTI.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_MAG_MOVIMENTI.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_MAG_MOVIMENTI.ContainerControlProcessDialogKey = True
        Me.Panel_MAG_MOVIMENTI.DragDropSupport = True
        Me.Panel_MAG_MOVIMENTI.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_MAG_MOVIMENTI.ForeColor = System.Drawing.Color.Green
        Me.Panel_MAG_MOVIMENTI.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_MAGAZZINO_carico, Me.BI_MAGAZZINO_Scarico, Me.BI_MAGAZZINO_ElencoDocumeenti})
        Me.Panel_MAG_MOVIMENTI.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_MAG_MOVIMENTI.Location = New System.Drawing.Point(605, 2)
        Me.Panel_MAG_MOVIMENTI.Name = "Panel_MAG_MOVIMENTI"
        Me.Panel_MAG_MOVIMENTI.Size = New System.Drawing.Size(391, 83)
        Me.Panel_MAG_MOVIMENTI.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_MAG_MOVIMENTI.TabIndex = 3
        Me.Panel_MAG_MOVIMENTI.Text = "Movimenti"
        '
        '
        '
        Me.Panel_MAG_MOVIMENTI.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_MAG_MOVIMENTI.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_MAG_MOVIMENTI.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_MAG_MOVIMENTI.TitleStyle.BorderTopWidth = 1
        Me.Panel_MAG_MOVIMENTI.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_MAG_MOVIMENTI.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_MAG_MOVIMENTI.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_MAG_MOVIMENTI.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_MAG_MOVIMENTI.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_MAGAZZINO_carico
        '
        Me.BI_MAGAZZINO_carico.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_MAGAZZINO_carico.Enabled = False
        Me.BI_MAGAZZINO_carico.HotFontUnderline = True
        Me.BI_MAGAZZINO_carico.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_MAGAZZINO_carico.HoverImage = CType(resources.GetObject("BI_MAGAZZINO_carico.HoverImage"), System.Drawing.Image)
        Me.BI_MAGAZZINO_carico.Image = CType(resources.GetObject("BI_MAGAZZINO_carico.Image"), System.Drawing.Image)
        Me.BI_MAGAZZINO_carico.ImagePaddingHorizontal = 76
        Me.BI_MAGAZZINO_carico.ImagePaddingVertical = 4
        Me.BI_MAGAZZINO_carico.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_MAGAZZINO_carico.Name = "BI_MAGAZZINO_carico"
        Me.BI_MAGAZZINO_carico.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.Fade
        Me.BI_MAGAZZINO_carico.Text = "Carico"
        '
        'BI_MAGAZZINO_Scarico
        '
        Me.BI_MAGAZZINO_Scarico.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_MAGAZZINO_Scarico.Enabled = False
        Me.BI_MAGAZZINO_Scarico.HotFontUnderline = True
        Me.BI_MAGAZZINO_Scarico.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_MAGAZZINO_Scarico.HoverImage = CType(resources.GetObject("BI_MAGAZZINO_Scarico.HoverImage"), System.Drawing.Image)
        Me.BI_MAGAZZINO_Scarico.Image = CType(resources.GetObject("BI_MAGAZZINO_Scarico.Image"), System.Drawing.Image)
        Me.BI_MAGAZZINO_Scarico.ImagePaddingHorizontal = 76
        Me.BI_MAGAZZINO_Scarico.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_MAGAZZINO_Scarico.Name = "BI_MAGAZZINO_Scarico"
        Me.BI_MAGAZZINO_Scarico.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.Fade
        Me.BI_MAGAZZINO_Scarico.Text = "Scarico"
        '
        'BI_MAGAZZINO_ElencoDocumeenti
        '
        Me.BI_MAGAZZINO_ElencoDocumeenti.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_MAGAZZINO_ElencoDocumeenti.Enabled = False
        Me.BI_MAGAZZINO_ElencoDocumeenti.HotFontUnderline = True
        Me.BI_MAGAZZINO_ElencoDocumeenti.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_MAGAZZINO_ElencoDocumeenti.HoverImage = CType(resources.GetObject("BI_MAGAZZINO_ElencoDocumeenti.HoverImage"), System.Drawing.Image)
        Me.BI_MAGAZZINO_ElencoDocumeenti.Image = CType(resources.GetObject("BI_MAGAZZINO_ElencoDocumeenti.Image"), System.Drawing.Image)
        Me.BI_MAGAZZINO_ElencoDocumeenti.ImagePaddingHorizontal = 76
        Me.BI_MAGAZZINO_ElencoDocumeenti.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_MAGAZZINO_ElencoDocumeenti.Name = "BI_MAGAZZINO_ElencoDocumeenti"
        Me.BI_MAGAZZINO_ElencoDocumeenti.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_MAGAZZINO_ElencoDocumeenti.Text = "Elenco Movimenti"
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel5.Location = New System.Drawing.Point(0, 57)
        Me.RibbonPanel5.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.RibbonPanel5.Name = "RibbonPanel5"
        Me.RibbonPanel5.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.RibbonPanel5.Size = New System.Drawing.Size(1272, 86)
        '
        '
        '
        Me.RibbonPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel5.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel5.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.TabIndex = 5
        Me.RibbonPanel5.Visible = False
        '
        'RibbonPanel6
        '
        Me.RibbonPanel6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RibbonPanel6.Controls.Add(Me.Panel_SubAgenti)
        Me.RibbonPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel6.Location = New System.Drawing.Point(0, 57)
        Me.RibbonPanel6.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.RibbonPanel6.Name = "RibbonPanel6"
        Me.RibbonPanel6.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.RibbonPanel6.Size = New System.Drawing.Size(1272, 86)
        '
        '
        '
        Me.RibbonPanel6.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel6.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonPanel6.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel6.TabIndex = 6
        Me.RibbonPanel6.Visible = False
        '
        'Panel_SubAgenti
        '
        Me.Panel_SubAgenti.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_SubAgenti.Controls.Add(Me.Bi_Azioni_annoSuccessivo)
        Me.Panel_SubAgenti.Controls.Add(Me.Panel_SubAgente_Stampe)
        Me.Panel_SubAgenti.Controls.Add(Me.Panel_SubAgente_Azioni)
        Me.Panel_SubAgenti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_SubAgenti.Location = New System.Drawing.Point(5, 0)
        Me.Panel_SubAgenti.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel_SubAgenti.Name = "Panel_SubAgenti"
        Me.Panel_SubAgenti.Padding = New System.Windows.Forms.Padding(5, 0, 5, 2)
        Me.Panel_SubAgenti.Size = New System.Drawing.Size(1262, 84)
        '
        '
        '
        Me.Panel_SubAgenti.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_SubAgenti.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_SubAgenti.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_SubAgenti.TabIndex = 2
        '
        'Bi_Azioni_annoSuccessivo
        '
        Me.Bi_Azioni_annoSuccessivo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Bi_Azioni_annoSuccessivo.AutoOverflowEnabled = True
        '
        '
        '
        Me.Bi_Azioni_annoSuccessivo.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Bi_Azioni_annoSuccessivo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bi_Azioni_annoSuccessivo.ContainerControlProcessDialogKey = True
        Me.Bi_Azioni_annoSuccessivo.DragDropSupport = True
        Me.Bi_Azioni_annoSuccessivo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bi_Azioni_annoSuccessivo.ForeColor = System.Drawing.Color.Green
        Me.Bi_Azioni_annoSuccessivo.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BI_SUBAGENTE_PopolaAnnosuccessivo, Me.BI_SUBAGENTE_AnnoSuccessivo})
        Me.Bi_Azioni_annoSuccessivo.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Bi_Azioni_annoSuccessivo.Location = New System.Drawing.Point(717, 3)
        Me.Bi_Azioni_annoSuccessivo.Name = "Bi_Azioni_annoSuccessivo"
        Me.Bi_Azioni_annoSuccessivo.Size = New System.Drawing.Size(443, 83)
        Me.Bi_Azioni_annoSuccessivo.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bi_Azioni_annoSuccessivo.TabIndex = 24
        Me.Bi_Azioni_annoSuccessivo.Text = "Prove Zonario xx"
        '
        '
        '
        Me.Bi_Azioni_annoSuccessivo.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Bi_Azioni_annoSuccessivo.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Bi_Azioni_annoSuccessivo.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Bi_Azioni_annoSuccessivo.TitleStyle.BorderTopWidth = 1
        Me.Bi_Azioni_annoSuccessivo.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bi_Azioni_annoSuccessivo.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Bi_Azioni_annoSuccessivo.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Bi_Azioni_annoSuccessivo.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Bi_Azioni_annoSuccessivo.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'BI_SUBAGENTE_PopolaAnnosuccessivo
        '
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.HotFontUnderline = True
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.HoverImage = CType(resources.GetObject("BI_SUBAGENTE_PopolaAnnosuccessivo.HoverImage"), System.Drawing.Image)
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.Image = CType(resources.GetObject("BI_SUBAGENTE_PopolaAnnosuccessivo.Image"), System.Drawing.Image)
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.ImagePaddingHorizontal = 150
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.Name = "BI_SUBAGENTE_PopolaAnnosuccessivo"
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_SUBAGENTE_PopolaAnnosuccessivo.Text = "Importa Zonario Corrente"
        '
        'BI_SUBAGENTE_AnnoSuccessivo
        '
        Me.BI_SUBAGENTE_AnnoSuccessivo.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_SUBAGENTE_AnnoSuccessivo.HotFontUnderline = True
        Me.BI_SUBAGENTE_AnnoSuccessivo.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BI_SUBAGENTE_AnnoSuccessivo.HoverImage = CType(resources.GetObject("BI_SUBAGENTE_AnnoSuccessivo.HoverImage"), System.Drawing.Image)
        Me.BI_SUBAGENTE_AnnoSuccessivo.Image = CType(resources.GetObject("BI_SUBAGENTE_AnnoSuccessivo.Image"), System.Drawing.Image)
        Me.BI_SUBAGENTE_AnnoSuccessivo.ImagePaddingHorizontal = 100
        Me.BI_SUBAGENTE_AnnoSuccessivo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_SUBAGENTE_AnnoSuccessivo.Name = "BI_SUBAGENTE_AnnoSuccessivo"
        Me.BI_SUBAGENTE_AnnoSuccessivo.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.BI_SUBAGENTE_AnnoSuccessivo.Text = "Associa Sub Agente xx"
        '
        'Panel_SubAgente_Stampe
        '
        Me.Panel_SubAgente_Stampe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_SubAgente_Stampe.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_SubAgente_Stampe.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_SubAgente_Stampe.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_SubAgente_Stampe.ContainerControlProcessDialogKey = True
        Me.Panel_SubAgente_Stampe.DragDropSupport = True
        Me.Panel_SubAgente_Stampe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_SubAgente_Stampe.ForeColor = System.Drawing.Color.Green
        Me.Panel_SubAgente_Stampe.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.Bi_Azioni_Provvigioni_stampe})
        Me.Panel_SubAgente_Stampe.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_SubAgente_Stampe.Location = New System.Drawing.Point(518, 2)
        Me.Panel_SubAgente_Stampe.Name = "Panel_SubAgente_Stampe"
        Me.Panel_SubAgente_Stampe.Size = New System.Drawing.Size(190, 83)
        Me.Panel_SubAgente_Stampe.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_SubAgente_Stampe.TabIndex = 23
        Me.Panel_SubAgente_Stampe.Text = "Stampe"
        '
        '
        '
        Me.Panel_SubAgente_Stampe.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_SubAgente_Stampe.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_SubAgente_Stampe.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_SubAgente_Stampe.TitleStyle.BorderTopWidth = 1
        Me.Panel_SubAgente_Stampe.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_SubAgente_Stampe.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_SubAgente_Stampe.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_SubAgente_Stampe.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_SubAgente_Stampe.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'Bi_Azioni_Provvigioni_stampe
        '
        Me.Bi_Azioni_Provvigioni_stampe.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Bi_Azioni_Provvigioni_stampe.HotFontBold = True
        Me.Bi_Azioni_Provvigioni_stampe.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Bi_Azioni_Provvigioni_stampe.HoverImage = CType(resources.GetObject("Bi_Azioni_Provvigioni_stampe.HoverImage"), System.Drawing.Image)
        Me.Bi_Azioni_Provvigioni_stampe.Image = CType(resources.GetObject("Bi_Azioni_Provvigioni_stampe.Image"), System.Drawing.Image)
        Me.Bi_Azioni_Provvigioni_stampe.ImagePaddingHorizontal = 100
        Me.Bi_Azioni_Provvigioni_stampe.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Bi_Azioni_Provvigioni_stampe.Name = "Bi_Azioni_Provvigioni_stampe"
        Me.Bi_Azioni_Provvigioni_stampe.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.Bi_Azioni_Provvigioni_stampe.Text = "Stampe Provvigioni"
        '
        'Panel_SubAgente_Azioni
        '
        Me.Panel_SubAgente_Azioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel_SubAgente_Azioni.AutoOverflowEnabled = True
        '
        '
        '
        Me.Panel_SubAgente_Azioni.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Panel_SubAgente_Azioni.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_SubAgente_Azioni.ContainerControlProcessDialogKey = True
        Me.Panel_SubAgente_Azioni.DragDropSupport = True
        Me.Panel_SubAgente_Azioni.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel_SubAgente_Azioni.ForeColor = System.Drawing.Color.Green
        Me.Panel_SubAgente_Azioni.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bi_Anagrafica_SubAgente, Me.Bi_sub_Agente, Me.Bi_Azioni_Provvigioni})
        Me.Panel_SubAgente_Azioni.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Panel_SubAgente_Azioni.Location = New System.Drawing.Point(3, 1)
        Me.Panel_SubAgente_Azioni.Name = "Panel_SubAgente_Azioni"
        Me.Panel_SubAgente_Azioni.Size = New System.Drawing.Size(507, 83)
        Me.Panel_SubAgente_Azioni.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Panel_SubAgente_Azioni.TabIndex = 5
        Me.Panel_SubAgente_Azioni.Text = "Azioni"
        '
        '
        '
        Me.Panel_SubAgente_Azioni.TitleStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_SubAgente_Azioni.TitleStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Panel_SubAgente_Azioni.TitleStyle.BorderTopColor = System.Drawing.Color.Green
        Me.Panel_SubAgente_Azioni.TitleStyle.BorderTopWidth = 1
        Me.Panel_SubAgente_Azioni.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Panel_SubAgente_Azioni.TitleStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Panel_SubAgente_Azioni.TitleStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.Panel_SubAgente_Azioni.TitleStyle.TextColor = System.Drawing.Color.Green
        '
        '
        '
        Me.Panel_SubAgente_Azioni.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'bi_Anagrafica_SubAgente
        '
        Me.bi_Anagrafica_SubAgente.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bi_Anagrafica_SubAgente.HotFontUnderline = True
        Me.bi_Anagrafica_SubAgente.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bi_Anagrafica_SubAgente.HoverImage = CType(resources.GetObject("bi_Anagrafica_SubAgente.HoverImage"), System.Drawing.Image)
        Me.bi_Anagrafica_SubAgente.Image = CType(resources.GetObject("bi_Anagrafica_SubAgente.Image"), System.Drawing.Image)
        Me.bi_Anagrafica_SubAgente.ImagePaddingHorizontal = 75
        Me.bi_Anagrafica_SubAgente.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bi_Anagrafica_SubAgente.Name = "bi_Anagrafica_SubAgente"
        Me.bi_Anagrafica_SubAgente.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.bi_Anagrafica_SubAgente.Text = "Anagrafica Sub Agenti"
        '
        'Bi_sub_Agente
        '
        Me.Bi_sub_Agente.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Bi_sub_Agente.HotFontUnderline = True
        Me.Bi_sub_Agente.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Bi_sub_Agente.HoverImage = CType(resources.GetObject("Bi_sub_Agente.HoverImage"), System.Drawing.Image)
        Me.Bi_sub_Agente.Image = CType(resources.GetObject("Bi_sub_Agente.Image"), System.Drawing.Image)
        Me.Bi_sub_Agente.ImagePaddingHorizontal = 75
        Me.Bi_sub_Agente.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Bi_sub_Agente.Name = "Bi_sub_Agente"
        Me.Bi_sub_Agente.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.Bi_sub_Agente.Text = "Associa Sub Agente"
        '
        'Bi_Azioni_Provvigioni
        '
        Me.Bi_Azioni_Provvigioni.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.Bi_Azioni_Provvigioni.HotFontUnderline = True
        Me.Bi_Azioni_Provvigioni.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Bi_Azioni_Provvigioni.HoverImage = CType(resources.GetObject("Bi_Azioni_Provvigioni.HoverImage"), System.Drawing.Image)
        Me.Bi_Azioni_Provvigioni.Image = CType(resources.GetObject("Bi_Azioni_Provvigioni.Image"), System.Drawing.Image)
        Me.Bi_Azioni_Provvigioni.ImagePaddingHorizontal = 100
        Me.Bi_Azioni_Provvigioni.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Bi_Azioni_Provvigioni.Name = "Bi_Azioni_Provvigioni"
        Me.Bi_Azioni_Provvigioni.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.Bi_Azioni_Provvigioni.Text = "Pannello Provvigioni"
        '
        'Tab_archiviBase
        '
        Me.Tab_archiviBase.HotFontBold = True
        Me.Tab_archiviBase.Name = "Tab_archiviBase"
        Me.Tab_archiviBase.Panel = Me.Ribon_ArchiviBase
        Me.Tab_archiviBase.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.Tab_archiviBase.Text = "Archivio Base"
        '
        'Tab_SubAgenti
        '
        Me.Tab_SubAgenti.HotFontBold = True
        Me.Tab_SubAgenti.Name = "Tab_SubAgenti"
        Me.Tab_SubAgenti.Panel = Me.RibbonPanel6
        Me.Tab_SubAgenti.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F2)
        Me.Tab_SubAgenti.Text = "Sub Agenti"
        '
        'Tab_Adozioni
        '
        Me.Tab_Adozioni.HotFontBold = True
        Me.Tab_Adozioni.Name = "Tab_Adozioni"
        Me.Tab_Adozioni.NotificationMarkColor = System.Drawing.Color.Green
        Me.Tab_Adozioni.Panel = Me.Ribbon_PanelAdozioni
        Me.Tab_Adozioni.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F3)
        Me.Tab_Adozioni.Text = "Adozioni"
        '
        'Tab_Stampe
        '
        Me.Tab_Stampe.HotFontBold = True
        Me.Tab_Stampe.Name = "Tab_Stampe"
        Me.Tab_Stampe.Panel = Me.RibbonPanel9
        Me.Tab_Stampe.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F4)
        Me.Tab_Stampe.Text = "Stampe"
        '
        'Tab_Ordini
        '
        Me.Tab_Ordini.HotFontBold = True
        Me.Tab_Ordini.Name = "Tab_Ordini"
        Me.Tab_Ordini.Panel = Me.RibbonPanel3
        Me.Tab_Ordini.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F6)
        Me.Tab_Ordini.Text = "Ordini e Prenotazioni"
        '
        'Tab_Statistiche
        '
        Me.Tab_Statistiche.HotFontBold = True
        Me.Tab_Statistiche.Name = "Tab_Statistiche"
        Me.Tab_Statistiche.Panel = Me.RibbonPanel5
        Me.Tab_Statistiche.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F7)
        Me.Tab_Statistiche.Text = "Banco"
        Me.Tab_Statistiche.Visible = False
        '
        'Tab_Aanagrafiche
        '
        Me.Tab_Aanagrafiche.FixedSize = New System.Drawing.Size(5, 0)
        Me.Tab_Aanagrafiche.HotFontBold = True
        Me.Tab_Aanagrafiche.Name = "Tab_Aanagrafiche"
        Me.Tab_Aanagrafiche.Panel = Me.RibbonPanel7
        Me.Tab_Aanagrafiche.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F8)
        Me.Tab_Aanagrafiche.Text = "Propaganda"
        Me.Tab_Aanagrafiche.Visible = False
        '
        'Tab_Magazzino
        '
        Me.Tab_Magazzino.HotFontBold = True
        Me.Tab_Magazzino.Name = "Tab_Magazzino"
        Me.Tab_Magazzino.Panel = Me.Panel_Magazzino
        Me.Tab_Magazzino.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F9)
        Me.Tab_Magazzino.Text = "Magazzino"
        Me.Tab_Magazzino.Visible = False
        '
        'Tab_Strumenti
        '
        Me.Tab_Strumenti.Checked = True
        Me.Tab_Strumenti.HotFontBold = True
        Me.Tab_Strumenti.Name = "Tab_Strumenti"
        Me.Tab_Strumenti.Panel = Me.Ribbon_Strumenti
        Me.Tab_Strumenti.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.F10)
        Me.Tab_Strumenti.Text = "Strumenti"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.FontBold = True
        Me.ButtonItem1.FontItalic = True
        Me.ButtonItem1.ForeColor = System.Drawing.Color.Green
        Me.ButtonItem1.HotFontBold = True
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Shape = New DevComponents.DotNetBar.EllipticalShapeDescriptor()
        Me.ButtonItem1.Text = "ObtaFen"
        '
        'BI_ATTENZIONE
        '
        Me.BI_ATTENZIONE.Image = CType(resources.GetObject("BI_ATTENZIONE.Image"), System.Drawing.Image)
        Me.BI_ATTENZIONE.Name = "BI_ATTENZIONE"
        Me.BI_ATTENZIONE.Text = "Aiuto"
        Me.BI_ATTENZIONE.Tooltip = "Guida in linea"
        '
        'BI_Home
        '
        Me.BI_Home.Image = CType(resources.GetObject("BI_Home.Image"), System.Drawing.Image)
        Me.BI_Home.Name = "BI_Home"
        Me.BI_Home.Text = "Home"
        Me.BI_Home.Tooltip = "Pagina iniziale"
        '
        'BI_DASHBOARD
        '
        Me.BI_DASHBOARD.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BI_DASHBOARD.FontBold = True
        Me.BI_DASHBOARD.Image = CType(resources.GetObject("BI_DASHBOARD.Image"), System.Drawing.Image)
        Me.BI_DASHBOARD.Name = "BI_DASHBOARD"
        Me.BI_DASHBOARD.Stretch = True
        Me.BI_DASHBOARD.Text = "% AVANZAMENTO DATI"
        '
        'Ribon_statusStrip
        '
        Me.Ribon_statusStrip.AutoOverflowEnabled = True
        '
        '
        '
        Me.Ribon_statusStrip.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribon_statusStrip.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribon_statusStrip.ContainerControlProcessDialogKey = True
        Me.Ribon_statusStrip.Controls.Add(Me.PAllamAdozioni)
        Me.Ribon_statusStrip.Controls.Add(Me.Label_SYNCROGIADA)
        Me.Ribon_statusStrip.Controls.Add(Me.Sw_SYNCROGaltadex)
        Me.Ribon_statusStrip.Controls.Add(Me.P_ImageAzienda)
        Me.Ribon_statusStrip.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Ribon_statusStrip.DragDropSupport = True
        Me.Ribon_statusStrip.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ControlContainerItem1, Me.TUtente, Me.TRuolo, Me.TSocio, Me.TServer, Me.TDataBase, Me.TAnnoSociale, Me.TConnessione, Me.LabelItem5, Me.TGestioneAgenti})
        Me.Ribon_statusStrip.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.Ribon_statusStrip.Location = New System.Drawing.Point(5, 396)
        Me.Ribon_statusStrip.Name = "Ribon_statusStrip"
        Me.Ribon_statusStrip.Size = New System.Drawing.Size(1272, 39)
        Me.Ribon_statusStrip.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Ribon_statusStrip.TabIndex = 21
        Me.Ribon_statusStrip.Text = "..."
        '
        '
        '
        Me.Ribon_statusStrip.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.Ribon_statusStrip.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Ribon_statusStrip.TitleVisible = False
        '
        'PAllamAdozioni
        '
        Me.PAllamAdozioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PAllamAdozioni.BackColor = System.Drawing.Color.Transparent
        Me.PAllamAdozioni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PAllamAdozioni.Image = CType(resources.GetObject("PAllamAdozioni.Image"), System.Drawing.Image)
        Me.PAllamAdozioni.Location = New System.Drawing.Point(845, 3)
        Me.PAllamAdozioni.Margin = New System.Windows.Forms.Padding(4)
        Me.PAllamAdozioni.Name = "PAllamAdozioni"
        Me.PAllamAdozioni.Size = New System.Drawing.Size(32, 32)
        Me.PAllamAdozioni.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SuperTooltip1.SetSuperTooltip(Me.PAllamAdozioni, New DevComponents.DotNetBar.SuperTooltipInfo("", "NUOVE ADOZIONI", "Clicca sull'etichetta Adozioni o sull'immagine di Allarme per iniziare il download" &
        " delle <b> nuove adozioni</b>", CType(resources.GetObject("PAllamAdozioni.SuperTooltip"), System.Drawing.Image), CType(resources.GetObject("PAllamAdozioni.SuperTooltip1"), System.Drawing.Image), CType(12, DevComponents.DotNetBar.eTooltipColor)))
        Me.PAllamAdozioni.TabIndex = 245
        Me.PAllamAdozioni.TabStop = False
        Me.PAllamAdozioni.Visible = False
        '
        'Label_SYNCROGIADA
        '
        Me.Label_SYNCROGIADA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_SYNCROGIADA.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_SYNCROGIADA.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_SYNCROGIADA.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SYNCROGIADA.ForeColor = System.Drawing.Color.Navy
        Me.Label_SYNCROGIADA.Image = CType(resources.GetObject("Label_SYNCROGIADA.Image"), System.Drawing.Image)
        Me.Label_SYNCROGIADA.Location = New System.Drawing.Point(952, 7)
        Me.Label_SYNCROGIADA.Name = "Label_SYNCROGIADA"
        Me.Label_SYNCROGIADA.Size = New System.Drawing.Size(155, 23)
        Me.Label_SYNCROGIADA.TabIndex = 244
        Me.Label_SYNCROGIADA.Text = "SYNCRO GALTADEX"
        Me.Label_SYNCROGIADA.TextAlignment = System.Drawing.StringAlignment.Far
        Me.Label_SYNCROGIADA.Visible = False
        '
        'Sw_SYNCROGaltadex
        '
        Me.Sw_SYNCROGaltadex.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.Sw_SYNCROGaltadex.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Sw_SYNCROGaltadex.Location = New System.Drawing.Point(1113, 3)
        Me.Sw_SYNCROGaltadex.Name = "Sw_SYNCROGaltadex"
        Me.Sw_SYNCROGaltadex.OffBackColor = System.Drawing.Color.Red
        Me.Sw_SYNCROGaltadex.OffText = "NON ATTIVO"
        Me.Sw_SYNCROGaltadex.OffTextColor = System.Drawing.Color.White
        Me.Sw_SYNCROGaltadex.OnBackColor = System.Drawing.Color.Green
        Me.Sw_SYNCROGaltadex.OnText = "ATTIVO"
        Me.Sw_SYNCROGaltadex.OnTextColor = System.Drawing.Color.White
        Me.Sw_SYNCROGaltadex.Size = New System.Drawing.Size(154, 28)
        Me.Sw_SYNCROGaltadex.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Sw_SYNCROGaltadex.TabIndex = 243
        Me.Sw_SYNCROGaltadex.Value = True
        Me.Sw_SYNCROGaltadex.ValueObject = "Y"
        Me.Sw_SYNCROGaltadex.Visible = False
        '
        'P_ImageAzienda
        '
        Me.P_ImageAzienda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P_ImageAzienda.BackColor = System.Drawing.Color.Transparent
        Me.P_ImageAzienda.Image = CType(resources.GetObject("P_ImageAzienda.Image"), System.Drawing.Image)
        Me.P_ImageAzienda.Location = New System.Drawing.Point(4, 3)
        Me.P_ImageAzienda.Name = "P_ImageAzienda"
        Me.P_ImageAzienda.Size = New System.Drawing.Size(166, 36)
        Me.P_ImageAzienda.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.P_ImageAzienda.TabIndex = 0
        Me.P_ImageAzienda.TabStop = False
        '
        'ControlContainerItem1
        '
        Me.ControlContainerItem1.AllowItemResize = False
        Me.ControlContainerItem1.Control = Me.P_ImageAzienda
        Me.ControlContainerItem1.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem1.Name = "ControlContainerItem1"
        '
        'TUtente
        '
        Me.TUtente.Image = CType(resources.GetObject("TUtente.Image"), System.Drawing.Image)
        Me.TUtente.Name = "TUtente"
        Me.TUtente.Text = "Attesa di Connessione ...."
        '
        'TRuolo
        '
        Me.TRuolo.BeginGroup = True
        Me.TRuolo.ForeColor = System.Drawing.Color.Green
        Me.TRuolo.Name = "TRuolo"
        Me.TRuolo.Text = "---"
        '
        'TSocio
        '
        Me.TSocio.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSocio.ForeColor = System.Drawing.Color.Navy
        Me.TSocio.Image = CType(resources.GetObject("TSocio.Image"), System.Drawing.Image)
        Me.TSocio.Name = "TSocio"
        Me.TSocio.Text = "<Socio>"
        '
        'TServer
        '
        Me.TServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TServer.ForeColor = System.Drawing.Color.Navy
        Me.TServer.Image = CType(resources.GetObject("TServer.Image"), System.Drawing.Image)
        Me.TServer.Name = "TServer"
        Me.TServer.Text = "<Server>"
        '
        'TDataBase
        '
        Me.TDataBase.BeginGroup = True
        Me.TDataBase.DividerStyle = True
        Me.TDataBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDataBase.ForeColor = System.Drawing.Color.Navy
        Me.TDataBase.Image = CType(resources.GetObject("TDataBase.Image"), System.Drawing.Image)
        Me.TDataBase.Name = "TDataBase"
        Me.TDataBase.Text = "<DataBase>"
        '
        'TAnnoSociale
        '
        Me.TAnnoSociale.BeginGroup = True
        Me.TAnnoSociale.Font = New System.Drawing.Font("Arial Rounded MT Bold", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAnnoSociale.ForeColor = System.Drawing.Color.Green
        Me.TAnnoSociale.Image = CType(resources.GetObject("TAnnoSociale.Image"), System.Drawing.Image)
        Me.TAnnoSociale.Name = "TAnnoSociale"
        Me.TAnnoSociale.Text = "<Anno Soc.>"
        '
        'TConnessione
        '
        Me.TConnessione.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TConnessione.ForeColor = System.Drawing.Color.Navy
        Me.TConnessione.Image = CType(resources.GetObject("TConnessione.Image"), System.Drawing.Image)
        Me.TConnessione.Name = "TConnessione"
        Me.TConnessione.Text = "ON - LINE"
        '
        'LabelItem5
        '
        Me.LabelItem5.BeginGroup = True
        Me.LabelItem5.Name = "LabelItem5"
        Me.LabelItem5.Text = " "
        '
        'TGestioneAgenti
        '
        Me.TGestioneAgenti.Font = New System.Drawing.Font("Arial Rounded MT Bold", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGestioneAgenti.ForeColor = System.Drawing.Color.Green
        Me.TGestioneAgenti.Image = CType(resources.GetObject("TGestioneAgenti.Image"), System.Drawing.Image)
        Me.TGestioneAgenti.Name = "TGestioneAgenti"
        Me.TGestioneAgenti.Text = "<Gest. Agenti :>"
        '
        'Label_messaggio
        '
        Me.Label_messaggio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_messaggio.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_messaggio.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.Label_messaggio.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.Label_messaggio.BackgroundStyle.BorderBottomWidth = 2
        Me.Label_messaggio.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_messaggio.Font = New System.Drawing.Font("Segoe UI", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_messaggio.ForeColor = System.Drawing.Color.Navy
        Me.Label_messaggio.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.Label_messaggio.Location = New System.Drawing.Point(22, 71)
        Me.Label_messaggio.Name = "Label_messaggio"
        Me.Label_messaggio.Size = New System.Drawing.Size(322, 67)
        Me.Label_messaggio.TabIndex = 244
        Me.Label_messaggio.Text = "Label_Messaggio"
        Me.Label_messaggio.TextAlignment = System.Drawing.StringAlignment.Far
        Me.Label_messaggio.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.Label_messaggio.WordWrap = True
        '
        'PAlert
        '
        Me.PAlert.BackColor = System.Drawing.Color.Transparent
        Me.PAlert.Image = CType(resources.GetObject("PAlert.Image"), System.Drawing.Image)
        Me.PAlert.Location = New System.Drawing.Point(20, 71)
        Me.PAlert.Margin = New System.Windows.Forms.Padding(4)
        Me.PAlert.Name = "PAlert"
        Me.PAlert.Size = New System.Drawing.Size(33, 32)
        Me.PAlert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PAlert.TabIndex = 243
        Me.PAlert.TabStop = False
        Me.PAlert.Visible = False
        '
        'ProgressBar_Caricamento
        '
        Me.ProgressBar_Caricamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_Caricamento.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ProgressBar_Caricamento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBar_Caricamento.ChunkColor = System.Drawing.Color.Green
        Me.ProgressBar_Caricamento.ChunkColor2 = System.Drawing.Color.Green
        Me.ProgressBar_Caricamento.Location = New System.Drawing.Point(22, 144)
        Me.ProgressBar_Caricamento.Name = "ProgressBar_Caricamento"
        Me.ProgressBar_Caricamento.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee
        Me.ProgressBar_Caricamento.Size = New System.Drawing.Size(478, 33)
        Me.ProgressBar_Caricamento.Step = 20
        Me.ProgressBar_Caricamento.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ProgressBar_Caricamento.TabIndex = 242
        Me.ProgressBar_Caricamento.Text = "Caricamento in corso ... "
        Me.ProgressBar_Caricamento.TextVisible = True
        Me.ProgressBar_Caricamento.Value = 50
        Me.ProgressBar_Caricamento.Visible = False
        '
        'ControlContainerItem2
        '
        Me.ControlContainerItem2.AllowItemResize = True
        Me.ControlContainerItem2.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem2.Name = "ControlContainerItem2"
        '
        'TimercontrolliRemoti
        '
        Me.TimercontrolliRemoti.Interval = 10000
        '
        'BI_Associazioni
        '
        Me.BI_Associazioni.ForeColor = System.Drawing.Color.Blue
        Me.BI_Associazioni.Image = CType(resources.GetObject("BI_Associazioni.Image"), System.Drawing.Image)
        Me.BI_Associazioni.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.BI_Associazioni.ImagePaddingHorizontal = 20
        Me.BI_Associazioni.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Associazioni.Name = "BI_Associazioni"
        Me.BI_Associazioni.SubItemsExpandWidth = 14
        Me.BI_Associazioni.Text = "Anagrafica  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Associazioni"
        Me.BI_Associazioni.Visible = False
        '
        'BI_Cooperativa
        '
        Me.BI_Cooperativa.ForeColor = System.Drawing.Color.Blue
        Me.BI_Cooperativa.Image = CType(resources.GetObject("BI_Cooperativa.Image"), System.Drawing.Image)
        Me.BI_Cooperativa.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.BI_Cooperativa.ImagePaddingHorizontal = 12
        Me.BI_Cooperativa.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Cooperativa.Name = "BI_Cooperativa"
        Me.BI_Cooperativa.SubItemsExpandWidth = 14
        Me.BI_Cooperativa.Text = "Anagrafica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cooperative"
        Me.BI_Cooperativa.Visible = False
        '
        'BI_Socio
        '
        Me.BI_Socio.ForeColor = System.Drawing.Color.Blue
        Me.BI_Socio.Image = CType(resources.GetObject("BI_Socio.Image"), System.Drawing.Image)
        Me.BI_Socio.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.BI_Socio.ImagePaddingHorizontal = 12
        Me.BI_Socio.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Socio.Name = "BI_Socio"
        Me.BI_Socio.SubItemsExpandWidth = 14
        Me.BI_Socio.Text = "Anagrafica    Soci"
        Me.BI_Socio.Visible = False
        '
        'LabelItem2
        '
        Me.LabelItem2.BeginGroup = True
        Me.LabelItem2.Name = "LabelItem2"
        '
        'BI_Vettori
        '
        Me.BI_Vettori.ForeColor = System.Drawing.Color.Navy
        Me.BI_Vettori.Image = CType(resources.GetObject("BI_Vettori.Image"), System.Drawing.Image)
        Me.BI_Vettori.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.BI_Vettori.ImagePaddingHorizontal = 12
        Me.BI_Vettori.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Vettori.Name = "BI_Vettori"
        Me.BI_Vettori.SubItemsExpandWidth = 14
        Me.BI_Vettori.Text = "Anagrafica Vettori"
        Me.BI_Vettori.Visible = False
        '
        'BI_Autisti
        '
        Me.BI_Autisti.ForeColor = System.Drawing.Color.Navy
        Me.BI_Autisti.Image = CType(resources.GetObject("BI_Autisti.Image"), System.Drawing.Image)
        Me.BI_Autisti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.BI_Autisti.ImagePaddingHorizontal = 12
        Me.BI_Autisti.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Autisti.Name = "BI_Autisti"
        Me.BI_Autisti.SubItemsExpandWidth = 14
        Me.BI_Autisti.Text = "Anagrafica Autisti"
        Me.BI_Autisti.Visible = False
        '
        'LabelItem3
        '
        Me.LabelItem3.BeginGroup = True
        Me.LabelItem3.Name = "LabelItem3"
        '
        'BI_Clienti
        '
        Me.BI_Clienti.ForeColor = System.Drawing.Color.DarkBlue
        Me.BI_Clienti.Image = CType(resources.GetObject("BI_Clienti.Image"), System.Drawing.Image)
        Me.BI_Clienti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.BI_Clienti.ImagePaddingHorizontal = 12
        Me.BI_Clienti.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Clienti.Name = "BI_Clienti"
        Me.BI_Clienti.SubItemsExpandWidth = 14
        Me.BI_Clienti.Text = "Anagrafica Clienti"
        Me.BI_Clienti.Visible = False
        '
        'BI_Fornitori
        '
        Me.BI_Fornitori.ForeColor = System.Drawing.Color.DarkBlue
        Me.BI_Fornitori.Image = CType(resources.GetObject("BI_Fornitori.Image"), System.Drawing.Image)
        Me.BI_Fornitori.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.BI_Fornitori.ImagePaddingHorizontal = 12
        Me.BI_Fornitori.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Fornitori.Name = "BI_Fornitori"
        Me.BI_Fornitori.SubItemsExpandWidth = 14
        Me.BI_Fornitori.Text = "Anagrafica Fornitori"
        Me.BI_Fornitori.Visible = False
        '
        'BI_Venditori
        '
        Me.BI_Venditori.ForeColor = System.Drawing.Color.DarkBlue
        Me.BI_Venditori.Image = CType(resources.GetObject("BI_Venditori.Image"), System.Drawing.Image)
        Me.BI_Venditori.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.BI_Venditori.ImagePaddingHorizontal = 12
        Me.BI_Venditori.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BI_Venditori.Name = "BI_Venditori"
        Me.BI_Venditori.SubItemsExpandWidth = 14
        Me.BI_Venditori.Text = "Anagrafica Venditori"
        Me.BI_Venditori.Visible = False
        '
        'Li_Anagrafiche_Agenti
        '
        Me.Li_Anagrafiche_Agenti.BeginGroup = True
        Me.Li_Anagrafiche_Agenti.Name = "Li_Anagrafiche_Agenti"
        '
        'Bi_Agenti
        '
        Me.Bi_Agenti.ForeColor = System.Drawing.Color.DarkBlue
        Me.Bi_Agenti.Image = CType(resources.GetObject("Bi_Agenti.Image"), System.Drawing.Image)
        Me.Bi_Agenti.ImageFixedSize = New System.Drawing.Size(20, 20)
        Me.Bi_Agenti.ImagePaddingHorizontal = 12
        Me.Bi_Agenti.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Bi_Agenti.Name = "Bi_Agenti"
        Me.Bi_Agenti.SubItemsExpandWidth = 14
        Me.Bi_Agenti.Text = "Anagrafica" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Agenti"
        Me.Bi_Agenti.Visible = False
        '
        'LabelItem1
        '
        Me.LabelItem1.Image = CType(resources.GetObject("LabelItem1.Image"), System.Drawing.Image)
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Text = "Attesa di Connessione ...."
        '
        'WorkerCheckremoto
        '
        Me.WorkerCheckremoto.WorkerReportsProgress = True
        Me.WorkerCheckremoto.WorkerSupportsCancellation = True
        '
        'ImgConnessione
        '
        Me.ImgConnessione.Images.AddRange(Global.CALRIRIA.ObtaFen.My.Resources.Resources.ImmaginiVuote(2))
        Me.ImgConnessione.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgConnessione.Images.SetKeyName(0, "connected24.png")
        Me.ImgConnessione.Images.SetKeyName(1, "disconnected.png")
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.HotFontUnderline = True
        Me.ButtonItem3.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonItem3.HoverImage = CType(resources.GetObject("ButtonItem3.HoverImage"), System.Drawing.Image)
        Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
        Me.ButtonItem3.ImagePaddingHorizontal = 135
        Me.ButtonItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.ButtonItem3.Text = "Scuole Pervente/non Assegnate"
        '
        'PanelAlarm
        '
        Me.PanelAlarm.AllowDrop = True
        Me.PanelAlarm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelAlarm.ButtonImageCollapse = CType(resources.GetObject("PanelAlarm.ButtonImageCollapse"), System.Drawing.Image)
        Me.PanelAlarm.CollapseDirection = CType(1, DevComponents.DotNetBar.eCollapseDirection)
        Me.PanelAlarm.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelAlarm.Controls.Add(Me.LabelX1)
        Me.PanelAlarm.Controls.Add(Me.ProgressBar_stato)
        Me.PanelAlarm.Controls.Add(Me.PictureBox1)
        Me.PanelAlarm.Controls.Add(Me.ProgressBar_Caricamento)
        Me.PanelAlarm.Controls.Add(Me.PAlert)
        Me.PanelAlarm.Controls.Add(Me.Label_messaggio)
        Me.PanelAlarm.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelAlarm.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelAlarm.HideControlsWhenCollapsed = True
        Me.PanelAlarm.Location = New System.Drawing.Point(767, 264)
        Me.PanelAlarm.Name = "PanelAlarm"
        Me.PanelAlarm.Size = New System.Drawing.Size(505, 225)
        '
        '
        '
        Me.PanelAlarm.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelAlarm.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelAlarm.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelAlarm.Style.BorderColor.Color = System.Drawing.Color.Silver
        Me.PanelAlarm.Style.ForeColor.ColorSchemePart = CType(40, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelAlarm.Style.GradientAngle = 90
        '
        '
        '
        Me.PanelAlarm.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        '
        '
        '
        Me.PanelAlarm.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelAlarm.TabIndex = 25
        Me.PanelAlarm.TabStop = True
        Me.PanelAlarm.ThemeAware = True
        Me.PanelAlarm.TitleHeight = 30
        '
        '
        '
        Me.PanelAlarm.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelAlarm.TitleStyle.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelAlarm.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelAlarm.TitleStyle.BorderColor.Color = System.Drawing.Color.Silver
        Me.PanelAlarm.TitleStyle.BorderWidth = 2
        Me.PanelAlarm.TitleStyle.ForeColor.Color = System.Drawing.Color.Navy
        Me.PanelAlarm.TitleStyle.GradientAngle = 90
        Me.PanelAlarm.TitleText = "A t t e n z i o n e"
        Me.PanelAlarm.Visible = False
        '
        'LabelX1
        '
        Me.LabelX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX1.BackgroundStyle.BorderBottomColor = System.Drawing.Color.Navy
        Me.LabelX1.BackgroundStyle.BorderBottomWidth = 2
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Segoe UI", 10.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Navy
        Me.LabelX1.Image = CType(resources.GetObject("LabelX1.Image"), System.Drawing.Image)
        Me.LabelX1.Location = New System.Drawing.Point(20, 36)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(473, 29)
        Me.LabelX1.TabIndex = 248
        Me.LabelX1.Text = "AGGIORNAMENTO DATI IN CORSO"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'ProgressBar_stato
        '
        Me.ProgressBar_stato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar_stato.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ProgressBar_stato.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBar_stato.ChunkColor = System.Drawing.Color.SteelBlue
        Me.ProgressBar_stato.ChunkColor2 = System.Drawing.Color.SteelBlue
        Me.ProgressBar_stato.Font = New System.Drawing.Font("Verdana", 7.8!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressBar_stato.Location = New System.Drawing.Point(22, 183)
        Me.ProgressBar_stato.Name = "ProgressBar_stato"
        Me.ProgressBar_stato.Size = New System.Drawing.Size(471, 33)
        Me.ProgressBar_stato.Style = CType(1, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ProgressBar_stato.TabIndex = 247
        Me.ProgressBar_stato.Text = "Completamento Operazione"
        Me.ProgressBar_stato.TextVisible = True
        Me.ProgressBar_stato.UseWaitCursor = True
        Me.ProgressBar_stato.Value = 1
        Me.ProgressBar_stato.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(355, 71)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(145, 67)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 246
        Me.PictureBox1.TabStop = False
        '
        'ButtonItem5
        '
        Me.ButtonItem5.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem5.HotFontUnderline = True
        Me.ButtonItem5.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonItem5.HoverImage = CType(resources.GetObject("ButtonItem5.HoverImage"), System.Drawing.Image)
        Me.ButtonItem5.Image = CType(resources.GetObject("ButtonItem5.Image"), System.Drawing.Image)
        Me.ButtonItem5.ImagePaddingHorizontal = 78
        Me.ButtonItem5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.PopupAnimation = DevComponents.DotNetBar.ePopupAnimation.None
        Me.ButtonItem5.Text = "Anagrafe Magazzini"
        '
        'ImgNotification
        '
        Me.ImgNotification.Images.AddRange(Global.CALRIRIA.ObtaFen.My.Resources.Resources.ImmaginiVuote(1))
        Me.ImgNotification.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgNotification.Images.SetKeyName(0, "icons8-info-squared-48.png")
        '
        'WorkerAdozioni
        '
        Me.WorkerAdozioni.WorkerReportsProgress = True
        Me.WorkerAdozioni.WorkerSupportsCancellation = True
        '
        'TimerAdozioni
        '
        Me.TimerAdozioni.Interval = 15000
        '
        'lbl_Voice
        '
        Me.lbl_Voice.BeginGroup = True
        Me.lbl_Voice.Name = "lbl_Voice"
        Me.lbl_Voice.Text = " "
        '
        'lbl_RuoloServer
        '
        Me.lbl_RuoloServer.BeginGroup = True
        Me.lbl_RuoloServer.Name = "lbl_RuoloServer"
        Me.lbl_RuoloServer.Text = " "
        '
        'Label_alarmAdozioni
        '
        Me.Label_alarmAdozioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_alarmAdozioni.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.Label_alarmAdozioni.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Label_alarmAdozioni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_alarmAdozioni.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_alarmAdozioni.ForeColor = System.Drawing.Color.Red
        Me.Label_alarmAdozioni.Location = New System.Drawing.Point(876, 652)
        Me.Label_alarmAdozioni.Name = "Label_alarmAdozioni"
        Me.Label_alarmAdozioni.Size = New System.Drawing.Size(75, 23)
        Me.Label_alarmAdozioni.TabIndex = 246
        Me.Label_alarmAdozioni.Text = "Adozioni"
        Me.Label_alarmAdozioni.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray)
        Me.SuperTooltip1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        '
        'PanelDashBoard
        '
        Me.PanelDashBoard.AllowDrop = True
        Me.PanelDashBoard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelDashBoard.AnimationTime = 500
        Me.PanelDashBoard.ButtonImageCollapse = CType(resources.GetObject("PanelDashBoard.ButtonImageCollapse"), System.Drawing.Image)
        Me.PanelDashBoard.CollapseDirection = CType(1, DevComponents.DotNetBar.eCollapseDirection)
        Me.PanelDashBoard.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelDashBoard.Controls.Add(Me.panel_Vuoti)
        Me.PanelDashBoard.Controls.Add(Me.panel_Scuole)
        Me.PanelDashBoard.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelDashBoard.Font = New System.Drawing.Font("Tahoma", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelDashBoard.HideControlsWhenCollapsed = True
        Me.PanelDashBoard.Location = New System.Drawing.Point(10, 189)
        Me.PanelDashBoard.Name = "PanelDashBoard"
        Me.PanelDashBoard.Size = New System.Drawing.Size(446, 293)
        '
        '
        '
        Me.PanelDashBoard.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDashBoard.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelDashBoard.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelDashBoard.Style.BorderColor.Color = System.Drawing.Color.Silver
        Me.PanelDashBoard.Style.ForeColor.ColorSchemePart = CType(40, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelDashBoard.Style.GradientAngle = 90
        '
        '
        '
        Me.PanelDashBoard.StyleMouseDown.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        '
        '
        '
        Me.PanelDashBoard.StyleMouseOver.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelDashBoard.TabIndex = 248
        Me.PanelDashBoard.TabStop = True
        Me.PanelDashBoard.ThemeAware = True
        Me.PanelDashBoard.TitleHeight = 30
        '
        '
        '
        Me.PanelDashBoard.TitleStyle.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelDashBoard.TitleStyle.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelDashBoard.TitleStyle.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelDashBoard.TitleStyle.BorderColor.Color = System.Drawing.Color.Silver
        Me.PanelDashBoard.TitleStyle.BorderWidth = 2
        Me.PanelDashBoard.TitleStyle.ForeColor.Color = System.Drawing.Color.Navy
        Me.PanelDashBoard.TitleStyle.GradientAngle = 90
        Me.PanelDashBoard.TitleText = "% AVANZAMENTO DATI"
        Me.PanelDashBoard.Visible = False
        '
        'panel_Vuoti
        '
        Me.panel_Vuoti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_Vuoti.BackColor = System.Drawing.Color.SeaGreen
        Me.panel_Vuoti.BackgroundImage = CType(resources.GetObject("panel_Vuoti.BackgroundImage"), System.Drawing.Image)
        Me.panel_Vuoti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panel_Vuoti.Controls.Add(Me.LabelX6)
        Me.panel_Vuoti.Controls.Add(Me.label_PercentualiPlessiNUM)
        Me.panel_Vuoti.Controls.Add(Me.label_totPlessiPervenuteNUM)
        Me.panel_Vuoti.Controls.Add(Me.label_totPlessiNUM)
        Me.panel_Vuoti.Controls.Add(Me.LabelX2)
        Me.panel_Vuoti.Controls.Add(Me.LabelX3)
        Me.panel_Vuoti.Controls.Add(Me.LabelX4)
        Me.panel_Vuoti.Location = New System.Drawing.Point(4, 169)
        Me.panel_Vuoti.Name = "panel_Vuoti"
        Me.panel_Vuoti.Size = New System.Drawing.Size(437, 134)
        Me.panel_Vuoti.TabIndex = 11
        '
        'LabelX6
        '
        Me.LabelX6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX6.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX6.BackgroundStyle.BorderBottomColor = System.Drawing.Color.White
        Me.LabelX6.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX6.ForeColor = System.Drawing.Color.White
        Me.LabelX6.Location = New System.Drawing.Point(70, 0)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(364, 25)
        Me.LabelX6.TabIndex = 9
        Me.LabelX6.Text = "Statistiche Sedi Pervenute"
        '
        'label_PercentualiPlessiNUM
        '
        '
        '
        '
        Me.label_PercentualiPlessiNUM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_PercentualiPlessiNUM.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_PercentualiPlessiNUM.ForeColor = System.Drawing.Color.White
        Me.label_PercentualiPlessiNUM.Location = New System.Drawing.Point(297, 86)
        Me.label_PercentualiPlessiNUM.Name = "label_PercentualiPlessiNUM"
        Me.label_PercentualiPlessiNUM.Size = New System.Drawing.Size(85, 20)
        Me.label_PercentualiPlessiNUM.TabIndex = 8
        Me.label_PercentualiPlessiNUM.Text = "0"
        '
        'label_totPlessiPervenuteNUM
        '
        '
        '
        '
        Me.label_totPlessiPervenuteNUM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_totPlessiPervenuteNUM.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_totPlessiPervenuteNUM.ForeColor = System.Drawing.Color.White
        Me.label_totPlessiPervenuteNUM.Location = New System.Drawing.Point(297, 26)
        Me.label_totPlessiPervenuteNUM.Name = "label_totPlessiPervenuteNUM"
        Me.label_totPlessiPervenuteNUM.Size = New System.Drawing.Size(85, 29)
        Me.label_totPlessiPervenuteNUM.TabIndex = 7
        Me.label_totPlessiPervenuteNUM.Text = "0"
        '
        'label_totPlessiNUM
        '
        '
        '
        '
        Me.label_totPlessiNUM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_totPlessiNUM.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_totPlessiNUM.ForeColor = System.Drawing.Color.White
        Me.label_totPlessiNUM.Location = New System.Drawing.Point(297, 52)
        Me.label_totPlessiNUM.Name = "label_totPlessiNUM"
        Me.label_totPlessiNUM.Size = New System.Drawing.Size(85, 29)
        Me.label_totPlessiNUM.TabIndex = 6
        Me.label_totPlessiNUM.Text = "0"
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.White
        Me.LabelX2.Location = New System.Drawing.Point(69, 86)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.PaddingRight = 5
        Me.LabelX2.Size = New System.Drawing.Size(213, 20)
        Me.LabelX2.TabIndex = 5
        Me.LabelX2.Text = "% Sedi Pervenute"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.White
        Me.LabelX3.Location = New System.Drawing.Point(69, 52)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.PaddingRight = 5
        Me.LabelX3.Size = New System.Drawing.Size(213, 29)
        Me.LabelX3.TabIndex = 4
        Me.LabelX3.Text = "Totale Sedi In Archivio"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.White
        Me.LabelX4.Location = New System.Drawing.Point(69, 26)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.PaddingRight = 5
        Me.LabelX4.Size = New System.Drawing.Size(213, 29)
        Me.LabelX4.TabIndex = 3
        Me.LabelX4.Text = "Tot. Sedi Pervenute"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'panel_Scuole
        '
        Me.panel_Scuole.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_Scuole.BackColor = System.Drawing.Color.SeaGreen
        Me.panel_Scuole.BackgroundImage = CType(resources.GetObject("panel_Scuole.BackgroundImage"), System.Drawing.Image)
        Me.panel_Scuole.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panel_Scuole.Controls.Add(Me.LabelX5)
        Me.panel_Scuole.Controls.Add(Me.label_PercentualiScuoleNUM)
        Me.panel_Scuole.Controls.Add(Me.label_totScuolePervenuteNUM)
        Me.panel_Scuole.Controls.Add(Me.label_totScuoleNUM)
        Me.panel_Scuole.Controls.Add(Me.label_PercentualiScuole)
        Me.panel_Scuole.Controls.Add(Me.label_totScuolePervenute)
        Me.panel_Scuole.Controls.Add(Me.label_totScuole)
        Me.panel_Scuole.Location = New System.Drawing.Point(4, 32)
        Me.panel_Scuole.Name = "panel_Scuole"
        Me.panel_Scuole.Size = New System.Drawing.Size(437, 134)
        Me.panel_Scuole.TabIndex = 10
        '
        'LabelX5
        '
        Me.LabelX5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.LabelX5.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.LabelX5.BackgroundStyle.BorderBottomColor = System.Drawing.Color.White
        Me.LabelX5.BackgroundStyle.BorderBottomWidth = 1
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("Tahoma", 10.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX5.ForeColor = System.Drawing.Color.White
        Me.LabelX5.Location = New System.Drawing.Point(70, 3)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(364, 25)
        Me.LabelX5.TabIndex = 6
        Me.LabelX5.Text = "Statistiche Plessi Pervenuti"
        '
        'label_PercentualiScuoleNUM
        '
        '
        '
        '
        Me.label_PercentualiScuoleNUM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_PercentualiScuoleNUM.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_PercentualiScuoleNUM.ForeColor = System.Drawing.Color.White
        Me.label_PercentualiScuoleNUM.Location = New System.Drawing.Point(298, 104)
        Me.label_PercentualiScuoleNUM.Name = "label_PercentualiScuoleNUM"
        Me.label_PercentualiScuoleNUM.Size = New System.Drawing.Size(85, 29)
        Me.label_PercentualiScuoleNUM.TabIndex = 5
        Me.label_PercentualiScuoleNUM.Text = "0"
        '
        'label_totScuolePervenuteNUM
        '
        '
        '
        '
        Me.label_totScuolePervenuteNUM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_totScuolePervenuteNUM.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_totScuolePervenuteNUM.ForeColor = System.Drawing.Color.White
        Me.label_totScuolePervenuteNUM.Location = New System.Drawing.Point(298, 34)
        Me.label_totScuolePervenuteNUM.Name = "label_totScuolePervenuteNUM"
        Me.label_totScuolePervenuteNUM.Size = New System.Drawing.Size(85, 29)
        Me.label_totScuolePervenuteNUM.TabIndex = 4
        Me.label_totScuolePervenuteNUM.Text = "0"
        '
        'label_totScuoleNUM
        '
        '
        '
        '
        Me.label_totScuoleNUM.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_totScuoleNUM.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_totScuoleNUM.ForeColor = System.Drawing.Color.White
        Me.label_totScuoleNUM.Location = New System.Drawing.Point(298, 69)
        Me.label_totScuoleNUM.Name = "label_totScuoleNUM"
        Me.label_totScuoleNUM.Size = New System.Drawing.Size(85, 27)
        Me.label_totScuoleNUM.TabIndex = 3
        Me.label_totScuoleNUM.Text = "0"
        '
        'label_PercentualiScuole
        '
        '
        '
        '
        Me.label_PercentualiScuole.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_PercentualiScuole.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_PercentualiScuole.ForeColor = System.Drawing.Color.White
        Me.label_PercentualiScuole.Location = New System.Drawing.Point(70, 104)
        Me.label_PercentualiScuole.Name = "label_PercentualiScuole"
        Me.label_PercentualiScuole.PaddingRight = 5
        Me.label_PercentualiScuole.Size = New System.Drawing.Size(213, 29)
        Me.label_PercentualiScuole.TabIndex = 2
        Me.label_PercentualiScuole.Text = "% Plessi Pervenuti"
        Me.label_PercentualiScuole.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'label_totScuolePervenute
        '
        '
        '
        '
        Me.label_totScuolePervenute.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_totScuolePervenute.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_totScuolePervenute.ForeColor = System.Drawing.Color.White
        Me.label_totScuolePervenute.Location = New System.Drawing.Point(70, 69)
        Me.label_totScuolePervenute.Name = "label_totScuolePervenute"
        Me.label_totScuolePervenute.PaddingRight = 5
        Me.label_totScuolePervenute.Size = New System.Drawing.Size(213, 27)
        Me.label_totScuolePervenute.TabIndex = 1
        Me.label_totScuolePervenute.Text = "Totale Plessi In Archivio"
        Me.label_totScuolePervenute.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'label_totScuole
        '
        '
        '
        '
        Me.label_totScuole.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.label_totScuole.Font = New System.Drawing.Font("Tahoma", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_totScuole.ForeColor = System.Drawing.Color.White
        Me.label_totScuole.Location = New System.Drawing.Point(70, 34)
        Me.label_totScuole.Name = "label_totScuole"
        Me.label_totScuole.PaddingRight = 5
        Me.label_totScuole.Size = New System.Drawing.Size(213, 29)
        Me.label_totScuole.TabIndex = 0
        Me.label_totScuole.Text = "Tot. Plessi Pervenuti"
        Me.label_totScuole.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'ButtonItem6
        '
        Me.ButtonItem6.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem6.HotFontUnderline = True
        Me.ButtonItem6.HotForeColor = System.Drawing.Color.Navy
        Me.ButtonItem6.HoverImage = CType(resources.GetObject("ButtonItem6.HoverImage"), System.Drawing.Image)
        Me.ButtonItem6.Image = CType(resources.GetObject("ButtonItem6.Image"), System.Drawing.Image)
        Me.ButtonItem6.ImagePaddingHorizontal = 15
        Me.ButtonItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.PopupAnimation = CType(5, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem6.Text = "Visualizza/Stampa"
        '
        'ButtonItem7
        '
        Me.ButtonItem7.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem7.HotFontUnderline = True
        Me.ButtonItem7.HotForeColor = System.Drawing.Color.Navy
        Me.ButtonItem7.HoverImage = CType(resources.GetObject("ButtonItem7.HoverImage"), System.Drawing.Image)
        Me.ButtonItem7.Image = CType(resources.GetObject("ButtonItem7.Image"), System.Drawing.Image)
        Me.ButtonItem7.ImagePaddingHorizontal = 15
        Me.ButtonItem7.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.PopupAnimation = CType(5, DevComponents.DotNetBar.ePopupAnimation)
        Me.ButtonItem7.Text = "Visualizza/Stampa"
        '
        'LabelItem4
        '
        Me.LabelItem4.BeginGroup = True
        Me.LabelItem4.Font = New System.Drawing.Font("Arial Rounded MT Bold", 7.8!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem4.ForeColor = System.Drawing.Color.Green
        Me.LabelItem4.Image = CType(resources.GetObject("LabelItem4.Image"), System.Drawing.Image)
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.Text = "<Anno Soc.>"
        '
        'MdiForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1282, 437)
        Me.Controls.Add(Me.PanelDashBoard)
        Me.Controls.Add(Me.Label_alarmAdozioni)
        Me.Controls.Add(Me.PanelAlarm)
        Me.Controls.Add(Me.Ribon_statusStrip)
        Me.Controls.Add(Me.RControlMain)
        Me.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "MdiForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MdiForm"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.RControlMain.ResumeLayout(False)
        Me.RControlMain.PerformLayout()
        Me.Ribbon_PanelAdozioni.ResumeLayout(False)
        Me.RibbonPanel9.ResumeLayout(False)
        Me.Panel_Stampe.ResumeLayout(False)
        Me.Ribon_ArchiviBase.ResumeLayout(False)
        Me.RibbonPanel3.ResumeLayout(False)
        Me.RB_Ordini.ResumeLayout(False)
        Me.RibbonPanel7.ResumeLayout(False)
        Me.Ribbon_Strumenti.ResumeLayout(False)
        Me.Panel_Magazzino.ResumeLayout(False)
        Me.RibbonPanel6.ResumeLayout(False)
        Me.Panel_SubAgenti.ResumeLayout(False)
        Me.Ribon_statusStrip.ResumeLayout(False)
        CType(Me.PAllamAdozioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_ImageAzienda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PAlert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelAlarm.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDashBoard.ResumeLayout(False)
        Me.panel_Vuoti.ResumeLayout(False)
        Me.panel_Scuole.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
