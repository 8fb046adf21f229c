Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Namespace Query.DATI.TBL
''' <summary>
''' Reads SocioDistretti rows as a DataTable, filtering on IdSocio and CodEd when each is positive
''' and appending an optional ORDER BY. A failure in PopolaDATI yields Nothing, with the message in
''' iErr.
''' </summary>
Public Class SocioDistretti
    Function GetRecord(ByVal iClasse As TBL_SocioDistretti, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim dt As DataTable

        Dim sSQL As String = "SELECT " & _
            " * " & _
            " FROM SocioDistretti " & _
            " WHERE 1=1"

        ' With IdSocio=4 and CodEd=0, only And IdSocio=4 is added after WHERE 1=1.
        sSQL = sSQL + IIf(iClasse.IdSocio > 0, " And IdSocio=" & iClasse.IdSocio, "")
        sSQL = sSQL + IIf(iClasse.CodEd > 0, " And CodEd=" & iClasse.CodEd, "")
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
