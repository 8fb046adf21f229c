Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL

    ''' <summary>
    ''' Data access for Protocollo. DataProtocollo is kept as text in the server's default date form
    ''' ("Jun  5 2024 10:15AM"), which is why the callers look schools up by its "Mon d yyyy" prefix.
    ''' </summary>
    Public Class Protocollo

        Public Function GetRecord(ByVal iClasse As Mapping.DATI.TBL.TBL_Protocollo, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim sSQL As String = "SELECT NumProtocollo, DataProtocollo, CodScuola, Esportato, DataEsportazione, Stampato FROM Protocollo WHERE 1=1"
            If iClasse.NumProtocollo > 0 Then sSQL &= " AND NumProtocollo=@NumProtocollo"
            If iClasse.CodScuola.Trim.Length > 0 Then sSQL &= If(iFlagLike, " AND CodScuola LIKE @CodScuola + '%'", " AND CodScuola=@CodScuola")
            If iOrderBy.Trim.Length > 0 Then sSQL &= " ORDER BY " & iOrderBy
            Return EseguiComando.Leggi(sSQL, iErr, "@NumProtocollo", iClasse.NumProtocollo, "@CodScuola", iClasse.CodScuola.Trim)
        End Function

        ''' <summary>
        ''' The distinct protocol dates, as dd/MM/yyyy, newest first unless an order is given.
        ''' </summary>
        Public Function GetListDateProtocolli(ByVal iClasse As Mapping.DATI.TBL.TBL_Protocollo, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim sSQL As String = "SELECT DISTINCT CONVERT(varchar(10), CONVERT(datetime, DataProtocollo), 103) AS DataProtocollo, CONVERT(date, CONVERT(datetime, DataProtocollo)) AS Giorno FROM Protocollo WHERE 1=1"
            If iClasse.CodScuola.Trim.Length > 0 Then sSQL &= If(iFlagLike, " AND CodScuola LIKE @CodScuola + '%'", " AND CodScuola=@CodScuola")
            sSQL &= " ORDER BY " & If(iOrderBy.Trim.Length > 0, iOrderBy, "Giorno DESC")
            Return EseguiComando.Leggi(sSQL, iErr, "@CodScuola", iClasse.CodScuola.Trim)
        End Function

        ''' <summary>
        ''' The schools with a protocol on the day given as "Mon d yyyy" (the start of DataProtocollo).
        ''' </summary>
        Public Function GetListCodScuola(ByVal iDataProtocollo As String, ByVal iOrderBy As String, ByRef iErr As String) As DataTable
            Dim sSQL As String = "SELECT DISTINCT CodScuola FROM Protocollo WHERE DataProtocollo LIKE @DataProtocollo + '%'"
            If iOrderBy.Trim.Length > 0 Then sSQL &= " ORDER BY " & iOrderBy
            Return EseguiComando.Leggi(sSQL, iErr, "@DataProtocollo", iDataProtocollo)
        End Function

        Public Function UpdateStampato(ByVal iNumProt As Integer, ByRef Err As String) As Boolean
            Return EseguiComando.Scrivi("UPDATE Protocollo SET Stampato=1 WHERE NumProtocollo=@NumProtocollo", Err, "@NumProtocollo", iNumProt)
        End Function

        ''' <summary>
        ''' Removes the protocols of 4 June of the 2025 social year (the caller runs it for that year only).
        ''' </summary>
        Public Function Delete4Giugno(ByRef Err As String) As Boolean
            Return EseguiComando.Scrivi("DELETE FROM Protocollo WHERE DataProtocollo LIKE @Giorno + '%'", Err, "@Giorno", "Jun  4 2025")
        End Function

    End Class

End Namespace
