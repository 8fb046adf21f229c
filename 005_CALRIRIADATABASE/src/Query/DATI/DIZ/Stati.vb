Imports System.Data.SqlClient

Namespace Query.DATI.DIZ
Public Class STATI
    ''' <summary>
    ''' Filters by id when iClasse.id is above 0 and by Gruppo when it is neither Nothing nor empty;
    ''' the two filters combine with AND.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As DATABASE.Mapping.DATI.DIZ.DIZ_STATI, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim strSQLSelect As String = "SELECT [id], [Gruppo], [Descrizione], [Colore] FROM DIZ_STATI  WHERE 1=1 "

        strSQLSelect = strSQLSelect & IIf(iClasse.id > 0, " And id=" & iClasse.id, "")
        ' If(iClasse.Gruppo, "") is needed because IIf evaluates both branches, so a Nothing
        ' Gruppo would otherwise fail on Replace even when the filter is skipped.
        strSQLSelect = strSQLSelect & IIf(Not String.IsNullOrEmpty(iClasse.Gruppo), " And Gruppo='" & If(iClasse.Gruppo, "").Replace("'", "''") & "'", "")


        ' A blank iOrderBy falls back to Id then Gruppo; any other value is used verbatim as the
        ' ORDER BY list.
        If iOrderBy.Trim.Length = 0 Then
            strSQLSelect = strSQLSelect & " Order By Id,Gruppo"
        Else
            strSQLSelect = strSQLSelect & " Order By " & iOrderBy
        End If

        Try
            Return Query.Application.Dbbind.PopolaDATI(strSQLSelect, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString()
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Sets Colore on the row matching both iid and the trimmed iGruppo; a Nothing iColore is
    ''' stored as an empty string.
    ''' </summary>
    Public Function ModificaColore(ByVal iid As Integer, ByVal iGruppo As String, ByVal iColore As String, ByRef Err As String) As Boolean
        Dim strSQL As String = " Update DIZ_STATI     Set Colore=@Colore" & _
                               " Where id=" & CStr(iid) & "    And Gruppo=@Gruppo"


        Try
            Dim _stringa As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim SQLConnection As New SqlConnection
            SQLConnection.ConnectionString = _stringa
            Try
                If SQLConnection.State = ConnectionState.Closed Then
                    SQLConnection.Open()
                End If
            Catch ex As Exception
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlCommA As SqlCommand = SQLConnection.CreateCommand
            sqlCommA.CommandText = strSQL
            sqlCommA.Parameters.AddWithValue("@Colore", If(iColore, ""))
            ' A Nothing iGruppo makes Trim throw inside the outer Try, so the method returns False
            ' with the exception text in Err.
            sqlCommA.Parameters.AddWithValue("@Gruppo", iGruppo.Trim)
            sqlCommA.Connection = SQLConnection
            Try
                sqlCommA.ExecuteNonQuery()
            Finally
                If SQLConnection.State <> ConnectionState.Closed Then
                    SQLConnection.Close()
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
