Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Namespace Query.DATI.TBL
''' <summary>
''' Returns every Tipologie row as a DataTable, with no column filter, ordered by iOrderBy when that
''' is not blank. An exception from PopolaDATI yields Nothing, with its message in iErr.
''' </summary>
Public Class Tipologie
    Function GetRecord(ByVal iClasse As TBL_Tipologie, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim dt As DataTable

        Dim sSQL As String = "SELECT " & _
            " * " & _
            " FROM Tipologie " & _
            " WHERE 1=1"

        If iOrderBy.Trim.Length > 0 Then
            sSQL += " Order By " & iOrderBy
        End If

        Try
            dt = PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            dt = Nothing
        End Try

        Return dt
    End Function

End Class
End Namespace
