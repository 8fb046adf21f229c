Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

''' <summary>
''' Each test begins with Database.Prepara("T_ZONE") before touching any table, then writes rows
''' with Esegui or the mapping classes and reads them back with Leggi.
''' </summary>
Public Class ZoneTests

    <Fact>
    Public Sub NewBook_IsInserted()
        Database.Prepara("T_ZONE")
        Dim err As String = ""
        Dim libro As New TBL_Libri()
        libro.CodISBN = "9788800000001"
        libro.CODED = 7
        libro.PAGINE1 = "120"
        libro.SCONTO = 5
        ' _inserisci receives the object itself as its argument and reports failure through False
        ' plus err, which becomes the assertion message.
        Assert.True(libro._inserisci(libro, err), err)
        Dim r As DataRow = Leggi("SELECT PAGINE1, SCONTO FROM Libri WHERE CodISBN='9788800000001'").Rows(0)
        Assert.Equal("120", r("PAGINE1").ToString())
        ' CDbl makes the comparison independent of the numeric type the column comes back as.
        Assert.Equal(5.0, CDbl(r("SCONTO")))
    End Sub

    <Fact>
    Public Sub CompetitorBooks_LeaveOutEveryPublisherOfTheAgency()
        Database.Prepara("T_ZONE")
        Esegui("INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, CodEd) VALUES (1, 58, 7)")
        Esegui("INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, CodEd) VALUES (1, 58, 8)")
        For Each cod As Integer In New Integer() {7, 8, 9}
            ' The ISBN is built by concatenation, so cod 7 gives '978880000007' and each book gets
            ' its own publisher code.
            Esegui("INSERT INTO Libri (CodISBN, CODED, DEPAR, EURO) VALUES ('97888000000" & cod & "', " & cod & ", 'Libro', 10)")
        Next
        Dim err As String = ""
        Dim dt As DataTable = New TBL_Libri()._GetLibriAgenziaProvince_Concorrenza("", err)
        Assert.True(dt IsNot Nothing, err)
        ' Three books, minus those of publishers 7 and 8 that agency 1 holds in AgenzieProvince,
        ' leaves one row, the one with publisher 9.
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(9, CInt(dt.Rows(0)("Coded")))
    End Sub

    <Fact>
    Public Sub PublisherCodesOfASchool_AreRead()
        Database.Prepara("T_ZONE")
        Esegui("INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMMM00001A', 1, 7)")
        ' The same row goes into both tables because GetCodiciEditori is read once through each of
        ' the two query classes.
        Esegui("INSERT INTO TBL_ZonaAgenti_temp (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMMM00001A', 1, 7)")
        Dim err As String = ""
        Dim dt As DataTable = New Query.DATI.TBL.ZonaAgenti().GetCodiciEditori("RMMM00001A", err)
        Assert.True(dt IsNot Nothing, err)
        Assert.Equal(7, CInt(dt.Rows(0)(0)))
        dt = New Query.DATI.TBL.ZonaAgenti_temp().GetCodiciEditori("RMMM00001A", err)
        Assert.True(dt IsNot Nothing, err)
        Assert.Equal(7, CInt(dt.Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ZoneReload_ThatFails_KeepsTheZonesItFound()
        Database.Prepara("T_ZONE")
        Esegui("INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMMM00001A', 1, 7)")
        Dim zona As New TBL_ZonaAgenti()
        Dim err As String = ""
        Dim dt As DataTable = Nothing
        ' _GetSchema fills dt by reference with the table's columns, so Rows.Add takes school
        ' code, sub-agent id and publisher code in that order.
        zona._GetSchema(dt, err)
        ' A school code longer than the column holds.
        dt.Rows.Add("RMMM00002B RMMM00003C", 1, 7)
        Assert.False(zona._InsertMassivoTransazionale(dt, err))
        Assert.NotEqual("", err)
        ' The only row left is the one inserted at the start, so the failed batch changes nothing
        ' already stored.
        Assert.Equal(1, Leggi("SELECT CodMeccanografico FROM ZonaAgenti").Rows.Count)
    End Sub

    <Fact>
    Public Sub ReservationLine_DeliveryDateWithoutReceivedDate_IsSaved()
        Database.Prepara("T_ZONE")
        ' The row starts at state 100 with no dates; _UpdateStato moves it to 200 with an order
        ' date and a delivery date but no received date.
        Esegui("INSERT INTO TBL_PRENOTAZIONE_RIGHE (CodPrenotazione, IdRiga, CodISBN, Qta, FkStato) VALUES ('P1', 1, '9788800000001', 1, 100)")
        Dim riga As New TBL_PRENOTAZIONI_RIGHE()
        riga.CodPrenotazione = "P1"
        riga.IdRiga = 1
        riga.FkStato = 200
        riga.DataOrdine = New Date(2026, 3, 3)
        riga.DataConsegna = New Date(2026, 4, 4)
        Dim err As String = ""
        Assert.True(riga._UpdateStato(riga, err), err)
        Assert.Equal(New Date(2026, 4, 4), CDate(Leggi("SELECT DataConsegna FROM TBL_PRENOTAZIONE_RIGHE WHERE CodPrenotazione='P1'").Rows(0)(0)))
    End Sub

End Class
