Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.DATABASE.Mapping.DATI.CNF

Namespace Query.DATI.CNF
Public Class Progressivi

    ''' <summary>
    ''' Filters by CodiceProgressivo only when the code is not Nothing or empty; otherwise every row
    ''' is returned. Single quotes in the code are doubled inside the literal.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As CNF_Progressivi, ByRef iErr As String) As DataTable
        Dim sSQL As String = "SELECT  * " & _
                             " FROM  CNF_PROGRESSIVI" & _
                             " WHERE  1=1"
        ' IIf evaluates both branches before choosing one. The If(..., "") is therefore what keeps
        ' Replace from running on Nothing when the condition is False.
        sSQL += IIf(Not String.IsNullOrEmpty(iClasse.CodiceProgressivo), " AND CodiceProgressivo='" & If(iClasse.CodiceProgressivo, "").Replace("'", "''") & "'", "")
        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)

        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same contract as the other GetParametrico methods. iWhere must be a non-empty condition, and
    ''' iGroupBy and iOrderBy must be non-Nothing, with blanks skipped.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
        Dim sSQL As String = " SELECT " & iCampi & _
                             " FROM  CNF_PROGRESSIVI" & _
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
    ''' <summary>
    ''' The increment happens inside the database in a single UPDATE, so the code never reads the
    ''' counter first; a stored 41 becomes 42. The new value is not returned, so it has to be read
    ''' back, for example with GetRecord. A code that matches no row, including Nothing (sent as
    ''' ''), still returns True.
    ''' </summary>
    Public Function _UpdateAumentaProgressivo(ByVal iCodiceProgressivo As String, ByRef iErr As String) As Boolean
        Dim sSql As String = String.Empty

        sSql = " Update  CNF_PROGRESSIVI     " & _
               " Set UltimoProgressivo=UltimoProgressivo +1  " & _
               " Where CodiceProgressivo='" & If(iCodiceProgressivo, "").Replace("'", "''") & "'"

        Try
            Dim sCn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim oCmd As SqlClient.SqlCommand
            ' Declared inside the Try, so the outer Catch cannot reach this connection. The inner
            ' Finally is what closes it.
            Dim oCn As New SqlClient.SqlConnection
            oCn.ConnectionString = sCn
            Try
                If oCn.State = ConnectionState.Closed Then oCn.Open()
            Catch exSql As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            oCmd = oCn.CreateCommand
            oCmd.CommandText = sSql
            oCmd.Connection = oCn

            ' The Finally closes the connection whether or not the UPDATE throws. The outer Catch
            ' then turns the exception into iErr and False.
            Try
                oCmd.ExecuteNonQuery()
            Finally
                If oCn.State <> ConnectionState.Closed Then oCn.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets the counter to the exact iProgressivo given, unlike _UpdateAumentaProgressivo, which
    ''' adds one. The integer is concatenated as digits, and the code is quoted with single quotes
    ''' doubled.
    ''' </summary>
    Public Function _UpdateRowProgressivo(ByVal iCodiceProgressivo As String, iProgressivo As Integer, ByRef iErr As String) As Boolean
        Dim sSql As String = String.Empty

        sSql = " Update  CNF_PROGRESSIVI     " & _
               " Set UltimoProgressivo=" & iProgressivo & "  " & _
               " Where CodiceProgressivo='" & If(iCodiceProgressivo, "").Replace("'", "''") & "'"

        Try
            Dim sCn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim oCmd As SqlClient.SqlCommand
            Dim oCn As New SqlClient.SqlConnection
            oCn.ConnectionString = sCn
            Try
                If oCn.State = ConnectionState.Closed Then oCn.Open()
            Catch exSql As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            oCmd = oCn.CreateCommand
            oCmd.CommandText = sSql
            oCmd.Connection = oCn

            Try
                oCmd.ExecuteNonQuery()
            Finally
                If oCn.State <> ConnectionState.Closed Then oCn.Close()
            End Try
            Return True
        Catch ex As Exception
            iErr = ex.ToString()
            Return False
        End Try
    End Function
End Class
End Namespace
