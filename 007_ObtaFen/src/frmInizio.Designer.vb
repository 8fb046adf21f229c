<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInizio
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInizio))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem29 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem38 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem45 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem50 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem51 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem52 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem53 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem54 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem55 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem56 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ReduceOperation1 As DevExpress.XtraBars.Ribbon.ReduceOperation = New DevExpress.XtraBars.Ribbon.ReduceOperation()
        Dim ReduceOperation2 As DevExpress.XtraBars.Ribbon.ReduceOperation = New DevExpress.XtraBars.Ribbon.ReduceOperation()
        Dim ReduceOperation3 As DevExpress.XtraBars.Ribbon.ReduceOperation = New DevExpress.XtraBars.Ribbon.ReduceOperation()
        Me.riControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.ApplicationMenu1 = New DevExpress.XtraBars.Ribbon.ApplicationMenu(Me.components)
        Me.btnWeb = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAdo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaStatistiche = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCambiMedie = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCambiSup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLibri = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnEsci = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAgenzie = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSedi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPlessi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAnagSubAgenti = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImporta = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAssociaAgente = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSostituisciAgente = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaElenco = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaInizio = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStatAgente = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPannelloProv = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPossesso = New DevExpress.XtraBars.BarButtonItem()
        Me.btnStampaAnag = New DevExpress.XtraBars.BarButtonItem()
        Me.btnstampaScuole = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImportAnnoPrecedente = New DevExpress.XtraBars.BarButtonItem()
        Me.btnConfig = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAggProcedura = New DevExpress.XtraBars.BarButtonItem()
        Me.btnInfo = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDatiLicenza = New DevExpress.XtraBars.BarButtonItem()
        Me.btnElencoOpere = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSoci = New DevExpress.XtraBars.BarButtonItem()
        Me.btnEditori = New DevExpress.XtraBars.BarButtonItem()
        Me.ArchiviRibbon = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.PageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.AgentiRibbon = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.PageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.AdoRibbon = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.PageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.StampeRibbon = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.PageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.StrumentiRibbon = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.PageGroup11 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PageGroup12 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.HelpRibbon = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.PageGroup13 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.PageGroup14 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.newAdozioni = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stsProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.stsMessaggio = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stsPrg = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stsUtente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stsServer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Notify = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.riControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'riControl
        '
        Me.riControl.ApplicationButtonDropDownControl = Me.ApplicationMenu1
        Me.riControl.ApplicationIcon = CType(resources.GetObject("riControl.ApplicationIcon"), System.Drawing.Bitmap)
        Me.riControl.ExpandCollapseItem.Id = 0
        Me.riControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.riControl.ExpandCollapseItem, Me.btnAgenzie, Me.btnSedi, Me.btnPlessi, Me.btnLibri, Me.btnAnagSubAgenti, Me.btnImporta, Me.btnAssociaAgente, Me.btnSostituisciAgente, Me.btnStampaElenco, Me.btnStampaInizio, Me.btnStatAgente, Me.btnPannelloProv, Me.btnAdo, Me.btnWeb, Me.btnPossesso, Me.btnStampaAnag, Me.btnstampaScuole, Me.btnStampaStatistiche, Me.btnCambiMedie, Me.btnCambiSup, Me.btnImportAnnoPrecedente, Me.btnConfig, Me.btnAggProcedura, Me.btnInfo, Me.btnDatiLicenza, Me.btnElencoOpere, Me.BtnEsci, Me.btnSoci, Me.btnEditori})
        Me.riControl.Location = New System.Drawing.Point(0, 0)
        Me.riControl.MaxItemId = 1
        Me.riControl.Name = "riControl"
        Me.riControl.PageHeaderItemLinks.Add(Me.btnDatiLicenza)
        Me.riControl.PageHeaderItemLinks.Add(Me.btnInfo)
        Me.riControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.ArchiviRibbon, Me.AgentiRibbon, Me.AdoRibbon, Me.StampeRibbon, Me.StrumentiRibbon, Me.HelpRibbon})
        Me.riControl.Size = New System.Drawing.Size(1023, 144)
        Me.riControl.Toolbar.ItemLinks.Add(Me.btnWeb)
        Me.riControl.Toolbar.ItemLinks.Add(Me.btnAdo)
        Me.riControl.Toolbar.ItemLinks.Add(Me.BtnEsci)
        '
        'ApplicationMenu1
        '
        Me.ApplicationMenu1.ItemLinks.Add(Me.btnWeb)
        Me.ApplicationMenu1.ItemLinks.Add(Me.btnAdo)
        Me.ApplicationMenu1.ItemLinks.Add(Me.btnStampaStatistiche)
        Me.ApplicationMenu1.ItemLinks.Add(Me.btnCambiMedie)
        Me.ApplicationMenu1.ItemLinks.Add(Me.btnCambiSup)
        Me.ApplicationMenu1.ItemLinks.Add(Me.btnLibri)
        Me.ApplicationMenu1.ItemLinks.Add(Me.BtnEsci)
        Me.ApplicationMenu1.Name = "ApplicationMenu1"
        Me.ApplicationMenu1.Ribbon = Me.riControl
        '
        'btnWeb
        '
        Me.btnWeb.Caption = "Aggiorna adozioni da Web"
        Me.btnWeb.Glyph = CType(resources.GetObject("btnWeb.Glyph"), System.Drawing.Image)
        Me.btnWeb.Id = 17
        Me.btnWeb.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys))
        Me.btnWeb.Name = "btnWeb"
        Me.btnWeb.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem1.Text = "Aggiorna adozioni da web (CTRL+W)"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "Sincronizzazioni adozioni da web."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem13)
        Me.btnWeb.SuperTip = SuperToolTip1
        '
        'btnAdo
        '
        Me.btnAdo.Caption = "Visualizza/Stampa"
        Me.btnAdo.Glyph = CType(resources.GetObject("btnAdo.Glyph"), System.Drawing.Image)
        Me.btnAdo.Id = 16
        Me.btnAdo.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys))
        Me.btnAdo.Name = "btnAdo"
        Me.btnAdo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem2.Text = "Visualizza/stampa adozioni (CTRL+D)"
        ToolTipItem20.LeftIndent = 6
        ToolTipItem20.Text = "Visualizzazione/stampa delle adozioni scaricare da web."
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem20)
        Me.btnAdo.SuperTip = SuperToolTip2
        '
        'btnStampaStatistiche
        '
        Me.btnStampaStatistiche.Caption = "Statistiche adozionali"
        Me.btnStampaStatistiche.Glyph = CType(resources.GetObject("btnStampaStatistiche.Glyph"), System.Drawing.Image)
        Me.btnStampaStatistiche.Id = 21
        Me.btnStampaStatistiche.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys))
        Me.btnStampaStatistiche.Name = "btnStampaStatistiche"
        Me.btnStampaStatistiche.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem3.Text = "Stampa statistiche adozionali (CTRL+G)"
        ToolTipItem29.LeftIndent = 6
        ToolTipItem29.Text = "Stampa/Anteprima/Esporta statistiche adozionali "
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem29)
        Me.btnStampaStatistiche.SuperTip = SuperToolTip3
        '
        'btnCambiMedie
        '
        Me.btnCambiMedie.Caption = "TRIENNI Scuole Medie"
        Me.btnCambiMedie.Glyph = CType(resources.GetObject("btnCambiMedie.Glyph"), System.Drawing.Image)
        Me.btnCambiMedie.Id = 22
        Me.btnCambiMedie.Name = "btnCambiMedie"
        Me.btnCambiMedie.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnCambiSup
        '
        Me.btnCambiSup.Caption = "Adozioni x Anno di Prima Adozione"
        Me.btnCambiSup.Glyph = CType(resources.GetObject("btnCambiSup.Glyph"), System.Drawing.Image)
        Me.btnCambiSup.Id = 23
        Me.btnCambiSup.Name = "btnCambiSup"
        Me.btnCambiSup.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnLibri
        '
        Me.btnLibri.Caption = "Anagrafica testi"
        Me.btnLibri.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnLibri.Glyph = CType(resources.GetObject("btnLibri.Glyph"), System.Drawing.Image)
        Me.btnLibri.Id = 7
        Me.btnLibri.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys))
        Me.btnLibri.Name = "btnLibri"
        Me.btnLibri.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem4.Text = "Anagrafica Testi (CTRL+T)"
        ToolTipItem38.LeftIndent = 6
        ToolTipItem38.Text = "Visualizzazione anagrafica testi con numero di adozioni con filtro per editore e/o" & _
            " autore e/o materia e/o isbn."
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem38)
        Me.btnLibri.SuperTip = SuperToolTip4
        '
        'BtnEsci
        '
        Me.BtnEsci.Caption = "Chiudi Procedura"
        Me.BtnEsci.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.BtnEsci.Glyph = CType(resources.GetObject("BtnEsci.Glyph"), System.Drawing.Image)
        Me.BtnEsci.Id = 30
        Me.BtnEsci.Name = "BtnEsci"
        ToolTipTitleItem5.Text = "Chiudi Procedura"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        Me.BtnEsci.SuperTip = SuperToolTip5
        '
        'btnAgenzie
        '
        Me.btnAgenzie.Caption = "Agenzie"
        Me.btnAgenzie.Glyph = CType(resources.GetObject("btnAgenzie.Glyph"), System.Drawing.Image)
        Me.btnAgenzie.Id = 1
        Me.btnAgenzie.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys))
        Me.btnAgenzie.Name = "btnAgenzie"
        Me.btnAgenzie.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem6.Text = "Anagrafica Agenzia (CTRL+A)"
        ToolTipItem45.LeftIndent = 6
        ToolTipItem45.Text = "Visualizzazione dati anagrafici delle agenzie ALNEREL con relativi soci e mandati" & _
            vbCrLf & vbCrLf
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem45)
        Me.btnAgenzie.SuperTip = SuperToolTip6
        '
        'btnSedi
        '
        Me.btnSedi.Caption = "Sedi Scolastiche"
        Me.btnSedi.Glyph = CType(resources.GetObject("btnSedi.Glyph"), System.Drawing.Image)
        Me.btnSedi.Id = 5
        Me.btnSedi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys))
        Me.btnSedi.Name = "btnSedi"
        Me.btnSedi.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem7.Text = "Anagrafica sedi scolastiche (CTRL+B)"
        ToolTipItem50.LeftIndent = 6
        ToolTipItem50.Text = "Visualizzazione anagrafica sedi scolastiche con filtro per provincia,comune" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem50)
        Me.btnSedi.SuperTip = SuperToolTip7
        '
        'btnPlessi
        '
        Me.btnPlessi.Caption = "Plessi"
        Me.btnPlessi.Glyph = CType(resources.GetObject("btnPlessi.Glyph"), System.Drawing.Image)
        Me.btnPlessi.Id = 6
        Me.btnPlessi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys))
        Me.btnPlessi.Name = "btnPlessi"
        Me.btnPlessi.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem8.Text = "Anagrafica Plessi (CTRL+P)"
        ToolTipItem51.LeftIndent = 6
        ToolTipItem51.Text = "Visualizzazione anagrafica scuole con filtro per tipo scuola, provincia,comune.Po" & _
            "ssibilità di visualizzare mappa scuola e numero adozioni per scuola." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip8.Items.Add(ToolTipTitleItem8)
        SuperToolTip8.Items.Add(ToolTipItem51)
        Me.btnPlessi.SuperTip = SuperToolTip8
        '
        'btnAnagSubAgenti
        '
        Me.btnAnagSubAgenti.Caption = "Anagrafica sub-Agenti"
        Me.btnAnagSubAgenti.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnAnagSubAgenti.Glyph = CType(resources.GetObject("btnAnagSubAgenti.Glyph"), System.Drawing.Image)
        Me.btnAnagSubAgenti.Id = 8
        Me.btnAnagSubAgenti.Name = "btnAnagSubAgenti"
        Me.btnAnagSubAgenti.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem9.Text = "Anagrafica sub-Agenti (CTRL+V)"
        ToolTipItem52.LeftIndent = 6
        ToolTipItem52.Text = "Gestione anagrafica sub-agenti."
        SuperToolTip9.Items.Add(ToolTipTitleItem9)
        SuperToolTip9.Items.Add(ToolTipItem52)
        Me.btnAnagSubAgenti.SuperTip = SuperToolTip9
        '
        'btnImporta
        '
        Me.btnImporta.Caption = "Importa dati anno precedente"
        Me.btnImporta.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnImporta.Glyph = CType(resources.GetObject("btnImporta.Glyph"), System.Drawing.Image)
        Me.btnImporta.Id = 9
        Me.btnImporta.Name = "btnImporta"
        Me.btnImporta.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnAssociaAgente
        '
        Me.btnAssociaAgente.Caption = "Associazione per sub-Agente"
        Me.btnAssociaAgente.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnAssociaAgente.Glyph = CType(resources.GetObject("btnAssociaAgente.Glyph"), System.Drawing.Image)
        Me.btnAssociaAgente.Id = 10
        Me.btnAssociaAgente.Name = "btnAssociaAgente"
        Me.btnAssociaAgente.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnSostituisciAgente
        '
        Me.btnSostituisciAgente.Caption = "Sostituisci sub-Agente"
        Me.btnSostituisciAgente.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnSostituisciAgente.Glyph = CType(resources.GetObject("btnSostituisciAgente.Glyph"), System.Drawing.Image)
        Me.btnSostituisciAgente.Id = 11
        Me.btnSostituisciAgente.Name = "btnSostituisciAgente"
        Me.btnSostituisciAgente.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStampaElenco
        '
        Me.btnStampaElenco.Caption = "Elenco scuole non assegnate"
        Me.btnStampaElenco.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnStampaElenco.Glyph = CType(resources.GetObject("btnStampaElenco.Glyph"), System.Drawing.Image)
        Me.btnStampaElenco.Id = 12
        Me.btnStampaElenco.Name = "btnStampaElenco"
        Me.btnStampaElenco.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStampaInizio
        '
        Me.btnStampaInizio.Caption = "Inizi Ciclo x sub-Agente"
        Me.btnStampaInizio.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnStampaInizio.Glyph = CType(resources.GetObject("btnStampaInizio.Glyph"), System.Drawing.Image)
        Me.btnStampaInizio.Id = 13
        Me.btnStampaInizio.Name = "btnStampaInizio"
        Me.btnStampaInizio.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStatAgente
        '
        Me.btnStatAgente.Caption = "Report provvigioni sub-Agente"
        Me.btnStatAgente.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnStatAgente.Glyph = CType(resources.GetObject("btnStatAgente.Glyph"), System.Drawing.Image)
        Me.btnStatAgente.Id = 14
        Me.btnStatAgente.Name = "btnStatAgente"
        Me.btnStatAgente.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnPannelloProv
        '
        Me.btnPannelloProv.Caption = "Pannello provvigioni"
        Me.btnPannelloProv.CategoryGuid = New System.Guid("6ffddb2b-9015-4d97-a4c1-91613e0ef537")
        Me.btnPannelloProv.Glyph = CType(resources.GetObject("btnPannelloProv.Glyph"), System.Drawing.Image)
        Me.btnPannelloProv.Id = 15
        Me.btnPannelloProv.Name = "btnPannelloProv"
        Me.btnPannelloProv.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnPossesso
        '
        Me.btnPossesso.Caption = "Gestione Possesso"
        Me.btnPossesso.Glyph = CType(resources.GetObject("btnPossesso.Glyph"), System.Drawing.Image)
        Me.btnPossesso.Id = 18
        Me.btnPossesso.Name = "btnPossesso"
        Me.btnPossesso.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnStampaAnag
        '
        Me.btnStampaAnag.Caption = "Anagrafiche"
        Me.btnStampaAnag.Glyph = CType(resources.GetObject("btnStampaAnag.Glyph"), System.Drawing.Image)
        Me.btnStampaAnag.Id = 19
        Me.btnStampaAnag.Name = "btnStampaAnag"
        Me.btnStampaAnag.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem10.Text = "Anagrafiche"
        ToolTipItem53.LeftIndent = 6
        ToolTipItem53.Text = "Stampa Anagrafica Editori/agenzie/Soci/Scuola"
        SuperToolTip10.Items.Add(ToolTipTitleItem10)
        SuperToolTip10.Items.Add(ToolTipItem53)
        Me.btnStampaAnag.SuperTip = SuperToolTip10
        '
        'btnstampaScuole
        '
        Me.btnstampaScuole.Caption = "Scuole pervenute/non pervenute"
        Me.btnstampaScuole.Glyph = CType(resources.GetObject("btnstampaScuole.Glyph"), System.Drawing.Image)
        Me.btnstampaScuole.Id = 20
        Me.btnstampaScuole.Name = "btnstampaScuole"
        Me.btnstampaScuole.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem11.Text = "Stampa Scuole pervenute/non pervenute"
        ToolTipItem54.LeftIndent = 6
        ToolTipItem54.Text = "Stampa/Visualizza anagrafica scuole pervenute o non pervenute"
        SuperToolTip11.Items.Add(ToolTipTitleItem11)
        SuperToolTip11.Items.Add(ToolTipItem54)
        Me.btnstampaScuole.SuperTip = SuperToolTip11
        '
        'btnImportAnnoPrecedente
        '
        Me.btnImportAnnoPrecedente.Caption = "Import dati"
        Me.btnImportAnnoPrecedente.Enabled = False
        Me.btnImportAnnoPrecedente.Glyph = CType(resources.GetObject("btnImportAnnoPrecedente.Glyph"), System.Drawing.Image)
        Me.btnImportAnnoPrecedente.Id = 24
        Me.btnImportAnnoPrecedente.Name = "btnImportAnnoPrecedente"
        Me.btnImportAnnoPrecedente.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnConfig
        '
        Me.btnConfig.Caption = "Impostazione configurazione"
        Me.btnConfig.Glyph = CType(resources.GetObject("btnConfig.Glyph"), System.Drawing.Image)
        Me.btnConfig.Id = 25
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnAggProcedura
        '
        Me.btnAggProcedura.Caption = "Controllo aggiornamento"
        Me.btnAggProcedura.Glyph = CType(resources.GetObject("btnAggProcedura.Glyph"), System.Drawing.Image)
        Me.btnAggProcedura.Id = 26
        Me.btnAggProcedura.Name = "btnAggProcedura"
        Me.btnAggProcedura.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnInfo
        '
        Me.btnInfo.Caption = "Informazioni su..."
        Me.btnInfo.Glyph = CType(resources.GetObject("btnInfo.Glyph"), System.Drawing.Image)
        Me.btnInfo.Id = 27
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnDatiLicenza
        '
        Me.btnDatiLicenza.Caption = "Visualizzazione dati"
        Me.btnDatiLicenza.Glyph = CType(resources.GetObject("btnDatiLicenza.Glyph"), System.Drawing.Image)
        Me.btnDatiLicenza.Id = 28
        Me.btnDatiLicenza.Name = "btnDatiLicenza"
        Me.btnDatiLicenza.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnElencoOpere
        '
        Me.btnElencoOpere.Caption = "Elenco tipologie opere"
        Me.btnElencoOpere.Glyph = CType(resources.GetObject("btnElencoOpere.Glyph"), System.Drawing.Image)
        Me.btnElencoOpere.Id = 29
        Me.btnElencoOpere.Name = "btnElencoOpere"
        Me.btnElencoOpere.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnSoci
        '
        Me.btnSoci.Caption = "Soci"
        Me.btnSoci.Glyph = CType(resources.GetObject("btnSoci.Glyph"), System.Drawing.Image)
        Me.btnSoci.Id = 3
        Me.btnSoci.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys))
        Me.btnSoci.Name = "btnSoci"
        Me.btnSoci.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem12.Text = "Anagrafica Soci (CTRL+S)"
        ToolTipItem55.LeftIndent = 6
        ToolTipItem55.Text = "Visualizzazione dati anagrafici dei soci ALNEREL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip12.Items.Add(ToolTipTitleItem12)
        SuperToolTip12.Items.Add(ToolTipItem55)
        Me.btnSoci.SuperTip = SuperToolTip12
        '
        'btnEditori
        '
        Me.btnEditori.Caption = "Editori"
        Me.btnEditori.Glyph = CType(resources.GetObject("btnEditori.Glyph"), System.Drawing.Image)
        Me.btnEditori.Id = 4
        Me.btnEditori.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys))
        Me.btnEditori.Name = "btnEditori"
        Me.btnEditori.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        ToolTipTitleItem13.Text = "Anagrafica Editori (CTRL+E)"
        ToolTipItem56.LeftIndent = 6
        ToolTipItem56.Text = "Visualizzazione dati anagrafici degli editori." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        SuperToolTip13.Items.Add(ToolTipTitleItem13)
        SuperToolTip13.Items.Add(ToolTipItem56)
        Me.btnEditori.SuperTip = SuperToolTip13
        '
        'ArchiviRibbon
        '
        Me.ArchiviRibbon.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PageGroup1, Me.PageGroup2, Me.PageGroup3})
        Me.ArchiviRibbon.Name = "ArchiviRibbon"
        ReduceOperation1.Behavior = DevExpress.XtraBars.Ribbon.ReduceOperationBehavior.Single
        ReduceOperation1.Group = Nothing
        ReduceOperation1.ItemLinkIndex = 0
        ReduceOperation1.ItemLinksCount = 0
        ReduceOperation1.Operation = DevExpress.XtraBars.Ribbon.ReduceOperationType.ButtonGroups
        ReduceOperation2.Behavior = DevExpress.XtraBars.Ribbon.ReduceOperationBehavior.Single
        ReduceOperation2.Group = Nothing
        ReduceOperation2.ItemLinkIndex = 0
        ReduceOperation2.ItemLinksCount = 0
        ReduceOperation2.Operation = DevExpress.XtraBars.Ribbon.ReduceOperationType.ButtonGroups
        ReduceOperation3.Behavior = DevExpress.XtraBars.Ribbon.ReduceOperationBehavior.Single
        ReduceOperation3.Group = Nothing
        ReduceOperation3.ItemLinkIndex = 0
        ReduceOperation3.ItemLinksCount = 0
        ReduceOperation3.Operation = DevExpress.XtraBars.Ribbon.ReduceOperationType.ButtonGroups
        Me.ArchiviRibbon.ReduceOperations.Add(ReduceOperation1)
        Me.ArchiviRibbon.ReduceOperations.Add(ReduceOperation2)
        Me.ArchiviRibbon.ReduceOperations.Add(ReduceOperation3)
        Me.ArchiviRibbon.Text = "Archivi"
        '
        'PageGroup1
        '
        Me.PageGroup1.ItemLinks.Add(Me.btnAgenzie)
        Me.PageGroup1.ItemLinks.Add(Me.btnSoci)
        Me.PageGroup1.ItemLinks.Add(Me.btnEditori)
        Me.PageGroup1.Name = "PageGroup1"
        Me.PageGroup1.ShowCaptionButton = False
        Me.PageGroup1.Text = "Anagrafiche ALNEREL"
        '
        'PageGroup2
        '
        Me.PageGroup2.ItemLinks.Add(Me.btnSedi)
        Me.PageGroup2.ItemLinks.Add(Me.btnPlessi)
        Me.PageGroup2.Name = "PageGroup2"
        Me.PageGroup2.ShowCaptionButton = False
        Me.PageGroup2.Text = "Anagrafiche Istituti"
        '
        'PageGroup3
        '
        Me.PageGroup3.AllowTextClipping = False
        Me.PageGroup3.ItemLinks.Add(Me.btnLibri, False, "", "", True)
        Me.PageGroup3.ItemLinks.Add(Me.btnAnagSubAgenti)
        Me.PageGroup3.Name = "PageGroup3"
        Me.PageGroup3.ShowCaptionButton = False
        Me.PageGroup3.Text = "Altre Anagrafiche"
        '
        'AgentiRibbon
        '
        Me.AgentiRibbon.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PageGroup4, Me.PageGroup5})
        Me.AgentiRibbon.Name = "AgentiRibbon"
        Me.AgentiRibbon.Text = "sub-Agente"
        '
        'PageGroup4
        '
        Me.PageGroup4.ItemLinks.Add(Me.btnImporta)
        Me.PageGroup4.ItemLinks.Add(Me.btnAssociaAgente)
        Me.PageGroup4.ItemLinks.Add(Me.btnSostituisciAgente)
        Me.PageGroup4.ItemLinks.Add(Me.btnPossesso)
        Me.PageGroup4.ItemLinks.Add(Me.btnPannelloProv)
        Me.PageGroup4.Name = "PageGroup4"
        Me.PageGroup4.ShowCaptionButton = False
        Me.PageGroup4.Text = "Azioni"
        '
        'PageGroup5
        '
        Me.PageGroup5.ItemLinks.Add(Me.btnStampaElenco)
        Me.PageGroup5.ItemLinks.Add(Me.btnStampaInizio)
        Me.PageGroup5.ItemLinks.Add(Me.btnStatAgente)
        Me.PageGroup5.Name = "PageGroup5"
        Me.PageGroup5.ShowCaptionButton = False
        Me.PageGroup5.Text = "Stampe"
        '
        'AdoRibbon
        '
        Me.AdoRibbon.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PageGroup6})
        Me.AdoRibbon.Name = "AdoRibbon"
        Me.AdoRibbon.Text = "Adozioni"
        '
        'PageGroup6
        '
        Me.PageGroup6.AllowTextClipping = False
        Me.PageGroup6.ItemLinks.Add(Me.btnWeb)
        Me.PageGroup6.ItemLinks.Add(Me.btnAdo)
        Me.PageGroup6.Name = "PageGroup6"
        Me.PageGroup6.ShowCaptionButton = False
        Me.PageGroup6.Text = "Adozioni"
        '
        'StampeRibbon
        '
        Me.StampeRibbon.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PageGroup9, Me.PageGroup10})
        Me.StampeRibbon.Name = "StampeRibbon"
        Me.StampeRibbon.Text = "Stampe"
        '
        'PageGroup9
        '
        Me.PageGroup9.ItemLinks.Add(Me.btnStampaAnag)
        Me.PageGroup9.ItemLinks.Add(Me.btnstampaScuole)
        Me.PageGroup9.ItemLinks.Add(Me.btnStampaStatistiche)
        Me.PageGroup9.Name = "PageGroup9"
        Me.PageGroup9.ShowCaptionButton = False
        Me.PageGroup9.Text = "Stampe"
        '
        'PageGroup10
        '
        Me.PageGroup10.ItemLinks.Add(Me.btnCambiMedie)
        Me.PageGroup10.ItemLinks.Add(Me.btnCambiSup)
        Me.PageGroup10.Name = "PageGroup10"
        Me.PageGroup10.ShowCaptionButton = False
        Me.PageGroup10.Text = "Cambi"
        '
        'StrumentiRibbon
        '
        Me.StrumentiRibbon.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PageGroup11, Me.PageGroup12})
        Me.StrumentiRibbon.Name = "StrumentiRibbon"
        Me.StrumentiRibbon.Text = "Strumenti"
        '
        'PageGroup11
        '
        Me.PageGroup11.AllowTextClipping = False
        Me.PageGroup11.ItemLinks.Add(Me.btnImportAnnoPrecedente)
        Me.PageGroup11.Name = "PageGroup11"
        Me.PageGroup11.ShowCaptionButton = False
        Me.PageGroup11.Text = "Anno Precedente"
        Me.PageGroup11.Visible = False
        '
        'PageGroup12
        '
        Me.PageGroup12.AllowTextClipping = False
        Me.PageGroup12.ItemLinks.Add(Me.btnConfig)
        Me.PageGroup12.ItemLinks.Add(Me.btnAggProcedura)
        Me.PageGroup12.Name = "PageGroup12"
        Me.PageGroup12.ShowCaptionButton = False
        Me.PageGroup12.Text = "Procedura"
        '
        'HelpRibbon
        '
        Me.HelpRibbon.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.PageGroup13, Me.PageGroup14})
        Me.HelpRibbon.Name = "HelpRibbon"
        Me.HelpRibbon.Text = "?"
        '
        'PageGroup13
        '
        Me.PageGroup13.AllowTextClipping = False
        Me.PageGroup13.ItemLinks.Add(Me.btnInfo)
        Me.PageGroup13.Name = "PageGroup13"
        Me.PageGroup13.ShowCaptionButton = False
        '
        'PageGroup14
        '
        Me.PageGroup14.AllowTextClipping = False
        Me.PageGroup14.ItemLinks.Add(Me.btnDatiLicenza)
        Me.PageGroup14.Name = "PageGroup14"
        Me.PageGroup14.ShowCaptionButton = False
        Me.PageGroup14.Text = "Licenza"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.newAdozioni, Me.stsProgressBar, Me.stsMessaggio, Me.stsPrg, Me.stsUtente, Me.stsServer})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 658)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(1023, 26)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "Gestione Integrata Adozioni "
        '
        'newAdozioni
        '
        Me.newAdozioni.AutoToolTip = True
        Me.newAdozioni.DoubleClickEnabled = True
        Me.newAdozioni.Image = My.Resources.Resources.new1
        Me.newAdozioni.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.newAdozioni.Name = "newAdozioni"
        Me.newAdozioni.Size = New System.Drawing.Size(40, 21)
        '
        'stsProgressBar
        '
        Me.stsProgressBar.Name = "stsProgressBar"
        Me.stsProgressBar.Size = New System.Drawing.Size(100, 20)
        '
        'stsMessaggio
        '
        Me.stsMessaggio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.stsMessaggio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.stsMessaggio.Name = "stsMessaggio"
        Me.stsMessaggio.Size = New System.Drawing.Size(0, 21)
        '
        'stsPrg
        '
        Me.stsPrg.BackColor = System.Drawing.SystemColors.Control
        Me.stsPrg.Image = My.Resources.Resources.imgAgenzia
        Me.stsPrg.Name = "stsPrg"
        Me.stsPrg.Size = New System.Drawing.Size(16, 21)
        '
        'stsUtente
        '
        Me.stsUtente.Image = My.Resources.Resources.imgUser
        Me.stsUtente.Name = "stsUtente"
        Me.stsUtente.Size = New System.Drawing.Size(16, 21)
        '
        'stsServer
        '
        Me.stsServer.Image = My.Resources.Resources.imgDatabase
        Me.stsServer.Name = "stsServer"
        Me.stsServer.Size = New System.Drawing.Size(16, 21)
        '
        'Notify
        '
        Me.Notify.Icon = CType(resources.GetObject("Notify.Icon"), System.Drawing.Icon)
        Me.Notify.Text = "ObtaFen "
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frmInizio
        '
        Me.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayoutStore = System.Windows.Forms.ImageLayout.None
        Me.BackgroundImageStore = CType(resources.GetObject("$this.BackgroundImageStore"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1023, 684)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.riControl)
        Me.IsMdiContainer = True
        Me.Name = "frmInizio"
        Me.Ribbon = Me.riControl
        Me.Text = "frmInizio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.riControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents riControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents btnAgenzie As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSedi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPlessi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLibri As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAnagSubAgenti As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnImporta As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAssociaAgente As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSostituisciAgente As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaElenco As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaInizio As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStatAgente As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPannelloProv As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAdo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnWeb As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPossesso As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaAnag As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnstampaScuole As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnStampaStatistiche As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCambiMedie As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCambiSup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnImportAnnoPrecedente As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnConfig As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnAggProcedura As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInfo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDatiLicenza As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnElencoOpere As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnEsci As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSoci As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnEditori As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ArchiviRibbon As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents PageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents AgentiRibbon As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents PageGroup4 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PageGroup5 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents AdoRibbon As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents PageGroup6 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents StampeRibbon As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents PageGroup9 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PageGroup10 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents StrumentiRibbon As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents PageGroup11 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PageGroup12 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents HelpRibbon As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents PageGroup13 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents PageGroup14 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stsProgressBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents stsMessaggio As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stsPrg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stsUtente As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stsServer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Notify As System.Windows.Forms.NotifyIcon
    Friend WithEvents ApplicationMenu1 As DevExpress.XtraBars.Ribbon.ApplicationMenu
    Friend WithEvents newAdozioni As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
