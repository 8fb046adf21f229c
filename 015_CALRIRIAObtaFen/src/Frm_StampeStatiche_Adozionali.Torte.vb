' Builds the yearly summary rows of the totals grid and the three yearly pie charts of the
' adoption statistics form, each for a year counted back from the configured AnnoSocialeGlobale.
' Both methods filter a DataTable to one year through its "Anno" column. The grid method sums or
' picks four values into a new row. The chart method turns each publisher row into a slice showing
' TotAdozioni as a percentage of TotAdozgenerale. The chart method also rewrites the form's shared
' _ArrayIndiciEditori list, storing each matched publisher's percentage and resorting it, so that
' state carries over between calls. Option Compare Text makes string-to-string comparisons with =
' in this file case-insensitive.
Option Compare Text

#Region "Imports"

Imports System.Data.SqlClient
Imports CALRIRIA.STRUTTURE
Imports EvteRio.Windows.iGridLib

#End Region

Partial Public Class Frm_StampeStatiche_Adozionali

    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Private Properties"


    'Gruppo Stampe 


#End Region

    ''' <summary>
    ''' Appends one row to IGridTotali and fills its four cells from iDataTable for the year
    ''' AnnoSocialeGlobale minus iRigaAnno. Cells 0 and 2 are sums of columns iColonne(0) and
    ''' iColonne(2) over that year's rows, while cells 1 and 3 take iColonne(1) and iColonne(3) from
    ''' the first of those rows only. iColonne needs at least four entries.
    ''' </summary>
    Private Sub AggiungiRigaDatiAnno(iDataTable As DataTable, iColonne() As String, iRigaIndexGriglia As Integer, iRigaAnno As Integer)

        'aggiungo sempre una riga alla griglia, iRigaAnno:
        '0 = dati anno attuale   1 = anno precedente 2 anni fa
        IGridTotali.DefaultRow.Height = IGridTotali.GetPreferredRowHeight(True, False)
        ' The new row goes at the end of the grid, so the Cells(iRigaIndexGriglia, ...) writes
        ' below land in it only if the caller passes the grid's row count from before this call.
        IGridTotali.Rows.AddRange(1)

        'verifiche in corso
        If iDataTable Is Nothing OrElse iRigaAnno > (iDataTable.Rows.Count - 1) Then
            ' The zeros get the same formats as the filled branch: whole numbers in the first two
            ' cells, two decimals in the last two.
            IGridTotali.Cells(iRigaIndexGriglia, 0).Value = 0
            IGridTotali.Cells(iRigaIndexGriglia, 0).FormatString = "{0: #,##0}"
            IGridTotali.Cells(iRigaIndexGriglia, 0).TextAlign = iGContentAlignment.MiddleCenter
            IGridTotali.Cells(iRigaIndexGriglia, 1).Value = 0
            IGridTotali.Cells(iRigaIndexGriglia, 1).FormatString = "{0: #,##0}"
            IGridTotali.Cells(iRigaIndexGriglia, 1).TextAlign = iGContentAlignment.MiddleCenter
            IGridTotali.Cells(iRigaIndexGriglia, 2).Value = 0
            IGridTotali.Cells(iRigaIndexGriglia, 2).FormatString = "{0: #,##0.00}"
            IGridTotali.Cells(iRigaIndexGriglia, 2).TextAlign = iGContentAlignment.MiddleCenter
            IGridTotali.Cells(iRigaIndexGriglia, 3).Value = 0
            IGridTotali.Cells(iRigaIndexGriglia, 3).FormatString = "{0: #,##0.00}"
            IGridTotali.Cells(iRigaIndexGriglia, 3).TextAlign = iGContentAlignment.MiddleCenter
        Else

            ' DefaultView is the table's own view, so the RowFilter set below stays on it after
            ' this method returns, and any later reader of DefaultView sees only this year's rows.
            Dim DVSource As DataView = iDataTable.DefaultView
            Dim CurAnno As Integer = XmlConfig.ConnectionString.AnnoSocialeGlobale
            Dim iTot As Double = 0.0

            'filtro sull'anno da cercare
            CurAnno = CurAnno - iRigaAnno
            ' Example: AnnoSocialeGlobale = 100 with iRigaAnno = 2 gives the filter "Anno = 98".
            DVSource.RowFilter = "Anno = " & CurAnno

            '1 
            IGridTotali.Cells(iRigaIndexGriglia, 0).FormatString = "{0: #,##0}"
            IGridTotali.Cells(iRigaIndexGriglia, 0).TextAlign = iGContentAlignment.MiddleCenter
            Dim i As Integer
            ' Each value is turned into text and then converted back to Double by the late-bound
            ' addition, so the column must hold numbers readable in the current culture; with no
            ' matching rows the sum stays 0.
            For i = 0 To DVSource.Count - 1
                iTot = iTot + DVSource(i)(iColonne(0)).ToString
            Next i
            ' The cell gets the Double total, so FormatString shows it with thousands separators
            ' and no decimals.
            IGridTotali.Cells(iRigaIndexGriglia, 0).Value = iTot

            '2
            IGridTotali.Cells(iRigaIndexGriglia, 1).FormatString = "{0: #,##0}"
            IGridTotali.Cells(iRigaIndexGriglia, 1).TextAlign = iGContentAlignment.MiddleCenter
            ' Cell 1 is not summed: only the first filtered row's value is shown, whatever the
            ' other rows hold, and with no rows it is 0.
            If DVSource.Count > 0 Then
                IGridTotali.Cells(iRigaIndexGriglia, 1).Value = CDbl(DVSource(0)(iColonne(1)).ToString)
            Else
                IGridTotali.Cells(iRigaIndexGriglia, 1).Value = 0
            End If


            'SOMMATORIE
            iTot = 0.0

            '3
            IGridTotali.Cells(iRigaIndexGriglia, 2).FormatString = "{0: #,##0.00}"
            IGridTotali.Cells(iRigaIndexGriglia, 2).TextAlign = iGContentAlignment.MiddleCenter
            ' Same summation as cell 0, restarted from zero on column iColonne(2), and shown with
            ' two decimals.
            For j As Integer = 0 To DVSource.Count - 1
                iTot = iTot + DVSource(j)(iColonne(2)).ToString
            Next j
            IGridTotali.Cells(iRigaIndexGriglia, 2).Value = iTot

            '4
            If DVSource.Count > 0 Then
                ' Like cell 1, cell 3 takes only the first filtered row; here the value is set
                ' before the format and alignment, which gives the same result.
                IGridTotali.Cells(iRigaIndexGriglia, 3).Value = CDbl(DVSource(0)(iColonne(3)).ToString)
            Else
                IGridTotali.Cells(iRigaIndexGriglia, 3).Value = 0
            End If
            IGridTotali.Cells(iRigaIndexGriglia, 3).FormatString = "{0: #,##0.00}"
            IGridTotali.Cells(iRigaIndexGriglia, 3).TextAlign = iGContentAlignment.MiddleCenter
        End If

        ' This styling runs after both branches, so zero rows and filled rows look alike: bold
        ' Tahoma 9.75 pt in navy on all four cells.
        IGridTotali.Cells(iRigaIndexGriglia, 0).Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        IGridTotali.Cells(iRigaIndexGriglia, 0).ForeColor = Color.Navy
        IGridTotali.Cells(iRigaIndexGriglia, 1).Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        IGridTotali.Cells(iRigaIndexGriglia, 1).ForeColor = Color.Navy
        IGridTotali.Cells(iRigaIndexGriglia, 2).Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        IGridTotali.Cells(iRigaIndexGriglia, 2).ForeColor = Color.Navy
        IGridTotali.Cells(iRigaIndexGriglia, 3).Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        IGridTotali.Cells(iRigaIndexGriglia, 3).ForeColor = Color.Navy


    End Sub

    ''' <summary>
    ''' Rebuilds one of three pie charts for the year AnnoSocialeGlobale minus iRigaAnno: 0 selects
    ''' Chart_Torta_AnnoAttuale, 1 Chart_Torta_AnnoPrecendente and 2 Chart_Torta_AnnoUltimo, while
    ''' any other value changes no chart. Each slice is a publisher's share, 100 * TotAdozioni /
    ''' TotAdozgenerale, and a final slice labelled by etichetta2 holds what is left of 100.
    ''' iColonne is not read; the columns coded, TotAdozioni, TotAdozgenerale and Anno are named
    ''' directly.
    ''' </summary>
    Private Sub CreaTortaAnno(iDataTable As DataTable, iColonne() As String, iRigaAnno As Integer)

        ' A Nothing table leaves the chart as it was, old series included, because the clearing
        ' happens only further down.
        If iDataTable Is Nothing Then
            Exit Sub
        End If

        '0 = dati anno attuale   1 = anno precedente 2 anni fa
        Dim etichetta2 As String = "Concorrenza "
        Dim s1 As DataVisualization.Charting.Series
        Dim DVSource As DataView
        Dim CurAnno As Integer

        ' The remainder slice reads "Concorrenza" by default and for MOD_MANDATI, and "Mercato"
        ' for MOD_CONCORRENZA; any other value keeps the default.
        Select Case _GruppoTipoStampaMANDATI_CONCORRENZA
            Case "MOD_MANDATI"
                etichetta2 = "Concorrenza "
            Case "MOD_CONCORRENZA"
                etichetta2 = "Mercato "
        End Select

        ' A fresh series is built on every call and added after Series.Clear, so repeated calls
        ' never stack slices; the name "serieTorta" is how each branch finds it again.
        s1 = New DataVisualization.Charting.Series("serieTorta")
        s1.ChartType = DataVisualization.Charting.SeriesChartType.Pie
        s1.ShadowColor = Color.Silver
        s1.Palette = DataVisualization.Charting.ChartColorPalette.None
        s1.BorderColor = Color.Snow

        ' The year filter matches the grid method's: "Anno = " followed by AnnoSocialeGlobale
        ' minus the offset.
        DVSource = iDataTable.AsDataView
        CurAnno = XmlConfig.ConnectionString.AnnoSocialeGlobale
        CurAnno = CurAnno - iRigaAnno
        DVSource.RowFilter = " Anno = " & CurAnno

        Dim totale As Double = 0
        Dim percentuale As Double = 0
        ' The three Case blocks repeat the same steps, each on its own chart, so a change to one
        ' usually has to be made in all three.
        Select Case iRigaAnno
            Case 0
                Chart_Torta_AnnoAttuale.Series.Clear()
                Chart_Torta_AnnoAttuale.Series.Add(s1)
                Chart_Torta_AnnoAttuale.Series("serieTorta")("PieLabelStyle") = "Inside"

                ' With an empty publisher list no publisher slices are drawn and totale stays 0,
                ' so the chart is a single remainder slice of 100 %.
                If _ArrayIndiciEditori.Count > 0 Then
                    Dim etichettaScorretta As String
                    ' With more than six rows for the year, the chart shows the six largest
                    ' publishers, an ALTRI slice for the rest and the remainder slice; six rows or
                    ' fewer give one slice per row.
                    If DVSource.Count > 6 Then

                        'editore
                        For d = 0 To DVSource.Count - 1
                            For c = 0 To _ArrayIndiciEditori.Count - 1
                                ' Each year row is matched to a publisher by code; a row matching
                                ' no publisher is skipped and adds nothing to totale.
                                If _ArrayIndiciEditori(c).CODED = DVSource(d)("coded") Then

                                    If DVSource(d)("coded") = "100038" Then
                                        etichettaScorretta = "A"
                                    End If

                                    ' The general total is converted from its text to a number,
                                    ' and a zero total gives 0 % instead of a division by zero.
                                    If DVSource(d)("TotAdozgenerale").ToString = 0.0 Then
                                        percentuale = 0.0
                                    Else
                                        ' Example: TotAdozioni 30 over TotAdozgenerale 120 gives
                                        ' 25 %.
                                        percentuale = 100 * DVSource(d)("TotAdozioni").ToString / DVSource(d)("TotAdozgenerale").ToString
                                    End If
                                    totale = totale + percentuale

                                    ' The publisher is copied into a new Editori carrying the new
                                    ' percentage, then the old entry is removed and the copy
                                    ' appended to the end. The inner loop exits right after, so it
                                    ' never continues over the changed list, and the next row
                                    ' searches the reordered list from index 0.
                                    Dim nuovoEditore As New STRUTTURE.Statistiche.Editori

                                    nuovoEditore.CODED = _ArrayIndiciEditori(c).CODED
                                    nuovoEditore.EDITORE = _ArrayIndiciEditori(c).EDITORE
                                    nuovoEditore.Gruppo = _ArrayIndiciEditori(c).Gruppo
                                    nuovoEditore.isgruppo = _ArrayIndiciEditori(c).isgruppo
                                    nuovoEditore.CodRaggruppato = _ArrayIndiciEditori(c).CodRaggruppato
                                    nuovoEditore.ScuoleEE = _ArrayIndiciEditori(c).ScuoleEE
                                    nuovoEditore.ScuoleSU = _ArrayIndiciEditori(c).ScuoleSU
                                    nuovoEditore.ScuoleMM = _ArrayIndiciEditori(c).ScuoleMM
                                    nuovoEditore.percentuale = percentuale

                                    _ArrayIndiciEditori.Remove(_ArrayIndiciEditori(c))
                                    _ArrayIndiciEditori.Add(nuovoEditore)

                                    Exit For
                                End If
                            Next c
                        Next d

                        ' q starts as the sum of all matched shares; each drawn publisher's share
                        ' is subtracted below, leaving the share for ALTRI.
                        Dim q As Double
                        q = totale

                        ' Sorting ascending puts the largest share last. Publishers with no row
                        ' this year keep the percentuale they already held, possibly set by a call
                        ' for another year, and are ranked with it.
                        _ArrayIndiciEditori.Sort(Function(x, y) x.percentuale.CompareTo(y.percentuale))

                        Dim etichettaSerie As String = ""
                        Dim conto As Integer

                        'parto dal fondo della torta e mi fermo a 6
                        ' per visualizzare i primi 6 +il resto
                        conto = (_ArrayIndiciEditori.Count - 6)
                        ' conto is the lowest index drawn. With 10 publishers it is 4, so indexes
                        ' 9 down to 4 give six slices; with fewer than 6 publishers it is clamped
                        ' to 0 and all are drawn.
                        If conto < 0 Then

                            conto = 0

                        End If

                        For c = _ArrayIndiciEditori.Count - 1 To conto Step -1
                            ' A name longer than 11 characters after trimming is cut to the first
                            ' 10 characters of the untrimmed text, so a 14-letter name shows 10
                            ' letters; a name of exactly 11 keeps its full text.
                            If _ArrayIndiciEditori(c).EDITORE.Trim.Length > 11 Then
                                etichettaSerie = _ArrayIndiciEditori(c).EDITORE.Substring(0, 10) & " "
                            Else
                                etichettaSerie = _ArrayIndiciEditori(c).EDITORE & " "
                            End If

                            percentuale = _ArrayIndiciEditori(c).percentuale
                            ' The label shows the share rounded to two decimals, while the slice
                            ' value stays unrounded.
                            Chart_Torta_AnnoAttuale.Series("serieTorta").Points.AddXY(etichettaSerie & Math.Round(percentuale, 2) & " %", percentuale)
                            q = q - percentuale
                        Next

                        ' Example: matched shares totalling 80 %, with the top six summing to 65
                        ' %, give ALTRI 15 %; the remainder slice then gets 100 - 80 = 20 %.
                        Chart_Torta_AnnoAttuale.Series("serieTorta").Points.AddXY("ALTRI " & Math.Round(q, 2) & " %", q)

                    Else
                        ' With six rows or fewer, each row becomes its own slice, including rows
                        ' whose code matches no publisher; those slices are labelled by the
                        ' percentage alone.
                        For c = 0 To DVSource.Count - 1
                            Dim etichettaSerie As String = ""
                            ' The code is compared numerically here, so a code of 0 or below skips
                            ' the name lookup.
                            If DVSource(c)("coded") > 0 Then
                                For Each opera As STRUTTURE.Statistiche.Editori In _ArrayIndiciEditori
                                    If opera.CODED = DVSource(c)("coded") Then
                                        etichettaSerie = opera.EDITORE & " "
                                        Exit For
                                    End If
                                Next opera
                            End If
                            ' Same zero guard and percentage as in the ranked branch, but the list
                            ' is neither updated nor sorted here.
                            If DVSource(c)("TotAdozgenerale").ToString = 0.0 Then
                                percentuale = 0.0
                            Else
                                percentuale = 100 * DVSource(c)("TotAdozioni").ToString / DVSource(c)("TotAdozgenerale").ToString
                            End If
                            totale = totale + percentuale
                            Chart_Torta_AnnoAttuale.Series("serieTorta").Points.AddXY(etichettaSerie & Math.Round(percentuale, 2) & " %", percentuale)
                        Next c
                    End If
                End If

                ' The remainder slice is added on every path, with its label and value both
                ' rounded to two decimals; its value is 100 minus totale, the sum of every share
                ' computed above.
                Chart_Torta_AnnoAttuale.Series("serieTorta").Points.AddXY(etichetta2 & Math.Round(100 - totale, 2) & " %", Math.Round(100 - totale, 2))

                Chart_Torta_AnnoAttuale.Legends(0).Enabled = True
                Chart_Torta_AnnoAttuale.Legends(0).Docking = DataVisualization.Charting.Docking.Top

            ' Same steps as Case 0, drawn on Chart_Torta_AnnoPrecendente for the year before.
            Case 1
                Chart_Torta_AnnoPrecendente.Series.Clear()
                Chart_Torta_AnnoPrecendente.Series.Add(s1)
                Chart_Torta_AnnoPrecendente.Series("serieTorta")("PieLabelStyle") = "Inside"
                If _ArrayIndiciEditori.Count > 0 Then
                    If DVSource.Count > 6 Then

                        'editore
                        For d = 0 To DVSource.Count - 1
                            For c = 0 To _ArrayIndiciEditori.Count - 1
                                ' Matches rows to publishers by code exactly as in Case 0.
                                If _ArrayIndiciEditori(c).CODED = DVSource(d)("coded") Then
                                    If DVSource(d)("TotAdozgenerale").ToString = 0.0 Then
                                        percentuale = 0.0
                                    Else
                                        percentuale = 100 * DVSource(d)("TotAdozioni").ToString / DVSource(d)("TotAdozgenerale").ToString
                                    End If
                                    totale = totale + percentuale

                                    Dim nuovoEditore As New STRUTTURE.Statistiche.Editori

                                    nuovoEditore.CODED = _ArrayIndiciEditori(c).CODED
                                    nuovoEditore.EDITORE = _ArrayIndiciEditori(c).EDITORE
                                    nuovoEditore.Gruppo = _ArrayIndiciEditori(c).Gruppo
                                    nuovoEditore.isgruppo = _ArrayIndiciEditori(c).isgruppo
                                    nuovoEditore.CodRaggruppato = _ArrayIndiciEditori(c).CodRaggruppato
                                    nuovoEditore.ScuoleEE = _ArrayIndiciEditori(c).ScuoleEE
                                    nuovoEditore.ScuoleSU = _ArrayIndiciEditori(c).ScuoleSU
                                    nuovoEditore.ScuoleMM = _ArrayIndiciEditori(c).ScuoleMM
                                    nuovoEditore.percentuale = percentuale

                                    ' The entry moves to the end of the shared list with its new
                                    ' percentage; Case 0 and Case 2 use the same list, so its
                                    ' order and percentages reflect the most recent call.
                                    _ArrayIndiciEditori.Remove(_ArrayIndiciEditori(c))
                                    _ArrayIndiciEditori.Add(nuovoEditore)

                                    Exit For
                                End If
                            Next c
                        Next d

                        Dim q As Double
                        q = totale

                        ' Ascending sort again, so the loop below walks from the largest share
                        ' down.
                        _ArrayIndiciEditori.Sort(Function(x, y) x.percentuale.CompareTo(y.percentuale))

                        Dim etichettaSerie As String = ""
                        Dim conto As Integer

                        'parto dal fondo della torta e mi fermo a 6
                        ' per visualizzare i primi 6 +il resto
                        conto = (_ArrayIndiciEditori.Count - 6)
                        If conto < 0 Then

                            conto = 0

                        End If

                        ' Draws up to six publishers from the end of the sorted list, shortening
                        ' names as in Case 0.
                        For c = _ArrayIndiciEditori.Count - 1 To conto Step -1
                            If _ArrayIndiciEditori(c).EDITORE.Trim.Length > 11 Then
                                etichettaSerie = _ArrayIndiciEditori(c).EDITORE.Substring(0, 10) & " "
                            Else
                                etichettaSerie = _ArrayIndiciEditori(c).EDITORE & " "
                            End If

                            percentuale = _ArrayIndiciEditori(c).percentuale
                            Chart_Torta_AnnoPrecendente.Series("serieTorta").Points.AddXY(etichettaSerie & Math.Round(percentuale, 2) & " %", percentuale)
                            q = q - percentuale
                        Next

                        ' ALTRI is what remains of the matched total after the drawn publishers.
                        Chart_Torta_AnnoPrecendente.Series("serieTorta").Points.AddXY("ALTRI " & Math.Round(q, 2) & " %", q)

                    Else
                        ' Six rows or fewer: one slice per row, labelled by publisher name when
                        ' its code is found.
                        For c = 0 To DVSource.Count - 1
                            Dim etichettaSerie As String = ""
                            If DVSource(c)("coded") > 0 Then
                                For Each opera As STRUTTURE.Statistiche.Editori In _ArrayIndiciEditori
                                    If opera.CODED = DVSource(c)("coded") Then
                                        etichettaSerie = opera.EDITORE & " "
                                        Exit For
                                    End If
                                Next opera
                            End If
                            If DVSource(c)("TotAdozgenerale").ToString = 0.0 Then
                                percentuale = 0.0
                            Else
                                percentuale = 100 * DVSource(c)("TotAdozioni").ToString / DVSource(c)("TotAdozgenerale").ToString
                            End If
                            totale = totale + percentuale
                            Chart_Torta_AnnoPrecendente.Series("serieTorta").Points.AddXY(etichettaSerie & Math.Round(percentuale, 2) & " %", percentuale)
                        Next c
                    End If
                End If


                ' The remainder slice for the previous year, again 100 minus every computed share.
                Chart_Torta_AnnoPrecendente.Series("serieTorta").Points.AddXY(etichetta2 & Math.Round(100 - totale, 2) & " %", Math.Round(100 - totale, 2))


                Chart_Torta_AnnoPrecendente.Legends(0).Enabled = True
                Chart_Torta_AnnoPrecendente.Legends(0).Docking = DataVisualization.Charting.Docking.Top
            ' Two years back, drawn on Chart_Torta_AnnoUltimo with the same steps as the other
            ' cases.
            Case 2
                Chart_Torta_AnnoUltimo.Series.Clear()
                Chart_Torta_AnnoUltimo.Series.Add(s1)
                Chart_Torta_AnnoUltimo.Series("serieTorta")("PieLabelStyle") = "Inside"
                If _ArrayIndiciEditori.Count > 0 Then
                    If DVSource.Count > 6 Then

                        'editore
                        For d = 0 To DVSource.Count - 1
                            For c = 0 To _ArrayIndiciEditori.Count - 1
                                ' Rows are matched to publishers by code as in the other cases.
                                If _ArrayIndiciEditori(c).CODED = DVSource(d)("coded") Then
                                    If DVSource(d)("TotAdozgenerale").ToString = 0.0 Then
                                        percentuale = 0.0
                                    Else
                                        percentuale = 100 * DVSource(d)("TotAdozioni").ToString / DVSource(d)("TotAdozgenerale").ToString
                                    End If
                                    totale = totale + percentuale

                                    Dim nuovoEditore As New STRUTTURE.Statistiche.Editori

                                    nuovoEditore.CODED = _ArrayIndiciEditori(c).CODED
                                    nuovoEditore.EDITORE = _ArrayIndiciEditori(c).EDITORE
                                    nuovoEditore.Gruppo = _ArrayIndiciEditori(c).Gruppo
                                    nuovoEditore.isgruppo = _ArrayIndiciEditori(c).isgruppo
                                    nuovoEditore.CodRaggruppato = _ArrayIndiciEditori(c).CodRaggruppato
                                    nuovoEditore.ScuoleEE = _ArrayIndiciEditori(c).ScuoleEE
                                    nuovoEditore.ScuoleSU = _ArrayIndiciEditori(c).ScuoleSU
                                    nuovoEditore.ScuoleMM = _ArrayIndiciEditori(c).ScuoleMM
                                    nuovoEditore.percentuale = percentuale

                                    ' Moving the copy to the end changes the shared list that the
                                    ' other two charts also read.
                                    _ArrayIndiciEditori.Remove(_ArrayIndiciEditori(c))
                                    _ArrayIndiciEditori.Add(nuovoEditore)

                                    Exit For
                                End If
                            Next c
                        Next d

                        Dim q As Double
                        q = totale

                        _ArrayIndiciEditori.Sort(Function(x, y) x.percentuale.CompareTo(y.percentuale))

                        Dim etichettaSerie As String = ""
                        Dim conto As Integer

                        'parto dal fondo della torta e mi fermo a 6
                        ' per visualizzare i primi 6 +il resto
                        conto = (_ArrayIndiciEditori.Count - 6)
                        If conto < 0 Then

                            conto = 0

                        End If

                        ' Walks from the largest share down to index conto, at most six slices.
                        For c = _ArrayIndiciEditori.Count - 1 To conto Step -1
                            If _ArrayIndiciEditori(c).EDITORE.Trim.Length > 11 Then
                                etichettaSerie = _ArrayIndiciEditori(c).EDITORE.Substring(0, 10) & " "
                            Else
                                etichettaSerie = _ArrayIndiciEditori(c).EDITORE & " "
                            End If

                            percentuale = _ArrayIndiciEditori(c).percentuale
                            Chart_Torta_AnnoUltimo.Series("serieTorta").Points.AddXY(etichettaSerie & Math.Round(percentuale, 2) & " %", percentuale)
                            q = q - percentuale
                        Next

                        ' The ALTRI slice holds the matched shares outside the six drawn.
                        Chart_Torta_AnnoUltimo.Series("serieTorta").Points.AddXY("ALTRI " & Math.Round(q, 2) & " %", q)

                    Else
                        ' Without ranking, every filtered row is drawn in its view order.
                        For c = 0 To DVSource.Count - 1
                            Dim etichettaSerie As String = ""
                            If DVSource(c)("coded") > 0 Then
                                For Each opera As STRUTTURE.Statistiche.Editori In _ArrayIndiciEditori
                                    If opera.CODED = DVSource(c)("coded") Then
                                        etichettaSerie = opera.EDITORE & " "
                                        Exit For
                                    End If
                                Next opera
                            End If
                            If DVSource(c)("TotAdozgenerale").ToString = 0.0 Then
                                percentuale = 0.0
                            Else
                                percentuale = 100 * DVSource(c)("TotAdozioni").ToString / DVSource(c)("TotAdozgenerale").ToString
                            End If
                            totale = totale + percentuale
                            Chart_Torta_AnnoUltimo.Series("serieTorta").Points.AddXY(etichettaSerie & Math.Round(percentuale, 2) & " %", percentuale)
                        Next c
                    End If
                End If
                ' The remainder slice is the last point, again 100 minus the summed shares.
                Chart_Torta_AnnoUltimo.Series("serieTorta").Points.AddXY(etichetta2 & Math.Round(100 - totale, 2) & " %", Math.Round(100 - totale, 2))

                Chart_Torta_AnnoUltimo.Legends(0).Enabled = True
                ' The chart's first legend is shown at the top, listing each slice's label.
                Chart_Torta_AnnoUltimo.Legends(0).Docking = DataVisualization.Charting.Docking.Top
        End Select


    End Sub




End Class
