' Builds the yearly totals grid and the three yearly pie charts of the adoption statistics form.
' SettaIntestazioneColonna and SettaSubInstazione label the totals grid, AggiungiRigaDatiAnno
' writes one row of four figures for a year offset, and CreaTortaAnno rebuilds one pie chart for
' the same offset. Both data methods filter the given DataTable on Anno equal to the global social
' year minus the offset, so offset 0 is the current year, 1 the previous and 2 the one before.
' CreaTortaAnno also reads form state: _ArrayIndiciEditori, _GruppoCaricamentoGriglia, dgvEditori
' and the SB_MANDATI colour. Option Compare Text makes every string comparison here
' case-insensitive, and Option Strict Off lets cell text be added to Double values through
' implicit conversion.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports CALRIRIA.STRUTTURE
Imports System
Imports System.Collections.Generic
Imports CALRIRIA.ENTITA.DATI.Statistiche
Imports DevExpress.XtraCharts
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar

Partial Public Class Frm_StampeStatiche_Adozionali_NEW
  Inherits DevComponents.DotNetBar.OfficeForm


  'TAB GLOBALE
#Region " REPORTISTICA "
  ''' <summary>
  ''' Writes the heading text into row 0 of the header band at column colIndex and gives it the
  ''' shared header style.
  ''' </summary>
  Private Sub SettaIntestazioneColonna(ByVal colIndex As Integer, ByVal Intestazione As String)
    With IGridTotali.Header.Cells(0, colIndex)
      .Style = IGColHdrStyle
      .Value = Intestazione
    End With
  End Sub
  ''' <summary>
  ''' Adds a grid row, then writes the heading into the cell at iRigaStart and iColonnaStart, so the
  ''' caller must pass a row index that exists once the row is added. A space is placed after each
  ''' character, so "ANNO" becomes "A N N O ". The text is centred across iColonnaSpan columns of a
  ''' single row.
  ''' </summary>
  Private Sub SettaSubInstazione(ByVal iRigaStart As Integer, ByVal iColonnaStart As Integer, ByVal iColonnaSpan As Integer, ByVal subIntestazione As String, ByVal iStile As EvteRio.Windows.iGridLib.iGCellStyle)
    Me.IGridTotali.Rows.Add()
    Dim IntestaVert As String = ""
    For i = 0 To subIntestazione.Trim.Length - 1
      IntestaVert = IntestaVert & subIntestazione.Substring(i, 1) & " "
    Next
    With IGridTotali.Cells(iRigaStart, iColonnaStart)
      .SpanCols = iColonnaSpan
      .SpanRows = 1
      .TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
      .Value = IntestaVert
      .Style = iStile
      .Font = New Font("Verdana", 10, FontStyle.Bold)
    End With
  End Sub
  ''' <summary>
  ''' Appends one grid row and fills columns 0 to 3. Columns 0 and 2 are sums over all rows for the
  ''' year, while columns 1 and 3 take the value of the first matching row only. iColonne must
  ''' therefore name at least four columns.
  ''' </summary>
  Private Sub AggiungiRigaDatiAnno(ByVal iDataTable As DataTable, ByVal iColonne() As String, ByVal iRigaIndexGriglia As Integer, ByVal iRigaAnno As Integer)
    ' The preferred height is set on DefaultRow before AddRange so the new row is created at that
    ' height.
    IGridTotali.DefaultRow.Height = IGridTotali.GetPreferredRowHeight(True, False)
    IGridTotali.Rows.AddRange(1)
    ' The offset is compared with the table's row count, not with its years. A table of two rows
    ' given offset 2 gets zeros even if it holds data for that year.
    If iDataTable Is Nothing OrElse iRigaAnno > iDataTable.Rows.Count - 1 Then
      IGridTotali.Cells(iRigaIndexGriglia, 0).Value = 0
      IGridTotali.Cells(iRigaIndexGriglia, 0).FormatString = "{0: #,##0}"
      IGridTotali.Cells(iRigaIndexGriglia, 0).TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
      IGridTotali.Cells(iRigaIndexGriglia, 1).Value = 0
      IGridTotali.Cells(iRigaIndexGriglia, 1).FormatString = "{0: #,##0}"
      IGridTotali.Cells(iRigaIndexGriglia, 1).TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
      '-------------------------------------
      IGridTotali.Cells(iRigaIndexGriglia, 2).Value = 0
      ' Columns 2 and 3 show two decimals, while columns 0 and 1 show whole numbers with thousands
      ' separators.
      IGridTotali.Cells(iRigaIndexGriglia, 2).FormatString = "{0: #,##0.00}"
      IGridTotali.Cells(iRigaIndexGriglia, 2).TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
      IGridTotali.Cells(iRigaIndexGriglia, 3).Value = 0
      IGridTotali.Cells(iRigaIndexGriglia, 3).FormatString = "{0: #,##0.00}"
      IGridTotali.Cells(iRigaIndexGriglia, 3).TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
    Else
      With iDataTable.AsDataView
        ' With a global year Y and offset 1, the filter below keeps rows where Anno equals Y minus
        ' 1.
        Dim AnnoScol As Integer = XmlConfig.ConnectionString.AnnoSocialeGlobale
        Dim iTotale As Double = 0
        AnnoScol = AnnoScol - iRigaAnno
        ' Setting RowFilter changes what the view's Count and Item return below, so every loop and
        ' first-row read sees only that year.
        .RowFilter = "Anno = " & AnnoScol

        IGridTotali.Cells(iRigaIndexGriglia, 0).FormatString = "{0: #,##0}"
        IGridTotali.Cells(iRigaIndexGriglia, 0).TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        For i = 0 To .Count - 1
          ' The cell text is converted to Double implicitly. A value that is not numeric,
          ' including an empty DBNull rendered as text, raises a conversion error here.
          iTotale = iTotale + .Item(i).Item(iColonne(0)).ToString
        Next
        IGridTotali.Cells(iRigaIndexGriglia, 0).Value = iTotale


        IGridTotali.Cells(iRigaIndexGriglia, 1).FormatString = "{0: #,##0}"
        IGridTotali.Cells(iRigaIndexGriglia, 1).TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        If .Count > 0 Then
          ' When no row matches the year, the cell is set to 0 instead of being read from row 0.
          IGridTotali.Cells(iRigaIndexGriglia, 1).Value = CDbl(.Item(0).Item(iColonne(1)).ToString)
        Else
          IGridTotali.Cells(iRigaIndexGriglia, 1).Value = 0
        End If
        '----------------------------------------------------------
        iTotale = 0
        ' iTotale was reset just above, so column 2 holds its own sum and does not include the
        ' column 0 total.
        IGridTotali.Cells(iRigaIndexGriglia, 2).FormatString = "{0: #,##0.00}"
        IGridTotali.Cells(iRigaIndexGriglia, 2).TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
        For i = 0 To .Count - 1
          iTotale = iTotale + .Item(i).Item(iColonne(2)).ToString
        Next
        IGridTotali.Cells(iRigaIndexGriglia, 2).Value = iTotale


        If .Count > 0 Then
          IGridTotali.Cells(iRigaIndexGriglia, 3).Value = CDbl(.Item(0).Item(iColonne(3)).ToString)
        Else
          IGridTotali.Cells(iRigaIndexGriglia, 3).Value = 0
        End If
        '----------------------------------------------------------
        IGridTotali.Cells(iRigaIndexGriglia, 3).FormatString = "{0: #,##0.00}"
        IGridTotali.Cells(iRigaIndexGriglia, 3).TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
      End With
    End If
    'Settaggi comuni...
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
  ''' Rebuilds the pie for offset 0, 1 or 2 from a list of TortaEditori items, each holding a label
  ''' and a percentage. When more than six rows match the year, the six largest selected publishers
  ''' are shown plus an "ALTRI" slice. Otherwise there is one slice per row. Any share still missing
  ''' from 100 then gets a Mercato or Concorrenza slice.
  ''' </summary>
  Private Sub CreaTortaAnno(ByVal iDataTable As DataTable, ByVal iColonne() As String, ByVal iRigaAnno As Integer)
    ' With no table, the method returns before any series is cleared, so the chart keeps its
    ' previous pie.
    If iDataTable Is Nothing Then Exit Sub
    Dim strConcorrenza As String = "Concorrenza "
    Select Case _GruppoTipoStampaMANDATI_CONCORRENZA
      Case "MOD_MANDATI"
        strConcorrenza = "Concorrenza "
      Case "MOD_CONCORRENZA"
        strConcorrenza = "Mercato "
    End Select
    Dim TortaAnno As String = ""
    ' Only offsets 0 to 2 clear and initialise a chart. For any other value, the series is built
    ' but never added to a chart.
    Select Case iRigaAnno
      Case 0
        TortaAnno = Chart_Pie_Attuale.Titles.ToString
        Chart_Pie_Attuale.BeginInit()
        Chart_Pie_Attuale.Series.Clear()
      Case 1
        TortaAnno = Chart_Pie_Precedente.Titles.ToString
        Chart_Pie_Precedente.BeginInit()
        Chart_Pie_Precedente.Series.Clear()
      Case 2
        TortaAnno = Chart_Pie_UltimoAnno.Titles.ToString
        Chart_Pie_UltimoAnno.BeginInit()
        Chart_Pie_UltimoAnno.Series.Clear()
    End Select
    Dim newSerie As New Series(TortaAnno, ViewType.Pie)
    With iDataTable.AsDataView
      Dim AnnoScol As Integer = XmlConfig.ConnectionString.AnnoSocialeGlobale
      AnnoScol = AnnoScol - iRigaAnno
      .RowFilter = " Anno = " & AnnoScol
      Dim sommePerc As Double = 0
      Dim vPerc As Double = 0
      Dim contaEdit As Integer = 0
      Dim arrayTorta As New List(Of TortaEditori)
      Dim objtortaEDT As New TortaEditori
      Dim arrayEditori As New List(Of STRUTTURE.Statistiche.Editori)
      ' With no selected publishers, both branches are skipped, sommePerc stays 0 and the block
      ' after them adds a single slice of 100.
      If _ArrayIndiciEditori.Count > 0 Then
        If .Count > 6 Then
          ' Each filtered row is matched against the selected publishers using CodRaggruppato in
          ' group mode and CODED otherwise. Exit For stops at the first match, so each row adds at
          ' most one entry.
          For iDatarow As Integer = 0 To .Count - 1
            For iArrayEdit As Integer = 0 To _ArrayIndiciEditori.Count - 1
              Dim CodID As String = ""
              Select Case _GruppoCaricamentoGriglia
                Case "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW"
                  CodID = _ArrayIndiciEditori.Item(iArrayEdit).CodRaggruppato
                Case Else
                  CodID = _ArrayIndiciEditori.Item(iArrayEdit).CODED
              End Select
              If CodID = .Item(iDatarow).Item("coded") Then
                contaEdit = contaEdit + .Item(iDatarow).Item("TotAdozioni").ToString
                If .Item(iDatarow).Item("TotAdozgenerale").ToString = 0 Then
                  vPerc = 0
                Else
                  ' The share is 100 times the row's adoptions over its grand total, for example
                  ' 30 of 120 giving 25. It is rounded to two decimals below.
                  vPerc = 100 * (.Item(iDatarow).Item("TotAdozioni").ToString) / (.Item(iDatarow).Item("TotAdozgenerale").ToString)
                End If
                vPerc = Math.Round(vPerc, 2)
                sommePerc = sommePerc + vPerc
                ' A new Editori is built for each match, so the percentage and the sort below do
                ' not alter the items of _ArrayIndiciEditori.
                Dim eds As New STRUTTURE.Statistiche.Editori
                eds.CODED = _ArrayIndiciEditori.Item(iArrayEdit).CODED
                eds.EDITORE = _ArrayIndiciEditori.Item(iArrayEdit).EDITORE
                eds.Gruppo = _ArrayIndiciEditori.Item(iArrayEdit).Gruppo
                eds.SIGLA = _ArrayIndiciEditori.Item(iArrayEdit).SIGLA
                eds.isgruppo = _ArrayIndiciEditori.Item(iArrayEdit).isgruppo
                eds.CodRaggruppato = _ArrayIndiciEditori.Item(iArrayEdit).CodRaggruppato
                eds.ScuoleEE = _ArrayIndiciEditori.Item(iArrayEdit).ScuoleEE
                eds.ScuoleSU = _ArrayIndiciEditori.Item(iArrayEdit).ScuoleSU
                eds.ScuoleMM = _ArrayIndiciEditori.Item(iArrayEdit).ScuoleMM
                eds.percentuale = vPerc
                arrayEditori.Add(eds)
                Exit For
              End If
            Next
          Next
          ' perControlloInizio starts at the sum of all matched shares. Each of the six slices
          ' taken below subtracts its share, so what is left is the part held by matched
          ' publishers outside the top six.
          Dim perControlloInizio = sommePerc
          ' The sort is ascending and the loop walks from the end, so slices are added largest
          ' first. With nine matches, StartEditori is 3 and indices 8 down to 3 give six slices.
          arrayEditori.Sort(Function(x, y) x.percentuale.CompareTo(y.percentuale))
          Dim editoreDescr As String = ""
          Dim StartEditori As Integer = arrayEditori.Count - 6
          If StartEditori < 0 Then StartEditori = 0
          For iTorta As Integer = arrayEditori.Count - 1 To StartEditori Step -1
            objtortaEDT = New TortaEditori
            Select Case _GruppoCaricamentoGriglia
              Case "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW"
                ' In group mode the group name is cut to 11 characters. Otherwise a publisher name
                ' longer than 11 characters is replaced by its SIGLA.
                If arrayEditori.Item(iTorta).Gruppo.Trim.Length > 11 Then
                  editoreDescr = arrayEditori.Item(iTorta).Gruppo.Substring(0, 11) & " "
                Else
                  editoreDescr = arrayEditori.Item(iTorta).Gruppo & " "
                End If
              Case Else
                If arrayEditori.Item(iTorta).EDITORE.Trim.Length > 11 Then
                  editoreDescr = arrayEditori.Item(iTorta).SIGLA & " "
                Else
                  editoreDescr = arrayEditori.Item(iTorta).EDITORE & " "
                End If
            End Select
            vPerc = Math.Round(arrayEditori.Item(iTorta).percentuale, 2)
            objtortaEDT.Editore = editoreDescr
            objtortaEDT.Percentuale = vPerc
            arrayTorta.Add(objtortaEDT)
            perControlloInizio = perControlloInizio - vPerc
          Next
          objtortaEDT = New TortaEditori
          objtortaEDT.Editore = "ALTRI"
          ' When the publisher grid has as many rows as there are selected publishers, any
          ' remainder to 100 above 0.01 is put into "ALTRI" and added to sommePerc. For example, a
          ' sum of 92.5 adds 7.5 to ALTRI and makes sommePerc 100, so the final remainder check
          ' adds nothing.
          If dgvEditori.Rows.Count = _ArrayIndiciEditori.Count Then
            Dim resto100 As Double = Math.Round(100 - sommePerc, 2)
            If resto100 > 0.01 Then
              objtortaEDT.Percentuale = perControlloInizio + resto100
              sommePerc = sommePerc + resto100
            Else
              objtortaEDT.Percentuale = perControlloInizio
            End If

          Else
            objtortaEDT.Percentuale = perControlloInizio
          End If
          arrayTorta.Add(objtortaEDT)

        Else
          ' With six rows or fewer, every filtered row becomes a slice, whether or not it matches
          ' a selected publisher. Positive numeric codes are resolved through CODED even in group
          ' mode. A non-numeric code is used as the label itself, and a code of zero or less
          ' leaves the label empty.
          For i = 0 To .Count - 1
            Dim editDescr As String = ""
            If IsNumeric(.Item(i).Item("coded")) Then
              If .Item(i).Item("coded") > 0 Then
                For Each ed As STRUTTURE.Statistiche.Editori In _ArrayIndiciEditori
                  If ed.CODED = .Item(i).Item("coded") Then
                    Select Case _GruppoCaricamentoGriglia
                      Case "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW"
                        If ed.Gruppo.Trim.Length > 11 Then
                          editDescr = ed.Gruppo.Substring(0, 11) & " "
                        Else
                          editDescr = ed.Gruppo & " "
                        End If
                      Case Else
                        If ed.EDITORE.Trim.Length > 11 Then
                          editDescr = ed.SIGLA & " "
                        Else
                          editDescr = ed.EDITORE & " "
                        End If
                    End Select
                    Exit For
                  End If
                Next
              End If
            Else
              editDescr = .Item(i).Item("coded") & " "
            End If
            If .Item(i).Item("TotAdozgenerale").ToString = 0 Then
              vPerc = 0
            Else
              ' The share in this branch is not rounded, unlike the share in the branch above.
              vPerc = 100 * (.Item(i).Item("TotAdozioni").ToString) / (.Item(i).Item("TotAdozgenerale").ToString)
            End If
            objtortaEDT = New TortaEditori
            objtortaEDT.Editore = editDescr
            objtortaEDT.Percentuale = vPerc
            arrayTorta.Add(objtortaEDT)
            sommePerc = sommePerc + vPerc
          Next
        End If
      End If
      ' Fills the pie up to 100. If the slices sum to 80, a slice of 20 is added, labelled
      ' "Mercato" when SB_MANDATI shows the Success fill colour and "Concorrenza" otherwise.
      If Math.Round(100 - sommePerc, 2) > 0.01 Then
        objtortaEDT = New TortaEditori
        If SB_MANDATI.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success Then
          objtortaEDT.Editore = "Mercato"
        Else
          objtortaEDT.Editore = "Concorrenza"
        End If
        objtortaEDT.Percentuale = Math.Round(100 - sommePerc, 2)
        arrayTorta.Add(objtortaEDT)
        sommePerc = sommePerc + vPerc
      End If
      ' The series is bound to the list: each item's Editore gives the slice argument and its
      ' Percentuale gives the value.
      newSerie.DataSource = arrayTorta
      newSerie.ArgumentDataMember = "Editore"
      newSerie.ValueDataMembers.AddRange(New [String]() {"Percentuale"})
    End With
    Select Case iRigaAnno
      Case 0
        Chart_Pie_Attuale.Series.Add(newSerie)
      Case 1
        Chart_Pie_Precedente.Series.Add(newSerie)
      Case 2
        Chart_Pie_UltimoAnno.Series.Add(newSerie)
    End Select
    ' The label pattern set on the PieSeriesLabel below replaces this one. Slices show their name
    ' and their share of the pie total with two decimals, and the legend shows only the name.
    newSerie.Label.TextPattern = "{VP:p0}"
    newSerie.LegendTextPattern = "{A}"
    ' TwoColumns places labels in columns on either side of the pie, linked by leader lines, and
    ' the indent settings space them out.
    CType(newSerie.Label, PieSeriesLabel).Position = PieSeriesLabelPosition.TwoColumns
    CType(newSerie.Label, PieSeriesLabel).LineLength = 10
    CType(newSerie.Label, PieSeriesLabel).ColumnIndent = 20
    CType(newSerie.Label, PieSeriesLabel).ResolveOverlappingMinIndent = 15
    CType(newSerie.Label, PieSeriesLabel).ResolveOverlappingMode = ResolveOverlappingMode.Default
    CType(newSerie.Label, PieSeriesLabel).TextPattern = "{A}: {VP:P2}"
    CType(newSerie.Label, PieSeriesLabel).Font = New Font("Tahoma", 8.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))


    Dim view As PieSeriesView = CType(newSerie.View, PieSeriesView)

    ' Pulls out slices with a value above 9, plus the ALTRI slice. A slice of 12.5 is exploded and
    ' one of 8 is not. The filters act only because ExplodeMode is UseFilters, and
    ' RuntimeExploding lets the user drag slices at run time.
    view.ExplodedPointsFilters.Add(New SeriesPointFilter(SeriesPointKey.Value_1, DataFilterCondition.GreaterThan, 9))
    view.ExplodedPointsFilters.Add(New SeriesPointFilter(SeriesPointKey.Argument, DataFilterCondition.Equal, "ALTRI"))
    view.ExplodeMode = PieExplodeMode.UseFilters
    view.ExplodedDistancePercentage = 30
    view.RuntimeExploding = True


    ' EndInit closes the BeginInit from the start of the method, so the chart redraws once, after
    ' the series and legend are fully configured.
    Select Case iRigaAnno
      Case 0
        Chart_Pie_Attuale.Legend.Font = New Font("Tahoma", 7.8!, FontStyle.Regular)
        Chart_Pie_Attuale.Legend.AlignmentHorizontal = LegendAlignmentHorizontal.Right
        Chart_Pie_Attuale.Legend.AlignmentVertical = LegendAlignmentVertical.Bottom
        Chart_Pie_Attuale.Legend.TextOffset = 3
        Chart_Pie_Attuale.Legend.EquallySpacedItems = True
        Chart_Pie_Attuale.Legend.Direction = LegendDirection.LeftToRight
        Chart_Pie_Attuale.Dock = DockStyle.Fill
        Chart_Pie_Attuale.EndInit()
        Chart_Pie_Attuale.Refresh()
      Case 1
        Chart_Pie_Precedente.Legend.Font = New Font("Tahoma", 7.8!, FontStyle.Regular)
        Chart_Pie_Precedente.Legend.AlignmentHorizontal = LegendAlignmentHorizontal.Right
        Chart_Pie_Precedente.Legend.AlignmentVertical = LegendAlignmentVertical.Bottom
        Chart_Pie_Precedente.Legend.TextOffset = 3
        Chart_Pie_Precedente.Legend.EquallySpacedItems = True
        Chart_Pie_Precedente.Legend.Direction = LegendDirection.LeftToRight
        Chart_Pie_Precedente.Dock = DockStyle.Fill
        Chart_Pie_Precedente.EndInit()
        Chart_Pie_Precedente.Refresh()
      Case 2
        Chart_Pie_UltimoAnno.Legend.Font = New Font("Tahoma", 7.8!, FontStyle.Regular)
        Chart_Pie_UltimoAnno.Legend.AlignmentHorizontal = LegendAlignmentHorizontal.Right
        Chart_Pie_UltimoAnno.Legend.AlignmentVertical = LegendAlignmentVertical.Bottom
        Chart_Pie_UltimoAnno.Legend.TextOffset = 3
        Chart_Pie_UltimoAnno.Legend.EquallySpacedItems = True
        Chart_Pie_UltimoAnno.Legend.Direction = LegendDirection.LeftToRight
        Chart_Pie_UltimoAnno.Dock = DockStyle.Fill
        Chart_Pie_UltimoAnno.EndInit()
        Chart_Pie_UltimoAnno.Refresh()
    End Select
  End Sub
#End Region
End Class
