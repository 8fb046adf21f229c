Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.CNF
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

''' <summary>
''' Covers loading constructors, a schema-driven bulk insert and the orders view, each on its own
''' freshly built database.
''' </summary>
Public Class LetturaTests

    <Fact>
    Public Sub Counter_LoadedByCode_KeepsItsLastDate()
        Database.Prepara("dbObtaFen_t005lettura_progressivi")
        ' One counter row, ORDINI, whose last date is written as an ISO date literal.
        Esegui("INSERT INTO CNF_PROGRESSIVI (CodiceProgressivo, UltimoProgressivo, UltimaData, CarattereSeparatore, Prefisso, PostFisso, LunghezzaCodice) VALUES ('ORDINI', 5, '2024-03-15', '/', 'OR', '', 6)")
        Dim err As String = ""
        ' The constructor loads the counter by its code and reports problems through err, so an
        ' empty err means the row was found and read.
        Dim p As New CNF_Progressivi("ORDINI", err)
        Assert.Equal("", err)
        Assert.Equal(New Date(2024, 3, 15), p.UltimaData)
    End Sub

    <Fact>
    Public Sub ReservationLine_LoadedByCode_HasItsStoredValues()
        Database.Prepara("dbObtaFen_t005lettura_prenotazioni")
        Esegui("INSERT INTO TBL_PRENOTAZIONE_RIGHE (CodPrenotazione, IdRiga, CodISBN, Qta, Prezzo, FkStato, DataPrenotazione, DataOrdine, Note, IDUtenteIns, Datains, DataMod, IDUtenteMod) " &
               "VALUES ('P1', 3, '9788800000001', 2, 12.5, 0, '2024-03-01', '2024-03-04', '', 1, '2024-03-01', '2024-03-04', 1)")
        Dim err As String = ""
        ' Loads the line by reservation code P1. Each stored column is then checked against its
        ' property.
        Dim r As New TBL_PRENOTAZIONI_RIGHE("P1", err)
        Assert.Equal("", err)
        Assert.Equal(3, r.IdRiga)
        Assert.Equal("9788800000001", r.CodISBN)
        Assert.Equal(2, r.Qta)
        ' 12.5 is exact in binary floating point, so a direct equality check is reliable here.
        Assert.Equal(12.5, r.Prezzo)
        Assert.Equal(New Date(2024, 3, 1), r.DataPrenotazione)
        Assert.Equal(New Date(2024, 3, 4), r.DataOrdine)
        ' DataConsegna is left out of the insert, so the column holds NULL. The constructor has to
        ' turn that into Nothing rather than fail.
        Assert.Equal(Nothing, r.DataConsegna)
    End Sub

    <Fact>
    Public Sub OrderHeader_FilledByTheSchemaColumns_IsBulkInserted()
        Database.Prepara("dbObtaFen_t005lettura_ordini")
        Dim err As String = ""
        Dim o As New TBL_ORDINI_TESTA()
        Dim dt As DataTable = Nothing
        ' _GetSchema fills dt with the table's own columns, so the new row has exactly the shape
        ' _InsertMassivo writes.
        Assert.True(o._GetSchema(dt, err), err)
        Dim r As DataRow = dt.NewRow()
        r("CodOrdine") = "12" : r("FkStato") = 0 : r("Note") = "" : r("IDUtenteIns") = 1
        r("Datains") = New Date(2024, 3, 1) : r("DataMod") = New Date(2024, 3, 1) : r("IDUtenteMod") = 1
        dt.Rows.Add(r)
        Assert.True(o._InsertMassivo(dt, err), err)
        ' The order is read back with a plain query, independent of the class under test.
        Dim letto As DataTable = Query.Application.Dbbind.PopolaDATI("SELECT CodOrdine FROM TBL_ORDINI_TESTA", err)
        Assert.Equal("12", letto.Rows(0)(0).ToString())
    End Sub

    ''' <summary>
    ''' An order made from a reservation (FRM_LISTA_ORDINI): the orders view shows it with the state and
    ''' the teacher of its reservation.
    ''' </summary>
    <Fact>
    Public Sub OrdersView_ShowsTheOrderWithItsReservationsStateAndTeacher()
        ' Reservation 41 has state 100 ('Ordinata') and teacher D1, linked by fiscal code. Order 8
        ' has two lines, both from reservation 41. The view must fold them into one row.
        Database.Prepara("dbObtaFen_t005lettura_vistaordini")
        Esegui("INSERT INTO DIZ_STATI (id, Gruppo, Descrizione) VALUES (0, 'PRENOTAZIONI', 'Prenotata'), (100, 'PRENOTAZIONI', 'Ordinata')")
        Esegui("INSERT INTO TBL_DOCENTE (Codice, Denominazione, CodFis) VALUES ('D1', 'ROSSI ANNA', 'RSSNNA70A41H501X')")
        Esegui("INSERT INTO TBL_PRENOTAZIONI_TESTA (CodPrenotazione, CodFisDocente, FkStato, Note, IDUtenteIns, Datains, DataMod, IDUtenteMod) VALUES ('41', 'RSSNNA70A41H501X', 100, '', 1, '2024-03-01', '2024-03-01', 1)")
        Esegui("INSERT INTO TBL_ORDINI_TESTA (CodOrdine, FkStato, Note, IDUtenteIns, Datains, DataMod, IDUtenteMod) VALUES ('8', 0, '', 1, '2024-03-04', '2024-03-04', 1)")
        Esegui("INSERT INTO TBL_ORDINI_RIGHE (CodOrdine, CodPrenotazione, IdRiga, CodISBN, QtaOrd, FkStato) VALUES ('8', '41', 1, '9788800000001', 2, 0), ('8', '41', 2, '9788800000002', 1, 0)")
        Dim err As String = ""
        Dim o As New TBL_ORDINI_TESTA()
        ' The sort expression is passed with a leading space as it stands.
        Dim dt As DataTable = o._GetRecordViewPrenotazioni(o, " Datains", err)
        Assert.True(dt IsNot Nothing, err)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("8", dt.Rows(0)("CodOrdine").ToString())
        ' FkStato is the order's own state, 0, while "stato" gives the reservation's state
        ' description. The two come from different tables.
        Assert.Equal(0, CInt(dt.Rows(0)("FkStato")))
        Assert.Equal("Ordinata", dt.Rows(0)("stato").ToString())
        ' Cliente is the Denominazione of the teacher matched through the reservation's fiscal
        ' code.
        Assert.Equal("ROSSI ANNA", dt.Rows(0)("Cliente").ToString())
    End Sub

End Class
