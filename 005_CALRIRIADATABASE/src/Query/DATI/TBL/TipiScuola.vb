Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Namespace Query.DATI.TBL
''' <summary>
''' Reads TipiScuola rows as a DataTable. GetRecord returns every row, optionally ordered.
''' GetRecordaAgenzia builds a UNION of up to three flag-chosen sets: EE and MM match
''' ELENCOTIPISCUOLA prefixes, and SU holds every code outside both. Each method passes its text to
''' PopolaDATI and reports exceptions through iErr.
''' </summary>
Public Class TipiScuola
    Function GetRecord(ByVal iClasse As TBL_TipiScuola, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim dt As DataTable

        Dim sSQL As String = "SELECT " & _
            " * " & _
            " FROM TipiScuola " & _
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

    Function GetRecordaAgenzia(ByVal iClasse As TBL_TipiScuola, ByVal IFlagSU As Boolean, ByVal IFlagMM As Boolean, ByVal IFlagEE As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim dt As DataTable
        Dim sSQL As String = ""
        ' Codes matched by either prefix subquery are excluded, so this set never overlaps the EE
        ' or MM sets.
        Dim sTipiScuola As String = "SELECT * FROM TIPISCUOLA WHERE CODTIPOSC NOT IN  " & _
            " ( " & _
            "   SELECT CODTIPOSC FROM TIPISCUOLA " & _
            "    WHERE (ELENCOTIPISCUOLA LIKE '1E%' OR ELENCOTIPISCUOLA LIKE 'EE%') " & _
            "UNION " & _
            "   SELECT CODTIPOSC FROM TIPISCUOLA " & _
            "    WHERE (ELENCOTIPISCUOLA LIKE '1M%' OR ELENCOTIPISCUOLA LIKE 'MM%') " & _
            " )"

        Dim sTipiScuolaMM As String = "SELECT * FROM TIPISCUOLA " & _
            "      WHERE (ELENCOTIPISCUOLA LIKE '1M%' OR ELENCOTIPISCUOLA LIKE 'MM%')"

        Dim sTipiScuolaEE As String = "SELECT * FROM TIPISCUOLA " & _
            "     WHERE (ELENCOTIPISCUOLA LIKE '1E%' OR ELENCOTIPISCUOLA LIKE 'EE%')"

        ' The first chosen set starts the query and later ones are joined with UNION, in the fixed
        ' order EE, MM, SU. For example, MM and SU alone give sTipiScuolaMM UNION sTipiScuola.
        If IFlagEE = True Then
            sSQL = sSQL & IIf(sSQL.Trim.Length > 0, " UNION " & sTipiScuolaEE, sTipiScuolaEE)
        End If
        If IFlagMM = True Then
            sSQL = sSQL & IIf(sSQL.Trim.Length > 0, " UNION " & sTipiScuolaMM, sTipiScuolaMM)
        End If
        If IFlagSU = True Then
            sSQL = sSQL & IIf(sSQL.Trim.Length > 0, " UNION " & sTipiScuola, sTipiScuola)
        End If

        ' With no flag set, 1=0 returns an empty table that keeps the columns, instead of running
        ' empty text.
        If sSQL.Trim.Length = 0 Then sSQL = "SELECT * FROM TIPISCUOLA WHERE 1=0"

        ' Order By follows the last UNION part, so it sorts the combined result.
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
