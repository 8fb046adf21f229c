Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.DATABASE.Mapping.DOCENTI

Namespace Query.DATI.TBL
Public Class ZonaAgenti_temp
     ''' <summary>
     ''' Same pattern as ZonaAgenti.GetRecord, but against TBL_ZonaAgenti_temp and with only two
     ''' filters. IdSubAgente and CodEditore apply when above zero, so both at zero return the whole
     ''' table.
     ''' </summary>
     Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_ZonaAgenti_temp, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable

        Dim sSQL = "SELECT  CodMeccanografico,IdSubAgente,CodEditore" +
        "  FROM TBL_ZonaAgenti_temp " +
        " WHERE 1=1"

        sSQL += IIf(iClasse.IdSubAgente > 0, " And IdSubAgente=" & iClasse.IdSubAgente, "")
        sSQL += IIf(iClasse.CodEditore > 0, " And CodEditore=" & iClasse.CodEditore, "")


        ' iOrderBy is appended verbatim. A blank value leaves the rows in the database's own
        ' order.
        If (iOrderBy.Trim.Length > 0) Then
            sSQL += " Order By " + iOrderBy
        End If
        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' The agent filter is always applied, so iidAgente 0 matches only rows stored with IdSubAgente
    ''' 0.
    ''' </summary>
    Public Function GetCodiciMeccanografici(ByVal iidAgente As Integer, ByRef iErr As String) As DataTable
        Dim sSQL = "SELECT  Distinct CodMeccanografico" +
               "  FROM TBL_ZonaAgenti_temp " +
               " WHERE IdSubAgente =" & iidAgente

        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try
    End Function    
    ''' <summary>
    ''' Doubling single quotes keeps the school code one T-SQL string literal. It must not be
    ''' Nothing, since Replace feeds the string before the Try.
    ''' </summary>
    Public Function GetCodiciEditori(ByVal CodMeccanografico As String, ByRef iErr As String) As DataTable
        Dim sSQL = "SELECT  Distinct CodEditore" +
               "  FROM TBL_ZonaAgenti_temp " +
               " WHERE CodMeccanografico ='" & Replace(CodMeccanografico, "'", "''") & "'"

        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The fixed 0 CodEditore column gives the same three-column shape as GetRecord. DISTINCT
    ''' merges rows of one school and agent that differ only by publisher.
    ''' </summary>
    Public Function GetElencoCodMeccanografici_E_SubAgente(ByRef iErr As String) As DataTable
        Dim sSQL = "SELECT  Distinct CodMeccanografico,idSubAgente, 0 CodEditore " +
               "  FROM TBL_ZonaAgenti_temp "

        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Opens its own connection from StringaDati. An open failure returns a fixed message, any
    ''' later failure returns ex.ToString, and True is returned even when no row was deleted.
    ''' </summary>
    Public Function _DeleteAll_byIdSubAgente(ByVal IdSubAgente As Integer, ByRef iErr As String) As Boolean

        Dim iSQL As String = " Delete From TBL_ZonaAgenti_temp " & _
            " Where IdSubAgente=" & IdSubAgente
        Dim iCnDB_ As New SqlClient.SqlConnection
        Try

            Dim iStringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            iCnDB_.ConnectionString = iStringaConnessione
            Try
                If iCnDB_.State = ConnectionState.Closed Then
                    iCnDB_.Open()
                End If
            Catch exception As Exception
                iErr = "Attenzione !!!" & _
                vbCrLf & " Non risulta esserci connessione con il Server" & _
                vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim iCmd As SqlClient.SqlCommand = iCnDB_.CreateCommand
            iCmd.CommandText = iSQL
            iCmd.Connection = iCnDB_
            iCmd.ExecuteNonQuery()
            If iCnDB_.State <> ConnectionState.Closed Then
                iCnDB_.Close()
            End If
            Return True
        Catch ex As Exception
            ' The close is repeated here because there is no Finally; the success path closes on
            ' its own above.
            If iCnDB_.State <> ConnectionState.Closed Then iCnDB_.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Removes only the rows that match both the agent and the school code, with the same
    ''' connection handling and return values as _DeleteAll_byIdSubAgente.
    ''' </summary>
    Public Function _DeleteAll_byIdSubAgenteCodMeccanografico(ByVal iCodMeccanografico As String, ByVal IdSubAgente As Integer, ByRef iErr As String) As Boolean

        Dim iSQL As String = " Delete From TBL_ZonaAgenti_temp " & _
            " Where IdSubAgente=" & IdSubAgente & "" & _
            "   And CodMeccanografico='" & Replace(iCodMeccanografico, "'", "''") & "'"
        Dim iCnDB_ As New SqlClient.SqlConnection
        Try

            Dim iStringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            iCnDB_.ConnectionString = iStringaConnessione
            Try
                If iCnDB_.State = ConnectionState.Closed Then
                    iCnDB_.Open()
                End If
            Catch exception As Exception
                iErr = "Attenzione !!!" & _
                vbCrLf & " Non risulta esserci connessione con il Server" & _
                vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim iCmd As SqlClient.SqlCommand = iCnDB_.CreateCommand
            iCmd.CommandText = iSQL
            iCmd.Connection = iCnDB_
            iCmd.ExecuteNonQuery()
            If iCnDB_.State <> ConnectionState.Closed Then
                iCnDB_.Close()
            End If
            Return True
        Catch ex As Exception
            If iCnDB_.State <> ConnectionState.Closed Then iCnDB_.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function
    
    ''' <summary>
    ''' Empties TBL_ZonaAgenti_temp with TRUNCATE outside any transaction, so the rows cannot be
    ''' recovered afterwards. Like the deletes, it returns False with a message instead of throwing.
    ''' </summary>
    Public Function _truncate(ByRef iErr As String) As Boolean
        Dim iSQLDeleteAll As String = " truncate  table TBL_ZonaAgenti_temp "

        Dim iCnDB_ As New SqlClient.SqlConnection
        Try

            Dim iStringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            iCnDB_.ConnectionString = iStringaConnessione
            Try
                If iCnDB_.State = ConnectionState.Closed Then
                    iCnDB_.Open()
                End If
            Catch exception As Exception
                iErr = "Attenzione !!!" & _
                vbCrLf & " Non risulta esserci connessione con il Server" & _
                vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim iCmd As SqlClient.SqlCommand = iCnDB_.CreateCommand
            iCmd.CommandText = iSQLDeleteAll
            iCmd.Connection = iCnDB_
            iCmd.ExecuteNonQuery()
            If iCnDB_.State <> ConnectionState.Closed Then
                iCnDB_.Close()
            End If
            Return True
        Catch ex As Exception
            If iCnDB_.State <> ConnectionState.Closed Then iCnDB_.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function
 
End Class
End Namespace
