Imports Xunit
Imports EvteRio.Windows.iGridLib
Imports EvteRio.Windows.iGridLib.Filtering

' The auto-filter (018) on a grid filled from a DataTable and sorted, driven through its filter box.
Public Class AutoFilterTests

    ''' <summary>
    ''' Five schools, three of them in Roma, each with a different pupil count so the sort order is
    ''' fixed.
    ''' </summary>
    Private Shared Function Schools() As DataTable
        Dim t As New DataTable()
        t.Columns.Add("Scuola", GetType(String))
        t.Columns.Add("Citta", GetType(String))
        t.Columns.Add("Alunni", GetType(Integer))
        t.Rows.Add("Manzoni", "Milano", 300)
        t.Rows.Add("Virgilio", "Roma", 120)
        t.Rows.Add("Dante", "Roma", 450)
        t.Rows.Add("Volta", "Como", 80)
        t.Rows.Add("Carducci", "Roma", 200)
        Return t
    End Function

    Private Shared Function FilledGrid() As iGrid
        Dim grid As New iGrid()
        grid.Size = New Drawing.Size(400, 300)
        grid.FillWithData(Schools())
        ' Sorting by Alunni descending gives the order 450 Dante, 300 Manzoni, 200 Carducci, 120
        ' Virgilio, 80 Volta, which the first test asserts.
        grid.SortObject.Add("Alunni", iGSortOrder.Descending)
        grid.Sort()
        Return grid
    End Function

    ' Opens the column's filter box, types in its search box and presses its OK button.
    Private Shared Sub FilterBySearch(ByVal afm As iGAutoFilterManager, ByVal colKey As String, ByVal search As String)
        Dim grid As iGrid = afm.Grid
        Dim col As Integer = grid.Cols(colKey).Index
        afm.ColAutoFilter(colKey).ShowFilterBox()
        Dim box As Control = grid.Header.Cells(0, col).DropDownControl.GetDropDownControl(grid, grid.Font, GetType(IiGDropDownControl))
        box.Controls.OfType(Of TextBox)().Single().Text = search
        Dim ok As ToolStripItem = box.Controls.OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Cast(Of ToolStripItem)()).
            Single(Function(i) i.Text = afm.UIStrings.MainControlsTexts.ButtonOK)
        ok.PerformClick()
    End Sub

    Private Shared Function VisibleValues(ByVal grid As iGrid, ByVal colKey As String) As String()
        ' Values of the visible rows only, in the grid's current row order.
        Return grid.Rows.Cast(Of iGRow)().Where(Function(r) r.Visible).Select(Function(r) CStr(r.Cells(colKey).Value)).ToArray()
    End Function

    <Fact>
    Public Sub FilterBoxShowsOnlyMatchingRowsOfTheSortedGrid()
        Dim grid As iGrid = FilledGrid()
        Assert.Equal({"Dante", "Manzoni", "Carducci", "Virgilio", "Volta"}, grid.Rows.Cast(Of iGRow)().Select(Function(r) CStr(r.Cells("Scuola").Value)).ToArray())
        Dim afm As New iGAutoFilterManager()
        afm.Grid = grid
        Dim applied As iGFilterAppliedEventArgs = Nothing
        AddHandler afm.FilterApplied, Sub(s, e) applied = e

        ' Lowercase "rom" keeps the three Roma rows, so the search matches part of the text
        ' without regard to case. The survivors keep the sorted order.
        FilterBySearch(afm, "Citta", "rom")

        Assert.Equal({"Dante", "Carducci", "Virgilio"}, VisibleValues(grid, "Scuola"))
        Assert.Equal(3, afm.FilteredRowCount)
        ' All five rows were processed, even though only three remain visible.
        Assert.Equal(5, applied.ProcessedRowCount)
        ' Once a filter is set, the column filter's text no longer equals the ShowingAll tooltip
        ' text.
        Assert.False(afm.ColAutoFilter("Citta").ToString() = afm.UIStrings.FilterToolTip.ShowingAll)
    End Sub

    <Fact>
    Public Sub FilterSavedInMemoryComesBackAfterClearing()
        Dim grid As iGrid = FilledGrid()
        Dim afm As New iGAutoFilterManager()
        afm.Grid = grid
        FilterBySearch(afm, "Citta", "Milano")
        ' Stored under the key "milano". ClearFilter then shows all five rows, and restoring by
        ' the same key brings back the single Milano row.
        afm.SaveFilterToMemory("milano")

        afm.ClearFilter()
        Assert.Equal(5, VisibleValues(grid, "Scuola").Length)

        afm.RestoreFilterFromMemory("milano")
        Assert.Equal({"Manzoni"}, VisibleValues(grid, "Scuola"))
    End Sub

    ' A column filter string (the text a filter file holds for each column) restores when it holds
    ' the filter criteria the manager wrote, and is refused when another type is found in it.
    <Fact>
    Public Sub FilterStringHoldingAnotherTypeIsRefused()
        Dim grid As iGrid = FilledGrid()
        Dim afm As New iGAutoFilterManager()
        afm.Grid = grid
        FilterBySearch(afm, "Citta", "Milano")
        ' The column's criteria as a base64 string. Assigning it back after ClearFilter and
        ' reapplying gives the same one-row result.
        Dim saved As String = afm.ColAutoFilter("Citta").FilterAsBase64String

        afm.ClearFilter()
        afm.ColAutoFilter("Citta").FilterAsBase64String = saved
        afm.ReapplyFilter()
        Assert.Equal({"Manzoni"}, VisibleValues(grid, "Scuola"))

        ' The same criteria with a Hashtable as the value of its selected item.
        Dim bf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        ' Decodes the saved string with BinaryFormatter and reads the public SelectedItems field,
        ' an array of SortedDictionary, to find the dictionary holding the "Milano" item.
        Dim criteria As Object = bf.Deserialize(New IO.MemoryStream(Convert.FromBase64String(saved)))
        Dim selectedItems = DirectCast(criteria.GetType().GetField("SelectedItems").GetValue(criteria), SortedDictionary(Of String, Object)())
        Dim textItems As SortedDictionary(Of String, Object) = selectedItems.Single(Function(d) d.ContainsKey("Milano"))
        textItems("Milano") = New Hashtable()
        Dim ms As New IO.MemoryStream()
        bf.Serialize(ms, criteria)
        Dim foreign As String = Convert.ToBase64String(ms.ToArray())

        ' The setter must reject a string whose criteria hold a Hashtable by throwing
        ' SerializationException.
        Assert.Throws(Of Runtime.Serialization.SerializationException)(Sub() afm.ColAutoFilter("Citta").FilterAsBase64String = foreign)
    End Sub

    <Fact>
    Public Sub FrozenRowsStayOutOfTheFilterUnlessAsked()
        Dim grid As iGrid = FilledGrid()
        ' One frozen row: after the sort, this is Dante, in Roma.
        grid.FrozenArea.RowCount = 1
        Dim afm As New iGAutoFilterManager()
        afm.Grid = grid
        ' Only Volta is in Como, but the frozen Dante row is left out of the filter and stays
        ' visible.
        FilterBySearch(afm, "Citta", "Como")
        ' "Dante" (Roma) is the frozen first row: it stays.
        Assert.Equal({"Dante", "Volta"}, VisibleValues(grid, "Scuola"))

        afm.ProcessFrozenRows = True
        ' With frozen rows processed and the filter reapplied, Dante is hidden too.
        afm.ReapplyFilter()
        Assert.Equal({"Volta"}, VisibleValues(grid, "Scuola"))
    End Sub

End Class
