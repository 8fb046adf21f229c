Imports System.Data.SqlClient

Namespace Query.DATI.DIZ
Public Class TIPO_DOCUMENTO
    ''' <summary>
    ''' Builds a search over DIZ_TIPODOCUMENTO from the non-blank string properties of iClasse plus
    ''' Numerazione; iFlagLike picks a prefix LIKE match instead of equality, and every filter is
    ''' combined with AND.
    ''' </summary>
    Public Function _GetRecord(ByVal iClasse As DATABASE.Mapping.DATI.DIZ.DIZ_TIPODOCUMENTO, _
                               ByVal iFlagLike As Boolean, _
                               ByVal iOrderBy As String, ByRef iErr As String) As DataTable
        Dim strSQLSelect As String
        strSQLSelect = "SELECT Codice,Descrizione,Tipo,GroupNumerazione,Fk_TipoPagamento,TipoPagamento,Numerazione FROM DIZ_TIPODOCUMENTO " & _
                       " WHERE 1=1 "

        ' Each string filter compares the trimmed, uppercased column with the trimmed, uppercased
        ' value after doubling quotes; e.g. codice ' fa ' with iFlagLike True gives
        ' Upper(Ltrim(Rtrim(Codice))) like 'FA%', and with False gives ='FA'. A blank value adds
        ' nothing.
        strSQLSelect = strSQLSelect & IIf(iClasse.codice.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Codice))) like '" & iClasse.codice.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(Codice)))='" & iClasse.codice.Trim.ToUpper.Replace("'", "''") & "'"), "")
        ' Every string property must be non-Nothing: Trim is called on each one, and these lines
        ' sit before the Try, so the exception would reach the caller instead of iErr.
        strSQLSelect = strSQLSelect & IIf(iClasse.Descrizione.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Descrizione))) like '" & iClasse.Descrizione.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(Descrizione)))='" & iClasse.Descrizione.Trim.ToUpper.Replace("'", "''") & "'"), "")
        strSQLSelect = strSQLSelect & IIf(iClasse.Tipo.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Tipo))) like '" & iClasse.Tipo.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(Tipo)))='" & iClasse.Tipo.Trim.ToUpper.Replace("'", "''") & "'"), "")

        strSQLSelect = strSQLSelect & IIf(iClasse.GroupNumerazione.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(GroupNumerazione))) like '" & iClasse.GroupNumerazione.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(GroupNumerazione)))='" & iClasse.GroupNumerazione.Trim.ToUpper.Replace("'", "''") & "'"), "")
        strSQLSelect = strSQLSelect & IIf(iClasse.FK_TipoPagamento.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Fk_TipoPagamento))) like '" & iClasse.FK_TipoPagamento.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(Fk_TipoPagamento)))='" & iClasse.FK_TipoPagamento.Trim.ToUpper.Replace("'", "''") & "'"), "")
        strSQLSelect = strSQLSelect & IIf(iClasse.TipoPagamento.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(TipoPagamento))) like '" & iClasse.TipoPagamento.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(TipoPagamento)))='" & iClasse.TipoPagamento.Trim.ToUpper.Replace("'", "''") & "'"), "")

        ' Numerazione filters by exact value only when above 0; 0 or a negative value means no
        ' filter on it, so rows numbered 0 cannot be singled out this way.
        strSQLSelect = strSQLSelect & IIf(iClasse.Numerazione > 0,  " AND Numerazione = " & CStr(iClasse.Numerazione) , "")



        ' A blank iOrderBy sorts by Descrizione; otherwise the caller's text becomes the ORDER BY
        ' list unchanged.
        If iOrderBy.Trim.Length = 0 Then
            strSQLSelect = strSQLSelect & " Order By Descrizione"
        Else
            strSQLSelect = strSQLSelect & " Order By " & iOrderBy
        End If

        Try
            ' iErr goes to PopolaDATI by reference; the Catch overwrites it with ex.Message only
            ' when PopolaDATI throws, and then the result is Nothing.
            Return Query.Application.Dbbind.PopolaDATI(strSQLSelect, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString()
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Uses the same filters and iFlagLike rules as _GetRecord but returns only Codice,
    ''' GroupNumerazione, Descrizione and Numerazione.
    ''' </summary>
    Public Function _GetRaggruppaTipoDocumento(ByVal iClasse As DATABASE.Mapping.DATI.DIZ.DIZ_TIPODOCUMENTO, _
                               ByVal iFlagLike As Boolean, _
                               ByRef iErr As String) As DataTable
        Dim strSQLSelect As String

        strSQLSelect = " Select CODICE,GROUPNUMERAZIONE,Descrizione,Numerazione  FROM DIZ_TIPODOCUMENTO " & _
                       " WHERE 1=1 "

        strSQLSelect = strSQLSelect & IIf(iClasse.codice.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Codice))) like '" & iClasse.codice.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(Codice)))='" & iClasse.codice.Trim.ToUpper.Replace("'", "''") & "'"), "")
        strSQLSelect = strSQLSelect & IIf(iClasse.Descrizione.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Descrizione))) like '" & iClasse.Descrizione.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(Descrizione)))='" & iClasse.Descrizione.Trim.ToUpper.Replace("'", "''") & "'"), "")
        strSQLSelect = strSQLSelect & IIf(iClasse.Tipo.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Tipo))) like '" & iClasse.Tipo.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(Tipo)))='" & iClasse.Tipo.Trim.ToUpper.Replace("'", "''") & "'"), "")

        strSQLSelect = strSQLSelect & IIf(iClasse.GroupNumerazione.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(GroupNumerazione))) like '" & iClasse.GroupNumerazione.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(GroupNumerazione)))='" & iClasse.GroupNumerazione.Trim.ToUpper.Replace("'", "''") & "'"), "")
        strSQLSelect = strSQLSelect & IIf(iClasse.FK_TipoPagamento.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(Fk_TipoPagamento))) like '" & iClasse.FK_TipoPagamento.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(Fk_TipoPagamento)))='" & iClasse.FK_TipoPagamento.Trim.ToUpper.Replace("'", "''") & "'"), "")
        strSQLSelect = strSQLSelect & IIf(iClasse.TipoPagamento.Trim.Length > 0, IIf(iFlagLike, " And Upper(Ltrim(Rtrim(TipoPagamento))) like '" & iClasse.TipoPagamento.Trim.ToUpper.Replace("'", "''") & "%'", " AND Upper(Ltrim(Rtrim(TipoPagamento)))='" & iClasse.TipoPagamento.Trim.ToUpper.Replace("'", "''") & "'"), "")


        strSQLSelect = strSQLSelect & IIf(iClasse.Numerazione > 0, " AND Numerazione = " & CStr(iClasse.Numerazione), "")

        ' The fixed order by GroupNumerazione then Descrizione keeps the rows of one numbering
        ' group next to each other, so the groups can be walked in one pass.
        strSQLSelect = strSQLSelect & " ORDER BY GroupNumerazione,Descrizione "



        Try
            Return Query.Application.Dbbind.PopolaDATI(strSQLSelect, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString()
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Incrementa la numerazione del gruppo indicato
    ''' </summary>
    ''' <param name="IgruppoNumerazine">Gruppo di numerazione</param>
    ''' <returns>True se l'aggiornamento riesce, altrimenti False</returns>
    Public Function ModificaNumerazione(ByVal IgruppoNumerazine As String, ByRef Err As String) As Boolean
        ' The increment runs on the server inside one UPDATE and applies to every row of the
        ' group, each gaining 1; e.g. two rows at 5 both become 6.
        Dim strSQL As String = " Update DIZ_TIPODOCUMENTO" & _
                               "     Set Numerazione=Numerazione+1" & _
                               " Where GroupNumerazione=@GroupNumerazione"


        Try
            Dim _stringa As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim SQLConnection As New SqlConnection
            SQLConnection.ConnectionString = _stringa
            Try
                If SQLConnection.State = ConnectionState.Closed Then
                    SQLConnection.Open()
                End If
            Catch ex As Exception
                ' Failing to open gives the fixed message and False before the command is built.
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlCommA As SqlCommand = SQLConnection.CreateCommand
            sqlCommA.CommandText = strSQL
            ' The group name is trimmed and uppercased before matching, so ' ft ' is looked up as
            ' 'FT'; a Nothing name makes Trim throw, which the outer Catch turns into False.
            sqlCommA.Parameters.AddWithValue("@GroupNumerazione", IgruppoNumerazine.Trim.ToUpper)
            sqlCommA.Connection = SQLConnection
            Try
                sqlCommA.ExecuteNonQuery()
            Finally
                If SQLConnection.State <> ConnectionState.Closed Then
                    SQLConnection.Close()
                End If
            End Try
            ' True means only that no exception occurred; a group matching no rows still returns
            ' True because the affected-row count is ignored.
            Return True
        Catch ex As Exception
            Err = ex.ToString
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Rewrites Descrizione, FK_TipoPagamento, TipoPagamento, GroupNumerazione and Numerazione of
    ''' the row whose Codice equals the trimmed, uppercased iClasse.codice; Codice itself is not
    ''' changed.
    ''' </summary>
    Public Function Update(ByVal iClasse As DATABASE.Mapping.DATI.DIZ.DIZ_TIPODOCUMENTO, ByRef Err As String) As Boolean
        Dim strSQL As String = " Update DIZ_TIPODOCUMENTO" & _
                               "     Set Descrizione=@Descrizione" & _
                               "       ,FK_TipoPagamento=@FK_TipoPagamento" & _
                               "       ,TipoPagamento =@TipoPagamento" & _
                               "       ,GroupNumerazione=@GroupNumerazione" & _
                               "       ,Numerazione =" & CStr(iClasse.Numerazione) & _
                               " Where Codice=@Codice"

        ' iClasse.codice is read here, before the Try, so a Nothing codice throws to the caller
        ' instead of filling Err.
        Dim sCodice As String = iClasse.codice.Trim.ToUpper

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
            ' Nothing strings are sent as empty strings, so these columns never receive NULL from
            ' this method.
            sqlCommA.Parameters.AddWithValue("@Descrizione", If(iClasse.Descrizione, ""))
            sqlCommA.Parameters.AddWithValue("@FK_TipoPagamento", If(iClasse.FK_TipoPagamento, ""))
            sqlCommA.Parameters.AddWithValue("@TipoPagamento", If(iClasse.TipoPagamento, ""))
            sqlCommA.Parameters.AddWithValue("@GroupNumerazione", If(iClasse.GroupNumerazione, ""))
            sqlCommA.Parameters.AddWithValue("@Codice", sCodice)
            sqlCommA.Connection = SQLConnection
            Try
                sqlCommA.ExecuteNonQuery()
            Finally
                ' Closing happens in Finally, so a failing ExecuteNonQuery still closes the
                ' connection before the outer Catch reports ex.ToString.
                If SQLConnection.State <> ConnectionState.Closed Then
                    SQLConnection.Close()
                End If
            End Try
            ' As in ModificaNumerazione, True does not confirm that a row with that Codice
            ' existed.
            Return True
        Catch ex As Exception
            Err = ex.ToString
            Return False
        End Try
    End Function
End Class
End Namespace
