Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.DATABASE.Mapping.DATI.CNF

Namespace Query.DATI.CNF
Public Class TemplateGriglia_Utenti

    ''' <summary>
    ''' Up to three filters are ANDed, each only when its value is above zero. Id 0,
    ''' id_TemplateGriglia 3 and id_Utente 7 give "WHERE 1=1 AND id_TemplateGriglia=3 AND
    ''' id_Utente=7". All three at zero return every row.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As CNF_TemplateGriglia_Utenti, ByRef iErr As String) As DataTable
        Dim sSQL As String = "SELECT  * " & _
                             " FROM  CNF_TemplateGriglia_Utenti" & _
                             " WHERE  1=1"

        sSQL += IIf(iClasse.Id > 0, " AND ID=" & iClasse.Id, "")
        sSQL += IIf(iClasse.id_TemplateGriglia > 0, " AND id_TemplateGriglia=" & iClasse.id_TemplateGriglia, "")
        sSQL += IIf(iClasse.id_Utente > 0, " AND id_Utente=" & iClasse.id_Utente, "")
        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)

        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shares the contract of the other GetParametrico methods. iWhere is required because WHERE is
    ''' always emitted, and iGroupBy and iOrderBy must be non-Nothing strings.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByRef err As String) As DataTable
        Dim sSQL As String = " SELECT " & iCampi & _
                             " FROM  CNF_TemplateGriglia_Utenti" & _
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
    ''' Rewrites every column of the row with the given Id, including the two link ids, so the whole
    ''' object must be filled in, not just the changed fields. Text fields are quoted with single
    ''' quotes doubled, while the ids, font size and version are written unquoted.
    ''' </summary>
    Public Function _UpdateRow(ByVal iClasse As CNF_TemplateGriglia_Utenti, ByRef iErr As String) As Boolean
        Dim sSql As String = String.Empty

        ' DimensioneFont.ToString follows the current culture, so under an Italian culture 10.5
        ' becomes "10,5". In SQL the comma would split that into two values, and the Replace turns
        ' it into "10.5".
        sSql = " Update  CNF_TemplateGriglia_Utenti" & _
               " Set " & _
               "     id_TemplateGriglia=" & iClasse.id_TemplateGriglia & "," & _
               "     id_Utente=" & iClasse.id_Utente & "," & _
               "     TipoFlusso='" & iClasse.TipoFlusso.ToString.Replace("'", "''") & "'," & _
               "     SubTipoFlusso='" & iClasse.SubTipoFlusso.ToString.Replace("'", "''") & "'," & _
               "     ParametriGriglia='" & iClasse.ParametriGriglia.ToString.Replace("'", "''") & "'," & _
               "     ParametriTextGriglia='" & iClasse.ParametriTextGriglia.ToString.Replace("'", "''") & "'," & _
               "     DimensioneFont=" & iClasse.DimensioneFont.ToString.Replace(",", ".") & "," & _
               "     versione=" & iClasse.Versione & " " & _
               " Where 1=1 "

        ' The Id filter is appended separately after the always-true 1=1.
        sSql += " And Id=" & iClasse.Id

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

            ' The Finally closes the connection in both outcomes. The outer Catch records the
            ' exception text when the UPDATE fails.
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
    ''' Deletes by the pair of template id and user id rather than by row Id. Every row with that
    ''' pair is removed, whether that is none, one or several, and the method returns True in each
    ''' case.
    ''' </summary>
    Public Function _DeleteRowByIdgriglia_E_Idutente(ByVal iidTemplateGRiglia As Integer, ByVal iidUtente As Integer, ByRef iErr As String) As Boolean
        Dim sSql As String
        sSql = " DELETE FROM CNF_TemplateGriglia_Utenti " & _
               " WHERE Id_TemplateGriglia = " & iidTemplateGRiglia & _
               "   AND Id_Utente=" & iidUtente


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

            ' Closing in the Finally keeps the connection from staying open when the DELETE
            ' throws.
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
    ''' Deletes the single row with this Id. A missing Id still returns True, because the affected
    ''' count is not checked.
    ''' </summary>
    Public Function _DeleteRowById(ByVal iid As Integer, ByRef iErr As String) As Boolean
        Dim sSql As String = " Delete From CNF_TemplateGriglia_Utenti " & _
                             " Where id = " & iid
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

            ' Same close-in-Finally pattern as the other writers in this class.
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
