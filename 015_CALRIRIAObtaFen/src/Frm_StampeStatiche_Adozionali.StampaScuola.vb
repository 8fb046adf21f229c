' Builds the printed list of schools with their adopted books from the choices on this form, and
' opens it in a print preview. It assembles two filter strings from the same inputs: agent, school
' code, selected publishers, provinces, protocol date and the checkboxes read by
' DeterminaSubFilter. WhereArr filters the cached adoptions table, and WhereMapScu, which uses
' table-qualified columns, goes to the adoptions loader. The filtered rows are de-duplicated and
' given extra columns. Each row gets its pupil count from the school map, and rows without a count
' are removed. The wait form is shown during the work and closed before any message box or the
' preview; early exits that warn the user reset _inLoading.
Option Compare Text

Partial Public Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' iFlagCompatta picks the compact layout, and the matching page-break checkbox picks the
    ''' variant. Together they choose one of four report names, and they also set the wait text.
    ''' </summary>
    Private Sub avviaStampaXScuola(ByVal iFlagCompatta As Boolean)
        Dim _Mess As String
        _Mess = "Caricamento Dati Stampa Elenco Scuole Valorizzate"

        If iFlagCompatta = True Then
            _Mess = _Mess & " (Compatte) In Corso"

            If ckAbilitaSaltoPagina_Compatte.Checked = True Then
                _Mess = _Mess & " con salto pagina"
            End If
        Else
            _Mess = _Mess & " In Corso"
            If ckAbilitaSaltoPagina_Valorizzate.Checked = True Then
                _Mess = _Mess & " con salto pagina"
            End If
        End If
        ' The wait form may already be open from an earlier step, so it is opened only when not
        ' visible; each later step just updates its description.
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription(_Mess)
        Dim ListCodScuola As String = ""
        ' Single quotes are doubled so the code stays one quoted literal inside the filter, e.g.
        ' AB'1 becomes 'AB''1'.
        If txtCodScuola.Text.Trim.Length > 0 Then
            ListCodScuola = "'" & txtCodScuola.Text.Trim.Replace("'", "''") & "'"
        End If
        Dim WhereArr As String = " 1=1  "
        Dim WhereMapScu As String = "1=1"
        ' The agent restriction applies only when no school code was typed; a typed code overrides
        ' the agent's area.
        If _IdSubAgenteSelezionato > 0 AndAlso ListCodScuola.Trim.Length = 0 Then
            WhereArr = WhereArr & " and idsubAgente=" & _IdSubAgenteSelezionato
            ' Zonario data for the global year is reloaded and filtered to the agent; an agent
            ' with no rows ends the print with a warning.
            CARICAMENTODATI.Zonario.CaricaDatiTutti(STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale)
            STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""

            STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato
            If STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                If WaitManager.IsSplashFormVisible Then
                    WaitManager.CloseWaitForm()
                End If
                CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "ATTENZIONE", "L'agente <b>" & SLE_SubAgente.Text & "</b> Non ha nessuno zonario associato", COSTANTI.Interfacce.Messaggio.Tipo.warning)
                _inLoading = False
                Exit Sub
            End If
            ' With agent management on, the agent's zonario codes restrict CodicexZonario in
            ' WhereArr. Otherwise the school codes from the zonario view are appended to
            ' ListCodScuola, skipping any code the list already contains.
            If InfoAzienda._DatiAziendali.GestioneAgenti = 1 Then
                Dim _DbZonaAgenti As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti
                Errori._GenericError = ""
                Dim _DtCodiciZonario As DataTable = _DbZonaAgenti._GetCodiciMeccanograficiCOncatCodEd(_IdSubAgenteSelezionato, Errori._GenericError)
                If Not String.IsNullOrEmpty(Errori._GenericError) OrElse _DtCodiciZonario Is Nothing Then
                    If WaitManager.IsSplashFormVisible Then
                        WaitManager.CloseWaitForm()
                    End If
                    MessageBox.Show(Errori._GenericError)
                    _inLoading = False
                    Exit Sub
                End If
                Dim ZonarioCodiciMeccanografici As String = ""
                For i As Integer = 0 To _DtCodiciZonario.Rows.Count - 1
                    ZonarioCodiciMeccanografici = ZonarioCodiciMeccanografici & "'" & _DtCodiciZonario.Rows(i).Item("codiceZonario") & "',"
                Next
                If Not String.IsNullOrEmpty(ZonarioCodiciMeccanografici) Then
                    ' Drops the trailing comma, e.g. 'A','B', becomes 'A','B'.
                    ZonarioCodiciMeccanografici = ZonarioCodiciMeccanografici.Substring(0, ZonarioCodiciMeccanografici.Trim.Length - 1)
                    WhereArr = WhereArr & " and  CodicexZonario in (" & ZonarioCodiciMeccanografici & ")"
                End If
            Else
                For i As Integer = 0 To STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                    If Not ListCodScuola.Contains(STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario(i).Item("CODmeccanografico").ToString) Then
                        ListCodScuola = ListCodScuola & "'" & STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario(i).Item("CODmeccanografico").ToString & "',"
                    End If
                Next
                ListCodScuola = ListCodScuola.Substring(0, ListCodScuola.Trim.Length - 1)
            End If

        End If
        _Mess = _Mess & "."
        WaitManager.SetWaitFormDescription(_Mess)
        If WhereIdProvinceSelezionate.Trim.Length = 0 Then
            GetWhereidProvincia()
        End If

        _Mess = _Mess & "."
        WaitManager.SetWaitFormDescription(_Mess)

        Dim WhereEdit As String = ""
        ' Each selected publisher becomes one group like (CodEd ='X' AND CodTipoSc ...) OR. EE
        ' stands for types '1E','EE', MM for '1M','MM', and SS for every other type. When all
        ' three flags or none are set, no type condition is added. Example: EE and SS checked
        ' gives CodTipoSc not in ('1M','MM').
        For ind As Integer = 0 To dgvEditori.Rows.Count - 1
            If dgvEditori.Rows(ind).Cells("SEL").Value = True Then
                WhereEdit = WhereEdit + " (CodEd ='" & dgvEditori.Rows(ind).Cells("CODED").Value & "'"
                If dgvEditori.Rows(ind).Cells("EE").Value = True AndAlso dgvEditori.Rows(ind).Cells("MM").Value = False AndAlso dgvEditori.Rows(ind).Cells("SS").Value = False Then
                    WhereEdit = WhereEdit & " AND CodTipoSc in ('1E','EE')"
                ElseIf dgvEditori.Rows(ind).Cells("EE").Value = False AndAlso dgvEditori.Rows(ind).Cells("MM").Value = True AndAlso dgvEditori.Rows(ind).Cells("SS").Value = False Then
                    WhereEdit = WhereEdit & " AND CodTipoSc in ('1M','MM')"
                ElseIf dgvEditori.Rows(ind).Cells("EE").Value = False AndAlso dgvEditori.Rows(ind).Cells("MM").Value = False AndAlso dgvEditori.Rows(ind).Cells("SS").Value = True Then
                    WhereEdit = WhereEdit & " AND CodTipoSc NOT in ('1E','EE','1M','MM')"
                ElseIf dgvEditori.Rows(ind).Cells("EE").Value = True AndAlso dgvEditori.Rows(ind).Cells("MM").Value = True AndAlso dgvEditori.Rows(ind).Cells("SS").Value = False Then
                    WhereEdit = WhereEdit & " AND CodTipoSc  in ('1E','EE','1M','MM')"
                ElseIf dgvEditori.Rows(ind).Cells("EE").Value = True AndAlso dgvEditori.Rows(ind).Cells("MM").Value = False AndAlso dgvEditori.Rows(ind).Cells("SS").Value = True Then
                    WhereEdit = WhereEdit & " AND CodTipoSc not in ('1M','MM')"
                ElseIf dgvEditori.Rows(ind).Cells("EE").Value = False AndAlso dgvEditori.Rows(ind).Cells("MM").Value = True AndAlso dgvEditori.Rows(ind).Cells("SS").Value = True Then
                    WhereEdit = WhereEdit & " AND CodTipoSc not in ('1E','EE')"
                End If

                WhereEdit = WhereEdit & ") OR" & vbCrLf
            End If
        Next

        _Mess = _Mess & "."
        WaitManager.SetWaitFormDescription(_Mess)
        ' An empty string here means no publisher row was selected, so nothing can be filtered.
        If WhereEdit.Trim.Length = 0 Then
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If
            CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare Almeno un Editore")
            _inLoading = False
            Exit Sub
        End If
        ' Trim removes the final CRLF, so cutting two characters from the trimmed length drops the
        ' last OR, e.g. "(CodEd ='A') OR" + CRLF leaves "(CodEd ='A') ".
        WhereEdit = WhereEdit.Substring(0, WhereEdit.Trim.Length - 2)
        ' Province and publisher conditions go into both filters; the zonario condition from above
        ' is only in WhereArr.
        If WhereIdProvinceSelezionate.Trim.Length > 0 Then
            WhereArr = WhereArr & " And IDProvincia in ( " & WhereIdProvinceSelezionate & ")  and (" & WhereEdit & ")"
            WhereMapScu = WhereMapScu & " And Scuole.IDProvincia in ( " & WhereIdProvinceSelezionate & ")  and (" & WhereEdit & ")"
        Else
            WhereArr = WhereArr & " and (" & WhereEdit & ")"
            WhereMapScu = WhereMapScu & " and (" & WhereEdit & ")"
        End If

        ' Expects dd/MM/yyyy, and input without two "/" stops the print. The date becomes
        ' month name, day and year, with a leading zero in the day turned into a space. Example:
        ' "05/06/2024" gives "Jun  5 2024" and "15/10/2024" gives "oct 15 2024". Only months 05 to
        ' 12 get a name.
        Dim FiltroProt As String = ""
        Dim TempData() As String = Nothing
        If txtDataProt.Text.Trim.Length > 0 Then
            TempData = txtDataProt.Text.Split("/"c)
            If TempData.Length < 3 Then
                If WaitManager.IsSplashFormVisible Then
                    WaitManager.CloseWaitForm()
                End If
                CalririaMessageBox.ShowInformazione("Attenzione", "Data Protocollo non valida (gg/mm/aaaa)")
                _inLoading = False
                Exit Sub
            End If
            Select Case TempData(1)
                Case "05"
                    FiltroProt &= "May "
                Case "06"
                    FiltroProt &= "Jun "
                Case "07"
                    FiltroProt &= "jul "
                Case "08"
                    FiltroProt &= "aug "
                Case "09"
                    FiltroProt &= "sep "
                Case "10"
                    FiltroProt &= "oct "
                Case "11"
                    FiltroProt &= "nov "
                Case "12"
                    FiltroProt &= "dec "
            End Select

            If TempData(0).Trim.StartsWith("0") Then
                FiltroProt &= " " & TempData(0).Substring(1, 1) & " " & TempData(2)
            Else
                FiltroProt &= TempData(0) & " " & TempData(2)
            End If


        End If
        ' Schools with protocols matching the formatted date are added to ListCodScuola, with a
        ' comma first if it already holds codes, e.g. 'X' plus A and B gives 'X','A','B'.
        If Not String.IsNullOrEmpty(FiltroProt) Then
            Dim _DbProtocolli As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Protocollo
            Errori._GenericError = ""
            Dim _DtCodiciProtocolli As DataTable = _DbProtocolli._GetListCodScuolaProtocolli(FiltroProt, "", Errori._GenericError)
            If _DtCodiciProtocolli IsNot Nothing AndAlso _DtCodiciProtocolli.Rows.Count > 0 Then
                If ListCodScuola.Trim.Length > 0 Then
                    ListCodScuola = ListCodScuola & ","
                End If

                For i As Integer = 0 To _DtCodiciProtocolli.Rows.Count - 1
                    ListCodScuola = ListCodScuola & "'" & _DtCodiciProtocolli.Rows(i).Item("CodScuola").ToString & "',"
                Next
                ListCodScuola = ListCodScuola.Substring(0, ListCodScuola.Trim.Length - 1)
            End If
        End If


        ' A non-empty school list restricts both filters, whether it came from the typed code, the
        ' zonario or the protocols.
        If ListCodScuola.Trim.Length > 0 Then
            WhereArr = WhereArr & " and CodScuola in (" & ListCodScuola & ")"
            WhereMapScu = WhereMapScu & " and Scuole.CodScuola in (" & ListCodScuola & ")"
        End If
        ' DeterminaSubFilter reads only checkboxes, so both calls return the same text.
        WhereArr = WhereArr & DeterminaSubFilter()
        WhereMapScu = WhereMapScu & DeterminaSubFilter()

        _Mess = _Mess & "."
        WaitManager.SetWaitFormDescription(_Mess)
        If _DwAdozioniLibriSwap IsNot Nothing AndAlso _DwAdozioniLibriSwap.Count > 0 Then
            _DwAdozioniLibriSwap = Nothing
        End If

        _Mess = _Mess & "."
        WaitManager.SetWaitFormDescription(_Mess)
        _DwAdozioniLibriSwap = Nothing

        _Mess = _Mess & "."
        WaitManager.SetWaitFormDescription(_Mess)
        ' When the adoptions table is not cached yet, it is loaded with WhereMapScu. A load error
        ' is shown, but the method continues.
        If STRUTTURE.InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe Is Nothing Then
            Errori._GenericError = ""
            Dim _Dt As DataTable = CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibriFiltrata(InfoAzienda._DatiAziendali, WhereMapScu, Errori._GenericError)
            If Not String.IsNullOrEmpty(Errori._GenericError) Then
                If WaitManager.IsSplashFormVisible Then
                    WaitManager.CloseWaitForm()
                End If
                MessageBox.Show(Errori._GenericError)
            End If
            _DwAdozioniLibriSwap = New DataView(_Dt, "", "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
        Else
            _DwAdozioniLibriSwap = New DataView(STRUTTURE.InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe, WhereArr, "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)

        End If


        _Mess = _Mess & "."
        WaitManager.SetWaitFormDescription(_Mess)
        ' From here on, the view used is the cached adoptions table filtered by WhereArr and
        ' sorted by school, class and section.
        _DwAdozioniLibriSwap = New DataView(STRUTTURE.InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe, WhereArr, "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
        ' No matching adoptions ends the print; the message names the province of the first
        ' selected row in the province grid.
        If _DwAdozioniLibriSwap Is Nothing OrElse _DwAdozioniLibriSwap.Count = 0 Then
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If
            CalririaMessageBox.ShowInformazione("Attenzione", "Nessuna Adozione Rilevata per la Provincia <b>" & IGridProvince.SelectedRows(0).Cells("NomeProvincia").Value & "</b><br/>" & "Per gli Editori Selezionati")
            _inLoading = False
            Exit Sub
        End If
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive")
        Dim _DtAdozTmp As DataTable = _DwAdozioniLibriSwap.ToTable
        ' The agent columns are removed only for a negative agent id; with 0 they stay and take
        ' part in the duplicate check below.
        If _IdSubAgenteSelezionato < 0 Then
            _DtAdozTmp.Columns.Remove("idSubAgente")
            _DtAdozTmp.Columns.Remove("Subagente")
        End If
        ' DataRowComparer compares every column value, so rows equal in all remaining columns
        ' collapse to one. The survivors are copied into a clone of the table.
        Dim _ListUniqueAdoz As List(Of DataRow) = _DtAdozTmp.AsEnumerable().Distinct(DataRowComparer.Default).ToList
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive .")
        Dim _DtTempDist As DataTable = _DtAdozTmp.Clone
        For Each _Riga As DataRow In _ListUniqueAdoz
            Dim _RigaAdd As DataRow = _DtTempDist.NewRow
            For i As Integer = 0 To _DtAdozTmp.Columns.Count - 1
                _RigaAdd.Item(i) = _Riga.Item(i)
            Next
            _DtTempDist.Rows.Add(_RigaAdd)
        Next
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive ..")
        Dim _DtStampe As New DataTable("Stampe")
        ' DataView.Table returns the source table, so _DtStampe is _DtTempDist itself, not the new
        ' "Stampe" table.
        _DtStampe = _DtTempDist.AsDataView.Table
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive ...")
        ' The added columns start empty and are filled per row in the loop below.
        AggiungiColonneEditore(_DtStampe)
        ' The school map is narrowed to schools whose first two code characters are in the
        ' selected province acronyms; with no acronyms it is unfiltered.
        _DwMappaScuolaSwap.RowFilter = ""
        If WhereSiglaProvinceSelezionate.Trim.Length > 0 Then
            _DwMappaScuolaSwap.RowFilter = ""
            _DwMappaScuolaSwap.RowFilter = " substring(codscuola,1,2) in  ( " & WhereSiglaProvinceSelezionate & ")"
        End If
        ' Pupil counts are keyed by trimmed CodScuola, Classe, Sezione, CodSpr and CodSpe joined
        ' with no separator, e.g. XX01, 1, A, empty, empty gives XX011A. Only the first map row
        ' for a key is kept.
        Dim _htAlunniXscuola As New Hashtable
        For i As Integer = 0 To _DwMappaScuolaSwap.Count - 1
            Dim _Codice As String = _DwMappaScuolaSwap(i).Item("CodScuola").ToString.Trim & _DwMappaScuolaSwap(i).Item("Classe").ToString.Trim & _DwMappaScuolaSwap(i).Item("Sezione").ToString.Trim & _DwMappaScuolaSwap(i).Item("CodSpr").ToString.Trim & _DwMappaScuolaSwap(i).Item("CodSpe").ToString.Trim
            Dim AggiungiAlunni As Boolean = False
            If _htAlunniXscuola.Count = 0 Then
                AggiungiAlunni = True
            Else
                If _htAlunniXscuola.ContainsKey(_Codice) Then
                    AggiungiAlunni = False
                Else
                    AggiungiAlunni = True
                End If
            End If
            If AggiungiAlunni Then
                _htAlunniXscuola.Add(_DwMappaScuolaSwap(i).Item("CodScuola").ToString.Trim & _DwMappaScuolaSwap(i).Item("Classe").ToString.Trim & _DwMappaScuolaSwap(i).Item("Sezione").ToString.Trim & _DwMappaScuolaSwap(i).Item("CodSpr").ToString.Trim & _DwMappaScuolaSwap(i).Item("CodSpe").ToString.Trim, _DwMappaScuolaSwap(i).Item("Alunni"))
            End If

        Next

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive ....")
        ' The heading lists the selected province names, then each checked adoption-type label.
        ' Example: Roma and Milano with "all" checked gives (Roma,Milano - T.A. :label of that
        ' box). The agent name is added on a new line when an agent is selected.
        Dim NomeProvPercorse As String = ""
        For i As Integer = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(i).Cells("SEL").Value = True Then
                NomeProvPercorse = NomeProvPercorse & IGridProvince.Rows(i).Cells("NomeProvincia").Value & ","
            End If
        Next

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive .....")
        If NomeProvPercorse.Trim.Length > 0 Then
            NomeProvPercorse = NomeProvPercorse.Trim.Substring(0, NomeProvPercorse.Trim.Length - 1)
        End If
        If CK_TA_TUTTI.Checked Then
            NomeProvPercorse = NomeProvPercorse & " - T.A. :" & CK_TA_TUTTI.Text
        End If
        If CK_TA_INIZIOCICLO.Checked Then
            NomeProvPercorse = NomeProvPercorse & " - T.A. :" & CK_TA_INIZIOCICLO.Text
        End If
        If CK_TA_NONINPOSSESSO.Checked Then
            NomeProvPercorse = NomeProvPercorse & " - T.A. :" & CK_TA_NONINPOSSESSO.Text
        End If
        If CK_TA_NUOVAADOZIONE.Checked Then
            NomeProvPercorse = NomeProvPercorse & " - T.A. :" & CK_TA_NUOVAADOZIONE.Text
        End If
        NomeProvPercorse = "(" & NomeProvPercorse & ")"
        If _IdSubAgenteSelezionato > 0 Then
            NomeProvPercorse = NomeProvPercorse & vbCrLf & " per l'Agente " & SLE_SubAgente.Text.Trim.ToUpper
        End If
        Dim _RigheNonAdottate() As DataRow = Nothing

        For i As Integer = 0 To _DtStampe.Rows.Count - 1
            ' The key must be built in the same order as the map key above, using the
            ' sperimentazione and specializzazione columns of the adoption row.
            Dim ChiaveCalcMap As String = _DtStampe.Rows(i).Item("codScuola").ToString.Trim & _DtStampe.Rows(i).Item("classe").ToString.Trim & _DtStampe.Rows(i).Item("sezione").ToString.Trim & _DtStampe.Rows(i).Item("CodSperimentazione").ToString.Trim & _DtStampe.Rows(i).Item("CodSpecializzazione").ToString.Trim
            _DtStampe.Rows(i).Item("AnnoScolastico") = STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale
            _DtStampe.Rows(i).Item("VersioneProgramma") = InfoUtente.Version & " " & InfoAzienda._DatiAziendali.RagSoc
            _DtStampe.Rows(i).Item("ProvinciaSelezionata") = NomeProvPercorse
            ' Rows with no matching class in the map get 0 pupils and are collected for removal;
            ' the array grows by one slot per row.
            If _htAlunniXscuola.Item(ChiaveCalcMap) Is Nothing Then
                _DtStampe.Rows(i).Item("NumAlunni") = 0
                If _RigheNonAdottate Is Nothing Then
                    ReDim Preserve _RigheNonAdottate(0)
                    _RigheNonAdottate(0) = _DtStampe.Rows(i)
                Else
                    ReDim Preserve _RigheNonAdottate(_RigheNonAdottate.Length)
                    _RigheNonAdottate(_RigheNonAdottate.Length - 1) = _DtStampe.Rows(i)
                End If
            Else
                ' A stored count that CInt cannot convert becomes 0, but the row stays.
                Try
                    _DtStampe.Rows(i).Item("NumAlunni") = CInt(_htAlunniXscuola.Item(ChiaveCalcMap).ToString)
                Catch ex As Exception
                    _DtStampe.Rows(i).Item("NumAlunni") = 0
                End Try

            End If

        Next
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive ......")

        ' Removal happens after the loop, because removing rows inside the indexed loop would
        ' shift later rows and skip some.
        If _RigheNonAdottate IsNot Nothing AndAlso _RigheNonAdottate.Length > 0 Then
            For i As Integer = 0 To _RigheNonAdottate.Length - 1
                _DtStampe.Rows.Remove(_RigheNonAdottate(i))
            Next
        End If

        ' The wait form is closed before the modal preview so it does not stay over it.
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        ' Every branch sorts by Titolo, Classe, Sezione; only the report name differs, and the
        ' preview is disposed after it closes.
        If iFlagCompatta = True Then
            If ckAbilitaSaltoPagina_Compatte.Checked = False Then
                _DtStampe.DefaultView.Sort = "Titolo,Classe,Sezione"
                Dim W As New FrmAntePrimaStampe("StampaStaticheAdozioniScuole_Compatte", False, "", _DtStampe.DefaultView, Nothing, False, False, "", "")
                W.ShowDialog(Me)
                W.Dispose()
            Else
                _DtStampe.DefaultView.Sort = "Titolo,Classe,Sezione"
                Dim W As New FrmAntePrimaStampe("StampaStaticheAdozioniScuole_Compatte_SaltoPagina", False, "", _DtStampe.DefaultView, Nothing, False, False, "", "")
                W.ShowDialog(Me)
                W.Dispose()
            End If
        Else

            If ckAbilitaSaltoPagina_Valorizzate.Checked = False Then
                _DtStampe.DefaultView.Sort = "Titolo,Classe,Sezione"
                Dim W As New FrmAntePrimaStampe("StampaStaticheAdozioniScuole", False, "", _DtStampe.DefaultView, Nothing, False, False, "", "")
                W.ShowDialog(Me)
                W.Dispose()
            Else
                _DtStampe.DefaultView.Sort = "Titolo,Classe,Sezione"
                Dim W As New FrmAntePrimaStampe("StampaStaticheAdozioniScuole_SaltoPagina", False, "", _DtStampe.DefaultView, Nothing, False, False, "", "")
                W.ShowDialog(Me)
                W.Dispose()
            End If

        End If


    End Sub
    ''' <summary>
    ''' Adds the heading, version, pupil count and order columns the report layouts use. Columns
    ''' with these names must not already exist, or DataTable throws.
    ''' </summary>
    Private Sub AggiungiColonneEditore(ByRef iDtStampa As DataTable)
        iDtStampa.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        iDtStampa.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        iDtStampa.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        iDtStampa.Columns.Add("NumAlunni", Type.GetType("System.Int32"))
        iDtStampa.Columns.Add("Ordine", Type.GetType("System.String"))
    End Sub

    ''' <summary>
    ''' Returns extra conditions, each starting with " AND ", or an empty string; the result is
    ''' appended to both filters. The adoption-type boxes apply only when the "all" box is
    ''' unchecked.
    ''' </summary>
    Private Function DeterminaSubFilter() As String
        Dim SubFiltro As String = ""
        If CK_TA_TUTTI.Checked = False Then
            If CK_TA_NONINPOSSESSO.Checked = True Then
                SubFiltro = SubFiltro & " AND Acquistare='S'"
            End If
            If CK_TA_INIZIOCICLO.Checked = True Then
                ' Start of cycle means class 1 for types 'MM','1M', classes 1 or 4 for 'EE','1E',
                ' and classes 1 or 3 for every other type.
                SubFiltro = SubFiltro & " AND (     (CodTipoSc IN ('MM', '1M') and Classe=1) OR      (CodTipoSc IN ('EE','1E')  and classe IN (1,4)) OR      (CodTipoSc NOT IN ('EE','1E','MM', '1M') and classe IN (1,3))     )"
            End If
            If CK_TA_INIZIOCICLO_SOLO_NAD.Checked = True Then
                SubFiltro = SubFiltro & " AND Nuova='S'"
            End If
        End If

        ' The same tipoIstituto list is included or excluded, depending on the matching exclude
        ' box.
        If ck_PA_Paritarie.Checked Then
            If Ck_Escludi_Tutti_Paritarie.Checked Then
                SubFiltro = SubFiltro & " AND   tipoIstituto NOT IN  ('1E','1M','XX')"
            Else
                SubFiltro = SubFiltro & " AND   tipoIstituto IN  ('1E','1M','XX')"
            End If
        End If
        ' ISNULL turns a null consigliato into an empty string, so the length test treats null and
        ' empty alike.
        If ck_PA_Consigliati.Checked Then
            If Ck_Escludi_Tutti_Consigliati.Checked Then
                SubFiltro = SubFiltro & " AND len(isnull(consigliato,''))=0"
            Else
                SubFiltro = SubFiltro & " AND len(isnull(consigliato,''))>0"
            End If
        End If
        ' The checked subject boxes add names to a NOT IN list: Motorie adds one subject and
        ' Religione adds two. The trailing comma is removed before use.
        If ck_PA_Motorie.Checked OrElse ck_PA_Narrative.Checked OrElse ck_PA_Religione.Checked Then
            Dim Temp As String = ""
            If ck_PA_Motorie.Checked Then
                Temp = Temp & "'SCIENZE MOTORIE E SPORTIVE',"
            End If

            If ck_PA_Religione.Checked Then
                Temp = Temp & "'RELIGIONE','RELIGIONE CATTOLICA',"
            End If

            If Temp.Trim.Length > 0 AndAlso Temp.EndsWith(",") Then
                Temp = Temp.Substring(0, Temp.Trim.Length - 1)
            End If
            If Temp.Trim.Length > 0 Then SubFiltro = SubFiltro & " AND materia not in (" & Temp & ")"
        End If
        If CK_TA_NUOVAADOZIONE.Checked = True Then
            ' Avoids a second Nuova='S' when the start-of-cycle new-adoption box has already added
            ' it.
            If Not SubFiltro.Contains("Nuova") Then
                SubFiltro = SubFiltro & " AND Nuova='S'"
            End If
        End If
        If ck_PA_Dizionari.Checked = True Then
            ' The leading space in the pattern matches only subjects where DIZIONARI follows a
            ' space.
            SubFiltro = SubFiltro & " AND not  materia like   '% DIZIONARI%'"
        End If
        Return SubFiltro
    End Function

    ''' <summary>
    ''' Edits made while the form is loading are ignored; otherwise the province selection is
    ''' applied, and any wait form still visible afterwards is closed.
    ''' </summary>
    Private Sub IGridProvince_AfterCommitEdit(sender As Object, e As EvteRio.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridProvince.AfterCommitEdit
        If _inLoading = True Then
            Exit Sub
        End If
        ApplicaCheckProvincia()
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
    End Sub

End Class
