Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.DATABASE.Mapping.CMS.DIZ

Namespace Query.CMS.DIZ
''' <summary>
''' Reads and writes rows of DIZ_TITOLIDOCENTI. Each write method opens its own SqlConnection from
''' the shared data connection string and runs one statement. Failures come back through the ByRef
''' iErr text and a False or Nothing return, not as exceptions.
''' </summary>
Public Class TitoloDocenti

    ''' <summary>
    ''' Builds a query with only the always-true WHERE 1=1, so it selects Id and Descrizione from
    ''' every row of the table. Dbbind.PopolaDATI runs the text and fills iErr.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As DIZ_TITOLIDOCENTI, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        Dim sSQL As String = "SELECT  Id, Descrizione   " & _
                             " FROM DIZ_TITOLIDOCENTI " & _
                             " WHERE 1=1"
        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)

        Catch ex As Exception
            ' Only the exception message is kept here. The write methods below store the full
            ' ex.ToString instead. A Nothing result together with a filled iErr marks the failure
            ' for callers.
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Doubles single quotes in Descrizione and trims it, so "L'Aquila " is written as 'L''Aquila'.
    ''' The row is matched by Id, which is appended as a bare number. The method returns True even
    ''' if no row has that Id, because the affected-row count is never read.
    ''' </summary>
    Public Function _UpdateRowById(ByVal iClasse As DIZ_TITOLIDOCENTI, ByRef iErr As String) As Boolean
        Dim sSql As String = " Update DIZ_TITOLIDOCENTI  " & _
                                          " set Descrizione             ='" & iClasse.Descrizione.Replace("'", "''").Trim & "'" & _
                                          " Where id = " & iClasse.Id
        ' Declared before the Try so that the Catch below can still see it and close it.
        Dim oCn As New SqlClient.SqlConnection
        Try
            Dim sCn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim oCmd As SqlClient.SqlCommand
            oCn.ConnectionString = sCn
            Try
                ' A failed Open is turned into a fixed Italian message instead of the exception
                ' text. The method returns False before any command is built.
                If oCn.State = ConnectionState.Closed Then oCn.Open()
            Catch exSql As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            oCmd = oCn.CreateCommand
            oCmd.CommandText = sSql
            oCmd.Connection = oCn

            ' The connection is closed right after the statement on the success path. The same
            ' close is repeated in the Catch for the failure path.
            oCmd.ExecuteNonQuery()
            If oCn.State <> ConnectionState.Closed Then oCn.Close()
            Return True
        Catch ex As Exception
            ' Closing here keeps a failed ExecuteNonQuery from leaving the connection open. iErr
            ' then gets the full exception text, including the stack trace.
            If oCn.State <> ConnectionState.Closed Then oCn.Close()
            iErr = ex.ToString()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only Descrizione is supplied, quoted and trimmed as in the update. Ordine is set explicitly
    ''' to NULL. Id is not in the column list, so its value is left to the database.
    ''' </summary>
    Public Function _InsertNewRow(ByVal iClasse As DIZ_TITOLIDOCENTI, ByRef iErr As String) As Boolean
        Dim sSql As String = " INSERT INTO DIZ_TITOLIDOCENTI " & _
                                        "( " & _
                                        " Descrizione, " & _
                                        " Ordine) " & _
                                        " VALUES " & _
                                        "('" & iClasse.Descrizione.Replace("'", "''").Trim & "', NULL)"
        Dim oCn As New SqlClient.SqlConnection
        Try
            Dim sCn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim oCmd As SqlClient.SqlCommand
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

            oCmd.ExecuteNonQuery()

            If oCn.State <> ConnectionState.Closed Then oCn.Close()
            Return True
        Catch ex As Exception
            If oCn.State <> ConnectionState.Closed Then oCn.Close()
            iErr = ex.ToString()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses nothing from iClasse but its Id. The effect is the same as calling _DeleteRowById with
    ''' that number.
    ''' </summary>
    Public Function _DeleteRow(ByVal iClasse As DIZ_TITOLIDOCENTI, ByRef iErr As String) As Boolean
        Dim sSql As String = " Delete From DIZ_TITOLIDOCENTI " & _
                             " Where id = " & iClasse.Id
        Dim oCn As New SqlClient.SqlConnection
        Try
            Dim sCn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim oCmd As SqlClient.SqlCommand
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

            oCmd.ExecuteNonQuery()
            If oCn.State <> ConnectionState.Closed Then oCn.Close()
            Return True
        Catch ex As Exception
            If oCn.State <> ConnectionState.Closed Then oCn.Close()
            iErr = ex.ToString()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes by a bare integer. It returns True even when no row matched, since the affected
    ''' count is ignored.
    ''' </summary>
    Public Function _DeleteRowById(ByVal iid As Integer, ByRef iErr As String) As Boolean
        Dim sSql As String = " Delete From DIZ_TITOLIDOCENTI " & _
                             " Where id = " & iid
        Dim oCn As New SqlClient.SqlConnection
        Try
            Dim sCn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim oCmd As SqlClient.SqlCommand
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

            oCmd.ExecuteNonQuery()
            If oCn.State <> ConnectionState.Closed Then oCn.Close()
            Return True
        Catch ex As Exception
            If oCn.State <> ConnectionState.Closed Then oCn.Close()
            iErr = ex.ToString()
            Return False
        End Try
    End Function

End Class
End Namespace
