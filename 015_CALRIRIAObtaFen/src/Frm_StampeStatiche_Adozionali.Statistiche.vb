' Builds a three-year adoption statistics summary for the selected publishers and fills the totals
' grid and three pie charts on the form. For the current social year and the two years before it,
' the main routine turns the checkbox, province, agent-zone, school, ISBN and protocol-date inputs
' into filter text. It then queries the remote adoption service twice per year, once limited to
' the selected publisher codes and once for all publishers, and builds per-publisher rows in
' _DtStatistiche. The year's market totals are then written onto every row of that year. Once the
' three years are collected, header and data rows are laid into IGridTotali in a fixed order, with
' SettaSubIntestazione writing the spaced-out year headers. Option Compare Text makes the string =
' and Select Case comparisons in this file case-insensitive.
Option Compare Text


Imports CALRIRIA.COSTANTI

Imports CALRIRIA.STRUTTURE

Imports CALRIRIA.DATABASE
Imports CALRIRIA.UTILITY

Imports System.Windows.Forms.DataVisualization.Charting
Imports EvteRio
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.ORDINI
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.STAMPE


Partial Public Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "VARIABILI"
 
#Region "TREND ADOZIONI VS EDITORI"

#End Region

    ' PROVINCE
    ' DATA PROTOCOLLO 05 Jun
    ' GESTIONE OVH


#End Region

    ''' <summary>
    ''' Rows are created with NewRow and filled by name, so _DtStatistiche must already have the
    ''' columns ANNO, Coded, TotAdozioni, ValAdoz, ValGenerale and TotAdozGenerale. Several failure
    ''' paths below leave with Exit Sub or Return before any grid row or chart is drawn.
    ''' </summary>
    Private Sub InserisciIntestazioneHeader(ByVal iCodEd As Integer)

        ' Only the rows are cleared and the column layout stays. This happens before the
        ' reachability check, so a failed check still leaves the table empty.
        If (_DtStatistiche IsNot Nothing) AndAlso (_DtStatistiche.Rows.Count > 0) Then
            _DtStatistiche.Rows.Clear()
        End If

        Dim newRw As DataRow = Nothing

        ' Every query below goes to the remote service, so when it cannot be reached nothing else
        ' runs and the grid and charts are left as they were.
        If OVHServer.Raggiungibile() = False Then

            CalririaMessageBox.ShowAllarme("ATTENZIONE", " INTERNET ASSENTE O SERVER REMOTO NON RAGGIUNGIBILE")
            Exit Sub

        End If

        ' This width becomes the grid's default column width and is applied together with the bold
        ' default font below.
        Const CstColWidth As Int32 = 85

#Region "FILTRO PROVINCE"

        Dim iNumeroProvince As Integer = 0
        ' The array is reset to Nothing and grown with ReDim Preserve. If no province is ticked it
        ' stays Nothing, and that Nothing is what each query receives. For example, ticks on grid
        ' rows 1 and 4 give a two-element array holding those rows' idProvincia values in grid
        ' order.
        _IdProvinceSelezionate = Nothing
        _instrDataProt = ""

        For jProvince = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(jProvince).Cells("SEL").Value = True Then
                iNumeroProvince += 1
                ReDim Preserve _IdProvinceSelezionate(iNumeroProvince - 1)
                _IdProvinceSelezionate(iNumeroProvince - 1) = CInt(IGridProvince.Rows(jProvince).Cells("idProvincia").Value)
            End If
        Next
#End Region

        IGridTotali.DefaultCol.Width = CstColWidth
        ' The default cell font is a bold copy of the grid's own font.
        IGridTotali.DefaultCol.CellStyle.Font = New Drawing.Font(IGridTotali.Font, FontStyle.Bold)



        ' The three pie titles use the same year offsets 0, 1 and 2 that jAnno uses below, so each
        ' chart stays paired with one year.
        Chart_Torta_AnnoAttuale.Titles(0).Text = CStr(XmlConfig.ConnectionString.AnnoSocialeGlobale)
        Chart_Torta_AnnoAttuale.Titles(0).Alignment = ContentAlignment.MiddleCenter

        Chart_Torta_AnnoPrecendente.Titles(0).Text = (XmlConfig.ConnectionString.AnnoSocialeGlobale - 1).ToString()
        Chart_Torta_AnnoPrecendente.Titles(0).Alignment = ContentAlignment.MiddleCenter

        Chart_Torta_AnnoUltimo.Titles(0).Text = (XmlConfig.ConnectionString.AnnoSocialeGlobale - 2).ToString()
        Chart_Torta_AnnoUltimo.Titles(0).Alignment = ContentAlignment.MiddleCenter

        ' A new service object is created for each run, and every year query below goes through
        ' it.
        cTrendOVH = New DATABASE.Mapping.OVH.ServiziEditoriali.Adozioni

        Errori._GenericError = ""

        ' With no selected publisher codes the year loop is skipped, and the grid rows and charts
        ' below are built from the cleared table.
        If Me._CodiciEditoriSelezionati.Trim.Length > 0 Then
            ' One Replace pass collapses doubled commas. "12,,34" becomes "12,34", and a run of
            ' three such as "12,,,34" becomes "12,,34".
            Me._CodiciEditoriSelezionati = Me._CodiciEditoriSelezionati.Replace(",,", ",")
            ' jAnno values 0, 1 and 2 select AnnoSocialeGlobale, that year minus one and that year
            ' minus two. With a base year of 2024 the passes cover 2024, 2023 and 2022.
            For jAnno As Integer = 0 To 2

                Dim strSelectCriteria As String = ""
                Dim strSelectCriteria_ZonarioCodMeccanografico As String = ""
                Dim _ProvinceSelezionate As String = ""

                ' Names of the ticked provinces are joined with commas and the last comma is then
                ' cut, giving for example "ROMA,LATINA".
                For jProvince = 0 To IGridProvince.Rows.Count - 1
                        If IGridProvince.Rows(jProvince).Cells("SEL").Value = True Then
                            _ProvinceSelezionate &= IGridProvince.Rows(jProvince).Cells("NomeProvincia").Value & ","
                        End If
                    Next
                    If _ProvinceSelezionate.Trim.Length > 0 Then
                        _ProvinceSelezionate = _ProvinceSelezionate.Trim.Substring(0, _ProvinceSelezionate.Trim.Length - 1)
                    End If
                #Region "condizioni adozioni"

                ' "All" sets the filter to a single space. That trims to empty, so the following
                ' AND checks still treat the filter as empty.
                If CK_TA_TUTTI.Checked Then
                    strSelectCriteria = " "
                End If

                    ' This is the start-of-cycle filter, and the "new adoption only" box adds
                    ' NuovaAdozione='S'. Both branches assign rather than append, so whatever text
                    ' came before them is replaced.
                    If CK_TA_INIZIOCICLO.Checked Then

                        If CK_TA_INIZIOCICLO_SOLO_NAD.Checked Then

                            If strSelectCriteria.Trim.Length > 0 Then
                                strSelectCriteria &= " AND "
                            End If
                            strSelectCriteria = " (inizioCiclo = 1 AND NuovaAdozione='S')"

                        Else

                            If strSelectCriteria.Trim.Length > 0 Then
                                strSelectCriteria &= " AND "
                            End If
                            strSelectCriteria = " inizioCiclo = 1 "
                        End If
                    End If

                    If CK_TA_NONINPOSSESSO.Checked Then
                        strSelectCriteria &= " DaAcquistare='S'"
                    End If

                    If CK_TA_NUOVAADOZIONE.Checked Then
                        strSelectCriteria &= " NuovaAdozione='S'"
                    End If

                    ' With the exclude box ticked, only rows where Privata=0 are kept. Without it,
                    ' only rows where Privata is non-zero are kept.
                    If ck_PA_Paritarie.Checked Then

                        If strSelectCriteria.Trim.Length > 0 Then
                            strSelectCriteria &= " AND "


                        End If
                        If Me.Ck_Escludi_Tutti_Paritarie.Checked Then

                            strSelectCriteria &= " Privata=0"
                        Else

                            strSelectCriteria &= " not Privata=0"
                        End If
                    End If

                    ' isnull turns a null consigliato into an empty string, so null and '' both
                    ' count as "not recommended". The exclude box keeps those rows, and without it
                    ' only rows with some text are kept.
                    If ck_PA_Consigliati.Checked Then
                        If strSelectCriteria.Trim.Length > 0 Then
                            strSelectCriteria &= " AND "
                        End If
                        If Me.Ck_Escludi_Tutti_Consigliati.Checked Then

                            strSelectCriteria &= " len(isnull(consigliato,''))=0"
                        Else

                            strSelectCriteria &= " len(isnull(consigliato,''))>0"
                        End If
                    End If

                ' Builds one NOT IN list from the ticked discipline boxes. With both boxes ticked
                ' it reads Disciplina not in ('SCIENZE MOTORIE E SPORTIVE','RELIGIONE','RELIGIONE
                ' CATTOLICA').
                If ck_PA_Motorie.Checked OrElse ck_PA_Religione.Checked = True Then

                    If strSelectCriteria.Trim.Length > 0 Then
                        strSelectCriteria &= " AND "
                        strSelectCriteria &= " Disciplina not in ("
                    Else

                        strSelectCriteria &= " Disciplina not in ("
                    End If
                    Dim disciplina_selected As String = ""


                    If ck_PA_Motorie.Checked Then

                            disciplina_selected &= "'SCIENZE MOTORIE E SPORTIVE',"

                    End If
                    If ck_PA_Religione.Checked Then

                            disciplina_selected &= "'RELIGIONE','RELIGIONE CATTOLICA',"

                    End If
                    ' Cuts the trailing comma left by the concatenation so the list closes cleanly
                    ' with ")".
                    If disciplina_selected.Trim.Length > 0 AndAlso disciplina_selected.EndsWith(",") Then
                            disciplina_selected = disciplina_selected.Substring(0, disciplina_selected.Trim.Length - 1)
                    End If
                        strSelectCriteria &= disciplina_selected & ")"


                    If disciplina_selected.Trim.Length > 0 Then

                            disciplina_selected &= " AND "

                    End If

                End If

                ' Excludes any discipline whose text contains DIZIONARI anywhere. The inner check
                ' repeats the outer one.
                If ck_PA_Dizionari.Checked Then
                    If strSelectCriteria.Trim.Length > 0 Then
                        strSelectCriteria &= " AND "

                    End If

                    If ck_PA_Dizionari.Checked Then

                        strSelectCriteria &= "  not  Disciplina like   '%DIZIONARI%'"
                    End If
                End If


                Dim strSelectScuole As String = ""

                If txtCodScuola.Text.Trim.Length > 0 Then
                    ' The typed school code is quoted and any embedded quotes are doubled so it
                    ' forms one string literal. For example, O'X becomes 'O''X'.
                    strSelectScuole = "'" & txtCodScuola.Text.Trim.Replace("'", "''") & "'"
                End If

                    Dim strSelectCriteriaScuole As String = ""
                    Dim strSelectCriteria_ZonarioCodMeccanografico_ordini As String = ""

                    'SE LA SELEZIONE èr FATTA PER UN AGENTE SELEZIONATO MA NON PER UNA SCUOLA AFFONDO IL CICLO
                    If _IdSubAgenteSelezionato > 0 AndAlso strSelectScuole.Trim.Length = 0 Then

                        'COMPLETO IL FILTRO PER AGENTE
                        CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)

                        ' The zone view is reloaded for the base year only and its filter reset
                        ' before narrowing to the selected sub-agent. The same base-year zones are
                        ' used in all three year passes.
                        InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""


                        InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato

                        ' An agent with no zones ends the whole routine, after closing the wait
                        ' form and clearing _inLoading. No year is drawn in that case.
                        If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then

                            If WaitManager.IsSplashFormVisible Then
                                WaitManager.CloseWaitForm()
                            End If
                            MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "OK", "L'agente <b>" & SLE_SubAgente.Text & "</b> Non ha nessuno zonario associato", Interfacce.Messaggio.Tipo.Informazione)

                            _inLoading = False

                            Return

                        Else

                            ' With agent management on, two lists are built: zone codes from the
                            ' agent table, which go to the service's zone parameter, and school
                            ' codes from the zone view, which go into strSelectCriteriaScuole.
                            ' With it off, the zone view's school codes are put into
                            ' strSelectScuole instead and so filter both queries.
                            If (InfoAzienda._DatiAziendali.GestioneAgenti = 1) Then

                                Dim zonarioAgenti = New DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti()

                                Errori._GenericError = ""

                                Dim _dtZonari = zonarioAgenti._GetCodiciMeccanograficiCOncatCodEd(_IdSubAgenteSelezionato, Errori._GenericError)

                                ' Either an error text from the lookup or a Nothing table stops
                                ' the routine and shows that text.
                                If Errori._GenericError.Trim.Length > 0 OrElse _dtZonari Is Nothing Then
                                    If WaitManager.IsSplashFormVisible Then
                                        WaitManager.CloseWaitForm()
                                    End If
                                    MessageBox.Show(Errori._GenericError, "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    _inLoading = False
                                    Exit Sub
                                End If


                                ' Each zone code is quoted and comma-joined, and the last comma is
                                ' then cut. Two zones A1 and B2 give 'A1','B2'.
                                For iZonario = 0 To _dtZonari.Rows.Count - 1

                                    strSelectCriteria_ZonarioCodMeccanografico_ordini &= "'" & _dtZonari.Rows(iZonario).Item("codiceZonario") & "',"
                                Next

                                If strSelectCriteria_ZonarioCodMeccanografico_ordini.Trim.Length > 0 Then
                                    strSelectCriteria_ZonarioCodMeccanografico_ordini = strSelectCriteria_ZonarioCodMeccanografico_ordini.Substring(0, strSelectCriteria_ZonarioCodMeccanografico_ordini.Trim.Length - 1)
                                End If

                                For IZonario = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1

                                    strSelectCriteria_ZonarioCodMeccanografico &= "'" & InfoDataTable.DATI.Zonario._DwZonario(IZonario)("CODmeccanografico").ToString & "',"
                                Next
                                ' The zone view has at least one row here because Count was
                                ' checked above, so there is always a trailing comma to cut.
                                strSelectCriteria_ZonarioCodMeccanografico = strSelectCriteria_ZonarioCodMeccanografico.Substring(0, strSelectCriteria_ZonarioCodMeccanografico.Trim.Length - 1)

                            Else

                                For IZonario = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                                    strSelectScuole &= "'" & InfoDataTable.DATI.Zonario._DwZonario(IZonario)("CODmeccanografico").ToString & "',"
                                Next
                                ' strSelectScuole was empty on entry to this branch, so after the
                                ' cut it holds only the agent's school codes.
                                strSelectScuole = strSelectScuole.Substring(0, strSelectScuole.Trim.Length - 1)

                            End If

                        End If

                    End If

                    ' After this block strSelectCriteriaScuole is a copy of the whole publisher
                    ' filter, so the all-publisher query also carries the adoption checkbox
                    ' conditions. Without a school list, strSelectCriteriaScuole holds only the
                    ' zone and ISBN conditions.
                    If strSelectScuole.Trim.Length > 0 Then

                        If strSelectCriteria.Trim.Length > 0 Then
                            strSelectCriteria &= " AND "
                        End If

                        If strSelectCriteriaScuole.Trim.Length > 0 Then
                            strSelectCriteriaScuole &= " AND "
                        End If

                        strSelectCriteria &= " GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola in (" & strSelectScuole & ")"
                        strSelectCriteriaScuole = strSelectCriteria

                    End If

                    ' These zone school codes are added only to the all-publisher filter. The
                    ' publisher query is narrowed by the zone codes passed as a separate argument.
                    If strSelectCriteria_ZonarioCodMeccanografico.Trim.Length > 0 Then

                        If strSelectCriteriaScuole.Trim.Length > 0 Then
                            strSelectCriteria &= " AND "
                        End If

                        strSelectCriteriaScuole &= " codscuola in (" & strSelectCriteria_ZonarioCodMeccanografico & ")"

                    End If

                    ' The ISBN condition is added to both filters only when text is present and
                    ' contains no hyphen. A value with "-" adds no ISBN condition.
                    If (SLE_iSBN.EditValue IsNot Nothing AndAlso Me.SLE_iSBN.Text.Trim.Length > 0) AndAlso Not SLE_iSBN.Text.Contains("-") Then

                        If strSelectCriteria.Trim.Length > 0 Then
                            strSelectCriteria &= " AND "
                        End If

                        If strSelectCriteriaScuole.Trim.Length > 0 Then
                            strSelectCriteriaScuole &= " AND "
                        End If

                        strSelectCriteria &= " codisbn='" & SLE_iSBN.Text.Replace("'", "''") & "'"
                        strSelectCriteriaScuole &= " codisbn='" & SLE_iSBN.Text.Replace("'", "''") & "'"

                    End If

                #End Region

                Dim _instrDataProtOVH = ""
                Dim vSliptData As String() = Nothing

                ' Turns gg/mm/aaaa into month-abbreviation, day and year text. "05/06/2023" gives
                ' "Jun  5 2023", with the zero dropped and two spaces, and "15/10/2023" gives "oct
                ' 15 2023". Months 01 to 04 match no case, so the month part stays empty. Input
                ' with fewer than three parts stops the routine.
                If txtDataProt.Text.Trim.Length > 0 Then

                    vSliptData = txtDataProt.Text.Split(CChar("/"))
                    If vSliptData.Length < 3 Then
                        If WaitManager.IsSplashFormVisible Then
                            WaitManager.CloseWaitForm()
                        End If
                        MessageBox.Show("Data Protocollo non valida (gg/mm/aaaa)", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        _inLoading = False
                        Exit Sub
                    End If

                    Select Case vSliptData(1)

                        Case "05"

                            _instrDataProtOVH = "May "

                        Case "06"

                            _instrDataProtOVH = "Jun "

                        Case "07"

                            _instrDataProtOVH = "jul "

                        Case "08"

                            _instrDataProtOVH = "aug "

                        Case "09"

                            _instrDataProtOVH = "sep "

                        Case "10"

                            _instrDataProtOVH = "oct "

                        Case "11"

                            _instrDataProtOVH = "nov "

                        Case "12"

                            _instrDataProtOVH = "dec "

                    End Select

                    ' A day with a leading zero keeps only its second digit, with an extra space
                    ' in front, so one- and two-digit days take the same width.
                    If vSliptData(0).Trim.StartsWith("0") Then
                            _instrDataProtOVH &= " " & vSliptData(0).Substring(1, 1) & " " & vSliptData(2)
                    Else

                        _instrDataProtOVH &= vSliptData(0) & " " & vSliptData(2)

                    End If

                End If

                Errori._GenericError = ""

                ' Cuts one trailing and one leading comma so the code list sent to the service
                ' reads like "12,34".
                If _CodiciEditoriSelezionati.EndsWith(",") Then
                    _CodiciEditoriSelezionati = _CodiciEditoriSelezionati.Substring(0, _CodiciEditoriSelezionati.Trim.Length - 1)

                End If

                If _CodiciEditoriSelezionati.StartsWith(",") Then
                    _CodiciEditoriSelezionati = _CodiciEditoriSelezionati.Substring(1, _CodiciEditoriSelezionati.Trim.Length - 1)
                End If
                Dim dtADO_COD As DataTable
                ' In competition mode the date text goes into the form field _instrDataProt, and
                ' otherwise into a local variable. In both cases it is sent only on the pass whose
                ' year equals the typed year. With base year 2024 and "05/06/2023", only the
                ' jAnno=1 pass is date-filtered and the other two passes are not.
                If Ck_AdoEditore.Checked AndAlso _GruppoTipoStampaMANDATI_CONCORRENZA = "MOD_CONCORRENZA" Then


                    _instrDataProt = ""
                    If txtDataProt.Text.Trim.Length > 0 Then
                        If vSliptData IsNot Nothing AndAlso vSliptData.Length > 0 Then
                            If ((XmlConfig.ConnectionString.AnnoSocialeGlobale - jAnno).ToString.Trim = vSliptData(2).Trim) Then
                                _instrDataProt = _instrDataProtOVH

                            End If
                        End If
                    End If

                    ' The publisher query passes the adoption filter, the province ids, the
                    ' selected publisher codes, the pass year, the date text and the zone codes.
                    ' Any error text comes back through Errori._GenericError.
                    dtADO_COD = cTrendOVH._getStatisticheAdozionali(strSelectCriteria,
                                                                     _IdProvinceSelezionate,
                                                                     Me._CodiciEditoriSelezionati,
                                                                     XmlConfig.ConnectionString.AnnoSocialeGlobale - jAnno,
                                                                     _instrDataProt,
                                                                     strSelectCriteria_ZonarioCodMeccanografico_ordini,
                                                                     InfoUtente.FlagConnessioneRemotaTest, "", Errori._GenericError)
                Else
                    Dim dataprotogollo As String = ""

                    If txtDataProt.Text.Trim.Length > 0 Then
                        If vSliptData IsNot Nothing AndAlso vSliptData.Length > 0 Then
                            If ((XmlConfig.ConnectionString.AnnoSocialeGlobale - jAnno).ToString.Trim = vSliptData(2).Trim) Then

                                dataprotogollo = _instrDataProtOVH

                            End If
                        End If
                    End If

                    Errori._GenericError = ""

                    dtADO_COD = cTrendOVH._getStatisticheAdozionali(strSelectCriteria,
                                                               _IdProvinceSelezionate,
                                                               Me._CodiciEditoriSelezionati,
                                                               XmlConfig.ConnectionString.AnnoSocialeGlobale - jAnno,
                                                               dataprotogollo,
                                                               strSelectCriteria_ZonarioCodMeccanografico_ordini,
                                                               InfoUtente.FlagConnessioneRemotaTest, "", Errori._GenericError)

                    ' In the normal branch an error first shows the filter text and the codes,
                    ' then reopens the wait form. The same error then reaches the general check
                    ' below, which ends the routine.
                    If Errori._GenericError.Trim.Length > 0 Then

                        If WaitManager.IsSplashFormVisible Then
                            WaitManager.CloseWaitForm()
                        End If
                        MessageBox.Show("fa: " & strSelectCriteria & vbNewLine & "ce: " & Me._CodiciEditoriSelezionati)
                        If Not WaitManager.IsSplashFormVisible Then
                            WaitManager.ShowWaitForm()
                        End If

                    End If

                End If

                ' Any publisher-query error ends the routine. _DtStatistiche then holds only the
                ' rows of earlier passes, and no grid row is drawn.
                If Errori._GenericError.Trim.Length > 0 Then
                    MessageBox.Show(Errori._GenericError & vbNewLine & strSelectCriteria & "(" & Me.Ck_AdoEditore.Text & ")", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If


                Errori._GenericError = ""
                ' The all-publisher query uses the same year, provinces and zone codes, but no
                ' publisher codes and no date, and is filtered by strSelectCriteriaScuole. Its
                ' rows are the market figures that each publisher is set against.
                Dim dtADO As DataTable = cTrendOVH._getStatisticheAdozionali(strSelectCriteriaScuole,
                                                                _IdProvinceSelezionate,
                                                                "",
                                                                XmlConfig.ConnectionString.AnnoSocialeGlobale - jAnno,
                                                                "",
                                                                strSelectCriteria_ZonarioCodMeccanografico_ordini,
                                                                InfoUtente.FlagConnessioneRemotaTest, "", Errori._GenericError)

                If Errori._GenericError.Trim.Length > 0 Then

                    MessageBox.Show(Errori._GenericError & vbNewLine & Errori._GenericError, "Attenzione concorrenza", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                ' The DataView is the result's default view. Its filter is cleared here and later
                ' switched for each school level when the year totals are computed.
                Dim dvADO As DataView = dtADO.DefaultView
                dvADO.RowFilter = ""

                ' Holds the previous row's Coded so that a change of publisher starts a new
                ' summary row. Consecutive rows with the same Coded add into the same newRw, so
                ' the service result must keep each publisher's rows together.
                Dim _newCodedRitondano As String = ""
                Dim _scuoleEE As Boolean = False
                Dim _scuoleMM As Boolean = False
                Dim _scuoleSU As Boolean = False

                For iADO_COD = 0 To dtADO_COD.Rows.Count - 1

                    Dim newCodedRitondano As Boolean = False
                    Dim isSelectedInEditors As Boolean = False
                    Dim _newCoded As String = dtADO_COD.Rows(iADO_COD).Item("Coded")
                    If _newCoded.Trim <> _newCodedRitondano.Trim Then
                        newCodedRitondano = True

                    Else
                        newCodedRitondano = False
                    End If
                    _newCodedRitondano = _newCoded
                    'VERIFICO CHE L'EDITORE SIA FRA QUELLI FILTRATI ALTRIMENTI LO SCARTO
                    Dim _scuola As String = ""

                    ' The school level comes from the row's flags. When several are set the later
                    ' check wins, so EE overrides MM and MM overrides SS.
                    If dtADO_COD.Rows(iADO_COD).Item("scuoleSU") = True Then _scuola = "SS"
                    If dtADO_COD.Rows(iADO_COD).Item("scuoleMM") = True Then _scuola = "MM"
                    If dtADO_COD.Rows(iADO_COD).Item("scuoleEE") = True Then _scuola = "EE"

                    ' A row counts only if the publisher grid has a row with the same CODED and
                    ' that row's box for this school level is ticked. A matching row with the
                    ' level unticked is passed over and the search goes on.
                    For jEditor_Selected = 0 To dgvEditori.Rows.Count - 1

                        If dgvEditori.Rows(jEditor_Selected).Cells("CODED").Value.ToString().Trim = _newCoded.Trim Then

                            If dgvEditori.Rows(jEditor_Selected).Cells(_scuola).Value Then

                                isSelectedInEditors = True

                                Select Case _scuola

                                    Case "SS" : _scuoleSU = True
                                    Case "MM" : _scuoleMM = True
                                    Case "EE" : _scuoleEE = True

                                End Select

                                Exit For 'se trovata esce
                            Else
                                Continue For
                            End If


                        End If
                    Next

                    If isSelectedInEditors Then

                        ' When the Coded matches the previous row but this year has no summary row
                        ' for it yet, for example because the previous row was passed over, a new
                        ' row is still started.
                        If Not newCodedRitondano Then

                            If (_DtStatistiche Is Nothing) OrElse _DtStatistiche.Rows.Count = 0 Then
                                newCodedRitondano = True
                            Else

                                Dim dwFiltroCoded As DataView = _DtStatistiche.DefaultView
                                dwFiltroCoded.RowFilter = ""
                                dwFiltroCoded.RowFilter = "ANNO=" & CStr(XmlConfig.ConnectionString.AnnoSocialeGlobale - jAnno) & " and coded='" & _newCoded & "'"

                                If dwFiltroCoded.Count = 0 Then
                                    newCodedRitondano = True

                                End If

                            End If

                        End If

                        ' The new row starts at zero and is added to the table only after the sums
                        ' below.
                        If newCodedRitondano Then

                            newRw = _DtStatistiche.NewRow

                            newRw("ANNO") = XmlConfig.ConnectionString.AnnoSocialeGlobale - jAnno
                            newRw("Coded") = dtADO_COD.Rows(iADO_COD).Item("Coded")
                            newRw("TotAdozioni") = 0
                            newRw("ValAdoz") = 0
                            newRw("ValGenerale") = 0
                            newRw("TotAdozGenerale") = 0

                        End If

                        ' SOMMO ADOZIONI COMPLESSIVE E IMPORTO COMPLESSIVO BASTA RITORNARE UNA SOLA RIGA  
                        If (dvADO IsNot Nothing) AndAlso dvADO.Count > 0 Then

                            For iRwADO_COM = 0 To dvADO.Count - 1

                                newRw("ValGenerale") += dvADO(iRwADO_COM)("SommaValore")
                                newRw("TotAdozGenerale") += dvADO(iRwADO_COM)("conta")

                            Next

                        End If

                        ' LE INFORMAZIONI GENERALI LE SOMMO ALTRIMENTI LE PERDO RITORNANDO UN UNICO RECORD
                        newRw("TotAdozioni") += dtADO_COD.Rows(iADO_COD).Item("conta")
                        ' The publisher's own count and value add up across its consecutive rows.
                        ' For example, rows with conta 3 and 5 give TotAdozioni 8.
                        newRw("ValAdoz") += dtADO_COD.Rows(iADO_COD).Item("SommaValore")

                        ' SE E NUOVO EDITORE AGGIUNGO RIGA
                        If newCodedRitondano Then
                            _DtStatistiche.Rows.Add(newRw)
                        End If

                    End If

                Next

                Dim ValGenerale As Double = 0
                Dim TotAdozGenerale As Double = 0


                ' Year totals sum the all-publisher rows of each school level enabled in
                ' TipoScuola.AgenziaFlag. For example, with EE and MM enabled, EE rows worth 100
                ' and 50 plus an MM row worth 30 give ValGenerale 180.
                If (TipoScuola.AgenziaFlag.ScuoleEE) Then
                    dvADO.RowFilter = ""
                    dvADO.RowFilter = "ScuoleEE=1"

                    For iRwADO_EE = 0 To dvADO.Count - 1

                        ValGenerale += dvADO(iRwADO_EE)("SommaValore")
                        TotAdozGenerale += dvADO(iRwADO_EE)("conta")

                    Next

                End If

                If (TipoScuola.AgenziaFlag.ScuoleSU) Then
                    dvADO.RowFilter = ""
                    dvADO.RowFilter = "ScuoleSU=1"

                    For iRwADO_EE = 0 To dvADO.Count - 1

                        ValGenerale += dvADO(iRwADO_EE)("SommaValore")
                        TotAdozGenerale += dvADO(iRwADO_EE)("conta")

                    Next

                End If

                If (TipoScuola.AgenziaFlag.ScuoleMM) Then
                    dvADO.RowFilter = ""
                    dvADO.RowFilter = "ScuoleMM=1"

                    For iRwADO_EE = 0 To dvADO.Count - 1

                        ValGenerale += dvADO(iRwADO_EE)("SommaValore")
                        TotAdozGenerale += dvADO(iRwADO_EE)("conta")

                    Next

                End If

                'FORZO LA CREAZIONE DI UNA RIGA DI ACCOTEGGIO PER IL CASO IN CUI IL DATATABLE NON CONTENGA RIGHE
                'PER QUESTO PARTICOLARE EDITORE
                If _DtStatistiche.Rows.Count = 0 Then

                    ' The check above is on the whole table, so this placeholder with Coded -1
                    ' appears only when no pass so far has added any row. It gives the year a row
                    ' to carry its totals.
                    newRw = _DtStatistiche.NewRow

                    newRw("ANNO") = XmlConfig.ConnectionString.AnnoSocialeGlobale - jAnno
                    newRw("Coded") = -1
                    newRw("TotAdozioni") = 0
                    newRw("ValAdoz") = 0
                    newRw("ValGenerale") = 0
                    newRw("TotAdozGenerale") = 0

                    _DtStatistiche.Rows.Add(newRw)


                End If

                ' Every row of this pass's year gets the same market totals, replacing the partial
                ' sums above. Rows from other years are matched by Anno and left untouched.
                For iRowPunteggio = 0 To _DtStatistiche.Rows.Count - 1

                    If (_DtStatistiche.Rows(iRowPunteggio)("Anno") = XmlConfig.ConnectionString.AnnoSocialeGlobale - jAnno) Then

                        _DtStatistiche.Rows(iRowPunteggio)("ValGenerale") = ValGenerale
                        _DtStatistiche.Rows(iRowPunteggio)("TotAdozGenerale") = TotAdozGenerale

                    End If

                Next

            Next


        End If

        ' Header rows sit at 0, 2 and 4 and data rows at 1, 3 and 5. SettaSubIntestazione appends a
        ' row and then writes at iRigaStart, so these calls must keep this order.
        SettaSubIntestazione(0, 0, 4, CStr(XmlConfig.ConnectionString.AnnoSocialeGlobale), AnnoCorrenteHederStyle)
        ' The last argument is the year offset 0, 1 or 2, the same offset jAnno and the pie titles
        ' use for that year.
        AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 1, 0)
        CreaTortaAnno(_DtStatistiche, ArrayColonne, 0)

        SettaSubIntestazione(2, 0, 4, CStr(XmlConfig.ConnectionString.AnnoSocialeGlobale - 1), AnnoMenoUNOHederStyle)
        AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 3, 1)
        CreaTortaAnno(_DtStatistiche, ArrayColonne, 1)

        SettaSubIntestazione(4, 0, 4, CStr(XmlConfig.ConnectionString.AnnoSocialeGlobale - 2), AnnoMenoDUEHederStyle)
        AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 5, 2)
        CreaTortaAnno(_DtStatistiche, ArrayColonne, 2)

        ' This runs on every path that reaches the end of the routine, including when no publisher
        ' codes were selected.
        PopolaSleCodIsbn()

    End Sub


    ''' <summary>
    ''' Writes the header style and text into header row 0 at colIndex. DoEvents then processes
    ''' pending window messages, so the header paints at once, but clicks and other events may also
    ''' run before the method returns.
    ''' </summary>
    Private Sub SettaIntestazioneColonna(ByVal colIndex As Int32, ByVal Intestazione As String)

        With IGridTotali.Header.Cells(0, colIndex)
            .Style = IGColHdrStyle
            .Value = Intestazione
        End With

        System.Windows.Forms.Application.DoEvents()

    End Sub

#Region "COMUNI "

    ''' <summary>
    ''' The method appends a row before writing, so it adds one grid row on every call. It then
    ''' writes into row iRigaStart, so that row must exist once the new row has been appended.
    ''' </summary>
    Private Sub SettaSubIntestazione(ByVal iRigaStart As Int32, ByVal iColonnaStart As Int32,
                                   ByVal iColonnaSpan As Int32, ByVal subIntestazione As String,
                                   ByVal iStile As iGCellStyle)
        IGridTotali.Rows.Add()

        Dim strSubIntestazione As String = ""

        ' Every character is followed by a space, so "2024" becomes "2 0 2 4 " with a trailing
        ' space.
        For k = 0 To subIntestazione.Trim.Length - 1
            strSubIntestazione &= subIntestazione.Substring(k, 1) & " "
        Next

        With IGridTotali.Cells(iRigaStart, iColonnaStart)

            ' The header cell spans iColonnaSpan columns of the single row. The callers pass 4.
            .SpanCols = iColonnaSpan
            .SpanRows = 1

            .TextAlign = iGContentAlignment.MiddleCenter
            .Value = strSubIntestazione
            .Style = iStile
            .Font = New Drawing.Font("Verdana", 10, FontStyle.Bold)

        End With

    End Sub

#End Region

End Class
