Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Namespace Query.DATI.TBL
Public Class DatiLogici

    Public Shared Function GEtnomeLogicoDb(ByVal iNomedB As String, ByRef iErr As String) As String

        Dim strsql As String

        ' iNomedB only names the result column; doubling ] keeps it inside the bracketed alias.
        strsql = " SELECT DB_NAME() AS [" & Replace(iNomedB, "]", "]]") & "]"

        Try
            ' Returns the current database name from the first cell. On an exception, iErr gets
            ' the message and the result is Nothing.
            Return Dbbind.PopolaDATI(strsql, iErr).Rows(0).Item(0).ToString

        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

End Class

End Namespace
