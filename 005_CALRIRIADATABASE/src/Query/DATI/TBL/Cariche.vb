Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.PublicVariabili
Imports System.Data.SqlClient

Namespace Query.DATI.TBL
Public Class Cariche

    ''' <summary>
    ''' Legge dalla tabella
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iFlagLike">light select</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function GetRecord(iClasse As TBL_CARICHE, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        ' The query adds no condition to the always-true "WHERE 1=1", so every row of Cariche is
        ' returned with its IdCarica, DesCarica and Ordine.
        Dim sSQL As String = "SELECT " & _
                             " IdCarica," & _
                             " DesCarica," & _
                             " Ordine  " & _
                             " FROM Cariche " & _
                             " WHERE 1=1"

        ' Any exception thrown while running the query is turned into a Nothing result, with only
        ' the exception message in iErr. Callers must test for Nothing before reading the table.
        Try
            Return Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Aggiorno la riga partendo dall'ID
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function _UpdateRowById(ByVal iClasse As TBL_CARICHE, ByRef iErr As String) As Boolean

        ' Only DesCarica and Ordine are rewritten. IdCarica selects the row and is never changed
        ' by this statement.
        Dim sSQL As String = _
                   " Update Cariche  " & _
                   " set DesCarica             = @DesCarica   " & _
                   "   ,Ordine          = @Ordine" & _
                   " Where IdCarica = @IdCarica"


        ' The outer Try turns any failure after the connection opens into False, with the full
        ' exception text and stack trace in iErr. This includes the NullReferenceException from
        ' DesCarica.Trim when DesCarica is Nothing.
        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            Dim SqlConn As New SqlConnection()
            SqlConn.ConnectionString = strConn
            ' A failed Open is reported with a fixed warning message instead of the exception
            ' text. False is returned before any command is built.
            Try
                If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & _
                       " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "
                Return False
            End Try

            ' The Finally closes the connection whether ExecuteNonQuery succeeds or throws. On
            ' success it runs before True reaches the caller.
            Try
                Dim myComm As SqlCommand = SqlConn.CreateCommand
                myComm.CommandText = sSQL
                myComm.Connection = SqlConn
                ' SqlClient binds parameters by name, so the order of these calls need not follow
                ' the placeholders in the SQL. DesCarica is trimmed before it is stored.
                myComm.Parameters.AddWithValue("@DesCarica", iClasse.DesCarica.Trim)
                myComm.Parameters.AddWithValue("@Ordine", iClasse.Ordine)
                myComm.Parameters.AddWithValue("@IdCarica", iClasse.IdCarica)
                ' The affected-row count is not inspected, so True is returned even when no row
                ' has the given IdCarica.
                myComm.ExecuteNonQuery()
                Return True
            Finally
                If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            End Try
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' inserimento riga
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function _InsertNewRow(iClasse As TBL_CARICHE, ByRef iErr As String) As Boolean
        ' IdCarica comes from the caller in the column list, so the key must be chosen before the
        ' call. Any database error raised by the insert ends in the outer Catch and returns False.
        Dim sSQL As String = _
                          " INSERT INTO Cariche " & _
                                    "( IdCarica, DesCarica,  Ordine) " & _
                 " VALUES (" & _
                              "@IdCarica, @DesCarica, @Ordine" & _
                           ")"
        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            Dim SqlConn As New SqlConnection()
            SqlConn.ConnectionString = strConn
            Try
                If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & _
                       " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "
                Return False
            End Try

            Try
                Dim myComm As SqlCommand = SqlConn.CreateCommand
                myComm.CommandText = sSQL
                myComm.Connection = SqlConn
                myComm.Parameters.AddWithValue("@IdCarica", iClasse.IdCarica)
                myComm.Parameters.AddWithValue("@DesCarica", iClasse.DesCarica.Trim)
                myComm.Parameters.AddWithValue("@Ordine", iClasse.Ordine)
                myComm.ExecuteNonQuery()
                Return True
            Finally
                If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            End Try
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' eliminazione riga
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function _DeleteRowById(ByVal iClasse As TBL_CARICHE, ByRef iErr As String) As Boolean
        ' The id is written into the SQL text rather than passed as a parameter. For IdCarica 7
        ' the command ends with "Where IdCarica = 7".
        Dim sSQL As String = " Delete From Cariche " & _
                             " Where IdCarica = " & iClasse.IdCarica

        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            Dim SqlConn As New SqlConnection()
            SqlConn.ConnectionString = strConn
            Try
                If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & _
                       " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "
                Return False
            End Try

            Try
                Dim myComm As SqlCommand = SqlConn.CreateCommand
                myComm.CommandText = sSQL
                myComm.Connection = SqlConn
                myComm.ExecuteNonQuery()
                ' As with the update, True means the statement ran, not that a row was deleted.
                Return True
            Finally
                If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            End Try
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

End Class
End Namespace
