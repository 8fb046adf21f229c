' Builds the statistics form's comparison chart and its totals and school-list grids.
' CreaGraficoAnno picks a school-type filter from the checkboxes or from the province of the
' selected school row. It loads three consecutive years of statistics, ranks each RagSoc value by
' its first-year total, and adds one bar series per year for each value. BindPresidenze loads
' schools into the shared fields iDtPresidenze and iDwPresidenze, and ConnettiGrigliaPresidenze
' then filters that view, fills the grid, relabels columns and selects the first row.
' AggiungiRigaDatiAnno appends one year's totals row to IGridTotali.
Option Compare Text

Imports DevComponents.DotNetBar
Imports DevExpress.XtraCharts
Imports CALRIRIA.DATABASE
Imports CALRIRIA.STRUTTURE
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen
Imports CALRIRIA.CARICAMENTODATI
Imports DevExpress.XtraGrid
Imports EvteRio.Windows.iGridLib

Partial Public Class Frm_Adozioni_VisualizzaSTAT
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Declaration"

#End Region

#Region "Subs"

#Region "Crea Grafico Piu colonne a confronto solo Anno Scolastico"
    ''' <summary>
    ''' Draws three bars per RagSoc value, one per year. If the global year value is N and iRigaAnno
    ''' is 1, the series cover N-1, N-2 and N-3. Bars are ordered by their N-1 total, highest first.
    ''' </summary>
    Private Sub CreaGraficoAnno(iCodSede As String, iColonne() As String, iRigaAnno As Integer, strSubFilter As String)
        ' Shows the wait form only when it is not already visible. An error while showing it is
        ' swallowed, so the chart is still built.
        If WaitManager.IsSplashFormVisible = False Then
            Try
                WaitManager.ShowWaitForm()
            Catch ex As Exception

            End Try
        End If
        ' Removes the series of any earlier call so repeated calls do not stack bars.
        Chart_Barre.Series.Clear()

        WaitManager.SetWaitFormDescription("Costruzione Grafico in Corso")


        Dim m_AnnoSociale As Integer = XmlConfig.ConnectionString.AnnoSocialeGlobale
        m_AnnoSociale = m_AnnoSociale - iRigaAnno
        _GenericError = ""

        ' The province view is cached in a shared field on first use. Its RowFilter is reset
        ' before each use because the same view is reused.
        If iDwProvinceCompletoSwap Is Nothing Then
            iDwProvinceCompletoSwap = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView
        End If

        Dim strTipoScuola As String = ""
        ' With no checkbox ticked, the school types come from the province flags of the school row
        ' selected in DgvOggettoElencoScuoleStatistico. This path needs at least one selected row.
        If CK_EE.Checked = False AndAlso CK_MM.Checked = False AndAlso CK_SU.Checked = False Then
            Dim strRigaVariazioneprov As String = DgvOggettoElencoScuoleStatistico.SelectedRows(0).Cells("idprovincia").Value.ToString
            iDwProvinceCompletoSwap.RowFilter = ""
            iDwProvinceCompletoSwap.RowFilter = "idProvincia = " & strRigaVariazioneprov
            If iDwProvinceCompletoSwap.Count > 0 Then
                If CType(iDwProvinceCompletoSwap(0)("ScuoleSU"), Boolean) = True Then
                    ' Builds a quoted, comma-separated code list. 'T' is appended for both SU and
                    ' MM, so it can appear twice.
                    strTipoScuola &= "'S','T',"
                End If
                If CType(iDwProvinceCompletoSwap(0)("ScuoleMM"), Boolean) = True Then
                    strTipoScuola &= "'M','T',"
                End If
                If CType(iDwProvinceCompletoSwap(0)("ScuoleEE"), Boolean) = True Then
                    strTipoScuola &= "'E',"
                End If
            End If
        Else
            If CK_EE.Checked = True Then
                strTipoScuola &= "'E',"
            End If
            If CK_MM.Checked = True Then
                strTipoScuola &= "'M','T',"
            End If
            If CK_SU.Checked = True Then
                strTipoScuola &= "'S','T',"
            End If
        End If
        ' Drops the trailing comma. Example: "'E','M','T'," (12 characters) becomes "'E','M','T'".
        ' An empty list stays empty and is passed on unchanged.
        If strTipoScuola.Trim.Length > 0 Then
            strTipoScuola = strTipoScuola.Substring(0, strTipoScuola.Trim.Length - 1)
        End If
        ' The same query runs for three consecutive years, each with the same sede, sub-filter and
        ' school-type list.
        Dim mDtAnno1 As DataTable = Mapping.OVH.GALTADEX.CNF.GALTADEX_CNF_STASTISTICHE_ADOZIONALI._GetStatisticheRaggDistrProm(iCodSede, m_AnnoSociale, strSubFilter, strTipoScuola, _GenericError)
        Dim mDtAnno2 As DataTable = Mapping.OVH.GALTADEX.CNF.GALTADEX_CNF_STASTISTICHE_ADOZIONALI._GetStatisticheRaggDistrProm(iCodSede, m_AnnoSociale - 1, strSubFilter, strTipoScuola, _GenericError)
        Dim mDtAnno3 As DataTable = Mapping.OVH.GALTADEX.CNF.GALTADEX_CNF_STASTISTICHE_ADOZIONALI._GetStatisticheRaggDistrProm(iCodSede, m_AnnoSociale - 2, strSubFilter, strTipoScuola, _GenericError)

        ' The three years are merged only to collect every distinct RagSoc. A value present only
        ' in older years still gets its own bar group.
        Dim dtall As DataTable = mDtAnno1.Copy
        dtall.Merge(mDtAnno2)
        dtall.Merge(mDtAnno3)
        Dim dtallRagSoc As DataTable = dtall.AsDataView.ToTable(True, "RagSoc")
        ' cardinalita holds each value's first-year total and is used only for sorting.
        dtallRagSoc.Columns.Add("cardinalita", Type.GetType("System.Int32"))
        Dim dwAnno1 As DataView = mDtAnno1.AsDataView
        Dim dwAnno2 As DataView = mDtAnno2.AsDataView
        Dim dwAnno3 As DataView = mDtAnno3.AsDataView
        Dim RagSoc As String = ""
        ' With no RagSoc values the method returns here, leaving the chart empty because it was
        ' already cleared.
        If dtallRagSoc Is Nothing OrElse dtallRagSoc.Rows.Count = 0 Then
            Exit Sub
        End If
        ' Sums Somma over the first-year rows for each RagSoc. Values with no first-year rows get
        ' 0, so they sort last.
        For m As Integer = 0 To dtallRagSoc.Rows.Count - 1
            RagSoc = dtallRagSoc.Rows(m)("RagSoc").ToString.Trim
            dwAnno1.RowFilter = ""
            ' Single quotes are doubled as the DataView filter syntax requires. For example,
            ' O'Neil becomes 'O''Neil'.
            dwAnno1.RowFilter = "Ragsoc=" & "'" & RagSoc.Replace("'", "''") & "'"
            If dwAnno1.Count > 0 Then
                dtallRagSoc.Rows(m)("cardinalita") = 0
                For j As Integer = 0 To dwAnno1.Count - 1

                    ' Adds the first-year Somma values one by one into the cardinalita cell.
                    dtallRagSoc.Rows(m)("cardinalita") += dwAnno1(j)("Somma")
                Next
            Else
                dtallRagSoc.Rows(m)("cardinalita") = 0
            End If
        Next
        Dim dwOrdinaRagSoc As DataView = dtallRagSoc.AsDataView
        ' Sorts by descending first-year total. For example, totals A=30 and B=50 put B first.
        ' ToTable materialises the sorted order for the loop below.
        dwOrdinaRagSoc.Sort = "cardinalita DESC"
        dtallRagSoc = dwOrdinaRagSoc.ToTable

        ' Each RagSoc gets three new single-point series. The chart therefore ends with three
        ' series per value, and the legend is hidden at the end.
        For i As Integer = 0 To dtallRagSoc.Rows.Count - 1
            Try
                Dim strSigleAnno1 As String = ""
                Dim strSigleAnno2 As String = ""
                Dim strSigleAnno3 As String = ""
                ' Each series is first named by its year number. The name is replaced below with
                ' the year plus the collected siglas.
                Dim objSerieAnno1 As New Series(m_AnnoSociale, ViewType.Bar)
                Dim objSerieAnno2 As New Series(m_AnnoSociale - 1, ViewType.Bar)
                Dim objSerieAnno3 As New Series(m_AnnoSociale - 2, ViewType.Bar)

                RagSoc = dtallRagSoc.Rows(i)("RagSoc").ToString.Trim
                Dim somma As Integer = 0
                ' Filters are cleared and then set to the current RagSoc on all three year views.
                dwAnno1.RowFilter = ""
                dwAnno2.RowFilter = ""
                dwAnno3.RowFilter = ""

                dwAnno1.RowFilter = "Ragsoc=" & "'" & RagSoc.Replace("'", "''") & "'"
                dwAnno2.RowFilter = "Ragsoc=" & "'" & RagSoc.Replace("'", "''") & "'"
                dwAnno3.RowFilter = "Ragsoc=" & "'" & RagSoc.Replace("'", "''") & "'"
                If dwAnno1.Count > 0 Then
                    somma = 0
                    For j As Integer = 0 To dwAnno1.Count - 1
                        somma += dwAnno1(j)("Somma")
                        ' Collects each distinct non-empty Sigla in upper case. First-year siglas
                        ' are wrapped in green-background bold markup, and the markup is stripped
                        ' before the duplicate test. The test is a substring check, so a sigla
                        ' contained in one already collected is skipped.
                        If dwAnno1(j)("Sigla").ToString.Trim.Length > 0 Then
                            If strSigleAnno1.ToUpper.Replace("<BACKCOLOR='LIGHTGREEN'><B>", "").Replace("</B></BACKCOLOR>", "").Contains(dwAnno1(j)("Sigla").ToString.Trim.ToUpper) = False Then
                                strSigleAnno1 = strSigleAnno1 & "<backcolor='Lightgreen'><b>" & dwAnno1(j)("Sigla").ToString.Trim.ToUpper & "</b></backcolor>,"
                            End If
                        End If
                    Next
                    ' Each series gets one point, with RagSoc as the argument and the year's total
                    ' as the value. A year with no rows gets a zero point, so the three bars stay
                    ' aligned.
                    objSerieAnno1.Points.Add(New SeriesPoint(RagSoc, New Double() {somma}))
                Else
                    objSerieAnno1.Points.Add(New SeriesPoint(RagSoc, New Double() {0}))
                End If
                If dwAnno2.Count > 0 Then
                    somma = 0
                    For j As Integer = 0 To dwAnno2.Count - 1
                        somma += dwAnno2(j)("Somma")
                        If dwAnno2(j)("Sigla").ToString.Trim.Length > 0 Then

                            If strSigleAnno2.ToUpper.Contains(dwAnno2(j)("Sigla").ToString.Trim.ToUpper) = False Then
                                strSigleAnno2 = strSigleAnno2 & dwAnno2(j)("Sigla").ToString.Trim.ToUpper & ","
                            End If
                        End If
                    Next
                    objSerieAnno2.Points.Add(New SeriesPoint(RagSoc, New Double() {somma}))
                Else
                    objSerieAnno2.Points.Add(New SeriesPoint(RagSoc, New Double() {0}))
                End If
                If dwAnno3.Count > 0 Then
                    somma = 0
                    For j As Integer = 0 To dwAnno3.Count - 1
                        somma += dwAnno3(j)("Somma")
                        If dwAnno3(j)("Sigla").ToString.Trim.Length > 0 Then
                            If strSigleAnno3.ToUpper.Contains(dwAnno3(j)("Sigla").ToString.Trim.ToUpper) = False Then
                                strSigleAnno3 = strSigleAnno3 & dwAnno3(j)("Sigla").ToString.Trim.ToUpper & ","
                            End If
                        End If
                    Next
                    objSerieAnno3.Points.Add(New SeriesPoint(RagSoc, New Double() {somma}))
                Else
                    objSerieAnno3.Points.Add(New SeriesPoint(RagSoc, New Double() {0}))
                End If

                ' Bar width and colour tell the years apart: widest dark green for the first year,
                ' navy for the second, and narrowest yellow for the third. The casts rely on
                ' ViewType.Bar producing a side-by-side bar view.
                Dim SbSAnno1 As SideBySideBarSeriesView = CType(objSerieAnno1.View, SideBySideBarSeriesView)
                SbSAnno1.BarWidth = 3
                SbSAnno1.Color = Color.DarkGreen
                Dim SbSAnno2 As SideBySideBarSeriesView = CType(objSerieAnno2.View, SideBySideBarSeriesView)
                SbSAnno2.BarWidth = 2
                SbSAnno2.Color = Color.Navy
                Dim SbSAnno3 As SideBySideBarSeriesView = CType(objSerieAnno3.View, SideBySideBarSeriesView)
                SbSAnno3.BarWidth = 1.5
                SbSAnno3.Color = Color.Yellow

                ' Removes the trailing comma and appends the list in brackets. For example, "X,Y,"
                ' becomes "N (X,Y)". For the first year the comma follows the closing tag, so the
                ' markup stays intact.
                If strSigleAnno1.Trim.Length > 0 Then
                    strSigleAnno1 = strSigleAnno1.Substring(0, strSigleAnno1.Trim.Length - 1)

                    strSigleAnno1 = m_AnnoSociale.ToString & " (" & strSigleAnno1 & ")"

                Else
                    strSigleAnno1 = m_AnnoSociale.ToString
                End If
                If strSigleAnno2.Trim.Length > 0 Then
                    strSigleAnno2 = strSigleAnno2.Substring(0, strSigleAnno2.Trim.Length - 1)

                    strSigleAnno2 = (m_AnnoSociale - 1).ToString & " (" & strSigleAnno2 & ")"
                Else
                    strSigleAnno2 = (m_AnnoSociale - 1).ToString
                End If
                If strSigleAnno3.Trim.Length > 0 Then
                    strSigleAnno3 = strSigleAnno3.Substring(0, strSigleAnno3.Trim.Length - 1)

                    strSigleAnno3 = (m_AnnoSociale - 2).ToString & " (" & strSigleAnno3 & ")"
                Else
                    strSigleAnno3 = (m_AnnoSociale - 2).ToString
                End If
                ' Series names carry the year and sigla labels built above.
                objSerieAnno1.Name = strSigleAnno1
                objSerieAnno2.Name = strSigleAnno2
                objSerieAnno3.Name = strSigleAnno3

                ' The three series are added together at the end of the try block. An exception
                ' earlier for a RagSoc adds none of its bars, and the loop moves on to the next
                ' value.
                Chart_Barre.Series.Add(objSerieAnno1)
                Chart_Barre.Series.Add(objSerieAnno2)
                Chart_Barre.Series.Add(objSerieAnno3)
            Catch ex As Exception
                Dim iErrore = ""
            End Try
        Next

        ' Blocks the calling thread for 300 ms before the legend and diagram settings are applied.
        Threading.Thread.Sleep(300)
        Try
            ' Hides the legend and keeps the bars vertical. The XYDiagram cast sits inside a try,
            ' so a failure here is swallowed.
            Chart_Barre.Legend.Visibility = DevExpress.Utils.DefaultBoolean.False
            CType(Chart_Barre.Diagram, XYDiagram).Rotated = False
        Catch ex As Exception
            Dim iErrore = ""
        End Try
    End Sub

#End Region

#Region "Aggiungi Riga Dati Anno"

    ''' <summary>
    ''' Appends one row to IGridTotali and fills four cells for the year "global year minus
    ''' iRigaAnno". Cells 0 and 2 are sums of iColonne(0) and iColonne(2) over that year's rows.
    ''' Cells 1 and 3 take iColonne(1) and iColonne(3) from the first matching row only.
    ''' iRigaIndexGriglia must point at the row just added.
    ''' </summary>
    Private Sub AggiungiRigaDatiAnno(iDataTable As DataTable, iColonne() As String, iRigaIndexGriglia As Integer, iRigaAnno As Integer)
        ' Sets the default height before AddRange, so the new row takes it.
        IGridTotali.DefaultRow.Height = IGridTotali.GetPreferredRowHeight(True, False)
        IGridTotali.Rows.AddRange(1)

        ' A missing table, or an iRigaAnno beyond the table's last row index, yields a row of
        ' zeros. The zeros use the same formats as real values, integers for cells 0 and 1 and two
        ' decimals for cells 2 and 3.
        If iDataTable Is Nothing OrElse iRigaAnno > (iDataTable.Rows.Count - 1) Then
            IGridTotali.Cells(iRigaIndexGriglia, 0).Value = 0
            IGridTotali.Cells(iRigaIndexGriglia, 0).FormatString = "{0: #,##0}"
            IGridTotali.Cells(iRigaIndexGriglia, 0).TextAlign = iGContentAlignment.MiddleRight
            IGridTotali.Cells(iRigaIndexGriglia, 1).Value = 0
            IGridTotali.Cells(iRigaIndexGriglia, 1).FormatString = "{0: #,##0}"
            IGridTotali.Cells(iRigaIndexGriglia, 1).TextAlign = iGContentAlignment.MiddleRight
            IGridTotali.Cells(iRigaIndexGriglia, 2).Value = 0
            IGridTotali.Cells(iRigaIndexGriglia, 2).FormatString = "{0: #,##0.00}"
            IGridTotali.Cells(iRigaIndexGriglia, 2).TextAlign = iGContentAlignment.MiddleRight

            IGridTotali.Cells(iRigaIndexGriglia, 3).Value = 0
            IGridTotali.Cells(iRigaIndexGriglia, 3).FormatString = "{0: #,##0.00}"
            IGridTotali.Cells(iRigaIndexGriglia, 3).TextAlign = iGContentAlignment.MiddleRight
        Else
            Dim Dw As DataView = iDataTable.AsDataView
            Dim AnnoSocialeGlobale As Integer = XmlConfig.ConnectionString.AnnoSocialeGlobale
            Dim somma As Double = 0

            AnnoSocialeGlobale = AnnoSocialeGlobale - iRigaAnno
            ' Example: with global year N and iRigaAnno 2, the filter is "Anno = N-2".
            Dw.RowFilter = "Anno = " & AnnoSocialeGlobale
            IGridTotali.Cells(iRigaIndexGriglia, 0).FormatString = "{0: #,##0}"
            IGridTotali.Cells(iRigaIndexGriglia, 0).TextAlign = iGContentAlignment.MiddleRight

            For i As Integer = 0 To Dw.Count - 1
                ' Values go through their string form into CDbl, so each must parse as a number in
                ' the current culture.
                somma = somma + CDbl(Dw(i)(iColonne(0)).ToString)
            Next

            IGridTotali.Cells(iRigaIndexGriglia, 0).Value = somma
            IGridTotali.Cells(iRigaIndexGriglia, 1).FormatString = "{0: #,##0}"
            IGridTotali.Cells(iRigaIndexGriglia, 1).TextAlign = iGContentAlignment.MiddleRight
            ' With no rows for that year, cells 1 and 3 fall back to 0.
            If Dw.Count > 0 Then
                IGridTotali.Cells(iRigaIndexGriglia, 1).Value = CDbl(Dw(0)(iColonne(1)).ToString)
            Else
                IGridTotali.Cells(iRigaIndexGriglia, 1).Value = 0
            End If

            ' The accumulator is reset before the second sum so cell 2 does not include cell 0's
            ' total.
            somma = 0
            IGridTotali.Cells(iRigaIndexGriglia, 2).FormatString = "{0: #,##0.00}"
            IGridTotali.Cells(iRigaIndexGriglia, 2).TextAlign = iGContentAlignment.MiddleRight
            For i As Integer = 0 To Dw.Count - 1
                somma = somma + CDbl(Dw(i)(iColonne(2)).ToString)
            Next
            IGridTotali.Cells(iRigaIndexGriglia, 2).Value = somma

            If Dw.Count > 0 Then
                IGridTotali.Cells(iRigaIndexGriglia, 3).Value = CDbl(Dw(0)(iColonne(3)).ToString)

            Else
                IGridTotali.Cells(iRigaIndexGriglia, 3).Value = 0
            End If
            IGridTotali.Cells(iRigaIndexGriglia, 3).FormatString = "{0: #,##0.00}"
            IGridTotali.Cells(iRigaIndexGriglia, 3).TextAlign = iGContentAlignment.MiddleRight
        End If
        ' The bold navy styling is applied in both branches, so zero rows look like data rows.
        IGridTotali.Cells(iRigaIndexGriglia, 0).Font = New Font("Tahoma", 9.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        IGridTotali.Cells(iRigaIndexGriglia, 0).ForeColor = Color.Navy

        IGridTotali.Cells(iRigaIndexGriglia, 1).Font = New Font("Tahoma", 9.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        IGridTotali.Cells(iRigaIndexGriglia, 1).ForeColor = Color.Navy

        IGridTotali.Cells(iRigaIndexGriglia, 2).Font = New Font("Tahoma", 9.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        IGridTotali.Cells(iRigaIndexGriglia, 2).ForeColor = Color.Navy

        IGridTotali.Cells(iRigaIndexGriglia, 3).Font = New Font("Tahoma", 9.75, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        IGridTotali.Cells(iRigaIndexGriglia, 3).ForeColor = Color.Navy
    End Sub


#End Region
#Region "Presidenze Scuole"

    ''' <summary>
    ''' Override della funzione di Bind Scuole del TBL_SCUOLE
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BindPresidenze(idProvincia As Integer, idComune As Integer, idSubAgenzia As String)
        _GenericError = ""
        cPresidenze = New Mapping.DATI.TBL.TBL_Scuole
        ' Loads the school rows into shared fields. iDtComuni, the distinct COMUNE values, is
        ' refreshed only when rows come back; otherwise it keeps its previous contents.
        iDtPresidenze = CALRIRIA.CARICAMENTODATI.Scuole.BindPresidenze(idProvincia, idComune, idSubAgenzia)
        If iDtPresidenze.Rows.Count > 0 Then
            iDtComuni = iDtPresidenze.AsDataView.ToTable(True, "COMUNE")
        End If
        iDwPresidenze = iDtPresidenze.AsDataView
        ' The search lookup is repopulated only when no sub-agency is given.
        If idSubAgenzia.Trim.Length = 0 Then
            PopolaSearchLookUp()
        End If

        ' Shows the full, unfiltered list first.
        ConnettiGrigliaPresidenze(iDwPresidenze, "", "")
    End Sub

    ''' <summary>
    ''' Filters idw by sede code and comune, skipping either when it is empty, then fills, relabels
    ''' and selects the grid in that order. Column relabelling needs the columns that FillWithData
    ''' creates.
    ''' </summary>
    Private Sub ConnettiGrigliaPresidenze(idw As DataView, iCodSede As String, iComune As String)

        idw.RowFilter = ""
        Dim strRowfltr As String = ""
        If iCodSede.Length > 0 Then
            ' Each condition is followed by " AND ", and the leftover final AND is removed below.
            strRowfltr &= "CodSede=" & "'" & iCodSede & "'" & " AND "
        End If
        If iComune.Length > 0 Then
            strRowfltr &= "Comune=" & "'" & iComune.Replace("'", "''") & "'" & " AND "
        End If
        ' Example: "CodSede='X1' AND " is trimmed to "CodSede='X1' AND", then its last three
        ' characters are removed. With both arguments empty the filter is "", which shows every
        ' row.
        If strRowfltr.Trim.ToUpper.EndsWith("AND") Then
            strRowfltr = strRowfltr.Trim.Substring(0, strRowfltr.Trim.Length - 3)
        End If

        idw.RowFilter = strRowfltr
        DgvOggettoElencoScuoleStatistico.FillWithData(idw)
        ModificaLayoutDataGrid()

        DgvOggettoElencoScuoleStatistico.Rows.AutoHeight()

        PosizionaSuPrimoRecord()
    End Sub

    ''' <summary>
    ''' Moves the current row to the first row and selects it. _inLoading is cleared in both
    ''' branches, so the loading phase ends even when the grid is empty.
    ''' </summary>
    Private Sub PosizionaSuPrimoRecord()

        If DgvOggettoElencoScuoleStatistico.Rows.Count > 0 Then
            ' The first-row, toggle and select-range actions run before CurRow and Selected are
            ' set explicitly on row 0.
            DgvOggettoElencoScuoleStatistico.PerformAction(iGActions.FirstRow)
            If _inLoading Then
                _inLoading = False
            End If
            DgvOggettoElencoScuoleStatistico.PerformAction(iGActions.ToggleCellSelection)
            DgvOggettoElencoScuoleStatistico.PerformAction(iGActions.SelectRange)
            DgvOggettoElencoScuoleStatistico.CurRow = DgvOggettoElencoScuoleStatistico.Rows(0)
            DgvOggettoElencoScuoleStatistico.Rows(0).Selected = True

        Else
            If _inLoading Then
                _inLoading = False
            End If
        End If
    End Sub
#End Region
#Region "Visibilita Campi Griglia Elenco Scuole"
    ''' <summary>
    ''' Matches columns on their upper-cased header text. It shows code, name and comune in display
    ''' order 0 to 2 and hides every other column.
    ''' </summary>
    Private Sub ModificaLayoutDataGrid()
        For i As Integer = 0 To DgvOggettoElencoScuoleStatistico.Cols.Count - 1
            Select Case DgvOggettoElencoScuoleStatistico.Cols(i).Text.ToString.ToUpper
                Case "CODSEDE"
                    DgvOggettoElencoScuoleStatistico.Cols(i).Text = "Codice Sede"
                    DgvOggettoElencoScuoleStatistico.Cols(i).Visible = True
                    DgvOggettoElencoScuoleStatistico.Cols(i).AutoWidth()
                    DgvOggettoElencoScuoleStatistico.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    DgvOggettoElencoScuoleStatistico.Cols(i).Order = 0
                Case "NOMESEDE"
                    DgvOggettoElencoScuoleStatistico.Cols(i).Text = "Denominazione"
                    DgvOggettoElencoScuoleStatistico.Cols(i).Visible = True
                    DgvOggettoElencoScuoleStatistico.Cols(i).Width = 170
                    DgvOggettoElencoScuoleStatistico.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    DgvOggettoElencoScuoleStatistico.Cols(i).Order = 1
                Case "COMUNE"
                    DgvOggettoElencoScuoleStatistico.Cols(i).Text = "Comune"
                    DgvOggettoElencoScuoleStatistico.Cols(i).Visible = True
                    DgvOggettoElencoScuoleStatistico.Cols(i).Width = 95
                    DgvOggettoElencoScuoleStatistico.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    DgvOggettoElencoScuoleStatistico.Cols(i).Order = 2
                Case Else
                    DgvOggettoElencoScuoleStatistico.Cols(i).Visible = False
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Does the same for IGridMappaScuola: plesso code, plesso name, then C1-C5 and A1-A5 at 32
    ''' pixels each, in display order 0 to 11. Every other column is hidden.
    ''' </summary>
    Private Sub ModificaLayoutDataGridMappaScuola()
        For i As Integer = 0 To IGridMappaScuola.Cols.Count - 1
            Select Case IGridMappaScuola.Cols(i).Text.ToString.ToUpper
                Case "CODSCUOLA"
                    IGridMappaScuola.Cols(i).Text = "Cod. Plesso"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 85
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 0
                Case "NOMESCUOLA"
                    IGridMappaScuola.Cols(i).Text = "Nome Plesso"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 145
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 1
                Case "C1"
                    IGridMappaScuola.Cols(i).Text = "Cl.1"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 2
                Case "C2"
                    IGridMappaScuola.Cols(i).Text = "Cl.2"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 3
                Case "C3"
                    IGridMappaScuola.Cols(i).Text = "Cl.3"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 4
                Case "C4"
                    IGridMappaScuola.Cols(i).Text = "Cl.4"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 5
                Case "C5"
                    IGridMappaScuola.Cols(i).Text = "Cl.5"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 6
                Case "A1"
                    IGridMappaScuola.Cols(i).Text = "Al.1"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 7
                Case "A2"
                    IGridMappaScuola.Cols(i).Text = "Al.2"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 8
                Case "A3"
                    IGridMappaScuola.Cols(i).Text = "Al.3"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 9
                Case "A4"
                    IGridMappaScuola.Cols(i).Text = "Al.4"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 10
                Case "A5"
                    IGridMappaScuola.Cols(i).Text = "Al.5"
                    IGridMappaScuola.Cols(i).Visible = True
                    IGridMappaScuola.Cols(i).Width = 32
                    IGridMappaScuola.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.VCenter
                    IGridMappaScuola.Cols(i).Order = 11

                Case Else
                    IGridMappaScuola.Cols(i).Visible = False
            End Select
            ' Row heights are recomputed after each column is processed, so the last pass reflects
            ' every width change.
            IGridMappaScuola.Rows.AutoHeight()
        Next
    End Sub
#End Region

#End Region
'''<summary>
''' Funzione per l'uscita dalla videata
''' </summary>
''' <remarks></remarks>
Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
    ' Closes the statistics form.
    Me.Close()
End Sub


End Class
