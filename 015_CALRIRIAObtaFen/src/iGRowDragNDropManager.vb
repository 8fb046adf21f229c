Imports EvteRio.Windows.iGridLib
Imports DevExpress.XtraEditors.Filtering.Templates
''' <summary>
''' Implements row drag-and-drop between iGrid controls. A drag start records the source grid and
''' row, DragOver picks and records a destination grid and insertion index, Paint draws an insert
''' mark there, and DragDrop copies the selected rows' cell values into the destination and, for
''' Move, removes the originals.
''' </summary>
Public Class iGRowDragNDropManager
    ''' <summary>
    ''' Insertion index in fDstGrid, or -1 when there is no valid target; a value equal to
    ''' Rows.Count means append after the last row.
    ''' </summary>
    Private fDstIndex As Int32
    Private fDstGrid As iGrid
    ''' <summary>
    ''' Row where the drag started, used to reject drops that would leave a single row where it
    ''' already is.
    ''' </summary>
    Private fSrcIndex As Int32
    Private fSrcGrid As iGrid

    Private fAllowInsert As Boolean = True
    Private fAllowCopy As Boolean = True
    Private fAllowMove As Boolean = True
    ''' <summary>
    ''' Defaults to False, so a drag over its own source grid is rejected unless this is turned on.
    ''' </summary>
    Private fAllowMoveWithinOneGrid As Boolean

    ''' <summary>
    ''' Each call adds the handlers again, so call it once per grid; one manager shared by several
    ''' grids is what lets rows travel between them.
    ''' </summary>
    Public Sub Manage(ByVal grid As iGrid, ByVal canDragFrom As Boolean, ByVal canDropTo As Boolean)
        If canDragFrom Then AddHandler grid.StartDragCell, AddressOf grid_StartDragCell

        If canDropTo Then
            grid.AllowDrop = True
            AddHandler grid.DragDrop, AddressOf grid_DragDrop
            AddHandler grid.DragOver, AddressOf grid_DragOver
            AddHandler grid.DragLeave, AddressOf grid_DragLeave
        End If

        ' Only drop targets paint the insert mark.
        If canDropTo Then AddHandler grid.Paint, AddressOf grid_Paint
    End Sub

    Private Sub grid_StartDragCell(ByVal sender As Object, ByVal e As iGStartDragCellEventArgs)
        Dim grid As iGrid = CType(sender, iGrid)
        ' Clears any mark left from an earlier drag before recording the new source.
        ResetDst()
        fSrcGrid = grid
        fSrcIndex = e.RowIndex
        ' DragOver checks for this selected-rows type, but DragDrop reads the rows from
        ' fSrcGrid.SelectedRows rather than from the drag data; DoDragDrop returns only when the
        ' drag ends.
        CType(grid, Control).DoDragDrop(grid.SelectedRows, DragDropEffects.Copy Or DragDropEffects.Move)
    End Sub

    Private Sub grid_DragOver(ByVal sender As Object, ByVal e As DragEventArgs)
        ' Data from elsewhere, or no recorded source, falls through to Effect None at the end.
        If e.Data.GetDataPresent(GetType(iGSelectedRowsCollection)) AndAlso Not fSrcGrid Is Nothing Then
            ' Every DragOver first forgets the previous target, so a rejected position leaves
            ' nothing for DragDrop to act on.
            ResetDst()
            Dim grid As iGrid = CType(sender, iGrid)
            If Not grid Is Nothing AndAlso (Not fSrcGrid Is grid OrElse fAllowMoveWithinOneGrid) Then
                Dim dstIndex As Int32
                Dim p As Point = New Point(e.X, e.Y)
                p = CType(grid, Control).PointToClient(p)
                ' Auto-scrolls when the pointer is within half a default row height of the top or
                ' bottom edge; with a row height of 20, hh is 10, so a pointer 8 pixels below the
                ' top scrolls up one SmallChange per event.
                Dim hh As Int32 = grid.DefaultRow.Height \ 2
                Dim bc As Rectangle = grid.CellsAreaBounds
                If p.Y - bc.Top <= hh Then
                    grid.VScrollBar.Value -= grid.VScrollBar.SmallChange
                ElseIf bc.Bottom - p.Y <= hh Then
                    grid.VScrollBar.Value += grid.VScrollBar.SmallChange
                End If
                If fAllowInsert Then
                    dstIndex = GetDstIndexFromPoint(grid, p.X, p.Y)
                Else
                    ' Without insertion every drop appends at the end.
                    dstIndex = grid.Rows.Count
                End If
                ' For a single row in its own grid, targets fSrcIndex and fSrcIndex+1 are refused
                ' because the row would not move: dragging row 3 refuses 3 and 4.
                If dstIndex >= 0 AndAlso (Not fSrcGrid Is grid OrElse fSrcGrid.SelectedRows.Count > 1 OrElse dstIndex <> fSrcIndex AndAlso dstIndex <> fSrcIndex + 1) Then
                    fDstGrid = grid
                    fDstIndex = dstIndex
                    ' With both allowed, Ctrl alone means Copy and anything else means Move; with
                    ' neither allowed, Effect is left unchanged here.
                    If fAllowMove AndAlso fAllowCopy Then
                        If Control.ModifierKeys = Keys.Control Then
                            e.Effect = DragDropEffects.Copy
                        Else
                            e.Effect = DragDropEffects.Move
                        End If
                    ElseIf fAllowCopy Then
                        e.Effect = DragDropEffects.Copy
                    ElseIf fAllowMove Then
                        e.Effect = DragDropEffects.Move
                    End If
                    InvalidateDst()
                    Exit Sub
                End If
            End If
        End If
        e.Effect = DragDropEffects.None
    End Sub

    ''' <summary>
    ''' The upper half of a row gives that row's index and the lower half the next one; a row with
    ''' t=100 and h=20 at y=112 gives Index+1. Empty space inside the cells area gives Rows.Count,
    ''' and anything outside gives -1.
    ''' </summary>
    Private Function GetDstIndexFromPoint(ByVal grid As iGrid, ByVal x As Int32, ByVal y As Int32) As Int32
        Dim t, h As Int32
        Dim row As iGRow = grid.Rows.FromY(y, t, h)
        If Not row Is Nothing Then
            If y < t + h \ 2 Then
                Return row.Index
            Else
                Return row.Index + 1
            End If
        Else
            If grid.CellsAreaBounds.Contains(x, y) Then
                Return grid.Rows.Count
            Else
                Return -1
            End If
        End If
    End Function

    Private Sub grid_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        ' Acts only if the last DragOver left a valid target, so a drop after DragLeave or a
        ' rejected position does nothing.
        If fDstIndex >= 0 AndAlso Not fDstGrid Is Nothing AndAlso Not fSrcGrid Is Nothing Then
            ' Marker placed in Tag of rows inserted by a same-grid Move, so they can be found and
            ' reselected after the originals are removed.
            Dim selectedText As String = "Gia Aggiunta"
            If Not fSrcGrid Is fDstGrid Then fDstGrid.PerformAction(iGActions.InvalidateAllCells)
            ' Goes from the last selected row to the first, inserting each at the same fDstIndex,
            ' so every new row pushes the previous ones down and the copies keep the selection
            ' order.
            For i As Int32 = fSrcGrid.SelectedRows.Count - 1 To 0 Step -1
                Dim DstRow As iGRow = fDstGrid.Rows.Insert(fDstIndex)
                If fSrcGrid Is fDstGrid Then
                    If e.Effect = DragDropEffects.Move Then DstRow.Tag = selectedText
                Else
                    DstRow.Selected = True
                End If

                ' Index is read after the insert, so it already reflects any shift the insert
                ' caused in the same grid; the loop uses the destination's column count for both
                ' grids.
                Dim srcRowIndex As Int32 = fSrcGrid.SelectedRows(i).Index
                For ii As Int32 = 0 To fDstGrid.Cols.Count - 1
                    DstRow.Cells(ii).Value = fSrcGrid.Cells(srcRowIndex, ii).Value
                Next
            Next

            If Not fSrcGrid Is fDstGrid Then
                ' Shows the last and then the first inserted row, so the top of the block ends up
                ' in view.
                fDstGrid.Rows(fDstIndex + fSrcGrid.SelectedRows.Count - 1).EnsureVisible()
                fDstGrid.Rows(fDstIndex).EnsureVisible()
            End If

            If e.Effect = DragDropEffects.Move Then
                ' se devo spostare le ordino dall'ultima riga alla prima così mi restano
                ' sempre con la posizione relativa originaria
                For iRigaDaSelezioneMultipla As Int32 = fSrcGrid.SelectedRows.Count - 1 To 0 Step -1
                    fSrcGrid.Rows.RemoveAt(fSrcGrid.SelectedRows(iRigaDaSelezioneMultipla).Index)
                Next
            End If

            If e.Effect = DragDropEffects.Move Then
                ' se l'origine è la destinazione dovrò restituire il focus alle rige
                ' o alla riga presente in origine
                If fSrcGrid Is fDstGrid Then
                    For Each row As iGRow In fDstGrid.Rows
                        ' Matches rows whose Tag is the marker string set above, then clears the
                        ' tag.
                        If row.Tag Is selectedText Then
                            row.Selected = True
                            row.Tag = Nothing
                        End If
                    Next
                End If
            End If

            CType(fDstGrid, Control).Focus()
            ' Clearing both target and source means a later DragOver without a new drag start is
            ' refused.
            ResetDst()
            fSrcGrid = Nothing
        End If
    End Sub

    Private Sub grid_DragLeave(ByVal sender As Object, ByVal e As EventArgs)
        ' Erases the mark once the pointer leaves the grid.
        ResetDst()
    End Sub

    Private Sub ResetDst()
        ' Must run before the fields are cleared, because it needs the old grid and index to find
        ' the strip to repaint.
        InvalidateDst()
        fDstIndex = -1
        fDstGrid = Nothing
    End Sub

    ''' <summary>
    ''' Repaints the thin strip around the insertion line: above row fDstIndex, below the last row
    ''' when appending, or at the top of the cells area when the grid is empty.
    ''' </summary>
    Private Sub InvalidateDst()
        If fDstIndex >= 0 AndAlso Not fDstGrid Is Nothing Then
            If fDstIndex < fDstGrid.Rows.Count Then
                CType(fDstGrid, Control).Invalidate(New Rectangle(0, fDstGrid.Rows(fDstIndex).Y - 2, CType(fDstGrid, Control).Width, 3))
            ElseIf fDstIndex > 0 Then
                CType(fDstGrid, Control).Invalidate(New Rectangle(0, fDstGrid.Rows(fDstIndex - 1).Y + fDstGrid.Rows(fDstIndex - 1).Height - 2, CType(fDstGrid, Control).Width, 3))
            Else
                CType(fDstGrid, Control).Invalidate(New Rectangle(0, fDstGrid.CellsAreaBounds.Y, CType(fDstGrid, Control).Width, 1))
            End If
        End If
    End Sub

    Private Sub grid_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        ' draw the insert mark
        If Not fAllowInsert Then Exit Sub
        If Not fAllowCopy AndAlso Not fAllowMove Then Exit Sub
        If fDstIndex >= 0 AndAlso fDstGrid Is sender Then
            Dim bc As Rectangle = fDstGrid.CellsAreaBounds
            Dim y As Int32
            If fDstIndex < fDstGrid.Rows.Count Then
                y = fDstGrid.Rows(fDstIndex).Y - 2
            ElseIf fDstIndex > 0 Then
                y = fDstGrid.Rows(fDstIndex - 1).Y + fDstGrid.Rows(fDstIndex - 1).Height - 2
            Else
                y = bc.Y - 2
            End If
            ' The mark is clipped to the cells area, and the saved clip is put back and disposed
            ' afterwards.
            Dim c As Region = e.Graphics.Clip
            e.Graphics.SetClip(bc, Drawing2D.CombineMode.Intersect)
            Try
                e.Graphics.FillRectangle(Brushes.SandyBrown, New Rectangle(0, y, CType(fDstGrid, Control).Width, 3))
            Finally
                e.Graphics.Clip = c
                c.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' These flags are read on each drag event, so a change takes effect from the next DragOver or
    ''' DragDrop.
    ''' </summary>
    Public Property AllowInsert() As Boolean
        Get
            Return fAllowInsert
        End Get
        Set(ByVal value As Boolean)
            fAllowInsert = value
        End Set
    End Property

    Public Property AllowCopy() As Boolean
        Get
            Return fAllowCopy
        End Get
        Set(ByVal value As Boolean)
            fAllowCopy = value
        End Set
    End Property

    Public Property AllowMove() As Boolean
        Get
            Return fAllowMove
        End Get
        Set(ByVal value As Boolean)
            fAllowMove = value
        End Set
    End Property

    Public Property AllowMoveWithinOneGrid() As Boolean
        Get
            Return fAllowMoveWithinOneGrid
        End Get
        Set(ByVal value As Boolean)
            fAllowMoveWithinOneGrid = value
        End Set
    End Property

End Class
