' Builds a three-year adoption statistics comparison for this form, covering the current social
' year and the two years before it. For each year it builds a filter clause from the form's
' checkboxes, the province grid, the school code, the ISBN and the protocol date. It then asks the
' remote adoption service for per-publisher figures and for overall market figures. The results go
' into one row per year and publisher code in the shared _DtStatistiche table, which later drives
' header cells, data rows and pie charts. Text comparison mode makes string equality
' case-insensitive, including the publisher-code matching below.
Option Compare Text
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports DevComponents.DotNetBar
Imports CALRIRIA.DATABASE.Mapping
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports CALRIRIA.ObtaFen.CICLO_SCOLASTICO
Imports DevExpress.XtraEditors
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Mapping.UTENTE
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.ObtaFen.STATISTICHE_BILANCI
Imports DevExpress.XtraCharts
Imports CALRIRIA.DATABASE.Mapping.CALRIRIA
Imports CALRIRIA.BACKUP
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.ENTITA
Imports DevExpress.LookAndFeel

Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm


    ''' <summary>
    ''' Fills _DtStatistiche for year offsets 0, 1 and 2, then draws each year in turn. Any failure
    ''' path exits before drawing, so charts and grid keep whatever they showed before.
    ''' </summary>
    Private Sub InseririsciIntestazioneHeader(ByVal iCodEd As Integer)
        ' Empties the previous results so each run accumulates from a clean table. A table that is
        ' Nothing is left as it is.
        If Not _DtStatistiche Is Nothing AndAlso _DtStatistiche.Rows.Count > 0 Then _DtStatistiche.Rows.Clear()

        ' The server check comes before any form state is touched. If the server is unreachable,
        ' the method returns after only clearing the statistics rows.
        If OVHServer.Raggiungibile() = False Then
            CalririaMessageBox.ShowAllarme("ATTENZIONE", " INTERNET ASSENTE O SERVER REMOTO NON RAGGIUNGIBILE")
            Return
        End If
        ' Resets the selected provinces and the protocol-date text so they are rebuilt from the
        ' current form state on every run.
        _IdProvinceSelezionate = Nothing
        _instrDataProt = ""

        Dim iCountProv As Integer = 0
        ' Grows the array by one slot for each checked grid row. For example, with rows 0 and 3
        ' checked it ends as two elements holding their idProvincia values. With nothing checked
        ' the field stays Nothing.
        For Ip = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(Ip).Cells("SEL").Value = True Then
                iCountProv += 1
                ReDim Preserve _IdProvinceSelezionate(iCountProv - 1)
                _IdProvinceSelezionate(iCountProv - 1) = CInt(IGridProvince.Rows(Ip).Cells("idProvincia").Value)
            End If
        Next


        IGridTotali.DefaultCol.Width = 85
        IGridTotali.DefaultCol.CellStyle.Font = New Font(IGridTotali.Font, FontStyle.Bold)

        ' Creates one title per pie chart, labelled with the current year and the two before it.
        ' With year Y the titles read Y, Y-1 and Y-2.
        Dim Title_Anno_Corrente As New ChartTitle
        Dim Title_Anno_Precedente As New ChartTitle
        Dim Title_Anno_UltimoAnno As New ChartTitle


        Title_Anno_Corrente.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title_Anno_Corrente.Indent = 3
        Title_Anno_Corrente.Text = XmlConfig.ConnectionString.AnnoSocialeGlobale
        Title_Anno_Corrente.TextColor = Color.DarkGreen
        Title_Anno_Precedente.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title_Anno_Precedente.Indent = 3
        Title_Anno_Precedente.Text = (XmlConfig.ConnectionString.AnnoSocialeGlobale - 1).ToString
        Title_Anno_Precedente.TextColor = Color.DarkBlue
        Title_Anno_UltimoAnno.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title_Anno_UltimoAnno.Indent = 3
        Title_Anno_UltimoAnno.Text = (XmlConfig.ConnectionString.AnnoSocialeGlobale - 2).ToString
        Title_Anno_UltimoAnno.TextColor = Color.DarkOrange
        ' Titles are cleared before adding so that repeated runs do not stack duplicate titles on
        ' each chart.
        Chart_Pie_Attuale.Titles.Clear()
        Chart_Pie_Precedente.Titles.Clear()
        Chart_Pie_UltimoAnno.Titles.Clear()
        Chart_Pie_Attuale.Titles.Add(Title_Anno_Corrente)
        Chart_Pie_Precedente.Titles.Add(Title_Anno_Precedente)
        Chart_Pie_UltimoAnno.Titles.Add(Title_Anno_UltimoAnno)


        Dim OVHAdozioni As New DATABASE.Mapping.OVH.ServiziEditoriali.Adozioni
        Dim dt As DataTable
        Dim dt_CONCORRENZA As DataTable
        Dim dr As DataRow = Nothing

        ' Every service call below reports failure through this shared string, so it is reset
        ' before each call that is then checked.
        Errori._GenericError = ""

        ' All data loading depends on at least one selected publisher code. Without one, the loop
        ' is skipped and the drawing calls at the end work on an empty table.
        If _CodiciEditoriSelezionati.Trim.Length > 0 Then
            ' Collapses doubled commas left in the publisher list, so the later IN clause has no
            ' empty entries.
            _CodiciEditoriSelezionati = _CodiciEditoriSelezionati.Replace(",,", ",")
            ' i is the year offset, where 0 is the current year, 1 the previous one and 2 the one
            ' before that. Every filter is rebuilt from scratch in each pass.
            For i As Integer = 0 To 2

                Dim strFa As String = ""
                Dim strCe As String = ""
                Dim strProv As String = ""
                ' Collects the names of the checked provinces as a comma-separated string. The
                ' trailing comma is removed just after the loop.
                For Ip = 0 To IGridProvince.Rows.Count - 1
                    If IGridProvince.Rows(Ip).Cells("SEL").Value = True Then
                        strProv = strProv & IGridProvince.Rows(Ip).Cells("NomeProvincia").Value & ","
                    End If
                Next
                If strProv.Trim.Length > 0 Then strProv = strProv.Trim.Substring(0, strProv.Trim.Length - 1)


                ' strFa is the WHERE-style clause for the publisher query. Setting it to a single
                ' space adds no condition, because the later Trim.Length checks still see it as
                ' empty and add no leading AND.
                If CK_TA_TUTTI.Checked Then
                    strFa = " "
                End If
                ' Restricts to start-of-cycle adoptions, optionally combined with the new-adoption
                ' flag inside parentheses.
                If CK_TA_INIZIOCICLO.Checked Then
                    If (CK_TA_INIZIOCICLO_SOLO_NAD.Checked) Then
                        If strFa.Trim.Length > 0 Then strFa += " AND "
                        strFa = " (inizioCiclo = 1 AND NuovaAdozione='S')"
                    Else
                        If strFa.Trim.Length > 0 Then strFa += " AND "
                        strFa = " inizioCiclo = 1 "
                    End If
                End If
                ' Each further option adds its condition to the clause, joined by AND when the
                ' clause already holds text.
                If CK_TA_NONINPOSSESSO.Checked Then
                    If strFa.Trim.Length > 0 Then strFa += " AND "
                    strFa += " DaAcquistare='S'"
                End If
                If CK_TA_NUOVAADOZIONE.Checked Then
                    If strFa.Trim.Length > 0 Then strFa += " AND "
                    strFa += " NuovaAdozione='S'"
                End If

                ' The exclude-all box decides which side is kept: Privata=0 rows, or every row
                ' whose Privata is not 0.
                If ck_PA_Paritarie.Checked Then
                    If strFa.Trim.Length > 0 Then strFa += " AND "
                    If (Ck_Escludi_Tutti_Paritarie.Checked) Then
                        strFa += " Privata=0"
                    Else
                        strFa += " not Privata=0"
                    End If
                End If
                ' isnull maps NULL to an empty string, so rows with no value count as not
                ' recommended in both branches.
                If ck_PA_Consigliati.Checked Then
                    If strFa.Trim.Length > 0 Then strFa += " AND "
                    If (Ck_Escludi_Tutti_Consigliati.Checked) Then
                        strFa += " len(isnull(consigliato,''))=0"
                    Else
                        strFa += " len(isnull(consigliato,''))>0"
                    End If
                End If
                ' Builds a NOT IN list of disciplines. With both boxes checked the list reads
                ' 'SCIENZE MOTORIE E SPORTIVE','RELIGIONE','RELIGIONE CATTOLICA' once the trailing
                ' comma is trimmed and the parenthesis is closed.
                If ck_PA_Motorie.Checked Or ck_PA_Religione.Checked Then
                    If strFa.Trim.Length > 0 Then strFa += " AND "
                    strFa += " Disciplina not in ("
                    Dim strMateria As String = ""
                    If ck_PA_Motorie.Checked Then
                        strMateria = strMateria & "'SCIENZE MOTORIE E SPORTIVE',"
                    End If
                    If ck_PA_Religione.Checked Then
                        strMateria = strMateria & "'RELIGIONE','RELIGIONE CATTOLICA',"
                    End If
                    If strMateria.Trim.Length > 0 AndAlso strMateria.EndsWith(",") Then strMateria = strMateria.Substring(0, strMateria.Trim.Length - 1)
                    strFa = strFa & strMateria & ")"
                    If strMateria.Trim.Length > 0 Then strMateria = strMateria & " AND "

                End If
                ' Drops every discipline whose name contains DIZIONARI anywhere.
                If ck_PA_Dizionari.Checked Then
                    If strFa.Trim.Length > 0 Then strFa += " AND "
                    If ck_PA_Dizionari.Checked Then
                        strFa += "  not  Disciplina like   '%DIZIONARI%'"
                    End If
                End If

                ' Splits rows by whether the VAT rate column equals '22'. The exclude-all box
                ' keeps the rows where it differs.
                If Ck_PA_Digitali.Checked Then
                    If strFa.Trim.Length > 0 Then strFa += " AND "
                    If (Ck_Escludi_Tutti_Digitali.Checked) Then
                        strFa += " GALTADEX_CNF_STATISTICHE_ADOZIONALI.AliquotaIva<>'22'"
                    Else
                        strFa += "  GALTADEX_CNF_STATISTICHE_ADOZIONALI.AliquotaIva='22'"
                    End If
                End If
                Dim strCodScuola As String = ""

                ' Quotes the typed school code and doubles any single quote, so the code can go
                ' into an IN list literally.
                If txtCodScuola.Text.Trim.Length > 0 Then
                    strCodScuola = "'" & txtCodScuola.Text.Trim.Replace("'", "''") & "'"
                End If

                Dim strCodScuolaZonario As String = ""
                Dim strCodScuolaCeZonario As String = ""

                ' The subagent's zone list is used only when a subagent is selected and no school
                ' code was typed. A typed code takes priority.
                If _IdSubAgenteSelezionato > 0 AndAlso strCodScuola.Trim.Length = 0 Then

                    ' Loads the zone data for the current social year, then narrows the shared
                    ' view to the selected subagent. The filter is cleared first so no earlier
                    ' filter carries over.
                    CARICAMENTODATI.Zonario.CaricaDatiTutti(STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale)

                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
                    InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato


                    ' With no zones for the subagent, the method closes the wait form, shows an
                    ' info message, resets _inLoading and exits without drawing anything.
                    If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                        If (WaitManager.IsSplashFormVisible) Then
                            WaitManager.CloseWaitForm()
                        End If

                        CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "OK", "L'agente <b>" & Me.SLE_SubAgente.Text & "</b> Non ha nessuno zonario associato", Interfacce.Messaggio.Tipo.Info)
                        _inLoading = False
                        Exit Sub
                    End If

                    ' With agent management on, two lists are built. strCodScuolaZonario holds
                    ' codes returned by the service and goes to every service call.
                    ' strCodScuolaCeZonario holds the zone view's codes and only narrows the
                    ' market clause. Otherwise the zone codes become the school filter itself.
                    If InfoAzienda._DatiAziendali.GestioneAgenti = 1 Then

                        Dim objZonarioAgente As New DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti
                        Dim IdSubAgenteFiltrato As Integer = -1
                        If _IdSubAgenteSelezionato > 0 Then
                            IdSubAgenteFiltrato = _IdSubAgenteSelezionato
                        End If

                        Errori._GenericError = ""
                        ' A reported error or a Nothing result stops the whole method after
                        ' showing the error text.
                        Dim dtCodMeccanografico = objZonarioAgente._GetCodiciMeccanograficiCOncatCodEd(_IdSubAgenteSelezionato, Errori._GenericError)
                        If Errori._GenericError.Trim.Length > 0 OrElse dtCodMeccanografico Is Nothing Then
                            If (WaitManager.IsSplashFormVisible) Then
                                WaitManager.CloseWaitForm()
                            End If
                            MessageBox.Show(Errori._GenericError, "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If

                        ' Builds a quoted, comma-separated list, for example 'A','B', and then
                        ' drops the final comma.
                        For n = 0 To dtCodMeccanografico.Rows.Count - 1
                            strCodScuolaZonario = strCodScuolaZonario & "'" & dtCodMeccanografico.Rows(n)("codiceZonario") & "',"
                        Next
                        If strCodScuolaZonario.Trim.Length > 0 Then strCodScuolaZonario = strCodScuolaZonario.Substring(0, strCodScuolaZonario.Trim.Length - 1)
                        For n = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                            strCodScuolaCeZonario = strCodScuolaCeZonario & "'" & InfoDataTable.DATI.Zonario._DwZonario(n)("CODmeccanografico").ToString & "',"
                        Next
                        ' The zone view has at least one row here, because of the earlier Count
                        ' check, so there is always a trailing comma to remove.
                        strCodScuolaCeZonario = strCodScuolaCeZonario.Substring(0, strCodScuolaCeZonario.Trim.Length - 1)
                    Else
                        For n = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                            strCodScuola = strCodScuola & "'" & InfoDataTable.DATI.Zonario._DwZonario(n)("CODmeccanografico").ToString & "',"
                        Next
                        strCodScuola = strCodScuola.Substring(0, strCodScuola.Trim.Length - 1)

                    End If
                End If


                ' strCe becomes a full copy of the publisher clause plus the school filter. For
                ' example, " NuovaAdozione='S'" becomes " NuovaAdozione='S' AND ...codscuola in
                ' ('X')" in both clauses.
                If strCodScuola.Trim.Length > 0 Then
                    If strFa.Trim.Length > 0 Then strFa += " AND "
                    If strCe.Trim.Length > 0 Then strCe += " AND "
                    strFa = strFa & " GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola in (" & strCodScuola & ")"
                    strCe = strFa

                End If
                ' Adds the zone school codes only to the market clause.
                If strCodScuolaCeZonario.Trim.Length > 0 Then
                    If strCe.Trim.Length > 0 Then strFa += " AND "
                    strCe = strCe & " codscuola in (" & strCodScuolaCeZonario & ")"
                End If

                ' The ISBN filter is applied to both clauses, but only when the text contains no
                ' hyphen.
                If (Not SLE_iSBN.EditValue Is Nothing) AndAlso SLE_iSBN.Text.Trim.Length > 0 AndAlso Not SLE_iSBN.Text.Contains("-") Then
                    If strFa.Trim.Length > 0 Then strFa += " AND "
                    If strCe.Trim.Length > 0 Then strCe += " AND "
                    strFa = strFa & " codisbn='" & SLE_iSBN.Text.Replace("'", "''") & "'"
                    strCe = strCe & " codisbn='" & SLE_iSBN.Text.Replace("'", "''") & "'"

                End If
                Dim strDataProt As String = ""

                Dim arDataProt() As String = Nothing
                ' The protocol date must split into at least three parts on '/'. Otherwise the
                ' user is warned and the method exits.
                If txtDataProt.Text.Trim.Length > 0 Then
                    arDataProt = txtDataProt.Text.Split("/")
                    If arDataProt.Length < 3 Then
                        If (WaitManager.IsSplashFormVisible) Then
                            WaitManager.CloseWaitForm()
                        End If
                        MessageBox.Show("Data Protocollo non valida (gg/mm/aaaa)", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    '  I mesi vanno sostituiti 05=may   06=jun    07=jul    08=aug   09=sep   10=oct   11=nov    12=dec
                    Select Case arDataProt(1)
                        Case "05"
                            strDataProt = "May "
                        Case "06"
                            strDataProt = "Jun "
                        Case "07"
                            strDataProt = "jul "
                        Case "08"
                            strDataProt = "aug "
                        Case "09"
                            strDataProt = "sep "
                        Case "10"
                            strDataProt = "oct "
                        Case "11"
                            strDataProt = "nov "
                        Case "12"
                            strDataProt = "dec "
                    End Select

                    ' A leading zero on the day is dropped and replaced by an extra space. So
                    ' 07/06/yyyy gives "Jun  7 yyyy", while 15/06/yyyy gives "Jun 15 yyyy".
                    If arDataProt(0).Trim.StartsWith("0") Then
                        strDataProt = strDataProt & " " & arDataProt(0).Substring(1, 1) & " " & arDataProt(2)
                    Else
                        strDataProt = strDataProt & arDataProt(0) & " " & arDataProt(2)

                    End If

                End If

                Errori._GenericError = ""

                ' Removes a leading or trailing comma from the publisher list so it can be placed
                ' directly inside an IN (...) clause.
                If _CodiciEditoriSelezionati.EndsWith(",") Then
                    _CodiciEditoriSelezionati = _CodiciEditoriSelezionati.Substring(0, _CodiciEditoriSelezionati.Trim.Length - 1)
                End If
                If _CodiciEditoriSelezionati.StartsWith(",") Then
                    _CodiciEditoriSelezionati = _CodiciEditoriSelezionati.Substring(1, _CodiciEditoriSelezionati.Trim.Length - 1)
                End If

                Dim arCodProvSelezionate() As Integer = Nothing
                Dim iCodeProv As Integer = 0
                ' Keeps only the selected provinces that have at least one row for a selected
                ' publisher. For example, if provinces 10 and 20 are selected and only 20 matches,
                ' the array is {20}. With no provinces selected the loop does not run and the
                ' array stays Nothing.
                For k = 0 To If(_IdProvinceSelezionate Is Nothing, 0, _IdProvinceSelezionate.Count) - 1

                    _DwProvinceCompletoSwap.RowFilter = ""
                    _DwProvinceCompletoSwap.RowFilter = "idProvincia=" & _IdProvinceSelezionate(k) & " and CodEd in (" & _CodiciEditoriSelezionati & ")"
                    If _DwProvinceCompletoSwap.Count > 0 Then
                        iCodeProv += 1
                        ReDim Preserve arCodProvSelezionate(iCodeProv - 1)
                        arCodProvSelezionate(iCodeProv - 1) = _IdProvinceSelezionate(k)
                    End If

                Next

                'PASSO LE PROVINCE , SE HO SELEZIONATO ALCUNE PROVINCE ALTRIMENTI L'ISOLA 
                Dim strTitoloChart As String = " Calcolo Statistiche per Anno " & (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i) & " ("
                ' The mode is read from the button's back colour: the Success fill colour means
                ' market, anything else means competition. The text only feeds the wait-form
                ' caption.
                If SB_MANDATI.Appearance.BackColor = DXSkinColors.FillColors.Success Then
                    strTitoloChart = strTitoloChart & "Mercato)"
                Else
                    strTitoloChart = strTitoloChart & "Concorrenza)"
                End If
                If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormCaption(strTitoloChart)

                ' In competition mode with publisher adoptions checked, the query receives all
                ' selected provinces and the _instrDataProt field. The other branch passes the
                ' filtered province array and a local date string.
                If Ck_AdoEditore.Checked AndAlso _GruppoTipoStampaMANDATI_CONCORRENZA = "MOD_CONCORRENZA" Then
                    _instrDataProt = ""
                    If txtDataProt.Text.Trim.Length > 0 Then
                        If Not arDataProt Is Nothing AndAlso arDataProt.Length > 0 Then
                            ' The protocol date is passed only when its year part equals the year
                            ' of this pass. For example, a date in year Y-1 affects only the pass
                            ' with i = 1.
                            If (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i).ToString().Trim = arDataProt(2).Trim Then
                                _instrDataProt = strDataProt

                            End If
                        End If
                    End If
                    dt = OVHAdozioni._getStatisticheAdozionali_NEW(strFa, _IdProvinceSelezionate, _CodiciEditoriSelezionati, (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i), _instrDataProt, strCodScuolaZonario, InfoUtente.FlagConnessioneRemotaTest, "", "", Errori._GenericError)
                Else
                    Dim instrDataProt As String = ""

                    If txtDataProt.Text.Trim.Length > 0 Then
                        If Not arDataProt Is Nothing AndAlso arDataProt.Length > 0 Then
                            If (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i).ToString().Trim = arDataProt(2).Trim Then
                                instrDataProt = strDataProt

                            End If
                        End If
                    End If


                    Errori._GenericError = ""
                    Dim _CodAreaEditoriale As String = ""
                    ' In the agency's own-adoptions view, the company name from the print header
                    ' is passed as the area argument.
                    If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA" Then
                        _CodAreaEditoriale = STRUTTURE.InfoAzienda.Azienda.IntestazioneStampa.RagioneSociale
                    End If

                    dt = OVHAdozioni._getStatisticheAdozionali_NEW(strFa, arCodProvSelezionate, _CodiciEditoriSelezionati, (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i), instrDataProt, strCodScuolaZonario, InfoUtente.FlagConnessioneRemotaTest, "", _CodAreaEditoriale, Errori._GenericError)

                    If Not String.IsNullOrEmpty(Me.SLE_iSBN.EditValue) AndAlso i = 0 Then

                    End If


                    ' On error this branch shows the clauses for inspection and reopens the wait
                    ' form. The shared error string is left set, so the general check below still
                    ' exits.
                    If Errori._GenericError.Trim.Length > 0 Then
                        If (WaitManager.IsSplashFormVisible) Then
                            WaitManager.CloseWaitForm()
                        End If
                        System.Windows.Forms.MessageBox.Show("fa: " & strFa & vbCrLf & "ce: " & _CodiciEditoriSelezionati)
                        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()

                    End If
                End If

                ' Replaces any error text containing this marker with a generic message before it
                ' is shown.
                If Errori._GenericError.Contains("mxm101") Then
                    Errori._GenericError = "Errore : "
                End If
                ' Any error stops the method. Rows already added for earlier years stay in
                ' _DtStatistiche, but nothing is drawn.
                If Errori._GenericError.Trim.Length > 0 Then

                    If (WaitManager.IsSplashFormVisible) Then
                        WaitManager.CloseWaitForm()
                    End If
                    MessageBox.Show(Errori._GenericError & vbCrLf & strFa & "(" & Me.Ck_AdoEditore.Text & ")", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If


                Errori._GenericError = ""

                Dim _CodAreaEditoriale1 As String = ""
                If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWAGENZIA" Then
                    _CodAreaEditoriale1 = STRUTTURE.InfoAzienda.Azienda.IntestazioneStampa.RagioneSociale
                End If

                ' The market query uses strCe, all selected provinces, an empty publisher list and
                ' no protocol date. That yields totals across every publisher, which become the
                ' denominator figures in each row.
                dt_CONCORRENZA = OVHAdozioni._getStatisticheAdozionali_NEW(strCe, _IdProvinceSelezionate, "", (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i), "", strCodScuolaZonario, InfoUtente.FlagConnessioneRemotaTest, "", _CodAreaEditoriale1, Errori._GenericError)

                If Errori._GenericError.Trim.Length > 0 Then
                    If (WaitManager.IsSplashFormVisible) Then
                        WaitManager.CloseWaitForm()
                    End If
                    MessageBox.Show(Errori._GenericError & vbCrLf & Errori._GenericError, "Attenzione concorrenza", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
                ' One view over the market rows is reused, with a different school-order filter
                ' applied each time.
                Dim dvConcorrenza = dt_CONCORRENZA.AsDataView

                dvConcorrenza.RowFilter = ""
                Dim CodedOld As String = ""
                Dim blnSuperiori As Boolean = False
                Dim blnMedie As Boolean = False
                Dim blnElementari As Boolean = False

                Dim dvMiaAdozione As DataView = dt.AsDataView

                ' Sorting puts rows of the same publisher or group next to each other. Change
                ' detection below compares each row only with the one before it.
                If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW" Then
                    dvMiaAdozione.Sort = "RAGGEDI, CodEd"
                Else
                    dvMiaAdozione.Sort = "CodEd"
                End If
                dt = dvMiaAdozione.ToTable

                If dt.Rows.Count > 0 Then
                    For r = 0 To dt.Rows.Count - 1
                        Dim CambiaRiga As Boolean = False
                        Dim InAdozione As Boolean = False
                        Dim sCodEd = ""
                        If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW" Then
                            ' In the per-group view the key is the grouping code, falling back to
                            ' Coded when the grouping code is null or empty.
                            If dt.Rows(r).Item("RAGGEDI") Is DBNull.Value OrElse String.IsNullOrEmpty(dt.Rows(r).Item("RAGGEDI")) Then
                                sCodEd = dt.Rows(r).Item("Coded")
                            Else
                                sCodEd = dt.Rows(r).Item("RAGGEDI")
                            End If
                        Else
                            sCodEd = dt.Rows(r).Item("Coded")
                        End If

                        ' A new statistics row is needed when the key differs from the previous
                        ' row's key, compared case-insensitively.
                        If sCodEd.Trim <> CodedOld.Trim Then
                            CambiaRiga = True
                        Else
                            CambiaRiga = False
                        End If
                        CodedOld = sCodEd



                        ' When several school flags are true, the last assignment wins, so EE
                        ' beats MM and MM beats SS.
                        Dim Ordine_Cnf As String = ""
                        If dt.Rows(r).Item("scuoleSU") = True Then
                            Ordine_Cnf = "SS"
                        End If
                        If dt.Rows(r).Item("scuoleMM") = True Then
                            Ordine_Cnf = "MM"
                        End If
                        If dt.Rows(r).Item("scuoleEE") = True Then
                            Ordine_Cnf = "EE"
                        End If

                        ' The agency's own-adoptions view keeps every row. Other views keep a row
                        ' only if its publisher appears in dgvEditori with the cell for that
                        ' school order ticked.
                        If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA" Then
                            InAdozione = True
                        Else

                            For k = 0 To dgvEditori.Rows.Count - 1
                                Dim _CodedL As String = ""

                                If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW" Then
                                    _CodedL = dgvEditori.Rows(k).Cells("CodRaggruppato").Value.ToString.Trim
                                Else
                                    _CodedL = dgvEditori.Rows(k).Cells("CODED").Value.ToString.Trim
                                End If
                                If _CodedL = sCodEd.Trim Then
                                    If dgvEditori.Rows(k).Cells(Ordine_Cnf).Value Then

                                        InAdozione = True

                                        Select Case Ordine_Cnf
                                            Case "SS" : blnSuperiori = True
                                            Case "MM" : blnMedie = True
                                            Case "EE" : blnElementari = True
                                        End Select
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                        '-----------------------------------------------------------------------------
                        If InAdozione Then
                            Dim dvAdozione As DataView
                            ' A repeated key reuses dr only if a row for this year and code is
                            ' already in the table. For example, if the previous row with the same
                            ' code was not ticked, nothing was added for it, so a new row is
                            ' started.
                            If (CambiaRiga = False) Then
                                If _DtStatistiche Is Nothing OrElse _DtStatistiche.Rows.Count = 0 Then
                                    CambiaRiga = True
                                Else
                                    dvAdozione = _DtStatistiche.AsDataView
                                    dvAdozione.RowFilter = ""
                                    dvAdozione.RowFilter = "ANNO=" & (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i) & " and coded='" & sCodEd & "'"
                                    If dvAdozione.Count = 0 Then
                                        CambiaRiga = True
                                    End If
                                End If
                            End If
                            If CambiaRiga Then
                                ' New rows start with every counter at zero, so the additions
                                ' below give correct totals.
                                dr = _DtStatistiche.NewRow
                                dr("ANNO") = (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i)
                                dr("Coded") = sCodEd
                                dr("TotAdozioni") = 0
                                dr("ValAdoz") = 0
                                dr("ValGenerale") = 0
                                dr("TotAdozGenerale") = 0
                            End If


                            ' Adds the row's count and value to the current statistics row. For an
                            ' existing row this updates the row already in the table in place.
                            dr("TotAdozioni") += dt.Rows(r).Item("conta")
                            dr("ValAdoz") += dt.Rows(r).Item("SommaValore")
                            ' Market totals are computed once per new row. They sum every market
                            ' row for each school order enabled by both the agency flag and the
                            ' form selection, so every publisher row of the same year gets the
                            ' same totals.
                            If CambiaRiga Then

                                Dim ValGenerale As Double = 0
                                Dim TotGenerale As Double = 0
                                ' For example, with EE and MM enabled, EE market rows summing
                                ' value 100 and count 4 and MM rows summing 50 and 2 give
                                ' ValGenerale 150 and TotAdozGenerale 6.
                                If CALRIRIA.STRUTTURE.TipoScuola.AgenziaFlag.ScuoleEE And _FlagSelEE Then
                                    dvConcorrenza.RowFilter = ""
                                    dvConcorrenza.RowFilter = "ScuoleEE=1"
                                    For a = 0 To dvConcorrenza.Count - 1

                                        ValGenerale += dvConcorrenza.Item(a)("SommaValore")
                                        TotGenerale += dvConcorrenza.Item(a)("conta")
                                    Next
                                End If

                                If CALRIRIA.STRUTTURE.TipoScuola.AgenziaFlag.ScuoleSU And _FlagSelSU Then
                                    dvConcorrenza.RowFilter = ""
                                    dvConcorrenza.RowFilter = "ScuoleSU=1"
                                    For a = 0 To dvConcorrenza.Count - 1

                                        ValGenerale += dvConcorrenza.Item(a)("SommaValore")
                                        TotGenerale += dvConcorrenza.Item(a)("conta")
                                    Next

                                End If

                                If CALRIRIA.STRUTTURE.TipoScuola.AgenziaFlag.ScuoleMM And _FlagSelMM Then
                                    dvConcorrenza.RowFilter = ""
                                    dvConcorrenza.RowFilter = "ScuoleMM=1"
                                    For a = 0 To dvConcorrenza.Count - 1

                                        ValGenerale += dvConcorrenza.Item(a)("SommaValore")
                                        TotGenerale += dvConcorrenza.Item(a)("conta")
                                    Next

                                End If

                                dr("ValGenerale") = ValGenerale
                                dr("TotAdozGenerale") = TotGenerale
                                _DtStatistiche.Rows.Add(dr)

                            End If

                        End If

                    Next

                Else

                    ' When the publisher query returns no rows, a placeholder row with Coded -1
                    ' still carries the year's real market totals, so the overall figures remain
                    ' visible.
                    dr = _DtStatistiche.NewRow
                    dr("ANNO") = (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i)
                    dr("Coded") = -1
                    dr("TotAdozioni") = 0
                    dr("ValAdoz") = 0

                    Dim ValGenerale As Double = 0
                    Dim TotGenerale As Double = 0
                    If CALRIRIA.STRUTTURE.TipoScuola.AgenziaFlag.ScuoleEE And _FlagSelEE Then
                        dvConcorrenza.RowFilter = ""
                        dvConcorrenza.RowFilter = "ScuoleEE=1"
                        For a = 0 To dvConcorrenza.Count - 1

                            ValGenerale += dvConcorrenza.Item(a)("SommaValore")
                            TotGenerale += dvConcorrenza.Item(a)("conta")
                        Next
                    End If

                    If CALRIRIA.STRUTTURE.TipoScuola.AgenziaFlag.ScuoleSU And _FlagSelSU Then
                        dvConcorrenza.RowFilter = ""
                        dvConcorrenza.RowFilter = "ScuoleSU=1"
                        For a = 0 To dvConcorrenza.Count - 1

                            ValGenerale += dvConcorrenza.Item(a)("SommaValore")
                            TotGenerale += dvConcorrenza.Item(a)("conta")
                        Next

                    End If

                    If CALRIRIA.STRUTTURE.TipoScuola.AgenziaFlag.ScuoleMM And _FlagSelMM Then
                        dvConcorrenza.RowFilter = ""
                        dvConcorrenza.RowFilter = "ScuoleMM=1"
                        For a = 0 To dvConcorrenza.Count - 1

                            ValGenerale += dvConcorrenza.Item(a)("SommaValore")
                            TotGenerale += dvConcorrenza.Item(a)("conta")
                        Next

                    End If
                    dr("ValGenerale") = ValGenerale
                    dr("TotAdozGenerale") = TotGenerale
                    _DtStatistiche.Rows.Add(dr)

                End If

                ' Adds a zeroed placeholder only when the whole table is still empty. In the
                ' passes for earlier years it does not fire if a previous pass already added rows.
                If _DtStatistiche.Rows.Count = 0 Then
                    dr = _DtStatistiche.NewRow
                    dr("ANNO") = (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - i)
                    dr("Coded") = -1
                    dr("TotAdozioni") = 0
                    dr("ValAdoz") = 0
                    dr("ValGenerale") = 0
                    dr("TotAdozGenerale") = 0
                    _DtStatistiche.Rows.Add(dr)

                End If

            Next


        End If

        ' Drawing runs once per year, in the order 0, 1, 2. The first numeric arguments step by
        ' two per year (0, 2, 4 and 1, 3, 5), and the last argument of AggiungiRigaDatiAnno and
        ' CreaTortaAnno is the same year offset as i in the loop.
        Dim strTitoloChartCreazioneGrafico As String = " Creazione Grafico per Anno " & (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale) & " ("
        If SB_MANDATI.Appearance.BackColor = DXSkinColors.FillColors.Success Then
            strTitoloChartCreazioneGrafico = strTitoloChartCreazioneGrafico & "Mercato)"
        Else
            strTitoloChartCreazioneGrafico = strTitoloChartCreazioneGrafico & "Concorrenza)"
        End If
        If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormCaption(strTitoloChartCreazioneGrafico)

        SettaSubInstazione(0, 0, 4, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, AnnoCorrenteHederStyle)
        AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 1, 0)
        CreaTortaAnno(_DtStatistiche, ArrayColonne, 0)


        strTitoloChartCreazioneGrafico = " Creazione Grafico per Anno " & (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 1) & " ("
        If SB_MANDATI.Appearance.BackColor = DXSkinColors.FillColors.Success Then
            strTitoloChartCreazioneGrafico = strTitoloChartCreazioneGrafico & "Mercato)"
        Else
            strTitoloChartCreazioneGrafico = strTitoloChartCreazioneGrafico & "Concorrenza)"
        End If
        If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormCaption(strTitoloChartCreazioneGrafico)

        ' Same sequence for the previous year, using offset 1 and its own header style.
        SettaSubInstazione(2, 0, 4, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 1, AnnoMenoUNOHederStyle)
        AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 3, 1)
        CreaTortaAnno(_DtStatistiche, ArrayColonne, 1)
        strTitoloChartCreazioneGrafico = " Creazione Grafico per Anno " & (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 2) & " ("
        If SB_MANDATI.Appearance.BackColor = DXSkinColors.FillColors.Success Then
            strTitoloChartCreazioneGrafico = strTitoloChartCreazioneGrafico & "Mercato)"
        Else
            strTitoloChartCreazioneGrafico = strTitoloChartCreazioneGrafico & "Concorrenza)"
        End If
        If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormCaption(strTitoloChartCreazioneGrafico)

        ' Same sequence for two years back, using offset 2 and its own header style.
        SettaSubInstazione(4, 0, 4, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 2, AnnoMenoDUEHederStyle)
        AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 5, 2)
        CreaTortaAnno(_DtStatistiche, ArrayColonne, 2)


    End Sub

End Class
