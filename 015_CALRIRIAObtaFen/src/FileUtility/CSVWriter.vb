' Writes a DataTable as delimited text to a TextWriter. It writes an optional header line of
' quoted column captions, then one line per row with every value quoted, and flushes the writer at
' the end.
Option Compare Text
Imports System.IO
Imports CALRIRIA.ObtaFen.FileUtility
Namespace FileUtility
Public Class CSVWriter
    Public Shared Sub WriteDataTable(sourceTable As DataTable, writer As TextWriter, CarattereDelimitatore As String, includeHeaders As Boolean)
        Dim headerText As String

        If includeHeaders Then
            Dim headerValues As IEnumerable(Of String) = sourceTable.Columns.OfType(Of DataColumn)().[Select](Function(column) QuoteValue(column.Caption))
            If headerValues.ToString() = "NUOVA" Then
                headerText = ""
            End If
            writer.WriteLine(String.Join(CarattereDelimitatore, headerValues))
        End If
        Dim items As IEnumerable(Of String) = Nothing
        For Each row As DataRow In sourceTable.Rows
            ' Each cell goes through ToString with commas turned into dots, and Nothing becomes an
            ' empty string, so a cell showing 3,5 is written as "3.5".
            items = row.ItemArray.[Select](Function(o) QuoteValue(If(o?.ToString().Replace(",", "."), String.Empty)))
            writer.WriteLine(String.Join(CarattereDelimitatore, items))
        Next
        writer.Flush()
    End Sub

    Private Shared Function QuoteValue(value As String) As String
        ' Doubles embedded quotes, then wraps the value in quotes: ab"c becomes "ab""c".
        Return String.Concat("""", value.Replace("""", """"""), """")
    End Function
End Class
End Namespace
