Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL

    ''' <summary>
    ''' Data access for TBL_ORDINI_RIGHE, the order lines made from the booked lines
    ''' (TBL_PRENOTAZIONE_RIGHE) of one distributor or promoter (TBL_RaggDistrProm, by the book's
    ''' publisher). Failures come back through iErr with Nothing or False.
    ''' </summary>
    Public Class Ordini_Righe

        Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_ORDINI_RIGHE, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim sSQL As String = "SELECT CodOrdine, CodPrenotazione, IdRiga, CodISBN, QtaOrd, QtaRic, Prezzo, FkStato, DataOrdine, DataRicevuto, DataConsegna, Note," &
                                 " DisPro, Coded, CodAgenziaAlnerel, IDUtenteIns, Datains, DataMod, IDUtenteMod, isStampato, DataStampa FROM TBL_ORDINI_RIGHE WHERE 1=1"
            If Not String.IsNullOrEmpty(iClasse.CodOrdine) Then sSQL &= " AND CodOrdine=@CodOrdine"
            If Not String.IsNullOrEmpty(iClasse.CodPrenotazione) Then sSQL &= " AND CodPrenotazione=@CodPrenotazione"
            If iClasse.IdRiga > 0 Then sSQL &= " AND IdRiga=@IdRiga"
            If Not String.IsNullOrEmpty(iClasse.CodISBN) Then sSQL &= " AND CodISBN=@CodISBN"
            If iOrderBy.Trim.Length > 0 Then sSQL &= " ORDER BY " & iOrderBy
            Return EseguiComando.Leggi(sSQL, iErr, "@CodOrdine", iClasse.CodOrdine, "@CodPrenotazione", iClasse.CodPrenotazione, "@IdRiga", iClasse.IdRiga, "@CodISBN", iClasse.CodISBN)
        End Function

        ''' <summary>
        ''' One row per order date and state, for the states listed in iWhereFkStati ("0,50"); the key
        ''' "chiave" joins the two.
        ''' </summary>
        Public Function GetElencoDateOrdine(ByVal iOrderBy As String, ByVal iWhereFkStati As String, ByRef iErr As String) As DataTable
            If Not System.Text.RegularExpressions.Regex.IsMatch(iWhereFkStati, "^\s*-?[0-9]+(\s*,\s*-?[0-9]+)*\s*$") Then
                iErr = ""
                Return New DataTable("Generic")
            End If
            Dim sSQL As String = "SELECT DISTINCT CONVERT(varchar(10), R.DataOrdine, 103) + '|' + CONVERT(varchar(10), R.FkStato) AS chiave," &
                                 " CONVERT(varchar(10), R.DataOrdine, 103) AS DataOrdine, R.FkStato, ISNULL(S.Descrizione, '') AS Stato, CONVERT(date, R.DataOrdine) AS Giorno" &
                                 " FROM TBL_ORDINI_RIGHE R LEFT JOIN DIZ_STATI S ON S.id = R.FkStato AND S.Gruppo = 'ORDINI'" &
                                 " WHERE R.DataOrdine IS NOT NULL AND R.FkStato IN (" & iWhereFkStati & ")" &
                                 " ORDER BY " & If(iOrderBy.Trim.Length > 0, iOrderBy, "Giorno")
            Return EseguiComando.Leggi(sSQL, iErr)
        End Function

        Public Function GetCodiceOrdineDaPrenotazione(ByVal iCodicePrenotazione As String, ByVal iOrderBy As String, ByRef iErr As String) As String
            Dim dt As DataTable = EseguiComando.Leggi("SELECT DISTINCT CodOrdine FROM TBL_ORDINI_RIGHE WHERE CodPrenotazione=@CodPrenotazione" &
                                                      If(iOrderBy.Trim.Length > 0, " ORDER BY " & iOrderBy, ""), iErr, "@CodPrenotazione", iCodicePrenotazione)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return ""
            Return dt.Rows(0)("CodOrdine").ToString
        End Function

        ''' <summary>
        ''' Distributors (iDistrProm "D") or promoters ("P") of the zone iZona (the agency's province;
        ''' all zones when empty), each with its name from AgenzieAlnerel and the booked lines of the
        ''' books of its publishers (TBL_RaggDistrProm by CODED): only those not ordered yet, or those
        ''' ordered on iDataOrdine (dd/MM/yyyy) whose order line is in state iFkStato.
        ''' </summary>
        Public Function GetRecordViewOrdini_DistrProm(ByVal iDistrProm As String, ByVal SoloNonOrdinati As Boolean, ByVal iZona As String, ByVal iDataOrdine As String, ByVal iFkStato As Int32, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim sSQL As String = "SELECT D.CODICE, ISNULL(A.RagSoc, '') AS RagSoc, D.DISPRO, COUNT(*) AS Righe, SUM(P.Qta) AS Qta, SUM(P.Qta * P.Prezzo) AS Euro" &
                                 " FROM TBL_PRENOTAZIONE_RIGHE P INNER JOIN Libri L ON L.CodISBN = P.CodISBN" &
                                 " INNER JOIN (SELECT DISTINCT DISPRO, CODED, CODICE FROM TBL_RaggDistrProm WHERE DISPRO = @DisPro AND (@Zona = '' OR ZONA = @Zona)) D ON D.CODED = L.CODED" &
                                 " LEFT JOIN AgenzieAlnerel A ON A.Codice = CONVERT(varchar(20), D.CODICE) WHERE 1=1"
            If SoloNonOrdinati Then
                sSQL &= " AND P.DataOrdine IS NULL"
            ElseIf iDataOrdine.Trim.Length > 0 Then
                sSQL &= " AND EXISTS (SELECT 1 FROM TBL_ORDINI_RIGHE O WHERE O.CodPrenotazione = P.CodPrenotazione AND O.CodISBN = P.CodISBN" &
                        " AND CONVERT(varchar(10), O.DataOrdine, 103) = @DataOrdine AND O.FkStato = @FkStato)"
            End If
            sSQL &= " GROUP BY D.CODICE, A.RagSoc, D.DISPRO ORDER BY " & If(iOrderBy.Trim.Length > 0, iOrderBy, "RagSoc, D.CODICE")
            Return EseguiComando.Leggi(sSQL, iErr, "@DisPro", iDistrProm, "@Zona", If(iZona, "").Trim, "@DataOrdine", iDataOrdine.Trim, "@FkStato", iFkStato)
        End Function

        ''' <summary>
        ''' The booked lines whose book's publisher belongs to the distributor or promoter iCodiceDistributore
        ''' in the agency's zone (InfoAzienda.Azienda.Provincia, the zone the orders list passes to
        ''' GetRecordViewOrdini_DistrProm; all zones when empty), with the book's title, author, publisher
        ''' and price (Euro) and the order each went into.
        ''' </summary>
        Public Function GetRecordViewOrdiniLibri_DaCodiceDistributore(ByVal iCodiceDistributore As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim sSQL As String = "SELECT P.CodPrenotazione, P.IdRiga, P.CodISBN, L.DEPAR AS Titolo, L.AUTORE AS Autore, ISNULL(E.EDITORE, '') AS Editore, L.EURO AS Euro," &
                                 " P.Qta, P.Prezzo, P.Fkstato, P.DataPrenotazione, P.DataOrdine," &
                                 " (SELECT MAX(O.CodOrdine) FROM TBL_ORDINI_RIGHE O WHERE O.CodPrenotazione = P.CodPrenotazione AND O.CodISBN = P.CodISBN) AS CodOrdine" &
                                 " FROM TBL_PRENOTAZIONE_RIGHE P INNER JOIN Libri L ON L.CodISBN = P.CodISBN LEFT JOIN Editori E ON E.CODED = L.CODED" &
                                 " WHERE EXISTS (SELECT 1 FROM TBL_RaggDistrProm D WHERE D.CODED = L.CODED AND D.CODICE = @Codice AND (@Zona = '' OR D.ZONA = @Zona))" &
                                 " ORDER BY " & If(iOrderBy.Trim.Length > 0, iOrderBy, "P.CodPrenotazione, P.IdRiga")
            Return EseguiComando.Leggi(sSQL, iErr, "@Codice", CInt(Val(iCodiceDistributore)), "@Zona", If(CALRIRIA.STRUTTURE.InfoAzienda.Azienda.Provincia, "").Trim)
        End Function

        Public Function _Insert(ByVal iClasse As Mapping.DATI.TBL.TBL_ORDINI_RIGHE, ByRef iErr As String) As Boolean
            Return EseguiComando.Scrivi("INSERT INTO TBL_ORDINI_RIGHE (CodOrdine, CodPrenotazione, IdRiga, CodISBN, QtaOrd, QtaRic, Prezzo, FkStato, DataOrdine, DataRicevuto, DataConsegna, Note, IDUtenteIns, Datains, DataMod, IDUtenteMod)" &
                                        " VALUES (@CodOrdine, @CodPrenotazione, @IdRiga, @CodISBN, @QtaOrd, @QtaRic, @Prezzo, @FkStato, @DataOrdine, @DataRicevuto, @DataConsegna, @Note, @IDUtenteIns, getdate(), getdate(), @IDUtenteMod)", iErr,
                                        "@CodOrdine", iClasse.CodOrdine, "@CodPrenotazione", iClasse.CodPrenotazione, "@IdRiga", iClasse.IdRiga, "@CodISBN", iClasse.CodISBN,
                                        "@QtaOrd", iClasse.QtaOrd, "@QtaRic", iClasse.QtaRic, "@Prezzo", iClasse.Prezzo, "@FkStato", iClasse.FkStato,
                                        "@DataOrdine", Data(iClasse.DataOrdine), "@DataRicevuto", Data(iClasse.DataRicevuto), "@DataConsegna", Data(iClasse.DataConsegna),
                                        "@Note", iClasse.Note, "@IDUtenteIns", iClasse.IDUtenteIns, "@IDUtenteMod", iClasse.IDUtenteMod)
        End Function

        ''' <summary>
        ''' The final print of a distributor's order: its lines of the book iCodIsbn are marked printed
        ''' and an ordered line (state 0) moves to state 50, the printed orders the order dates list shows.
        ''' </summary>
        Public Function _UpdateDataStampa(ByVal iCodIsbn As String, ByVal iidUtente As Int32, ByRef iErr As String) As Boolean
            Return EseguiComando.Scrivi("UPDATE TBL_ORDINI_RIGHE SET isStampato=1, DataStampa=getdate(), FkStato=CASE WHEN FkStato=0 THEN 50 ELSE FkStato END, DataMod=getdate(), IDUtenteMod=@IDUtente WHERE CodISBN=@CodISBN", iErr,
                                        "@IDUtente", iidUtente, "@CodISBN", iCodIsbn)
        End Function

        ' A date before 2000 is an unset one (the same rule as the booking lines) and goes in as NULL.
        Private Shared Function Data(ByVal iData As Date) As Object
            If iData.Year < 2000 Then Return Nothing
            Return iData
        End Function

    End Class

End Namespace
