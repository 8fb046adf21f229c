Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL
Public Class Prenotazioni_Testa
    ''' <summary>
    ''' Reads reservation header rows, filtering by CodPrenotazione and CodFisDocente only when each
    ''' is non-empty. Single quotes are doubled, so a code like l'aula becomes 'l''aula' in the SQL.
    ''' With both codes empty, every header is returned.
    ''' </summary>
    Public Function GetRecord(iClasse As Mapping.DATI.TBL.TBL_PRENOTAZIONI_TESTA, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim _sqlQuery As String = "SELECT " &
                                    "[CodPrenotazione],[CodFisDocente],[FkStato],[Note]" &
                                    "      ,[IDUtenteIns],[Datains],[DataMod],[IDUtenteMod]   " &
                                    " FROM TBL_PRENOTAZIONI_TESTA " &
                                    " WHERE 1=1"
        _sqlQuery += IIf(String.IsNullOrEmpty(iClasse.CodPrenotazione), "", " And CodPrenotazione='" & Replace(iClasse.CodPrenotazione, "'", "''") & "'")
        _sqlQuery += IIf(String.IsNullOrEmpty(iClasse.CodFisDocente), "", " And CodFisDocente='" & Replace(iClasse.CodFisDocente, "'", "''") & "'")
        ' iOrderBy is appended verbatim and must not be Nothing, since Trim runs before the Try.
        If iOrderBy.Trim.Length > 0 Then
            _sqlQuery += " Order By " & iOrderBy
        End If
        Try
            ' Errors during the read return Nothing, with the exception message in iErr.
            Return Dbbind.PopolaDATI(_sqlQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Applies the same filters as GetRecord and adds the state description as stato and the
    ''' teacher name as Cliente. Both joins are inner, so a header is left out if its FkStato has no
    ''' DIZ_STATI row in group PRENOTAZIONI. It is also left out if its CodFisDocente has no
    ''' TBL_DOCENTI_NOTE code. A repeated CODICE in TBL_DOCENTI_NOTE returns the header once per
    ''' match.
    ''' </summary>
    Public Function GetRecordViewPrenotazioni(iClasse As Mapping.DATI.TBL.TBL_PRENOTAZIONI_TESTA, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim _sqlQuery As String = "SELECT " &
                                    "[CodPrenotazione],[CodFisDocente],[FkStato],[Note]" & vbCrLf &
                                    "      ,[IDUtenteIns],[Datains],[DataMod],[IDUtenteMod]  " & vbCrLf &
                                    "      ,TSTATI.Descrizione stato,TDOC.Denominazione Cliente" & vbCrLf &
                                    "  FROM TBL_PRENOTAZIONI_TESTA " & vbCrLf &
                                    "  inner join (select * from DIZ_STATI where Gruppo='PRENOTAZIONI') TSTATI on TSTATI.id=TBL_PRENOTAZIONI_TESTA.FkStato" & vbCrLf &
                                    "  INNER JOIN (SELECT DENOMINAZIONE ,CODICE FROM TBL_DOCENTI_NOTE ) TDOC ON TDOC.CODICE=TBL_PRENOTAZIONI_TESTA.CodFisDocente" & vbCrLf &
                                    " WHERE 1=1" & vbCrLf
        _sqlQuery += IIf(String.IsNullOrEmpty(iClasse.CodPrenotazione), "", " And CodPrenotazione='" & Replace(iClasse.CodPrenotazione, "'", "''") & "'")
        ' The teacher filter names TBL_PRENOTAZIONI_TESTA explicitly to pin it to the header
        ' column inside the joined query.
        _sqlQuery += IIf(String.IsNullOrEmpty(iClasse.CodFisDocente), "", " And TBL_PRENOTAZIONI_TESTA.CodFisDocente='" & Replace(iClasse.CodFisDocente, "'", "''") & "'")
        ' ORDER BY may use the aliases stato and Cliente, which SQL Server accepts in ORDER BY.
        If iOrderBy.Trim.Length > 0 Then
            _sqlQuery += " Order By " & iOrderBy
        End If
        Try
            Return Dbbind.PopolaDATI(_sqlQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes one header row. Text fields have their quotes doubled, and FkStato and the two user
    ''' ids are concatenated as numbers. Datains and DataMod both take the server's getdate(), so a
    ''' new row starts with equal insert and change times.
    ''' </summary>
    Public Function _Insert(iClasse As Mapping.DATI.TBL.TBL_PRENOTAZIONI_TESTA, ByRef iErr As String) As Boolean
        Dim _sqlQuery As String
        _sqlQuery = " INSERT INTO [dbo].[TBL_PRENOTAZIONI_TESTA] " & vbCrLf &
            "            ([CodPrenotazione] " & vbCrLf &
            "            ,[CodFisDocente] " & vbCrLf &
            "            ,[FkStato] " & vbCrLf &
            "            ,[Note] " & vbCrLf &
            "            ,[IDUtenteIns] " & vbCrLf &
            "            ,[Datains] " & vbCrLf &
            "            ,[DataMod] " & vbCrLf &
            "            ,[IDUtenteMod]) " & vbCrLf &
            " VALUES " & vbCrLf &
            " ( " & vbCrLf &
            "'" & Replace(iClasse.CodPrenotazione, "'", "''") & "'" & vbCrLf &
            ",'" & Replace(iClasse.CodFisDocente, "'", "''") & "'" & vbCrLf &
            "," & iClasse.FkStato & vbCrLf &
            ",'" & Replace(iClasse.Note, "'", "''") & "'" & vbCrLf &
            "," & iClasse.IDUtenteIns & vbCrLf &
            ",getdate()" & vbCrLf &
            ",getdate()" & vbCrLf &
            "," & iClasse.IDUtenteMod & vbCrLf &
            ")"
        ' Each method opens its own connection from the data connection string held in
        ' PublicVariabili. It closes that connection on both the success and the failure path.
        Dim conn As New SqlClient.SqlConnection
        Try
            Dim stringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = stringaConnessione
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                ' An unreachable server returns False with a fixed message. Any later failure,
                ' such as a constraint violation, returns False with the full exception text.
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = _sqlQuery
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Changes only the state, the change time and the changing user, leaving CodFisDocente, Note
    ''' and the insert fields untouched. Every row with the given CodPrenotazione is updated. A code
    ''' with no match still returns True, because the affected row count is not checked.
    ''' </summary>
    Public Function _Update(iClasse As Mapping.DATI.TBL.TBL_PRENOTAZIONI_TESTA, ByRef iErr As String) As Boolean
        Dim _sqlQuery As String
        _sqlQuery = " update [TBL_PRENOTAZIONI_TESTA] " & vbCrLf &
            "        Set [FkStato]= " & iClasse.FkStato & vbCrLf &
            "            ,[DataMod] =getdate()" & vbCrLf &
            "            ,[IDUtenteMod]=" & iClasse.IDUtenteMod & vbCrLf &
            " Where CodPrenotazione='" & Replace(iClasse.CodPrenotazione, "'", "''") & "'"
        Dim conn As New SqlClient.SqlConnection
        Try
            Dim stringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = stringaConnessione
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = _sqlQuery
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes every header row with the given code, with quotes doubled as elsewhere. An unknown
    ''' code deletes nothing and still returns True.
    ''' </summary>
    Public Function _CancellaByCodicePRenotazione(iCodicePrenotazione As String, ByRef iErr As String) As Boolean
        Dim _sqlQuery As String
        _sqlQuery = " Delete From [TBL_PRENOTAZIONI_TESTA] " & vbCrLf &
            " Where CodPrenotazione='" & Replace(iCodicePrenotazione, "'", "''") & "'"
        Dim conn As New SqlClient.SqlConnection
        Try
            Dim stringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = stringaConnessione
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = _sqlQuery
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
End Class
End Namespace
