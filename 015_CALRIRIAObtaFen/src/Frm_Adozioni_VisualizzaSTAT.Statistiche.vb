' Builds the form's lookup lists for comuni and sub-agents and a three-year adoption statistics
' summary for the schools chosen for printing. PopolaStatistiche runs once for the current social
' year and once for each of the two years before it. For each year it sends two queries to the
' remote adoption service: one limited to the agency's CODED values and one with no CODED limit.
' The rows are summed into DtStatistiche, which then feeds the IGridTotali summary grid and the
' bar chart. SettaDisegnoGrigliaTotali sets up the three year header styles that
' SettaSubIntestazione applies. Form-level state is shared across calls, including DtStatistiche,
' _filtroAggiuntivo, Errori._GenericError and the wait form.
Option Compare Text

Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.STRUTTURE
Imports System.Data.SqlClient
Imports DevComponents.Instrumentation
Imports CALRIRIA.UTILITY
Imports ExcelDataReader
Imports CALRIRIA.STRUTTURE.InfoDataTable
Imports CALRIRIA.DATABASE

Partial Public Class Frm_Adozioni_VisualizzaSTAT : Inherits DevComponents.DotNetBar.OfficeForm

#Region "DICHIARAZIONI"

#End Region

#Region "PROPERTIES"

#Region "PROPERTIES ELENCO SCUOLE"


#End Region

#End Region

    ''' <summary>
    ''' Binds the comune lookup to iDtComuni with a single "Comune" column, used both as the stored
    ''' value and as the shown text.
    ''' </summary>
    Private Sub PopolaSleComune()

        Me.SLE_Comune.Properties.PopupView.Columns.Clear()

        Me.SLE_Comune.Properties.ValueMember = "Comune"
        Me.SLE_Comune.Properties.DisplayMember = "Comune"

        '' creazione della colonna da visualizzare  per 
        Dim Colonna1 As DevExpress.XtraGrid.Columns.GridColumn
        ' Auto-populate is turned off so the popup shows only the column added below, not every
        ' column of the bound table.
        Me.SLE_Comune.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False

        Me.SLE_Comune.Properties.DataSource = iDtComuni

        Colonna1 = Me.SLE_Comune.Properties.PopupView.Columns.AddField("Comune")
        Colonna1.Caption = "Comune"
        Colonna1.VisibleIndex = 0

        ' Sizes the column to its content after it is bound and added, so the width fits the
        ' loaded names.
        Me.SLE_Comune.Properties.PopupView.CalcColumnBestWidth(Colonna1)



    End Sub
    Private Sub PopolaSleSubAgente()


        ' Loads the sub-agent table before it is bound below, so the lookup's data source holds
        ' current rows.
        CALRIRIA.CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenticonZonario(True)

        Me.SLE_SubAgente.Properties.PopupView.Columns.Clear()

        Me.SLE_SubAgente.Properties.ValueMember = "Id"
        Me.SLE_SubAgente.Properties.DisplayMember = "Denominazione"

        ' creazione della colonna da visualizzare  per 
        Dim Colonna1 As DevExpress.XtraGrid.Columns.GridColumn, Colonna2 As DevExpress.XtraGrid.Columns.GridColumn
        Me.SLE_SubAgente.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False

        ' The editor stores the Id of the chosen sub-agent but shows its Denominazione.
        Me.SLE_SubAgente.Properties.DataSource = CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgentiConZonario

        Colonna1 = Me.SLE_SubAgente.Properties.PopupView.Columns.AddField("Id")
        Colonna1.Caption = "Codice"
        Colonna1.VisibleIndex = 0
        Me.SLE_SubAgente.Properties.PopupView.CalcColumnBestWidth(Colonna1)

        Colonna2 = Me.SLE_SubAgente.Properties.PopupView.Columns.AddField("Denominazione")
        Colonna2.Caption = "Sub. Agente"
        ' With auto-populate off there are only two visible columns, so index 2 still places this
        ' column after Codice.
        Colonna2.VisibleIndex = 2
        Me.SLE_SubAgente.Properties.PopupView.CalcColumnBestWidth(Colonna2)

    End Sub

    ''' <summary>
    ''' Needs a selected row in the schools grid and a reachable remote server, and exits silently
    ''' or with a warning otherwise. Each pass of the loop sets Ciclo to 0, 1 or 2 and queries the
    ''' year AnnoSocialeGlobale minus Ciclo.
    ''' </summary>
    Private Sub PopolaStatistiche()
        If DgvOggettoElencoScuoleStatistico.SelectedRows.Count = 0 Then Exit Sub

        If Not DtStatistiche Is Nothing Then
            If DtStatistiche.Rows.Count > 0 Then
                ' Old rows are cleared so the three years collected below are not added to an
                ' earlier run's rows.
                DtStatistiche.Rows.Clear()
            End If
        End If

        Dim sCodAree() As Integer = Nothing
        Dim ADO As CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.Adozioni

        If Not OVHServer.Raggiungibile() Then
            ' Exits before the wait form is shown, so there is nothing to close on this path.
            CalririaMessageBox.ShowAllarme("ATTENZIONE", " INTERNET ASSENTE O SERVER REMOTO NON RAGGIUNGIBILE")
            Exit Sub
        End If

        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
            WaitManager.SetWaitFormDescription("Preparazione Dati Statistici")
        End If

        sCodAree = Nothing


        IGridTotali.DefaultCol.CellStyle.Font = New Font(IGridTotali.Font, FontStyle.Bold)
        ' Sets widths for the four grid columns that each year header spans in
        ' SettaSubIntestazione.
        IGridTotali.Cols(0).Width = 103
        IGridTotali.Cols(1).Width = 103
        IGridTotali.Cols(2).Width = 110
        IGridTotali.Cols(3).Width = 110


        ' CICLO DI RIEMPIMENTO

        Chart_Barre.Series.Clear()

        ADO = New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.Adozioni()
        Errori._GenericError = ""
        Dim ListaCodiciScuola = ""

        _filtroAggiuntivo = ""
        Dim FadaVisualizzare As String = ""

        Dim Ciclo As Integer = 0
        Do
            ' The filter is rebuilt from scratch on every pass. It is built from the same
            ' checkboxes each time, so the text is the same for all three years.
            _filtroAggiuntivo = ""
            FadaVisualizzare = ""
            ''PREPARAZIONE FILTRO AGGIUNTIVO
            If Me.CK_TA_TUTTI.Checked Then
                ' A single space trims to length zero, so the later AND checks still treat the
                ' filter as empty.
                _filtroAggiuntivo = " "
                FadaVisualizzare = ""
            End If

            If Me.CK_TA_INIZIOCICLO.Checked = True Then

                If Me.CK_TA_INIZIOCICLO_SOLO_NAD.Checked = True Then
                    If _filtroAggiuntivo.Trim.Length > 0 Then
                        _filtroAggiuntivo &= " AND "
                    End If
                    ' The inizio-ciclo clause is assigned rather than appended, so it becomes the
                    ' start of the filter text.
                    _filtroAggiuntivo = " (inizioCiclo = 1 AND NuovaAdozione='S')"
                Else
                    If _filtroAggiuntivo.Trim.Length > 0 Then
                        _filtroAggiuntivo &= " AND "
                    End If
                    _filtroAggiuntivo = " inizioCiclo = 1 "
                End If
                FadaVisualizzare = _filtroAggiuntivo
            End If

            If Me.CK_TA_NONINPOSSESSO.Checked = True Then
                If _filtroAggiuntivo.Trim.Length > 0 Then
                    _filtroAggiuntivo &= " AND "
                End If
                ' Each further condition is joined with AND only when the trimmed filter already
                ' has content.
                _filtroAggiuntivo &= " DaAcquistare='S'"
                FadaVisualizzare &= " DaAcquistare='S'"
            End If
            If Me.CK_TA_NUOVAADOZIONE.Checked = True Then
                If _filtroAggiuntivo.Trim.Length > 0 Then
                    _filtroAggiuntivo &= " AND "
                End If
                _filtroAggiuntivo &= " NuovaAdozione='S'"
                FadaVisualizzare &= " NuovaAdozione='S'"
            End If

            'CONCATENA LE SCUOLE DA VISUALIZZARE
            ListaCodiciScuola = ""

            For i As Integer = 0 To DtScuoleStampa.Rows.Count - 1
                ' Quotes each school code and doubles any embedded apostrophe. For example, codes
                ' A1 and O'B produce 'A1','O''B',. A null code becomes an empty quoted entry.
                ListaCodiciScuola &= "'" & (DtScuoleStampa.Rows(i)("CodScuola") & "").Replace("'", "''") & "',"
            Next
            If ListaCodiciScuola.Trim.Length > 0 Then
                ' Removes the trailing comma left by the loop.
                ListaCodiciScuola = ListaCodiciScuola.Substring(0, ListaCodiciScuola.Trim.Length - 1)
            End If
            If ListaCodiciScuola.Trim.Length > 0 Then
                If _filtroAggiuntivo.Trim.Length > 0 Then
                    _filtroAggiuntivo &= " AND "
                End If
                ' The school list narrows the filter only when at least one school is to be
                ' printed.
                _filtroAggiuntivo &= " codscuola in (" & ListaCodiciScuola & ")"
            End If

            Errori._GenericError = ""
            Dim CODED As String = "CODED"
            ' CODED keeps its default text when the distinct CODED table is empty. Otherwise it
            ' becomes a comma list, for example rows 12 and 15 give 12,15.
            If InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct.Rows.Count > 0 Then
                CODED = ""
                For i As Integer = 0 To InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct.Rows.Count - 1
                    CODED &= InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct.Rows(i).Item("Coded") & ","
                Next
                If CODED.Trim.EndsWith(",") Then
                    CODED = CODED.Trim.Substring(0, CODED.Trim.Length - 1)
                End If
            End If

            Errori._GenericError = ""
            Dim Filtro As String = ""
            ' The checks run in the order EE, MM, SU, so if several are ticked the last one wins
            ' and SU takes precedence.
            If Me.CK_EE.Checked = True Then Filtro = " ScuoleEE=1 "
            If Me.CK_MM.Checked = True Then Filtro = " ScuoleMM=1 "
            If Me.CK_SU.Checked = True Then Filtro = " ScuoleSU=1 "

            ' The error text is read from Errori._GenericError after the call. It is cleared
            ' beforehand so a message left from an earlier step is not mistaken for a failure of
            ' this query.
            Dim dt As DataTable = ADO._getStatisticheAdozionali_NEW(_filtroAggiuntivo, sCodAree, CODED, XmlConfig.ConnectionString.AnnoSocialeGlobale - Ciclo, "", "", InfoUtente.FlagConnessioneRemotaTest, Filtro, "", Errori._GenericError)
            If Errori._GenericError.Trim.Length > 0 Then
                If WaitManager.IsSplashFormVisible Then
                    WaitManager.CloseWaitForm()
                End If
                ' Shows the failing filter text along with the error to help trace the bad
                ' condition. The check that follows then leaves the method.
                MessageBox.Show(Errori._GenericError & vbCrLf & "fa: " & _filtroAggiuntivo)
            End If
            If Errori._GenericError.Trim.Length > 0 Then
                If WaitManager.IsSplashFormVisible Then
                    WaitManager.CloseWaitForm()
                End If
                Exit Sub
            End If

            Errori._GenericError = ""
            ' Runs the same query with an empty CODED argument to get the general totals that are
            ' not limited to the agency's CODED values.
            Dim dt1 As DataTable = ADO._getStatisticheAdozionali_NEW(_filtroAggiuntivo, sCodAree, "", XmlConfig.ConnectionString.AnnoSocialeGlobale - Ciclo, "", "", InfoUtente.FlagConnessioneRemotaTest, Filtro, "", Errori._GenericError)
            If Errori._GenericError.Trim.Length > 0 Then
                If WaitManager.IsSplashFormVisible Then
                    WaitManager.CloseWaitForm()
                End If
                MessageBox.Show(Errori._GenericError & vbCrLf & Errori._GenericError, "Attenzione concorrenza", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If


            ''CALCOLA TOTALE SCUOLE X OGNI CODED

            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1

                    Dim PrendiRecord As Boolean = True
                    Dim Ricalcola As Boolean = True
                    Dim DescTipoScuola As String = ""
                    Dim DatirowTesta As DataRow
                    If dt.Rows(i).Item("scuoleSU") = True Then
                        DescTipoScuola = "SS"
                    End If
                    If dt.Rows(i).Item("scuoleMM") = True Then
                        DescTipoScuola = "MM"
                    End If
                    If dt.Rows(i).Item("scuoleEE") = True Then
                        DescTipoScuola = "EE"
                    End If

                    If Ricalcola Then

                        If PrendiRecord = False Then
                            If DtStatistiche Is Nothing OrElse DtStatistiche.Rows.Count = 0 Then
                                PrendiRecord = True
                            Else
                                Dim myDataView As DataView = DtStatistiche.AsDataView()
                                myDataView.RowFilter = ""
                                myDataView.RowFilter = "ANNO=" & XmlConfig.ConnectionString.AnnoSocialeGlobale - Ciclo
                                If myDataView.Count = 0 Then
                                    PrendiRecord = True
                                End If
                            End If
                        End If

                        If PrendiRecord = True Then
                            ' The new row starts at zero so the += additions below have a numeric
                            ' starting value.
                            DatirowTesta = DtStatistiche.NewRow()
                            DatirowTesta.Item("ANNO") = XmlConfig.ConnectionString.AnnoSocialeGlobale - Ciclo
                            DatirowTesta.Item("Coded") = dt.Rows(i).Item("Coded")
                            DatirowTesta.Item("TotAdozioni") = 0
                            DatirowTesta.Item("ValAdoz") = 0
                            DatirowTesta.Item("ValGenerale") = 0
                            DatirowTesta.Item("TotAdozGenerale") = 0

                        End If

                        If Not dt1 Is Nothing AndAlso dt1.Rows.Count > 0 Then
                            For j As Integer = 0 To dt1.Rows.Count - 1
                                ' Every year row gets the full dt1 total. For example, dt1 rows
                                ' with conta 3 and 4 and SommaValore 10 and 20 give
                                ' TotAdozGenerale 7 and ValGenerale 30 on each row.
                                DatirowTesta.Item("ValGenerale") += dt1.Rows(j).Item("SommaValore")
                                DatirowTesta.Item("TotAdozGenerale") += dt1.Rows(j).Item("conta")
                            Next
                        End If
                        DatirowTesta.Item("TotAdozioni") += dt.Rows(i).Item("conta")
                        DatirowTesta.Item("ValAdoz") += dt.Rows(i).Item("SommaValore")

                        If PrendiRecord Then
                            DtStatistiche.Rows.Add(DatirowTesta)
                        End If
                    End If
                Next
            Else
                ' When the restricted query returns nothing, a placeholder row with Coded 0 still
                ' records the year and its general totals, so each of the three years has at least
                ' one row.
                Dim DatirowTesta As DataRow = DtStatistiche.NewRow()
                DatirowTesta.Item("ANNO") = XmlConfig.ConnectionString.AnnoSocialeGlobale - Ciclo
                DatirowTesta.Item("Coded") = 0
                DatirowTesta.Item("TotAdozioni") = 0
                DatirowTesta.Item("ValAdoz") = 0
                DatirowTesta.Item("ValGenerale") = 0
                DatirowTesta.Item("TotAdozGenerale") = 0
                If Not dt1 Is Nothing AndAlso dt1.Rows.Count > 0 Then
                    For j As Integer = 0 To dt1.Rows.Count - 1
                        DatirowTesta.Item("ValGenerale") += dt1.Rows(j).Item("SommaValore")
                        DatirowTesta.Item("TotAdozGenerale") += dt1.Rows(j).Item("conta")
                    Next
                End If
                DtStatistiche.Rows.Add(DatirowTesta)

            End If
            ' The loop condition is checked after the increment, so the body runs exactly three
            ' times, for Ciclo 0, 1 and 2.
            Ciclo += 1
        Loop While Ciclo <= 2

        ' A row is selected in the schools grid: the method leaves at its start otherwise.
        Dim CodSchool As String = DgvOggettoElencoScuoleStatistico.SelectedRows(0).Cells("CODSEDE").Value

        '' CREAZIONE DELLE SUB INTESTAZIONI
        SettaSubIntestazione(0, 0, 4, XmlConfig.ConnectionString.AnnoSocialeGlobale, AnnoCorrenteHederStyle)
        ' Grid rows 0, 2 and 4 hold the year headers and rows 1, 3 and 5 hold the data. The last
        ' argument, 0, 1 or 2, matches the Ciclo offset used to fill DtStatistiche.
        AggiungiRigaDatiAnno(DtStatistiche, ArrayColonne, 1, 0)
        SettaSubIntestazione(2, 0, 4, XmlConfig.ConnectionString.AnnoSocialeGlobale - 1, AnnoMenoUNOHederStyle)
        AggiungiRigaDatiAnno(DtStatistiche, ArrayColonne, 3, 1)
        SettaSubIntestazione(4, 0, 4, XmlConfig.ConnectionString.AnnoSocialeGlobale - 2, AnnoMenoDUEHederStyle)
        AggiungiRigaDatiAnno(DtStatistiche, ArrayColonne, 5, 2)

        ' _filtroAggiuntivo still holds the filter from the last pass, which matches the one used
        ' for every year.
        CreaGraficoAnno(CodSchool, ArrayColonne, 0, _filtroAggiuntivo)

        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If

    End Sub


    ''' <summary>
    ''' Prepares the three header styles that PopolaStatistiche passes to SettaSubIntestazione, so
    ''' those styles must be set up before the headers are drawn. The current year uses dark green,
    ''' the previous year navy and the year before yellow, each with bold Tahoma.
    ''' </summary>
    Private Sub SettaDisegnoGrigliaTotali()
        '//  Hide all borders except horizontal and vertical header borders
        IGridTotali.Header.DrawSystem = False
        '// Default thickness is 1 for the H/V header borders
        IGridTotali.Header.VGridLinesStyle.Width = 1
        ' With system drawing off, only these one-pixel vertical and horizontal header lines are
        ' drawn.
        IGridTotali.Header.HGridLinesStyle.Width = 1

        AnnoCorrenteHederStyle.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        AnnoCorrenteHederStyle.BackColor = Color.DarkGreen
        AnnoCorrenteHederStyle.ForeColor = Color.White
        AnnoCorrenteHederStyle.Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        AnnoMenoUNOHederStyle.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        AnnoMenoUNOHederStyle.BackColor = Color.Navy
        AnnoMenoUNOHederStyle.ForeColor = Color.White
        AnnoMenoUNOHederStyle.Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        AnnoMenoDUEHederStyle.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        AnnoMenoDUEHederStyle.BackColor = Color.Yellow
        AnnoMenoDUEHederStyle.ForeColor = Color.Black
        AnnoMenoDUEHederStyle.Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

    End Sub

    ''' <summary>
    ''' Always appends a row, but writes to the cell at iRigaStart and iColonnaStart. The caller's
    ''' indices must therefore line up with the grid's rows as they are added.
    ''' </summary>
    Private Sub SettaSubIntestazione(iRigaStart As Integer, iColonnaStart As Integer, iColonnaSpan As Integer, subIntestazione As String, iStile As EvteRio.Windows.iGridLib.iGCellStyle)
        Me.IGridTotali.Rows.Add()
        Dim newtitles As String = ""
        ' Puts a space after every character of the title, for example 123 becomes "1 2 3 ", to
        ' spread the year across the merged header.
        For i As Integer = 0 To subIntestazione.Trim.Length - 1
            newtitles &= subIntestazione.Substring(i, 1) & " "
        Next

        With Me.IGridTotali.Cells(iRigaStart, iColonnaStart)
            ' Merges the cell across iColonnaSpan columns on a single row, so with 4 it covers all
            ' four summary columns.
            .SpanCols = iColonnaSpan
            .SpanRows = 1
            .TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
            .Value = newtitles
            .Style = iStile
            ' The Verdana font set here replaces the font that comes from the assigned style for
            ' this cell.
            .Font = New Font("Verdana", 10.0!, FontStyle.Bold)
        End With

    End Sub


End Class
