' Builds T-SQL text for reservation rows and order headers and runs it against the data database.
' Each read method starts from a SELECT ending in "WHERE 1=1", adds an "And" clause for each
' filter the caller filled in, checks the caller's ordering text against a pattern, and passes the
' finished text to Application.Dbbind.PopolaDATI, which returns a DataTable. Each write method
' opens its own SqlConnection from PublicVariabili.Connessione._StringheDiConnessione.StringaDati,
' runs one or two commands, and closes it again. Failures come back through the ByRef iErr string,
' with Nothing or False as the return value, instead of as exceptions. Each class keeps its own
' copy of the ordering check.
Namespace Query.DATI.TBL

Public Class Prenotazioni_Righe

    ''' <summary>
    ''' Splits the ordering text on commas and accepts it only when every term matches the pattern.
    ''' For example, "[Data Ordine] DESC, CodISBN" passes and "CodISBN; x" fails on the semicolon. A
    ''' comma inside brackets, as in "[a,b]", also splits the term and makes it fail. An empty term
    ''' fails, so "CodISBN," is rejected.
    ''' </summary>
    Private Shared Function OrderByValido(iOrderBy As String) As Boolean
        For Each cTermine As String In iOrderBy.Split(","c)
            ' A term is either a dotted chain of parts, each a bracketed name or a name starting
            ' with a letter or underscore, or a plain column number such as "2". It may be
            ' followed by ASC or DESC in any letter case, and spaces are allowed around it.
            If Not System.Text.RegularExpressions.Regex.IsMatch(cTermine, "^\s*((\[[^\]]+\]|[\p{L}_]\w*)(\.(\[[^\]]+\]|[\p{L}_]\w*))*|[0-9]+)(\s+(ASC|DESC))?\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then Return False
        Next
        Return True
    End Function

#Region "TBL_PRENOTAZIONI_RIGHE"

    ''' <summary>
    ''' Estare in tutto o in parte i dati della dabbase della tabella corrente
    ''' </summary>
    ''' <param name="iClasse">E' la classe che contiene i parametri, se un paramero è vuoto nella query non verata presente</param>
    ''' <param name="iOrderBy">Ordine di estrazione</param>
    ''' <param name="iErr">Notifica dell'eventuale errore</param>
    Public Function GetRecord(iClasse As Mapping.DATI.TBL.TBL_PRENOTAZIONI_RIGHE, iOrderBy As String, ByRef iErr As String) As DataTable

        ' The base text ends in "WHERE 1=1" so each optional filter can add " And ..." without
        ' tracking whether it is the first condition.
        Dim cQuery As String = " SELECT [CodPrenotazione],[IdRiga],[CodISBN],[Qta],[Prezzo],[Fkstato] " + vbCrLf +
                               "       ,[DataPrenotazione],[DataOrdine],[DataRicevuto],[DataConsegna] " + vbCrLf +
                               "       ,[Note],[IDUtenteIns],[Datains],[DataMod],[IDUtenteMod] " + vbCrLf +
                               "   FROM [TBL_PRENOTAZIONE_RIGHE] " + vbCrLf +
                               " WHERE 1=1"

        ' A filter is added only when its field is set. An empty or Nothing code, an IdRiga of
        ' zero or less, or an empty ISBN adds no condition, so an all-empty iClasse returns the
        ' whole table. Single quotes are doubled so the value stays inside its literal: O'Neil
        ' becomes 'O''Neil'.
        cQuery += IIf(Not String.IsNullOrEmpty(iClasse.CodPrenotazione), " And CodPrenotazione='" + Replace(iClasse.CodPrenotazione, "'", "''") + "'", "")
        cQuery += IIf(iClasse.IdRiga > 0, " And IdRiga=" & iClasse.IdRiga, "")
        cQuery += IIf(Not String.IsNullOrEmpty(iClasse.CodISBN), " And CodISBN='" + Replace(iClasse.CodISBN, "'", "''") + "'", "")

        ' iOrderBy must not be Nothing, because Trim is called on it before the Try is reached.
        ' Blank or spaces-only text adds no ORDER BY clause.
        If iOrderBy.Trim.Length > 0 Then
            ' When the ordering text is rejected, the query is never sent: the method returns
            ' Nothing with the rejected text in iErr.
            If Not OrderByValido(iOrderBy) Then
                iErr = "Ordinamento non valido: " + iOrderBy
                Return Nothing
            End If
            cQuery += " Order By " + iOrderBy
        End If

        ' PopolaDATI receives iErr as well. Anything it throws is reduced to the exception message
        ' and returned as Nothing.
        Try
            Return Application.Dbbind.PopolaDATI(cQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Estare in tutto o in parte i dati della dabbase della tabella corrente
    ''' </summary>
    ''' <param name="iClasse">E' la classe che contiene i parametri, se un paramero è vuoto nella query non verata presente</param>
    ''' <param name="iOrderBy">Ordine di estrazione</param>
    ''' <param name="iErr">Notifica dell'eventuale errore</param>
    Public Function GetRecordViewPrenotazioni(iClasse As Mapping.DATI.TBL.TBL_PRENOTAZIONI_RIGHE, iOrderBy As String, ByRef iErr As String) As DataTable

        ' Adds the author and the DEPAR column, exposed as Titolo, from Libri and the Disciplina
        ' from Adozioni, both matched on ISBN. CodISBN is qualified with the table name because
        ' both joined sources have that column. DISTINCT merges rows that the Adozioni join
        ' repeats with the same values. A row appears once for each different Disciplina, and a
        ' row whose ISBN is missing from Libri or Adozioni is left out.
        Dim cQuery As String = " SELECT distinct  [CodPrenotazione],[IdRiga],TBL_PRENOTAZIONE_RIGHE.[CodISBN],[Qta],[Prezzo],[Fkstato] " + vbCrLf +
                               "       ,[DataPrenotazione],[DataOrdine],[DataRicevuto],[DataConsegna] " + vbCrLf +
                               "       ,[Note],[IDUtenteIns],[Datains],[DataMod],[IDUtenteMod] " + vbCrLf +
                               "       ,Tlibri.AUTORE, Tlibri.DEPAR Titolo,Adozioni.Disciplina" + vbCrLf +
                               "   FROM [TBL_PRENOTAZIONE_RIGHE] " + vbCrLf +
                               "   INNER JOIN (select autore,depar,CodISBN from  Libri) Tlibri ON TBL_PRENOTAZIONE_RIGHE.CodISBN=Tlibri.CodISBN" + vbCrLf +
                               "   inner join Adozioni on Adozioni.CodISBN=TBL_PRENOTAZIONE_RIGHE.CodISBN" + vbCrLf +
                               " WHERE 1=1" + vbCrLf

        cQuery += IIf(Not String.IsNullOrEmpty(iClasse.CodPrenotazione), " And CodPrenotazione='" + Replace(iClasse.CodPrenotazione, "'", "''") + "'", "")
        cQuery += IIf(iClasse.IdRiga > 0, " And IdRiga=" & iClasse.IdRiga, "")
        ' The table prefix is needed here for the same reason as in the SELECT: CodISBN exists in
        ' more than one joined source.
        cQuery += IIf(Not String.IsNullOrEmpty(iClasse.CodISBN), " And TBL_PRENOTAZIONE_RIGHE.CodISBN='" + Replace(iClasse.CodISBN, "'", "''") + "'", "")

        If iOrderBy.Trim.Length > 0 Then
            If Not OrderByValido(iOrderBy) Then
                iErr = "Ordinamento non valido: " + iOrderBy
                Return Nothing
            End If
            ' Ordering terms that name CodISBN need a prefix, such as
            ' TBL_PRENOTAZIONE_RIGHE.CodISBN; the pattern accepts dotted names.
            cQuery += " Order By " + iOrderBy
        End If

        Try
            Return Application.Dbbind.PopolaDATI(cQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Inserimento del record corrente nella tabella, necessario che abbia oltre il primary key, anche i campi che può valorizzare quanto classe companion
    ''' </summary>
    ''' <param name="iClasse">Necessario che oltre il primary key abbia anche gli altri campi obligatori valorizzati </param>
    ''' <param name="iErr">Notifica dell'eventuale errore</param>
    Public Function _Insert(ByVal iClasse As Mapping.DATI.TBL.TBL_PRENOTAZIONI_RIGHE, ByRef iErr As String) As Boolean

        ' The line number is not taken from iClasse.IdRiga. A subquery computes the highest IdRiga
        ' for the same CodPrenotazione plus one: with rows 1, 2 and 3 the new row gets 4, and the
        ' first row of a reservation gets 0+1 = 1. Prezzo has any comma turned into a dot, so a
        ' price that the current culture renders as 12,50 reaches SQL as 12.50.
        Dim cQuery As String = " INSERT INTO [dbo].[TBL_PRENOTAZIONE_RIGHE] " + vbCrLf +
                               "            ([CodPrenotazione] " + vbCrLf +
                               "            ,[IdRiga]           " + vbCrLf +
                               "            ,[CodISBN]			 " + vbCrLf +
                               "            ,[Qta]				 " + vbCrLf +
                               "            ,[Prezzo]			 " + vbCrLf +
                               "            ,[Fkstato]			 " + vbCrLf +
                               "            ,[DataPrenotazione] " + vbCrLf +
                               "            ,[DataOrdine]		 " + vbCrLf +
                               "            ,[DataRicevuto]	 " + vbCrLf +
                               "            ,[DataConsegna]	 " + vbCrLf +
                               "            ,[Note]			 " + vbCrLf +
                               "            ,[IDUtenteIns]		 " + vbCrLf +
                               "            ,[Datains]			 " + vbCrLf +
                               "            ,[DataMod]			 " + vbCrLf +
                               "            ,[IDUtenteMod])	 " + vbCrLf +
                               "      VALUES " + vbCrLf +
                               " ( " + vbCrLf +
                               "'" + Replace(iClasse.CodPrenotazione, "'", "''") + "'" + vbCrLf +
                               ",(Select isnull(max(idRiga),0) + 1 From  TBL_PRENOTAZIONE_RIGHE Where CodPrenotazione='" + Replace(iClasse.CodPrenotazione, "'", "''") + "')" + vbCrLf +
                               ",'" + Replace(iClasse.CodISBN, "'", "''") + "'" + vbCrLf +
                               "," & iClasse.Qta & vbCrLf +
                               "," + iClasse.Prezzo.ToString.Replace(",", ".") + vbCrLf +
                               "," & iClasse.FkStato & vbCrLf

        ' A year before 2000 is treated as "no date", which covers an unset DateTime (year 1), and
        ' writes NULL. Any other date is written as a day/month/year hours:minutes literal, so
        ' seconds are dropped.
        If iClasse.DataPrenotazione.Year < 2000 Then
            cQuery += ",NULL" + vbCrLf
        Else
            cQuery += ",'" + iClasse.DataPrenotazione.ToString("dd/MM/yyyy HH:mm") + "'" + vbCrLf
        End If

        If iClasse.DataOrdine.Year < 2000 Then
            cQuery += ",NULL" + vbCrLf
        Else
            cQuery += ",'" + iClasse.DataOrdine.ToString("dd/MM/yyyy HH:mm") + "'" + vbCrLf
        End If

        If iClasse.DataRicevuto.Year < 2000 Then
            cQuery += ",NULL" + vbCrLf
        Else
            cQuery += ",'" + iClasse.DataRicevuto.ToString("dd/MM/yyyy HH:mm") + "'" + vbCrLf
        End If

        If iClasse.DataConsegna.Year < 2000 Then
            cQuery += ",NULL" + vbCrLf
        Else
            cQuery += ",'" + iClasse.DataConsegna.ToString("dd/MM/yyyy HH:mm") + "'" + vbCrLf
        End If

        ' Datains and DataMod both take the server's getdate(), while both user IDs come from
        ' iClasse.
        cQuery += ",'" + Replace(iClasse.Note, "'", "''") + "'" + vbCrLf +
                  "," & iClasse.IDUtenteIns & vbCrLf +
                  ",getdate()" + vbCrLf +
                  ",getdate()" + vbCrLf +
                  "," & iClasse.IDUtenteMod & vbCrLf +
                  ")"
        ' A new connection is used for each call. A failure to open gives a fixed "no connection"
        ' message. Any later failure puts the full ex.ToString, including the stack trace, into
        ' iErr. The connection is closed on both the success path and the error path.
        Dim cSQLCn As New SqlClient.SqlConnection
        Try
            Dim cConStringDB As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            cSQLCn.ConnectionString = cConStringDB
            Try
                ' A freshly created connection is always closed here, so this opens it every time.
                If cSQLCn.State = ConnectionState.Closed Then cSQLCn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" + vbCrLf +
                       " Non risulta esserci connessione con il Server" + vbCrLf +
                       "Impossibile continuare "
                Return False
            End Try
            Dim cSQLCmd As SqlClient.SqlCommand = cSQLCn.CreateCommand
            cSQLCmd.CommandText = cQuery
            cSQLCmd.Connection = cSQLCn
            ' The affected-row count is not read; success means only that no exception was raised.
            cSQLCmd.ExecuteNonQuery()
            If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
            Return True
        Catch ex As Exception
            If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Aggiornamento del record corrente nella tabella tramite tutti le chiavi primary key
    ''' </summary>
    ''' <param name="iClasse">Necessario che oltre il primary key abbia anche gli altri campi obligatori valorizzati </param>
    ''' <param name="iErr">Notifica dell'eventuale errore</param>
    Public Function _UpdateStato(ByVal iClasse As Mapping.DATI.TBL.TBL_PRENOTAZIONI_RIGHE, ByRef iErr As String) As Boolean

        ' Fkstato, DataMod (server time) and IDUtenteMod are always written. The date columns are
        ' handled differently: DataOrdine is cleared to NULL when unset, whereas DataRicevuto and
        ' DataConsegna keep their stored value when unset.
        Dim cQuery As String = " UPDATE [TBL_PRENOTAZIONE_RIGHE] " + vbCrLf +
                               "    SET [Fkstato]=" & iClasse.FkStato & vbCrLf +
                               "       ,[DataMod]= getdate() " + vbCrLf +
                               "       ,[IDUtenteMod]=" & iClasse.IDUtenteMod & vbCrLf

        ' Any DataOrdine before 2000, including an unset one, overwrites the stored order date
        ' with NULL.
        If iClasse.DataOrdine.Year < 2000 Then
            cQuery += ",DataOrdine=NULL" + vbCrLf
        Else
            cQuery += ",DataOrdine='" + iClasse.DataOrdine.ToString("dd/MM/yyyy HH:mm") + "'" + vbCrLf
        End If

        ' Comparing with Nothing tests for the DateTime default, which the year check already
        ' covers. The empty Then branch leaves the column out of the SET list, so an existing
        ' received date survives an update that carries no date.
        If iClasse.DataRicevuto = Nothing OrElse iClasse.DataRicevuto.Year < 2000 Then
        Else
            cQuery += ",DataRicevuto='" + iClasse.DataRicevuto.ToString("dd/MM/yyyy HH:mm") + "'" + vbCrLf
        End If

        ' Same rule for the delivery date: it is written only when its year is 2000 or later.
        If iClasse.DataConsegna = Nothing OrElse iClasse.DataConsegna.Year < 2000 Then
        Else
            cQuery += ",DataConsegna='" + iClasse.DataConsegna.ToString("dd/MM/yyyy HH:mm") + "'" + vbCrLf
        End If

        ' Both key parts are required to pick out the row. A key that matches no row still returns
        ' True, because the row count is not checked.
        cQuery += "  where CodPrenotazione='" + Replace(iClasse.CodPrenotazione, "'", "''") + "'" + vbCrLf +
                  "    And IdRiga=" & iClasse.IdRiga

        Dim cSQLCn As New SqlClient.SqlConnection
        Try
            Dim cConStringDB As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            cSQLCn.ConnectionString = cConStringDB
            Try
                If cSQLCn.State = ConnectionState.Closed Then cSQLCn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" + vbCrLf +
                       " Non risulta esserci connessione con il Server" + vbCrLf +
                       "Impossibile continuare "
                Return False
            End Try
            Dim cSQLCmd As SqlClient.SqlCommand = cSQLCn.CreateCommand
            cSQLCmd.CommandText = cQuery
            cSQLCmd.Connection = cSQLCn
            cSQLCmd.ExecuteNonQuery()
            If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
            Return True
        Catch ex As Exception
            If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Cancellzione del record, dalla tabella corrente.
    ''' </summary>
    ''' <param name="iErr">Notifica dell'eventuale errore</param>
    Public Function _CancellaByCodicePrenotazione(ByVal iCodicePrenotazione As String, ByRef iErr As String) As Boolean

        ' Removes every row of the reservation. The code is trimmed first, so " P1 " matches 'P1'.
        ' A Nothing code fails on Trim before the Try is reached, and a code with no rows still
        ' returns True.
        Dim cQuery As String = " delete from  [TBL_PRENOTAZIONE_RIGHE] " + vbCrLf +
                               "    Where CodPrenotazione='" + Replace(iCodicePrenotazione.Trim, "'", "''") + "'"
        Dim cSQLCn As New SqlClient.SqlConnection
        Try
            Dim cConStringDB As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            cSQLCn.ConnectionString = cConStringDB
            Try
                If cSQLCn.State = ConnectionState.Closed Then cSQLCn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" + vbCrLf +
                       " Non risulta esserci connessione con il Server" + vbCrLf +
                       "Impossibile continuare "
                Return False
            End Try
            Dim cSQLCmd As SqlClient.SqlCommand = cSQLCn.CreateCommand
            cSQLCmd.CommandText = cQuery
            cSQLCmd.Connection = cSQLCn
            cSQLCmd.ExecuteNonQuery()
            If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
            Return True
        Catch ex As Exception
            If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function

#End Region

End Class

''' <summary>
''' Reads, inserts and deletes order headers. The delete path finds the order through a reservation
''' code and also removes the order's rows.
''' </summary>
Public Class Ordini_Testa

    Private Shared Function OrderByValido(iOrderBy As String) As Boolean
        For Each cTermine As String In iOrderBy.Split(","c)
            If Not System.Text.RegularExpressions.Regex.IsMatch(cTermine, "^\s*((\[[^\]]+\]|[\p{L}_]\w*)(\.(\[[^\]]+\]|[\p{L}_]\w*))*|[0-9]+)(\s+(ASC|DESC))?\s*$", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then Return False
        Next
        Return True
    End Function

#Region "TBL_ORDINI_TESTA"


    ''' <summary>
    ''' Estare in tutto o in parte i dati della dabbase della tabella corrente
    ''' </summary>
    ''' <param name="iClasse">E' la classe che contiene i parametri, se un paramero è vuoto nella query non verata presente</param>
    ''' <param name="iOrderBy">Ordine di estrazione</param>
    ''' <param name="iErr">Notifica dell'eventuale errore</param>
    Public Function GetRecord(iClasse As Mapping.DATI.TBL.TBL_ORDINI_TESTA, iOrderBy As String, ByRef iErr As String) As DataTable

        ' The pieces are joined without line breaks, so each one starts or ends with a space to
        ' keep SQL tokens apart.
        Dim cQuery As String = "SELECT [CodOrdine],[FkStato],[Note]" +
                               "      ,[IDUtenteIns],[Datains],[DataMod],[IDUtenteMod] " +
                               "   FROM TBL_ORDINI_TESTA " +
                               " WHERE 1=1"
        ' CodOrdine is the only filter; an empty or Nothing value returns every header.
        cQuery += IIf(Not String.IsNullOrEmpty(iClasse.CodOrdine), " And CodOrdine='" + Replace(iClasse.CodOrdine, "'", "''") + "'", "")


        If iOrderBy.Trim.Length > 0 Then
            If Not OrderByValido(iOrderBy) Then
                iErr = "Ordinamento non valido: " + iOrderBy
                Return Nothing
            End If
            cQuery += " Order By " + iOrderBy
        End If

        Try
            Return Application.Dbbind.PopolaDATI(cQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Estare in tutto o in parte i dati della dabbase della tabella corrente
    ''' </summary>
    ''' <param name="iClasse">E' la classe che contiene i parametri, se un paramero è vuoto nella query non verata presente</param>
    ''' <param name="iOrderBy">Ordine di estrazione</param>
    ''' <param name="iErr">Notifica dell'eventuale errore</param>
    Public Function GetRecordViewOrdini(iClasse As Mapping.DATI.TBL.TBL_ORDINI_TESTA, iOrderBy As String, ByRef iErr As String) As DataTable

        ' Links each order to the reservation headers whose CodPrenotazione appears among that
        ' order's rows in TBL_ORDINI_RIGHE. It then takes the state description from DIZ_STATI,
        ' limited to group 'PRENOTAZIONI' and matched on the reservation's FkStato, and the
        ' teacher's DENOMINAZIONE matched on the reservation's fiscal code. An order tied to
        ' several reservations returns one row per reservation, because there is no DISTINCT.
        ' Because all joins are inner, an order with no rows, or a reservation without a matching
        ' state or teacher, is left out. The "stato" column is the reservation's state, not the
        ' order header's FkStato.
        Dim cQuery As String = "SELECT [CodOrdine],TBL_ORDINI_TESTA.[FkStato],TBL_ORDINI_TESTA.[Note]" + vbCrLf +
                               "      ,TBL_ORDINI_TESTA.[IDUtenteIns],TBL_ORDINI_TESTA.[Datains],TBL_ORDINI_TESTA.[DataMod],TBL_ORDINI_TESTA.[IDUtenteMod]  " + vbCrLf +
                               "      ,TSTATI.Descrizione stato,TDOC.Denominazione Cliente" + vbCrLf +
                               "  FROM TBL_ORDINI_TESTA " + vbCrLf +
                               "  inner join TBL_PRENOTAZIONI_TESTA on TBL_PRENOTAZIONI_TESTA.CodPrenotazione in (select CodPrenotazione from TBL_ORDINI_RIGHE where TBL_ORDINI_RIGHE.CodOrdine=TBL_ORDINI_TESTA.CodOrdine)" + vbCrLf +
                               "  inner join (select * from DIZ_STATI where Gruppo='PRENOTAZIONI') TSTATI on TSTATI.id=TBL_PRENOTAZIONI_TESTA.FkStato" + vbCrLf +
                               "  INNER JOIN (SELECT DENOMINAZIONE ,CodFis FROM Tbl_Docente ) TDOC ON TDOC.CodFis=TBL_PRENOTAZIONI_TESTA.CodFisDocente" + vbCrLf +
                               " WHERE 1=1" + vbCrLf
        cQuery += IIf(Not String.IsNullOrEmpty(iClasse.CodOrdine), " And CodOrdine='" + Replace(iClasse.CodOrdine, "'", "''") + "'", "")


        If iOrderBy.Trim.Length > 0 Then
            If Not OrderByValido(iOrderBy) Then
                iErr = "Ordinamento non valido: " + iOrderBy
                Return Nothing
            End If
            cQuery += " Order By " + iOrderBy
        End If

        Try
            Return Application.Dbbind.PopolaDATI(cQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Inserimento del record corrente nella tabella, necessario che abbia oltre il primary key, anche i campi che può valorizzare quanto classe companion
    ''' </summary>
    ''' <param name="iClasse">Necessario che oltre il primary key abbia anche gli altri campi obligatori valorizzati </param>
    ''' <param name="iErr">Notifica dell'eventuale errore</param>
    Public Function _Insert(ByVal iClasse As Mapping.DATI.TBL.TBL_ORDINI_TESTA, ByRef iErr As String) As Boolean

        ' Unlike reservation rows, the order code is not generated here and must already be set in
        ' iClasse.CodOrdine. Datains and DataMod both take the server's getdate().
        Dim cQuery As String = " INSERT INTO [dbo].[TBL_ORDINI_TESTA] " + vbCrLf +
                               "            ([CodOrdine] " + vbCrLf +
                               "            ,[FkStato] " + vbCrLf +
                               "            ,[Note] " + vbCrLf +
                               "            ,[IDUtenteIns] " + vbCrLf +
                               "            ,[Datains] " + vbCrLf +
                               "            ,[DataMod] " + vbCrLf +
                               "            ,[IDUtenteMod]) " + vbCrLf +
                               " VALUES " + vbCrLf +
                               " ( " + vbCrLf +
                               "'" + Replace(iClasse.CodOrdine, "'", "''") + "'" + vbCrLf +
                               "," & iClasse.FkStato & vbCrLf +
                               ",'" + Replace(iClasse.Note, "'", "''") + "'" + vbCrLf +
                               "," & iClasse.IDUtenteIns & vbCrLf +
                               ",getdate()" + vbCrLf +
                               ",getdate()" + vbCrLf +
                               "," & iClasse.IDUtenteMod & vbCrLf +
                               ")"
        Dim cSQLCn As New SqlClient.SqlConnection
        Try
            Dim cConStringDB As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            cSQLCn.ConnectionString = cConStringDB
            Try
                If cSQLCn.State = ConnectionState.Closed Then cSQLCn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" + vbCrLf +
                       " Non risulta esserci connessione con il Server" + vbCrLf +
                       "Impossibile continuare "
                Return False
            End Try
            Dim cSQLCmd As SqlClient.SqlCommand = cSQLCn.CreateCommand
            cSQLCmd.CommandText = cQuery
            cSQLCmd.Connection = cSQLCn
            cSQLCmd.ExecuteNonQuery()
            If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
            Return True
        Catch ex As Exception
            If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Cancellzione del record, dalla tabella corrente.
    ''' </summary>
    ''' <param name="iErr">Notifica dell'eventuale errore</param>
    Public Function _CancellaDaPrenotazione(ByVal iCodicePrenotazione As String, ByRef iErr As String) As Boolean

        ' The order code is looked up from the reservation code through the mapping class, passing
        ' "" as its second argument. This lookup runs before the emptiness guard below.
        Dim cOrdineRighe As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ORDINI_RIGHE
        Dim cCodiceOrdine As String = cOrdineRighe._GetCodiceOrdineDaPrenotazione(iCodicePrenotazione, "", iErr)
        ' Only an empty or Nothing reservation code skips the database and returns False.
        If Not String.IsNullOrEmpty(iCodicePrenotazione) Then
            ' The header and its rows are deleted by the looked-up order code, header first, on
            ' one connection.
            Dim cQuery As String = "Delete             From [dbo].[TBL_ORDINI_TESTA] " + vbCrLf +
                                   "           Where [CodOrdine]='" + Replace(cCodiceOrdine, "'", "''") + "'"
            Dim cQueryRigy As String = "Delete             From [dbo].[TBL_ORDINI_RIGHE] " + vbCrLf +
                                       "           Where [CodOrdine]='" + Replace(cCodiceOrdine, "'", "''") + "'"
            Dim cSQLCn As New SqlClient.SqlConnection
            Try
                Dim cConStringDB As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                cSQLCn.ConnectionString = cConStringDB
                Try
                    If cSQLCn.State = ConnectionState.Closed Then cSQLCn.Open()
                Catch ex As Exception
                    iErr = "Attenzione !!!" + vbCrLf +
                           " Non risulta esserci connessione con il Server" + vbCrLf +
                           "Impossibile continuare "
                    Return False
                End Try
                Dim cSQLCmd As SqlClient.SqlCommand = cSQLCn.CreateCommand
                cSQLCmd.CommandText = cQuery
                cSQLCmd.Connection = cSQLCn
                cSQLCmd.ExecuteNonQuery()
                ' The same command object is reused with the row-delete text. Each statement takes
                ' effect on its own, so if the row delete fails, the header delete has already
                ' been applied and False is returned with the exception text.
                cSQLCmd.CommandText = cQueryRigy
                cSQLCmd.ExecuteNonQuery()
                If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
                Return True
            Catch ex As Exception
                If cSQLCn.State <> ConnectionState.Closed Then cSQLCn.Close()
                iErr = ex.ToString
                Return False
            End Try
        Else
            ' The return value is False here, and this method does not write a message to iErr.
            Return False
        End If
    End Function

#End Region

End Class

End Namespace
