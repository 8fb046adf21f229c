' Sums classes and pupils per sub-agent from school-map queries and opens the result in
' FrmAntePrimaStampe. Shown loads the sub-agents that have a zonario through CARICAMENTODATI and
' closes the form if there are none. The user then picks one sub-agent through the URicerche
' panel, or checks CK_SELEZIONA_TUTTI_Isubagenti, and ticks class boxes and a totals or
' per-EDITORE layout. CmdStampElenco_Click turns these choices into a group key for avviaStampa.
' The _InLoading flag keeps code-driven changes of the two sub-agent boxes from reopening the
' search.
Option Compare Text
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.COSTANTI.Interfacce
Imports DevComponents.DotNetBar
Imports CALRIRIA.STAMPE
Imports ModuloStampa
Imports CALRIRIA.DATABASE

Public Class Frm_StampaSubAgente_InizioCiclo
    ''' <summary>
    ''' Guard for the text-box handlers: while it is True, TxtSubAgenzia_TextChanged returns at once.
    ''' It starts True so the prefill in Shown doesn't open the search. Every place that rewrites
    ''' both boxes sets it around the change. It is declared Object and compared with = True through
    ''' late binding.
    ''' </summary>
    Dim _InLoading As Object = True
    ''' <summary>
    ''' Sub-agent code passed to the constructor. When it is not empty, Shown copies it into
    ''' txtCodSubAgenzia and enables CmdStampElenco.
    ''' </summary>
    Private _CodSubAgente As String = ""
    ''' <summary>
    ''' Sub-agent name passed to the constructor. Shown copies it into TxtSubAgenzia together with
    ''' the code.
    ''' </summary>
    Private _DenominaizoneSubAgente As String = ""
    ''' <summary>
    ''' Group key chosen in CmdStampElenco_Click and passed to avviaStampa. Because it is a field,
    ''' it keeps its value across clicks: if neither layout box is checked, the previous key, or the
    ''' initial empty string, is used.
    ''' </summary>
    Private _GruppoStampa As String = ""


    ''' <summary>
    ''' Source of every school-map query in avviaStampa. Which of its methods is called depends on
    ''' GestioneAgenti and on the class rows being collected.
    ''' </summary>
    Private _cMappaScuola As New TBL_MappaScuola
    Private _cZonario As New TBL_ZonaAgenti

    ''' <summary>
    ''' Copy of the editor list taken in Shown. _DwEditoriAdozionali filters it by the CodEd values
    ''' found in the province table and sorts it by EDITORE.
    ''' </summary>
    Private _DtEditoriAdozionali As DataTable
    Private _DwEditoriAdozionali As DataView


    ''' <summary>
    ''' View over the complete agency-province table. Shown reads it only to collect its CodEd
    ''' values into a filter.
    ''' </summary>
    Private _DwProvinceCompletoSwap As DataView

    Private _DtAdozioniLibriSwap As DataTable
    Private _DwAdozioniLibriSwap As DataView

    ''' <summary>
    ''' View over the shared _DtMappaScuola table, set in Shown. _DtMappaScuolaSwap is a separate
    ''' table made from it with ToTable, so rows changed in that copy do not change the shared
    ''' table.
    ''' </summary>
    Public _DwMappaScuolaSwap As DataView
    Public _DtMappaScuolaSwap As DataTable

    ''' <summary>
    ''' Takes the sub-agent to preselect. With an empty code both boxes stay blank and
    ''' CmdStampElenco keeps its designer state until a sub-agent is chosen.
    ''' </summary>
    Public Sub New(codAgenzia As String, Agenzia As String)

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        Me._CodSubAgente = codAgenzia
        Me._DenominaizoneSubAgente = Agenzia
    End Sub
    Private Sub Frm_StampaSubAgente_InizioCiclo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The per-EDITORE layout box is offered only when GestioneAgenti is not zero. With zero it
        ' stays hidden, so only the totals layouts can be chosen.
        If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
            CK_STAMPA_CON_DETTAGLIO.Visible = False
        Else
            CK_STAMPA_CON_DETTAGLIO.Visible = True
        End If
    End Sub
    Private Sub Frm_StampaSubAgente_InizioCiclo_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' The prefill runs while _InLoading is still True, so writing both boxes here does not
        ' trigger TxtSubAgenzia_TextChanged and the search.
        If Not String.IsNullOrEmpty(_CodSubAgente) Then
            txtCodSubAgenzia.Text = Me._CodSubAgente
            TxtSubAgenzia.Text = Me._DenominaizoneSubAgente
            CmdStampElenco.Enabled = True
        End If

        ' The wait form is opened only if it is not already visible. It is closed on both paths
        ' below, before the message box or before the text handlers are enabled.
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription("Caricamento Dati in Corso")
        ' Loading order: CaricaProvvigioni, then the zonario data for the global school year, then
        ' the sub-agents with a zonario. The last call fills _DtSubAgentiConZonario, which the
        ' check below, the search panel and avviaStampa all read.
        CARICAMENTODATI.SubAgenti.CaricaProvvigioni()
        CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenticonZonario(True)
        ' The form needs at least one sub-agent with a zonario. Otherwise it closes the wait form,
        ' informs the user and shuts itself, leaving _InLoading True so the text handlers never
        ' react.
        If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing OrElse InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario.Rows.Count = 0 Then
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If
            MessageBox.Show("ATTENZIONE !!!Non esiste nessun Agente Con zonario." & vbNewLine & "Inserire Almeno uno Zonario per un Agente per accedere a questa Funzionalita", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Dispose()
            Me.Close()
        Else

            _DtEditoriAdozionali = InfoDataTable.DATI.Editori._DwElencoEditori.ToTable
            Dim oFiltro As String = ""
            _DwProvinceCompletoSwap = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView

            If _DwProvinceCompletoSwap.Count > 0 Then
                ' Builds an IN list from every CodEd in the province view. For example, rows with
                ' CodEd 3 and 7 give " CODED in (3,7," and the Substring drops the last comma to
                ' give " CODED in (3,7)". The values are joined without quotes.
                oFiltro = " CODED in ("

                For vIndice As Integer = 0 To _DwProvinceCompletoSwap.Count - 1
                    oFiltro += _DwProvinceCompletoSwap(vIndice).Item("CodEd") & ","
                Next
                oFiltro = oFiltro.Substring(0, oFiltro.Length - 1) & ")"
            End If
            ' With no province rows oFiltro stays empty and the view shows every editor row. In
            ' both cases the view is sorted by EDITORE and holds only current rows.
            _DwEditoriAdozionali = New DataView(_DtEditoriAdozionali, oFiltro, "EDITORE", DataViewRowState.CurrentRows)
            _DwMappaScuolaSwap = InfoDataTable.DATI.MappaScuola._DtMappaScuola.AsDataView
            _DtMappaScuolaSwap = _DwMappaScuolaSwap.ToTable()
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If
            ' Only from here on does TxtSubAgenzia_TextChanged react to typing. Before this point,
            ' filling the boxes is ignored.
            _InLoading = False

        End If

    End Sub
    ''' <summary>
    ''' Builds the report for group key iGruppoStampa. It selects the sub-agents, runs four
    ''' school-map queries for each and stacks the results in four tables. Then, for each sub-agent,
    ''' it either sums classes and pupils per checked class box or splits those sums per EDITORE.
    ''' Finally it opens FrmAntePrimaStampe modally and closes this form.
    ''' </summary>
    Private Sub avviaStampa(iGruppoStampa As String)
        Dim vCodiceSubAgente As Integer = -1
        Dim vDescrizioneAgente As String = ""
        ' The code box is filled from the search panel's ID cell, and Convert.ToInt32 throws on
        ' text that is not an integer. With the box empty, as when CK_SELEZIONA_TUTTI_Isubagenti
        ' is checked, the code stays -1.
        If Not String.IsNullOrEmpty(txtCodSubAgenzia.Text) Then vCodiceSubAgente = Convert.ToInt32(txtCodSubAgenzia.Text)
        Dim _dtSubAgenti As New DataTable
        ' A positive code keeps only that sub-agent's row, filtered on id. Zero or -1 takes a copy
        ' of every sub-agent with a zonario.
        If vCodiceSubAgente > 0 Then
            Dim vDw As DataView = InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario.AsDataView
            vDw.RowFilter = "id=" & vCodiceSubAgente
            _dtSubAgenti = vDw.ToTable
        Else 'NO SELEZIONE CAMBIO SUBAGENTE 
            _dtSubAgenti = InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario.AsDataView.ToTable()
        End If
        ' Four accumulators that start empty and are replaced or merged into in the loop below.
        ' Base gets the first query (fifth argument False) and only decides later whether any
        ' report row is built. Cl1 gets the query with True, while Cl3 and Cl4 get the CL3 and CL4
        ' queries. The sums read Cl1, Cl3 and Cl4.
        Dim _DtZonarioAgente_Base As New DataTable("_DtzonarioAgente")
        Dim _DtZonarioAgente_Cl1 As New DataTable("_DtZonarioAgente_Cl1")
        Dim _DtZonarioAgente_Cl3 As New DataTable("_DtZonarioAgente_Cl3")
        Dim _DtZonarioAgente_Cl4 As New DataTable("_DtZonarioAgente_Cl4")
        Dim vEtichettaRiepilogoStampaPrincipale As String = ""
        Dim vTipoStampa As String = ""
        Dim _SenzaDettaglio As Boolean = False
        ' Maps the group key to a main label and a preview layout name; the _CON_SALTOPAGINA keys
        ' differ only in the layout name. _SenzaDettaglio is True for the two CONDETTAGLIO keys
        ' and is passed only to the _XMarchio queries. A key that matches no case leaves
        ' vTipoStampa empty, and that later takes the per-EDITORE branch.
        Select Case iGruppoStampa
            Case "INIZIO_CICLO_SENZANDETTAGLIO_EDITORE"
                vEtichettaRiepilogoStampaPrincipale = "RIEPILOGO INIZIO CICOLO X SUB AGENTE"
                vTipoStampa = "Stampa_iniziociclo_Agente_SenzaDettaglioEditore"
                _SenzaDettaglio = False
            Case "INIZIO_CICLO_SENZANDETTAGLIO_EDITORE_CON_SALTOPAGINA"
                vEtichettaRiepilogoStampaPrincipale = "RIEPILOGO INIZIO CICOLO X SUB AGENTE"
                vTipoStampa = "Stampa_iniziociclo_Agente_SenzaDettaglioEditore_CONSALTOPAGINA"
                _SenzaDettaglio = False
            Case "INIZIO_CICLO_CONDETTAGLIO_EDITORE"
                vEtichettaRiepilogoStampaPrincipale = "RIEPILOGO INIZIO CICOLO X SUB AGENTE CON DETTAGLIO EDITORE"
                vTipoStampa = "Stampa_iniziociclo_Agente_ConDettaglioEditore"
                _SenzaDettaglio = True
            Case "INIZIO_CICLO_CONDETTAGLIO_EDITORE_CON_SALTOPAGINA"
                vEtichettaRiepilogoStampaPrincipale = "RIEPILOGO INIZIO CICOLO X SUB AGENTE CON DETTAGLIO EDITORE"
                vTipoStampa = "Stampa_iniziociclo_Agente_ConDettaglioEditore_CONSALTOPAGINA"
                _SenzaDettaglio = True
        End Select

        ' One pass per selected sub-agent, collecting its rows for each class kind into the four
        ' accumulators.
        For _Righe As Integer = 0 To _dtSubAgenti.Rows.Count - 1
            Dim _DtZonarioAgente As New DataTable("Swap")
            ' Item("id") is converted implicitly to Integer. The same value is stamped into the
            ' idAgente column below and later used in the sum filters.
            vCodiceSubAgente = _dtSubAgenti.Rows(_Righe).Item("id")
            vDescrizioneAgente = _dtSubAgenti.Rows(_Righe).Item("Denominazione").ToString.Trim

            ' When GestioneAgenti is zero the plain _GetMappaScuolaXSubAgenti queries are used.
            ' Any other value uses the _XMarchio variants, which also receive _SenzaDettaglio.
            If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
                Errori._GenericError = ""
                ' The shared Errori._GenericError is emptied before each query and passed to it.
                ' Nothing in this method reads it afterwards.
                _DtZonarioAgente = _cMappaScuola._GetMappaScuolaXSubAgenti(vCodiceSubAgente, True, "*", "", False, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError)
                ' Adds idAgente and Agente columns and fills them on every returned row with the
                ' current sub-agent. After rows of several sub-agents are merged, the sums can
                ' still be limited to one of them with idAgente=.
                _DtZonarioAgente.Columns.Add("idAgente", Type.GetType("System.Int32"))
                _DtZonarioAgente.Columns.Add("Agente", Type.GetType("System.String"))
                '1-CL 1 ELE 
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("idAgente") = vCodiceSubAgente)
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("Agente") = vDescrizioneAgente)
                ' The first result replaces the empty accumulator and brings its schema with the
                ' two added columns. Later results are merged into it. An empty result also
                ' replaces an accumulator that is still empty, which changes nothing since neither
                ' has rows.
                If _DtZonarioAgente_Base Is Nothing OrElse _DtZonarioAgente_Base.Rows.Count = 0 Then
                    _DtZonarioAgente_Base = _DtZonarioAgente
                Else
                    _DtZonarioAgente_Base.Merge(_DtZonarioAgente)
                End If
                '2-CL 1 MEDIE
                Errori._GenericError = ""
                ' The same steps for the query called with True, collected into Cl1. The sums for
                ' ck_1_elementare, ck_1_Media and ck_1_sup all read this table.
                _DtZonarioAgente = _cMappaScuola._GetMappaScuolaXSubAgenti(vCodiceSubAgente, True, "*", "", True, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError)
                _DtZonarioAgente.Columns.Add("idAgente", Type.GetType("System.Int32"))
                _DtZonarioAgente.Columns.Add("Agente", Type.GetType("System.String"))
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("idAgente") = vCodiceSubAgente)
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("Agente") = vDescrizioneAgente)
                If _DtZonarioAgente_Cl1 Is Nothing OrElse _DtZonarioAgente_Cl1.Rows.Count = 0 Then
                    _DtZonarioAgente_Cl1 = _DtZonarioAgente
                Else
                    _DtZonarioAgente_Cl1.Merge(_DtZonarioAgente)
                End If
                '3-CL 3 Sup 
                Errori._GenericError = ""
                ' Third-class rows go to Cl3. This query takes neither the second text argument
                ' nor the True/False flag of the other calls.
                _DtZonarioAgente = _cMappaScuola._GetMappaScuolaXSubAgentiCL3(vCodiceSubAgente, True, "*", InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError)
                _DtZonarioAgente.Columns.Add("idAgente", Type.GetType("System.Int32"))
                _DtZonarioAgente.Columns.Add("Agente", Type.GetType("System.String"))
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("idAgente") = vCodiceSubAgente)
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("Agente") = vDescrizioneAgente)
                If _DtZonarioAgente_Cl3 Is Nothing OrElse _DtZonarioAgente_Cl3.Rows.Count = 0 Then
                    _DtZonarioAgente_Cl3 = _DtZonarioAgente
                Else
                    _DtZonarioAgente_Cl3.Merge(_DtZonarioAgente)
                End If
                '4-CL 4  
                _DtZonarioAgente = _cMappaScuola._GetMappaScuolaXSubAgentiCL4(vCodiceSubAgente, True, "EE", InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError)


                _DtZonarioAgente.Columns.Add("idAgente", Type.GetType("System.Int32"))
                _DtZonarioAgente.Columns.Add("Agente", Type.GetType("System.String"))
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("idAgente") = vCodiceSubAgente)
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("Agente") = vDescrizioneAgente)
                If _DtZonarioAgente_Cl4 Is Nothing OrElse _DtZonarioAgente_Cl4.Rows.Count = 0 Then
                    _DtZonarioAgente_Cl4 = _DtZonarioAgente
                Else
                    _DtZonarioAgente_Cl4.Merge(_DtZonarioAgente)
                End If
            Else
                Errori._GenericError = ""
                ' Same four accumulations as the branch above, but each query also receives
                ' _SenzaDettaglio. Here the CL3 and CL4 variants take the same argument list as
                ' the query called with True.
                _DtZonarioAgente = _cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio(vCodiceSubAgente, True, "*", "", False, InfoAzienda._DatiAziendali.GestioneAgenti, _SenzaDettaglio, Errori._GenericError)
                _DtZonarioAgente.Columns.Add("idAgente", Type.GetType("System.Int32"))
                _DtZonarioAgente.Columns.Add("Agente", Type.GetType("System.String"))
                '1-CL 1 ELE 
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("idAgente") = vCodiceSubAgente)
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("Agente") = vDescrizioneAgente)
                If _DtZonarioAgente_Base Is Nothing OrElse _DtZonarioAgente_Base.Rows.Count = 0 Then
                    _DtZonarioAgente_Base = _DtZonarioAgente
                Else
                    _DtZonarioAgente_Base.Merge(_DtZonarioAgente)
                End If
                '2-CL 1 MEDIE
                Errori._GenericError = ""
                _DtZonarioAgente = _cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio(vCodiceSubAgente, True, "*", "", True, InfoAzienda._DatiAziendali.GestioneAgenti, _SenzaDettaglio, Errori._GenericError)
                _DtZonarioAgente.Columns.Add("idAgente", Type.GetType("System.Int32"))
                _DtZonarioAgente.Columns.Add("Agente", Type.GetType("System.String"))
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("idAgente") = vCodiceSubAgente)
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("Agente") = vDescrizioneAgente)
                If _DtZonarioAgente_Cl1 Is Nothing OrElse _DtZonarioAgente_Cl1.Rows.Count = 0 Then
                    _DtZonarioAgente_Cl1 = _DtZonarioAgente
                Else
                    _DtZonarioAgente_Cl1.Merge(_DtZonarioAgente)
                End If
                '3-CL 3 Sup 
                Errori._GenericError = ""
                _DtZonarioAgente = _cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio_CL3(vCodiceSubAgente, True, "*", "", True, InfoAzienda._DatiAziendali.GestioneAgenti, _SenzaDettaglio, Errori._GenericError)
                _DtZonarioAgente.Columns.Add("idAgente", Type.GetType("System.Int32"))
                _DtZonarioAgente.Columns.Add("Agente", Type.GetType("System.String"))
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("idAgente") = vCodiceSubAgente)
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("Agente") = vDescrizioneAgente)
                If _DtZonarioAgente_Cl3 Is Nothing OrElse _DtZonarioAgente_Cl3.Rows.Count = 0 Then
                    _DtZonarioAgente_Cl3 = _DtZonarioAgente
                Else
                    _DtZonarioAgente_Cl3.Merge(_DtZonarioAgente)
                End If
                '4-CL 4  
                Errori._GenericError = ""
                _DtZonarioAgente = _cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio_CL4(vCodiceSubAgente, True, "*", "", True, InfoAzienda._DatiAziendali.GestioneAgenti, _SenzaDettaglio, Errori._GenericError)
                _DtZonarioAgente.Columns.Add("idAgente", Type.GetType("System.Int32"))
                _DtZonarioAgente.Columns.Add("Agente", Type.GetType("System.String"))
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("idAgente") = vCodiceSubAgente)
                Array.ForEach(Of DataRow)(_DtZonarioAgente.AsEnumerable.ToArray, Sub(row) row.Item("Agente") = vDescrizioneAgente)
                If _DtZonarioAgente_Cl4 Is Nothing OrElse _DtZonarioAgente_Cl4.Rows.Count = 0 Then
                    _DtZonarioAgente_Cl4 = _DtZonarioAgente
                Else
                    _DtZonarioAgente_Cl4.Merge(_DtZonarioAgente)
                End If
            End If

        Next

        ' Per-sub-agent totals of classes and pupils for each class box. They are reset at the
        ' start of each sub-agent and, in the per-EDITORE branch, again for each editor.
        Dim _TotClasseElementareI As Integer = 0
        Dim _TotClasseElementareIV As Integer = 0
        Dim _TotClasseMedieI As Integer = 0
        Dim _TotClasseSupI As Integer = 0

        Dim _TotClasseSupIII As Integer = 0
        Dim _TotAlunniElementareI As Integer = 0
        Dim _TotAlunniElementareIV As Integer = 0
        Dim _TotAlunniMedieI As Integer = 0
        Dim _TotAlunniSupI As Integer = 0
        Dim _TotAlunniSupIII As Integer = 0
        Dim _Gruppo As String
        _Gruppo = "Caricamento Dati Stampa "
        _Gruppo = _Gruppo & " in Corso"
        ' The wait form is shown while the report table is filled and closed before the preview
        ' opens.
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription(_Gruppo)

        ' Subtitle listing the captions of the checked class boxes in a fixed order, each followed
        ' by a space. For example, with ck_1_elementare and ck_3_sup checked it holds those two
        ' captions separated by a space, with a trailing space.
        Dim vEtichettaSub As String = ""

        If ck_1_elementare.Checked Then vEtichettaSub = vEtichettaSub & ck_1_elementare.Text & " "
        If ck_4_elementare.Checked Then vEtichettaSub = vEtichettaSub & ck_4_elementare.Text & " "
        If ck_1_Media.Checked Then vEtichettaSub = vEtichettaSub & ck_1_Media.Text & " "
        If ck_1_sup.Checked Then vEtichettaSub = vEtichettaSub & ck_1_sup.Text & " "
        If ck_3_sup.Checked Then vEtichettaSub = vEtichettaSub & ck_3_sup.Text & " "

        Dim vDtStampe As New DataTable("Stampe")
        ' CreaDataTableBase takes the table ByRef and replaces it. After this call vDtStampe is a
        ' new table named Stampa with the nine base columns, and the table created just above is
        ' dropped.
        CreaDataTableBase(vDtStampe)

        ' Report rows are built only when Base received at least one row; otherwise the preview
        ' opens on an empty table. The sums themselves read Cl1, Cl3 and Cl4, not Base.
        If _DtZonarioAgente_Base.Rows.Count > 0 Then
            ' Second pass over the same sub-agents, this time building report rows. Each
            ' sub-agent's totals start from zero so that no value carries over from the previous
            ' one.
            For _Riga As Integer = 0 To _dtSubAgenti.Rows.Count - 1

                _TotClasseElementareI = 0
                _TotClasseElementareIV = 0
                _TotClasseMedieI = 0
                _TotClasseSupI = 0
                _TotClasseSupIII = 0
                _TotAlunniElementareI = 0
                _TotAlunniElementareIV = 0
                _TotAlunniMedieI = 0
                _TotAlunniSupI = 0
                _TotAlunniSupIII = 0

                ' Totals layouts: one sum per checked class box for this sub-agent. Under Option
                ' Compare Text these string comparisons ignore case.
                If vTipoStampa = "Stampa_iniziociclo_Agente_SenzaDettaglioEditore" OrElse vTipoStampa = "Stampa_iniziociclo_Agente_SenzaDettaglioEditore_CONSALTOPAGINA" Then
                    If ck_1_elementare.Checked Then
                        Try
                            ' Compute sums the accumulator rows that match both TipoScuola and the
                            ' sub-agent. When no row matches, Sum gives DBNull, the Integer
                            ' conversion throws and the empty Catch keeps the total at 0. If only
                            ' the pupil sum throws, the class sum already assigned stays.
                            _TotClasseElementareI = _DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='EE' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            _TotAlunniElementareI = _DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='EE' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                        Catch ex As Exception

                        End Try
                    End If
                    If ck_4_elementare.Checked Then
                        Try
                            ' Totals for ck_4_elementare read the Nclassi3 column of Cl4, not
                            ' Nclassi1.
                            _TotClasseElementareIV = _DtZonarioAgente_Cl4.Compute("Sum (Nclassi3)", " Tiposcuola='EE' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            _TotAlunniElementareIV = _DtZonarioAgente_Cl4.Compute("Sum (NAlunni)", " Tiposcuola='EE' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                        Catch ex As Exception

                        End Try
                    End If
                    If ck_1_Media.Checked Then
                        Try
                            _TotClasseMedieI = _DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='MM' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            _TotAlunniMedieI = _DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='MM' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                        Catch ex As Exception

                        End Try
                    End If
                    If ck_1_sup.Checked Then
                        Try
                            ' The ck_1_sup and ck_3_sup sums count every TipoScuola other than EE
                            ' and MM, so any further type code falls here.
                            _TotClasseSupI = _DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", "not TipoScuola in ('EE','MM') and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            _TotAlunniSupI = _DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM') and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                        Catch ex As Exception

                        End Try
                    End If
                    If ck_3_sup.Checked Then
                        Try
                            ' Totals for ck_3_sup read Nclassi3 from Cl3.
                            _TotClasseSupIII = _DtZonarioAgente_Cl3.Compute("Sum (Nclassi3)", "not TipoScuola in ('EE','MM') and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            _TotAlunniSupIII = _DtZonarioAgente_Cl3.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM') and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                        Catch ex As Exception

                        End Try
                    End If
                Else
                End If


                'Elementari Classi 1
                If vTipoStampa = "Stampa_iniziociclo_Agente_SenzaDettaglioEditore" OrElse vTipoStampa = "Stampa_iniziociclo_Agente_SenzaDettaglioEditore_CONSALTOPAGINA" Then
                    ' One report row per checked class box, added even when its totals are 0.
                    ' Company name, school year, version, sub-agent, main label and subtitle
                    ' repeat on every row, and EtichettaTotale names the class kind. For example,
                    ' two checked boxes and three sub-agents give six rows.
                    If ck_1_elementare.Checked Then
                        Dim vRow As DataRow = vDtStampe.NewRow
                        vRow.Item("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                        vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                        vRow.Item("VersioneProgramma") = InfoUtente.Version
                        vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                        vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                        vRow.Item("EtichettaSubStampa") = vEtichettaSub
                        vRow.Item("EtichettaTotale") = "Elementari Classi 1"
                        vRow.Item("TotaleClassi") = _TotClasseElementareI
                        vRow.Item("TotaleAlunni") = _TotAlunniElementareI
                        vDtStampe.Rows.Add(vRow)
                    End If

                    If ck_4_elementare.Checked Then
                        Dim vRow As DataRow = vDtStampe.NewRow
                        vRow.Item("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                        vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                        vRow.Item("VersioneProgramma") = InfoUtente.Version
                        vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                        vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                        vRow.Item("EtichettaSubStampa") = vEtichettaSub
                        vRow.Item("EtichettaTotale") = "Elementari Classi 4"
                        vRow.Item("TotaleClassi") = _TotClasseElementareIV
                        vRow.Item("TotaleAlunni") = _TotAlunniElementareIV
                        vDtStampe.Rows.Add(vRow)
                    End If
                    If ck_1_Media.Checked Then
                        'Medie classe 1
                        Dim vRow As DataRow = vDtStampe.NewRow
                        vRow.Item("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                        vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                        vRow.Item("VersioneProgramma") = InfoUtente.Version
                        vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                        vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                        vRow.Item("EtichettaSubStampa") = vEtichettaSub
                        vRow.Item("EtichettaTotale") = "Medie Classi 1"
                        vRow.Item("TotaleClassi") = _TotClasseMedieI
                        vRow.Item("TotaleAlunni") = _TotAlunniMedieI
                        vDtStampe.Rows.Add(vRow)
                    End If
                    'Superiori classe 1
                    If ck_1_sup.Checked Then
                        Dim vRow As DataRow = vDtStampe.NewRow
                        vRow.Item("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                        vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                        vRow.Item("VersioneProgramma") = InfoUtente.Version
                        vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                        vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                        vRow.Item("EtichettaSubStampa") = vEtichettaSub
                        vRow.Item("EtichettaTotale") = "Superiori Classi 1"
                        vRow.Item("TotaleClassi") = _TotClasseSupI
                        vRow.Item("TotaleAlunni") = _TotAlunniSupI
                        vDtStampe.Rows.Add(vRow)
                    End If
                    'superiori classe 3
                    If ck_3_sup.Checked Then
                        Dim vRow As DataRow = vDtStampe.NewRow
                        vRow.Item("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                        vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                        vRow.Item("VersioneProgramma") = InfoUtente.Version
                        vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                        vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                        vRow.Item("EtichettaSubStampa") = vEtichettaSub
                        vRow.Item("EtichettaTotale") = "Superiori Classi 3"
                        vRow.Item("TotaleClassi") = _TotClasseSupIII
                        vRow.Item("TotaleAlunni") = _TotAlunniSupIII
                        vDtStampe.Rows.Add(vRow)
                    End If
                Else
                    ' Per-EDITORE layouts. AggiungiColonneEditore runs once per sub-agent; from
                    ' the second call on, the Add throws for the existing column and its Catch
                    ' ignores it, so the table keeps one Editore column.
                    AggiungiColonneEditore(vDtStampe)
                    'ELEM 1 ------------------------------------------------------------
                    If ck_1_elementare.Checked Then
                        ' Takes the distinct EDITORE values among this sub-agent's EE rows in Cl1
                        ' through ToTable with distinct set to True. Each editor then gets its own
                        ' row and its own sums, so a sub-agent with no matching rows gets no row
                        ' for this class box.
                        Dim vDvClasse As DataView = _DtZonarioAgente_Cl1.AsDataView()
                        vDvClasse.RowFilter = " TipoScuola='EE' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id")
                        Dim vDtElemClasse1 As DataTable = vDvClasse.ToTable(True, New String() {"EDITORE"})
                        For _RigaE As Integer = 0 To vDtElemClasse1.Rows.Count - 1

                            _TotClasseElementareI = 0
                            _TotAlunniElementareI = 0
                            Try
                                ' Single quotes in the editor name are doubled so the filter
                                ' expression parses; a name such as O'X becomes 'O''X'. If a sum
                                ' throws, the total stays at the zero set just above.
                                _TotClasseElementareI = _DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='EE' And Editore='" & vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                                _TotAlunniElementareI = _DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='EE' And Editore='" & vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            Catch ex As Exception

                            End Try

                            Dim vRow As DataRow = vDtStampe.NewRow
                            vRow.Item("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                            vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                            vRow.Item("VersioneProgramma") = InfoUtente.Version
                            vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                            vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                            vRow.Item("EtichettaSubStampa") = vEtichettaSub
                            ' The report row gets the editor name as read, without the doubled
                            ' quotes.
                            vRow.Item("Editore") = vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString
                            vRow.Item("EtichettaTotale") = "Elementari Classi 1"
                            vRow.Item("TotaleClassi") = _TotClasseElementareI
                            vRow.Item("TotaleAlunni") = _TotAlunniElementareI
                            vDtStampe.Rows.Add(vRow)
                        Next
                    End If
                    'ELEM 4------------------------------------------------------------
                    If ck_4_elementare.Checked Then
                        ' Same per-EDITORE steps for ck_4_elementare, reading EE rows of Cl4 and
                        ' summing its Nclassi3 column.
                        Dim vDvClasse As DataView = _DtZonarioAgente_Cl4.AsDataView()
                        vDvClasse.RowFilter = " TipoScuola='EE' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id")
                        Dim vDtElemClasse4 As DataTable = vDvClasse.ToTable(True, New String() {"EDITORE"})
                        For _RigaE As Integer = 0 To vDtElemClasse4.Rows.Count - 1

                            _TotClasseElementareIV = 0
                            _TotAlunniElementareIV = 0
                            Try
                                _TotClasseElementareIV = _DtZonarioAgente_Cl4.Compute("Sum (Nclassi3)", " Tiposcuola='EE' And Editore='" & vDtElemClasse4.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                                _TotAlunniElementareIV = _DtZonarioAgente_Cl4.Compute("Sum (NAlunni)", " Tiposcuola='EE' And Editore='" & vDtElemClasse4.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            Catch ex As Exception

                            End Try

                            Dim vRow As DataRow = vDtStampe.NewRow
                            vRow.Item("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                            vRow.Item("Editore") = vDtElemClasse4.Rows(_RigaE).Item("Editore").ToString
                            vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                            vRow.Item("VersioneProgramma") = InfoUtente.Version
                            vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                            vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                            vRow.Item("EtichettaSubStampa") = vEtichettaSub
                            vRow.Item("EtichettaTotale") = "Elementari Classi 4"
                            vRow.Item("TotaleClassi") = _TotClasseElementareIV
                            vRow.Item("TotaleAlunni") = _TotAlunniElementareIV
                            vDtStampe.Rows.Add(vRow)
                        Next
                    End If
                    'MEDIE 1 ------------------------------------------------------------
                    If ck_1_Media.Checked Then
                        ' Per-EDITORE rows for ck_1_Media, from Cl1 rows with TipoScuola MM.
                        Dim vDvClasse As DataView = _DtZonarioAgente_Cl1.AsDataView()
                        vDvClasse.RowFilter = " TipoScuola='MM' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id")
                        Dim vDtElemClasse1 As DataTable = vDvClasse.ToTable(True, New String() {"EDITORE"})

                        For _RigaE As Integer = 0 To vDtElemClasse1.Rows.Count - 1
                            _TotClasseMedieI = 0
                            _TotAlunniMedieI = 0
                            Try
                                _TotClasseMedieI = _DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='MM' And Editore='" & vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                                _TotAlunniMedieI = _DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='MM'And Editore='" & vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            Catch ex As Exception

                            End Try
                            Dim vRow As DataRow = vDtStampe.NewRow
                            vRow("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                            vRow.Item("Editore") = vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString
                            vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                            vRow.Item("VersioneProgramma") = InfoUtente.Version
                            vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                            vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                            vRow.Item("EtichettaSubStampa") = vEtichettaSub
                            vRow.Item("EtichettaTotale") = "Medie Classi 1"
                            vRow.Item("TotaleClassi") = _TotClasseMedieI
                            vRow.Item("TotaleAlunni") = _TotAlunniMedieI
                            vDtStampe.Rows.Add(vRow)
                        Next
                    End If

                    'SUPER 1------------------------------------------------------------
                    If ck_1_sup.Checked Then
                        ' Per-EDITORE rows for ck_1_sup, from Cl1 rows whose TipoScuola is neither
                        ' EE nor MM.
                        Dim vDvClasse As DataView = _DtZonarioAgente_Cl1.AsDataView()
                        vDvClasse.RowFilter = " not TipoScuola in ('EE','MM') and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id")
                        Dim vDtElemClasse1 As DataTable = vDvClasse.ToTable(True, New String() {"EDITORE"})

                        For _RigaE As Integer = 0 To vDtElemClasse1.Rows.Count - 1
                            _TotClasseSupI = 0
                            _TotAlunniSupI = 0
                            Try
                                _TotClasseSupI = _DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", "not TipoScuola in ('EE','MM') And Editore='" & vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                                _TotAlunniSupI = _DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM') And Editore='" & vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            Catch ex As Exception

                            End Try
                            Dim vRow As DataRow = vDtStampe.NewRow
                            vRow("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                            vRow.Item("Editore") = vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString
                            vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                            vRow.Item("VersioneProgramma") = InfoUtente.Version
                            vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                            vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                            vRow.Item("EtichettaSubStampa") = vEtichettaSub
                            vRow.Item("EtichettaTotale") = "Superiori Classi 1"
                            vRow.Item("TotaleClassi") = _TotClasseSupI
                            vRow.Item("TotaleAlunni") = _TotAlunniSupI
                            vDtStampe.Rows.Add(vRow)
                        Next
                    End If
                    'SUPER 3------------------------------------------------------------
                    If ck_3_sup.Checked Then
                        ' Per-EDITORE rows for ck_3_sup, from Cl3 rows whose TipoScuola is neither
                        ' EE nor MM, summing Nclassi3.
                        Dim vDvClasse As DataView = _DtZonarioAgente_Cl3.AsDataView()
                        vDvClasse.RowFilter = " not TipoScuola in ('EE','MM') and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id")
                        Dim vDtElemClasse1 As DataTable = vDvClasse.ToTable(True, New String() {"EDITORE"})
                        For _RigaE As Integer = 0 To vDtElemClasse1.Rows.Count - 1
                            _TotClasseSupIII = 0
                            _TotAlunniSupIII = 0
                            Try
                                _TotClasseSupIII = _DtZonarioAgente_Cl3.Compute("Sum (Nclassi3)", "not TipoScuola in ('EE','MM') And Editore='" & vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                                _TotAlunniSupIII = _DtZonarioAgente_Cl3.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM') And Editore='" & vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString.Replace("'", "''") & "' and idAgente=" & _dtSubAgenti.Rows(_Riga).Item("id"))
                            Catch ex As Exception

                            End Try
                            Dim vRow As DataRow = vDtStampe.NewRow
                            vRow("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                            vRow.Item("Editore") = vDtElemClasse1.Rows(_RigaE).Item("Editore").ToString
                            vRow.Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                            vRow.Item("VersioneProgramma") = InfoUtente.Version
                            vRow.Item("Agente") = _dtSubAgenti.Rows(_Riga).Item("Denominazione").ToString.Trim
                            vRow.Item("EtichettaStampa") = vEtichettaRiepilogoStampaPrincipale
                            vRow.Item("EtichettaSubStampa") = vEtichettaSub
                            vRow.Item("EtichettaTotale") = "Superiori Classi 3"
                            vRow.Item("TotaleClassi") = _TotClasseSupIII
                            vRow.Item("TotaleAlunni") = _TotAlunniSupIII
                            vDtStampe.Rows.Add(vRow)
                        Next
                    End If
                End If
            Next
        End If
        ' After the wait form closes, the preview opens as a modal dialog with layout vTipoStampa
        ' and a view over the report table. When the preview is closed it is disposed and this
        ' form closes too, so every print ends the form.
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        Dim vAntePrima As New FrmAntePrimaStampe(vTipoStampa, False, "", vDtStampe.AsDataView, Nothing, False, False, "", "")
        vAntePrima.ShowDialog(Me)
        vAntePrima.Dispose()
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Predispone la struttura base che viene riempita successivamente con i dati da stampare
    ''' </summary>
    ''' <param name="iDtStampa"></param>
    ''' <remarks></remarks>
    Private Sub CreaDataTableBase(ByRef iDtStampa As DataTable)
        ' Because the parameter is ByRef, the new table replaces the caller's variable and the
        ' table passed in is discarded. TotaleClassi and TotaleAlunni are Int32; every other
        ' column is text.
        iDtStampa = New DataTable("Stampa")
        iDtStampa.Columns.Add("RagioneSociale", Type.GetType("System.String"))
        iDtStampa.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        iDtStampa.Columns.Add("Agente", Type.GetType("System.String"))
        iDtStampa.Columns.Add("EtichettaStampa", Type.GetType("System.String"))
        iDtStampa.Columns.Add("EtichettaSubStampa", Type.GetType("System.String"))
        iDtStampa.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        iDtStampa.Columns.Add("EtichettaTotale", Type.GetType("System.String"))
        iDtStampa.Columns.Add("TotaleClassi", Type.GetType("System.Int32"))
        iDtStampa.Columns.Add("TotaleAlunni", Type.GetType("System.Int32"))
    End Sub
    ''' <summary>
    ''' Adds the Editore column used by the per-EDITORE layouts. On a table that already has it, Add
    ''' throws for the duplicate name and the empty Catch ignores it, so repeated calls are
    ''' harmless.
    ''' </summary>
    Private Sub AggiungiColonneEditore(ByRef iDtStampa As DataTable)
        Try
            iDtStampa.Columns.Add("Editore", Type.GetType("System.String"))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns a condition that starts with " AND ", meant to be appended to a filter, or an empty
    ''' string. The class checks run only when ck_1_elementare is unchecked, and each later match
    ''' overwrites the earlier one: ck_1_Media beats ck_4_elementare, which beats ck_1_sup. For
    ''' example, with ck_1_elementare off, ck_1_sup and ck_1_Media on and CK_saltopagina on, the
    ''' result is " AND Nuova='S' AND LEN(TRIM(CONSIGLIATO))=0".
    ''' </summary>
    Private Function DeterminaSubFilter() As String
        Dim _FilterString As String = ""
        If ck_1_elementare.Checked = False Then
            If ck_1_sup.Checked Then
                _FilterString = " AND Acquistare='S'"
            End If
            If ck_4_elementare.Checked Then
                ' This fragment keeps Classe 1 for CodTipoSc MM and 1M, classes 1 and 4 for EE and
                ' 1E, and classes 1 and 3 for every other code.
                _FilterString = " AND (" & _
                "     (CodTipoSc IN ('MM', '1M') and Classe=1) OR " & _
                "     (CodTipoSc IN ('EE','1E')  and classe IN (1,4)) OR " & _
                "     (CodTipoSc NOT IN ('EE','1E','MM', '1M') and classe IN (1,3)) " & _
                "    )"
            End If
            If ck_1_Media.Checked Then
                _FilterString = " AND Nuova='S'"
            End If
        End If
        ' CK_saltopagina adds its condition after whichever class fragment was chosen, even when
        ' that fragment is empty.
        If CK_saltopagina.Checked Then
            _FilterString = _FilterString & " AND LEN(TRIM(CONSIGLIATO))=0"
        End If

        Return _FilterString

    End Function
#Region "MODULO DI RICERCA"
    ''' <summary>
    ''' Opens the search panel. For AGENTI it binds URicerche to the sub-agents with a zonario, puts
    ''' it at the code box's location, sizes it to the form minus 10 by 40 pixels and prefilters it
    ''' with the text typed in the name box. Any other value leaves the position and size at their
    ''' zero defaults.
    ''' </summary>
    Private Sub ApriRicerca(iTipoRicerca As COSTANTI.Interfacce.TipoTabelle.Gestione)
        Dim vPOsizioneControllo As New Point
        Dim vDimensioneControllo As New Size
        Select Case iTipoRicerca
            Case COSTANTI.Interfacce.TipoTabelle.Gestione.AGENTI
                URicerche.SetInterfaccia(InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario) = iTipoRicerca
                vPOsizioneControllo.X = txtCodSubAgenzia.Location.X
                vPOsizioneControllo.Y = txtCodSubAgenzia.Location.Y
                vDimensioneControllo.Width = Me.Width - 10
                vDimensioneControllo.Height = Me.Height - 40
                URicerche.SetFiltroricerca(TxtSubAgenzia.Text)
        End Select
        URicerche.Location = vPOsizioneControllo
        URicerche.Size = vDimensioneControllo
        ' Pending messages are processed before the panel is shown. The caret then moves to the
        ' end of the search text so the user's typing continues it.
        Application.DoEvents()
        URicerche.Visible = True
        URicerche.txtRicerca.SelectionStart = URicerche.txtRicerca.TextLength
        URicerche.txtRicerca.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Reacts to changes in the name box once _InLoading is False. With no code chosen, every
    ''' change opens the search, prefiltered by the new text. With a code chosen, emptying the name
    ''' clears the code as well; any other change does nothing.
    ''' </summary>
    Private Sub TxtSubAgenzia_TextChanged(sender As Object, e As EventArgs) Handles TxtSubAgenzia.TextChanged

        If _InLoading = True Then
            Exit Sub
        End If
        ' sender is late-bound. Its Name is read and compared in upper case, so only the name box
        ' takes this path.
        Select Case sender.name.ToString.Trim.ToUpper
            Case "TXTSUBAGENZIA"
                If txtCodSubAgenzia.Text.Trim.Length = 0 Then
                    Try
                        ' Exceptions from opening the search are ignored, so a failed search
                        ' leaves the form as it was.
                        Call ApriRicerca(COSTANTI.Interfacce.TipoTabelle.Gestione.AGENTI)

                    Catch ex As Exception

                    End Try
                ElseIf TxtSubAgenzia.Text.Trim.Length = 0 Then
                    ' The guard is raised while both boxes are cleared. Setting the name to ""
                    ' with the code already empty would otherwise re-enter this handler and open
                    ' the search.
                    _InLoading = True
                    txtCodSubAgenzia.Text = ""
                    TxtSubAgenzia.Text = ""
                    _InLoading = False
                Else

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only Enter and F12 act: with no code chosen they open the search, like typing does. ReadOnly
    ''' boxes, F1 to F11, Tab, Back, Space and all other keys do nothing.
    ''' </summary>
    Private Sub TxtSubAgenzia_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSubAgenzia.KeyDown
        ' ReadOnly is read from the late-bound sender, so this works for any control with that
        ' property.
        If sender.readonly = True Then
            Exit Sub
        End If

        Select Case e.KeyCode
            Case Keys.F1
            Case Keys.F2
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
            Case Keys.F6
            Case Keys.F7
            Case Keys.F8
            Case Keys.F9
            Case Keys.F10
            Case Keys.F11
            Case Keys.Tab
                Select Case sender.name.ToString.Trim.ToUpper
                    Case "TXTSUBAGENZIA"

                End Select
            Case Keys.Enter, Keys.F12

                Select Case sender.name.ToString.Trim.ToUpper
                    Case "TXTSUBAGENZIA"
                        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
                            Try
                                Call ApriRicerca(COSTANTI.Interfacce.TipoTabelle.Gestione.AGENTI)

                            Catch ex As Exception

                            End Try

                        End If

                End Select

            Case Keys.Back, Keys.Space

            Case Keys.Menu, Keys.Alt, Keys.Control, Keys.Shift
                Exit Sub
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' The custom button on the name box clears the selection under the guard, so no search opens.
    ''' It then disables printing until a new sub-agent is picked.
    ''' </summary>
    Private Sub TxtSubAgenzia_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtSubAgenzia.ButtonCustomClick
        _InLoading = True
        txtCodSubAgenzia.Text = ""
        TxtSubAgenzia.Text = ""
        CmdStampElenco.Enabled = False
        _InLoading = False
    End Sub

    ''' <summary>
    ''' Checks the choices and turns them into a group key. A sub-agent is required only while the
    ''' code box is enabled. With CK_SELEZIONA_TUTTI_Isubagenti checked the box is disabled,
    ''' avviaStampa receives an empty code and prints every sub-agent.
    ''' </summary>
    Private Sub CmdStampElenco_Click(sender As Object, e As EventArgs) Handles CmdStampElenco.Click
        If txtCodSubAgenzia.Text.Trim.Length = 0 AndAlso txtCodSubAgenzia.Enabled = True Then
            MessageBox.Show("Non Si E' Selezionata Nessuna Sub Agenzia", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' At least one class box must be checked; with none checked, neither branch of avviaStampa
        ' would add a single report row.
        If ck_1_elementare.Checked = False AndAlso
            ck_4_elementare.Checked = False AndAlso
            ck_1_Media.Checked = False AndAlso
            ck_1_sup.Checked = False AndAlso ck_3_sup.Checked = False Then
            MessageBox.Show("Non Si E' Selezionata Nessuna Opzione in merito a CLASSE / SCUOLA", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The detail check runs second, so if both layout boxes are checked the per-EDITORE key
        ' wins. For example, both boxes checked with CK_saltopagina on give
        ' INIZIO_CICLO_CONDETTAGLIO_EDITORE_CON_SALTOPAGINA.
        If CK_STAMPA_TOTALI.Checked Then
            If CK_saltopagina.Checked = False Then
                _GruppoStampa = "INIZIO_CICLO_SENZANDETTAGLIO_EDITORE"
            Else
                _GruppoStampa = "INIZIO_CICLO_SENZANDETTAGLIO_EDITORE_CON_SALTOPAGINA"
            End If

        End If
        If CK_STAMPA_CON_DETTAGLIO.Checked Then
            If CK_saltopagina.Checked = False Then
                _GruppoStampa = "INIZIO_CICLO_CONDETTAGLIO_EDITORE"
            Else
                _GruppoStampa = "INIZIO_CICLO_CONDETTAGLIO_EDITORE_CON_SALTOPAGINA"
            End If
        End If

        Call avviaStampa(_GruppoStampa)

    End Sub

    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Handles the search panel's commands. CHIUSURA hides the panel, returns focus to the name box
    ''' and disables printing if no code has been chosen. CONFERMA for AGENTI copies the selected
    ''' row's denominazione and ID into the boxes and enables printing.
    ''' </summary>
    Private Sub URicerche_RequestCommand(sender As Object, sCommand As GrigliaTemplate.Eventi, e As EventArgs) Handles URicerche.RequestCommand
        Select Case sCommand
            Case GrigliaTemplate.Eventi.CHIUSURA
                URicerche.Visible = False
                Select Case URicerche.GetInterfaccia
                    Case TipoTabelle.Gestione.AGENTI, TipoTabelle.Gestione.DESTINATARIO
                        TxtSubAgenzia.Focus()
                        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
                            CmdStampElenco.Enabled = False
                        End If
                    Case Else

                End Select

            Case GrigliaTemplate.Eventi.CONFERMA
                Select Case URicerche.GetInterfaccia
                    Case TipoTabelle.Gestione.AGENTI

                        _InLoading = True
                        ' The name is set before the code while _InLoading is True. Without the
                        ' flag, setting the name while the code box is still empty would make
                        ' TxtSubAgenzia_TextChanged reopen the search.
                        TxtSubAgenzia.Text = URicerche.GetRigaSelezionata.Cells("denominazione").Value.ToString
                        txtCodSubAgenzia.Text = URicerche.GetRigaSelezionata.Cells("ID").Value.ToString
                        ' Enables the clear button on the name box, whose click is handled by
                        ' TxtSubAgenzia_ButtonCustomClick.
                        TxtSubAgenzia.ButtonCustom.Enabled = True
                        URicerche.Visible = False
                        ' Pending messages are processed while _InLoading is still True, before
                        ' the guard is lowered.
                        Application.DoEvents()

                        _InLoading = False
                        CmdStampElenco.Enabled = True

                    Case Else

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' The colours show which layout is chosen: when this box is checked its text turns green and
    ''' CK_STAMPA_TOTALI turns red, and the reverse when it is unchecked. The Checked state of
    ''' CK_STAMPA_TOTALI is not changed here.
    ''' </summary>
    Private Sub CK_STAMPA_CON_DETTAGLIO_CheckedChanged(sender As Object, e As EventArgs) Handles CK_STAMPA_CON_DETTAGLIO.CheckedChanged
        If CK_STAMPA_CON_DETTAGLIO.Checked Then
            CK_STAMPA_CON_DETTAGLIO.TextColor = Color.DarkGreen
            CK_STAMPA_TOTALI.TextColor = Color.Red
        Else
            CK_STAMPA_CON_DETTAGLIO.TextColor = Color.Red
            CK_STAMPA_TOTALI.TextColor = Color.DarkGreen
        End If
    End Sub


    Private Sub ck_1_elementare_CheckedChanged(sender As Object, e As EventArgs) Handles ck_1_elementare.CheckedChanged
        ' Checked class boxes show green text and unchecked ones red. The handlers that follow do
        ' the same for their own boxes.
        If ck_1_elementare.Checked Then
            ck_1_elementare.TextColor = Color.DarkGreen
        Else
            ck_1_elementare.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_4_elementare_CheckedChanged(sender As Object, e As EventArgs) Handles ck_4_elementare.CheckedChanged
        If ck_4_elementare.Checked Then
            ck_4_elementare.TextColor = Color.DarkGreen
        Else
            ck_4_elementare.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_1_Media_CheckedChanged(sender As Object, e As EventArgs) Handles ck_1_Media.CheckedChanged
        If ck_1_Media.Checked Then
            ck_1_Media.TextColor = Color.DarkGreen
        Else
            ck_1_Media.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_1_sup_CheckedChanged(sender As Object, e As EventArgs) Handles ck_1_sup.CheckedChanged
        If ck_1_sup.Checked Then
            ck_1_sup.TextColor = Color.DarkGreen
        Else
            ck_1_sup.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_3_sup_CheckedChanged(sender As Object, e As EventArgs) Handles ck_3_sup.CheckedChanged
        If ck_3_sup.Checked Then
            ck_3_sup.TextColor = Color.DarkGreen
        Else
            ck_3_sup.TextColor = Color.Red
        End If
    End Sub

    Private Sub CK_SELEZIONA_TUTTI_Isubagenti_CheckedChanged(sender As Object, e As EventArgs) Handles CK_SELEZIONA_TUTTI_Isubagenti.CheckedChanged
        ' Checking the box clears and disables both sub-agent boxes under the guard and enables
        ' printing, so avviaStampa finds an empty code and takes every sub-agent. Unchecking
        ' re-enables the boxes and disables printing until a sub-agent is picked.
        If CK_SELEZIONA_TUTTI_Isubagenti.Checked Then
            CK_SELEZIONA_TUTTI_Isubagenti.TextColor = Color.DarkGreen
            _InLoading = True
            txtCodSubAgenzia.Text = ""
            TxtSubAgenzia.Text = ""
            txtCodSubAgenzia.Enabled = False
            TxtSubAgenzia.Enabled = False
            CmdStampElenco.Enabled = True
            _InLoading = False
        Else
            CK_SELEZIONA_TUTTI_Isubagenti.TextColor = Color.Red
            ' These boxes are cleared without the guard. If the name box's text changes here,
            ' TxtSubAgenzia_TextChanged runs with the code box empty and opens the search.
            txtCodSubAgenzia.Text = ""
            TxtSubAgenzia.Text = ""
            txtCodSubAgenzia.Enabled = True
            TxtSubAgenzia.Enabled = True
            CmdStampElenco.Enabled = False
        End If
    End Sub
    Private Sub CK_saltopagina_CheckedChanged(sender As Object, e As EventArgs) Handles CK_saltopagina.CheckedChanged
        ' Changes only the colour. The Checked value is read by CmdStampElenco_Click to choose the
        ' _CON_SALTOPAGINA keys, and also by DeterminaSubFilter.
        If CK_saltopagina.Checked Then
            CK_saltopagina.TextColor = Color.DarkGreen
        Else
            CK_saltopagina.TextColor = Color.Red
        End If
    End Sub

End Class
