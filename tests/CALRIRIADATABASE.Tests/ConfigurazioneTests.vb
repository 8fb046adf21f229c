Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.CNF
Imports CALRIRIA.DATABASE.Mapping.DATI.MAG

''' <summary>
''' Each fact prepares its own database by name and checks one configuration or warehouse mapping
''' against it.
''' </summary>
Public Class ConfigurazioneTests

    <Fact>
    Public Sub ColumnCheck_FindsTheColumnOfTheNamedDatabase()
        Database.Prepara("dbObtaFen_cfgColonna")
        Dim err As String = ""
        ' The first argument is Database.Server joined with the database name; then come the
        ' database, the column and the table. The second assertion passes no message because only
        ' the False result is checked.
        Assert.True(Mapping.Application.CHECKDB.CheckExistColonna(Database.Server & "dbObtaFen_cfgColonna", "dbObtaFen_cfgColonna", "Possesso", "Parametri_Provvigioni", err), err)
        Assert.False(Mapping.Application.CHECKDB.CheckExistColonna(Database.Server & "dbObtaFen_cfgColonna", "dbObtaFen_cfgColonna", "NonCe", "Parametri_Provvigioni", err))
    End Sub

    <Fact>
    Public Sub TableCheck_FindsTheTableOfTheNamedDatabase()
        Database.Prepara("dbObtaFen_cfgTabella")
        Dim err As String = ""
        ' Same pattern for a table: Parametri_Provvigioni must be found in the named database and
        ' NonCe must not.
        Assert.True(Mapping.Application.CHECKDB.CheckExistTable(Database.Server & "dbObtaFen_cfgTabella", "dbObtaFen_cfgTabella", "Parametri_Provvigioni", err), err)
        Assert.False(Mapping.Application.CHECKDB.CheckExistTable(Database.Server & "dbObtaFen_cfgTabella", "dbObtaFen_cfgTabella", "NonCe", err))
    End Sub

    <Fact>
    Public Sub GridLayout_UnsavedTemplate_LeavesTheShippedLayoutsAlone()
        Database.Prepara("dbObtaFen_cfgGriglia")
        Dim err As String = ""
        ' The template has no id, so it was never saved. _Modifica still returns True, but the
        ' layouts already in the prepared database (ids 1 and 9) must keep their TipoFlusso.
        Dim nuovo As New CNF_TemplateGriglia()
        nuovo.TipoFlusso = "NUOVO"
        nuovo.ParametriGriglia = "x"
        Assert.True(nuovo._Modifica(nuovo, err), err)
        Dim dt As DataTable = Leggi("SELECT TipoFlusso FROM CNF_TemplateGriglia WHERE id IN (1, 9) ORDER BY id")
        Assert.Equal("SEDI_SCOLASTICHE", dt.Rows(0)(0).ToString())
        Assert.Equal("EDITORI", dt.Rows(1)(0).ToString())
    End Sub

    <Fact>
    Public Sub UserGridLayout_UnsavedRecord_LeavesTheUsersLayoutsAlone()
        Database.Prepara("dbObtaFen_cfgGrigliaUt")
        Dim err As String = ""
        ' Two user layouts are stored, for users 5 and 6. The new record (template 8, user 7)
        ' matches neither.
        Esegui("INSERT INTO CNF_TemplateGriglia_Utenti (id_TemplateGriglia, id_Utente, TipoFlusso, SubTipoFlusso, ParametriGriglia, ParametriTextGriglia, DimensioneFont, Versione) VALUES (1, 5, 'SEDI_SCOLASTICHE', '', 'a', '', 9, 1), (9, 6, 'EDITORI', '', 'b', '', 9, 1)")
        Dim nuovo As New CNF_TemplateGriglia_Utenti()
        nuovo.id_TemplateGriglia = 8
        nuovo.id_Utente = 7
        nuovo.TipoFlusso = "LIBRI"
        ' After the modify on the unsaved record, the table must still hold exactly those two
        ' rows, unchanged. So the call neither added a row nor overwrote one.
        Assert.True(nuovo._Modifica(nuovo, err), err)
        Dim dt As DataTable = Leggi("SELECT id_Utente, TipoFlusso FROM CNF_TemplateGriglia_Utenti ORDER BY id_Utente")
        Assert.Equal(2, dt.Rows.Count)
        Assert.Equal("5 SEDI_SCOLASTICHE", dt.Rows(0)(0).ToString() & " " & dt.Rows(0)(1).ToString())
        Assert.Equal("6 EDITORI", dt.Rows(1)(0).ToString() & " " & dt.Rows(1)(1).ToString())
    End Sub

    <Fact>
    Public Sub Warehouse_ChangedStreetNumber_IsStored()
        Database.Prepara("dbObtaFen_cfgMagazzino")
        Dim err As String = ""
        Dim m As New MAG_ANAGRAFICA_MAGAZZINI()
        m.Descrizione = "Magazzino centrale"
        m.Civico = "12"
        Assert.True(m._inserisci(m, err), err)
        ' The generated id is read back so that the warehouse can be loaded by it, as a string,
        ' through the constructor that also fills err.
        Dim id As Integer = CInt(Leggi("SELECT id FROM MAG_ANAGRAFICA_MAGAZZINI").Rows(0)(0))
        Dim letto As New MAG_ANAGRAFICA_MAGAZZINI(CStr(id), err)
        letto.Civico = "14B"
        Assert.True(letto._Modifica(letto, err), err)
        ' A fresh object is loaded to check the value stored in the table, not the one held by the
        ' modified object.
        Assert.Equal("14B", New MAG_ANAGRAFICA_MAGAZZINI(CStr(id), err).Civico)
    End Sub

    <Fact>
    Public Sub Article_NeverLoadedOrUnloaded_ByCode_LoadsEachColumnIntoItsField()
        Database.Prepara("dbObtaFen_cfgArticolo")
        ' The four first/last load and unload dates are NULL, and DataIns and DataMod are given as
        ' yyyymmdd strings. So '20230301' is 1 March 2023.
        Esegui("INSERT INTO MAG_ARTICOLI (CodiceBarra, CodiceFornitore, CodiceCategoria, Descrizione, Descrizione2, FkFornitore, Fornitore, Colore, FkUm, TipoUm, QtaUnitaria, " &
               "DataPrimoCarico, DataprimoScarico, DataUltimoCarico, DataUltimoScarico, Giacenza, Impegno, NumeroCarichi, NumeroScarichi, Imponibile_Vendita, CodiceIva_Vendita, AliquotaIva_Vendita, Prezzo_Vendita, " &
               "Imponibile_Acquisto, CodiceIva_Acquisto, AliquotaIva_Acquisto, Prezzo_Acquisto, ImponibileMedio_Vendita, ImponibileMedio_Acquisto, Note, DataIns, DataMod, Idutente, utente, IdutenteMod, UtenteMod) " &
               "VALUES ('9788800000001', 'F01', 'LIBRI', 'Quaderno a righe', 'A4', 7, 'Editrice', 'Blu', 'PZ', 'Pezzi', 1, " &
               "NULL, NULL, NULL, NULL, 12, 3, 2, 1, 2, '22', 22, 2.44, " &
               "1.5, '22', 22, 1.83, 2, 1.5, 'Nota', '20230101', '20230301', 4, 'Mario', 5, 'Anna')")
        Dim err As String = ""

        ' The article is loaded by CodiceBarra through the constructor; err must stay empty for a
        ' row that exists.
        Dim a As New MAG_ARTICOLI("9788800000001", err)
        Assert.Equal("", err)
        Assert.Equal("9788800000001", a.CodiceBarra)
        Assert.Equal("F01", a.CodiceFornitore)
        Assert.Equal("Quaderno a righe", a.Descrizione)
        ' FkFornitore and Giacenza are compared with 7.0 and 12.0 because these fields are Double.
        ' NumeroCarichi is compared with the integer 2.
        Assert.Equal(7.0, a.FkFornitore)
        ' A NULL date column loads as New DateTime(), the default 01/01/0001 value, rather than
        ' failing the load.
        Assert.Equal(New DateTime(), a.DataprimoScarico)
        Assert.Equal(12.0, a.Giacenza)
        Assert.Equal(2, a.NumeroCarichi)
        Assert.Equal(2.44, a.Prezzo_Vendita)
        Assert.Equal(1.83, a.Prezzo_Acquisto)
        Assert.Equal(New DateTime(2023, 3, 1), a.DataMod)
        Assert.Equal("Anna", a.UtenteMod)
    End Sub

    <Fact>
    Public Sub PurchasePriceHistory_InsertedRow_IsReadBack()
        Database.Prepara("dbObtaFen_cfgStoria")
        Dim err As String = ""
        Dim s As New MAG_ARTICOLI_STORIAPREZZI_ACQUISTI()
        s.CodiceArticolo = "ART1"
        s.DescrizioneArticolo = "Quaderno"
        s.PrezzoAcquisto = 2.5
        s.IdUtente = 3
        s.Utente = "Mario"
        ' The price-history row is inserted with only article, description, price and user set. It
        ' is then read back with a filter on CodiceArticolo.
        Assert.True(s._InsertNewRow(s, err), err)

        Dim filtro As New MAG_ARTICOLI_STORIAPREZZI_ACQUISTI()
        filtro.CodiceArticolo = "ART1"
        Dim dt As DataTable = filtro._GetRecord(filtro, "id", err)
        Assert.True(dt IsNot Nothing, err)
        Assert.Equal(1, dt.Rows.Count)
        ' CDbl converts whatever numeric type the PrezzoAcquisto column comes back as, so 2.5 is
        ' compared as a Double.
        Assert.Equal(2.5, CDbl(dt.Rows(0)("PrezzoAcquisto")))
    End Sub

End Class
