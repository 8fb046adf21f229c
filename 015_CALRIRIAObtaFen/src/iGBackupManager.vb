' Snapshots an iGrid's normal-row cells, group-row expansion states and layout text, and later
' rebuilds the grid from that snapshot. Backup stores one GridBackup per grid instance in a shared
' dictionary, replacing any earlier snapshot for that grid. Restore reads the snapshot back, so
' Backup must have run for the same grid first. This class never removes entries from the
' dictionary.
Imports EvteRio.Windows.iGridLib

Public Class iGBackupManager
    '
    'this could be stored in each grid's tags
    '
    Private Shared fDicGridBackups As New Dictionary(Of iGrid, GridBackup)
    '
    'this the way to detect if a grid is a tree grid
    '(grid with a column assigned to the TreeCol of the apropriate grid)
    Private Shared Function IsTreeGrid(ByVal grid As iGrid) As Boolean
        Return grid.TreeCol IsNot Nothing
    End Function

    '
    'backup and restore implementations

    Public Shared Function Backup(ByVal grid As iGrid) As String
        Dim gridBackup As New GridBackup()

        ' Group rows are not copied as rows. Only their Expanded flags are kept, in grid order.
        For r As Integer = 0 To grid.Rows.Count - 1

            Dim row As iGRow = grid.Rows(r)
            Select Case row.Type
                Case iGRowType.Normal
                    Dim backRow As New RowBackup()
                    backRow.RowPattern = row.Pattern

                    ' The bound Cols.Count gives Cols.Count+1 slots. Slot 0 holds the row header
                    ' (column -1) and slot c+1 holds column c, so 3 columns use slots 0 to 3.
                    backRow.Cells = New CellBackup(grid.Cols.Count) {}
                    For c As Integer = -1 To grid.Cols.Count - 1 ' -1 for row header
                        Dim cell As iGCell = row.Cells(c)

                        With backRow.Cells(c + 1)
                            .Value = cell.Value 'boxed
                            .AuxValue = cell.AuxValue 'boxed
                            .ImageIndex = cell.ImageIndex
                            .Style = cell.Style
                        End With
                    Next c
                    gridBackup.Rows.Add(backRow)
                    Exit Select
                Case iGRowType.AutoGroupRow, iGRowType.ManualGroupRow
                    gridBackup.GroupRowsExpanded.Add(row.Expanded)
                    Exit Select
            End Select
        Next r
        ' The flag sets decide what the layout text captures. Non-tree grids also get flag 1 added
        ' before Text is read.
        grid.LayoutObject.Flags = CType(119, iGLayoutFlags)
        If Not IsTreeGrid(grid) Then
            grid.LayoutObject.Flags = grid.LayoutObject.Flags Or CType(1, iGLayoutFlags)
        End If
        gridBackup.Layout = grid.LayoutObject.Text
        fDicGridBackups(grid) = gridBackup
        Return gridBackup.Layout
    End Function
    Public Shared Sub Restore(ByVal grid As iGrid)
        Dim gridBackup As GridBackup = Nothing

        If Not fDicGridBackups.TryGetValue(grid, gridBackup) Then
            Throw New ArgumentException("Grid not backed up.")
        End If

        ' BeginUpdate and EndUpdate bracket the rebuild so the grid is not repainted after each
        ' change.
        grid.BeginUpdate()

        grid.Rows.Clear()

        ' Only normal rows are recreated. If the grid now has more columns than at backup,
        ' backRow.Cells(c + 1) goes out of range.
        grid.Rows.Count = gridBackup.Rows.Count

        For r As Integer = 0 To grid.Rows.Count - 1
            Dim backRow As RowBackup = gridBackup.Rows(r)

            grid.Rows(r).Pattern = backRow.RowPattern

            For c As Integer = -1 To grid.Cols.Count - 1 ' -1 for row header
                Dim bcell As CellBackup = backRow.Cells(c + 1)

                Dim cell As iGCell = grid.Cells(r, c)
                cell.Style = bcell.Style
                cell.ImageIndex = bcell.ImageIndex
                cell.AuxValue = bcell.AuxValue
                cell.Value = bcell.Value
            Next c
        Next r
        ' Expanded flags are applied after the layout text is set, matched to group rows by
        ' position. More group rows than stored flags would index past GroupRowsExpanded.
        grid.LayoutObject.Text = gridBackup.Layout
        If gridBackup.GroupRowsExpanded.Count > 0 Then
            Dim cnt As Integer = 0
            For Each row As iGRow In grid.Rows
                If row.Type = iGRowType.ManualGroupRow OrElse row.Type = iGRowType.AutoGroupRow Then
                    row.Expanded = gridBackup.GroupRowsExpanded(cnt)
                    cnt += 1
                End If
            Next row
        End If
        grid.EndUpdate()
    End Sub
    Private Class RowBackup
        Public Cells As CellBackup()
        Public RowPattern As iGRowPattern
    End Class
    Private Class GridBackup
        Public Rows As New List(Of RowBackup)()
        Public GroupRowsExpanded As New List(Of Boolean)()
        Public Layout As String
    End Class
    Private Structure CellBackup
        Public Value As Object
        Public AuxValue As Object
        Public ImageIndex As Integer
        Public Style As iGCellStyle
    End Structure
End Class
