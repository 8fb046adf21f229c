' Builds the rows for a static adoption print, filtered either by the selected publishers or by
' the selected subjects, and opens them in a print preview. GetDataTableAvviaStampaEditore builds
' two filters from the form's controls. One uses table-qualified column names and goes to a
' database query when no cached adoption table exists. The other is a DataView RowFilter over the
' cached table. The result is then de-duplicated, given student counts, header text and year, and
' trimmed of rows that a publisher's school-type flags exclude. avviaStampaXEditore calls it,
' picks the report name and shows the preview; the wait form is opened and closed across both
' methods. Option Compare Text makes the = and <> string comparisons below case-insensitive.
Option Compare Text

Imports System.Drawing
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports ExcelDataReader
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATI
Imports CALRIRIA.ENTITA
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.ORDINI
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.Listini
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI.LayOutGriglieForm
Imports CALRIRIA.STRUTTURE.Statistiche
Imports CALRIRIA.UTILITY
Imports CALRIRIA.UTILITY.MESSAGE
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.COSTANTI.Interfacce
Imports System.Data.SqlClient
Imports CALRIRIA.STRUTTURE.InfoDataTable.RIGHE
Imports System.Windows.Forms
Imports DevExpress.XtraSplashScreen


Partial Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Dichiarazioni"

#End Region


#Region "AvviaStampe"
    ''' <summary>
    ''' Returns the finished print table, or Nothing after showing a message when a required
    ''' selection is missing, the date is malformed, a data call reports an error or no adoption
    ''' matches. iFlagtotali skips the per-school student count and the province narrowing of the
    ''' school map. iFlagEsportazione keeps the sub-agent columns.
    ''' </summary>
    Private Function GetDataTableAvviaStampaEditore(iFlagtotali As Boolean, iFlagEsportazione As Boolean) As DataTable

        ' The wait text names the mode from whichever grid is visible, so publisher mode and
        ' subject mode share one code path.
        Dim MsgWait As String = "Caricamento Dati Stampa Elenco "
        If dgvEditori.Visible = True Then
            MsgWait = MsgWait & "Editori"
        Else
            MsgWait = MsgWait & "Materie"
        End If

        If iFlagtotali = True Then
            MsgWait = MsgWait & " (Totali) in Corso"
        Else
            MsgWait = MsgWait & " in Corso"
        End If

        ' The wait form is only opened if it is not already showing, so this method can be reached
        ' while the caller already displays it.
        If WaitManager.IsSplashFormVisible = False Then
            WaitManager.ShowWaitForm()
            WaitForm.SetCaption("Caricamento")
            WaitForm.SetDescription(MsgWait)
        End If

        ' Both strings start as an always-true "1=1" so every later clause can be appended with a
        ' leading "and". S_Str uses bare column names for the DataView RowFilter on the cached
        ' table. s_StrLibri qualifies them with Scuole, libri and Adozioni for the database query.
        Dim S_Str As String = " 1=1  "
        Dim s_StrLibri As String = "1=1"
        Dim Where_Editori As String = ""
        Dim Where_MAterie As String = ""
        Dim Where_TipoScuola As String = ""
        Dim Where_CodScuola As String = ""

        ' When no province list has been built yet, GetWhereidProvincia is called to fill it
        ' before it is read further down.
        If WhereIdProvinceSelezionate.Trim.Length = 0 Then
            GetWhereidProvincia()
        End If


        ' Publisher mode collects the CODED of each non-group entry into a comma list. Group
        ' entries contribute nothing, so a selection made only of groups ends up empty. The wait
        ' form is reopened inside the loop if it was closed meanwhile.
        If dgvEditori.Visible = True Then
            For Each Elem As Statistiche.Editori In Me._ArrayIndiciEditori
                If Elem.isgruppo = False Then
                    Where_Editori = Where_Editori & Elem.CODED & ","

                End If
                If WaitManager.IsSplashFormVisible = False Then
                    MsgWait = MsgWait & "."
                    WaitManager.ShowWaitForm()
                End If

                WaitForm.SetCaption("Caricamento")
                WaitForm.SetDescription(MsgWait)
            Next
            ' An empty list means no real publisher was selected, so the wait form is closed and
            ' the method stops before any query runs.
            If Where_Editori.Trim.Length = 0 Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare Almeno un Editore")
                _inLoading = False
                Return Nothing
            Else
                ' Drops the trailing comma, e.g. "12,34," becomes "12,34".
                Where_Editori = Where_Editori.Substring(0, Where_Editori.Trim.Length - 1)
            End If
        Else
            ' Subject mode quotes each subject and doubles its apostrophes. It also records each
            ' distinct school type once, e.g. two entries typed EE and MM give Where_TipoScuola
            ' "EE,MM".
            For Each Elem As Statistiche.Materie In Me._ArrayIndiciMaterie
                Where_MAterie = Where_MAterie & "'" & Elem.Materia.Trim.Replace("'", "''") & "',"
                Select Case Elem.TipoScuola
                    Case "EE"
                        If Where_TipoScuola.Contains("EE") = False Then
                            Where_TipoScuola &= "EE,"
                        End If

                        Exit Select
                    Case "MM"
                        If Where_TipoScuola.Contains("MM") = False Then
                            Where_TipoScuola &= "MM,"
                        End If
                        Exit Select
                    Case "SU"
                        If Where_TipoScuola.Contains("SU") = False Then
                            Where_TipoScuola &= "SU,"
                        End If
                        Exit Select
                End Select
            Next
            If Where_MAterie.Trim.Length = 0 Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare Almeno una Disciplina")
                _inLoading = False
                Return Nothing
            Else
                ' Removes the trailing comma from the subject list and, when any type was
                ' recorded, from the type list as well.
                Where_MAterie = Where_MAterie.Substring(0, Where_MAterie.Trim.Length - 1)

                If Where_TipoScuola.Trim.Length > 0 Then
                    Where_TipoScuola = Where_TipoScuola.Substring(0, Where_TipoScuola.Trim.Length - 1)
                End If
            End If
        End If

        ' A typed school code is quoted with its apostrophes doubled, ready for an equality or IN
        ' clause.
        If txtCodScuola.Text.Trim.Length > 0 Then
            Where_CodScuola = "'" & txtCodScuola.Text.Trim.Replace("'", "''") & "'"
        End If

        ' The sub-agent filter only applies when no school code was typed. The zonario data for
        ' the current year is loaded and its view is narrowed to that sub-agent. If nothing
        ' matches, the method stops with a message naming the agent.
        If _IdSubAgenteSelezionato > 0 AndAlso Where_CodScuola.Trim.Length = 0 Then
            S_Str &= " and idsubAgente=" & _IdSubAgenteSelezionato

            CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)


            InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
            InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato

            If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                FLAYOUTMESSAGE.Mostra(Me, "OK", "L'agente <b>" & SLE_SubAgente.Text & "</b> Non ha nessuno zonario associato", Messaggio.Tipo.Informazione)
                _inLoading = False
                Return Nothing
            End If

            ' With GestioneAgenti = 1, the sub-agent's zonario codes from TBL_ZonaAgenti become a
            ' CodicexZonario IN clause on S_Str only. Otherwise, the school codes of the filtered
            ' zonario view are added to the school-code list.
            If InfoAzienda._DatiAziendali.GestioneAgenti = 1 Then


                Dim _TBL As New TBL_ZonaAgenti()
                Errori._GenericError = ""
                Dim DTZonario As DataTable = _TBL._GetCodiciMeccanograficiCOncatCodEd(_IdSubAgenteSelezionato, Errori._GenericError)
                ' An error text or a Nothing table ends the method with the error text shown.
                If String.IsNullOrEmpty(Errori._GenericError) = False OrElse DTZonario Is Nothing Then
                    If WaitManager.IsSplashFormVisible = True Then
                        WaitManager.CloseWaitForm()
                    End If
                    MessageBox.Show(Errori._GenericError)
                    _inLoading = False
                    Return Nothing
                End If
                Dim whereZonario As String = ""
                For D_T_Z As Integer = 0 To DTZonario.Rows.Count - 1
                    whereZonario &= "'" & DTZonario.Rows(D_T_Z)("codiceZonario") & "',"
                Next
                If String.IsNullOrEmpty(whereZonario) = False Then
                    whereZonario = whereZonario.Substring(0, whereZonario.Trim.Length - 1)
                    S_Str &= " and  CodicexZonario in (" & whereZonario & ")"
                End If

            Else

                For x As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1

                    ' A code is skipped when its text already appears anywhere in the list string,
                    ' which keeps repeated schools from the view out of the list.
                    If Where_CodScuola.Contains(InfoDataTable.DATI.Zonario._DwZonario(x)("CODmeccanografico").ToString) = False Then
                        Where_CodScuola &= "'" & InfoDataTable.DATI.Zonario._DwZonario(x)("CODmeccanografico").ToString & "',"
                    End If
                Next

                ' The view was checked to be non-empty above, so at least one code and its
                ' trailing comma were appended before this trim.
                Where_CodScuola = Where_CodScuola.Substring(0, Where_CodScuola.Trim.Length - 1)

            End If
        End If

        ' The province list becomes an IN clause when it has several ids and an equality clause
        ' for a single id. The same pattern is used for publishers, subjects and school codes
        ' below.
        If WhereIdProvinceSelezionate.Trim.Length > 0 Then

            If WhereIdProvinceSelezionate.Contains(",") Then
                s_StrLibri &= " And Scuole.IDProvincia in ( " & WhereIdProvinceSelezionate & ") "
                S_Str &= " And IDProvincia in ( " & WhereIdProvinceSelezionate & ") "

            Else
                s_StrLibri &= " And Scuole.IDProvincia =" & WhereIdProvinceSelezionate
                S_Str &= " And IDProvincia =" & WhereIdProvinceSelezionate
            End If

        End If

        ' Publisher codes are inserted unquoted, as collected from CODED.
        If Where_Editori.Trim.Length > 0 Then

            If Where_Editori.Contains(",") Then
                s_StrLibri &= " and libri.CodEd in (" & Where_Editori & ") "
                S_Str &= " and CodEd in (" & Where_Editori & ") "
            Else
                s_StrLibri &= " And libri.CodEd = " & Where_Editori
                S_Str &= " And CodEd = " & Where_Editori
            End If
        End If

        ' The same subject list is matched against Disciplina in the query and against Materia in
        ' the cached table.
        If Where_MAterie.Trim.Length > 0 Then

            If Where_MAterie.Contains(",") Then
                s_StrLibri &= " And Disciplina In (" & Where_MAterie & ")"
                S_Str &= " And Materia In (" & Where_MAterie & ")"
            Else
                s_StrLibri &= " And Disciplina =" & Where_MAterie
                S_Str &= " And Materia =" & Where_MAterie
            End If

            ' Each of the six mixed combinations of EE, MM and SU maps to one CodTiposc clause.
            ' When all three or none are present, no clause is added. Example: EE and SU without
            ' MM adds "not In ('1M','MM')", keeping elementary and all other non-middle types.
            If (Where_TipoScuola.Contains("EE") = True AndAlso
                Where_TipoScuola.Contains("MM") = False AndAlso
                Where_TipoScuola.Contains("SU") = False) Then
                S_Str &= " And CodTiposc  In ('1E','EE')"
            End If
            If (Where_TipoScuola.Contains("EE") = False AndAlso
                Where_TipoScuola.Contains("MM") = True AndAlso
                Where_TipoScuola.Contains("SU") = False) Then
                S_Str &= " And CodTiposc  In ('1M','MM')"
            End If
            If (Where_TipoScuola.Contains("EE") = False AndAlso
                Where_TipoScuola.Contains("MM") = False AndAlso
                Where_TipoScuola.Contains("SU") = True) Then
                S_Str &= " And CodTiposc NOT In ('1E','EE','1M','MM')"
            End If
            If (Where_TipoScuola.Contains("EE") = True AndAlso
             Where_TipoScuola.Contains("MM") = True AndAlso
             Where_TipoScuola.Contains("SU") = False) Then
                S_Str &= " And CodTiposc In ('1E','EE','1M','MM')"
            End If
            If (Where_TipoScuola.Contains("EE") = True AndAlso
              Where_TipoScuola.Contains("MM") = False AndAlso
              Where_TipoScuola.Contains("SU") = True) Then
                S_Str &= " And CodTiposc not In ('1M','MM')"
            End If
            If (Where_TipoScuola.Contains("EE") = False AndAlso
             Where_TipoScuola.Contains("MM") = True AndAlso
             Where_TipoScuola.Contains("SU") = True) Then
                S_Str &= " And CodTiposc not In ('1E','EE')"
            End If

            ' The new-adoption filter is only reached in subject mode. Its column name depends on
            ' dgvMaterie's visibility: NuovaAdozione when hidden, Nuova when shown.
            If CK_TA_NUOVAADOZIONE.Checked = True Then
                If dgvMaterie.Visible = False Then
                    S_Str &= " and NuovaAdozione='S'"
                Else
                    S_Str &= " and Nuova='S'"
                End If
            End If

        End If
        ' The protocol date typed as gg/mm/aaaa is rewritten as English month abbreviation, day
        ' and year for _GetListCodScuolaProtocolli. Months 05 to 12 have a mapping. A day with a
        ' leading zero loses it but gains a space, e.g. day 07 of month 10 gives "oct  7 "
        ' followed by the year.
        Dim Date_Prot_Str As String = ""
        Dim vetDate() As String = Nothing
        Dim DTCodeScuola_Prot As DataTable
        If txtDataProt.Text.Trim.Length > 0 Then
            vetDate = txtDataProt.Text.Split("/"c)
            ' Fewer than three slash-separated parts is rejected before the parts are indexed,
            ' which would otherwise throw.
            If vetDate.Length < 3 Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                CalririaMessageBox.ShowInformazione("Attenzione", "Data Protocollo non valida (gg/mm/aaaa)")
                _inLoading = False
                Return Nothing
            End If
            Select Case vetDate(1)
                Case "05"
                    Date_Prot_Str = "May "
                Case "06"
                    Date_Prot_Str = "Jun "
                Case "07"
                    Date_Prot_Str = "jul "
                Case "08"
                    Date_Prot_Str = "aug "
                Case "09"
                    Date_Prot_Str = "sep "
                Case "10"
                    Date_Prot_Str = "oct "
                Case "11"
                    Date_Prot_Str = "nov "
                Case "12"
                    Date_Prot_Str = "dec "
            End Select
            If vetDate(0).Trim.StartsWith("0") Then
                Date_Prot_Str &= " " & vetDate(0).Substring(1, 1) & " " & vetDate(2)
            Else
                Date_Prot_Str &= vetDate(0) & " " & vetDate(2)
            End If

        End If
        ' The schools with a protocol on that date are appended to the school-code list, with a
        ' separating comma when codes are already there, and the trailing comma is trimmed. An
        ' empty result adds nothing.
        If String.IsNullOrEmpty(Date_Prot_Str) = False Then

            Dim _Tbl As New TBL_Protocollo()
            Errori._GenericError = ""
            DTCodeScuola_Prot = _Tbl._GetListCodScuolaProtocolli(Date_Prot_Str, "", Errori._GenericError)
            If String.IsNullOrEmpty(Errori._GenericError) = False Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                MessageBox.Show(Errori._GenericError)
                _inLoading = False
                Return Nothing
            End If
            If DTCodeScuola_Prot IsNot Nothing AndAlso DTCodeScuola_Prot.Rows.Count > 0 Then
                If Where_CodScuola.Trim.Length > 0 Then
                    Where_CodScuola &= ","
                End If
                For i1 As Integer = 0 To DTCodeScuola_Prot.Rows.Count - 1
                    Where_CodScuola &= "'" & DTCodeScuola_Prot.Rows(i1)("CodScuola").ToString & "',"
                Next
                Where_CodScuola = Where_CodScuola.Substring(0, Where_CodScuola.Trim.Length - 1)

            End If
        End If

        If Where_CodScuola.Trim.Length > 0 Then
            If Where_CodScuola.Contains(",") Then
                S_Str &= " and CodScuola in (" & Where_CodScuola & ")"
                s_StrLibri &= " and Adozioni.CodScuola in (" & Where_CodScuola & ")"
            Else
                S_Str &= " and CodScuola =" & Where_CodScuola
                s_StrLibri &= " and Adozioni.CodScuola =" & Where_CodScuola
            End If

        End If

        ' The ISBN filter is only applied when the text has no hyphen.
        If SLE_iSBN.Text.Trim.Length > 0 AndAlso
            SLE_iSBN.Text.Contains("-") = False Then
            S_Str &= " and ISBN='" & SLE_iSBN.Text.Trim.Replace("'", "''") & "'"
            s_StrLibri &= " and libri.CodISBN='" & SLE_iSBN.Text.Trim.Replace("'", "''") & "'"
        End If

        ' DeterminaSubFilter's clause goes into S_Str only, so it narrows the cached-table path
        ' and not the database query.
        S_Str &= DeterminaSubFilter()


        _DwAdozioniLibriSwap = Nothing


        ' With no cached table, the database is queried with s_StrLibri and the result is wrapped
        ' unfiltered. Otherwise S_Str filters the cache. Both views are sorted by CodScuola,
        ' Classe, Sezione.
        If InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe Is Nothing Then

            Errori._GenericError = ""

            Dim _DtADozioni As DataTable = CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibriFiltrata(InfoAzienda._DatiAziendali, s_StrLibri, Errori._GenericError)

            If String.IsNullOrEmpty(Errori._GenericError) = False Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                MessageBox.Show(Errori._GenericError)
                ' This exit leaves _inLoading as it is; avviaStampaXEditore resets it whenever
                ' Nothing comes back.
                Return Nothing
            End If
            _DwAdozioniLibriSwap = New DataView(_DtADozioni, "", "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
        Else
            _DwAdozioniLibriSwap = New DataView(InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe, S_Str, "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
        End If

        If WaitManager.IsSplashFormVisible = False Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription("Caricamento Dati Adozionali")

        Errori._GenericError = ""
        ' An empty view stops here with a message instead of printing an empty report.
        If _DwAdozioniLibriSwap Is Nothing = True OrElse
            _DwAdozioniLibriSwap.Count = 0 Then
            If WaitManager.IsSplashFormVisible = True Then
                WaitManager.CloseWaitForm()
            End If
            CalririaMessageBox.ShowInformazione("Attenzione", "Nessuna Adozione Rilevata per i filtri applicati ")
            _inLoading = False
            Return Nothing
        End If
        If WaitManager.IsSplashFormVisible = False Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche .")

        Dim _DtAdozione As DataTable = _DwAdozioniLibriSwap.ToTable()


        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche ..")

        ' The sub-agent columns are only dropped when _IdSubAgenteSelezionato is negative and the
        ' table is not for export. A value of 0 keeps them.
        If _IdSubAgenteSelezionato < 0 AndAlso iFlagEsportazione = False Then
            _DtAdozione.Columns.Remove("idSubAgente")
            _DtAdozione.Columns.Remove("Subagente")
        End If


        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche ...")

        ' DataRowComparer.Default compares rows by every column value, so only fully identical
        ' rows collapse. The survivors are copied by column position into a clone with the same
        ' schema, giving a table of unique rows.
        Dim DistinctDT As List(Of DataRow) = _DtAdozione.AsEnumerable().Distinct(DataRowComparer.Default).ToList()
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche ....")

        Dim NewDtAdozione As DataTable = _DtAdozione.Clone()
        Dim NewRow As DataRow
        For Each DataRowItem As DataRow In DistinctDT
            NewRow = NewDtAdozione.NewRow()
            For N_Col As Integer = 0 To _DtAdozione.Columns.Count - 1
                NewRow(N_Col) = DataRowItem(N_Col)

            Next

            NewDtAdozione.Rows.Add(NewRow)
        Next

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche .....")

        _DtAdozione = New DataTable("Stampe")
        _DtAdozione = NewDtAdozione.AsDataView.Table

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche ......")

        ' AggiungiColonneEditore runs before the writes to VersioneProgramma, Ordine,
        ' AnnoScolastico and NumAlunni below, which need those columns to be present.
        AggiungiColonneEditore(_DtAdozione)
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore .")

        ' For the detailed print, the school map view is narrowed to schools whose first two code
        ' characters are among the selected province abbreviations. Its filter is cleared first so
        ' a filter left from an earlier run does not carry over.
        If iFlagtotali = False Then
            _DwMappaScuolaSwap.RowFilter = ""

            If WhereIdProvinceSelezionate.Trim.Length > 0 Then
                _DwMappaScuolaSwap.RowFilter = ""
                _DwMappaScuolaSwap.RowFilter = " substring(codscuola, 1, 2) In  ( " & WhereSiglaProvinceSelezionate & ")"
            End If

        End If
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore ..")

        ' HT maps a key made of trimmed CodScuola, Classe, Sezione, CodSpr and CodSpe to that
        ' class's Alunni. Only the first row for a key is stored. Example: "AB01", "3", "B" and
        ' empty specialisation codes give the key "AB013B".
        Dim HT As New Hashtable
        Dim CodeScuola As String
        Dim isok As Boolean
        If iFlagtotali = False Then
            For x As Integer = 0 To _DwMappaScuolaSwap.Count - 1
                CodeScuola = _DwMappaScuolaSwap(x)("CodScuola").ToString.Trim & _DwMappaScuolaSwap(x)("Classe").ToString.Trim & _DwMappaScuolaSwap(x)("Sezione").ToString.Trim & _DwMappaScuolaSwap(x)("CodSpr").ToString.Trim & _DwMappaScuolaSwap(x)("CodSpe").ToString.Trim
                isok = False
                If HT.Count = 0 Then
                    isok = True
                Else
                    If HT.ContainsKey(CodeScuola) Then
                        isok = False
                    Else
                        isok = True
                    End If
                End If
                If isok = True Then

                    HT.Add(_DwMappaScuolaSwap(x)("CodScuola").ToString.Trim &
                                            _DwMappaScuolaSwap(x)("Classe").ToString.Trim &
                                            _DwMappaScuolaSwap(x)("Sezione").ToString.Trim &
                                            _DwMappaScuolaSwap(x)("CodSpr").ToString.Trim &
                                            _DwMappaScuolaSwap(x)("CodSpe").ToString.Trim, _DwMappaScuolaSwap(x)("Alunni"))
                End If
            Next
        End If
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore ...")
        ' Builds the header line: the selected province names, then the label of each checked T.A.
        ' option, all wrapped in parentheses. A second line names the agent when a sub-agent is
        ' selected.
        Dim WhereProvincieSelezionate As String = ""

        For Z1 As Integer = 0 To Me.IGridProvince.Rows.Count - 1
            If Me.IGridProvince.Rows(Z1).Cells("SEL").Value = True Then
                WhereProvincieSelezionate &= Me.IGridProvince.Rows(Z1).Cells("NomeProvincia").Value & ","
            End If

        Next

        If WhereProvincieSelezionate.Trim.Length > 0 Then
            WhereProvincieSelezionate = WhereProvincieSelezionate.Trim.Substring(0, WhereProvincieSelezionate.Trim.Length - 1)
        End If
        If CK_TA_TUTTI.Checked = True Then
            WhereProvincieSelezionate &= " - T.A. :" & CK_TA_TUTTI.Text
        End If
        If CK_TA_INIZIOCICLO.Checked = True Then
            WhereProvincieSelezionate &= " - T.A. :" & CK_TA_INIZIOCICLO.Text
        End If
        If CK_TA_NONINPOSSESSO.Checked = True Then
            WhereProvincieSelezionate &= " - T.A. :" & CK_TA_NONINPOSSESSO.Text
        End If
        If CK_TA_NUOVAADOZIONE.Checked = True Then
            WhereProvincieSelezionate &= " - T.A. :" & CK_TA_NUOVAADOZIONE.Text
        End If

        WhereProvincieSelezionate = "(" & WhereProvincieSelezionate & ")"

        If Me._IdSubAgenteSelezionato > 0 Then
            WhereProvincieSelezionate &= vbCrLf & " per l'Agente " & SLE_SubAgente.Text.Trim.ToUpper
        End If

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore ....")

        ' Every row gets the same program version with company name, header text and school year,
        ' so the report can print them from any row.
        Array.ForEach(_DtAdozione.AsEnumerable.ToArray, Sub(row) row("VersioneProgramma") = InfoUtente.Version & " " & InfoAzienda._DatiAziendali.RagSoc)
        Array.ForEach(_DtAdozione.AsEnumerable.ToArray, Sub(row) row("Ordine") = WhereProvincieSelezionate)
        Array.ForEach(_DtAdozione.AsEnumerable.ToArray, Sub(row) row("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale)



        ' Student counts are looked up with the same five-part key, here built from
        ' CodSperimentazione and CodSpecializzazione. A class missing from the map gets 0. The
        ' wait text shows progress as row/total.
        If iFlagtotali = False Then
            For x As Integer = 0 To _DtAdozione.Rows.Count - 1
                CodeScuola = _DtAdozione.Rows(x)("codScuola").ToString.Trim &
                             _DtAdozione.Rows(x)("classe").ToString.Trim &
                             _DtAdozione.Rows(x)("sezione").ToString.Trim &
                             _DtAdozione.Rows(x)("CodSperimentazione").ToString.Trim &
                             _DtAdozione.Rows(x)("CodSpecializzazione").ToString.Trim

                If HT.ContainsKey(CodeScuola) = True Then
                    _DtAdozione.Rows(x)("NumAlunni") = CInt(HT(CodeScuola).ToString)
                Else
                    _DtAdozione.Rows(x)("NumAlunni") = 0
                End If

                WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore " & (x + 1).ToString & "/" & _DtAdozione.Rows.Count)


            Next
        End If
        ' A pass runs for each publisher whose ScuoleEE, ScuoleMM and ScuoleSU flags are not all
        ' true, dropping that publisher's rows that fall outside its flags.
        For ix As Integer = 0 To _ArrayIndiciEditori.Count - 1

            'caso in cui solo un editore e 1 disciplina e una tipo scuola quindi tronca 
            If (_ArrayIndiciEditori(ix).ScuoleEE AndAlso
                _ArrayIndiciEditori(ix).ScuoleMM AndAlso
                _ArrayIndiciEditori(ix).ScuoleSU) = False Then
                ' Rows are gathered in VetRow and removed only after the scan, because removing
                ' rows while indexing Rows by position would shift the remaining rows.
                Dim VetRow As DataRow() = Nothing
                Dim N_Elem As Integer = 0
                For x As Integer = 0 To _DtAdozione.Rows.Count - 1
                    If _DtAdozione.Rows(x)("Coded") = _ArrayIndiciEditori(ix).CODED Then

                        Dim sCodEd As String = _DtAdozione.Rows(x)("codEd")

                        Dim sIdProvincia As String = _DtAdozione.Rows(x)("idProvincia")

                        ' In MOD_MANDATI mode, a row whose publisher has no agency entry for that
                        ' province is dropped whatever its school type.
                        Dim _DwAgenzia As DataView = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView
                        _DwAgenzia.RowFilter = "Coded='" & sCodEd & "' and idProvincia=" & sIdProvincia

                        If _DwAgenzia.Count = 0 AndAlso _GruppoTipoStampaMANDATI_CONCORRENZA = "MOD_MANDATI" Then
                            ReDim Preserve VetRow(N_Elem)
                            VetRow(N_Elem) = _DtAdozione.Rows(x)
                            N_Elem = N_Elem + 1
                        Else

                            ' Otherwise a row is dropped when its tipoistituto is of a type the
                            ' publisher's flags exclude: MM/1M when ScuoleMM is false, EE/1E when
                            ' ScuoleEE is false, and any other type when ScuoleSU is false.
                            ' Example: EE and SU true, MM false drops only MM and 1M rows.
                            If _ArrayIndiciEditori(ix).ScuoleMM = False Then
                                If _DtAdozione.Rows(x)("tipoistituto") = "MM" OrElse _DtAdozione.Rows(x)("tipoistituto") = "1M" Then
                                    ReDim Preserve VetRow(N_Elem)
                                    VetRow(N_Elem) = _DtAdozione.Rows(x)
                                    N_Elem = N_Elem + 1
                                    Continue For
                                End If
                            End If

                            If _ArrayIndiciEditori(ix).ScuoleEE = False Then
                                If _DtAdozione.Rows(x)("tipoistituto") = "EE" OrElse _DtAdozione.Rows(x)("tipoistituto") = "1E" Then
                                    ReDim Preserve VetRow(N_Elem)
                                    VetRow(N_Elem) = _DtAdozione.Rows(x)
                                    N_Elem = N_Elem + 1
                                    Continue For
                                End If
                            End If

                            If _ArrayIndiciEditori(ix).ScuoleSU = False Then
                                If _DtAdozione.Rows(x)("tipoistituto") <> "EE" AndAlso
                                     _DtAdozione.Rows(x)("tipoistituto") <> "MM" AndAlso
                                     _DtAdozione.Rows(x)("tipoistituto") <> "1E" AndAlso
                                     _DtAdozione.Rows(x)("tipoistituto") <> "1M" Then
                                    ReDim Preserve VetRow(N_Elem)
                                    VetRow(N_Elem) = _DtAdozione.Rows(x)
                                    N_Elem = N_Elem + 1

                                Else
                                    Continue For
                                End If
                            Else
                                Continue For
                            End If


                        End If


                    Else
                        Continue For
                    End If

                Next

                ' VetRow stays Nothing when nothing matched, so the removal only runs when at
                ' least one row was collected.
                If VetRow IsNot Nothing AndAlso VetRow.Length > 0 Then
                    For i As Integer = 0 To VetRow.Length - 1
                        _DtAdozione.Rows.Remove(VetRow(i))
                    Next

                End If

            End If


        Next

        Return _DtAdozione

    End Function

    ''' <summary>
    ''' Shows the adoption print built by GetDataTableAvviaStampaEditore in a modal preview, and
    ''' always ends with the wait form closed and _inLoading reset.
    ''' </summary>
    Private Sub avviaStampaXEditore(iFlagTotali As Boolean)

        Dim _DtAdozione As DataTable = GetDataTableAvviaStampaEditore(iFlagTotali, False)
        ' A Nothing table means the builder already showed its message, so this only closes the
        ' wait form and clears the loading flag.
        If _DtAdozione Is Nothing Then
            If WaitManager.IsSplashFormVisible = True Then
                WaitManager.CloseWaitForm()
            End If
            _inLoading = False
            Exit Sub
        End If


        ' The totals print uses a fixed report name and sorts rows by Titolo, Classe, Sezione
        ' through the table's default view passed to the preview.
        If iFlagTotali = True Then
            If WaitManager.IsSplashFormVisible = True Then
                WaitManager.CloseWaitForm()
            End If

            _DtAdozione.DefaultView.Sort = "Titolo,Classe,Sezione"
            Dim FrmTotali As New FrmAntePrimaStampe("StampaStaticheAdozioniEditori_Totali", False, "",
                                       _DtAdozione.DefaultView, Nothing, False, False, "", "")
            FrmTotali.ShowDialog(Me)
            FrmTotali.Dispose()
        Else

            ' The detailed print chooses the publisher or subject report from whichever grid is
            ' visible, matching the mode the builder used.
            Dim _Stampa As String = ""
            Dim dw As DataView = Nothing
            dw = _DtAdozione.DefaultView

            If dgvEditori.Visible = True Then
                _Stampa = "StampaStaticheAdozioniEditori"
            Else
                _Stampa = "StampaStaticheAdozioniDisciplina"
            End If
            ' The wait form is closed before the modal preview opens, since ShowDialog blocks
            ' until the user closes it.
            If WaitManager.IsSplashFormVisible = True Then
                WaitManager.CloseWaitForm()
            End If
            Dim FrmStampa As New FrmAntePrimaStampe(_Stampa, False, "",
                                       dw, Nothing, False, False, "", "")
            FrmStampa.ShowDialog(Me)
            FrmStampa.Dispose()

        End If
        ' A final check closes any wait form still open, and _inLoading is cleared so another
        ' print can start.
        If WaitManager.IsSplashFormVisible = True Then
            WaitManager.CloseWaitForm()
        End If

        _inLoading = False

    End Sub


#End Region

End Class
