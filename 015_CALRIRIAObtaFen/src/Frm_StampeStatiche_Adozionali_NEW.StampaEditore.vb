' Builds the data behind the static adoption prints, grouped by publisher or by discipline, and
' opens a print preview for it. GetDataTableAvviaStampaEditore turns the form's selections into
' two filter strings. One uses table-qualified columns for a fresh database load. The other uses
' bare column names and is applied as a RowFilter to an already-loaded cached table. It then
' removes duplicate rows, fills in the extra report columns and drops rows according to each
' publisher's school-type flags. avviaStampaXEditore calls it, shows the result in
' FrmAntePrimaStampe and, with the builder, shares the wait form and the _inLoading flag, which
' must be cleared on every exit.
Option Compare Text

Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports EvteRio.Windows
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors
Imports DevExpress
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.CaricamentoDati
Imports DevExpress.XtraSplashScreen
Imports System.Drawing.Printing
Imports CALRIRIA.INTERFACCE
Imports CALRIRIA.DATABASE
Imports CALRIRIA.BACKUP
Imports CALRIRIA.DATABASE.backup
Imports DevExpress.Exceptions
Imports CALRIRIA.STRUTTURE.Statistiche
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.Export
Imports CALRIRIA.STAMPE
Imports CALRIRIA.STAMPE.Istituzioni
Imports CALRIRIA.UTILITY

Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns Nothing after showing a message whenever a selection is missing or nothing matches;
    ''' the caller then closes the wait form and clears _inLoading. iFlagtotali skips the
    ''' student-count lookup and the province restriction on the school map. iFlagEsportazione keeps
    ''' the agent columns even when no agent is selected.
    ''' </summary>
    Private Function GetDataTableAvviaStampaEditore(ByVal iFlagtotali As Boolean, ByVal iFlagEsportazione As Boolean) As DataTable
        ' The caption depends on which grid is visible and on the totals flag. For example, with
        ' the publisher grid visible and totals requested it reads "Caricamento Dati Stampa Elenco
        ' Editori (Totali) in Corso".
        Dim msg As String = "Caricamento Dati Stampa Elenco "
        If dgvEditori.Visible Then
            msg &= "Editori"
        Else
            msg &= "Materie"
        End If
        If iFlagtotali = True Then
            msg &= " (Totali) in Corso"
        Else
            msg &= " in Corso"
        End If
        ' The wait form is opened only when it is not already showing, so a caller that opened it
        ' earlier does not get a second one.
        If WaitManager.IsSplashFormVisible = False Then
            WaitManager.ShowWaitForm()
            WaitForm.SetCaption("Caricamento")
            WaitForm.SetDescription(msg)
        End If

        ' filter_tot holds bare column names for the cached table and filter holds qualified names
        ' for the database query. Both start as an always-true clause, so every later condition
        ' can simply be appended with "and".
        Dim filter_tot As String = " 1=1  "
        Dim filter As String = "1=1"
        'Gestione Province Selezionate 
        If WhereIdProvinceSelezionate.Trim().Length = 0 Then 'NON e' mai Stata RIchiamata ANCHE CON ESPORTA GRIGLIA
            ' Runs only when the province list is still empty; the province clauses further down
            ' read WhereIdProvinceSelezionate after this point.
            GetWhereidProvincia()
        End If
        Dim whereEditori As String = ""
        Dim whereMaterie As String = ""
        Dim whereTipoScuole As String = ""
        Dim whereCodScuola As String = ""
        ' In discipline mode the selection is a list of subjects plus the school types they belong
        ' to. In every other mode it is a list of publisher codes.
        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            ' Group entries are skipped, and codes are joined unquoted with a trailing comma. If
            ' the wait form was closed, each pass reopens it and adds a dot to the caption.
            For i As Integer = 0 To _ArrayIndiciEditori.Count - 1
                If _ArrayIndiciEditori.Item(i).isgruppo = False Then
                    whereEditori &= _ArrayIndiciEditori.Item(i).CODED & ","
                End If

                If WaitManager.IsSplashFormVisible = False Then
                    msg &= "."
                    WaitManager.ShowWaitForm()
                End If

                WaitForm.SetCaption("Caricamento")
                WaitForm.SetDescription(msg)

            Next
            ' The list is empty when nothing was selected or when every selected entry was a
            ' group.
            If whereEditori.Trim.Length = 0 Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare Almeno un Editore")
                Me._inLoading = False
                Return Nothing
            Else
                ' Drops the trailing comma, so "12,15," becomes "12,15".
                whereEditori = whereEditori.Substring(0, whereEditori.Trim.Length - 1)
            End If
        Else
            For i As Integer = 0 To _ArrayIndiciMaterie.Count - 1
                ' Each subject is quoted with embedded apostrophes doubled, so L'arte becomes
                ' 'L''arte'.
                whereMaterie &= "'" & _ArrayIndiciMaterie.Item(i).Materia.Trim().Replace("'", "''") & "',"
                ' Collects each of EE, MM and SU at most once; any other school type adds nothing.
                ' Under Option Compare Text these Case comparisons ignore letter case.
                Select Case _ArrayIndiciMaterie.Item(i).TipoScuola
                    Case Is = "EE"
                        If Not whereTipoScuole.Contains("EE") Then
                            whereTipoScuole &= "EE,"
                        End If
                    Case Is = "MM"
                        If Not whereTipoScuole.Contains("MM") Then
                            whereTipoScuole &= "MM,"
                        End If
                    Case Is = "SU"
                        If Not whereTipoScuole.Contains("SU") Then
                            whereTipoScuole &= "SU,"
                        End If
                End Select

            Next
            If whereMaterie.Trim.Length = 0 Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare Almeno una Disciplina")
                Me._inLoading = False
                Return Nothing
            Else
                whereMaterie = whereMaterie.Substring(0, whereMaterie.Trim.Length - 1)
                ' whereTipoScuole stays empty when no selected subject had one of the three types,
                ' and then no CodTiposc clause is added below.
                If whereTipoScuole.Trim.Length > 0 Then whereTipoScuole = whereTipoScuole.Substring(0, whereTipoScuole.Trim.Length - 1)
            End If
        End If
        If txtCodScuola.Text.Trim.Length > 0 Then
            ' An explicitly typed school code is quoted, and it disables the agent restriction
            ' that follows.
            whereCodScuola = "'" & txtCodScuola.Text.Trim.Replace("'", "''") & "'"
        End If

        ' The agent restriction applies only when no school code was typed.
        If _IdSubAgenteSelezionato > 0 AndAlso whereCodScuola.Trim.Length = 0 Then
            filter_tot &= " and idsubAgente=" & _IdSubAgenteSelezionato

            CALRIRIA.CaricamentoDati.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
            ' The old filter is cleared before the new one is set, then the zone view is checked
            ' for at least one row for the agent.
            InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
            InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato
            If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "OK", "L'agente <b>" & SLE_SubAgente.Text & "</b> Non ha nessuno zonario associato", Costanti.Interfacce.Messaggio.Tipo.informazione)
                Me._inLoading = False
                Return Nothing
            End If
            ' When GestioneAgenti is 1, the restriction uses zone codes on CodicexZonario in
            ' filter_tot only. Otherwise the agent's school codes from the zone view go into
            ' whereCodScuola, which later reaches both filters.
            If InfoAzienda._DatiAziendali.GestioneAgenti = 1 Then
                Dim obj As New DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti
                Dim idagente As Integer = -1
                If Me._IdSubAgenteSelezionato > 0 Then
                    idagente = Me._IdSubAgenteSelezionato
                End If

                ' The shared error text is cleared first so that an earlier failure is not read as
                ' a failure of this call.
                ERRORI._GenericError = ""
                Dim dt As DataTable = obj._GetCodiciMeccanograficiCOncatCodEd(Me._IdSubAgenteSelezionato, Errori._GenericError)
                If String.IsNullOrEmpty(Errori._GenericError) = False OrElse dt Is Nothing Then
                    If WaitManager.IsSplashFormVisible = True Then
                        WaitManager.CloseWaitForm()
                    End If
                    System.Windows.Forms.MessageBox.Show(Errori._GenericError)
                    Return Nothing
                End If
                Dim whereAgenti As String = ""
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Each zone code is quoted and comma-joined, e.g. 'Z1','Z2', and the trailing
                    ' comma is removed below.
                    whereAgenti &= "'" & dt.Rows(i).Item("codiceZonario") & "',"
                Next
                If String.IsNullOrEmpty(whereAgenti) = False Then
                    whereAgenti = whereAgenti.Substring(0, whereAgenti.Trim.Length - 1)
                    filter_tot &= " and  CodicexZonario in (" & whereAgenti & ")"
                End If
            Else
                For i As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                    ' Contains on the text built so far skips a school code that is already
                    ' present in the list.
                    If whereCodScuola.Contains(InfoDataTable.DATI.Zonario._DwZonario.Item(i).Item("CODmeccanografico").ToString()) = False Then
                        whereCodScuola &= "'" & InfoDataTable.DATI.Zonario._DwZonario.Item(i).Item("CODmeccanografico").ToString() & "',"
                    End If
                Next
                whereCodScuola = whereCodScuola.Substring(0, whereCodScuola.Trim.Length - 1)
            End If

        End If

        If WhereIdProvinceSelezionate.Trim().Length > 0 Then 'NON e' mai Stata RIchiamata ANCHE CON ESPORTA GRIGLIA

            ' A comma means several provinces and an IN list; otherwise equality is used. For
            ' example "12" gives "Scuole.IDProvincia =12", while "12,15" gives "Scuole.IDProvincia
            ' in ( 12,15)".
            If WhereIdProvinceSelezionate.Contains(",") Then
                filter &= " And Scuole.IDProvincia in ( " & WhereIdProvinceSelezionate & ") "
                filter_tot &= " And IDProvincia in ( " & WhereIdProvinceSelezionate & ") "
            Else
                filter &= " And Scuole.IDProvincia =" & WhereIdProvinceSelezionate
                filter_tot &= " And IDProvincia =" & WhereIdProvinceSelezionate
            End If
        End If

        ' The same comma test picks IN or equality for publisher codes, with libri.CodEd in the
        ' database filter and CodEd in the cached filter.
        If whereEditori.Trim.Length > 0 Then
            If whereEditori.Contains(",") Then
                filter &= " and libri.CodEd in (" & whereEditori & ") "
                filter_tot &= " and CodEd in (" & whereEditori & ") "
            Else
                filter &= " And libri.CodEd = " & whereEditori
                filter_tot &= " And CodEd = " & whereEditori
            End If
        End If

        ' The subject column is Disciplina in the database filter and Materia in the cached
        ' filter.
        If whereMaterie.Trim.Length > 0 Then
            If whereMaterie.Contains(",") Then
                filter &= " And Disciplina In (" & whereMaterie & ")"
                filter_tot &= " And Materia In (" & whereMaterie & ")"
            Else
                filter &= " And Disciplina =" & whereMaterie
                filter_tot &= " And Materia =" & whereMaterie
            End If
            ' School types map onto CodTiposc in the cached filter only: EE stands for '1E','EE',
            ' MM for '1M','MM', and SU for every other code. For example, EE with SU gives "not In
            ' ('1M','MM')". All three together add no clause.
            If whereTipoScuole.Contains("EE") AndAlso whereTipoScuole.Contains("MM") = False AndAlso whereTipoScuole.Contains("SU") = False Then
                filter_tot &= " And CodTiposc  In ('1E','EE')"
            End If
            If whereTipoScuole.Contains("EE") = False AndAlso whereTipoScuole.Contains("MM") AndAlso whereTipoScuole.Contains("SU") = False Then
                filter_tot &= " And CodTiposc  In ('1M','MM')"
            End If
            If whereTipoScuole.Contains("EE") = False AndAlso whereTipoScuole.Contains("MM") = False AndAlso whereTipoScuole.Contains("SU") Then
                filter_tot &= " And CodTiposc NOT In ('1E','EE','1M','MM')"
            End If
            If whereTipoScuole.Contains("EE") AndAlso whereTipoScuole.Contains("MM") AndAlso whereTipoScuole.Contains("SU") = False Then
                filter_tot &= " And CodTiposc In ('1E','EE','1M','MM')"
            End If
            If whereTipoScuole.Contains("EE") AndAlso whereTipoScuole.Contains("MM") = False AndAlso whereTipoScuole.Contains("SU") Then
                filter_tot &= " And CodTiposc not In ('1M','MM')"
            End If
            If whereTipoScuole.Contains("EE") = False AndAlso whereTipoScuole.Contains("MM") AndAlso whereTipoScuole.Contains("SU") Then
                filter_tot &= " And CodTiposc not In ('1E','EE')"
            End If
            If whereTipoScuole.Contains("EE") AndAlso whereTipoScuole.Contains("MM") AndAlso whereTipoScuole.Contains("SU") Then
            End If
            ' The new-adoption restriction exists only in discipline mode and only in the cached
            ' filter.
            If CK_TA_NUOVAADOZIONE.Checked = True Then
                filter_tot &= " And NuovaAdozione='S'"
            End If
        End If
        Dim whereDatiProt As String = ""
        Dim Dataprot As String() = Nothing
        ' The protocol date is expected as gg/mm/aaaa; fewer than three slash-separated parts
        ' aborts the print.
        If txtDataProt.Text.Trim.Length > 0 Then
            Dataprot = txtDataProt.Text.Split("/"c)
            If Dataprot.Length < 3 Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                CalririaMessageBox.ShowInformazione("Attenzione", "Data Protocollo non valida (gg/mm/aaaa)")
                Me._inLoading = False
                Return Nothing
            End If

            ' Months 05 to 12 become English abbreviations, and any other month leaves the prefix
            ' empty. A leading zero on the day becomes a space, so "07/09/2023" gives "sep  7
            ' 2023" and "15/10/2023" gives "oct 15 2023". A month such as 01 gives only "15 2023".
            Select Case Dataprot(1)
                Case Is = "05"
                    whereDatiProt = "May "
                Case Is = "06"
                    whereDatiProt = "Jun "
                Case Is = "07"
                    whereDatiProt = "jul "
                Case Is = "08"
                    whereDatiProt = "aug "
                Case Is = "09"
                    whereDatiProt = "sep "
                Case Is = "10"
                    whereDatiProt = "oct "
                Case Is = "11"
                    whereDatiProt = "nov "
                Case Is = "12"
                    whereDatiProt = "dec "
            End Select
            If Dataprot(0).Trim.StartsWith("0") Then
                whereDatiProt &= " " & Dataprot(0).Substring(1, 1) & " " & Dataprot(2)
            Else
                whereDatiProt &= Dataprot(0) & " " & Dataprot(2)
            End If
        End If
        ' The schools returned for the protocol date are appended to whereCodScuola, after a
        ' separating comma when codes are already there. If the lookup returns no rows, the date
        ' adds no restriction.
        If String.IsNullOrEmpty(whereDatiProt) = False Then
            Dim obj As New DATABASE.Mapping.DATI.TBL.TBL_Protocollo
            ERRORI._GenericError = ""
            Dim dt As DataTable = obj._GetListCodScuolaProtocolli(whereDatiProt, "", Errori._GenericError)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                If whereCodScuola.Trim.Length > 0 Then whereCodScuola &= ","
                For i As Integer = 0 To dt.Rows.Count - 1
                    whereCodScuola &= "'" & dt.Rows.Item(i).Item("CodScuola").ToString() & "',"
                Next
                whereCodScuola = whereCodScuola.Substring(0, whereCodScuola.Trim.Length - 1)
            End If
        End If

        ' The school restriction, gathered from the typed code, the agent zones and the protocol
        ' date, goes into both filters, as IN or as equality.
        If whereCodScuola.Trim.Length > 0 Then
            If whereCodScuola.Contains(",") Then
                filter_tot &= " and CodScuola in (" & whereCodScuola & ")"
                filter &= " and Adozioni.CodScuola in (" & whereCodScuola & ")"
            Else
                filter_tot &= " and CodScuola =" & whereCodScuola
                filter &= " and Adozioni.CodScuola =" & whereCodScuola
            End If
        End If

        ' ISBN text containing a hyphen is ignored.
        If SLE_iSBN.Text.Trim.Length > 0 AndAlso SLE_iSBN.Text.Contains("-") = False Then
            filter_tot &= " and ISBN='" & SLE_iSBN.Text.Trim().Replace("'", "''") & "'"
            filter &= " and libri.CodISBN='" & SLE_iSBN.Text.Trim().Replace("'", "''") & "'"
        End If
        ' The extra sub-filter is appended to the cached filter only, not to the database filter.
        filter_tot &= DeterminaSubFilter()

        If Ck_Ado_PerDisciplina.Checked = True Then
            If CK_TA_INIZIOCICLO.Checked = True Then
            End If
        End If
        Me._DwAdozioniLibriSwap = Nothing

        ' Without a cached table, rows are loaded from the database with the qualified filter and
        ' the view has no row filter. Otherwise the bare-name filter is applied to the cache. Both
        ' views sort by CodScuola, Classe and Sezione, so the two filters must describe the same
        ' restriction.
        If InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe Is Nothing Then
            Errori._GenericError = ""
            Dim dtAdozioni As DataTable = CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibriFiltrata(InfoAzienda._DatiAziendali, filter, Errori._GenericError)
            If String.IsNullOrEmpty(Errori._GenericError) = False Then
                If WaitManager.IsSplashFormVisible = True Then
                    WaitManager.CloseWaitForm()
                End If
                System.Windows.Forms.MessageBox.Show(Errori._GenericError)
                Return Nothing
            End If
            _DwAdozioniLibriSwap = New DataView(dtAdozioni, "", "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
        Else
            _DwAdozioniLibriSwap = New DataView(InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe, filter_tot, "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
        End If
        If WaitManager.IsSplashFormVisible = False Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription("Caricamento Dati Adozionali")
        ERRORI._GenericError = ""
        ' An empty result ends the print with a message instead of an empty preview.
        If _DwAdozioniLibriSwap Is Nothing OrElse _DwAdozioniLibriSwap.Count = 0 Then
            If WaitManager.IsSplashFormVisible = True Then
                WaitManager.CloseWaitForm()
            End If

            CalririaMessageBox.ShowInformazione("Attenzione", "Nessuna Adozione Rilevata per i filtri applicati ")
            Me._inLoading = False

            Return Nothing
        End If

        If WaitManager.IsSplashFormVisible = False Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche .")
        ' ToTable copies the view's rows into a new table, so the column removals and edits below
        ' do not touch the cached table.
        Dim dwAdozioniAGG As DataTable = _DwAdozioniLibriSwap.ToTable
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche ..")
        ' The agent columns are dropped only when no agent is selected (a negative id) and the
        ' data is not being exported.
        If Me._IdSubAgenteSelezionato < 0 AndAlso iFlagEsportazione = False Then
            dwAdozioniAGG.Columns.Remove("idSubAgente")
            dwAdozioniAGG.Columns.Remove("Subagente")
        End If

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche ...")
        ' DataRowComparer compares every column value, so rows that are identical across all
        ' columns, for example after the agent columns were dropped, collapse into one.
        Dim l As List(Of DataRow) = dwAdozioniAGG.AsEnumerable.Distinct(DataRowComparer.Default).ToList
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche ....")

        ' Clone copies only the schema, and each distinct row is copied into it by column
        ' position.
        Dim datatableDistinc As DataTable = dwAdozioniAGG.Clone
        For Each FileFadoz In l
            Dim NewRow As DataRow = datatableDistinc.NewRow
            For i As Integer = 0 To dwAdozioniAGG.Columns.Count - 1
                NewRow(i) = FileFadoz(i)
            Next
            datatableDistinc.Rows.Add(NewRow)
        Next
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche .....")
        dwAdozioniAGG = New DataTable("Stampe")
        dwAdozioniAGG = datatableDistinc.AsDataView.Table

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive Generiche ......")
        ' The columns written below (VersioneProgramma, DescT, AnnoScolastico, NumAlunni) must
        ' exist in the table after this call, otherwise those assignments fail.
        AggiungiColonneEditore(dwAdozioniAGG)

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore .")

        If iFlagtotali = False Then
            Me._DwMappaScuolaSwap.RowFilter = ""
            If Me.WhereIdProvinceSelezionate.Trim().Length > 0 Then 'NON e' mai Stata RIchiamata ANCHE CON ESPORTA GRIGLIA
                Me._DwMappaScuolaSwap.RowFilter = ""
                ' DataView substring is 1-based, so this keeps the first two characters of the
                ' school code and matches them against the selected province abbreviations.
                Me._DwMappaScuolaSwap.RowFilter = " substring(codscuola, 1, 2) In  ( " & Me.WhereSiglaProvinceSelezionate & ")"
            End If
        End If
        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore ..")

        ' The map goes from school, class, section, CodSpr and CodSpe, trimmed and concatenated,
        ' to Alunni. Only the first row per key is stored, because Hashtable.Add throws on a
        ' duplicate key.
        Dim hs As New Hashtable

        If iFlagtotali = False Then
            For k As Integer = 0 To Me._DwMappaScuolaSwap.Count - 1
                Dim chiave As String = Me._DwMappaScuolaSwap(k)("CodScuola").ToString().Trim() & Me._DwMappaScuolaSwap(k)("Classe").ToString().Trim() & Me._DwMappaScuolaSwap(k)("Sezione").ToString().Trim() & Me._DwMappaScuolaSwap(k)("CodSpr").ToString().Trim() & Me._DwMappaScuolaSwap(k)("CodSpe").ToString().Trim()

                Dim AGGhs As Boolean = False
                If hs.Count = 0 Then
                    AGGhs = True
                Else
                    If hs.ContainsKey(chiave) = True Then
                        AGGhs = False
                    Else
                        AGGhs = True
                    End If
                End If
                If AGGhs = True Then
                    hs.Add(Me._DwMappaScuolaSwap(k)("CodScuola").ToString().Trim() & Me._DwMappaScuolaSwap(k)("Classe").ToString().Trim() & Me._DwMappaScuolaSwap(k)("Sezione").ToString().Trim() & Me._DwMappaScuolaSwap(k)("CodSpr").ToString().Trim() & Me._DwMappaScuolaSwap(k)("CodSpe").ToString().Trim(), Me._DwMappaScuolaSwap(k)("Alunni"))
                End If
            Next
        End If

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore ...")

        ' The report subtitle lists the selected province names, then the checked T.A. options,
        ' then the digital choice and the agent.
        Dim descrizioneFiltri As String = ""
        For i As Integer = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(i).Cells("SEL").Value = True Then
                descrizioneFiltri &= IGridProvince.Rows(i).Cells("NomeProvincia").Value & ","
            End If
        Next
        If descrizioneFiltri.Trim.Length > 0 Then
            descrizioneFiltri = descrizioneFiltri.Trim.Substring(0, descrizioneFiltri.Trim.Length - 1)
        End If
        If CK_TA_TUTTI.Checked Then
            descrizioneFiltri &= " - T.A. :" & CK_TA_TUTTI.Text

        End If
        If CK_TA_INIZIOCICLO.Checked Then
            descrizioneFiltri &= " - T.A. :" & CK_TA_INIZIOCICLO.Text

        End If
        If CK_TA_NONINPOSSESSO.Checked Then
            descrizioneFiltri &= " - T.A. :" & CK_TA_NONINPOSSESSO.Text

        End If
        If CK_TA_NUOVAADOZIONE.Checked Then
            descrizioneFiltri &= " - T.A. :" & CK_TA_NUOVAADOZIONE.Text

        End If
        ' Only the provinces and the T.A. options go inside the parentheses. For example
        ' "Roma,Latina" with one option gives "(Roma,Latina - T.A. :X)", and the digital and agent
        ' parts are added after it.
        descrizioneFiltri = "(" & descrizioneFiltri & ")"

        If Ck_PA_Digitali.Checked Then
            If Ck_Escludi_Tutti_Digitali.Checked = True Then
                descrizioneFiltri &= " - NO DIGITALI"
            Else
                descrizioneFiltri &= " - SOLO DIGITALI"
            End If
        End If
        If Me._IdSubAgenteSelezionato > 0 Then
            descrizioneFiltri &= vbCrLf & " per l'Agente " & Me.SLE_SubAgente.Text.Trim.ToUpper
        End If

        WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore ....")

        ' Every row gets the same version, filter and year values, so the report can read them
        ' from any row.
        Array.ForEach(dwAdozioniAGG.AsEnumerable.ToArray, Sub(row As DataRow) row("VersioneProgramma") = InfoUtente.Version & " " & InfoAzienda._DatiAziendali.RagSoc)
        Array.ForEach(dwAdozioniAGG.AsEnumerable.ToArray, Sub(row As DataRow) row("DescT") = descrizioneFiltri)
        Array.ForEach(dwAdozioniAGG.AsEnumerable.ToArray, Sub(row As DataRow) row("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale)
        If iFlagtotali = False Then

            For k As Integer = 0 To dwAdozioniAGG.Rows.Count - 1

                ' The key is built like the map key, with CodSperimentazione and
                ' CodSpecializzazione in place of CodSpr and CodSpe. A class missing from the map
                ' gets 0 students.
                Dim chiave As String = dwAdozioniAGG.Rows.Item(k).Item("codScuola").ToString().Trim() & dwAdozioniAGG.Rows.Item(k).Item("classe").ToString().Trim() & dwAdozioniAGG.Rows.Item(k).Item("sezione").ToString().Trim() & dwAdozioniAGG.Rows.Item(k).Item("CodSperimentazione").ToString().Trim() & dwAdozioniAGG.Rows.Item(k).Item("CodSpecializzazione").ToString().Trim()
                If hs.ContainsKey(chiave) = True Then
                    dwAdozioniAGG.Rows.Item(k).Item("NumAlunni") = CInt((hs.Item(chiave)).ToString)
                Else
                    dwAdozioniAGG.Rows.Item(k).Item("NumAlunni") = 0
                End If
                WaitManager.SetWaitFormDescription("Configurazione Colonne Aggiuntive x Editore " & (k + 1).ToString & "/" & dwAdozioniAGG.Rows.Count)
            Next

        End If
        ' Publishers enabled for all three school types are skipped. For the others, a matching
        ' row is removed when, in MOD_MANDATI mode, its publisher and province have no agency row,
        ' or when its school type is disabled for that publisher. MM and 1M count as MM, EE and 1E
        ' as EE, and everything else as SU.
        For w As Integer = 0 To Me._ArrayIndiciEditori.Count - 1
            If (Me._ArrayIndiciEditori.Item(w).ScuoleEE = True AndAlso Me._ArrayIndiciEditori.Item(w).ScuoleMM = True) AndAlso Me._ArrayIndiciEditori.Item(w).ScuoleSU = True Then
                Continue For
            End If
            Dim VARowEDRimozione() As DataRow = Nothing
            Dim j As Integer = 0
            For i As Integer = 0 To dwAdozioniAGG.Rows.Count - 1
                If dwAdozioniAGG.Rows.Item(i).Item("Coded") = Me._ArrayIndiciEditori.Item(w).CODED Then
                    Dim CODED As String = dwAdozioniAGG.Rows.Item(i)("codEd")
                    Dim CODProv As String = dwAdozioniAGG.Rows.Item(i)("idProvincia")
                    Dim dt As DataView = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView
                    ' The publisher code is quoted in this filter and the province id is not.
                    dt.RowFilter = "Coded='" & CODED & "' and idProvincia=" & CODProv

                    If dt.Count = 0 AndAlso Me._GruppoTipoStampaMANDATI_CONCORRENZA = "MOD_MANDATI" Then
                        ' The array grows by one slot for each row marked for removal.
                        ReDim Preserve VARowEDRimozione(j)
                        VARowEDRimozione(j) = dwAdozioniAGG.Rows(i)
                        j += 1
                        Continue For
                    End If
                    If Me._ArrayIndiciEditori.Item(w).ScuoleMM = False AndAlso (dwAdozioniAGG.Rows.Item(i).Item("tipoistituto") = "MM" OrElse dwAdozioniAGG.Rows.Item(i).Item("tipoistituto") = "1M") Then
                        ReDim Preserve VARowEDRimozione(j)
                        VARowEDRimozione(j) = dwAdozioniAGG.Rows(i)
                        j += 1
                        Continue For
                    Else
                        If Me._ArrayIndiciEditori.Item(w).ScuoleEE = False AndAlso (dwAdozioniAGG.Rows.Item(i).Item("tipoistituto") = "EE" OrElse dwAdozioniAGG.Rows.Item(i).Item("tipoistituto") = "1E") Then
                            ReDim Preserve VARowEDRimozione(j)
                            VARowEDRimozione(j) = dwAdozioniAGG.Rows(i)
                            j += 1
                            Continue For
                        End If
                        If Me._ArrayIndiciEditori.Item(w).ScuoleSU = False AndAlso (dwAdozioniAGG.Rows.Item(i).Item("tipoistituto") <> "EE" AndAlso dwAdozioniAGG.Rows.Item(i).Item("tipoistituto") <> "MM" AndAlso dwAdozioniAGG.Rows.Item(i).Item("tipoistituto") <> "1E" AndAlso dwAdozioniAGG.Rows.Item(i).Item("tipoistituto") <> "1M") Then
                            ReDim Preserve VARowEDRimozione(j)
                            VARowEDRimozione(j) = dwAdozioniAGG.Rows(i)
                            j += 1
                        Else
                        End If
                    End If
                Else
                End If


            Next
            ' Rows are removed only after the index loop ends; removing them inside it would shift
            ' the indices still being visited.
            If VARowEDRimozione IsNot Nothing AndAlso VARowEDRimozione.Length > 0 Then
                For i As Integer = 0 To VARowEDRimozione.Length - 1
                    dwAdozioniAGG.Rows.Remove(VARowEDRimozione(i))
                Next
            End If
        Next

        Return dwAdozioniAGG
    End Function
    ''' <summary>
    ''' Builds the data and shows it in a modal preview. Totals use the _Totali report sorted by
    ''' title; otherwise the report name follows the grouping mode. The wait form is closed before
    ''' each dialog opens.
    ''' </summary>
    Private Sub avviaStampaXEditore(ByVal iFlagTotali As Boolean)
        Dim iDatatable As DataTable = GetDataTableAvviaStampaEditore(iFlagTotali, False)
        If iDatatable Is Nothing Then
            If WaitManager.IsSplashFormVisible = True Then
                WaitManager.CloseWaitForm()
            End If
            Me._inLoading = False
            Exit Sub
        End If
        If iFlagTotali = True Then
            If WaitManager.IsSplashFormVisible = True Then
                WaitManager.CloseWaitForm()
            End If
            Dim dv As DataView = iDatatable.AsDataView
            dv.Sort = "Titolo ASC"

            Dim frmanteprima As New FrmAntePrimaStampe("StampaStaticheAdozioniEditori_Totali", False, "", dv, Nothing, False, False, "", "")
            frmanteprima.ShowDialog(Me)
            frmanteprima.Dispose()
        Else
            Dim iTipoStampa As String = ""
            Dim iDataViewStampaEditore As DataView = Nothing
            iDataViewStampaEditore = iDatatable.AsDataView

            If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
                iTipoStampa = "StampaStaticheAdozioniEditori"
            Else
                iTipoStampa = "StampaStaticheAdozioniDisciplina"
            End If

            If WaitManager.IsSplashFormVisible = True Then
                WaitManager.CloseWaitForm()
            End If
            Dim frmanteprima As New FrmAntePrimaStampe(iTipoStampa, False, "", iDataViewStampaEditore, Nothing, False, False, "", "")
            frmanteprima.ShowDialog(Me)
            frmanteprima.Dispose()
        End If
        ' Closes any wait form still showing and clears _inLoading so the form accepts a new
        ' request.
        If WaitManager.IsSplashFormVisible = True Then
            WaitManager.CloseWaitForm()
        End If
        Me._inLoading = False
    End Sub
End Class
