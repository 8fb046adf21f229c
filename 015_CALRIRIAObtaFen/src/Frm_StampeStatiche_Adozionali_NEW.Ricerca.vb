' Builds the search and filter inputs behind the adoption statistics print form: the province list
' and its text filter, the sub-agent and ISBN lookups, a popup search over schools, sites or
' protocol dates, and the WHERE text passed to the statistics subqueries. A selected sub-agent
' (_IdSubAgenteSelezionato) limits the data through its zonario: the shared _DwZonario view is
' filtered by idSubagente and its CODmeccanografico values become a quoted IN list. That filter
' stays on the shared view after each call, and _GenericError and WaitManager are also shared
' across methods. ConnettiProvince must run before ApplicaFiltriProvince, because it creates
' _DwProvinceSwap, and PopolaSleCodIsbn depends on GetFiltroAggiuntivo returning text or Nothing.
' Option Compare Text makes the = and Select Case string comparisons below case-insensitive.
Option Compare Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevExpress.XtraEditors.Mask
Imports CALRIRIA.STAMPE
Imports CALRIRIA.GRIGLIA.GRIGLIA_STAMPE.Template
Imports CALRIRIA.COSTANTI.Interfacce.StampePredefinite
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.UTILITY

Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm



    ''' <summary>
    ''' Adds the six typed columns to _DtStatistiche; DataTable.Columns.Add throws on a duplicate
    ''' name, so this must run once per table instance.
    ''' </summary>
    Private Sub CreateDTStatistiche()
        _DtStatistiche.Columns.Add("TotAdozioni", Type.GetType("System.Int32"))
        _DtStatistiche.Columns.Add("TotAdozGenerale", Type.GetType("System.Int32"))
        _DtStatistiche.Columns.Add("ValAdoz", Type.GetType("System.Double"))
        _DtStatistiche.Columns.Add("ValGenerale", Type.GetType("System.Double"))
        _DtStatistiche.Columns.Add("CodEd", Type.GetType("System.String"))
        _DtStatistiche.Columns.Add("ANNO", Type.GetType("System.Int32"))
    End Sub
    ''' <summary>
    ''' Rebuilds the school-site filter for the current sub-agent from its zonario rows, showing a
    ''' wait form during the work and a warning when the agent has no zonario.
    ''' </summary>
    Private Sub ChiamaCambiaSubAgente()
        '.INSERISCONO IL VALORE DELL'ZONARIO E DEL SUBAGENTE  NEL FILTRO'
        If _inLoading Then Return
        ' Any visible wait form is closed first, so ShowWaitForm is never called while one is
        ' already shown.
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        WaitManager.ShowWaitForm()

        Dim _DtAppoggio As DataTable = InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche
        'Carico lo zonario

        If InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche Is Nothing Then
            _GenericError = ""
            CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(_GenericError)
            _DtAppoggio = InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche
        End If

        Dim DwAppoggio As DataView = _DtAppoggio.AsDataView
        Dim Filtrosediscolastiche As String = ""
        CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
        InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
        ' The shared zonario view keeps this filter after the method returns, and other methods
        ' here reset it before use.
        InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato
        If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "ATTENZIONE", "L'agente <b>" & SLE_SubAgente.Text & "</b> Non ha nessuno zonario associato", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.Avviso)
            ' This exit path also clears _inLoading, even though the guard above already returned
            ' if it was True.
            _inLoading = False
            Exit Sub
        End If

        For i As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
            ' Each code is quoted and followed by a comma; for codes A1 and B2 the loop yields
            ' "'A1','B2',".
            Filtrosediscolastiche += "'" & InfoDataTable.DATI.Zonario._DwZonario(i)("CODmeccanografico").ToString & "',"
        Next
        ' Drops the trailing comma, so the example becomes "'A1','B2'". The list is non-empty here
        ' because the zero-count case has already returned.
        Filtrosediscolastiche = Filtrosediscolastiche.Substring(0, Filtrosediscolastiche.Trim.Length - 1)
        DwAppoggio.RowFilter = ""
        ' For the example this gives "Codsede in ('A1','B2')".
        DwAppoggio.RowFilter = "Codsede in (" & Filtrosediscolastiche & ")"
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub
    ''' <summary>
    ''' Relabels the four print-option checkboxes for mandate or competitor prints. Both cases set
    ''' the same Tag values, so code that reads the Tags works the same either way. Any other value
    ''' leaves the controls unchanged, and the match ignores case under Option Compare Text.
    ''' </summary>
    Private Sub DeterminaVisualizzazioneTipoStampa(ByVal iTipoStampa As String)
        Select Case iTipoStampa

            Case "MOD_MANDATI"
                Me.Label_TitoloTipoStampe.Text = "Tipo Stampa - STAMPE MANDATI :"
                Me.Ck_AdoEditore.Text = "Adozione X Editore"
                Me.Ck_AdoEditore.Tag = "GRUPPO_EDITORE"
                Me.Ck_Ado_ValorizzazioneScuola.Text = "Adozioni Valorizzate X Scuola"
                Me.Ck_Ado_ValorizzazioneScuola.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
                Me.Ck_AdoAdozioniCompatte.Text = "Adozioni Compatte X Scuola"
                Me.Ck_AdoAdozioniCompatte.Tag = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"
                Me.Ck_AdoTotaliEditore.Text = "Totale X editore"
                Me.Ck_AdoTotaliEditore.Tag = "GRUPPO_EDITORE_TOTALI"

            Case "MOD_CONCORRENZA"
                Me.Label_TitoloTipoStampe.Text = "Tipo Stampa - STAMPE CONCORRENZA :"
                Me.Ck_AdoEditore.Text = "Concorrenza x Editore"
                Me.Ck_AdoEditore.Tag = "GRUPPO_EDITORE"
                Me.Ck_Ado_ValorizzazioneScuola.Text = "Concorrenza Valorizzate x Scuola"
                Me.Ck_Ado_ValorizzazioneScuola.Tag = "GRUPPO_SCUOLA_VALORIZZATA"
                Me.Ck_AdoAdozioniCompatte.Text = "Concorrenza Compatte x Scuola"
                Me.Ck_AdoAdozioniCompatte.Tag = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"
                Me.Ck_AdoTotaliEditore.Text = "Totale X Concorrenza"


                Me.Ck_AdoTotaliEditore.Tag = "GRUPPO_EDITORE_TOTALI"

        End Select
    End Sub

    ''' <summary>
    ''' Fills the URicerche popup with the table for the requested lookup, positions it at the
    ''' sub-agent editor, sizes it from the form, pre-fills its search text and focuses it.
    ''' </summary>
    Private Sub ApriRicerca(iTipoRicerca As COSTANTI.Interfacce.TipoTabelle.Gestione)
        Dim Loc As New Point
        Dim [dim] As New Size
        Select Case iTipoRicerca
            ' GCP_GIRI and GCP_SPEDIZIONI_STATO do no setup and go straight to the shared display
            ' steps with the default Loc and size.
            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.GCP_GIRI
            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.SEDI_SCOLASTICHE_SCUOLE
                Dim _DtAppoggio As DataTable
                'Carico lo zonario
                If InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche Is Nothing OrElse InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche.Rows.Count = 0 Then
                    Dim CaricaLight As String = True
                    CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(CaricaLight)
                    ' If the sites table is still missing or empty after loading, the method exits
                    ' before the popup is touched.
                    If InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche Is Nothing OrElse InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche.Rows.Count = 0 Then
                        MessageBox.Show("ATTENZIONE !!!Non esiste nessun Sede Scolastica!!!", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If
                _DtAppoggio = InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche

                ' Only a negative id shows every site; an id of 0 takes the zonario branch and
                ' filters on idSubagente=0.
                If _IdSubAgenteSelezionato < 0 Then
                    URicerche.SetInterfaccia(InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche) = iTipoRicerca
                Else
                    Dim DwAppoggio As DataView = _DtAppoggio.AsDataView
                    Dim Filtrosediscolastiche As String = ""
                    CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato
                    If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                        MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "OK", "L'agente " & SLE_SubAgente.Text & " Non ha nessuno zonario associato", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.Ok)
                        ' Exits without showing the popup, after closing any wait form and
                        ' clearing _inLoading.
                        _inLoading = False
                        Exit Sub
                    End If

                    For i As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                        Filtrosediscolastiche += "'" & InfoDataTable.DATI.Zonario._DwZonario(i)("CODmeccanografico").ToString & "',"
                    Next
                    Filtrosediscolastiche = Filtrosediscolastiche.Substring(0, Filtrosediscolastiche.Trim.Length - 1)
                    DwAppoggio.RowFilter = ""
                    DwAppoggio.RowFilter = "Codsede in (" & Filtrosediscolastiche & ")"
                    ' ToTable copies only the rows that pass the Codsede filter, so the popup gets
                    ' a separate table holding only this agent's sites.
                    URicerche.SetInterfaccia(DwAppoggio.ToTable) = iTipoRicerca
                End If

                Loc.X = SLE_SubAgente.Location.X
                Loc.Y = SLE_SubAgente.Location.Y
                ' The popup takes nearly the whole form: 10 pixels narrower and 40 pixels shorter.
                ' For an 800x600 form that is 790x560.
                [dim].Width = Me.Width - 10
                [dim].Height = Me.Height - 40
                URicerche.SetFiltroricerca(txtDenominazioneScuola.Text)


            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.Scuole
                Dim DtAppoggio As DataTable
                'Carico lo zonario
                DtAppoggio = CARICAMENTODATI.Scuole.BindPresidenzeGerarchiche(-1, -1, "", XmlConfig.ConnectionString.AnnoSocialeGlobale, False, True)
                If _IdSubAgenteSelezionato < 0 Then
                    URicerche.SetInterfaccia(DtAppoggio) = iTipoRicerca
                Else
                    Dim DwAppoggio As DataView = DtAppoggio.AsDataView
                    Dim Filtroscuole As String = ""
                    CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato
                    If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                        MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "OK", "L'agente " & SLE_SubAgente.Text & " Non ha nessuno zonario associato", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.Ok)
                        _inLoading = False
                        Exit Sub
                    End If

                    For i As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                        Filtroscuole += "'" & InfoDataTable.DATI.Zonario._DwZonario(i)("CODmeccanografico").ToString & "',"
                    Next
                    Filtroscuole = Filtroscuole.Substring(0, Filtroscuole.Trim.Length - 1)
                    DwAppoggio.RowFilter = ""
                    ' Same zonario codes as for sites, but matched against the schools' codscuola
                    ' column.
                    DwAppoggio.RowFilter = "codscuola in (" & Filtroscuole & ")"
                    URicerche.SetInterfaccia(DwAppoggio.ToTable) = iTipoRicerca
                End If
                Loc.X = SLE_SubAgente.Location.X
                Loc.Y = SLE_SubAgente.Location.Y
                [dim].Width = Me.Width - 10
                [dim].Height = Me.Height - 40
                URicerche.SetFiltroricerca(txtDenominazioneScuola.Text)
            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.GCP_SPEDIZIONI_STATO
            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.DATE_PROTOCOLLI
                Dim DD As New DATABASE.Mapping.DATI.TBL.TBL_Protocollo
                _GenericError = ""
                Dim DT_DateProtocollo As DataTable
                ' Loads protocol dates, which are then shown in a popup 100 pixels narrower than
                ' the form and pre-filled from txtDataProt.
                DT_DateProtocollo = DD._GetListDateProtocolli(DD, False, "", _GenericError)

                URicerche.SetInterfaccia(DT_DateProtocollo) = iTipoRicerca
                Loc.X = SLE_SubAgente.Location.X
                Loc.Y = SLE_SubAgente.Location.Y
                [dim].Width = Me.Width - 100
                [dim].Height = Me.Height - 40

                URicerche.SetFiltroricerca(txtDataProt.Text)
        End Select
        ' Shared display steps that run for every case that did not exit early.
        URicerche.Location = Loc
        URicerche.Size = [dim]
        URicerche.Visible = True
        ' The caret is placed after the pre-filled text, so typing adds to it instead of replacing
        ' it.
        URicerche.txtRicerca.SelectionStart = URicerche.txtRicerca.TextLength
        URicerche.txtRicerca.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds the province view filter from the search box and then refreshes the grid. An empty
    ''' box clears the filter and shows all provinces.
    ''' </summary>
    Private Sub ApplicaFiltriProvince()
        _DwProvinceSwap.RowFilter = ""
        Dim filtro As String = ""
        If TextRicercaProvince.Text.Trim.Length > 0 Then
            ' Wildcard characters [, ], * and % are wrapped in brackets and single quotes are
            ' doubled, so they match literally. For example, "50%" becomes "50[%]" and "L'Aquila"
            ' becomes "L''Aquila".
            filtro &= "NomeProvincia LIKE '%" & System.Text.RegularExpressions.Regex.Replace(TextRicercaProvince.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If
        If filtro.Contains("AND") = True Then
            ' A non-empty filter always ends in " AND ". Trimming and cutting three characters
            ' leaves "NomeProvincia LIKE '%x%' ".
            filtro = filtro.Substring(0, filtro.Trim.Length - 3)
        End If
        If filtro.Trim.Length > 0 Then _DwProvinceSwap.RowFilter = filtro

        ConnettiGrigliaProvincia()
    End Sub

    ''' <summary>
    ''' Copies the province list into _DtProvinceSwap with every row's SEL set to True, drops
    ''' repeated provinces, and wires the view, the autocomplete and the full province view.
    ''' </summary>
    Private Sub ConnettiProvince()
        If InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing OrElse InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0 Then
            'Carico tutte le province elenco
            CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
        End If

        ' ToTable makes a separate copy, so adding SEL and removing rows does not alter the cached
        ' province table.
        _DtProvinceSwap = InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.ToTable
        _DtProvinceSwap.Columns.Add("SEL", Type.GetType("System.Boolean"))
        Dim RowEliminare() As DataRow = Nothing
        Dim iPos As Integer = 0
        If _DtProvinceSwap.Rows.Count > 0 Then
            Dim LastProv As String = ""
            ' Only consecutive repeats are removed, so the result depends on the source view's row
            ' order. For Provincia values A, A, B, A only the second row goes. The comparison
            ' ignores case under Option Compare Text.
            For i As Integer = 0 To _DtProvinceSwap.Rows.Count - 1
                If LastProv = _DtProvinceSwap.Rows(i)("Provincia").ToString.Trim Then
                    Array.Resize(RowEliminare, iPos + 1)
                    RowEliminare(iPos) = _DtProvinceSwap.Rows(i)
                    iPos += 1
                Else
                    LastProv = _DtProvinceSwap.Rows(i)("Provincia").ToString.Trim
                End If
                _DtProvinceSwap.Rows(i)("sel") = True
            Next
        End If
        ' Rows are removed after the loop because removing inside the indexed loop would shift
        ' later rows and skip some.
        If Not IsNothing(RowEliminare) Then
            For iRemove As Integer = 0 To RowEliminare.Length - 1
                _DtProvinceSwap.Rows.Remove(RowEliminare(iRemove))
            Next
        End If
        _DwProvinceSwap = _DtProvinceSwap.AsDataView

        Autcompletamemto.Province.GetAutcompletamento(_DtProvinceSwap, TextRicercaProvince)

        _DwProvinceCompletoSwap = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView

    End Sub
 
    ''' <summary>
    ''' Binds the sub-agent lookup to the full sub-agent table with one Denominazione column and
    ''' "id" as its value.
    ''' </summary>
    Private Sub PopolaSleSubAgente()
        ' The with-zonario table is loaded only when it is Nothing. If it is still missing or
        ' empty after loading, the editor is disabled and -1 marks no sub-agent; an existing empty
        ' table does not trigger this path.
        If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing Then
            CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenticonZonario(True)
            If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing OrElse InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario.Rows.Count = 0 Then
                _IdSubAgenteSelezionato = -1
                SLE_SubAgente.Enabled = False
                Exit Sub
            End If
        End If
        SLE_SubAgente.Properties.PopupView.Columns.Clear()
        SLE_SubAgente.Properties.ValueMember = "id"
        SLE_SubAgente.Properties.DisplayMember = "Denominazione"
        SLE_SubAgente.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti Is Nothing Then CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(False)
        ' The lookup lists _DtSubAgenti, loaded here on first use, not the with-zonario table
        ' checked above.
        SLE_SubAgente.Properties.DataSource = InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti
        Dim colNome As DevExpress.XtraGrid.Columns.GridColumn = Me.SLE_SubAgente.Properties.PopupView.Columns.AddField("Denominazione")
        colNome.Caption = "Sub. Agente"
        colNome.VisibleIndex = 2
        SLE_SubAgente.Properties.PopupView.CalcColumnBestWidth(colNome)
    End Sub

    ''' <summary>
    ''' Fills the ISBN lookup with books and their mandate and national figures for the selected
    ''' provinces and publishers, under the filter from GetFiltroAggiuntivo.
    ''' </summary>
    Private Sub PopolaSleCodIsbn()
        If Not Me.WaitManager.IsSplashFormVisible Then
            Me.WaitManager.ShowWaitForm()
        End If
        Me.WaitManager.SetWaitFormDescription("Popolo ISBN")
        ' With no publisher codes selected, only the lookup columns are cleared and no query is
        ' built.
        If String.IsNullOrEmpty(_CodiciEditoriSelezionati) = True Then
            Me.SLE_iSBN.Properties.PopupView.Columns.Clear()
            Exit Sub
        End If
        Dim FiltroAggiuntivo As String = GetFiltroAggiuntivo()
        ' Nothing means GetFiltroAggiuntivo already reported a zonario query error, so the lookup
        ' is left as it was.
        If FiltroAggiuntivo Is Nothing Then Exit Sub
        Dim SqlTemplibri As String = cLibriOVH.GetLibriAgenziaProvinciaConAdozioniSubQuery(WhereIdProvinceSelezionate, _CodiciEditoriSelezionati, "", XmlConfig.ConnectionString.AnnoSocialeGlobale, _GenericError)
        ' The same filter is passed to both statistics subqueries. The first call omits provinces,
        ' publishers and protocol date; the second passes _IdProvinceSelezionate,
        ' _CodiciEditoriSelezionati and _instrDataProt.
        Dim SqlTempMandatoAnnoAdiz As String = cTrendOVH._getStatisticheAdozionaliSubQuery(FiltroAggiuntivo, Nothing, "", XmlConfig.ConnectionString.AnnoSocialeGlobale, "", "", InfoUtente.FlagConnessioneRemotaTest, "", _GenericError)
        Dim SqlProv_editore_mandati As String = cTrendOVH._getStatisticheAdozionaliSubQuery(FiltroAggiuntivo, _IdProvinceSelezionate, _CodiciEditoriSelezionati, XmlConfig.ConnectionString.AnnoSocialeGlobale, _instrDataProt, "", InfoUtente.FlagConnessioneRemotaTest, "", _GenericError)
        ' Joins the book subquery with both statistics subqueries into the table whose CodISBN,
        ' AUTORE, Titolo, Mandati, Nazionale and Perc columns are bound below.
        Dim FinalDatatable As DataTable = cLibriOVH.GetLibriAgenziaStatisticheMandati(SqlTemplibri, SqlTempMandatoAnnoAdiz, SqlProv_editore_mandati, XmlConfig.ConnectionString.AnnoSocialeGlobale, _GenericError)
        SLE_iSBN.Properties.PopupFormSize = New System.Drawing.Size(460, 350)
        Me.SLE_iSBN.Properties.PopupView.Columns.Clear()
        SLE_iSBN.Properties.ValueMember = "CodISBN"
        SLE_iSBN.Properties.DisplayMember = "CodISBN"
        SLE_iSBN.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        SLE_iSBN.Properties.DataSource = FinalDatatable
        Dim colISBN As DevExpress.XtraGrid.Columns.GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("CodISBN")
        colISBN.Caption = "Cod. Isbn"
        colISBN.VisibleIndex = 1
        SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colISBN)
        Dim colAutore As DevExpress.XtraGrid.Columns.GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("AUTORE")
        colAutore.Caption = "Autore"
        colAutore.VisibleIndex = 2
        SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colAutore)
        Dim colTitolo As DevExpress.XtraGrid.Columns.GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("Titolo")
        colTitolo.Caption = "Titolo"
        colTitolo.VisibleIndex = 3
        SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colTitolo)
        Dim colMandati As DevExpress.XtraGrid.Columns.GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("Mandati")
        colMandati.Caption = "Mandati"
        colMandati.VisibleIndex = 4
        SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colMandati)
        Dim colNazionale As DevExpress.XtraGrid.Columns.GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("Nazionale")
        colNazionale.Caption = "Nazionale"
        colNazionale.VisibleIndex = 5
        SLE_iSBN.Properties.PopupView.CalcColumnBestWidth(colNazionale)
        Dim colPerc As DevExpress.XtraGrid.Columns.GridColumn = Me.SLE_iSBN.Properties.PopupView.Columns.AddField("Perc")
        colPerc.Caption = "%"
        colPerc.AppearanceCell.ForeColor = Color.Navy
        colPerc.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        ' Perc is shown with two decimals and a percent sign, so 12.5 appears as "12.50 %".
        colPerc.DisplayFormat.FormatString = "{0:n2} %"
        colPerc.VisibleIndex = 6
    End Sub
    ''' <summary>
    ''' Builds the WHERE text for the statistics subqueries from the checkboxes, the manual school
    ''' code and the sub-agent's zonario. It returns an empty string when nothing applies and
    ''' Nothing only when the zonario code query fails.
    ''' </summary>
    Private Function GetFiltroAggiuntivo() As String
        Dim Filtro As String = ""
        Dim FiltroConSub As String = ""
        Dim FIltroProvSelezionate As String = ""
        For i As Integer = 0 To Me.IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(i).Cells("SEL").Value = True Then
                FIltroProvSelezionate &= IGridProvince.Rows(i).Cells("NomeProvincia").Value & ","
            End If
        Next
        If FIltroProvSelezionate.Trim.Length > 0 Then FIltroProvSelezionate = FIltroProvSelezionate.Trim.Substring(0, FIltroProvSelezionate.Trim.Length - 1)

        '1- Tipo Adozione
        '1.A SOLO SCUOLE TUTTE LE ADOZIONI
        If Me.CK_TA_TUTTI.Checked = True Then
            ' The single space is ignored by the Trim checks, so it never causes a leading " AND
            ' ".
            Filtro &= " "
        End If
        '1.B SOLO ADOZIONI INIZIO CICLO
        If Me.CK_TA_INIZIOCICLO.Checked = True Then
            If Me.CK_TA_INIZIOCICLO_SOLO_NAD.Checked = True Then
                If Filtro.Trim.Length > 0 Then Filtro &= " AND "
                ' Plain assignment loses nothing because at this point Filtro can hold only the
                ' blank from the TUTTI option.
                Filtro = " (inizioCiclo = 1 AND NuovaAdozione='S')"
            Else
                If Filtro.Trim.Length > 0 Then Filtro &= " AND "
                Filtro = " inizioCiclo = 1 "
            End If
        End If
        '1.C SOLO NON POSSESSO
        If Me.CK_TA_NONINPOSSESSO.Checked = True Then
            ' Checked options are joined with AND, so each one narrows the set. For example,
            ' INIZIOCICLO plus NONINPOSSESSO gives " inizioCiclo = 1  AND  DaAcquistare='S'".
            If Filtro.Trim.Length > 0 Then Filtro &= " AND "
            Filtro &= " DaAcquistare='S'"
        End If
        '1.D SOLO NUOVA ADOZIONE
        If Me.CK_TA_NUOVAADOZIONE.Checked = True Then
            If Filtro.Trim.Length > 0 Then Filtro &= " AND "
            Filtro &= " NuovaAdozione='S'"
        End If

        '2- PARITARIE

        If Me.ck_PA_Paritarie.Checked = True Then
            ' With the exclusion box checked only Privata=0 rows stay; otherwise only rows with a
            ' non-zero Privata stay.
            If Filtro.Trim.Length > 0 Then Filtro &= " AND "
            If Ck_Escludi_Tutti_Paritarie.Checked Then
                Filtro &= " Privata=0"
            Else
                Filtro &= " not Privata=0"
            End If

        End If
        '3- CONSIGLIATO
        If Me.ck_PA_Consigliati.Checked = True Then
            If Filtro.Trim.Length > 0 Then Filtro &= " AND "
            If Ck_Escludi_Tutti_Consigliati.Checked Then
                ' Rows with a null or empty consigliato have length 0, so checking the exclusion
                ' box keeps just those, and leaving it unchecked keeps only the recommended ones.
                Filtro &= " len(isnull(consigliato,''))=0"
            Else
                Filtro &= " len(isnull(consigliato,''))>0"
            End If

        End If
        '4- ESCLUDI DISCIPLINE
        If ck_PA_Motorie.Checked OrElse ck_PA_Narrative.Checked OrElse ck_PA_Religione.Checked Then

            ' Collects quoted discipline names to exclude; Religione adds two names so both
            ' spellings are excluded.
            Dim filtroAddDiscipline As String = ""
            If ck_PA_Motorie.Checked Then
                filtroAddDiscipline &= "'SCIENZE MOTORIE E SPORTIVE',"
            End If
            If ck_PA_Religione.Checked Then
                filtroAddDiscipline &= "'RELIGIONE','RELIGIONE CATTOLICA',"
            End If
            If filtroAddDiscipline.Trim.Length > 0 AndAlso filtroAddDiscipline.EndsWith(",") Then
                filtroAddDiscipline = filtroAddDiscipline.Substring(0, filtroAddDiscipline.Trim.Length - 1)
            End If
            If filtroAddDiscipline.Trim.Length > 0 Then
                If Filtro.Trim.Length > 0 Then Filtro &= " AND "
                Filtro &= " Disciplina not in (" & filtroAddDiscipline & ")"
            End If
            If filtroAddDiscipline.Trim.Length > 0 Then filtroAddDiscipline &= " AND "
        End If
        If ck_PA_Dizionari.Checked = True Then
            If Filtro.Trim.Length > 0 Then Filtro &= " AND "
            If ck_PA_Dizionari.Checked Then
                ' Excludes any discipline whose name contains DIZIONARI.
                Filtro &= "  not  Disciplina like   '%DIZIONARI%'"
            End If

        End If
        'Gestione zonario
        Dim Filtrosediscolastiche As String = ""
        ' A manual school code takes priority over the sub-agent's zonario, and its quotes are
        ' doubled. For example, RM1'A becomes 'RM1''A'.
        If Me.txtCodScuola.Text.Trim.Length > 0 Then Filtrosediscolastiche = "'" & txtCodScuola.Text.Trim.Replace("'", "''") & "'"
        Dim FiltrosediscolasticheAgente As String = ""
        Dim FiltrosediscolasticheAgenteCodeEd As String = ""
        ' The zonario applies only for a positive sub-agent id and when no manual code was typed.
        If _IdSubAgenteSelezionato > 0 AndAlso Filtrosediscolastiche.Trim.Length = 0 Then
            CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
            InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
            InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato
            If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                ' A sub-agent with no zonario rows gets the filter built so far, without any
                ' school clause.
                Return Filtro
            End If
            ' With agent management on, the zonario codes go into FiltrosediscolasticheAgente
            ' instead of Filtrosediscolastiche. Only one of the two lists is ever filled, so at
            ' most one codscuola clause is added.
            If InfoAzienda._DatiAziendali.GestioneAgenti = 1 Then
                Dim ZonaAgent As New DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti
                Dim IdSubAgenteSel As Integer = -1
                If _IdSubAgenteSelezionato > 0 Then IdSubAgenteSel = _IdSubAgenteSelezionato
                _GenericError = ""
                Dim DtQry As DataTable = ZonaAgent._GetCodiciMeccanograficiCOncatCodEd(_IdSubAgenteSelezionato, _GenericError)
                If _GenericError.Trim.Length > 0 OrElse DtQry Is Nothing Then
                    If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                    MessageBox.Show(_GenericError, "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Nothing tells PopolaSleCodIsbn to stop, and the error text has already been
                    ' shown.
                    Return Nothing
                End If
                For J As Integer = 0 To DtQry.Rows.Count - 1
                    FiltrosediscolasticheAgenteCodeEd &= "'" & DtQry.Rows(J)("codiceZonario") & "',"
                Next
                If FiltrosediscolasticheAgenteCodeEd.Trim.Length > 0 Then FiltrosediscolasticheAgenteCodeEd = FiltrosediscolasticheAgenteCodeEd.Substring(0, FiltrosediscolasticheAgenteCodeEd.Trim.Length - 1)

                For i As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                    FiltrosediscolasticheAgente &= "'" & InfoDataTable.DATI.Zonario._DwZonario(i)("CODmeccanografico").ToString & "',"
                Next
                ' Drops the trailing comma. The list is non-empty because the zero-count case
                ' returned earlier.
                FiltrosediscolasticheAgente = FiltrosediscolasticheAgente.Substring(0, FiltrosediscolasticheAgente.Trim.Length - 1)
            Else
                For i As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                    Filtrosediscolastiche &= "'" & InfoDataTable.DATI.Zonario._DwZonario(i)("CODmeccanografico").ToString & "',"
                Next

                Filtrosediscolastiche = Filtrosediscolastiche.Substring(0, Filtrosediscolastiche.Trim.Length - 1)
            End If
        End If
        'se è stata inserita query mancuale
        'a prevalenza si prende il manuale rispetto all'utente accesso
        If Filtrosediscolastiche.Trim.Length > 0 Then
            ' For example, NuovaAdozione checked with manual code X1 gives " NuovaAdozione='S' AND
            ' GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola in ('X1')".
            If Filtro.Trim.Length > 0 Then Filtro &= " AND "
            If FiltroConSub.Trim.Length > 0 Then FiltroConSub &= " AND "
            ' The column is qualified with GALTADEX_CNF_STATISTICHE_ADOZIONALI, so the returned
            ' text only works where that table is in scope. It is passed to the statistics
            ' subquery builders.
            Filtro &= " GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola in (" & Filtrosediscolastiche & ")"
            FiltroConSub = Filtro

        End If
        ' Adds the agent-managed school list with the same table-qualified column.
        If FiltrosediscolasticheAgente.Trim.Length > 0 Then
            If Filtro.Trim.Length > 0 Then Filtro &= " AND "
            FiltroConSub &= " codscuola in (" & FiltrosediscolasticheAgente & ")"
            Filtro &= " GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola in (" & FiltrosediscolasticheAgente & ")"
        End If

        ' Only Filtro is returned.
        Return Filtro
    End Function
    ''' <summary>
    ''' Reloads the province grid from the current filtered view, so it must run after any change to
    ''' _DwProvinceSwap or its RowFilter.
    ''' </summary>
    Private Sub ConnettiGrigliaProvincia()
        IGridProvince.FillWithData(_DwProvinceSwap, True)
    End Sub


End Class
