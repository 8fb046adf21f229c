Imports System.Data.SqlClient
Imports System.Globalization

Namespace Query.DATI.CNF
Public Class OPZIONI_CONTATORI
    ''' <summary>
    ''' Returns every row of the table with all columns; on an exception the result is Nothing and
    ''' iErr holds the message.
    ''' </summary>
    Public Function GetRecord(ByRef iErr As String) As DataTable
        Dim strSQLSelect As String = ""

        strSQLSelect = "SELECT  *  FROM  CNF_OpzioniContatori WHERE  1=1"

        Try
            Return Query.Application.Dbbind.PopolaDATI(strSQLSelect, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString()
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds SELECT iCampi FROM CNF_OpzioniContatori WHERE iWhere and then appends Group By and
    ''' Order By only when non-blank; e.g. iCampi ContatoreCFDocenti, iWhere 1=1 and empty grouping
    ''' and ordering read that column from all rows.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
        Dim strSQLSelect As String = ""

        strSQLSelect = " SELECT " & iCampi & " FROM  CNF_OpzioniContatori WHERE " & iWhere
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

    Public Function _UpdateRow(ByVal iClasse As DATABASE.Mapping.DATI.CNF.CNF_OPZIONICONTATORI, ByRef iErr As String) As Boolean
        Dim strSQL As String = String.Empty

        ' The new value is concatenated into the text, and there is no WHERE clause, so every row
        ' of the table receives the same ContatoreCFDocenti.
        strSQL = " Update  CNF_OpzioniContatori Set " & _
                 "      ContatoreCFDocenti=" & iClasse.ContatoreCFDocenti

        Try
            Dim _stringa As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            ' The Using block disposes the connection on every exit, including the early Return
            ' False after a failed Open and any exception from ExecuteNonQuery.
            Using SQLConnection As New SqlConnection
            SQLConnection.ConnectionString = _stringa
            Try
                If SQLConnection.State = ConnectionState.Closed Then
                    SQLConnection.Open()
                End If
            Catch ex As Exception
                ' A failed Open is reported with a fixed message instead of the exception text and
                ' returns False before any command is built.
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlCommA As SqlCommand = SQLConnection.CreateCommand
            sqlCommA.CommandText = strSQL
            sqlCommA.Connection = SQLConnection
            sqlCommA.ExecuteNonQuery()

            If SQLConnection.State <> ConnectionState.Closed Then
                SQLConnection.Close()
            End If
            ' True only means the statement ran without an exception; the number of rows affected
            ' is not checked.
            Return True
            End Using
        Catch ex As Exception
            ' Any other failure, such as one from ExecuteNonQuery, reports ex.ToString, which
            ' includes the stack trace, unlike the query methods that keep only ex.Message.
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds one to ContatoreCFDocenti on every row; the server evaluates ContatoreCFDocenti+1
    ''' inside the single UPDATE, so no value is read into the client first, e.g. 41 becomes 42.
    ''' Connection handling and error reporting match _UpdateRow.
    ''' </summary>
    Public Function _UpdateContatore(ByRef iErr As String) As Boolean
        Dim strSQL As String = String.Empty
        strSQL = " Update  CNF_OpzioniContatori Set " & _
                 "      ContatoreCFDocenti=ContatoreCFDocenti+1"
        Try
            Dim _stringa As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Using SQLConnection As New SqlConnection
            SQLConnection.ConnectionString = _stringa
            Try
                If SQLConnection.State = ConnectionState.Closed Then
                    SQLConnection.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlCommA As SqlCommand = SQLConnection.CreateCommand
            sqlCommA.CommandText = strSQL
            sqlCommA.Connection = SQLConnection
            sqlCommA.ExecuteNonQuery()

            If SQLConnection.State <> ConnectionState.Closed Then
                SQLConnection.Close()
            End If
            Return True
            End Using
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds a row with the counter at 0, using the same connection and error path as the two update
    ''' methods.
    ''' </summary>
    Public Function _InsertRow(ByRef iErr As String) As Boolean
        ' No column list is given, so the single value 0 is matched to the table's columns by
        ' position.
        Dim strSQL As String = " INSERT INTO CNF_OpzioniContatori  VALUES (0)"
        Try
            Dim _stringa As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Using SQLConnection As New SqlConnection
            SQLConnection.ConnectionString = _stringa
            Try
                If SQLConnection.State = ConnectionState.Closed Then
                    SQLConnection.Open()
                End If
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlCommA As SqlCommand = SQLConnection.CreateCommand
            sqlCommA.CommandText = strSQL
            sqlCommA.Connection = SQLConnection
            sqlCommA.ExecuteNonQuery()

            If SQLConnection.State <> ConnectionState.Closed Then
                SQLConnection.Close()
            End If
            Return True
            End Using
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try
    End Function
End Class
End Namespace
