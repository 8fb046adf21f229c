' Keeps the province, editor and search-popup state behind a statistics print form, with Option
' Compare Text making every = string comparison here case-insensitive. ConnettiProvince builds a
' deduplicated, all-checked province table and the views that the grid and the filters read, so it
' must run before ApplicaFiltriProvince or GetWhereidProvincia. Checked grid rows become
' comma-separated id and sigla lists, and those lists drive the editor-code filter and then the
' statistics refresh in ApplicaCheckProvincia. Bulk select and deselect methods raise _inLoading
' so that ApplicaCheckProvincia returns at once during their loops, then call the refresh a single
' time. ApriRicerca loads or filters a table for the shared URicerche popup and shows it.
Option Compare Text

Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.Statistiche
Imports DevExpress.XtraGrid.Columns
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali
Imports CALRIRIA.ObtaFen.Autcompletamemto

Partial Public Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Variabili"
#End Region

    ''' <summary>
    ''' Picks a data table for the requested search kind, hands it to URicerche, seeds its filter
    ''' from a form field, then places the popup at the sub-agent editor's location, sized to the
    ''' form. For Adozioni, or a kind not listed, no table is set and the popup is shown at the
    ''' default Point and Size.
    ''' </summary>
    Private Sub ApriRicerca(iTipoRicerca As COSTANTI.Interfacce.TipoTabelle.Gestione)
        Dim ipRicerca As New Point
        Dim isRicerca As New Size

        Select Case iTipoRicerca
            Case TipoTabelle.Gestione.SubAgenti
                ' The sub-agent cache is reloaded only when it is Nothing. A loaded but empty
                ' table skips the reload and reaches the re-check only on the next Nothing.
                If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing Then
                    CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenticonZonario(True)

                    If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing OrElse InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario.Rows.Count = 0 Then
                        MessageBox.Show("ATTENZIONE !!!Non esiste nessun Agente Con zonario." & vbNewLine &
                                        "Inserire Almeno uno Zonario per un Agente per accedere a questa Funzionalita", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If
                End If

                ' SetInterfaccia is a parameterised property: the table is its argument and the
                ' search kind is the assigned value.
                URicerche.SetInterfaccia(InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario) = iTipoRicerca


                ipRicerca.X = SLE_SubAgente.Location.X
                ipRicerca.Y = SLE_SubAgente.Location.Y

                ' The popup fills the form minus small margins, e.g. an 800x600 form gives a
                ' 790x560 popup.
                isRicerca.Width = Me.Width - 10
                isRicerca.Height = Me.Height - 40

                URicerche.SetFiltroricerca(SLE_SubAgente.Text)

            Case TipoTabelle.Gestione.SediScolastiche

                ' Unlike the sub-agent case, school sites are also reloaded when the cached table
                ' exists but has zero rows.
                If InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche Is Nothing OrElse InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche.Rows.Count = 0 Then
                    CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(True)

                    If InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche Is Nothing OrElse InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche.Rows.Count = 0 Then
                        MessageBox.Show("ATTENZIONE !!!Non esiste nessun Sede Scolastica!!!", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If
                End If

                Dim DtSedi As DataTable = InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche

                ' A negative id means no sub-agent is chosen; PopolaSleSubAgente sets -1 when none
                ' exist. In that case every site is offered.
                If _IdSubAgenteSelezionato < 0 Then
                    URicerche.SetInterfaccia(InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche) = iTipoRicerca
                Else

                    Dim DwSedi As DataView = DtSedi.AsDataView
                    Dim filtro As String = ""

                    ' The zonario is reloaded for the global social year on every call. The shared
                    ' view's filter is cleared and then set to the chosen sub-agent, so later
                    ' readers of _DwZonario see that filter.
                    CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato
                    ' With no zonario rows, any wait form is closed, the user is told, _inLoading
                    ' is cleared and the popup is never shown.
                    If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                        CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "OK", "L'agente " & SLE_SubAgente.Text & " Non ha nessuno zonario associato", Messaggio.Tipo.AVVISO)
                        _inLoading = False
                        Exit Sub
                    End If


                    ' Builds a quoted list of mechanographic codes. Codes A1 and B2 give
                    ' "'A1','B2',", and the Substring drops the final comma to leave "'A1','B2'".
                    For j As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                        filtro += "'" & InfoDataTable.DATI.Zonario._DwZonario.Item(j)("CODmeccanografico").ToString & "',"
                    Next
                    filtro = filtro.Substring(0, filtro.Trim.Length - 1)


                    DwSedi.RowFilter = ""
                    ' DwSedi is a fresh view over the cached table, so this filter leaves the
                    ' table's other views alone. ToTable then hands the popup a separate copy
                    ' holding only the matching sites.
                    DwSedi.RowFilter = "Codsede in (" & filtro & ")"

                    URicerche.SetInterfaccia(DwSedi.ToTable) = iTipoRicerca
                End If

                ipRicerca.X = SLE_SubAgente.Location.X
                ipRicerca.Y = SLE_SubAgente.Location.Y

                isRicerca.Width = Me.Width - 10
                isRicerca.Height = Me.Height - 40

                URicerche.SetFiltroricerca(txtDenominazioneScuola.Text)

            Case TipoTabelle.Gestione.Scuole

                ' Schools are fetched fresh on every call, with -1 and empty arguments, and there
                ' is no empty-result check before filtering.
                Dim DtScuole As DataTable = CARICAMENTODATI.Scuole.BindPresidenzeGerarchiche(-1, -1, "", XmlConfig.ConnectionString.AnnoSocialeGlobale, False, True)

                If _IdSubAgenteSelezionato < 0 Then
                    URicerche.SetInterfaccia(DtScuole) = iTipoRicerca
                Else

                    Dim DwSedi As DataView = DtScuole.AsDataView
                    Dim filtro As String = ""

                    CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato


                    If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                        CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "OK", "L'agente " & SLE_SubAgente.Text & " Non ha nessuno zonario associato", Messaggio.Tipo.AVVISO)
                        _inLoading = False
                        Exit Sub
                    End If
                    For j As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                        filtro += "'" & InfoDataTable.DATI.Zonario._DwZonario.Item(j)("CODmeccanografico").ToString & "',"
                    Next
                    filtro = filtro.Substring(0, filtro.Trim.Length - 1)


                    DwSedi.RowFilter = ""
                    ' The same zonario codes as in the school-site case are matched here against
                    ' codscuola instead of Codsede.
                    DwSedi.RowFilter = "codscuola in (" & filtro & ")"


                    URicerche.SetInterfaccia(DwSedi.ToTable) = iTipoRicerca
                End If

                ipRicerca.X = SLE_SubAgente.Location.X
                ipRicerca.Y = SLE_SubAgente.Location.Y

                isRicerca.Width = Me.Width - 10
                isRicerca.Height = Me.Height - 40

                URicerche.SetFiltroricerca(txtDenominazioneScuola.Text)

            Case TipoTabelle.Gestione.Adozioni

            Case TipoTabelle.Gestione.Protocollo
                Dim iProtocollo As New DATABASE.Mapping.DATI.TBL.TBL_Protocollo
                ' _GenericError is emptied first, so any text present after the call can only come
                ' from this protocol query; the popup is then skipped.
                _GenericError = ""
                Dim DtProtocolli As DataTable = iProtocollo._GetListDateProtocolli(iProtocollo, False, "", _GenericError)
                If _GenericError IsNot Nothing AndAlso _GenericError.Trim.Length > 0 Then
                    MessageBox.Show(_GenericError, "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If

                URicerche.SetInterfaccia(DtProtocolli) = iTipoRicerca

                ipRicerca.X = SLE_SubAgente.Location.X
                ipRicerca.Y = SLE_SubAgente.Location.Y

                ' The protocol popup is 100 pixels narrower than the form, against 10 for the
                ' other kinds.
                isRicerca.Width = Me.Width - 100
                isRicerca.Height = Me.Height - 40

                URicerche.SetFiltroricerca(txtDataProt.Text)
        End Select

        URicerche.Location = ipRicerca
        URicerche.Size = isRicerca

        ' DoEvents lets pending window messages run before the popup appears. The caret goes to
        ' the end of the seeded text so typing extends the filter.
        Application.DoEvents()
        URicerche.Visible = True
        URicerche.txtRicerca.SelectionStart = URicerche.txtRicerca.TextLength
        URicerche.txtRicerca.Focus()
    End Sub
    ''' <summary>
    ''' Rebuilds the province grid's view filter from the search box. An empty box leaves the filter
    ''' cleared and shows every province.
    ''' </summary>
    Private Sub ApplicaFiltriProvince()
        _DwProvinceSwap.RowFilter = ""

        Dim filtro As String = ""

        If TextRicercaProvince.Text.Trim.Length > 0 Then
            ' The regex wraps [, ] and * and % in brackets so DataView LIKE reads them literally,
            ' and single quotes are doubled. Typing a*b gives "NomeProvincia LIKE '%a[*]b%' AND ".
            filtro += "NomeProvincia LIKE '%" & System.Text.RegularExpressions.Regex.Replace(TextRicercaProvince.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If

        If filtro.Contains("AND") Then
            ' Trim removes the trailing space and Length-3 then cuts "AND". "X LIKE '%ro%' AND "
            ' becomes "X LIKE '%ro%' ", and the leftover space is harmless.
            filtro = filtro.Substring(0, filtro.Trim.Length - 3)
        End If

        If filtro.Trim.Length > 0 Then
            _DwProvinceSwap.RowFilter = filtro
        End If

        ConnettiGrigliaProvincia()

    End Sub

    ''' <summary>
    ''' Copies the province list, adds a Boolean SEL column checked on every row, and drops rows
    ''' whose Provincia equals the previous row's. It then sets the grid view, the search box
    ''' autocomplete and the full-province view used by GetWhereidProvincia.
    ''' </summary>
    Private Sub ConnettiProvince()

        If InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing OrElse InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0 Then
            CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
        End If

        ' ToTable works on a copy, so adding SEL and removing rows leave the shared province table
        ' unchanged.
        _DtProvinceSwap = InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.ToTable
        _DtProvinceSwap.Columns.Add("SEL", Type.GetType("System.Boolean"))
        Dim RigheDuplicate() As DataRow = Nothing
        Dim righeElab As Integer = 0
        If _DtProvinceSwap.Rows.Count > 0 Then
            Dim Provincia As String = ""
            For i As Integer = 0 To _DtProvinceSwap.Rows.Count - 1
                ' Only adjacent duplicates are caught, and the match ignores case. Rows AA, aa,
                ' BB, AA lose only the second row, so results depend on the view's sort order.
                If Provincia = _DtProvinceSwap.Rows(i)("Provincia").ToString.Trim Then
                    Array.Resize(RigheDuplicate, righeElab + 1)
                    RigheDuplicate(righeElab) = _DtProvinceSwap.Rows(i)
                    righeElab += 1
                Else
                    Provincia = _DtProvinceSwap.Rows(i)("Provincia").ToString.Trim
                End If
                ' The column was added as "SEL" and is written here as "sel"; DataTable column
                ' lookup falls back to a case-insensitive match.
                _DtProvinceSwap.Rows(i)("sel") = True
            Next
        End If

        ' Duplicates are collected first and removed after the loop, because removing them inside
        ' the indexed loop would shift rows and skip some.
        If RigheDuplicate IsNot Nothing Then
            For i As Integer = 0 To RigheDuplicate.Length - 1
                _DtProvinceSwap.Rows.Remove(RigheDuplicate(i))
            Next
        End If

        _DwProvinceSwap = _DtProvinceSwap.DefaultView

        Autcompletamemto.Province.GetAutcompletamento(_DtProvinceSwap, TextRicercaProvince)

        ' This is the shared table's DefaultView, so the RowFilter set later in
        ' GetWhereidProvincia changes what every other user of that view sees.
        _DwProvinceCompletoSwap = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.DefaultView


    End Sub

    ''' <summary>
    ''' The with-zonario table only gates this editor. If it stays empty, the editor is disabled and
    ''' the id is set to -1, which ApriRicerca treats as no sub-agent. Otherwise the list shows
    ''' every sub-agent from _DtSubAgenti.
    ''' </summary>
    Private Sub PopolaSleSubAgente()

        If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing Then
            CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenticonZonario(True)
            If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing OrElse InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario.Rows.Count = 0 Then
                _IdSubAgenteSelezionato = -1
                SLE_SubAgente.Enabled = False
                Exit Sub
            End If
        End If


        Me.SLE_SubAgente.Properties.PopupView.Columns.Clear()

        Me.SLE_SubAgente.Properties.ValueMember = "id"
        Me.SLE_SubAgente.Properties.DisplayMember = "Denominazione"

        ' Auto-populated columns are turned off, so only the Denominazione column added below is
        ' shown in the popup.
        Me.SLE_SubAgente.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False

        If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti Is Nothing Then
            CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(False)
        End If
        Me.SLE_SubAgente.Properties.DataSource = InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti

        Dim colDenominazione As GridColumn = Me.SLE_SubAgente.Properties.PopupView.Columns.AddField("Denominazione")
        colDenominazione.Caption = "Sub. Agente"
        colDenominazione.VisibleIndex = 2
        Me.SLE_SubAgente.Properties.PopupView.CalcColumnBestWidth(colDenominazione)

    End Sub

    ''' <summary>
    ''' Loads the ISBN lookup from a statistics table built out of three SQL subquery strings. A
    ''' Nothing result from GetFiltroAggiuntivo leaves the editor untouched.
    ''' </summary>
    Private Sub PopolaSleCodIsbn()
        SLE_iSBN.Properties.PopupFormSize = New Drawing.Size(250, 250)
        Dim FiltroStat As String = GetFiltroAggiuntivo()
        If FiltroStat Is Nothing Then Exit Sub
        Dim TrendLibroAdZionale As String = cLibriOVH.GetLibriAgenziaProvinciaConAdozioniSubQuery(WhereIdProvinceSelezionate, _CodiciEditoriSelezionati, "", XmlConfig.ConnectionString.AnnoSocialeGlobale, _GenericError)
        ' The first statistics subquery is built with no provinces, editors or protocol date. The
        ' second uses the selected provinces, editors and _instrDataProt, so the query receives
        ' both an unfiltered and a filtered set.
        Dim StatMandati As String = cTrendOVH._getStatisticheAdozionaliSubQuery(FiltroStat, Nothing, "", XmlConfig.ConnectionString.AnnoSocialeGlobale, "", "", InfoUtente.FlagConnessioneRemotaTest, "", _GenericError)
        Dim StatJoinDate As String = cTrendOVH._getStatisticheAdozionaliSubQuery(FiltroStat, _IdProvinceSelezionate, _CodiciEditoriSelezionati, XmlConfig.ConnectionString.AnnoSocialeGlobale, _instrDataProt, "", InfoUtente.FlagConnessioneRemotaTest, "", _GenericError)
        Dim DtStatistiche As DataTable = cLibriOVH.GetLibriAgenziaStatisticheMandati(TrendLibroAdZionale, StatMandati, StatJoinDate, XmlConfig.ConnectionString.AnnoSocialeGlobale, _GenericError)

        Me.SLE_iSBN.Properties.PopupView.Columns.Clear()

        Me.SLE_iSBN.Properties.ValueMember = "CodISBN"
        Me.SLE_iSBN.Properties.DisplayMember = "CodISBN"

        Me.SLE_iSBN.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        Me.SLE_iSBN.Properties.DataSource = DtStatistiche

        ' Columns are added by hand with VisibleIndex 1 to 6, fixing the popup order as ISBN,
        ' author, title, mandates, national and percentage.
        Dim colisbn As GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("CodISBN")
        colisbn.Caption = "Cod. Isbn"
        colisbn.VisibleIndex = 1
        Me.SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colisbn)

        Dim colAutore As GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("AUTORE")
        colAutore.Caption = "Autore"
        colAutore.VisibleIndex = 2
        Me.SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colAutore)

        Dim colTitolo As GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("Titolo")
        colTitolo.Caption = "Titolo"
        colTitolo.VisibleIndex = 3
        Me.SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colTitolo)

        Dim colMandati As GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("Mandati")
        colMandati.Caption = "Mandati"
        colMandati.VisibleIndex = 4
        Me.SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colMandati)

        Dim colNazionale As GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("Nazionale")
        colNazionale.Caption = "Nazionale"
        colNazionale.VisibleIndex = 5
        Me.SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colNazionale)

        Dim colPerc As GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("Perc")
        colPerc.Caption = "%"
        colPerc.VisibleIndex = 6
        Me.SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colPerc)

    End Sub
    Private Sub ConnettiGrigliaProvincia()

        ' Binds the province grid to the filtered swap view. ApplicaFiltriProvince calls this
        ' after each filter change.
        IGridProvince.FillWithData(_DwProvinceSwap, True)

    End Sub
    ''' <summary>
    ''' Gathers the checked province rows into comma lists, e.g. ids 3 and 7 with sigla BO and MO
    ''' give "3,7" and "'BO','MO'". The full-province view is then filtered to those ids. With
    ''' nothing checked both lists stay empty and the view keeps whatever filter it had.
    ''' </summary>
    Private Sub GetWhereidProvincia()
        WhereIdProvinceSelezionate = ""
        WhereSiglaProvinceSelezionate = ""
        Dim indice As Integer = 0
        Dim aIdProvince() As Integer = Nothing

        For ir As Integer = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(ir).Cells("SEL").Value = True Then
                indice += 1
                Array.Resize(aIdProvince, indice)
                aIdProvince(indice - 1) = IGridProvince.Rows(ir).Cells("idProvincia").Value
                WhereIdProvinceSelezionate += IGridProvince.Rows(ir).Cells("idProvincia").Value & ","
                WhereSiglaProvinceSelezionate += "'" & IGridProvince.Rows(ir).Cells("Provincia").Value & "',"
            End If
        Next

        If WhereIdProvinceSelezionate.Trim.Length > 0 Then
            ' Trim and Substring drop the trailing comma left by the loop.
            WhereIdProvinceSelezionate = WhereIdProvinceSelezionate.Trim.Substring(0, WhereIdProvinceSelezionate.Trim.Length - 1)
            WhereSiglaProvinceSelezionate = WhereSiglaProvinceSelezionate.Trim.Substring(0, WhereSiglaProvinceSelezionate.Trim.Length - 1)

            _DwProvinceCompletoSwap.RowFilter = "idProvincia in (" & WhereIdProvinceSelezionate & ")"
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the editor list and statistics after the province checks change. It does nothing
    ''' while _inLoading is set, and it clears the full-province filter first so GetWhereidProvincia
    ''' applies only the current ids.
    ''' </summary>
    Private Sub ApplicaCheckProvincia()

        If _inLoading Then Exit Sub

        _DwProvinceCompletoSwap.RowFilter = ""


        Select Case _GruppoCaricamentoGriglia
            Case "CARICAMENTOGRIGLIA_MIEADOZIONI", "CARICAMENTOGRIGLIA_CONCORRENZA"
                GetWhereidProvincia()

                If WhereIdProvinceSelezionate.Trim.Length = 0 Then
                    ' When every province is unchecked, the statistics are reset to the empty
                    ' three-year layout instead of being recalculated.
                    DeselezionaTutteLeProvince()
                Else

                    ' Outside MOD_MANDATI, and when no province rows match, this stays empty, and
                    ' the DataView below then shows every editor.
                    _FiltriEditoriAdozionali = ""

                    Select Case _GruppoTipoStampaMANDATI_CONCORRENZA
                        Case "MOD_MANDATI"

                            If _DwProvinceCompletoSwap.Count > 0 Then

                                _FiltriEditoriAdozionali = " CODED in ("
                                For i As Integer = 0 To _DwProvinceCompletoSwap.Count - 1
                                    ' Replacing "(" with "," brackets every listed code with
                                    ' commas, so searching ",5," cannot match inside 15. Codes 5,
                                    ' 15, 5 build " CODED in (5,15," and then " CODED in (5,15)".
                                    If Not _FiltriEditoriAdozionali.Replace("(", ",").Contains("," & _DwProvinceCompletoSwap(i)("CodEd").ToString & ",") Then
                                        _FiltriEditoriAdozionali += _DwProvinceCompletoSwap(i)("CodEd") & ","
                                    End If
                                Next

                                _FiltriEditoriAdozionali = _FiltriEditoriAdozionali.Substring(0, _FiltriEditoriAdozionali.Length - 1) & ")"

                            End If

                    End Select

                    ' The editor view is rebuilt sorted by GRUPPO. All editors are then selected
                    ' without a refresh so the statistics are computed only once, on the next line
                    ' but one.
                    _DwEditoriAdozionali = New DataView(_DtEditoriAdozionali, _FiltriEditoriAdozionali, "GRUPPO", DataViewRowState.CurrentRows)

                    ApplicaFiltriEditori()
                    SelezionaTuttiGliEditori(False)
                    PopolaRisultatiStatistici()
                End If
            Case "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"
                ' The by-discipline grid ignores the province lists and only recalculates its
                ' per-subject results.
                PopolaRisultatiStatisticiMaterie()
        End Select


    End Sub
    ''' <summary>
    ''' _inLoading stops each checkbox change from setting off a recalculation.
    ''' ApplicaCheckProvincia then runs once, and the final reset makes sure the flag is cleared
    ''' whichever path it took.
    ''' </summary>
    Private Sub SelezionaTutteLeProvince()
        If IGridProvince.Rows.Count = 0 Then Exit Sub

        _inLoading = True
        For i As Integer = 0 To IGridProvince.Rows.Count - 1
            IGridProvince.Rows(i).Cells("sel").Value = True
        Next

        _inLoading = False
        ApplicaCheckProvincia()
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Unchecks every province and clears the totals and the statistics table. It then redraws the
    ''' current year and the two before it with empty data, using header rows 0, 2 and 4, data rows
    ''' 1, 3 and 5, and pie charts 0, 1 and 2.
    ''' </summary>
    Private Sub DeselezionaTutteLeProvince()
        If IGridProvince.Rows.Count = 0 Then Exit Sub

        _inLoading = True
        For i As Integer = 0 To IGridProvince.Rows.Count - 1
            IGridProvince.Rows(i).Cells("sel").Value = False
        Next

        IGridTotali.Rows.Clear()
        _DtStatistiche.Rows.Clear()


        SettaSubIntestazione(0, 0, 4, XmlConfig.ConnectionString.AnnoSocialeGlobale, AnnoCorrenteHederStyle)
        AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 1, 0)
        CreaTortaAnno(_DtStatistiche, ArrayColonne, 0)

        SettaSubIntestazione(2, 0, 4, XmlConfig.ConnectionString.AnnoSocialeGlobale - 1, AnnoMenoUNOHederStyle)
        AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 3, 1)
        CreaTortaAnno(_DtStatistiche, ArrayColonne, 1)

        SettaSubIntestazione(4, 0, 4, XmlConfig.ConnectionString.AnnoSocialeGlobale - 2, AnnoMenoDUEHederStyle)
        AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 5, 2)
        CreaTortaAnno(_DtStatistiche, ArrayColonne, 2)

        LabelProvinceSelezionate.Text = " Nessuna provincia Selezionata"
        _inLoading = False
    End Sub
    ''' <summary>
    ''' A missing or non-empty editor list is replaced, and an empty one is reused. Every row is
    ''' checked, and blank SS, MM and EE cells are set to False before each row becomes an Editori
    ''' entry. The argument chooses whether statistics are refreshed, so callers that refresh
    ''' afterwards pass False.
    ''' </summary>
    Private Sub SelezionaTuttiGliEditori(ChiamaRisultatiStatistici As Boolean)
        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _inLoading = True

        If _ArrayIndiciEditori Is Nothing OrElse _ArrayIndiciEditori.Count > 0 Then _ArrayIndiciEditori = New List(Of Statistiche.Editori)

        For i As Integer = 0 To dgvEditori.Rows.Count - 1
            dgvEditori.Rows(i).Cells("sel").Value = True

            If dgvEditori.Rows(i).Cells("SS").Value Is Nothing Then dgvEditori.Rows(i).Cells("SS").Value = False
            If dgvEditori.Rows(i).Cells("MM").Value Is Nothing Then dgvEditori.Rows(i).Cells("MM").Value = False
            If dgvEditori.Rows(i).Cells("EE").Value Is Nothing Then dgvEditori.Rows(i).Cells("EE").Value = False
            Dim iedit As New Statistiche.Editori(dgvEditori.Rows(i).Cells("coded").Value, dgvEditori.Rows(i).Cells("EDITORE").Value, dgvEditori.Rows(i).Cells("CodRaggruppato").Value, dgvEditori.Rows(i).Cells("Gruppo").Value, dgvEditori.Rows(i).Cells("isgruppo").Value, dgvEditori.Rows(i).Cells("SS").Value, dgvEditori.Rows(i).Cells("MM").Value, dgvEditori.Rows(i).Cells("EE").Value)
            _ArrayIndiciEditori.Add(iedit)
        Next

        ControllaCodiciEditoriSelezionati()
        If ChiamaRisultatiStatistici Then PopolaRisultatiStatistici()
        LabelEditoriSelezionati.Text = " TUTTI"
        _inLoading = False
    End Sub
    Private Sub DeselezionaTuttiGliEditori()
        If dgvEditori.Rows.Count = 0 Then Exit Sub

        _inLoading = True

        ' The editor list is emptied and every row unchecked. Unlike selection, the statistics are
        ' always refreshed here.
        If _ArrayIndiciEditori Is Nothing OrElse _ArrayIndiciEditori.Count > 0 Then _ArrayIndiciEditori = New List(Of Statistiche.Editori)


        For i As Integer = 0 To dgvEditori.Rows.Count - 1
            dgvEditori.Rows(i).Cells("sel").Value = False
        Next

        ControllaCodiciEditoriSelezionati()

        PopolaRisultatiStatistici()
        LabelEditoriSelezionati.Text = " Nessun Editore Selezionato"
        _inLoading = False
    End Sub

End Class
