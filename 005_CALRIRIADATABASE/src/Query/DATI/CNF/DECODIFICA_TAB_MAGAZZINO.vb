Namespace Query.DATI.CNF
Public Class DECODIFICA_TAB_MAGAZZINO
    Public Function GetRecord(ByVal iClasse As DATABASE.Mapping.DATI.CNF.CNF_DECODIFICA_TAB_MAGAZZINO, ByRef iErr As String) As DataTable
        Dim strSQLSelect As String = ""

        ' The constant 1=1 condition lets the optional filter below start with AND whether or not
        ' it is added.
        strSQLSelect = "SELECT  *  FROM  CNF_DECODIFICA_TAB_MAGAZZINO WHERE  1=1"
        ' A blank or all-space Codice adds no filter, so every row comes back; otherwise single
        ' quotes are doubled, e.g. O'K is written as 'O''K'.
        strSQLSelect = strSQLSelect & IIf(iClasse.Codice.Trim().Length > 0, " AND Codice='" & iClasse.Codice.Replace("'", "''") & "'", "")

        Try
            Return Query.Application.Dbbind.PopolaDATI(strSQLSelect, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString()
            Return Nothing
        End Try

    End Function

    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
        Dim strSQLSelect As String = ""

        ' WHERE is always written, so iWhere must hold a condition, e.g. 1=1 for all rows; Group
        ' By and Order By follow only when their argument is not blank after trimming.
        strSQLSelect = " SELECT " & iCampi & " FROM  CNF_DECODIFICA_TAB_MAGAZZINO WHERE " & iWhere
        If iGroupBy.Trim.Length > 0 Then
            strSQLSelect = strSQLSelect & " Group By " & iGroupBy
        End If
        If iOrderBy.Trim.Length > 0 Then
            strSQLSelect = strSQLSelect & " Order By " & iOrderBy
        End If

        Try
            Return Query.Application.Dbbind.PopolaDATI(strSQLSelect, err)
        Catch ex As Exception
            err = ex.Message.ToString()
            Return Nothing
        End Try

    End Function
End Class
End Namespace
