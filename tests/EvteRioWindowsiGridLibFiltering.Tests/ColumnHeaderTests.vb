Imports Xunit
Imports EvteRio.Windows.iGridLib
Imports EvteRio.Windows.iGridLib.Filtering

' Faults of the auto-filter (018) met in the grid's header painting.
Public Class ColumnHeaderTests

    <Fact>
    Public Sub HeaderOfAColumnWithItsOwnDropDownPaints()
        Dim t As New DataTable()
        t.Columns.Add("Scuola", GetType(String))
        t.Columns.Add("Citta", GetType(String))
        t.Rows.Add("Dante", "Roma")
        Dim grid As New iGrid()
        grid.Size = New Drawing.Size(400, 300)
        grid.FillWithData(t)
        Dim afm As New iGAutoFilterManager()
        ' The city column gets no filter box but a drop-down list of its own.
        AddHandler afm.CreateColAutoFilter, Sub(s, e) e.DoDefault = (e.ColIndex <> 1)
        afm.Grid = grid
        grid.Header.Cells(0, 1).DropDownControl = New iGDropDownList()

        Using bmp As New Drawing.Bitmap(grid.Width, grid.Height)
            Assert.Null(Record.Exception(Sub() grid.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, grid.Width, grid.Height))))
        End Using
    End Sub

End Class
