' Loads a spreadsheet or CSV file into ADO.NET tables with the ExcelDataReader library. A file
' that cannot be opened is reported through the ByRef iErrore string instead of an exception.
' Option Compare Text makes = comparisons between strings case-insensitive.
Option Compare Text

Imports System.IO
Imports ExcelDataReader

Namespace FogliExcel
    Public Class conversioni

        ''' <summary>
        ''' Any failure to open the file sets the "file open" message and returns Nothing. Read
        ''' errors are not caught: they reach the caller after Finally has closed the reader and the
        ''' stream. Only the first table is returned.
        ''' </summary>
        Public Shared Function ImportCSV_TODATASET(ByVal FileName As String, ByRef iErrore As String) As DataTable
            Dim stream As FileStream
            Dim reader As IExcelDataReader = Nothing
            Try
                stream = System.IO.File.Open(FileName, FileMode.Open, FileAccess.Read)
            Catch ex As Exception
                iErrore = "Il File " & FileName & " risulta essere aperto. chiudere il File e riprovare"
                Return Nothing
            End Try

            Try
                If FileName.Substring(FileName.LastIndexOf("."c)).ToLower = ".csv" Then
                    reader = ExcelReaderFactory.CreateCsvReader(stream)
                End If

                Return reader.AsDataSet().Tables(0)
            Finally
                If reader IsNot Nothing Then reader.Close()
                stream.Close()
            End Try

        End Function


        Public Shared Function ImportExcelXLS_TODATASET(ByVal FileName As String, ByRef iErrore As String) As DataSet
            Dim stream As FileStream
            Dim reader As IExcelDataReader = Nothing
            Try
                stream = System.IO.File.Open(FileName, FileMode.Open, FileAccess.Read)
            Catch ex As Exception
                iErrore = "Il File " & FileName & " risulta essere aperto. chiudere il File e riprovare"
                Return Nothing
            End Try

            Try
                ' The extension is the text from the last dot. .xlsx and .csv go to the OpenXml
                ' reader, and every other extension, for example .xls, goes to the binary reader.
                If FileName.Substring(FileName.LastIndexOf("."c)).ToLower = ".xlsx" OrElse FileName.Substring(FileName.LastIndexOf("."c)).ToLower = ".csv" Then
                    reader = ExcelReaderFactory.CreateOpenXmlReader(stream)
                Else
                    reader = ExcelReaderFactory.CreateBinaryReader(stream)
                End If

                Return reader.AsDataSet()
            Finally
                If reader IsNot Nothing Then reader.Close()
                stream.Close()
            End Try

        End Function

    End Class
End Namespace
