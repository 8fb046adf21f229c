Imports System.Reflection
Imports CALRIRIA.ObtaFen
Imports EvteRio.Windows.iGridLib

''' <summary>
''' The row drag and drop between and within grids (iGRowDragNDropManager),
''' as the sub-agent zone form uses it.
''' </summary>
Public Class DragNDropTests

    ''' <summary>Row A copied (Ctrl) to the end of the grid, then row B moved to the top: only B is selected.</summary>
    <Fact>
    Public Sub DragNDrop_CopiaPoiSpostamento_SelezionataSoloLaRigaSpostata()
        Dim grid As New iGrid()
        grid.Cols.Add()
        For Each codice As String In {"A", "B", "C"}
            grid.Rows.Add().Cells(0).Value = codice
        Next
        Dim manager As New iGRowDragNDropManager()
        manager.AllowMoveWithinOneGrid = True
        manager.Manage(grid, True, True)

        Trascina(manager, grid, 0, 3, DragDropEffects.Copy)
        Trascina(manager, grid, 1, 0, DragDropEffects.Move)

        Assert.Equal({"B", "A", "C", "A"}, grid.Rows.Cast(Of iGRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray)
        Assert.Equal({0}, grid.SelectedRows.Cast(Of iGRow).Select(Function(r) r.Index).ToArray)
    End Sub

    ''' <summary>Drags the row iDa of the grid onto the place iA of the same grid, as the drag start and drag over leave it.</summary>
    Private Shared Sub Trascina(ByVal manager As iGRowDragNDropManager, ByVal grid As iGrid, ByVal iDa As Integer, ByVal iA As Integer, ByVal effetto As DragDropEffects)
        For Each r As iGRow In grid.Rows
            r.Selected = (r.Index = iDa)
        Next
        Dim campi As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim tipo As Type = GetType(iGRowDragNDropManager)
        tipo.GetField("fSrcGrid", campi).SetValue(manager, grid)
        tipo.GetField("fSrcIndex", campi).SetValue(manager, iDa)
        tipo.GetField("fDstGrid", campi).SetValue(manager, grid)
        tipo.GetField("fDstIndex", campi).SetValue(manager, iA)
        tipo.GetMethod("grid_DragDrop", campi).Invoke(manager, {grid, New DragEventArgs(New DataObject(grid.SelectedRows), 0, 0, 0, DragDropEffects.Copy Or DragDropEffects.Move, effetto)})
    End Sub
End Class
