Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Query.Application
Imports CALRIRIA.DATABASE.Mapping.DATI.MAG
Namespace Query.DATI.MAG
''' <summary>
''' Builds SQL text for the table MAG_ARTICOLI_STORIAPREZZI_VENDITA. Reads go through
''' Dbbind.PopolaDATI. Each write method opens its own SqlConnection from StringaDati, runs one
''' statement and closes it. Errors caught inside the Try blocks come back in the ByRef error string
''' instead of being thrown.
''' </summary>
Public Class Articoli_StoriaPrezzi_Vendita

    ''' <summary>
    ''' Every filter is optional. A negative id or IdUtente, or a blank text field, leaves that
    ''' condition out, while a value of 0 still filters. Text matching trims and upper-cases both
    ''' the column and the value, so " ab'c " is sent as the literal 'AB''C' and matches a stored
    ''' "ab'c  ".
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_VENDITA, ByVal iOrderBy As String, ByRef iErr As String) As System.Data.DataTable

        Dim strSql As String = "SELECT  id " _
                                    & "    ,CodiceArticolo " _
                                    & " ,DescrizioneArticolo " _
                                    & "  ,         PrezzoVendita " _
                                    & " ,DataIns " _
                                    & " ,IdUtente " _
                                    & " ,Utente " _
                                    & "    FROM MAG_ARTICOLI_STORIAPREZZI_VENDITA " _
                                    & "   WHERE 1=1"
        ' The WHERE 1=1 above lets each optional condition start with AND, whichever subset is
        ' set.
        strSql += IIf(iClasse.id >= 0, " AND id = " & iClasse.id, "")
        ' IIf evaluates both branches, so CodiceArticolo and DescrizioneArticolo are trimmed even
        ' when unused. A Nothing value throws here, outside the Try, instead of filling iErr.
        strSql += IIf(iClasse.CodiceArticolo.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(CodiceArticolo)))='" & iClasse.CodiceArticolo.Trim.ToUpper.Replace("'", "''") & "'", "")
        strSql += IIf(iClasse.DescrizioneArticolo.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(DescrizioneArticolo)))='" & iClasse.DescrizioneArticolo.Trim.ToUpper.Replace("'", "''") & "'", "")
        strSql += IIf(iClasse.IdUtente >= 0, " AND idUtente = " & iClasse.IdUtente, "")
        ' iOrderBy is appended exactly as passed, so it must be a valid SQL ordering such as
        ' "DataIns DESC".
        If Not String.IsNullOrEmpty(iOrderBy) Then strSql += " ORDER BY " & iOrderBy

        Try
            ' An exception raised by PopolaDATI is reduced to its message text, and the result is
            ' Nothing.
            Return Dbbind.PopolaDATI(strSql, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Runs a free-form SELECT in which iCampi and iWhere are pasted in as written, so iWhere must
    ''' hold a condition; an empty one leaves a bare WHERE. For example, iCampi "CodiceArticolo,
    ''' MAX(PrezzoVendita)", iWhere "1=1" and iGroupBy "CodiceArticolo" give the highest price per
    ''' article.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByRef err As String) As System.Data.DataTable

        Dim strsql = " SELECT " & iCampi & " FROM  MAG_ARTICOLI_STORIAPREZZI_VENDITA WHERE " & iWhere
        ' iGroupBy must not be Nothing, because Trim runs before the Try. Pass an empty string for
        ' no grouping.
        If iGroupBy.Trim.Length > 0 Then strsql = strsql & " Group By " & iGroupBy
        Try
            Return Dbbind.PopolaDATI(strsql, err)
        Catch ex As Exception
            err = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Adds one row. Text values have their quotes doubled and are then upper-cased and trimmed
    ''' before storage. id and DataIns are not in the column list, so their values are left to the
    ''' database.
    ''' </summary>
    Public Function InsertNewRow(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_VENDITA, ByRef iErr As String) As Boolean

        Dim strsql As String
        ' The price comes from the current culture's ToString with any comma turned into a dot, so
        ' 12,5 becomes the SQL number 12.5.
        strsql = "INSERT MAG_ARTICOLI_STORIAPREZZI_VENDITA " _
                    & "(CodiceArticolo " _
                    & ",DescrizioneArticolo " _
                    & ",PrezzoVendita " _
                    & ",ModalitaIns " _
                    & ",IdUtente " _
                    & ",Utente " _
                    & " ) " _
                    & "    VALUES( " _
                    & "           '" & iClasse.CodiceArticolo.Replace("'", "''").ToUpper.Trim & "'," _
                    & "           '" & iClasse.DescrizioneArticolo.Replace("'", "''").ToUpper.Trim & "'," _
                    & "           " & iClasse.PrezzoVendita.ToString.Replace(",", ".") & "," _
                    & "           '" & iClasse.ModalitaIns.Replace("'", "''").ToUpper.Trim & "'," _
                    & "           " & iClasse.IdUtente & "," _
                    & "           '" & iClasse.Utente.Replace("'", "''").ToUpper.Trim & "'"

        strsql = strsql & " )"

        Try

            ' Each call creates a fresh connection rather than sharing one between methods.
            Dim conn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim Connessione As New SqlConnection()
            Connessione.ConnectionString = conn
            ''''''''' Controllo Stato Connessione ''''''''''''''''''''''''
            Try
                'Provo ad aprire la connessione se non riesco conessione in errore.
                If Connessione.State = ConnectionState.Closed Then Connessione.Open()
            Catch
                ' A failed Open is reported with this fixed text instead of the exception, and no
                ' statement is run.
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlComm As SqlCommand = Connessione.CreateCommand()
            sqlComm.CommandText = strsql
            sqlComm.Connection = Connessione
            Try
                ' The Finally closes the connection whether or not the INSERT succeeds. An
                ' exception from ExecuteNonQuery then reaches the outer Catch.
                sqlComm.ExecuteNonQuery()
            Finally
                If Connessione.State <> ConnectionState.Closed Then Connessione.Close()
            End Try
            ' controll la connessione e chiuderla
            Return True
        Catch ex As Exception
            ' Unlike GetRecord, iErr here receives the full exception text, including the stack
            ' trace. True above means only that no exception occurred.
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes every row matching the filters set on iClasse, with the same rules as GetRecord:
    ''' negative numbers and blank text are ignored.
    ''' </summary>
    Public Function DeleteRow(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_VENDITA, ByRef iErr As String) As Boolean

        Dim strsql As String

        ' creo la query di cancellazione 

        strsql = " DELETE FROM MAG_ARTICOLI_STORIAPREZZI_VENDITA "

        ' Conditions are collected separately so that the code can tell whether any filter was set
        ' at all.
        Dim Where As String = ""
        Where += IIf(iClasse.id >= 0, " AND ID = " & iClasse.id, "")
        Where += IIf(iClasse.CodiceArticolo.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(CodiceArticolo)))='" & iClasse.CodiceArticolo.Trim.ToUpper.Replace("'", "''") & "'", "")
        Where += IIf(iClasse.DescrizioneArticolo.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(DescrizioneArticolo)))='" & iClasse.DescrizioneArticolo.Trim.ToUpper.Replace("'", "''") & "'", "")
        Where += IIf(iClasse.IdUtente >= 0, " AND idUtente = " & iClasse.IdUtente, "")
        ' Where is empty only when no filter is set. The DELETE then has no WHERE clause and
        ' removes every row of the table.
        If Not String.IsNullOrEmpty(Where) Then strsql += " WHERE 1=1 " & Where

        Try

            Dim conn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim Connessione As New SqlConnection()
            Connessione.ConnectionString = conn
            ''''''''' Controllo Stato Connessione ''''''''''''''''''''''''
            Try
                'Provo ad aprire la connessione se non riesco conessione in errore.
                If Connessione.State = ConnectionState.Closed Then Connessione.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlComm As SqlCommand = Connessione.CreateCommand()
            sqlComm.CommandText = strsql
            sqlComm.Connection = Connessione
            Try
                ' The affected-row count is not checked, so True is returned even when no row
                ' matched.
                sqlComm.ExecuteNonQuery()
            Finally
                If Connessione.State <> ConnectionState.Closed Then Connessione.Close()
            End Try
            ' controll la connessione e chiuderla
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes by id alone. An id that matches no row still returns True.
    ''' </summary>
    Public Function DeleteRow(ByVal iId As Integer, ByRef iErr As String) As Boolean

        Dim strsql As String

        ' creo la query di cancellazione 

        strsql = " DELETE FROM MAG_ARTICOLI_STORIAPREZZI_VENDITA " _
                    & " WHERE Id = " & iId
        Try

            ' The connection handling is the same as in InsertNewRow: a failed Open gives the
            ' fixed message, and Close runs in the Finally.
            Dim conn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim Connessione As New SqlConnection()
            Connessione.ConnectionString = conn
            ''''''''' Controllo Stato Connessione ''''''''''''''''''''''''
            Try
                'Provo ad aprire la connessione se non riesco conessione in errore.
                If Connessione.State = ConnectionState.Closed Then Connessione.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlComm As SqlCommand = Connessione.CreateCommand()
            sqlComm.CommandText = strsql
            sqlComm.Connection = Connessione
            Try
                sqlComm.ExecuteNonQuery()
            Finally
                If Connessione.State <> ConnectionState.Closed Then Connessione.Close()
            End Try
            ' controll la connessione e chiuderla
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function

End Class

''' <summary>
''' Has the same structure as Articoli_StoriaPrezzi_Vendita, over
''' MAG_ARTICOLI_STORIAPREZZI_ACQUISTI, with PrezzoAcquisto in place of PrezzoVendita.
''' </summary>
Public Class Articoli_StoriaPrezzi_Acquisto

    ''' <summary>
    ''' Negative numbers and blank text skip a filter, and text comparison is trimmed and
    ''' case-insensitive, as in the sales GetRecord.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_ACQUISTI, ByVal iOrderBy As String, ByRef iErr As String) As System.Data.DataTable

        Dim strSql As String = "SELECT  id " _
                                    & "    ,CodiceArticolo " _
                                    & " ,DescrizioneArticolo " _
                                    & "  ,         PrezzoAcquisto " _
                                    & " ,DataIns " _
                                    & " ,IdUtente " _
                                    & " ,Utente " _
                                    & "    FROM MAG_ARTICOLI_STORIAPREZZI_ACQUISTI " _
                                    & "   WHERE 1=1"
        strSql += IIf(iClasse.id >= 0, " AND id = " & iClasse.id, "")
        ' As in the sales version, a Nothing text field throws here, before the Try.
        strSql += IIf(iClasse.CodiceArticolo.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(CodiceArticolo)))='" & iClasse.CodiceArticolo.Trim.ToUpper.Replace("'", "''") & "'", "")
        strSql += IIf(iClasse.DescrizioneArticolo.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(DescrizioneArticolo)))='" & iClasse.DescrizioneArticolo.Trim.ToUpper.Replace("'", "''") & "'", "")
        strSql += IIf(iClasse.IdUtente >= 0, " AND idUtente = " & iClasse.IdUtente, "")
        ' The ordering text is appended exactly as passed.
        If Not String.IsNullOrEmpty(iOrderBy) Then strSql += " ORDER BY " & iOrderBy

        Try
            Return Dbbind.PopolaDATI(strSql, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByRef err As String) As System.Data.DataTable

        ' iWhere must not be empty, and iGroupBy must not be Nothing.
        Dim strsql = " SELECT " & iCampi & " FROM  MAG_ARTICOLI_STORIAPREZZI_ACQUISTI WHERE " & iWhere
        If iGroupBy.Trim.Length > 0 Then strsql = strsql & " Group By " & iGroupBy
        Try
            Return Dbbind.PopolaDATI(strsql, err)
        Catch ex As Exception
            err = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Unlike the sales insert, no ModalitaIns column is written. Quotes are doubled, text is
    ''' upper-cased and trimmed, and a comma in the price becomes a dot.
    ''' </summary>
    Public Function InsertNewRow(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_ACQUISTI, ByRef iErr As String) As Boolean

        Dim strsql As String
        strsql = "INSERT MAG_ARTICOLI_STORIAPREZZI_ACQUISTI " _
                    & "(CodiceArticolo " _
                    & ",DescrizioneArticolo " _
                    & ",PrezzoAcquisto " _
                    & ",IdUtente " _
                    & ",Utente " _
                    & " ) " _
                    & "    VALUES( " _
                    & "           '" & iClasse.CodiceArticolo.Replace("'", "''").ToUpper.Trim & "'," _
                    & "           '" & iClasse.DescrizioneArticolo.Replace("'", "''").ToUpper.Trim & "'," _
                    & "           " & iClasse.PrezzoAcquisto.ToString.Replace(",", ".") & "," _
                    & "           " & iClasse.IdUtente & "," _
                    & "           '" & iClasse.Utente.Replace("'", "''").ToUpper.Trim & "'"

        strsql = strsql & " )"

        Try

            Dim conn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim Connessione As New SqlConnection()
            Connessione.ConnectionString = conn
            ''''''''' Controllo Stato Connessione ''''''''''''''''''''''''
            Try
                'Provo ad aprire la connessione se non riesco conessione in errore.
                If Connessione.State = ConnectionState.Closed Then Connessione.Open()
            Catch
                ' Nothing is executed when the connection cannot be opened.
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlComm As SqlCommand = Connessione.CreateCommand()
            sqlComm.CommandText = strsql
            sqlComm.Connection = Connessione
            Try
                ' The Finally closes the connection even when the INSERT throws.
                sqlComm.ExecuteNonQuery()
            Finally
                If Connessione.State <> ConnectionState.Closed Then Connessione.Close()
            End Try
            ' controll la connessione e chiuderla
            Return True
        Catch ex As Exception
            ' iErr gets the full exception text rather than just the message.
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes rows matching the filters set on iClasse, with the same rules as the sales
    ''' DeleteRow.
    ''' </summary>
    Public Function DeleteRow(ByVal iClasse As MAG_ARTICOLI_STORIAPREZZI_ACQUISTI, ByRef iErr As String) As Boolean

        Dim strsql As String

        ' creo la query di cancellazione 

        strsql = " DELETE FROM MAG_ARTICOLI_STORIAPREZZI_ACQUISTI "

        Dim Where As String = ""
        Where += IIf(iClasse.id >= 0, " AND ID = " & iClasse.id, "")
        Where += IIf(iClasse.CodiceArticolo.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(CodiceArticolo)))='" & iClasse.CodiceArticolo.Trim.ToUpper.Replace("'", "''") & "'", "")
        Where += IIf(iClasse.DescrizioneArticolo.Trim.Length > 0, " AND Upper(Ltrim(Rtrim(DescrizioneArticolo)))='" & iClasse.DescrizioneArticolo.Trim.ToUpper.Replace("'", "''") & "'", "")
        Where += IIf(iClasse.IdUtente >= 0, " AND idUtente = " & iClasse.IdUtente, "")
        ' With no filter set there is no WHERE clause, and every row of the table is deleted.
        If Not String.IsNullOrEmpty(Where) Then strsql += " WHERE 1=1 " & Where

        Try

            Dim conn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim Connessione As New SqlConnection()
            Connessione.ConnectionString = conn
            ''''''''' Controllo Stato Connessione ''''''''''''''''''''''''
            Try
                'Provo ad aprire la connessione se non riesco conessione in errore.
                If Connessione.State = ConnectionState.Closed Then Connessione.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlComm As SqlCommand = Connessione.CreateCommand()
            sqlComm.CommandText = strsql
            sqlComm.Connection = Connessione
            Try
                ' True follows even when no row was deleted.
                sqlComm.ExecuteNonQuery()
            Finally
                If Connessione.State <> ConnectionState.Closed Then Connessione.Close()
            End Try
            ' controll la connessione e chiuderla
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Deletes by id alone. True is returned whether or not the row existed.
    ''' </summary>
    Public Function DeleteRow(ByVal iId As Integer, ByRef iErr As String) As Boolean

        Dim strsql As String

        ' creo la query di cancellazione 

        strsql = " DELETE FROM MAG_ARTICOLI_STORIAPREZZI_ACQUISTI " _
                    & " WHERE Id = " & iId
        Try

            Dim conn As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            Dim Connessione As New SqlConnection()
            Connessione.ConnectionString = conn
            ''''''''' Controllo Stato Connessione ''''''''''''''''''''''''
            Try
                'Provo ad aprire la connessione se non riesco conessione in errore.
                If Connessione.State = ConnectionState.Closed Then Connessione.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim sqlComm As SqlCommand = Connessione.CreateCommand()
            sqlComm.CommandText = strsql
            sqlComm.Connection = Connessione
            Try
                ' The connection is closed in the Finally whatever the DELETE does.
                sqlComm.ExecuteNonQuery()
            Finally
                If Connessione.State <> ConnectionState.Closed Then Connessione.Close()
            End Try
            ' controll la connessione e chiuderla
            Return True
        Catch ex As Exception
            iErr = ex.ToString
            Return False
        End Try

    End Function

End Class

End Namespace
