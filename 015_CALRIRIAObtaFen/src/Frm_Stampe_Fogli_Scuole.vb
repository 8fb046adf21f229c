Option Compare Text
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports CALRIRIA.COSTANTI.TipiDati
Imports ExcelDataReader

''' <summary>
''' Windows form that prints one school sheet per school seat ("sede") to a chosen PDF folder. The
''' printed seats come from the shared seat view, narrowed by province, comune and code filters, or
''' from the list assigned to a selected sub-agent. Each sheet lists only the teachers of the
''' subjects ("cattedre") ticked in the grid.
''' </summary>
Public Class Frm_Stampe_Fogli_Scuole
    ''' <summary>
    ''' Id of the province resolved from the province text box. The value -1 means no single
    ''' province matched, and it is passed as -1 to ConnettiComuni so the comune autocomplete is not
    ''' narrowed by province.
    ''' </summary>
    Dim _idProvincia As Integer = -1
    ''' <summary>
    ''' Starts True so the event handlers do nothing while the Shown handler fills the controls. The
    ''' selection routines also set it True during bulk checkbox changes, so AfterCommitEdit ignores
    ''' cells they change.
    ''' </summary>
    Dim _InLoading As Boolean = True
    ''' <summary>
    ''' Id of the chosen sub-agent, or -1 for none. CmStampElenco_Click prints every seat in the
    ''' filtered shared view when this is below zero, and only the sub-agent's seats otherwise.
    ''' </summary>
    Dim _IdSubAgenteSelezionato As Integer = -1
    ''' <summary>
    ''' Private copy of the ministerial subject list with an extra Boolean SEL column. It is built
    ''' once on the first ConnettiMaterie call and reused on every later call.
    ''' </summary>
    Private _DtMaterieMinisteriali As DataTable  'tabella elenco gruppo Materie
    ''' <summary>
    ''' View over the private subject table. ConnettiMaterie recreates it and sets its RowFilter
    ''' from the search box, and it is the data source for the grid.
    ''' </summary>
    Private _DwMateriaMinisteriali As DataView 'Dataview elenco gruppo Materie
    ''' <summary>
    ''' The set of ticked subject codes, with each COD string stored as both key and value. It is
    ''' kept apart from the grid, so a code stays selected when the search filter hides its row.
    ''' CmStampElenco_Click turns its keys into the quoted list sent to the teacher query.
    ''' </summary>
    Dim _ArrayCodiciElencoMaterie As Hashtable = New Hashtable 'elenco codici a video

    ''' <summary>
    ''' The order matters here. Seats and provinces are loaded before any filter can use them. The
    ''' grid is filled before SelezionaTutti, which returns at once on an empty grid. _InLoading is
    ''' cleared last, so the province, comune and sub-agent handlers stay inert while the controls
    ''' are being populated.
    ''' </summary>
    Private Sub Frm_Stampe_Fogli_Scuole_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        SLE_SubAgente.Text = ""
        CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(Errori._GenericError)
        ConnettiProvince()
        ConnettiMaterie()
        PopolaSleSubAgente()
        ' The sub-agent text is cleared again after its data source is bound, so the editor starts
        ' with no visible sub-agent.
        SLE_SubAgente.Text = ""
        ' A fresh empty set is made here because SelezionaTutti leaves the set untouched when the
        ' grid has no rows.
        _ArrayCodiciElencoMaterie = New Hashtable
        SelezionaTutti()
        ' The footer shows how many codes are in the set. With every row ticked, this equals the
        ' number of subjects shown.
        label_Footer.Text = _ArrayCodiciElencoMaterie.Count & " CATTEDRE SELEZIONATE"
        _InLoading = False
    End Sub
    ''' <summary>
    ''' Binds the comune autocomplete to every comune without a province restriction. It then loads
    ''' the province list only when it is still missing or empty.
    ''' </summary>
    Private Sub CaricaDAtiAutoCompletamentoComuni()
        'Autocompletamento COMUNE
        Autcompletamemto.Comuni.GetAutcompletamento(Me.Text_Comune, CALRIRIA.COSTANTI.TipiDati.Autcompletamento.ObtaFen.Comuni.Tipo.Tutti)
        'Autocompletamento PROVINCE
        If (STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing) OrElse (STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0) Then CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
    End Sub
    ''' <summary>
    ''' Clears the shared error text before reloading the subject groups, so any message left
    ''' afterwards belongs to this load.
    ''' </summary>
    Private Sub CaricaDatiGruppoMaterie()
        Errori._GenericError = ""
        CARICAMENTODATI.MaterieMinisteriali.CaricaDati(False, Errori._GenericError)

    End Sub
    ''' <summary>
    ''' Loads the shared province list lazily, only when it is Nothing or has no rows. It then binds
    ''' the province autocomplete to it.
    ''' </summary>
    Private Sub ConnettiProvince()
        If (STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing) OrElse (STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0) Then CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
        Autcompletamemto.Province.GetAutcompletamento(STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco, Me.Text_Ricerca_Province)
    End Sub
    ''' <summary>
    ''' With -1 the comune autocomplete is bound without a province restriction. Otherwise it is
    ''' limited to the comuni of that province.
    ''' </summary>
    Private Sub ConnettiComuni(ByVal iidProvincia As Integer)
        Autcompletamemto.Comuni.GetAutcompletamento(iidProvincia, Me.Text_Comune)
    End Sub
    ''' <summary>
    ''' Rebuilds the RowFilter of the shared seat view from the plate, comune and code boxes. That
    ''' view decides which seats CmStampElenco_Click prints. For example, plate "RM" and comune
    ''' "Roma" give " provincia ='RM' AND comune like 'Roma%'". With all three boxes empty, no
    ''' filter is set and every seat is visible.
    ''' </summary>
    Private Sub ConnettiPresidenze()
        ' The old filter is cleared first, so emptying a box widens the view again instead of
        ' keeping the stale condition.
        STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.RowFilter = ""
        Dim iFiltro As String = ""
        If TxtTarga.Text.Trim.Length > 0 Then iFiltro = " provincia ='" & TxtTarga.Text & "' AND"
        ' Single quotes are doubled for the RowFilter literal. The trailing % turns the condition
        ' into a prefix match on the comune name.
        If (Me.Text_Comune.Text.Trim.Length > 0) Then iFiltro = iFiltro & " comune like '" & Me.Text_Comune.Text.Trim.Replace("'", "''") & "%' AND"
        If (txtCodMeccanografico.Text.Trim.Length > 0) Then iFiltro = iFiltro & " CodSede='" & Me.txtCodMeccanografico.Text & "' AND"
        If iFiltro.Trim.Length > 0 Then
            ' Each clause is appended with a trailing " AND". Removing the last three characters
            ' drops the final "AND", and the leftover space is harmless in a RowFilter.
            If iFiltro.EndsWith("AND") Then iFiltro = iFiltro.Substring(0, iFiltro.Length - 3)
        End If
        If iFiltro.Trim.Length > 0 Then STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.RowFilter = iFiltro
        ' The code and institute autocomplete lists are rebound to the view after filtering, so
        ' they offer only the seats that still match.
        Autcompletamemto.SediScolastiche.GetAutcompletamento(STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche, txtCodMeccanografico, TxtIstituto)
        ' The label shows how many seats pass the current filter. This is the number of sheets a
        ' print run without a sub-agent will attempt.
        LblInfo.Text = "<p align='center'><b>" & STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.Count & " </b> FVS ELABORATI</p>"
    End Sub
    ''' <summary>
    ''' Fills the subject grid. On the first call it copies the ministerial list and adds SEL set to
    ''' False. Every call then applies the search text as a substring filter on DESCRI and sets SEL
    ''' on each visible row from the selection set, so ticks survive a change of filter.
    ''' </summary>
    Private Sub ConnettiMaterie()
        Dim i, s As Integer
        If _DtMaterieMinisteriali Is Nothing Then
            Errori._GenericError = ""
            CARICAMENTODATI.MaterieMinisteriali.CaricaDati(True, Errori._GenericError)
            ' ToTable makes a separate copy, so adding SEL and ticking rows leaves the shared
            ' ministerial view unchanged.
            _DtMaterieMinisteriali = STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali.ToTable()
            _DtMaterieMinisteriali.Columns.Add("SEL", Type.GetType("System.Boolean"))
            ' The new SEL column starts as DBNull in every row. It is set to False so the checkbox
            ' and the later Not toggle work on a real Boolean.
            For i = 0 To _DtMaterieMinisteriali.Rows.Count - 1
                _DtMaterieMinisteriali.Rows(i)("SEL") = False
            Next
        End If
        ' A new view is taken on each call, and its filter is reset before the search text is
        ' applied.
        _DwMateriaMinisteriali = _DtMaterieMinisteriali.AsDataView
        _DwMateriaMinisteriali.RowFilter = ""
        Dim iFiltro As String = ""
        ' The regex wraps each [, ], * and % in brackets so they match literally in LIKE. For
        ' example, "50%" becomes "50[%]", and the filter becomes " DESCRI LIKE '%50[%]%'". Quotes
        ' are then doubled.
        If txtRicercaCattedra.Text.Trim.Length > 0 Then iFiltro = " DESCRI LIKE '%" & System.Text.RegularExpressions.Regex.Replace(txtRicercaCattedra.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%'"
        _DwMateriaMinisteriali.RowFilter = iFiltro
        Dim iChiave As Object
        ' Only rows visible under the current filter are resynced. Hidden rows keep whatever SEL
        ' they had, but the set stays the authority for printing.
        For s = 0 To _DwMateriaMinisteriali.Count - 1
            iChiave = _DwMateriaMinisteriali.Item(s)("COD")
            ' A code counts as ticked when looking it up in the set returns a value. Hashtable
            ' returns Nothing for an absent key.
            If Not (_ArrayCodiciElencoMaterie(iChiave) = Nothing) Then
                _DwMateriaMinisteriali.Item(s)("SEL") = True
            Else
                _DwMateriaMinisteriali.Item(s)("SEL") = False
            End If
        Next
        ' The grid is refilled from the filtered view, so it shows only matching subjects with
        ' their synced ticks.
        DgvOggetto.FillWithData(_DwMateriaMinisteriali, True)

    End Sub
    ''' <summary>
    ''' Loads all sub-agents and binds them to the search lookup. The lookup's value is the "id"
    ''' column and its display text is "Denominazione". Automatic column creation is turned off, so
    ''' the popup shows only the one column added here.
    ''' </summary>
    Private Sub PopolaSleSubAgente()
        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)
        SLE_SubAgente.Properties.PopupView.Columns.Clear()
        SLE_SubAgente.Properties.ValueMember = "id"
        SLE_SubAgente.Properties.DisplayMember = "Denominazione"
        SLE_SubAgente.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        SLE_SubAgente.Properties.DataSource = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti
        Dim col1 As DevExpress.XtraGrid.Columns.GridColumn
        col1 = SLE_SubAgente.Properties.PopupView.Columns.AddField("Denominazione")
        col1.Caption = "Sub. Agente"
        col1.VisibleIndex = 2
        ' The column width is fitted to its content once the data source is set.
        SLE_SubAgente.Properties.PopupView.CalcColumnBestWidth(col1)
    End Sub
    ''' <summary>
    ''' Replaces the shared seat view's filter with an exact match on the typed code. The institute
    ''' name is filled in only when exactly one seat matches. Afterwards the view holds at most that
    ''' seat, so a print run covers only it until ConnettiPresidenze rebuilds the filter.
    ''' </summary>
    Private Sub ValidaPresidenza()
        STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.RowFilter = " codsede='" & txtCodMeccanografico.Text & "'"
        If STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.Count = 1 Then
            Me.TxtIstituto.Text = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche(0).Item("nomesede")
        Else
            Me.TxtIstituto.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Builds the older sheet, which is used when AnnoSocialeGlobale is below 2024. It fills four
    ''' tables: the seat header, its schools with per-class counts, the teachers of the chosen
    ''' subjects, and the specialization details. It then links header and teachers, and passes the
    ''' DataSet to FrmAntePrimaStampe under the report key "StampaSediScolasticheFoglioScuola", with
    ''' a file name built from the seat code and today's date.
    ''' </summary>
    Private Sub Stampa(iCodiceSede As String, iElencoGruppoMaterie As String, iNomeStampante As String, iDirectory As String)
        'inizio script
        If Not (WaitManager.IsSplashFormVisible) Then WaitManager.ShowWaitForm()
        Dim DS As New DataSet
        Dim DtTestata, DtScuole, DtFoglioScuola, DtDettaglioSpecializzazione As DataTable
        Dim TBL_SEDE As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche
        Dim TBL_SCUOLE As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole
        Dim TBL_MAPPASCUOLE As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MappaScuola
        Dim TBL_DOCENTI As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Dim DT_DocentiTipo_Specializza As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_COMBINAZIONI_TIPO_SPRSPE
        Me.WaitManager.SetWaitFormDescription("Preparazione Strutture")
        '-----------------------------------------------------------
        'creazione della tabella sedescolastica
        '-----------------------------------------------------------
        TBL_SEDE.CodSede = iCodiceSede
        ' The header row or rows for the seat in the configured year. The four columns added next
        ' are filled later in the header loop.
        DtTestata = TBL_SEDE._GetRecord(TBL_SEDE, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, "", "", Errori._GenericError)
        DtTestata.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        DtTestata.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        DtTestata.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        DtTestata.Columns.Add("LegendaPedice", Type.GetType("System.String"))
        Dim DtElencoDituttelesuestrutture As DataTable
        Dim ArrayCodiciSperimSpecializ As New Hashtable
        Dim iLegenda As String = ""
        DtTestata.TableName = "SedeScolastica"
        '-----------------------------------------------------------
        'creazione della tabella scuole
        '-----------------------------------------------------------
        TBL_SCUOLE.CodSede = iCodiceSede
        ' One row per school belonging to the seat. The ten Int32 columns added next hold, for
        ' classes 1 to 5, the number of MappaScuola rows (Cn) and the summed pupils (An).
        DtScuole = TBL_SCUOLE._GetRecord(TBL_SCUOLE, False, "", Errori._GenericError)
        DtScuole.Columns.Add("C1", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C2", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C3", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C4", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C5", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A1", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A2", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A3", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A4", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A5", Type.GetType("System.Int32"))
        ' The select list passed to _GetParametrico. It returns the count aliased C and the sum of
        ' Alunni aliased A, which the loop reads by those aliases from the first row.
        Dim iCampi As String = "COUNT(MappaScuola.Classe) AS C,SUM(MappaScuola.Alunni) A"
        WaitManager.SetWaitFormDescription("Preselezione Dati SCuole Stampa")
        Dim iFiltro As String
        Dim iDt As DataTable
        ' Runs five queries per school, one per class number, so a seat with 3 schools makes 15
        ' round trips. Each result's first row feeds the matching Cn and An columns.
        For i = 0 To (DtScuole.Rows.Count - 1)
            ' The school code has its quotes doubled once and is reused in all five filters.
            Dim iCodscuola As String = CStr(DtScuole.Rows(i).Item("CodScuola")).Replace("'", "''")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=1"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C1") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A1") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=2"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C2") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A2") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=3"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C3") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A3") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=4"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C4") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A4") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=5"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C5") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A5") = iDt.Rows(0).Item("A")
        Next
        DtScuole.TableName = "Scuole"
        '-----------------------------------------------------------
        'creazione della tabella foglio scuola
        '-----------------------------------------------------------
        Errori._GenericError = ""
        WaitManager.SetWaitFormDescription("Preselezione Dati Foglio Scuola")
        ' Fetches the teacher, class and subject rows for the seat, restricted to the quoted code
        ' list from the grid and ordered by sort, Denominazione, Classe and Sezione. A Nothing
        ' result is reported as a timeout, the wait form is closed, and no sheet is made.
        DtFoglioScuola = TBL_DOCENTI._GetRecordConMappaClassieMaterie_FoglioScuola(TBL_DOCENTI, iCodiceSede, iElencoGruppoMaterie, True, "sort,Denominazione,Classe,Sezione", Errori._GenericError)
        If DtFoglioScuola Is Nothing Then
            MessageBox.Show("TEMPO DI ESECUZIONE IN OVERFLOW", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub
        End If
        ' APICE will hold the legend number of each row's pair of sperimentazione and
        ' specializzazione codes.
        DtFoglioScuola.Columns.Add("APICE", Type.GetType("System.Int32"))
        Dim iDwFoglioscuola As DataView = DtFoglioScuola.AsDataView()
        ' ToTable(True, ...) keeps one row per distinct pair of codes. The position of that row
        ' gives the pair its legend number.
        DtElencoDituttelesuestrutture = iDwFoglioscuola.ToTable(True, "CodiceSperim_Mappa", "CodiceSpecializ_Mappa")
        DtElencoDituttelesuestrutture.Columns.Add("Numero", Type.GetType("System.Int32"))
        Dim iFiltroGaltadex As String = ""
        WaitManager.SetWaitFormDescription("Preselezione Legenda Foglio Scuola")
        ' Numbers each distinct pair from 1. The key is the two trimmed codes joined, the legend
        ' gets "<b>n</b>=text;", and the detail filter gets one quoted entry. For example, pair
        ' ("A.1","B") gives key "A.1B", legend "<b>1</b>=A1 B;" and filter entry "'BA.1',". If any
        ' step fails, including Add on a key that is already present, Continue For skips the pair,
        ' which then has no legend or filter entry.
        For j = 0 To DtElencoDituttelesuestrutture.Rows.Count - 1
            Dim iElenco As String
            Try
                ArrayCodiciSperimSpecializ.Add(DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSperim_Mappa").ToString.Trim & DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSpecializ_Mappa").ToString.Trim, j + 1)
                ' Dots are stripped for display only. When both codes are empty the text is empty,
                ' and the next line shows "[Vuoto]" instead.
                iElenco = IIf(DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSperim_Mappa").ToString.Trim.Length > 0, DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSperim_Mappa").ToString.Trim.Replace(".", "").Trim & " ", "") & IIf(DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSpecializ_Mappa").ToString.Length > 0, DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSpecializ_Mappa").ToString.Trim.Replace(".", "").Trim, "").ToString.Trim
                If iElenco.Trim.Length = 0 Then iElenco = "[Vuoto]"
                iLegenda = iLegenda & "<b>" & j + 1 & "</b>=" & iElenco & ";"
                ' The filter entry joins the codes in the order specializzazione then
                ' sperimentazione, the reverse of the hashtable key.
                iFiltroGaltadex = iFiltroGaltadex & "'" & DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSpecializ_Mappa").ToString.Trim.Replace("'", "''") & _
                               DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSperim_Mappa").ToString.Replace("'", "''") & "',"
            Catch ex As Exception
                Continue For
            End Try
        Next
        Errori._GenericError = ""

        ' Drops the final comma so the list can be used as a quoted, comma-separated set of
        ' values.
        If iFiltroGaltadex.Trim.Length > 0 And iFiltroGaltadex.EndsWith(",") Then iFiltroGaltadex = iFiltroGaltadex.Substring(0, iFiltroGaltadex.Trim.Length - 1)
        '-----------------------------------------------------------
        'creazione della tabella DETTAGLIO SPECIALIZZAZIONI
        '-----------------------------------------------------------
        DtDettaglioSpecializzazione = DT_DocentiTipo_Specializza._GetRecord_DettaglioCodiceDescrizione(iFiltroGaltadex, Errori._GenericError) 'CODICE DI SPERIM NULLO E SPECIALIZ NULLO    

        '-----------------------------------------------------------
        'assegno le variabili di testata stampante
        '-----------------------------------------------------------
        DtTestata.TableName = "SedeScolastica"
        ' Writes the same version, school year and legend into every header row. The report footer
        ' reads the legend from the header.
        For z = 0 To DtTestata.Rows.Count - 1
            DtTestata.Rows(z).Item("VersioneProgramma") = InfoUtente.Version
            ' In VB, + binds tighter than &, so the year plus one is computed before joining. For
            ' example, 2023 gives "2023/2024".
            DtTestata.Rows(z).Item("AnnoScolastico") = (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale.ToString & "/" & STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1)
            DtTestata.Rows(z).Item("LegendaPedice") = iLegenda
        Next
        ' Looks up each teacher row's joined code pair in the hashtable built above. The number
        ' found becomes the superscript that links the row to its legend entry.
        For J = 0 To DtFoglioScuola.Rows.Count - 1
            Dim iChiave As String = DtFoglioScuola.Rows(J).Item("CodiceSperim_Mappa").ToString.Trim & DtFoglioScuola.Rows(J).Item("CodiceSpecializ_Mappa").ToString.Trim
            DtFoglioScuola.Rows(J).Item("APICE") = CInt(ArrayCodiciSperimSpecializ.Item(iChiave).ToString)
        Next
        DtFoglioScuola.TableName = "Docenti"
        '-----------------------------------------------------------
        'Aggiornamento contatore Docenti Zero e Docenti Con
        '-----------------------------------------------------------
        If DtFoglioScuola.Rows.Count = 0 Then
            ' A seat with no teacher rows is only logged in the zero box, and no DataSet or PDF is
            ' made for it.
            txt_ZERO_DOC.Text = txt_ZERO_DOC.Text & iCodiceSede & " 0 Docenti" & vbCrLf
        Else
            ' Counts distinct fiscal codes, so a teacher with several classes or subjects is
            ' counted once in the log.
            Dim iDVDistinctCodFIs As DataView = DtFoglioScuola.AsDataView
            Dim iDTDistinctCodFIs As DataTable = iDVDistinctCodFIs.ToTable(True, "CodFis")
            txt_CON_DOC.Text = txt_CON_DOC.Text & iCodiceSede & " " & iDTDistinctCodFIs.Rows.Count & " Docenti" & vbCrLf
            '-----------------------------------------------------------
            'CREAZIONE DEL DATASET
            '-----------------------------------------------------------
            DtDettaglioSpecializzazione.TableName = "DettaglioSpecializzazioni"
            DS.Tables.Add(DtTestata)
            DS.Tables.Add(DtScuole)
            DS.Tables.Add(DtFoglioScuola)
            DS.Tables.Add(DtDettaglioSpecializzazione)
            ' Relations.Add with two columns also creates constraints. Every Docenti
            ' CodSede_Scuole value must therefore exist in the header's CodSede, or Add throws.
            DS.Relations.Add("CodSede_DOCENTI", DS.Tables("SedeScolastica").Columns("CodSede"), DS.Tables("Docenti").Columns("CodSede_Scuole"))
            ' The file name is the seat code, an underscore and today's date in yyyyMMdd, with the
            ' ".PDF" extension.
            Dim iNomeFile As String = iCodiceSede & "_" & Now.ToString("yyyyMMdd") & ".PDF"
            Dim iStampante As String = iNomeStampante
            ' The DataSet goes to FrmAntePrimaStampe with the report key, the printer name (empty
            ' when called from this form), the file name and the target folder.
            Dim IFRM As New FrmAntePrimaStampe("StampaSediScolasticheFoglioScuola", True, iStampante, Nothing, DS, False, True, iNomeFile, iDirectory)
            IFRM.Show()
            IFRM.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Builds the same four tables as Stampa, with these differences. It requests teachers for all
    ''' subjects by passing an empty list. It writes "." for an empty code when building the pair
    ''' keys. It adds SIGLA_MAT, a subject abbreviation taken from MATERIESIDI. It uses the report
    ''' key "StampaSediScolasticheFoglioScuola_Nuova".
    ''' </summary>
    Private Sub Stampa_Nuova(iCodiceSede As String, iElencoGruppoMaterie As String, iNomeStampante As String, iDirectory As String)
        'inizio script
        If Not (WaitManager.IsSplashFormVisible) Then WaitManager.ShowWaitForm()
        Dim DS As New DataSet
        Dim DtTestata, DtScuole, DtFoglioScuola, DtDettaglioSpecializzazione, DtMaterie As DataTable
        Dim DwMaterie As DataView
        Dim TBL_SEDE As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche
        Dim TBL_SCUOLE As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole
        Dim TBL_MAPPASCUOLE As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MappaScuola
        Dim TBL_DOCENTI As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Dim DT_DocentiTipo_Specializza As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_COMBINAZIONI_TIPO_SPRSPE
        Dim TBL_Materie As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MATERIESIDI

        ' The MATERIESIDI table is loaded once per call and is filtered per teacher row later to
        ' find SIGLADISC.
        DtMaterie = TBL_Materie._GetRecord(TBL_Materie, False, Errori._GenericError)
        DwMaterie = DtMaterie.AsDataView()
        '-----------------------------------------------------------
        'creazione della tabella sedescolastica
        '-----------------------------------------------------------
        TBL_SEDE.CodSede = iCodiceSede
        DtTestata = TBL_SEDE._GetRecord(TBL_SEDE, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, "", "", Errori._GenericError)
        DtTestata.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        DtTestata.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        DtTestata.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        DtTestata.Columns.Add("LegendaPedice", Type.GetType("System.String"))
        Dim DtElencoDituttelesuestrutture As DataTable
        Dim ArrayCodiciSperimSpecializ As New Hashtable
        Dim iLegenda As String = ""
        DtTestata.TableName = "SedeScolastica"
        '-----------------------------------------------------------
        'creazione della tabella scuole
        '-----------------------------------------------------------
        TBL_SCUOLE.CodSede = iCodiceSede
        DtScuole = TBL_SCUOLE._GetRecord(TBL_SCUOLE, False, "", Errori._GenericError)
        DtScuole.Columns.Add("C1", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C2", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C3", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C4", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C5", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A1", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A2", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A3", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A4", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A5", Type.GetType("System.Int32"))
        Dim iCampi As String = "COUNT(MappaScuola.Classe) AS C,SUM(MappaScuola.Alunni) A"
        Dim iFiltro As String
        Dim iDt As DataTable
        For i = 0 To (DtScuole.Rows.Count - 1)
            Dim iCodscuola As String = CStr(DtScuole.Rows(i).Item("CodScuola")).Replace("'", "''")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=1"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C1") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A1") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=2"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C2") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A2") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=3"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C3") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A3") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=4"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C4") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A4") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=5"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C5") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A5") = iDt.Rows(0).Item("A")
        Next
        DtScuole.TableName = "Scuole"
        '-----------------------------------------------------------
        'creazione della tabella foglio scuola
        '-----------------------------------------------------------
        Errori._GenericError = ""
        ' An empty subject list is passed here, so the grid selection does not restrict this
        ' sheet.
        DtFoglioScuola = TBL_DOCENTI._GetRecordConMappaClassieMaterie_FoglioScuola(TBL_DOCENTI, iCodiceSede, "", True, "sort,Denominazione,Classe,Sezione", Errori._GenericError)
        If DtFoglioScuola Is Nothing Then
            ' The wait form is closed before the message box, so the message is not left behind
            ' the splash.
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            MessageBox.Show("Errore (GetRecordConMappaClassieMaterie_FoglioScuola):" & Errori._GenericError, "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' With no teachers the seat is logged in the zero box and the method returns before any
        ' column is added.
        If DtFoglioScuola.Rows.Count = 0 Then
            txt_ZERO_DOC.Text = txt_ZERO_DOC.Text & iCodiceSede & " 0 Docenti" & vbCrLf
            Exit Sub
        End If
        ' Distinct CodFis values give the number of different teachers for the log line.
        Dim iDVDistinctCodFIs As DataView = DtFoglioScuola.AsDataView
        Dim iDTDistinctCodFIs As DataTable = iDVDistinctCodFIs.ToTable(True, "CodFis")
        txt_CON_DOC.Text = txt_CON_DOC.Text & iCodiceSede & " " & iDTDistinctCodFIs.Rows.Count & " Docenti" & vbCrLf
        DtFoglioScuola.Columns.Add("APICE", Type.GetType("System.Int32"))
        DtFoglioScuola.Columns.Add("SIGLA_MAT", Type.GetType("System.String"))
        Dim iDwFoglioscuola As DataView = DtFoglioScuola.AsDataView()
        DtElencoDituttelesuestrutture = iDwFoglioscuola.ToTable(True, "CodiceSperim_Mappa", "CodiceSpecializ_Mappa")
        DtElencoDituttelesuestrutture.Columns.Add("Numero", Type.GetType("System.Int32"))
        Dim iFiltroGaltadex As String = ""
        ' Builds the legend and the pair keys, writing "." for an empty code. ("", "B") gives key
        ' ".B", ("A", "") gives "A." and two empty codes give "..". The same rule is repeated for
        ' teacher rows further down, so both sides produce identical keys.
        For j = 0 To DtElencoDituttelesuestrutture.Rows.Count - 1
            Dim iElenco As String
            Try
                'NUOVO STANDARD
                Dim iCodiceSperim As String = ""
                Dim iCodiceSpecializ As String = ""

                Dim iCodiceTotale As String = ""
                If String.IsNullOrEmpty(DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSperim_Mappa").ToString.Trim) Then
                    iCodiceSperim = "."
                Else
                    iCodiceSperim = DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSperim_Mappa").ToString.Trim
                End If
                If String.IsNullOrEmpty(DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                    iCodiceSpecializ = "."
                Else
                    iCodiceSpecializ = DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSpecializ_Mappa").ToString.Trim
                End If
                ' Both parts are already trimmed, and the outer Trim has no effect once "." fills
                ' the empty parts.
                iCodiceTotale = (iCodiceSperim.Trim & iCodiceSpecializ.Trim).Trim
                ' A key that is already present makes Add throw. The Catch then skips the pair, so
                ' it gets no number, no legend text and no filter entry.
                ArrayCodiciSperimSpecializ.Add(iCodiceTotale, j + 1)
                ' Dots are removed only for display, so a pair of two empty codes shows as
                ' "[Vuoto]". Because iCodiceSperim is never empty here, a trailing space is always
                ' appended before the final Trim.
                iElenco = IIf(iCodiceSperim.Trim.Length > 0, iCodiceSperim.Trim.Replace(".", "").Trim & " ", "") & IIf(iCodiceSpecializ.ToString.Length > 0, iCodiceSpecializ.ToString.Trim.Replace(".", "").Trim, "").ToString.Trim
                If iElenco.Trim.Length = 0 Then iElenco = "[Vuoto]"
                iLegenda = iLegenda & "<b>" & j + 1 & "</b>=" & iElenco & ";"

                ' Sends both joined orders of each pair to the detail query. For ("A","B") it adds
                ' "'BA','AB',", and for ("", "B") it adds "'B.','.B',".
                iFiltroGaltadex = iFiltroGaltadex & "'" & (iCodiceSpecializ & iCodiceSperim).Replace("'", "''") & "','" & (iCodiceSperim & iCodiceSpecializ).Replace("'", "''") & "',"
            Catch ex As Exception
                Continue For
            End Try
        Next
        Errori._GenericError = ""

        ' Removes the last comma from the list of quoted keys.
        If iFiltroGaltadex.Trim.Length > 0 And iFiltroGaltadex.EndsWith(",") Then iFiltroGaltadex = iFiltroGaltadex.Substring(0, iFiltroGaltadex.Trim.Length - 1)

        '-----------------------------------------------------------
        'creazione della tabella DETTAGLIO SPECIALIZZAZIONI
        '-----------------------------------------------------------
        DtDettaglioSpecializzazione = DT_DocentiTipo_Specializza._GetRecord_DettaglioCodiceDescrizione(iFiltroGaltadex, Errori._GenericError) 'CODICE DI SPERIM NULLO E SPECIALIZ NULLO
        '-----------------------------------------------------------
        'assegno le variabili di testata stampante
        '-----------------------------------------------------------
        DtTestata.TableName = "SedeScolastica"
        ' Each header row receives the version, the school year as year and year+1, and the legend
        ' built above.
        For z = 0 To DtTestata.Rows.Count - 1
            DtTestata.Rows(z).Item("VersioneProgramma") = InfoUtente.Version
            DtTestata.Rows(z).Item("AnnoScolastico") = (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale.ToString & "/" & STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1)
            DtTestata.Rows(z).Item("LegendaPedice") = iLegenda
        Next

        ' For each teacher row, first fills SIGLA_MAT. When CONTROLLO is "S" (case-insensitive
        ' after trimming), the abbreviation comes from MATERIESIDI; otherwise it is an empty
        ' string. The row then receives its APICE number from the same key rule used for the
        ' legend.
        For J = 0 To DtFoglioScuola.Rows.Count - 1

            If DtFoglioScuola.Rows(J).Item("CONTROLLO").ToString.Trim.ToUpper = "S" Then
                'Cerco la sigla x la materia Us in mIUR
                DwMaterie.RowFilter = "DescrizioneMateriaSidi='" & DtFoglioScuola.Rows(J).Item("Disciplina").ToString.Trim.Replace("'", "''") & "'"
                ' When no MATERIESIDI row matches, SIGLA_MAT is left as DBNull for that teacher
                ' row.
                If DwMaterie.Count > 0 Then
                    'invio la sigla della Materia Trovata
                    If DwMaterie(0)("SIGLADISC").ToString.Trim.Length = 0 Then
                        'se la sigla nella tabella è vuota passo la versione abbreviata della Disciplina
                        If DtFoglioScuola.Rows(J).Item("Disciplina").ToString.Trim.Length > 10 Then
                            ' When the table has no abbreviation, the first 10 characters of the
                            ' discipline are used instead. For example, "MATEMATICA E FISICA"
                            ' becomes "MATEMATICA".
                            DtFoglioScuola.Rows(J).Item("SIGLA_MAT") = DtFoglioScuola.Rows(J).Item("Disciplina").ToString.Trim.Substring(0, 10)
                        Else
                            DtFoglioScuola.Rows(J).Item("SIGLA_MAT") = DtFoglioScuola.Rows(J).Item("Disciplina").ToString.Trim
                        End If
                    Else
                        DtFoglioScuola.Rows(J).Item("SIGLA_MAT") = DwMaterie(0)("SIGLADISC")
                    End If
                End If
            Else
                DtFoglioScuola.Rows(J).Item("SIGLA_MAT") = ""
            End If

            'Costruisco la Chiave
            'NUOVO STANDARD
            Dim iCodiceSperim As String = ""
            Dim iCodiceSpecializ As String = ""

            Dim iCodiceTotale As String = ""
            If String.IsNullOrEmpty(DtFoglioScuola.Rows(J).Item("CodiceSperim_Mappa").ToString.Trim) Then
                iCodiceSperim = "."
            Else
                iCodiceSperim = DtFoglioScuola.Rows(J).Item("CodiceSperim_Mappa").ToString.Trim
            End If
            If String.IsNullOrEmpty(DtFoglioScuola.Rows(J).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                iCodiceSpecializ = "."
            Else
                iCodiceSpecializ = DtFoglioScuola.Rows(J).Item("CodiceSpecializ_Mappa").ToString.Trim
            End If
            ' This key follows the same "." substitution as the legend keys, so it matches the
            ' hashtable entry for this row's pair.
            iCodiceTotale = (iCodiceSperim.Trim & iCodiceSpecializ.Trim).Trim

            ' If the key is missing because its pair was skipped above, Item returns Nothing and
            ' ToString throws. The empty Catch then leaves APICE as DBNull for that row.
            Try
                DtFoglioScuola.Rows(J).Item("APICE") = CInt(ArrayCodiciSperimSpecializ.Item(iCodiceTotale).ToString)
            Catch ex As Exception
            End Try
        Next
        ' The teacher table is renamed "Docenti", the name the relation below refers to.
        DtFoglioScuola.TableName = "Docenti"
        '-----------------------------------------------------------
        'CREAZIONE DEL DATASET
        '-----------------------------------------------------------
        DtDettaglioSpecializzazione.TableName = "DettaglioSpecializzazioni"
        DS.Tables.Add(DtTestata)
        DS.Tables.Add(DtScuole)
        DS.Tables.Add(DtFoglioScuola)
        DS.Tables.Add(DtDettaglioSpecializzazione)
        ' As in Stampa, this relation creates constraints, so every teacher's CodSede_Scuole must
        ' appear in the header's CodSede.
        DS.Relations.Add("CodSede_DOCENTI", DS.Tables("SedeScolastica").Columns("CodSede"), DS.Tables("Docenti").Columns("CodSede_Scuole"))
        Dim iNomeFile As String = iCodiceSede & "_" & Now.ToString("yyyyMMdd") & ".PDF"
        Dim iStampante As String = iNomeStampante
        ' The same DataSet shape as Stampa is passed under the report key
        ' "StampaSediScolasticheFoglioScuola_Nuova".
        Dim IFRM As New FrmAntePrimaStampe("StampaSediScolasticheFoglioScuola_Nuova", True, iStampante, Nothing, DS, False, True, iNomeFile, iDirectory)
        IFRM.Show()
        IFRM.Dispose()


    End Sub
    ''' <summary>
    ''' Builds the sheet used when AnnoSocialeGlobale is 2024 or later. It follows the same steps as
    ''' Stampa_Nuova, but restricts teachers to the quoted subject list from the grid. It then packs
    ''' up to three consecutive rows that share the same "Codice" into a single row, each with
    ''' class, superscript, section and abbreviation slots. Province, comune and seat name go into
    ''' the file name. The relation is added only for the report key passed as iTipoStampa.
    ''' </summary>
    Private Sub Stampa_Nuova_V2(iCodiceSede As String, iNomeSede As String, iComune As String, iProvincia As String, iElencoGruppoMaterie As String, iTipoStampa As String, iNomeStampante As String, iDirectory As String)
        'inizio script
        If Not (WaitManager.IsSplashFormVisible) Then WaitManager.ShowWaitForm()
        Dim DS As New DataSet
        Dim DtTestata, DtScuole, DtFoglioScuola, DtDettaglioSpecializzazione, DtMaterie As DataTable
        Dim DwMaterie As DataView
        Dim TBL_SEDE As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche
        Dim TBL_SCUOLE As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole
        Dim TBL_MAPPASCUOLE As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MappaScuola
        Dim TBL_DOCENTI As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Dim DT_DocentiTipo_Specializza As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_COMBINAZIONI_TIPO_SPRSPE
        Dim TBL_Materie As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MATERIESIDI

        DtMaterie = TBL_Materie._GetRecord(TBL_Materie, False, Errori._GenericError)
        ' Without MATERIESIDI no abbreviation can be looked up, so the seat is logged in the zero
        ' box and skipped.
        If DtMaterie Is Nothing Then
            txt_ZERO_DOC.Text = txt_ZERO_DOC.Text & iCodiceSede & " Materie Sidi Null" & vbCrLf
            Exit Sub
        End If

        DwMaterie = DtMaterie.AsDataView()


        '-----------------------------------------------------------
        'creazione della tabella sedescolastica
        '-----------------------------------------------------------
        TBL_SEDE.CodSede = iCodiceSede
        DtTestata = TBL_SEDE._GetRecord(TBL_SEDE, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, "", "", Errori._GenericError)
        DtTestata.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        DtTestata.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        DtTestata.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        DtTestata.Columns.Add("LegendaPedice", Type.GetType("System.String"))
        Dim DtElencoDituttelesuestrutture As DataTable
        Dim ArrayCodiciSperimSpecializ As New Hashtable
        Dim iLegenda As String = ""
        DtTestata.TableName = "SedeScolastica"
        '-----------------------------------------------------------
        'creazione della tabella scuole
        '-----------------------------------------------------------
        TBL_SCUOLE.CodSede = iCodiceSede
        DtScuole = TBL_SCUOLE._GetRecord(TBL_SCUOLE, False, "", Errori._GenericError)
        DtScuole.Columns.Add("C1", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C2", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C3", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C4", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("C5", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A1", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A2", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A3", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A4", Type.GetType("System.Int32"))
        DtScuole.Columns.Add("A5", Type.GetType("System.Int32"))
        Dim iCampi As String = "COUNT(MappaScuola.Classe) AS C,SUM(MappaScuola.Alunni) A"
        Dim iFiltro As String
        Dim iDt As DataTable
        For i = 0 To (DtScuole.Rows.Count - 1)
            Dim iCodscuola As String = CStr(DtScuole.Rows(i).Item("CodScuola")).Replace("'", "''")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=1"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C1") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A1") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=2"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C2") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A2") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=3"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C3") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A3") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=4"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C4") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A4") = iDt.Rows(0).Item("A")
            iFiltro = " CodScuola='" & iCodscuola & "' And MappaScuola.Classe=5"
            iDt = TBL_MAPPASCUOLE._GetParametrico(iCampi, iFiltro, "", "", Errori._GenericError)
            DtScuole.Rows(i).Item("C5") = iDt.Rows(0).Item("C")
            DtScuole.Rows(i).Item("A5") = iDt.Rows(0).Item("A")
        Next
        DtScuole.TableName = "Scuole"
        '-----------------------------------------------------------
        'creazione della tabella foglio scuola
        '-----------------------------------------------------------
        Errori._GenericError = ""
        ' Unlike Stampa_Nuova, this call passes the grid's subject list, so only ticked subjects
        ' appear.
        DtFoglioScuola = TBL_DOCENTI._GetRecordConMappaClassieMaterie_FoglioScuola(TBL_DOCENTI, iCodiceSede, iElencoGruppoMaterie, True, "sort,Denominazione,Classe,Sezione", Errori._GenericError)
        If DtFoglioScuola Is Nothing Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            MessageBox.Show("Errore (GetRecordConMappaClassieMaterie_FoglioScuola):" & Errori._GenericError, "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' A seat with no teacher rows for the chosen subjects is logged as having 0 teachers and
        ' produces no file.
        If DtFoglioScuola Is Nothing OrElse DtFoglioScuola.Rows.Count = 0 Then
            txt_ZERO_DOC.Text = txt_ZERO_DOC.Text & iCodiceSede & " 0 Docenti" & vbCrLf
            Exit Sub
        End If
        ' Counts distinct fiscal codes for the log line before any rows are merged.
        Dim iDVDistinctCodFIs As DataView = DtFoglioScuola.AsDataView
        Dim iDTDistinctCodFIs As DataTable = iDVDistinctCodFIs.ToTable(True, "CodFis")
        txt_CON_DOC.Text = txt_CON_DOC.Text & iCodiceSede & " " & iDTDistinctCodFIs.Rows.Count & " Docenti" & vbCrLf


        'RIEMPIO la tabella dei Docenti Specializzati I cui campi devono essere RENDOPPIATI  x il formato Stampa che ha dei duplicati
        '-------------------------------------------------------------------------------------------------------------------------

        DtFoglioScuola.Columns.Add("APICE", Type.GetType("System.Int32"))
        ' SIGLA_MAT is filled in the teacher loop below. Its lowercase form "Sigla_Mat" is what
        ' the merge loop reads.
        DtFoglioScuola.Columns.Add("SIGLA_MAT", Type.GetType("System.String"))
        Dim iDwFoglioscuola As DataView = DtFoglioScuola.AsDataView()
        ' One row per distinct pair of codes. The row's position plus one becomes the pair's
        ' legend and superscript number.
        DtElencoDituttelesuestrutture = iDwFoglioscuola.ToTable(True, "CodiceSperim_Mappa", "CodiceSpecializ_Mappa")
        DtElencoDituttelesuestrutture.Columns.Add("Numero", Type.GetType("System.Int32"))
        Dim iFiltroGaltadex As String = ""
        ' Same numbering as Stampa_Nuova. An empty code becomes "." in the key, the legend strips
        ' dots, and a failing pair is skipped through Continue For.
        For j = 0 To DtElencoDituttelesuestrutture.Rows.Count - 1
            Dim iElenco As String
            Try
                ''NUOVO STANDARD
                Dim iCodiceSperim As String = ""
                Dim iCodiceSpecializ As String = ""

                Dim iCodiceTotale As String = ""
                If String.IsNullOrEmpty(DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSperim_Mappa").ToString.Trim) Then
                    iCodiceSperim = "."
                Else
                    iCodiceSperim = DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSperim_Mappa").ToString.Trim
                End If
                If String.IsNullOrEmpty(DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                    iCodiceSpecializ = "."
                Else
                    iCodiceSpecializ = DtElencoDituttelesuestrutture.Rows(j).Item("CodiceSpecializ_Mappa").ToString.Trim
                End If
                iCodiceTotale = (iCodiceSperim.Trim & iCodiceSpecializ.Trim).Trim
                ' A key that is already present makes Add throw, and the Catch skips that pair
                ' entirely.
                ArrayCodiciSperimSpecializ.Add(iCodiceTotale, j + 1)
                iElenco = IIf(iCodiceSperim.Trim.Length > 0, iCodiceSperim.Trim.Replace(".", "").Trim & " ", "") & IIf(iCodiceSpecializ.ToString.Length > 0, iCodiceSpecializ.ToString.Trim.Replace(".", "").Trim, "").ToString.Trim
                If iElenco.Trim.Length = 0 Then iElenco = "[Vuoto]"
                iLegenda = iLegenda & "<b>" & j + 1 & "</b>=" & iElenco & ";"

                ' Both orders of the joined codes are added, each quoted with quotes doubled. For
                ' ("A","B") this adds "'BA','AB',".
                iFiltroGaltadex = iFiltroGaltadex & "'" & (iCodiceSpecializ & iCodiceSperim).Replace("'", "''") & "','" & (iCodiceSperim & iCodiceSpecializ).Replace("'", "''") & "',"
            Catch ex As Exception
                Continue For
            End Try
        Next
        Errori._GenericError = ""
        ' Drops the trailing comma before the list goes to the detail query.
        If iFiltroGaltadex.Trim.Length > 0 And iFiltroGaltadex.EndsWith(",") Then iFiltroGaltadex = iFiltroGaltadex.Substring(0, iFiltroGaltadex.Trim.Length - 1)

        '-----------------------------------------------------------
        'creazione della tabella DETTAGLIO SPECIALIZZAZIONI
        '-----------------------------------------------------------
        DtDettaglioSpecializzazione = DT_DocentiTipo_Specializza._GetRecord_DettaglioCodiceDescrizione(iFiltroGaltadex, Errori._GenericError) 'CODICE DI SPERIM NULLO E SPECIALIZ NULLO
        '-----------------------------------------------------------
        'assegno le variabili di testata stampante
        '-----------------------------------------------------------
        DtTestata.TableName = "SedeScolastica"
        For z = 0 To DtTestata.Rows.Count - 1
            DtTestata.Rows(z).Item("VersioneProgramma") = InfoUtente.Version
            ' The year label is the year and the year plus one, for example "2024/2025", because +
            ' is evaluated before &.
            DtTestata.Rows(z).Item("AnnoScolastico") = (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale.ToString & "/" & STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1)
            DtTestata.Rows(z).Item("LegendaPedice") = iLegenda
        Next
        ' Sets SIGLA_MAT and APICE on every teacher row before merging, because the merge copies
        ' those two values into the numbered slots.
        For J = 0 To DtFoglioScuola.Rows.Count - 1

            If DtFoglioScuola.Rows(J).Item("CONTROLLO").ToString.Trim.ToUpper = "S" Then
                'Cerco la sigla x la materia Us in mIUR
                DwMaterie.RowFilter = "DescrizioneMateriaSidi='" & DtFoglioScuola.Rows(J).Item("Disciplina").ToString.Trim.Replace("'", "''") & "'"
                If DwMaterie.Count > 0 Then
                    'invio la sigla della Materia Trovata
                    If DwMaterie(0)("SIGLADISC").ToString.Trim.Length = 0 Then
                        'se la sigla nella tabella è vuota passo la versione abbreviata della Disciplina
                        If DtFoglioScuola.Rows(J).Item("Disciplina").ToString.Trim.Length > 10 Then
                            ' When SIGLADISC is blank, disciplines longer than 10 characters are
                            ' cut to their first 10.
                            DtFoglioScuola.Rows(J).Item("SIGLA_MAT") = DtFoglioScuola.Rows(J).Item("Disciplina").ToString.Trim.Substring(0, 10)
                        Else
                            DtFoglioScuola.Rows(J).Item("SIGLA_MAT") = DtFoglioScuola.Rows(J).Item("Disciplina").ToString.Trim
                        End If
                    Else
                        DtFoglioScuola.Rows(J).Item("SIGLA_MAT") = DwMaterie(0)("SIGLADISC")
                    End If
                End If
            Else
                DtFoglioScuola.Rows(J).Item("SIGLA_MAT") = ""
            End If

            'Costruisco la Chiave
            'NUOVO STANDARD
            Dim iCodiceSperim As String = ""
            Dim iCodiceSpecializ As String = ""

            Dim iCodiceTotale As String = ""
            If String.IsNullOrEmpty(DtFoglioScuola.Rows(J).Item("CodiceSperim_Mappa").ToString.Trim) Then
                iCodiceSperim = "."
            Else
                iCodiceSperim = DtFoglioScuola.Rows(J).Item("CodiceSperim_Mappa").ToString.Trim
            End If
            If String.IsNullOrEmpty(DtFoglioScuola.Rows(J).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                iCodiceSpecializ = "."
            Else
                iCodiceSpecializ = DtFoglioScuola.Rows(J).Item("CodiceSpecializ_Mappa").ToString.Trim
            End If
            ' This key must match the legend key exactly. That is why the same "." substitution
            ' and trimming are repeated here.
            iCodiceTotale = (iCodiceSperim.Trim & iCodiceSpecializ.Trim).Trim

            ' An unmatched key leaves APICE as DBNull, because the empty Catch absorbs the failed
            ' conversion.
            Try
                DtFoglioScuola.Rows(J).Item("APICE") = CInt(ArrayCodiciSperimSpecializ.Item(iCodiceTotale).ToString)
            Catch ex As Exception
            End Try

        Next

        '-------------------------------------------------------------------------
        ' RIEMPIO TABELLA COMBINATA
        '-------------------------------------------------------------------------
        Dim DtFoglioScuolaRaddoppiataTable As DataTable = DtFoglioScuola.Clone()

        ' Adds Classe_n, Apice_n, Sezione_n and Sigla_Mat_n for n from 1 to 3 to both the clone
        ' and the source table, so the two schemas stay identical. The clone was taken before
        ' these columns existed.
        For i As Integer = 1 To 3
            DtFoglioScuolaRaddoppiataTable.Columns.Add("Classe_" & i, GetType(Integer))
            DtFoglioScuolaRaddoppiataTable.Columns.Add("Apice_" & i, GetType(Integer))
            DtFoglioScuolaRaddoppiataTable.Columns.Add("Sezione_" & i, GetType(String))
            DtFoglioScuolaRaddoppiataTable.Columns.Add("Sigla_Mat_" & i, GetType(String))
            DtFoglioScuola.Columns.Add("Classe_" & i, GetType(Integer))
            DtFoglioScuola.Columns.Add("Apice_" & i, GetType(Integer))
            DtFoglioScuola.Columns.Add("Sezione_" & i, GetType(String))
            DtFoglioScuola.Columns.Add("Sigla_Mat_" & i, GetType(String))
        Next

        ' Groups the teacher rows by the string column "Codice". LINQ GroupBy keeps the source
        ' order inside each group, so rows stay in the query's sort, Denominazione, Classe,
        ' Sezione order.
        Dim groupedRows = DtFoglioScuola.AsEnumerable().GroupBy(Function(r) r.Field(Of String)("Codice"))

        For Each group In groupedRows
            Dim rowsList = group.ToList()

            ' Walks each group three rows at a time. For example, a group of 7 rows gives i = 0, 3
            ' and 6: three merged rows holding 3, 3 and 1 entries. In the last one, slots 2 and 3
            ' stay DBNull.
            For i As Integer = 0 To rowsList.Count - 1 Step 3 ' Incrementiamo di 3 perché accorpiamo 3 righe in una sola
                Dim FusedRow0 As DataRow = DtFoglioScuolaRaddoppiataTable.NewRow()

                ' Copia i dati della prima riga del gruppo nella nuova riga unificata.
                For Each column As DataColumn In DtFoglioScuola.Columns()
                    ' Every column of the merged row is copied from the group's first row, not
                    ' from row i. Later merged rows of the same group therefore repeat the first
                    ' row's shared fields.
                    FusedRow0(column.ColumnName) = rowsList(0)(column.ColumnName)
                Next

                ' Per ogni riga, copia i campi specifici (Classe, Sezione, Apice, Sigla_Mat) nella riga unificata.
                FusedRow0("Classe_1") = rowsList(i)("Classe")
                FusedRow0("Apice_1") = rowsList(i)("Apice")
                FusedRow0("Sezione_1") = rowsList(i)("Sezione")
                FusedRow0("Sigla_Mat_1") = rowsList(i)("Sigla_Mat")

                ' Verifica se esiste une riga successiva prima di cercare di copiarne i dati
                If i + 1 < rowsList.Count Then
                    FusedRow0("Classe_2") = rowsList(i + 1)("Classe")
                    FusedRow0("Apice_2") = rowsList(i + 1)("Apice")
                    FusedRow0("Sezione_2") = rowsList(i + 1)("Sezione")
                    FusedRow0("Sigla_Mat_2") = rowsList(i + 1)("Sigla_Mat")
                End If

                ' Verifica se esiste una terza riga successiva prima di cercare di copiarne i dati
                If i + 2 < rowsList.Count Then
                    FusedRow0("Classe_3") = rowsList(i + 2)("Classe")
                    FusedRow0("Apice_3") = rowsList(i + 2)("Apice")
                    FusedRow0("Sezione_3") = rowsList(i + 2)("Sezione")
                    FusedRow0("Sigla_Mat_3") = rowsList(i + 2)("Sigla_Mat")
                End If

                ' Aggiunge la riga unificata alla nuova tabella.
                DtFoglioScuolaRaddoppiataTable.Rows.Add(FusedRow0)
            Next
        Next

        ' The merged table, not the original teacher table, is the one named "Docenti" and added
        ' to the DataSet.
        DtFoglioScuolaRaddoppiataTable.TableName = "Docenti"

        '-----------------------------------------------------------
        'CREAZIONE DEL DATASET
        '-----------------------------------------------------------
        DtDettaglioSpecializzazione.TableName = "DettaglioSpecializzazioni"
        DS.Tables.Add(DtTestata)
        DS.Tables.Add(DtScuole)
        DS.Tables.Add(DtFoglioScuolaRaddoppiataTable)
        DS.Tables.Add(DtDettaglioSpecializzazione)
        ' The relation is created only for this report key. Its constraints require each merged
        ' row's CodSede_Scuole to exist in the header's CodSede.
        Select Case iTipoStampa
            Case "StampaSediScolasticheFoglioScuola_Nuova_V2"
                DS.Relations.Add("CodSede_DOCENTI", DS.Tables("SedeScolastica").Columns("CodSede"), DS.Tables("Docenti").Columns("CodSede_Scuole"))
        End Select

        ' Builds the file name as province_comune_code__name.PDF. Characters not allowed in file
        ' names are removed from the comune, and commas, quotes, dots, spaces and slashes are
        ' removed from the seat name. For example, "RM", "Roma", "RMPS000001" and "LICEO
        ' SCIENTIFICO" give "RM_Roma_RMPS000001__LICEOSCIENTIFICO.PDF".
        Dim iNomeFile As String = iProvincia & "_" & String.Join("", iComune.Split(IO.Path.GetInvalidFileNameChars())) & "_" & iCodiceSede & "__" & iNomeSede.Replace(",", "").Replace("'", "").Replace(".", "").Replace("""", "").Replace(" ", "").Replace("\", "").Replace("/", "") & ".PDF"
        Dim iStampante As String = iNomeStampante
        ' The preview form receives the merged DataSet under the "_Nuova_V2" report key, with the
        ' folder chosen by the user.
        Dim IFRM As New FrmAntePrimaStampe("StampaSediScolasticheFoglioScuola_Nuova_V2", True, iStampante, Nothing, DS, False, True, iNomeFile, iDirectory)
        IFRM.Show()
        IFRM.Dispose()


    End Sub
    ''' <summary> Invertiamo la selezione di quella in corso </summary>
    Private Sub invertiSelezione()
        ' Flips the tick on every row currently in the grid and adds or removes its code in the
        ' set to match. Rows hidden by the search filter keep their state. _InLoading stops
        ' AfterCommitEdit from changing the set a second time.
        If (DgvOggetto.Rows.Count() = 0) Then Exit Sub
        _InLoading = True
        For i = 0 To DgvOggetto.Rows.Count() - 1
            ' SEL starts as False in every row, so Not always acts on a Boolean here.
            DgvOggetto.Rows(i).Cells("sel").Value = Not (DgvOggetto.Rows(i).Cells("sel").Value)
            Select Case DgvOggetto.Rows(i).Cells("sel").Value
                Case True
                    ' Hashtable.Add throws if the code is already in the set.
                    _ArrayCodiciElencoMaterie.Add(DgvOggetto.Rows(i).Cells("COD").Value.ToString, DgvOggetto.Rows(i).Cells("COD").Value.ToString)
                Case False
                    If (_ArrayCodiciElencoMaterie.Count = 0) Then Exit Sub
                    _ArrayCodiciElencoMaterie.Remove(DgvOggetto.Rows(i).Cells("COD").Value.ToString)
            End Select
        Next
        _InLoading = False
        _InLoading = False
    End Sub
    ''' <summary>popolo e seleziono tutte le righe del Grid</summary>
    Private Sub SelezionaTutti()
        ' Replaces the set with the codes of the rows now in the grid and ticks them all. Codes
        ' ticked earlier under a different search filter but now hidden are dropped from the set.
        If (DgvOggetto.Rows.Count() = 0) Then Exit Sub
        _InLoading = True
        _ArrayCodiciElencoMaterie = New Hashtable
        For i = 0 To DgvOggetto.Rows.Count() - 1
            DgvOggetto.Rows(i).Cells("sel").Value = True
            ' The COD string is used as both key and value, the same form the other selection
            ' routines use.
            _ArrayCodiciElencoMaterie.Add(DgvOggetto.Rows(i).Cells("COD").Value.ToString, DgvOggetto.Rows(i).Cells("COD").Value.ToString)
        Next
        _InLoading = False
        _InLoading = False
    End Sub
    ''' <summary>deselezioniamo ma non spopoliamo il grid</summary>
    Private Sub DeselezionaTutti()
        ' Unticks only the rows currently shown but empties the whole set, hidden codes included.
        ' When the filter changes, ConnettiMaterie resyncs SEL from the empty set, so hidden rows
        ' then show as unticked too.
        If (DgvOggetto.Rows.Count() = 0) Then Exit Sub
        _InLoading = True
        For i = 0 To DgvOggetto.Rows.Count() - 1
            DgvOggetto.Rows(i).Cells("sel").Value = False
        Next
        _ArrayCodiciElencoMaterie = New Hashtable
        _InLoading = False
        _InLoading = False
    End Sub
#Region "Set Materia"
    ''' <summary>
    ''' Emptying the text raises TextChanged, which reruns ConnettiMaterie with no filter and shows
    ''' every subject again.
    ''' </summary>
    Private Sub txtRicercaCattedra_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtRicercaCattedra.ButtonCustomClick
        txtRicercaCattedra.Text = ""
    End Sub
    ''' <summary>
    ''' Each keystroke refilters the grid. The selection set is not changed, so existing ticks are
    ''' reapplied to the rows that stay visible.
    ''' </summary>
    Private Sub txtRicercaCattedra_TextChanged(sender As Object, e As EventArgs) Handles txtRicercaCattedra.TextChanged
        ConnettiMaterie()
    End Sub
#End Region

#Region "Ricerca Province"
    ''' <summary>
    ''' Resolves the typed province name by exact match on nomeProvincia in the shared province
    ''' view. With exactly one match, the plate and id are stored. Otherwise both are cleared, and
    ''' the comune autocomplete is rebound for that id or for -1.
    ''' </summary>
    Private Sub Text_Ricerca_Province_LostFocus(sender As Object, e As EventArgs) Handles Text_Ricerca_Province.LostFocus
        If _InLoading Then Exit Sub
        If Me.Text_Ricerca_Province.Text = "" Then
            ConnettiComuni(-1)
        Else
            STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.RowFilter = ""
            ' The province view keeps this filter after the handler returns.
            STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.RowFilter = " nomeProvincia='" & Me.Text_Ricerca_Province.Text.Replace("'", "''") & "'"
            If STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.Count = 1 Then
                TxtTarga.Text = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco(0).Item("Provincia")
                _idProvincia = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco(0).Item("IDprovincia")
            Else
                TxtTarga.Text = ""
                _idProvincia = -1
            End If
            ConnettiComuni(_idProvincia)
        End If
    End Sub
    ''' <summary>
    ''' Enter runs the same province lookup as LostFocus and then moves focus to the comune box.
    ''' Moving focus also raises LostFocus, which repeats the lookup.
    ''' </summary>
    Private Sub Text_Ricerca_Province_KeyDown(sender As Object, e As KeyEventArgs) Handles Text_Ricerca_Province.KeyDown
        If _InLoading Then Exit Sub
        If (e.KeyCode = Keys.Enter) Then
            If Me.Text_Ricerca_Province.Text = "" Then
                ConnettiComuni(-1)
            Else
                STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.RowFilter = ""
                STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.RowFilter = " nomeProvincia='" & Me.Text_Ricerca_Province.Text.Replace("'", "''") & "'"
                If STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.Count = 1 Then
                    TxtTarga.Text = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco(0).Item("Provincia")
                    _idProvincia = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco(0).Item("IDprovincia")
                Else
                    TxtTarga.Text = ""
                    _idProvincia = -1
                End If
                ConnettiComuni(_idProvincia)
            End If
            Me.Text_Comune.Focus()
        End If
    End Sub
#End Region

#Region "Ricerca Scuola"
    ''' <summary>
    ''' Leaving the comune box rebuilds the seat filter, so the comune prefix takes effect on the
    ''' seat view and its count.
    ''' </summary>
    Private Sub Text_Comune_LostFocus(sender As Object, e As EventArgs) Handles Text_Comune.LostFocus
        If _InLoading Then Exit Sub
        ConnettiPresidenze()
    End Sub
    ''' <summary>
    ''' Enter rebuilds the seat filter and moves on to the school code box.
    ''' </summary>
    Private Sub Text_Comune_KeyDown(sender As Object, e As KeyEventArgs) Handles Text_Comune.KeyDown
        If _InLoading Then Exit Sub
        If (e.KeyCode = Keys.Enter) Then
            ConnettiPresidenze()
            Me.txtCodMeccanografico.Focus()
        End If
    End Sub
    ''' <summary>
    ''' An empty code clears the institute name. Any other code is checked by ValidaPresidenza,
    ''' which also narrows the shared seat view to that code.
    ''' </summary>
    Private Sub txtCodMeccanografico_Validated(sender As Object, e As EventArgs) Handles txtCodMeccanografico.Validated
        If _InLoading Then Exit Sub
        If Me.txtCodMeccanografico.Text.Trim.Length = 0 Then
            TxtIstituto.Text = ""
        Else
            ValidaPresidenza()
        End If
    End Sub
    'CUSTOM CLICK RICERCA PER PROVINCIA
    Private Sub Text_Ricerca_Province_ButtonCustomClick(sender As Object, e As EventArgs) Handles Text_Ricerca_Province.ButtonCustomClick
        ' Clearing the province also resets the plate and id, so the next seat filter has no
        ' province clause and the comune list is no longer limited by province.
        Me.Text_Ricerca_Province.Text = ""
        Me.TxtTarga.Text = ""
        Me._idProvincia = -1
        ConnettiComuni(-1)
        ConnettiPresidenze()
    End Sub
    'CUSTOM RICERCA PER COMUNE
    Private Sub Text_Comune_ButtonCustomClick(sender As Object, e As EventArgs) Handles Text_Comune.ButtonCustomClick
        ' Without a comune, the rebuilt seat filter keeps only the plate and code clauses.
        Me.Text_Comune.Text = ""
        ConnettiPresidenze()
    End Sub
    'CUSTOM RICERCA PER ISTITUTO
    Private Sub TxtIstituto_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtIstituto.ButtonCustomClick
        ' Clearing the code and name removes the CodSede clause from the rebuilt filter.
        Me.txtCodMeccanografico.Text = ""
        Me.TxtIstituto.Text = ""
        ConnettiPresidenze()
    End Sub
#End Region
#Region "Sub Agenti"
    ''' <summary>
    ''' Reads the id of the chosen sub-agent row. The string is converted to Integer implicitly.
    ''' When no row is selected, GetSelectedDataRow gives Nothing, indexing it throws, and the id
    ''' falls back to -1.
    ''' </summary>
    Private Sub SLE_SubAgente_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_SubAgente.EditValueChanged
        If _InLoading Then Exit Sub
        _IdSubAgenteSelezionato = -1
        Try
            Dim iRiga As Object = Me.SLE_SubAgente.GetSelectedDataRow
            _IdSubAgenteSelezionato = iRiga("id").ToString
        Catch ex As Exception
            _IdSubAgenteSelezionato = -1
            Exit Sub
        End Try

    End Sub
#End Region
    ''' <summary>
    ''' Opens a picker over a copy of the seats now in the filtered shared view. When the user
    ''' confirms, the chosen code and name fill the boxes, and ConnettiPresidenze narrows the view
    ''' to that code. Cancelling changes nothing.
    ''' </summary>
    Private Sub cmdCercaSediScalastiche_Click(sender As Object, e As EventArgs) Handles cmdCercaSediScalastiche.Click
        If STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche Is Nothing Then
            CalririaMessageBox.ShowInformazione("Attenzione", " Nessun istituto presente per i Filtri inseriti")
            Exit Sub
        End If
        Dim ifrm As New Frm_Shared_Seleziona_2Campi(CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.SediScolastiche, "",
                                                    STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.ToTable)
        ifrm.ShowDialog(Me)
        If ifrm._Esito Then
            Me.txtCodMeccanografico.Text = ifrm._Codice
            Me.TxtIstituto.Text = ifrm._Descrizione1
            ifrm.Dispose()
            ConnettiPresidenze()
        Else
            ifrm.Dispose()
            Exit Sub

        End If
    End Sub
    Private Sub cmdCercaGruppoInsegnamento_Click(sender As Object, e As EventArgs)
        Dim iFrm As New Frm_Shared_Seleziona_2Campi(CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.GruppoMaterie)
    End Sub
    ''' <summary>
    ''' Runs the print job. It clears both log boxes, builds the quoted list of ticked subject
    ''' codes, and asks for a target folder, aborting if none is chosen. It then makes one sheet per
    ''' seat, either for every seat in the filtered view or for each seat of the chosen sub-agent.
    ''' Seats whose code has "EE" or "1E" as its third and fourth characters are skipped.
    ''' </summary>
    Private Sub CmStampElenco_Click(sender As Object, e As EventArgs) Handles CmStampElenco.Click
        Me.txt_ZERO_DOC.Visible = True
        txt_ZERO_DOC.Text = ""
        Me.txt_CON_DOC.Visible = True
        txt_CON_DOC.Text = ""

        Dim iElencoGruppoMaterie As String = ""
        If (DgvOggetto.Rows.Count() > 0) Then
            ' Enumerating a Hashtable yields DictionaryEntry items. The key is the subject code,
            ' and the order of the codes in the list is not defined.
            Dim enumerator = _ArrayCodiciElencoMaterie.GetEnumerator()
            While enumerator.MoveNext()
                Dim localItem As Object = enumerator.Current
                Dim iCodice As String = localItem.Key
                ' Quotes are doubled inside each code. Two codes A and B give "'A','B',".
                iElencoGruppoMaterie = iElencoGruppoMaterie & "'" & iCodice.Replace("'", "''") & "',"

            End While
            ' Removes the final comma. With no ticked subjects the list stays an empty string.
            If iElencoGruppoMaterie.Trim.Length > 0 Then iElencoGruppoMaterie = iElencoGruppoMaterie.Substring(0, iElencoGruppoMaterie.Trim.Length - 1)
        End If
        Dim iCodiceSede As String = ""
        Dim iNomeStampante As String = ""
        Dim iDirectory As String = ""
        If Folder_PDF.ShowDialog() = DialogResult.OK Then
            iDirectory = Folder_PDF.SelectedPath
        Else
            CalririaMessageBox.ShowInformazione("Attenzione", "Attenzione, non si è selezionata una directory L'operazione verrà interrotta") : Exit Sub
        End If
        ' Without a sub-agent, every seat visible in the shared view is printed. The view's
        ' current filter, set by the search boxes or by ValidaPresidenza, decides the set.
        If (_IdSubAgenteSelezionato < 0) Then
            For z = 0 To STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.Count - 1
                If Not (WaitManager.IsSplashFormVisible) Then WaitManager.ShowWaitForm()
                ' The wait text shows progress as "Preparazione Stampa n di total ...".
                WaitManager.SetWaitFormDescription(" Preparazione Stampa " & z + 1 & " di " & STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.Count & " ...")
                iCodiceSede = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche(z).Item("CodSede")
                Dim iNomeSede As String = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche(z).Item("NomeSede")
                Dim iComune As String = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche(z).Item("Comune")
                Dim iProvincia As String = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche(z).Item("provincia")

                ' The check reads the third and fourth characters of the code, so every seat code
                ' must have at least four characters.
                If iCodiceSede.Substring(2, 2) <> "EE" AndAlso iCodiceSede.Substring(2, 2) <> "1E" Then
                    ' The configured year selects the layout: years below 2024 use Stampa, and
                    ' later years use Stampa_Nuova_V2. The printer name passed on is always empty
                    ' here.
                    If STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale < 2024 Then
                        Stampa(iCodiceSede, iElencoGruppoMaterie, iNomeStampante, iDirectory)
                    Else
                        Stampa_Nuova_V2(iCodiceSede, iNomeSede, iComune, iProvincia, iElencoGruppoMaterie, "StampaSediScolasticheFoglioScuola_Nuova_V2", iNomeStampante, iDirectory)
                    End If
                End If
            Next
        Else
            ' With a sub-agent, its seat codes are loaded, and each is looked up in the shared
            ' view by setting an exact CodSede filter. The view's previous filter is saved first
            ' and restored after the loop.
            Dim iDtElencoCodiciSedeDelSUbAgente As DataTable = CARICAMENTODATI.SubAgenti.CaricaCodiceSedeSubAgente(_IdSubAgenteSelezionato)
            Dim iFiltroSediPrecedente As String = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.RowFilter
            For z = 0 To iDtElencoCodiciSedeDelSUbAgente.Rows.Count - 1
                If Not (WaitManager.IsSplashFormVisible) Then WaitManager.ShowWaitForm()
                WaitManager.SetWaitFormDescription(" Preparazione Stampa " & z + 1 & " di " & iDtElencoCodiciSedeDelSUbAgente.Rows.Count & " ...")
                ' The filter is cleared before each lookup, so a code outside the search boxes'
                ' filter can still be found.
                STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.RowFilter = ""
                iCodiceSede = iDtElencoCodiciSedeDelSUbAgente.Rows(z).Item("CodSede")
                STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.RowFilter = " CodSede='" & iCodiceSede & "'"
                If STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.Count > 0 Then
                    Dim iNomeSede As String = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche(0).Item("NomeSede")
                    Dim iComune As String = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche(0).Item("Comune")
                    Dim iProvincia As String = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche(0).Item("provincia")


                    If iCodiceSede.Substring(2, 2) <> "EE" AndAlso iCodiceSede.Substring(2, 2) <> "1E" Then
                        If STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale < 2024 Then
                            Stampa(iCodiceSede, iElencoGruppoMaterie, iNomeStampante, iDirectory)
                        Else
                            Stampa_Nuova_V2(iCodiceSede, iNomeSede, iComune, iProvincia, iElencoGruppoMaterie, "StampaSediScolasticheFoglioScuola_Nuova_V2", iNomeStampante, iDirectory)
                        End If
                    End If
                Else
                    ' A sub-agent code with no matching seat is logged with "0 Sedi" and no sheet
                    ' is made for it.
                    txt_ZERO_DOC.Text = txt_ZERO_DOC.Text & iCodiceSede & " 0 Sedi" & vbCrLf
                End If
            Next
            ' Restoring the saved filter leaves the seat view as the search boxes had it.
            STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.RowFilter = iFiltroSediPrecedente
        End If
        ' The wait form, kept open and reused across all seats, is closed once at the end, before
        ' the completion notice.
        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()
        CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "OK", "Operazione Terminata", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.ConNotifica)
    End Sub
    ''' <summary>
    ''' Closes any open wait form before the form is closed and disposed.
    ''' </summary>
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()
        Me.Close()
        Me.Dispose()
    End Sub
#Region "Eventi Griglia"
    ''' <summary>
    ''' Keeps the selection set in step with a checkbox the user has just edited. Bulk changes are
    ''' ignored while _InLoading is set. The footer count is then refreshed.
    ''' </summary>
    Private Sub DgvOggetto_AfterCommitEdit(sender As Object, e As EvteRio.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles DgvOggetto.AfterCommitEdit
        If _InLoading Then Exit Sub
        ' sender is the grid, read late-bound. CurRow is the row whose cell was committed.
        Dim i As Integer = sender.CurRow.Index
        Select Case DgvOggetto.Rows(i).Cells("SEL").Value
            Case True
                ' Hashtable.Add throws if this code is already in the set.
                _ArrayCodiciElencoMaterie.Add(DgvOggetto.Rows(i).Cells("COD").Value.ToString, DgvOggetto.Rows(i).Cells("COD").Value.ToString)
            Case False
                ' With an empty set there is nothing to remove, so the handler returns without
                ' refreshing the footer.
                If (_ArrayCodiciElencoMaterie.Count = 0) Then Exit Sub
                _ArrayCodiciElencoMaterie.Remove(sender.curRow.Cells("COD").Value.ToString)

        End Select
        Me.label_Footer.Text = _ArrayCodiciElencoMaterie.Count & " CATTEDRE SELEZIONATE"
    End Sub
#End Region

    Private Sub cmd_SelezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTutti.Click
        ' The footer is refreshed after the bulk change, because AfterCommitEdit is not run while
        ' _InLoading is set.
        SelezionaTutti()
        Me.label_Footer.Text = _ArrayCodiciElencoMaterie.Count & " CATTEDRE SELEZIONATE"
    End Sub

    Private Sub cmd_DeselezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_DeselezionaTutti.Click
        ' After deselecting, the set is empty, so the footer shows 0.
        DeselezionaTutti()
        Me.label_Footer.Text = _ArrayCodiciElencoMaterie.Count & " CATTEDRE SELEZIONATE"

    End Sub

    Private Sub Cmd_InvertiSelezione_Click(sender As Object, e As EventArgs) Handles Cmd_InvertiSelezione.Click
        ' The footer shows the size of the set after the inversion, which may include codes of
        ' hidden rows.
        invertiSelezione()
        Me.label_Footer.Text = _ArrayCodiciElencoMaterie.Count & " CATTEDRE SELEZIONATE"
    End Sub

    ''' <summary>
    ''' Handles the sub-agent editor's extra buttons by their Tag. Buttons without a Tag are
    ''' ignored, and "DEL" clears the editor and the stored id, so printing goes back to the
    ''' filtered seat view.
    ''' </summary>
    Private Sub SLE_SubAgente_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_SubAgente.ButtonClick
        Dim iBT As EditorButton = e.Button
        If iBT.Tag Is Nothing Then Exit Sub
        Dim iPremutoCUstom1 As String = iBT.Tag.ToString
        Select Case iPremutoCUstom1
            Case "DEL"
                SLE_SubAgente.Text = ""
                _IdSubAgenteSelezionato = -1
        End Select
    End Sub
End Class
