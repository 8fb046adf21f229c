' Builds the adoption statistics print form: on Shown it shows a wait form, adds the statistics
' table columns, copies the school map and publisher data from the shared InfoDataTable cache,
' loads provinces and selects all provinces and publishers. For a sub-agent user it also locks the
' sub-agent lookup and loads statistics at once. The _inLoading flag is raised around setup steps
' so that ChiamaCambiaSubAgente exits early while it is true. Option Compare Text makes string
' comparisons here case-insensitive, including the Select Case on the print mode.
Option Compare Text

Imports DevExpress.XtraEditors

Imports CALRIRIA.COSTANTI.Interfacce

Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.Statistiche
Imports CALRIRIA.STRUTTURE.Utente

Partial Public Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

    Private WithEvents CK_TA_INIZIOCICLO_SOLO_NAD As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Escludi_Tutti_Consigliati As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Includi_Solo_Tutti_Consigliati As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ckAbilitaSaltoPagina_Valorizzate As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Escludi_Tutti_Paritarie As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Includi_Solo_Tutti_Paritarie As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Panel_SubAgente As DevComponents.DotNetBar.PanelEx
    Private WithEvents txtDenominazioneScuola As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtCodScuola As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtDataProt As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents SB_CONCORRENZA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SB_MANDATI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents Label_InfoISBN As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SLE_SubAgente As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView_SLEISBN As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SLE_iSBN As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView

    '/////////////////////////////////////////////
    '///// DICHIARAZIONE DELLE VARIABILI
    '/////////////////////////////////////////////

#Region "Variabili"

    Public Property TitoloLibroSelezionato As String = ""
    Public Property FiltriEditoriAdozionali As String = ""
    Public Property CodiciEditoriSelezionati As String = ""
    Public Property IdSubAgenteSelezionato As Integer = -1
    ''' <summary>
    ''' Default matches the Tag that DeterminaVisualizzazioneTipoStampa gives Ck_AdoEditore in both
    ''' print modes.
    ''' </summary>
    Public Property GruppoStampaSelezionato As String = "GRUPPO_EDITORE"
    Private _GruppoCaricamentoGriglia As String = "CARICAMENTOGRIGLIA_MIEADOZIONI"
    ''' <summary>
    ''' Holds one of the two mode strings that DeterminaVisualizzazioneTipoStampa recognises; the
    ''' other is "MOD_CONCORRENZA".
    ''' </summary>
    Private _GruppoTipoStampaMANDATI_CONCORRENZA As String = "MOD_MANDATI"

    ''' <summary>
    ''' Starts True and is set again in the constructor. ChiamaCambiaSubAgente does nothing while it
    ''' is True.
    ''' </summary>
    Dim _inLoading As Boolean = True
    Dim ItemEditori As STRUTTURE.Statistiche.Editori = Nothing
    Dim _ArrayIndiciEditori As New List(Of Statistiche.Editori)
    Dim _ArrayIndiciMaterie As New List(Of Statistiche.Materie)

    ''' <summary>
    ''' Gets its columns only from CreateDTStatistiche, which must run once, because adding a column
    ''' name twice to a DataTable throws.
    ''' </summary>
    Dim _DtStatistiche As New DataTable("Stat")
    Dim AnnoCorrenteHederStyle As New EvteRio.Windows.iGridLib.iGCellStyle
    Dim AnnoMenoUNOHederStyle As New EvteRio.Windows.iGridLib.iGCellStyle
    Dim AnnoMenoDUEHederStyle As New EvteRio.Windows.iGridLib.iGCellStyle
    ''' <summary>
    ''' Names the first four columns that CreateDTStatistiche adds to _DtStatistiche, in the same
    ''' order.
    ''' </summary>
    Dim ArrayColonne() As String = {"TotAdozioni", "TotAdozGenerale", "ValAdoz", "ValGenerale"}
    Dim _xlarghezzaPanel As Integer = 520
    Dim _xLocationClose As Integer = 36
    Dim _xLocationOpen As Integer = 526

    Dim _FlagSelEE As Boolean = True
    Dim _FlagSelMM As Boolean = True
    Dim _FlagSelSU As Boolean = True

    Public WhereIdProvinceSelezionate As String = ""
    Public WhereSiglaProvinceSelezionate As String = ""
    Dim _IdProvinceSelezionate As Integer() = Nothing
    Dim ARRAYNOMIPROVINCE() As String

    Dim _instrDataProt As String = ""
    Dim cTrendOVH As New DATABASE.Mapping.OVH.ServiziEditoriali.Adozioni
    Dim cLibriOVH As New DATABASE.Mapping.OVH.ServiziEditoriali.Libri

#End Region

    ''' <summary>
    ''' The flag is raised before InitializeComponent, so any handler fired while the designer sets
    ''' control values sees the form as loading.
    ''' </summary>
    Public Sub New()
        _inLoading = True
        InitializeComponent()
    End Sub

#Region "Form"

    ''' <summary>
    ''' Puts dgvMaterie exactly over dgvEditori and shows only the publisher grid. Dock is cleared
    ''' first so the copied Location and Size are not overridden before the dock is copied. Shown
    ''' later checks dgvEditori.Visible to choose which statistics to load.
    ''' </summary>
    Private Sub Frm_StampeStatiche_Adozionali_Load(sender As Object, e As EventArgs) Handles Me.Load
        dgvMaterie.Dock = DockStyle.None

        dgvMaterie.Location = dgvEditori.Location
        dgvMaterie.Size = dgvEditori.Size
        dgvMaterie.Dock = dgvEditori.Dock

        dgvEditori.Visible = True
        dgvMaterie.Visible = False

    End Sub

    Private Sub Frm_StampeStatiche_Adozionali_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The wait form is opened only if none is showing. Each later SetDescription is guarded
        ' the same way, and the form is closed at the end of this handler.
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
            WaitForm.SetCaption("Caricamento")
            WaitForm.SetDescription("Caricamento in Corso ...")
        End If

        _inLoading = True

        CreateDTStatistiche()

        Errori._GenericError = ""

        ' ToTable makes a separate copy of the shared school map view, so later filtering on the
        ' copy does not touch the cached table.
        _DwMappaScuolaSwap = CALRIRIA.STRUTTURE.InfoDataTable.DATI.MappaScuola._DtMappaScuola.DefaultView
        _DtMappaScuolaSwap = _DwMappaScuolaSwap.ToTable
        ' Publishers with adoptions are loaded on demand, only when the cached view is still
        ' Nothing, and then copied into a local table.
        If InfoDataTable.DATI.Editori._DwElencoEditori_ConAdozioniConGruppo Is Nothing Then
            CARICAMENTODATI.Editori.CaricaEditoriAdozionali()
        End If
        _DtEditoriAdozionali = STRUTTURE.InfoDataTable.DATI.Editori._DwElencoEditori_ConAdozioniConGruppo.ToTable

        If WaitManager.IsSplashFormVisible Then WaitForm.SetDescription("Caricamento Province ...")

        ConnettiProvince()

        ApplicaFiltriProvince()

        If WaitManager.IsSplashFormVisible Then WaitForm.SetDescription("Caricamento Totali ...")

        SettaDisegnoGrigliaTotali()

        ' The flag is lowered only for selecting all provinces and raised again for the sub-agent
        ' lookup, so only that selection is not treated as loading.
        _inLoading = False

        SelezionaTutteLeProvince()

        _inLoading = True
        If WaitManager.IsSplashFormVisible Then WaitForm.SetDescription("Caricamento Dati Sub Agente ...")
        PopolaSleSubAgente()
        SLE_SubAgente.Text = ""
        _inLoading = False


        If WaitManager.IsSplashFormVisible Then WaitForm.SetDescription("Caricamento Editori")
        SelezionaTuttiGliEditori(True)
        Panel_TipoStampa.Enabled = True
        Panel_TipoAdozione.Enabled = True
        Panel_eSCUSIONI.Enabled = True


        ' A sub-agent may only see their own data. The lookup is fixed to the login id and made
        ' read-only, and statistics load at once for whichever grid is visible. Load leaves
        ' dgvEditori visible, so the publisher branch runs unless something has switched the
        ' grids.
        If UtenteConnesso.isSubAgente Then
            _inLoading = True
            SLE_SubAgente.EditValue = UtenteConnesso.IdLogin
            IdSubAgenteSelezionato = UtenteConnesso.IdLogin
            SLE_SubAgente.ReadOnly = True

            If dgvEditori.Visible Then
                SelezionaTuttiGliEditori(True)
                If WaitManager.IsSplashFormVisible Then WaitForm.SetDescription("Caricamento Dasti Statistici")
                PopolaRisultatiStatistici()
            Else
                If WaitManager.IsSplashFormVisible Then WaitForm.SetDescription("Caricamento Dasti Statistici Materie")
                PopolaRisultatiStatisticiMaterie()
            End If

            ' Lets pending window messages run before the data panel is collapsed and the wait
            ' form is closed.
            Application.DoEvents()

        End If

        panel_Atridati.Expanded = False

        _inLoading = False

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

#End Region


    Private Sub CreateDTStatistiche()
        _DtStatistiche.Columns.Add("TotAdozioni", System.Type.GetType("System.Int32"))
        _DtStatistiche.Columns.Add("TotAdozGenerale", System.Type.GetType("System.Int32"))
        _DtStatistiche.Columns.Add("ValAdoz", System.Type.GetType("System.Double"))
        _DtStatistiche.Columns.Add("ValGenerale", System.Type.GetType("System.Double"))
        _DtStatistiche.Columns.Add("CodEd", System.Type.GetType("System.Int32"))
        _DtStatistiche.Columns.Add("ANNO", System.Type.GetType("System.Int32"))
    End Sub

#Region "SubAgenti"
    ''' <summary>
    ''' Makes sure the school sites are cached and loads the zone list for the global social year.
    ''' It filters the zone list to the selected sub-agent, then filters a view of the school sites
    ''' to the school codes found. It returns early with a message when the sub-agent has no zones.
    ''' </summary>
    Private Sub ChiamaCambiaSubAgente()

        If _inLoading Then Exit Sub

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        WaitManager.ShowWaitForm()

        Dim DtsediScoalstiche As DataTable = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche

        ' Reloads the sites only when the cache is Nothing, then reads the table again, because
        ' the local variable still holds the old Nothing.
        If InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche Is Nothing Then
            Errori._GenericError = ""
            CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(Errori._GenericError)
            DtsediScoalstiche = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche
        End If
        Dim dw As DataView = DtsediScoalstiche.AsDataView
        Dim Sede As String = ""
        CARICAMENTODATI.Zonario.CaricaDatiTutti(CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale)

        ' The filter is cleared before the new one is set; the shared view keeps whatever filter
        ' it is left with.
        InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""

        InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & CStr(_IdSubAgenteSelezionato)

        ' With no zone rows, the wait form is closed and a message shows the lookup text. The flag
        ' is set False before leaving, even though this method only runs when it was already
        ' False.
        If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

            CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me,
                            "ATTENZIONE",
                            "L'agente <b>" & SLE_SubAgente.Text & "</b> Non ha nessuno zonario associato",
                            COSTANTI.Interfacce.Messaggio.Tipo.INFO
                            )

            _inLoading = False
            Exit Sub
        End If


        For I As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
            Sede &= "'" & InfoDataTable.DATI.Zonario._DwZonario(I)("CODmeccanografico").ToString & "',"
        Next
        ' Drops the trailing comma. For example, the codes A1 and B2 give "'A1','B2'," (10
        ' characters), and Mid keeps the first 9, giving "'A1','B2'" for the IN filter.
        Sede = Mid(Sede, 1, Sede.Trim.Length - 1)

        dw.RowFilter = ""
        dw.RowFilter = "Codsede in (" & Sede & ")"

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

#End Region
    ''' <summary>
    ''' Relabels the title and the four print-type checkboxes for mandate or competition printing.
    ''' Each Tag is the same in both modes, so only the visible text changes and the grouping keys
    ''' stay stable. Any other string leaves the controls as they are.
    ''' </summary>
    Private Sub DeterminaVisualizzazioneTipoStampa(iTipoStampa As String)

        Select Case iTipoStampa

            Case "MOD_MANDATI"
                Label_TitoloTipoStampe.Text = "Tipo Stampa - STAMPE MANDATI :"
                Ck_AdoEditore.Text = "Adozione X Editore"
                Ck_AdoEditore.Tag = "GRUPPO_EDITORE"

                Ck_Ado_ValorizzazioneScuola.Text = "Adozioni Valorizzate X Scuola"
                Ck_Ado_ValorizzazioneScuola.Tag = "GRUPPO_SCUOLA_VALORIZZATA"

                Ck_AdoAdozioniCompatte.Text = "Adozioni Compatte X Scuola"
                Ck_AdoAdozioniCompatte.Tag = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"

                Ck_AdoTotaliEditore.Text = "Totale X editore"
                Ck_AdoTotaliEditore.Tag = "GRUPPO_EDITORE_TOTALI"


            Case "MOD_CONCORRENZA"

                Label_TitoloTipoStampe.Text = "Tipo Stampa - STAMPE CONCORRENZA :"


                Ck_AdoEditore.Text = "Concorrenza x Editore"
                Ck_AdoEditore.Tag = "GRUPPO_EDITORE"

                Ck_Ado_ValorizzazioneScuola.Text = "Concorrenza Valorizzate x Scuola"
                Ck_Ado_ValorizzazioneScuola.Tag = "GRUPPO_SCUOLA_VALORIZZATA"

                Ck_AdoAdozioniCompatte.Text = "Concorrenza Compatte x Scuola"
                Ck_AdoAdozioniCompatte.Tag = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"


                Ck_AdoTotaliEditore.Text = "Totale X Concorrenza"
                Ck_AdoTotaliEditore.Tag = "GRUPPO_EDITORE_TOTALI"


        End Select


    End Sub

End Class
