Imports CALRIRIA.DATABASE.Mapping.DATI.DIZ
Imports CALRIRIA.DATABASE.PublicVariabili.Connessione
Imports CALRIRIA.DATABASE.Query.Application.Dbbind
Imports System.Data.SqlClient

Namespace Query.DATI.DIZ
''' <summary>
''' Gives access to DIZ_TIPOPAGAMENTO: exact or prefix searches, the highest Codice, a row count,
''' inserts, and a delete of every row.
''' </summary>
Public Class TIPO_PAGAMENTO
    Function _GetRecord(ByVal iClasse As DIZ_TIPOPAGAMENTO, ByVal iFlagLike As Boolean, ByRef iErr As String) As DataTable

        Dim _Sql As String = "SELECT Codice,Descrizione " & _
        " FROM DIZ_TIPOPAGAMENTO " & _
        " WHERE 1=1 "

        ' Both comparisons ignore case and surrounding spaces, because column and value are both
        ' trimmed and upper-cased. iFlagLike chooses a prefix match instead of equality. For
        ' example, Codice " ab " with iFlagLike True gives like 'AB%'. A blank criterion adds
        ' nothing, and the Codice and Descrizione filters combine with AND.
        _Sql &= IIf(iClasse.Codice.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Codice))) like '" & iClasse.Codice.Trim.ToUpper.Replace("'", "''") & "%'", _
                                                                         " AND Upper(Ltrim(Rtrim(Codice)))='" & iClasse.Codice.Trim.ToUpper.Replace("'", "''") & "'"), "")
        _Sql &= IIf(iClasse.Descrizione.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Descrizione))) like '" & iClasse.Descrizione.Trim.ToUpper.Replace("'", "''") & "%'", _
                                                                         " AND Upper(Ltrim(Rtrim(Descrizione)))='" & iClasse.Descrizione.Trim.ToUpper.Replace("'", "''") & "'"), "")
        Try
            Return PopolaDATI(_Sql, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Returns the first Codice in descending order, converted implicitly to Integer on return. The
    ''' ordering follows the column's SQL type.
    ''' </summary>
    Function _GetLastRecord() As Integer

        Dim _Err As String = ""
        Dim _Sql As String = "SELECT Codice " & _
                             " FROM DIZ_TIPOPAGAMENTO " & _
                             " ORDER BY CODICE DESC " & _
                             " "


        Try
            ' An empty table makes Rows(0) throw, which lands in the Catch and yields 0. A value
            ' that cannot become an Integer also yields 0. The error text goes into a local
            ' variable and is never handed back.
            Return PopolaDATI(_Sql, _Err).Rows(0).Item(0)

        Catch ex As Exception
            _Err = ex.Message.ToString
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Unlike _GetLastRecord, failures here are thrown instead of being turned into a default
    ''' value.
    ''' </summary>
    Function _GetRecordCount() As Integer

        Dim _Err As String = ""
        Dim _Sql As String = "SELECT Count(*) " & _
                             " FROM DIZ_TIPOPAGAMENTO "
        Try
            Return PopolaDATI(_Sql, _Err).Rows(0).Item(0)
        Catch ex As Exception
            ' Prefers the message PopolaDATI left in _Err and falls back to the exception's own
            ' message. The original exception is kept as InnerException.
            If _Err = "" Then _Err = ex.Message.ToString
            Throw New Exception(_Err, ex)
        End Try

    End Function
    Public Function Inserisci(ByVal iClasse As DIZ_TIPOPAGAMENTO, ByRef Err As String) As Boolean

        ' Codice is trimmed and Descrizione has its quotes doubled. Unlike the categories insert,
        ' no Admin column is written.
        Dim _Sql As String = "INSERT DIZ_TIPOPAGAMENTO " & _
                                               "           (Codice, Descrizione) " & _
                                               "     VALUES(" & _
                                               "'" & iClasse.Codice.Trim.Replace("'", "''").Trim & "', " & _
                                               "          '" & iClasse.Descrizione.Replace("'", "''").Trim & "')"
        Try
            Dim Stringa As String = _StringheDiConnessione.StringaDati
            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = Stringa
            Try
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch ex As Exception
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            ' Here the command is created inside the Try, so the Finally also covers a failure in
            ' CreateCommand.
            Try
                Dim myCommand As SqlCommand = myConnection.CreateCommand
                myCommand.CommandText = _Sql
                myCommand.Connection = myConnection
                myCommand.ExecuteNonQuery()
            Finally
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
                End If
            End Try
            Return True
        Catch ex As Exception
            Err = ex.ToString
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Removes every row, because the DELETE has no WHERE. Returns True whatever number of rows was
    ''' deleted, including none.
    ''' </summary>
    Public Function CancellaTutto(ByRef Err As String) As Boolean

        Dim _Sql As String = "DELETE FROM  DIZ_TIPOPAGAMENTO "
        Try
            Dim Stringa As String = _StringheDiConnessione.StringaDati
            Dim myConnection As New SqlConnection
            myConnection.ConnectionString = Stringa
            Try
                If myConnection.State = ConnectionState.Closed Then
                    myConnection.Open()
                End If

            Catch ex As Exception
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Try
                Dim myCommand As SqlCommand = myConnection.CreateCommand
                myCommand.CommandText = _Sql
                myCommand.Connection = myConnection
                myCommand.ExecuteNonQuery()
            Finally
                If myConnection.State <> ConnectionState.Closed Then
                    myConnection.Close()
                End If
            End Try
            Return True
        Catch ex As Exception
            Err = ex.ToString
            Return False
        End Try

    End Function
End Class
End Namespace
