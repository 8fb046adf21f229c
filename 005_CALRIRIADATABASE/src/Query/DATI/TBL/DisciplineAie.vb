Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.PublicVariabili
Imports System.Data.SqlClient

Namespace Query.DATI.TBL
Public Class DisciplineAie

    ''' <summary>
    ''' Legge dalla tabella
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iFlagLike">light select</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function GetRecord(iClasse As TBL_DISCIPLINE_AIE, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        ' Only distinct descriptions are read, so rows with an equal Descrizione appear once.
        Dim sSQL As String = "SELECT " & _
                             " DISTINCT Descrizione  " & _
                             "  FROM DisciplineAie " & _
                             " WHERE 1=1"

        ' iOrderBy goes verbatim after ORDER BY. With SELECT DISTINCT, SQL Server accepts only
        ' items from the select list here, so the usable value is Descrizione with an optional ASC
        ' or DESC. A blank string adds no ordering.
        If iOrderBy.Trim.Length > 0 Then
            sSQL = sSQL & " ORDER BY " & iOrderBy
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
    Public Function _UpdateRowById(ByVal iClasse As TBL_DISCIPLINE_AIE, ByRef iErr As String) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' inserimento riga
    ''' </summary>
    ''' <param name="iClasse">elenco dei parametri tabella</param>
    ''' <param name="iErr">eventuale errore</param>
    Public Function _InsertNewRow(iClasse As TBL_DISCIPLINE_AIE, ByRef iErr As String) As Boolean
        Dim sSQL As String = _
                          " INSERT INTO DisciplineAie " & _
                                    "( Descrizione) " & _
                 " VALUES (" & _
                              "@Descrizione" & _
                           ")"
        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            ' The Using block disposes the connection on every exit. That includes the early
            ' Return False after a failed Open and any exception from the command.
            Using SqlConn As New SqlConnection()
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
            ' A Nothing description is stored as an empty string rather than NULL. The value is
            ' not trimmed, unlike in the delete.
            myComm.Parameters.AddWithValue("@Descrizione", If(iClasse.Descrizione, ""))
            myComm.ExecuteNonQuery()
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            Return True
            End Using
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
    Public Function _DeleteRowById(ByVal iClasse As TBL_DISCIPLINE_AIE, ByRef iErr As String) As Boolean
        ' Every row whose Descrizione equals the trimmed value is removed, so duplicates are
        ' deleted together.
        Dim sSQL As String = " Delete From DisciplineAie " & _
                             " Where Descrizione = @Descrizione"

        Try
            Dim strConn As String = Connessione._StringheDiConnessione.StringaDati
            Using SqlConn As New SqlConnection()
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
            ' Trim throws on a Nothing description. The exception leaves the Using, which disposes
            ' the connection, and the Catch returns False with the exception text.
            myComm.Parameters.AddWithValue("@Descrizione", iClasse.Descrizione.Trim)
            myComm.ExecuteNonQuery()
            If SqlConn.State <> ConnectionState.Closed Then SqlConn.Close()
            Return True
            End Using
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

End Class
End Namespace
