' Builds and previews a school-by-school print of book adoptions for the selected publishers,
' provinces and sub-agent. avviaStampaXScuola builds two parallel filters: the _Doc one is a
' DataView RowFilter over the cached InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe, and the
' _Sql one (columns prefixed with Scuole.) is passed to CaricaAdozioniStampeLibriFiltrata when
' that cache is Nothing. DeterminaSubFilter supplies the trailing checkbox conditions for both
' filters. The rows are then deduplicated, widened by AggiungiColonneEditore, given pupil counts
' from _DwMappaScuolaSwap and shown in one of four report layouts. Every early exit closes the
' WaitManager splash and resets _inLoading, and errors come back through Errori._GenericError.
' Option Compare Text makes = and Select Case string comparisons in this file case-insensitive.
Option Compare Text

Imports CALRIRIA.COSTANTI
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.InfoDataTable
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI
Imports CALRIRIA.UTILITY
Imports DevExpress.XtraSplashScreen
Imports CALRIRIA.DATABASE

Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Stampe XSuola"

    ''' <summary>
    ''' iFlagCompatta picks the compact layouts, sorted by Titolo first; otherwise the layouts are
    ''' sorted by Classe and Sezione first. The matching salto-pagina checkbox picks the page-break
    ''' variant of each layout.
    ''' </summary>
    Private Sub avviaStampaXScuola(ByVal iFlagCompatta As Boolean)
        Dim Msg = "Caricamento Dati Stampa Elenco Scuole Valorizzate"
        If iFlagCompatta Then
            Msg &= " (Compatte) In Corso"
            If ckAbilitaSaltoPagina_Compatte.Checked Then Msg &= " con salto pagina"
        Else
            Msg &= " In Corso"
            If ckAbilitaSaltoPagina_Valorizzate.Checked Then Msg &= " con salto pagina"
        End If
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription(Msg)
        Dim CodScuoleWhereIn As String = ""
        ' A typed school code is quoted, with any single quote doubled so it stays one
        ' SQL/DataView literal, and it becomes the starting content of the CodScuola IN list.
        If txtCodScuola.Text.Trim.Length > 0 Then CodScuoleWhereIn = "'" & txtCodScuola.Text.Trim.Replace("'", "''") & "'"
        Dim WhereAdozioni_Doc As String = " 1=1  "
        Dim WhereAdozioni_Sql As String = "1=1"
        ' Se ho impostato un idSubagente
        If (_IdSubAgenteSelezionato > 0) AndAlso (CodScuoleWhereIn.Trim().Length = 0) Then
            WhereAdozioni_Doc &= " and idsubAgente=" & _IdSubAgenteSelezionato
            ' Rifiltro gli zonari 
            CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
            InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
            InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato
            ' -------------------------------------------------------------------------------------------------------------------------------------------------------------------
            ' Devo verifcare che ci siano Co,meccanografici associati a questo subAgente
            ' Se non ce ne sono mostro un messaggio blocco lo script e torno sulla form da cui provengo
            ' -------------------------------------------------------------------------------------------------------------------------------------------------------------------
            If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

                MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "ATTENZIONE", "L'agente <b>" & SLE_SubAgente.Text & "</b> Non ha nessuno zonario associato", Interfacce.Messaggio.Tipo.Avvertenza)
                _inLoading = False
                Exit Sub
            End If

            ' With GestioneAgenti = 1 the zonario codes returned by TBL_ZonaAgenti restrict only
            ' the _Doc filter (CodicexZonario). Otherwise the school codes from the filtered
            ' zonario view join CodScuoleWhereIn, which reaches both filters.
            If InfoAzienda._DatiAziendali.GestioneAgenti = 1 Then
                ' Siccome gli zonari devono essere dedupplicati per codice zonario e codice editore popolo direttamente la query con la deduplication in inner query 

                Dim TblZon = New TBL_ZonaAgenti
                Dim CurrIDSubAgente = -1
                If _IdSubAgenteSelezionato > 0 Then CurrIDSubAgente = _IdSubAgenteSelezionato

                Errori._GenericError = ""

                Dim DTCodmecc = TblZon._GetCodiciMeccanograficiCOncatCodEd(_IdSubAgenteSelezionato, Errori._GenericError)
                If Not String.IsNullOrEmpty(Errori._GenericError) OrElse DTCodmecc Is Nothing Then
                    If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                    MessageBox.Show(Errori._GenericError)
                    _inLoading = False
                    Exit Sub
                End If
                Dim ListACodMec As String = ""

                For i = 0 To DTCodmecc.Rows.Count - 1
                    ListACodMec &= "'" & DTCodmecc.Rows(i)("codiceZonario") & "',"
                Next

                If Not String.IsNullOrEmpty(ListACodMec) Then
                    ' Drops the trailing comma: "'Z1','Z2'," becomes "'Z1','Z2'".
                    ListACodMec = ListACodMec.Substring(0, ListACodMec.Trim.Length - 1)
                    WhereAdozioni_Doc &= " and  CodicexZonario in (" & ListACodMec & ")"
                End If
            Else
                For ki = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                    ' Skips a code already present in the list, so each school is quoted once. The
                    ' check is a substring test on the whole list string.
                    If Not CodScuoleWhereIn.Contains(InfoDataTable.DATI.Zonario._DwZonario(ki)("CODmeccanografico").ToString) Then
                        CodScuoleWhereIn &= "'" & InfoDataTable.DATI.Zonario._DwZonario(ki)("CODmeccanografico").ToString() & "',"
                    End If
                Next
                ' CodScuoleWhereIn is empty on entry to this branch and the zonario view has at
                ' least one row, so there is always a trailing comma to drop here.
                CodScuoleWhereIn = CodScuoleWhereIn.Substring(0, CodScuoleWhereIn.Trim.Length - 1)
            End If
        End If


        Msg &= "."
        WaitManager.SetWaitFormDescription(Msg)
        ' WhereIdProvinceSelezionate is read again when the filters are built, so
        ' GetWhereidProvincia is called first whenever that list is still empty.
        If WhereIdProvinceSelezionate.Trim.Length = 0 Then
            GetWhereidProvincia()
        End If

        Msg &= "."
        WaitManager.SetWaitFormDescription(Msg)
        Dim WhereAdozioniSoloEditoriSelezionato As String = ""

        ' Each ticked publisher adds one "(CodEd='x' [AND CodTipoSc ...]) OR" term. The EE/MM/SS
        ' flags narrow it by school type. For example, EE only gives ('1E','EE'), and EE+SS gives
        ' NOT IN ('1M','MM'). When all three flags are set or none is, there is no school-type
        ' restriction.
        For i = 0 To dgvEditori.Rows.Count - 1
            If dgvEditori.Rows(i).Cells("SEL").Value = True Then
                WhereAdozioniSoloEditoriSelezionato &= " (CodEd ='" & dgvEditori.Rows(i).Cells("CODED").Value & "'"
                If CBool(dgvEditori.Rows(i).Cells("EE").Value = True) AndAlso CBool(dgvEditori.Rows(i).Cells("MM").Value = False) AndAlso CBool(dgvEditori.Rows(i).Cells("SS").Value = False) Then
                    WhereAdozioniSoloEditoriSelezionato &= " AND CodTipoSc in ('1E','EE')"
                ElseIf CBool(dgvEditori.Rows(i).Cells("EE").Value = False) AndAlso CBool(dgvEditori.Rows(i).Cells("MM").Value = True) AndAlso CBool(dgvEditori.Rows(i).Cells("SS").Value = False) Then
                    WhereAdozioniSoloEditoriSelezionato &= " AND CodTipoSc in ('1M','MM')"
                ElseIf CBool(dgvEditori.Rows(i).Cells("EE").Value = False) AndAlso CBool(dgvEditori.Rows(i).Cells("MM").Value = False) AndAlso CBool(dgvEditori.Rows(i).Cells("SS").Value = True) Then
                    WhereAdozioniSoloEditoriSelezionato &= " AND CodTipoSc NOT in ('1E','EE','1M','MM')"
                ElseIf CBool(dgvEditori.Rows(i).Cells("EE").Value = True) AndAlso CBool(dgvEditori.Rows(i).Cells("MM").Value = True) AndAlso CBool(dgvEditori.Rows(i).Cells("SS").Value = False) Then
                    WhereAdozioniSoloEditoriSelezionato &= " AND CodTipoSc  in ('1E','EE','1M','MM')"

                ElseIf CBool(dgvEditori.Rows(i).Cells("EE").Value = True) AndAlso CBool(dgvEditori.Rows(i).Cells("MM").Value = False) AndAlso CBool(dgvEditori.Rows(i).Cells("SS").Value = True) Then
                    WhereAdozioniSoloEditoriSelezionato &= " AND CodTipoSc not in ('1M','MM')"
                ElseIf CBool(dgvEditori.Rows(i).Cells("EE").Value = False) AndAlso CBool(dgvEditori.Rows(i).Cells("MM").Value = True) AndAlso CBool(dgvEditori.Rows(i).Cells("SS").Value = True) Then
                    WhereAdozioniSoloEditoriSelezionato &= " AND CodTipoSc not in ('1E','EE')"
                End If

                WhereAdozioniSoloEditoriSelezionato &= ") OR" & vbCrLf
            End If
        Next
        Msg &= "."
        WaitManager.SetWaitFormDescription(Msg)

        ' If no publisher is ticked, the OR chain is empty, so the print stops with a message.
        If WhereAdozioniSoloEditoriSelezionato.Trim.Length = 0 Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare Almeno un Editore")
            _inLoading = False
            Exit Sub
        End If

        ' Trim drops both the leading space and the final vbCrLf, so cutting Trim.Length-2
        ' characters from the untrimmed string removes exactly "OR". For example, " (CodEd ='ABC')
        ' OR"+CRLF becomes " (CodEd ='ABC')".
        WhereAdozioniSoloEditoriSelezionato = WhereAdozioniSoloEditoriSelezionato.Substring(0, WhereAdozioniSoloEditoriSelezionato.Trim.Length - 2)
        If WhereIdProvinceSelezionate.Trim.Length > 0 Then
            WhereAdozioni_Doc &= " And IDProvincia in ( " & WhereIdProvinceSelezionate & ")  and (" & WhereAdozioniSoloEditoriSelezionato & ")"
            WhereAdozioni_Sql &= " And Scuole.IDProvincia in ( " & WhereIdProvinceSelezionate & ")  and (" & WhereAdozioniSoloEditoriSelezionato & ")"
        Else
            WhereAdozioni_Doc &= " and (" & WhereAdozioniSoloEditoriSelezionato & ")"
            WhereAdozioni_Sql &= " and (" & WhereAdozioniSoloEditoriSelezionato & ")"
        End If

        'Sotto Filtri
        Dim WhereProt = ""
        Dim ListaProt() As String = Nothing
        If txtDataProt.Text.Trim.Length > 0 Then
            ' The text is expected as dd/mm/yyyy. Fewer than three parts stops the print here.
            ListaProt = txtDataProt.Text.Split("/"c)
            ' Splitting on "/" must give at least day, month and year. Otherwise the print stops
            ' here.
            If ListaProt.Length < 3 Then
                If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                CalririaMessageBox.ShowInformazione("Attenzione", "Data Protocollo non valida (gg/mm/aaaa)")
                _inLoading = False
                Exit Sub
            End If
            ' Builds a "mon d yyyy" text for the protocol lookup, and only months 05 to 12 get a
            ' prefix. For example, 05/06/2023 becomes "Jun " + " 5 2023" = "Jun  5 2023", with two
            ' spaces before a one-digit day. 15/10/2023 becomes "oct 15 2023".
            Select Case ListaProt(1)
                Case "05"
                    WhereProt = "May "
                Case "06"
                    WhereProt = "Jun "
                Case "07"
                    WhereProt = "jul "
                Case "08"
                    WhereProt = "aug "
                Case "09"
                    WhereProt = "sep "
                Case "10"
                    WhereProt = "oct "
                Case "11"
                    WhereProt = "nov "
                Case "12"
                    WhereProt = "dec "
            End Select
            If ListaProt(0).Trim.StartsWith("0") Then
                WhereProt &= " " & ListaProt(0).Substring(1, 1) & " " & ListaProt(2)
            Else
                WhereProt &= ListaProt(0) & " " & ListaProt(2)
            End If
        End If

        If Not String.IsNullOrEmpty(WhereProt) Then
            Dim TBL As New TBL_Protocollo
            Errori._GenericError = ""
            Dim DtResult = TBL._GetListCodScuolaProtocolli(WhereProt, "", Errori._GenericError)
            If DtResult IsNot Nothing AndAlso DtResult.Rows.Count > 0 Then
                ' The protocol schools are appended to any codes already collected. The separating
                ' comma is added first, and the trailing comma is cut after the loop.
                If CodScuoleWhereIn.Trim.Length > 0 Then CodScuoleWhereIn &= ","
                For i = 0 To DtResult.Rows.Count - 1
                    CodScuoleWhereIn &= "'" & DtResult.Rows(i)("CodScuola").ToString & "',"
                Next
                CodScuoleWhereIn = CodScuoleWhereIn.Substring(0, CodScuoleWhereIn.Trim.Length - 1)
            End If
        End If

        ' The school list goes into both filters, with the Scuole. prefix on the SQL side.
        If (CodScuoleWhereIn.Trim.Length > 0) Then
            WhereAdozioni_Doc &= " and CodScuola in (" & CodScuoleWhereIn & ")"
            WhereAdozioni_Sql &= " and Scuole.CodScuola in (" & CodScuoleWhereIn & ")"
        End If
        WhereAdozioni_Doc &= DeterminaSubFilter()
        WhereAdozioni_Sql &= DeterminaSubFilter()


        Msg &= "."
        WaitManager.SetWaitFormDescription(Msg)
        If (Not _DwAdozioniLibriSwap Is Nothing) AndAlso (_DwAdozioniLibriSwap.Count > 0) Then
            _DwAdozioniLibriSwap = Nothing
        End If

        Msg &= "."
        WaitManager.SetWaitFormDescription(Msg)

        _DwAdozioniLibriSwap = Nothing
        Msg &= "."
        WaitManager.SetWaitFormDescription(Msg)

        ' When no cached adoption table exists, the rows are loaded with the SQL filter, and the
        ' view itself has no filter. A load error shows a message, and execution then carries on.
        ' Otherwise the cached table is filtered in memory with the _Doc filter. Both views are
        ' sorted by CodScuola, Classe and Sezione.
        If InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe Is Nothing Then
            Dim DtPostLOCK As DataTable
            Errori._GenericError = ""
            DtPostLOCK = CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibriFiltrata(InfoAzienda._DatiAziendali, WhereAdozioni_Sql, Errori._GenericError)
            If Not String.IsNullOrEmpty(Errori._GenericError) Then
                If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                MessageBox.Show(Errori._GenericError)
            End If
            _DwAdozioniLibriSwap = New DataView(DtPostLOCK, "", "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
        Else
            _DwAdozioniLibriSwap = New DataView(InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe, WhereAdozioni_Doc, "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
        End If

        Msg &= "."
        WaitManager.SetWaitFormDescription(Msg)

        ' If nothing matches, the message names only the first selected row of the province grid.
        If _DwAdozioniLibriSwap Is Nothing OrElse _DwAdozioniLibriSwap.Count = 0 Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Dim strprovincia As String = ""
            If IGridProvince.SelectedRows.Count > 0 Then
                strprovincia = CStr(IGridProvince.SelectedRows(0).Cells("NomeProvincia").Value)
            End If
            CalririaMessageBox.ShowInformazione("Attenzione", "Nessuna Adozione Rilevata per la Provincia <b>" & strprovincia & "</b><br/>Per gli Editori Selezionati")
            _inLoading = False
            Exit Sub
        End If
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive")
        Dim BaseDataTable As DataTable = _DwAdozioniLibriSwap.ToTable()

        ' With a negative sub-agent id, the sub-agent columns are removed before deduplication.
        ' Rows that differed only by sub-agent then collapse into one.
        If _IdSubAgenteSelezionato < 0 Then
            BaseDataTable.Columns.Remove("idSubAgente")
            BaseDataTable.Columns.Remove("Subagente")
        End If

        ' DataRowComparer compares every column value, so only rows that are identical across all
        ' the remaining columns are merged.
        Dim UniqueTable As List(Of DataRow) = BaseDataTable.AsEnumerable.Distinct(DataRowComparer.Default).ToList
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive .")

        ' Clone copies the schema only. Each distinct row is then copied value by value into the
        ' new table, and BaseDataTable ends up referring to that table.
        Dim Nuova = BaseDataTable.Clone
        For Each r As DataRow In UniqueTable
            Dim riga As DataRow = Nuova.NewRow()

            For i = 0 To BaseDataTable.Columns.Count - 1
                riga(i) = r(i)
            Next
            Nuova.Rows.Add(riga)
        Next

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive ..")
        BaseDataTable = New DataTable("Stampe")

        BaseDataTable = Nuova.AsDataView.Table

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive ...")

        AggiungiColonneEditore(BaseDataTable)

        ' The pupil map is limited to the selected provinces by the first two characters of
        ' codscuola.
        _DwMappaScuolaSwap.RowFilter = ""
        If WhereSiglaProvinceSelezionate.Trim.Length > 0 Then
            _DwMappaScuolaSwap.RowFilter = ""
            _DwMappaScuolaSwap.RowFilter = " substring(codscuola,1,2) in  ( " & WhereSiglaProvinceSelezionate & ")"
        End If

        ' Pupil counts are keyed by CodScuola+Classe+Sezione+CodSpr+CodSpe, trimmed and joined
        ' with no separator. For example, "RM1234","1","A","","" gives "RM12341A". For a repeated
        ' key, the first row's Alunni is kept.
        Dim SommaAlunni As New Hashtable
        For iy = 0 To _DwMappaScuolaSwap.Count - 1
            Dim ikeyalunni = _DwMappaScuolaSwap(iy)("CodScuola").ToString.Trim & _DwMappaScuolaSwap(iy)("Classe").ToString.Trim & _DwMappaScuolaSwap(iy)("Sezione").ToString.Trim & _DwMappaScuolaSwap(iy)("CodSpr").ToString.Trim & _DwMappaScuolaSwap(iy)("CodSpe").ToString.Trim
            Dim FlagAdd As Boolean = False
            If SommaAlunni.Count = 0 Then
                FlagAdd = True
            Else
                If SommaAlunni.ContainsKey(ikeyalunni) Then
                    FlagAdd = False
                Else
                    FlagAdd = True
                End If
            End If
            If FlagAdd Then SommaAlunni.Add(_DwMappaScuolaSwap(iy)("CodScuola").ToString.Trim & _DwMappaScuolaSwap(iy)("Classe").ToString.Trim & _DwMappaScuolaSwap(iy)("Sezione").ToString.Trim & _DwMappaScuolaSwap(iy)("CodSpr").ToString.Trim & _DwMappaScuolaSwap(iy)("CodSpe").ToString.Trim, _DwMappaScuolaSwap(iy)("Alunni"))
        Next

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive ....")
        Dim strProvincieSelezionate As String = ""
        For ip = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(ip).Cells("SEL").Value = True Then
                strProvincieSelezionate &= IGridProvince.Rows(ip).Cells("NomeProvincia").Value & ","
            End If
        Next

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive .....")
        If strProvincieSelezionate.Trim.Length > 0 Then strProvincieSelezionate = strProvincieSelezionate.Trim.Substring(0, strProvincieSelezionate.Trim.Length - 1)
        ' Builds the report subtitle: the selected province names in parentheses, each ticked
        ' adoption-type label, and then the agent name on a second line. For example,
        ' "(Roma,Latina - T.A. :<label>)".
        If CK_TA_TUTTI.Checked = True Then strProvincieSelezionate &= " - T.A. :" & CK_TA_TUTTI.Text
        If CK_TA_INIZIOCICLO.Checked = True Then strProvincieSelezionate &= " - T.A. :" & CK_TA_INIZIOCICLO.Text
        If CK_TA_NONINPOSSESSO.Checked = True Then strProvincieSelezionate &= " - T.A. :" & CK_TA_NONINPOSSESSO.Text
        If CK_TA_NUOVAADOZIONE.Checked = True Then strProvincieSelezionate &= " - T.A. :" & CK_TA_NUOVAADOZIONE.Text
        strProvincieSelezionate = "(" & strProvincieSelezionate & ")"

        If _IdSubAgenteSelezionato > 0 Then strProvincieSelezionate &= vbCrLf & " per l'Agente " & SLE_SubAgente.Text.Trim.ToUpper


        Dim UnkAlunni() As DataRow = Nothing
        For i = 0 To BaseDataTable.Rows.Count - 1
            ' The key is built the same way as in SommaAlunni, but CodSperimentazione and
            ' CodSpecializzazione stand in the places of CodSpr and CodSpe.
            Dim ikey = BaseDataTable.Rows(i)("codScuola").ToString.Trim & BaseDataTable.Rows(i)("classe").ToString.Trim & BaseDataTable.Rows(i)("sezione").ToString.Trim & BaseDataTable.Rows(i)("CodSperimentazione").ToString.Trim & BaseDataTable.Rows(i)("CodSpecializzazione").ToString.Trim

            BaseDataTable.Rows(i)("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
            BaseDataTable.Rows(i)("VersioneProgramma") = InfoUtente.Version & " " & InfoAzienda._DatiAziendali.RagSoc
            BaseDataTable.Rows(i)("ProvinciaSelezionata") = strProvincieSelezionate

            ' A Hashtable returns Nothing for a missing key. Such rows get 0 here and are gathered
            ' in UnkAlunni, so they can be removed after the loop without shifting the indexes it
            ' walks.
            If SommaAlunni(ikey) Is Nothing Then
                BaseDataTable.Rows(i)("NumAlunni") = 0
                If UnkAlunni Is Nothing Then
                    Array.Resize(UnkAlunni, 1)
                    UnkAlunni(0) = BaseDataTable.Rows(i)
                Else
                    Array.Resize(UnkAlunni, UnkAlunni.Length + 1)
                    UnkAlunni(UnkAlunni.Length - 1) = BaseDataTable.Rows(i)
                End If
            Else
                Try
                    ' Alunni is converted through its string form, so a DBNull value becomes "",
                    ' CInt throws, and the count becomes 0.
                    BaseDataTable.Rows(i)("NumAlunni") = CInt(SommaAlunni(ikey).ToString)
                Catch ex As Exception
                    BaseDataTable.Rows(i)("NumAlunni") = 0
                End Try
            End If

        Next
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive ......")
        ' Rows with no entry in the pupil map are left out of the print, while rows whose stored
        ' count failed conversion stay in with 0.
        If Not UnkAlunni Is Nothing AndAlso UnkAlunni.Length > 0 Then
            For i = 0 To UnkAlunni.Length - 1
                BaseDataTable.Rows.Remove(UnkAlunni(i))
            Next
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

        If iFlagCompatta Then
            If Not ckAbilitaSaltoPagina_Compatte.Checked Then
                Dim _DW As DataView = BaseDataTable.AsDataView
                _DW.Sort = "Titolo ASC,Classe ASC,Sezione ASC"
                Dim frmAnteprimaStampa As New FrmAntePrimaStampe("StampaStaticheAdozioniScuole_Compatte", False, "", _DW, Nothing, False, False, "", "")
                frmAnteprimaStampa.ShowDialog(Me)
                frmAnteprimaStampa.Dispose()
            Else
                Dim _DW As DataView = BaseDataTable.AsDataView
                _DW.Sort = "Titolo ASC,Classe ASC,Sezione ASC"
                Dim frmAnteprimaStampa As New FrmAntePrimaStampe("StampaStaticheAdozioniScuole_Compatte_SaltoPagina", False, "", _DW, Nothing, False, False, "", "")
                frmAnteprimaStampa.ShowDialog(Me)
                frmAnteprimaStampa.Dispose()
            End If
        Else
            If Not ckAbilitaSaltoPagina_Valorizzate.Checked Then
                Dim _DW As DataView = BaseDataTable.AsDataView
                _DW.Sort = "Classe ASC,Sezione ASC,Titolo ASC"
                Dim frmAnteprimaStampa As New FrmAntePrimaStampe("StampaStaticheAdozioniScuole", False, "", _DW, Nothing, False, False, "", "")
                frmAnteprimaStampa.ShowDialog(Me)
                frmAnteprimaStampa.Dispose()
            Else
                Dim _DW As DataView = BaseDataTable.AsDataView
                _DW.Sort = "Classe ASC,Sezione ASC,Titolo ASC"
                Dim frmAnteprimaStampa As New FrmAntePrimaStampe("StampaStaticheAdozioniScuole_SaltoPagina", False, "", _DW, Nothing, False, False, "", "")
                frmAnteprimaStampa.ShowDialog(Me)
                frmAnteprimaStampa.Dispose()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Adds the five extra report columns to the deduplicated table. The row loop in
    ''' avviaStampaXScuola fills AnnoScolastico, ProvinciaSelezionata, VersioneProgramma and
    ''' NumAlunni.
    ''' </summary>
    Private Sub AggiungiColonneEditore(ByRef iDtStampa As DataTable)
        iDtStampa.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        iDtStampa.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        iDtStampa.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        iDtStampa.Columns.Add("NumAlunni", Type.GetType("System.Int32"))
        iDtStampa.Columns.Add("DescT", Type.GetType("System.String"))
    End Sub

    ''' <summary>
    ''' Returns either "" or a series of " AND ..." conditions, which are appended unchanged to both
    ''' the SQL and the DataView filter. For this reason it uses only forms that the caller feeds to
    ''' both, such as IN, LIKE, len and isnull.
    ''' </summary>
    Private Function DeterminaSubFilter() As String
        Dim whereSottoFiltro As String = ""
        ' When CK_TA_TUTTI is ticked, the purchase, start-of-cycle and new-adoption checks in this
        ' block are ignored.
        If CK_TA_TUTTI.Checked = False Then
            If CK_TA_NONINPOSSESSO.Checked = True Then
                whereSottoFiltro &= " AND Acquistare='S'"
            End If
            If CK_TA_INIZIOCICLO.Checked = True Then
                ' Keeps only the first class of each cycle. For MM/1M that is class 1, for EE/1E
                ' it is classes 1 or 4, and for every other school type it is classes 1 or 3.
                whereSottoFiltro &= " AND (" & _
                                    "     (CodTipoSc IN ('MM', '1M') and Classe=1) OR " & _
                                    "     (CodTipoSc IN ('EE','1E')  and classe IN (1,4)) OR " & _
                                    "     (CodTipoSc NOT IN ('EE','1E','MM', '1M') and classe IN (1,3))" & _
                                    "     )"
            End If
            If CK_TA_INIZIOCICLO_SOLO_NAD.Checked = True Then
                whereSottoFiltro &= " AND Nuova='S'"
            End If

        End If

        ' In each ck_PA_ pair, the first box turns the condition on and the Escludi box flips it
        ' from "only these" to "all but these".
        If ck_PA_Paritarie.Checked Then
            If Ck_Escludi_Tutti_Paritarie.Checked Then
                whereSottoFiltro &= " AND  " & " tipoIstituto NOT IN  ('1E','1M','XX')"
            Else
                whereSottoFiltro &= " AND  " & " tipoIstituto IN  ('1E','1M','XX')"
            End If
        End If

        If ck_PA_Consigliati.Checked Then
            If Ck_Escludi_Tutti_Consigliati.Checked Then
                whereSottoFiltro &= " AND len(isnull(consigliato,''))=0"
            Else
                whereSottoFiltro &= " AND len(isnull(consigliato,''))>0"
            End If
        End If

        If Ck_PA_Digitali.Checked Then
            If Ck_Escludi_Tutti_Digitali.Checked Then
                whereSottoFiltro &= " AND ALIVA<>'22'"
            Else
                whereSottoFiltro &= " AND ALIVA='22'"
            End If
        End If

        ' A NOT IN list of subject names is built from the Motorie and Religione boxes, and its
        ' trailing comma is cut before the list is closed.
        If ck_PA_Motorie.Checked = True OrElse ck_PA_Religione.Checked Then
            whereSottoFiltro &= " AND materia not in ("
            Dim materieexc As String = ""
            If ck_PA_Motorie.Checked Then
                materieexc &= "'SCIENZE MOTORIE E SPORTIVE',"
            End If
            If ck_PA_Religione.Checked Then
                materieexc &= "'RELIGIONE','RELIGIONE CATTOLICA',"
            End If

            If materieexc.Trim.Length > 0 AndAlso materieexc.EndsWith(",") Then
                materieexc = materieexc.Substring(0, materieexc.Trim.Length - 1)
            End If
            whereSottoFiltro &= materieexc & ")"
        End If


        ' Nuova='S' is added only if the start-of-cycle option has not already added it, so the
        ' condition never appears twice.
        If CK_TA_NUOVAADOZIONE.Checked = True Then
            If Not whereSottoFiltro.Contains("Nuova") Then
                whereSottoFiltro &= " AND Nuova='S'"
            End If
        End If

        If ck_PA_Dizionari.Checked Then
            ' The pattern has a space before DIZIONARI, so only subject names with a word before
            ' it are excluded.
            whereSottoFiltro &= " AND not  materia like   '% DIZIONARI%'"
        End If

        Return whereSottoFiltro
    End Function

    ''' <summary>
    ''' Changes made while _inLoading is set are ignored. Otherwise the province selection is
    ''' reapplied and PopolaSleCodIsbn refreshes the ISBN list. Any wait form still visible
    ''' afterwards is then closed.
    ''' </summary>
    Private Sub IGridProvince_AfterCommitEdit(ByVal sender As Object, ByVal e As EvteRio.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles IGridProvince.AfterCommitEdit
        If _inLoading Then Exit Sub
        ApplicaCheckProvincia(True)
        PopolaSleCodIsbn()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub
#End Region

End Class
