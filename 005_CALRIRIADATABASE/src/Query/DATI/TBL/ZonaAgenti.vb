Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.DATABASE.Mapping.DOCENTI

Namespace Query.DATI.TBL
Public Class ZonaAgenti
    ''' <summary>
    ''' IdSubAgente and CodEditore filter only when above zero, and CodMeccanografico only when not
    ''' blank. iOrderBy is appended verbatim as the ORDER BY list, and a blank value keeps the
    ''' database's own order.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_ZonaAgenti, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable

        Dim sSQL = "SELECT  CodMeccanografico,IdSubAgente,CodEditore" +
        "  FROM ZonaAgenti " +
        " WHERE 1=1"

        sSQL += IIf(iClasse.IdSubAgente > 0, " And IdSubAgente=" & iClasse.IdSubAgente, "")
        sSQL += IIf(iClasse.CodEditore > 0, " And CodEditore=" & iClasse.CodEditore, "")
        ' The school code has its single quotes doubled so it stays one T-SQL string literal. It
        ' must not be Nothing, because Trim runs outside the Try.
        sSQL += IIf(iClasse.CodMeccanografico.Trim.Length > 0, " And CodMeccanografico='" & Replace(iClasse.CodMeccanografico, "'", "''") & "'", "")
        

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
    ''' Same filters as GetRecord, plus the publisher's SIGLA and EDITORE. The inner join on CODED
    ''' drops any zone row whose CodEditore has no match in Editori.
    ''' </summary>
    Public Function GetRecordJoinEditori(ByVal iClasse As Mapping.DATI.TBL.TBL_ZonaAgenti, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable

        Dim sSQL = "SELECT  CodMeccanografico,IdSubAgente,CodEditore,EDITORi.SIGLA,editori.EDITORE" +
        "  FROM ZonaAgenti" & _
        "  inner join Editori on EDITORi.CODED=zonaagenti.CodEditore " & _
        " WHERE 1=1"

        sSQL += IIf(iClasse.IdSubAgente > 0, " And IdSubAgente=" & iClasse.IdSubAgente, "")
        sSQL += IIf(iClasse.CodEditore > 0, " And CodEditore=" & iClasse.CodEditore, "")
        sSQL += IIf(iClasse.CodMeccanografico.Trim.Length > 0, " And CodMeccanografico='" & Replace(iClasse.CodMeccanografico, "'", "''") & "'", "")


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
    ''' Returns each distinct publisher code glued directly to the school code with no separator,
    ''' for example CodEditore 7 and CodMeccanografico ABC1 give 7ABC1. The varchar(10) convert is
    ''' needed because a number cannot be added to a string in T-SQL.
    ''' </summary>
    Public Function GetCodiciMeccanograficiCOncatCodEd(ByVal iidAgente As Integer, ByRef iErr As String) As DataTable
        Dim sSQL = "SELECT  Distinct convert(varchar(10), CodEditore) + CodMeccanografico codiceZonario" +
               "  FROM ZonaAgenti " +
               " Where 1=1"
        ' A value of zero or less drops the agent filter, so every zone row is listed.
        If iidAgente > 0 Then
            sSQL += " AND IdSubAgente =" & iidAgente
        End If
        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Unlike the previous method, the agent filter is always applied, so iidAgente 0 matches only
    ''' rows stored with IdSubAgente 0.
    ''' </summary>
    Public Function GetCodiciMeccanografici(ByVal iidAgente As Integer, ByRef iErr As String) As DataTable
        Dim sSQL = "SELECT  Distinct CodMeccanografico" +
               "  FROM ZonaAgenti " +
               " WHERE IdSubAgente =" & iidAgente

        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Lists the publishers attached to one school code. The quotes are doubled as in GetRecord.
    ''' </summary>
    Public Function GetCodiciEditori(ByVal CodMeccanografico As String, ByRef iErr As String) As DataTable
        Dim sSQL = "SELECT  Distinct CodEditore" +
               "  FROM ZonaAgenti " +
               " WHERE CodMeccanografico ='" & Replace(CodMeccanografico, "'", "''") & "'"

        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try
    End Function

     ''' <summary>
     ''' The constant 0 CodEditore column gives the result the same three columns as GetRecord.
     ''' DISTINCT then collapses rows that differ only by publisher.
     ''' </summary>
     Public Function GetElencoCodMeccanografici_E_SubAgente( ByRef iErr As String) As DataTable
        Dim sSQL = "SELECT  Distinct CodMeccanografico,idSubAgente, 0 CodEditore " +
               "  FROM ZonaAgenti "
        
        Try
            Return Query.Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch exc As Exception
            iErr = exc.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Deletes every zone of one agent on its own connection built from StringaDati, not through
    ''' PopolaDATI. True is returned even when no row matched.
    ''' </summary>
    Public Function _DeleteAll_byIdSubAgente(ByVal IdSubAgente As Integer, ByRef iErr As String) As Boolean

        Dim iSQL As String = " Delete From ZonaAgenti " & _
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
            ' The connection is closed here and on the success path rather than in a Finally, so
            ' both exits must keep their close.
            If iCnDB_.State <> ConnectionState.Closed Then iCnDB_.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Deletes only the rows that match both the agent and the school code, using the same
    ''' connection handling as _DeleteAll_byIdSubAgente.
    ''' </summary>
    Public Function _DeleteAll_byIdSubAgenteCodMeccanografico(ByVal iCodMeccanografico As String, ByVal IdSubAgente As Integer, ByRef iErr As String) As Boolean

        Dim iSQL As String = " Delete From ZonaAgenti " & _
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
    ''' Replaces the whole ZonaAgenti table with the rows of iDT. The TRUNCATE and the bulk copy
    ''' share one transaction, so a failed copy rolls back and leaves the previous rows in place.
    ''' </summary>
    Public Function _InsertMassivoTransazionale(ByRef iDT As DataTable, ByRef Err As String) As Boolean

        Dim connection As New SqlClient.SqlConnection

        Dim iStringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
        connection.ConnectionString = iStringaConnessione
        Try
            If connection.State = ConnectionState.Closed Then
                connection.Open()
            End If
        Catch exception As Exception
            Err = "Attenzione !!!" & _
            vbCrLf & " Non risulta esserci connessione con il Server" & _
            vbCrLf & "Impossibile continuare "
            Return False
        End Try
        Dim tran As SqlClient.SqlTransaction = Nothing
        Try
            tran = connection.BeginTransaction()
            Dim cmd As SqlClient.SqlCommand = connection.CreateCommand
            cmd.Connection = connection
            cmd.Transaction = tran
            Dim iSQL As String = "TRUNCATE  TABLE ZonaAgenti "

            cmd.CommandText = iSQL
            cmd.ExecuteNonQuery()

            ' The transaction is passed to SqlBulkCopy because the connection already has a
            ' pending local transaction. With no ColumnMappings, columns are matched by position,
            ' so iDT must list them in the table's order.
            Dim bulkCopy As New System.Data.SqlClient.SqlBulkCopy(connection, System.Data.SqlClient.SqlBulkCopyOptions.Default, tran)

            With bulkCopy
                ' Set the destination table name
                .DestinationTableName = "ZonaAgenti"
                ' Zero removes the bulk copy time limit, so a large table is not cut off part way.
                .BulkCopyTimeout = 0

                ' Rows are sent in batches of 1000, but every batch stays inside tran and is
                ' committed together by the Commit below.
                .BatchSize = 1000
                Try
                    .WriteToServer(iDT)
                    .Close()
                Catch ex As Exception
                    .Close()
                    Err = ex.Message
                    tran.Rollback()
                    Return False
                End Try
            End With
            tran.Commit()

            Return True


        Catch ex As Exception
            Err = ex.Message
            Try
                ' The rollback is guarded because tran may be Nothing or already finished, and a
                ' second exception must not replace the message already in Err.
                If tran IsNot Nothing Then tran.Rollback()
            Catch ex2 As Exception

            End Try
            Return False
        Finally
            If connection.State <> ConnectionState.Closed Then
                connection.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Empties ZonaAgenti outside any transaction, so the rows cannot be restored once this
    ''' succeeds.
    ''' </summary>
    Public Function _truncate(ByRef iErr As String) As Boolean
        Dim iSQLDeleteAll As String = " truncate  table ZonaAgenti "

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
    ''' <summary>
    ''' Appends every row of ZonaAgenti in one named database to the table of the same name in
    ''' another. Both names are fully qualified, so the connection's default database does not pick
    ''' the source or target. SELECT * needs matching columns in matching order. Existing target
    ''' rows are kept, so a second run adds the rows again.
    ''' </summary>
    Public Function InsertFrom2022(ByRef Err As String) As Boolean
         

        Dim iSQL As String = "INSERT INTO dbObtaFen_2023.dbo.ZonaAgenti " & vbCrLf & _
            " SELECT * FROM dbObtaFen_2022.dbo.ZonaAgenti"

        Dim iCnDB_ As New SqlClient.SqlConnection
        Try

            Dim iStringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            iCnDB_.ConnectionString = iStringaConnessione
            Try
                If iCnDB_.State = ConnectionState.Closed Then
                    iCnDB_.Open()
                End If
            Catch exception As Exception
                Err = "Attenzione !!!" & _
                vbCrLf & " Non risulta esserci connessione con il Server" & _
                vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim iCmd As SqlClient.SqlCommand = iCnDB_.CreateCommand
            iCmd.CommandText = iSQL
            iCmd.Connection = iCnDB_
            iCmd.ExecuteNonQuery()
            If iCnDB_.State = ConnectionState.Open Then
                iCnDB_.Close()
            End If
            Return True
        Catch ex As Exception
            If iCnDB_.State <> ConnectionState.Closed Then iCnDB_.Close()
            Err = ex.ToString
            Return False
        End Try

    End Function
End Class
End Namespace
