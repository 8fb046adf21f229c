' Builds the data behind three zoning print previews for sub-agents and opens each one as a modal
' FrmAntePrimaStampe dialog. LanciaStampaxMarchio and LanciaStampaxScuola work from the form's
' _DtZonarioAgente_Cl1 for the sub-agent picked in SLE_SubAgente. Both stamp every row with the
' same header values and with the totals already shown in the form's tot_ text boxes. The first
' expands each school into one row per record of the reloaded Zonario table, while the second
' writes its extra columns into _DtZonarioAgente_Cl1 itself. LanciaStampaTUTTI instead queries
' each sub-agent with a positive id, computes that sub-agent's own totals and merges all rows into
' one grouped report. Option Compare Text makes string comparisons in this file case-insensitive,
' Select Case included.
Option Compare Text
Imports CALRIRIA.STRUTTURE

Partial Public Class Frm_SubAgente_Zonario_v2
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Variabili"
    'OGGETTI DI CLASSI
#End Region

#Region "Procedure Private"

    ''' <summary>
    ''' Prints the selected sub-agent's zoning broken down by publisher records. AsDataView.ToTable
    ''' copies the schema and rows of _DtZonarioAgente_Cl1, and clearing the rows at once keeps only
    ''' the schema, so the form's table is only read here. The copy inherits any columns
    ''' LanciaStampaxScuola already added to that table, which is why the column checks below are
    ''' needed.
    ''' </summary>
    Private Sub LanciaStampaxMarchio()
        'preparo lista per la stampa degli agenti
        Dim _StampoZonario As DataTable = _DtZonarioAgente_Cl1.AsDataView.ToTable
        _StampoZonario.Rows.Clear()

        Dim TotaleClassiEE_1 As Integer = 0
        Dim TotaleClassiEE_3 As Integer = 0
        Dim TotaleClassiMM_1 As Integer = 0
        Dim TotaleClassiSU_1 As Integer = 0
        Dim TotaleClassiSU_3 As Integer = 0
        Dim TotaleAlunniEE_1 As Integer = 0
        Dim TotaleAlunniEE_3 As Integer = 0
        Dim TotaleAlunniMM_1 As Integer = 0
        Dim TotaleAlunniSU_1 As Integer = 0
        Dim TotaleAlunniSU_3 As Integer = 0
        ' Columns.Add throws when a column of that name already exists, so each column is added
        ' only when the copied schema lacks it.
        Try
            If Not _StampoZonario.Columns.Contains("AnnoScolastico") Then _StampoZonario.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
            If Not _StampoZonario.Columns.Contains("Agenzia") Then _StampoZonario.Columns.Add("Agenzia", Type.GetType("System.String"))
            If Not _StampoZonario.Columns.Contains("VersioneProgramma") Then _StampoZonario.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
            If Not _StampoZonario.Columns.Contains("Classi3") Then _StampoZonario.Columns.Add("Classi3", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("Alunni3") Then _StampoZonario.Columns.Add("Alunni3", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("Agente") Then _StampoZonario.Columns.Add("Agente", Type.GetType("System.String"))
            If Not _StampoZonario.Columns.Contains("TotaleClassiEE_1") Then _StampoZonario.Columns.Add("TotaleClassiEE_1", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("TotaleClassiEE_3") Then _StampoZonario.Columns.Add("TotaleClassiEE_3", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("TotaleClassiMM_1") Then _StampoZonario.Columns.Add("TotaleClassiMM_1", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("TotaleClassiSU_1") Then _StampoZonario.Columns.Add("TotaleClassiSU_1", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("TotaleClassiSU_3") Then _StampoZonario.Columns.Add("TotaleClassiSU_3", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("TotaleAlunniEE_1") Then _StampoZonario.Columns.Add("TotaleAlunniEE_1", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("TotaleAlunniEE_3") Then _StampoZonario.Columns.Add("TotaleAlunniEE_3", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("TotaleAlunniMM_1") Then _StampoZonario.Columns.Add("TotaleAlunniMM_1", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("TotaleAlunniSU_1") Then _StampoZonario.Columns.Add("TotaleAlunniSU_1", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("TotaleAlunniSU_3") Then _StampoZonario.Columns.Add("TotaleAlunniSU_3", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("CodEd") Then _StampoZonario.Columns.Add("CodEd", Type.GetType("System.Int32"))
            If Not _StampoZonario.Columns.Contains("Editore") Then _StampoZonario.Columns.Add("Editore", Type.GetType("System.String"))
        Catch ex As Exception

        End Try


        TotaleClassiEE_1 = 0
        TotaleClassiEE_3 = 0
        TotaleClassiMM_1 = 0
        TotaleClassiSU_1 = 0
        TotaleClassiSU_3 = 0
        TotaleAlunniEE_1 = 0
        TotaleAlunniEE_3 = 0
        TotaleAlunniMM_1 = 0
        TotaleAlunniSU_1 = 0
        TotaleAlunniSU_3 = 0

        ' Totals come from the form's total text boxes, not from the rows. CInt throws on empty or
        ' non-numeric text, so those boxes must hold numbers before printing. The same ten values
        ' are written on every printed row.
        TotaleClassiEE_1 = CInt(tot_Classi1EE.Text)
        TotaleAlunniEE_1 = CInt(tot_alunni1EE.Text)
        TotaleClassiEE_3 = CInt(tot_Classi3EE.Text)
        TotaleAlunniEE_3 = CInt(tot_alunni3EE.Text)
        TotaleClassiMM_1 = CInt(tot_Classi1mm.Text)
        TotaleAlunniMM_1 = CInt(tot_alunni1mm.Text)
        TotaleClassiSU_1 = CInt(tot_Classi1SU.Text)
        TotaleAlunniSU_1 = CInt(tot_alunni1su.Text)
        TotaleClassiSU_3 = CInt(tot_Classi3su.Text)
        TotaleAlunniSU_3 = CInt(tot_alunni3su.Text)

        Dim dvSC As DataView = Nothing
        ' Reloads all Zonario data for the global school year on each print, so dvSC filters
        ' freshly loaded records rather than whatever was loaded before.
        CALRIRIA.CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
        dvSC = InfoDataTable.DATI.Zonario._DtZonario.AsDataView

        ' A sub-agent must be selected, since RowSub("id") is read late-bound for every school in
        ' the loop below.
        Dim RowSub As Object = SLE_SubAgente.GetSelectedDataRow

        For i As Integer = 0 To _DtZonarioAgente_Cl1.Rows.Count - 1
            dvSC.RowFilter = ""
            ' Matches this sub-agent's records for the current school code. Each match becomes one
            ' print row, so a school with three records yields three rows that repeat its columns,
            ' and a school with no match is left out of the print.
            dvSC.RowFilter = "idsubAgente=" & RowSub("id").ToString & " and CodMeccanografico='" & _DtZonarioAgente_Cl1.Rows(i)("codice") & "'"

            For Rig As Integer = 0 To dvSC.Count - 1
                Dim _newRow As DataRow = _StampoZonario.NewRow
                'assegno valori alla _newrow
                For CountCol As Integer = 0 To _StampoZonario.Columns.Count - 1
                    ' Columns are dispatched by uppercased caption. Added columns get header,
                    ' total or publisher values, and Case Else copies every other column from
                    ' school row i by caption, which relies on each caption naming a column of
                    ' _DtZonarioAgente_Cl1.
                    Select Case _StampoZonario.Columns(CountCol).Caption.ToUpper
                        Case "AGENTE"
                            _newRow("Agente") = SLE_SubAgente.Text
                        Case "ANNOSCOLASTICO"
                            _newRow("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                        Case "AGENZIA"
                            _newRow("Agenzia") = InfoAzienda._DatiAziendali.RagSoc
                        Case "VERSIONEPROGRAMMA"
                            _newRow("VersioneProgramma") = InfoUtente.Version
                        Case "TOTALECLASSIEE_1"
                            _newRow("TotaleClassiEE_1") = TotaleClassiEE_1
                        Case "TOTALECLASSIEE_3"
                            _newRow("TotaleClassiEE_3") = TotaleClassiEE_3
                        Case "TOTALECLASSIMM_1"
                            _newRow("TotaleClassiMM_1") = TotaleClassiMM_1
                        Case "TOTALECLASSISU_1"
                            _newRow("TotaleClassiSU_1") = TotaleClassiSU_1
                        Case "TOTALECLASSISU_3"
                            _newRow("TotaleClassiSU_3") = TotaleClassiSU_3
                        Case "TOTALEALUNNIEE_1"
                            _newRow("TotaleAlunniEE_1") = TotaleAlunniEE_1
                        Case "TOTALEALUNNIEE_3"
                            _newRow("TotaleAlunniEE_3") = TotaleAlunniEE_3
                        Case "TOTALEALUNNIMM_1"
                            _newRow("TotaleAlunniMM_1") = TotaleAlunniMM_1
                        Case "TOTALEALUNNISU_1"
                            _newRow("TotaleAlunniSU_1") = TotaleAlunniSU_1
                        Case "TOTALEALUNNISU_3"
                            _newRow("TotaleAlunniSU_3") = TotaleAlunniSU_3
                        Case "CODED"
                            ' The publisher code comes from the matched Zonario record, not from
                            ' the school row.
                            _newRow("CodEd") = dvSC(Rig).Item("CodEditore")
                        Case "EDITORE"
                            ' DBNull.ToString gives an empty string, so a missing or blank Sigla
                            ' falls back to the Editore value. A record with Sigla set prints the
                            ' Sigla value instead.
                            If String.IsNullOrEmpty(dvSC(Rig).Item("Sigla").ToString) Then
                                _newRow("Editore") = dvSC(Rig).Item("Editore")
                            Else
                                _newRow("Editore") = dvSC(Rig).Item("sigla")
                            End If
                        ' Class-3 counts are not split per record in this report and are written
                        ' as zero.
                        Case "CLASSI3"
                            _newRow("Classi3") = 0
                        Case "ALUNNI3"
                            _newRow("Alunni3") = 0
                        Case Else
                            _newRow(_StampoZonario.Columns(CountCol).Caption) = _DtZonarioAgente_Cl1.Rows(i)(_StampoZonario.Columns(CountCol).Caption)
                    End Select

                Next
                _StampoZonario.Rows.Add(_newRow)

            Next
        Next

        'richiamo la procedura di stampa per Zonario(TEMPORANEA nella GIADASOCIO)
        Dim NomeStampa As String = "Stampa_Zonario_Agente_xMarchio"
        Dim _StampaZonario As FrmAntePrimaStampe
        ' The report name selects the layout, and the filled copy is passed as its data view.
        ' ShowDialog blocks until the preview closes, and only then is the dialog disposed.
        _StampaZonario = New FrmAntePrimaStampe(NomeStampa, False, "", _StampoZonario.AsDataView, Nothing, False, False, "", "")
        _StampaZonario.ShowDialog(Me)
        _StampaZonario.Dispose()
    End Sub

    ''' <summary>
    ''' Prints one row per school of the selected sub-agent by writing header and total columns
    ''' straight into the form's _DtZonarioAgente_Cl1. Those columns stay on that table after the
    ''' print and reappear in later copies of its schema.
    ''' </summary>
    Private Sub LanciaStampaxScuola()
        ' There are no Contains checks here. On a second call the first Add throws a
        ' duplicate-name error, the catch swallows it and the remaining Adds are skipped. This
        ' works because one earlier successful call added all sixteen columns together.
        Try
            _DtZonarioAgente_Cl1.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
            _DtZonarioAgente_Cl1.Columns.Add("Agenzia", Type.GetType("System.String"))
            _DtZonarioAgente_Cl1.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
            _DtZonarioAgente_Cl1.Columns.Add("Classi3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("Alunni3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("Agente", Type.GetType("System.String"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiEE_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiEE_3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiMM_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiSU_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiSU_3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniEE_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniEE_3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniMM_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniSU_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniSU_3", Type.GetType("System.Int32"))
        Catch ex As Exception

        End Try

        Dim TotaleClassiEE_1 As Integer = 0
        Dim TotaleClassiEE_3 As Integer = 0
        Dim TotaleClassiMM_1 As Integer = 0
        Dim TotaleClassiSU_1 As Integer = 0
        Dim TotaleClassiSU_3 As Integer = 0
        Dim TotaleAlunniEE_1 As Integer = 0
        Dim TotaleAlunniEE_3 As Integer = 0
        Dim TotaleAlunniMM_1 As Integer = 0
        Dim TotaleAlunniSU_1 As Integer = 0
        Dim TotaleAlunniSU_3 As Integer = 0

        ' These are the same form totals as in the publisher print, and CInt throws here too on
        ' non-numeric text.
        TotaleClassiEE_1 = CInt(tot_Classi1EE.Text)
        TotaleAlunniEE_1 = CInt(tot_alunni1EE.Text)
        TotaleClassiEE_3 = CInt(tot_Classi3EE.Text)
        TotaleAlunniEE_3 = CInt(tot_alunni3EE.Text)
        TotaleClassiMM_1 = CInt(tot_Classi1mm.Text)
        TotaleAlunniMM_1 = CInt(tot_alunni1mm.Text)
        TotaleClassiSU_1 = CInt(tot_Classi1SU.Text)
        TotaleAlunniSU_1 = CInt(tot_alunni1su.Text)
        TotaleClassiSU_3 = CInt(tot_Classi3su.Text)
        TotaleAlunniSU_3 = CInt(tot_alunni3su.Text)

        ' Every row is overwritten on each call, so printing again after the totals or the
        ' selected sub-agent change refreshes all stamped values.
        For i As Integer = 0 To _DtZonarioAgente_Cl1.Rows.Count - 1
            _DtZonarioAgente_Cl1.Rows(i)("Agente") = SLE_SubAgente.Text
            _DtZonarioAgente_Cl1.Rows(i)("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
            _DtZonarioAgente_Cl1.Rows(i)("Agenzia") = InfoAzienda._DatiAziendali.RagSoc
            _DtZonarioAgente_Cl1.Rows(i)("VersioneProgramma") = InfoUtente.Version
            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiEE_1") = TotaleClassiEE_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiEE_3") = TotaleClassiEE_3
            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiMM_1") = TotaleClassiMM_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiSU_1") = TotaleClassiSU_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiSU_3") = TotaleClassiSU_3
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniEE_1") = TotaleAlunniEE_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniEE_3") = TotaleAlunniEE_3
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniMM_1") = TotaleAlunniMM_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniSU_1") = TotaleAlunniSU_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniSU_3") = TotaleAlunniSU_3
        Next

        'richiamo la procedura di stampa per Zonario(TEMPORANEA nella GIADASOCIO)
        Dim NomeStampa As String = "Stampa_Zonario_Agente"
        Dim _StampaZonario As FrmAntePrimaStampe
        ' Unlike the publisher print, the report reads the form's own table, including any columns
        ' earlier calls left on it.
        _StampaZonario = New FrmAntePrimaStampe(NomeStampa, False, "", _DtZonarioAgente_Cl1.AsDataView, Nothing, False, False, "", "")
        _StampaZonario.ShowDialog(Me)
        _StampaZonario.Dispose()
    End Sub

    ''' <summary>
    ''' Prints all sub-agents in one grouped report, computing each one's totals from its own
    ''' class-1 and class-3 tables instead of reading the form's text boxes.
    ''' </summary>
    Private Sub LanciaStampaTUTTI()
        ' The wait form is opened only if not already visible. It is closed just before the modal
        ' preview, so it does not sit over the dialog.
        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()
        WaitManager.SetWaitFormDescription("Caricamento Dati.")
        ' This is the base table that every sub-agent's rows are merged into. It comes from the
        ' same query with 9999 as the sub-agent argument, and any rows it returns also stay in the
        ' printed data.
        Dim _DtZonarioAgente_Cl2 As DataTable = _cMappaScuola._GetMappaScuolaXSubAgenti(9999, True, "*", "", False, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError)
        Dim dtCL1() As DataTable = Nothing
        Dim dtCL3() As DataTable = Nothing
        Dim iSubA As Integer = 0

        ' The arrays grow by one for each sub-agent whose id is positive, so slot k holds the k-th
        ' such sub-agent. For example, ids 0, 5 and 7 give arrays of length 2, with slot 0 for 5
        ' and slot 1 for 7. The second pass below walks the same table with the same test to keep
        ' the slots aligned, so _DtSubAgenti must not change between the passes.
        For SubA As Integer = 0 To InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows.Count - 1
            If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(SubA).Item("id") > 0 Then
                iSubA += 1
                Array.Resize(dtCL1, iSubA)
                Array.Resize(dtCL3, iSubA)
                Errori._GenericError = ""
                ' A GestioneAgenti value of zero uses the plain class-1 and class-3 queries; any
                ' other value uses the _XMarchio variants.
                If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
                    dtCL1(iSubA - 1) = _cMappaScuola._GetMappaScuolaXSubAgenti(CInt(InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(SubA).Item("id")), True, "*", "", False, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError)
                    dtCL3(iSubA - 1) = _cMappaScuola._GetMappaScuolaXSubAgentiCL3(CInt(InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(SubA).Item("id")), True, "*", InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError)
                Else
                    dtCL1(iSubA - 1) = _cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio(CInt(InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(SubA).Item("id")), True, "*", "", False, InfoAzienda._DatiAziendali.GestioneAgenti, False, Errori._GenericError)
                    dtCL3(iSubA - 1) = _cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio_CL3(CInt(InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(SubA).Item("id")), True, "*", "", False, InfoAzienda._DatiAziendali.GestioneAgenti, False, Errori._GenericError)
                End If

            End If
        Next


        WaitManager.SetWaitFormDescription("Caricamento Dati..")

        ' The base table is freshly fetched, so these Adds are expected to succeed. A duplicate
        ' name would make the catch skip every column after it.
        Try
            _DtZonarioAgente_Cl2.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
            _DtZonarioAgente_Cl2.Columns.Add("Agenzia", Type.GetType("System.String"))
            _DtZonarioAgente_Cl2.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
            _DtZonarioAgente_Cl2.Columns.Add("Classi3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("Alunni3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("Agente", Type.GetType("System.String"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleClassiEE_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleClassiEE_3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleClassiMM_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleClassiSU_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleClassiSU_3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleAlunniEE_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleAlunniEE_3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleAlunniMM_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleAlunniSU_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl2.Columns.Add("TotaleAlunniSU_3", Type.GetType("System.Int32"))
        Catch ex As Exception

        End Try

        WaitManager.SetWaitFormDescription("Caricamento Dati...")
        ' Each sub-agent's class-1 table gets the same extra columns so that it lines up with the
        ' base table when merged. The class-3 tables get none because they are only summed. At
        ' least one sub-agent with a positive id is needed, since dtCL1 is otherwise still Nothing
        ' here.
        For iii As Integer = 0 To dtCL1.Length - 1
            dtCL1(iii).Columns.Add("AnnoScolastico", Type.GetType("System.String"))
            dtCL1(iii).Columns.Add("Agenzia", Type.GetType("System.String"))
            dtCL1(iii).Columns.Add("VersioneProgramma", Type.GetType("System.String"))
            dtCL1(iii).Columns.Add("Classi3", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("Alunni3", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("Agente", Type.GetType("System.String"))
            dtCL1(iii).Columns.Add("TotaleClassiEE_1", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("TotaleClassiEE_3", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("TotaleClassiMM_1", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("TotaleClassiSU_1", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("TotaleClassiSU_3", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("TotaleAlunniEE_1", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("TotaleAlunniEE_3", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("TotaleAlunniMM_1", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("TotaleAlunniSU_1", Type.GetType("System.Int32"))
            dtCL1(iii).Columns.Add("TotaleAlunniSU_3", Type.GetType("System.Int32"))
            WaitManager.SetWaitFormDescription("Caricamento Dati..." & (iii + 1).ToString & "/" & dtCL1.Count)
        Next


        ' Restarting the counter keeps slot iSubA - 1 pointing at the same sub-agent as in the
        ' fetch pass.
        iSubA = 0

        WaitManager.SetWaitFormDescription("Caricamento Dati....")
        For SubA As Integer = 0 To InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows.Count - 1
            If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(SubA).Item("id") > 0 Then
                iSubA += 1
                Dim NomeAgente As String = InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(SubA).Item("Denominazione")
                Dim TotaleClassiEE_1 As Integer = 0
                Dim TotaleClassiEE_3 As Integer = 0
                Dim TotaleClassiMM_1 As Integer = 0
                Dim TotaleClassiSU_1 As Integer = 0
                Dim TotaleClassiSU_3 As Integer = 0
                Dim TotaleAlunniEE_1 As Integer = 0
                Dim TotaleAlunniEE_3 As Integer = 0
                Dim TotaleAlunniMM_1 As Integer = 0
                Dim TotaleAlunniSU_1 As Integer = 0
                Dim TotaleAlunniSU_3 As Integer = 0
                ' Totals are summed only when the class-1 table has rows. A sub-agent with class-3
                ' rows but no class-1 rows therefore gets all zeros, and it also has no rows in
                ' the print.
                If dtCL1(iSubA - 1).Rows.Count > 0 Then
                    ' Compute returns DBNull when no row matches the filter, so CInt throws and
                    ' the catch leaves both totals of the pair at zero. A failure on the class sum
                    ' also skips the pupil sum. For example, EE rows with 2 and 1 classes and 40
                    ' and 18 pupils give 3 classes and 58 pupils.
                    Try
                        TotaleClassiEE_1 = CInt(dtCL1(iSubA - 1).Compute("Sum (Nclassi1)", " Tiposcuola='EE'"))
                        TotaleAlunniEE_1 = CInt(dtCL1(iSubA - 1).Compute("Sum (NAlunni)", " Tiposcuola='EE'"))
                    Catch ex1 As Exception

                    End Try
                    Try
                        ' Class-3 totals are summed from the matching class-3 table over Nclassi3
                        ' instead of Nclassi1.
                        TotaleClassiEE_3 = CInt(dtCL3(iSubA - 1).Compute("Sum (Nclassi3)", " Tiposcuola='EE'"))
                        TotaleAlunniEE_3 = CInt(dtCL3(iSubA - 1).Compute("Sum (NAlunni)", " Tiposcuola='EE'"))
                    Catch ex1 As Exception

                    End Try
                    Try
                        TotaleClassiMM_1 = CInt(dtCL1(iSubA - 1).Compute("Sum (Nclassi1)", " Tiposcuola='MM'"))
                        TotaleAlunniMM_1 = CInt(dtCL1(iSubA - 1).Compute("Sum (NAlunni)", " Tiposcuola='MM'"))
                    Catch ex1 As Exception

                    End Try
                    Try
                        ' SU takes every school type other than EE and MM.
                        TotaleClassiSU_1 = CInt(dtCL1(iSubA - 1).Compute("Sum (Nclassi1)", "not TipoScuola in ('EE','MM')"))
                        TotaleAlunniSU_1 = CInt(dtCL1(iSubA - 1).Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')"))
                    Catch ex1 As Exception

                    End Try
                    Try
                        TotaleClassiSU_3 = CInt(dtCL3(iSubA - 1).Compute("Sum (Nclassi3)", "not TipoScuola in ('EE','MM')"))
                        TotaleAlunniSU_3 = CInt(dtCL3(iSubA - 1).Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')"))
                    Catch ex1 As Exception

                    End Try
                End If

                ' Stamps this sub-agent's name, the header values and its own totals on each of
                ' its rows, so the grouped report can show totals per sub-agent.
                For i As Integer = 0 To dtCL1(iSubA - 1).Rows.Count - 1
                    dtCL1(iSubA - 1).Rows(i)("Agente") = NomeAgente
                    dtCL1(iSubA - 1).Rows(i)("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                    dtCL1(iSubA - 1).Rows(i)("Agenzia") = InfoAzienda._DatiAziendali.RagSoc
                    dtCL1(iSubA - 1).Rows(i)("VersioneProgramma") = InfoUtente.Version
                    dtCL1(iSubA - 1).Rows(i)("TotaleClassiEE_1") = TotaleClassiEE_1
                    dtCL1(iSubA - 1).Rows(i)("TotaleClassiEE_3") = TotaleClassiEE_3
                    dtCL1(iSubA - 1).Rows(i)("TotaleClassiMM_1") = TotaleClassiMM_1
                    dtCL1(iSubA - 1).Rows(i)("TotaleClassiSU_1") = TotaleClassiSU_1
                    dtCL1(iSubA - 1).Rows(i)("TotaleClassiSU_3") = TotaleClassiSU_3
                    dtCL1(iSubA - 1).Rows(i)("TotaleAlunniEE_1") = TotaleAlunniEE_1
                    dtCL1(iSubA - 1).Rows(i)("TotaleAlunniEE_3") = TotaleAlunniEE_3
                    dtCL1(iSubA - 1).Rows(i)("TotaleAlunniMM_1") = TotaleAlunniMM_1
                    dtCL1(iSubA - 1).Rows(i)("TotaleAlunniSU_1") = TotaleAlunniSU_1
                    dtCL1(iSubA - 1).Rows(i)("TotaleAlunniSU_3") = TotaleAlunniSU_3

                Next
            End If
            ' Progress shows the position in the full sub-agent table, skipped ids included,
            ' against the number of fetched tables.
            WaitManager.SetWaitFormDescription("Scrittura Dati." & (SubA + 1).ToString & "/" & dtCL1.Count)
        Next

        For Sub1 As Integer = 0 To dtCL1.Length - 1
            ' Merge combines each sub-agent's rows into the base table. Rows match on primary key
            ' if the tables define one; otherwise they are appended in slot order.
            _DtZonarioAgente_Cl2.Merge(dtCL1(Sub1))
        Next

        WaitManager.SetWaitFormDescription("Scrittura Dati..")
        'richiamo la procedura di stampa per Zonario(TEMPORANEA nella GIADASOCIO)
        Dim _StampaZonario As FrmAntePrimaStampe
        ' The _Groupby layout receives every merged row at once, across all sub-agents.
        _StampaZonario = New FrmAntePrimaStampe("Stampa_Zonario_Agente_Groupby", False, "", _DtZonarioAgente_Cl2.AsDataView, Nothing, False, False, "", "")
        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
        _StampaZonario.ShowDialog(Me)
        _StampaZonario.Dispose()
    End Sub

#End Region

End Class
