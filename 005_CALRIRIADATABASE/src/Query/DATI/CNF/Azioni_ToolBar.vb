Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.DATABASE.Mapping.DATI.CNF

Namespace Query.DATI.CNF
Public Class Azioni_ToolBar
    ''' <summary>
    ''' The Id filter is added only when Id is above zero. Id = 5 gives "... WHERE 1=1 AND ID=5",
    ''' while Id = 0 leaves only 1=1 and returns every row.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As CNF_Azioni_ToolBar, ByRef iErr As String) As DataTable
        Dim sSQL As String = "SELECT  * " & _
                             " FROM  CNF_Azioni_ToolBar" & _
                             " WHERE  1=1"
        sSQL += IIf(iClasse.Id > 0, " AND ID=" & iClasse.Id, "")
        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)

        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' iCampi and iWhere go into the SQL verbatim. Because WHERE is always emitted, iWhere must
    ''' hold a condition; pass "1=1" to get all rows. iGroupBy and iOrderBy must not be Nothing
    ''' because Trim is called on them, and a blank or all-space value drops that clause.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
        Dim sSQL As String = " SELECT " & iCampi & _
                             " FROM  CNF_Azioni_ToolBar" & _
                             " WHERE " & iWhere

        If iGroupBy.Trim.Length > 0 Then
            sSQL += " Group By " & iGroupBy
        End If

        If iOrderBy.Trim.Length > 0 Then
            sSQL += " Order By " & iOrderBy
        End If
        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, err)

        Catch ex As Exception
            err = ex.Message.ToString
            Return Nothing
        End Try

    End Function

End Class
End Namespace
