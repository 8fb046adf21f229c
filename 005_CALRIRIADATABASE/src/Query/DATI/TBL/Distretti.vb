Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.PublicVariabili
Imports System.Data.SqlClient

Namespace Query.DATI.TBL
Public Class Distretti

    ''' <summary>
    ''' Legge dalla tabella
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iFlagLike">light select</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function GetRecord(iClasse As TBL_DISTRETTI, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable
        ' Every district row is returned. CodScuola is the column that the update and delete below
        ' use as the key.
        Dim sSQL As String = "SELECT " & _
                             " CodScuola," & _
                             " Denominazione," & _
                             " CodDistretto," & _
                             " IDProvincia," & _
                             " IDRegione  " & _
                             " FROM Distretti " & _
                             " WHERE 1=1"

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
    Public Function _UpdateRowById(ByVal iClasse As TBL_DISTRETTI, ByRef iErr As String) As Boolean

        ' The row is found by CodScuola, and the four other columns are all overwritten with the
        ' caller's values.
        Dim sSQL As String = _
                   " Update Distretti  " & _
                   " set   " & _
                  "    Denominazione          = @Denominazione   " & _
                   "   ,CodDistretto          = @CodDistretto   " & _
                   "   ,IDProvincia          = @IDProvincia   " & _
                   "   ,IDRegione          = @IDRegione" & _
                   " Where CodScuola = @CodScuola "


        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            ' The connection is created inside the outer Try, so only the inner Finally can close
            ' it. A failure before Open has no open connection to release.
            Dim SqlConn As New SqlConnection()
            SqlConn.ConnectionString = strConn
            Try
                ' A failed Open returns False with a fixed warning message, and the original
                ' exception text is not kept.
                If SqlConn.State = ConnectionState.Closed Then SqlConn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & _
                       " Non risulta esserci connessione con il Server" & vbCrLf & _
                       "Impossibile continuare "
                Return False
            End Try

            Dim myComm As SqlCommand = SqlConn.CreateCommand
            myComm.CommandText = sSQL
            myComm.Connection = SqlConn
            ' Parameters are added inside the inner Try. A Trim on a Nothing Denominazione,
            ' CodDistretto or CodScuola therefore still closes the connection through the Finally
            ' before the outer Catch reports it.
            Try
                myComm.Parameters.AddWithValue("@Denominazione", iClasse.Denominazione.Trim)
                myComm.Parameters.AddWithValue("@CodDistretto", iClasse.CodDistretto.Trim)
                myComm.Parameters.AddWithValue("@IDProvincia", iClasse.IDProvincia)
                myComm.Parameters.AddWithValue("@IDRegione", iClasse.IDRegione)
                myComm.Parameters.AddWithValue("@CodScuola", iClasse.CodScuola.Trim)
                myComm.ExecuteNonQuery()
            Finally
                If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            End Try
            ' This line is reached only when ExecuteNonQuery returned without throwing. The number
            ' of rows changed is not checked.
            Return True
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
    Public Function _InsertNewRow(iClasse As TBL_DISTRETTI, ByRef iErr As String) As Boolean
        ' CodScuola is supplied by the caller as the key. The text fields are trimmed, while
        ' IDProvincia and IDRegione are passed as given.
        Dim sSQL As String = _
                          " INSERT INTO Distretti " & _
                                    "( CodScuola, Denominazione, CodDistretto, IDProvincia, IDRegione) " & _
                 " VALUES (" & _
                              "@CodScuola, @Denominazione, @CodDistretto, @IDProvincia, @IDRegione" & _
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

            Dim myComm As SqlCommand = SqlConn.CreateCommand
            myComm.CommandText = sSQL
            myComm.Connection = SqlConn
            Try
                myComm.Parameters.AddWithValue("@CodScuola", iClasse.CodScuola.Trim)
                myComm.Parameters.AddWithValue("@Denominazione", iClasse.Denominazione.Trim)
                myComm.Parameters.AddWithValue("@CodDistretto", iClasse.CodDistretto.Trim)
                myComm.Parameters.AddWithValue("@IDProvincia", iClasse.IDProvincia)
                myComm.Parameters.AddWithValue("@IDRegione", iClasse.IDRegione)
                myComm.ExecuteNonQuery()
            Finally
                If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            End Try
            ' True is returned only after the Finally has closed the connection and the insert has
            ' not thrown.
            Return True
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
    Public Function _DeleteRowById(ByVal iClasse As TBL_DISTRETTI, ByRef iErr As String) As Boolean
        ' The row whose CodScuola equals the trimmed code is removed. The code is passed as a
        ' parameter, not written into the SQL text.
        Dim sSQL As String = " Delete From Distretti " & _
                             " Where CodScuola = @CodScuola"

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

            Dim myComm As SqlCommand = SqlConn.CreateCommand
            myComm.CommandText = sSQL
            myComm.Connection = SqlConn
            Try
                myComm.Parameters.AddWithValue("@CodScuola", iClasse.CodScuola.Trim)
                myComm.ExecuteNonQuery()
            Finally
                If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            End Try
            ' True means the statement ran without error, whether or not a row with that CodScuola
            ' existed.
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

End Class
End Namespace
