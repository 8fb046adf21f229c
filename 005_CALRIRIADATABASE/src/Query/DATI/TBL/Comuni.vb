Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.PublicVariabili
Imports System.Data.SqlClient

Namespace Query.DATI.TBL
Public Class Comuni

    ''' <summary>
    ''' Legge dalla tabella
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iFlagLike">light select</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function GetRecord(ByVal iClasse As TBL_COMUNI, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        ' All columns of Comuni are selected. WHERE 1=1 lets the optional province filter below
        ' start with AND.
        Dim sSQL As String = "SELECT " & _
                             " IDComune," & _
                             " IDProvincia," & _
                             "         " & _
                             " Comune," & _
                             " CodiceComuneDiNascita," & _
                             " CAP " & _
                             "  FROM Comuni " & _
                             " WHERE 1=1"

        ' An IDProvincia above zero restricts the result to that province; for example, 12 appends
        ' " AND idProvincia =12". Zero or a negative value returns every comune. IIf evaluates
        ' both branches, which does no harm here because both are plain strings. This line and the
        ' next run outside the Try, so a Nothing iClasse or iOrderBy raises to the caller.
        sSQL = sSQL + IIf(iClasse.IDProvincia > 0, " AND idProvincia =" & iClasse.IDProvincia, "")

        ' iOrderBy is appended verbatim after ORDER BY, for example "Comune" or "CAP DESC". A
        ' blank string leaves the row order to the database.
        If iOrderBy.Trim.Length > 0 Then
            sSQL = sSQL & " Order By " & iOrderBy
        End If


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
    Public Function _UpdateRowById(ByVal iClasse As TBL_COMUNI, ByRef iErr As String) As Boolean

        ' The row is found by IDComune, and all four other columns are overwritten. Callers must
        ' fill every field, not only the changed ones.
        Dim sSQL As String = _
                   " Update Comuni  " & _
                   " set Comune             = @Comune   " & _
                   "   ,CodiceComuneDiNascita          = @CodiceComuneDiNascita   " & _
                   "   ,CAP          = @CAP   " & _
                   "   ,IDProvincia          = @IDProvincia" & _
                   " Where IDComune = @IDComune"


        ' The connection is declared outside the Try so the Catch can close it. There is no
        ' Finally here, so each exit path closes the connection itself.
        Dim SqlConn As New SqlConnection()
        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            SqlConn.ConnectionString = strConn
            Try
                ' When Open fails the connection never opened, so returning without closing leaves
                ' nothing open.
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
            ' Comune, CodiceComuneDiNascita and CAP are trimmed. A Nothing in any of them throws
            ' and is reported through the Catch.
            myComm.Parameters.AddWithValue("@Comune", iClasse.Comune.Trim)
            myComm.Parameters.AddWithValue("@CodiceComuneDiNascita", iClasse.CodiceComuneDiNascita.Trim)
            myComm.Parameters.AddWithValue("@CAP", iClasse.CAP.Trim)
            myComm.Parameters.AddWithValue("@IDProvincia", iClasse.IDProvincia)
            myComm.Parameters.AddWithValue("@IDComune", iClasse.IDComune)
            myComm.ExecuteNonQuery()
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            Return True
        Catch ex As Exception
            ' The connection is closed before the error is recorded, so it is released even when
            ' the command fails.
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' inserimento riga
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function _InsertNewRow(iClasse As TBL_COMUNI, ByRef iErr As String) As Boolean
        ' The caller supplies IDComune together with the other four columns.
        Dim sSQL As String = _
                          " INSERT INTO Comuni " & _
                                    "( IDComune, IDProvincia, Comune, CodiceComuneDiNascita, CAP ) " & _
                 " VALUES (" & _
                              "@IDComune, @IDProvincia, @Comune, @CodiceComuneDiNascita, @CAP" & _
                           ")"
        Dim SqlConn As New SqlConnection()
        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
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
            myComm.Parameters.AddWithValue("@IDComune", iClasse.IDComune)
            myComm.Parameters.AddWithValue("@IDProvincia", iClasse.IDProvincia)
            myComm.Parameters.AddWithValue("@Comune", iClasse.Comune.Trim)
            myComm.Parameters.AddWithValue("@CodiceComuneDiNascita", iClasse.CodiceComuneDiNascita.Trim)
            myComm.Parameters.AddWithValue("@CAP", iClasse.CAP.Trim)
            myComm.ExecuteNonQuery()
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            Return True
        Catch ex As Exception
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' eliminazione riga
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function _DeleteRowById(ByVal iClasse As TBL_COMUNI, ByRef iErr As String) As Boolean
        ' IDComune is written into the SQL text. An IDComune of 4021 yields "Where IDComune =
        ' 4021".
        Dim sSQL As String = " Delete From Comuni " & _
                             " Where IDComune = " & iClasse.IDComune

        Dim SqlConn As New SqlConnection()
        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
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
            myComm.ExecuteNonQuery()
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            ' True reports that the statement ran, not how many rows it removed.
            Return True
        Catch ex As Exception
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function

End Class
End Namespace
