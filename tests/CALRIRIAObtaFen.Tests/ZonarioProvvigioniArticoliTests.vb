Imports System.Reflection
Imports CALRIRIA.GRIGLIA.uc

''' <summary>
''' The sub-agents' zones (Frm_SubAgente_Zonario_v2, next year's Frm_SubAgente_Zonario_AnnoSuc), their commission
''' panel (Frm_SubAgente_PannelloProvvigioni) and the articles' start-up import
''' (Frm_Strumenti_Inizializza_Articoli), on the archive of AgentiMagazzinoTests.
''' </summary>
Public Class ZonarioProvvigioniArticoliTests

    ''' <summary>
    ''' Per-school zones (GestioneAgenti 0) of two primary schools and a middle school, the zone grid
    ''' narrowed to the primary ones: removing one of them leaves the middle school in the zone.
    ''' </summary>
    <Fact>
    Public Sub Zonario_RimozioneConLivelloNascosto_LaScuolaNascostaResta()
        Const Db As String = "dbObtaFen_subagenti_zona"
        AgentiMagazzinoTests.Archivio(Db)
        ' Adds a third school, the middle school RMMM000033 of type 'MM', with a school row, a
        ' site row and one class of 22 pupils, next to the primary schools RMEE000011 and
        ' RMEE000022 that the test expects the grid to show.
        Esegui(Db, "INSERT INTO Scuole (CodScuola, CodSede, NomeScuola, Indirizzo, IdComune, IdProvincia, TipoIstituto) VALUES ('RMMM000033', 'RMMM000033', 'Media Verdi', 'Via Tevere 3', 5801, 58, 'MM')")
        Esegui(Db, "INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia, TipoScuola, ScuolaStatale) VALUES ('RMMM000033', 'Verdi', 5801, 58, 'MM', 1)")
        Esegui(Db, "INSERT INTO MappaScuola (CodScuola, TipoScuola, Sezione, Classe, Alunni) VALUES ('RMMM000033', 'MM', 'A', '1', 22)")
        ' All three schools go into the same sub-agent's zone with CodEditore 0, so the zone holds
        ' two primary schools and one middle school before the form opens.
        Esegui(Db, "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000011', @id, 0), ('RMEE000022', @id, 0), ('RMMM000033', @id, 0)", "@id", AgentiMagazzinoTests.IdAgente)
        ' Runs after the inserts and before the form is built, so the window finds the three zone
        ' rows already in the archive.
        AgentiMagazzinoTests.DatiDopoAccesso()
        Dim visibili As String() = Nothing
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New CALRIRIA.ObtaFen.Frm_SubAgente_Zonario_v2()
                                           f.Show()
                                           Attendi()
                                           CType(Controllo(f, "SLE_SubAgente"), DevExpress.XtraEditors.SearchLookUpEdit).EditValue = AgentiMagazzinoTests.IdAgente
                                           Attendi()
                                           ' Unchecking the MM box hides the middle-school level,
                                           ' so the grid should list only the two RMEE codes.
                                           CType(Controllo(f, "CK_MM_ZONARIO"), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False
                                           Attendi()
                                           Dim zonario = CType(Controllo(f, "uGridZonario"), ucGriglia)
                                           ' Reads every visible code and sorts it, so the later
                                           ' comparison does not depend on the grid's own row
                                           ' order.
                                           visibili = Enumerable.Range(0, zonario.GetRowCount).Select(Function(i) zonario.GetCellValue(i, "codice").ToString).OrderBy(Function(c) c).ToArray
                                           AgentiMagazzinoTests.Scegli(zonario, "codice", "RMEE000011")
                                           ' Removes only the selected row, RMEE000011, while
                                           ' RMMM000033 is still hidden by the unchecked MM box.
                                           CType(Controllo(f, "cmdDeassocia"), Button).PerformClick()
                                           Attendi()
                                       End Using
                                   End Sub)
        Assert.Empty(FinestreAnagrafiche.Messaggi)
        ' Shows that the grid really was narrowed: the middle school was not among the visible
        ' rows when the removal ran.
        Assert.Equal({"RMEE000011", "RMEE000022"}, visibili)
        ' Of the three zone rows only RMEE000011 is gone: the hidden RMMM000033 survives the
        ' removal and stays in the sub-agent's zone.
        Assert.Equal({"RMEE000022", "RMMM000033"}, Leggi(Db, "SELECT CodMeccanografico FROM ZonaAgenti WHERE IdSubAgente = @id ORDER BY CodMeccanografico", "@id", AgentiMagazzinoTests.IdAgente).AsEnumerable.Select(Function(r) r(0).ToString).ToArray)
    End Sub

    ''' <summary>
    ''' Next year's zones (Frm_SubAgente_Zonario_AnnoSuc): the chosen sub-agent is deleted, then a
    ''' school among those to assign is picked: it can't be added, so no school goes to him.
    ''' </summary>
    <Fact>
    Public Sub ZonarioAnnoSuc_SubAgenteEliminato_NessunaScuolaGliVaAssegnata()
        Const Db As String = "dbObtaFen_subagenti_annosuc_elimina"
        AgentiMagazzinoTests.Archivio(Db)
        ' One next-year zone row for the sub-agent, so the deletion has something of his to clear.
        Esegui(Db, "INSERT INTO ZonaAgenti_AnnoNuovo (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000011', @id, 0)", "@id", AgentiMagazzinoTests.IdAgente)
        AgentiMagazzinoTests.DatiDopoAccesso()
        Dim associa As Boolean = True
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New CALRIRIA.ObtaFen.Frm_SubAgente_Zonario_AnnoSuc()
                                           f.Show()
                                           Attendi()
                                           AgentiMagazzinoTests.ScegliSubAgente(f, "Rossi")
                                           ' Deletes the sub-agent just chosen by name; the form
                                           ' stays open on the same window for the next steps.
                                           CType(Controllo(f, "cmdElimina"), Button).PerformClick()
                                           Attendi()
                                           CType(Controllo(f, "IGrid_DAassegnare"), EvteRio.Windows.iGridLib.iGrid).SetCurRow(0)
                                           Attendi()
                                           ' Enabled is read before the click, because a disabled
                                           ' WinForms button ignores PerformClick. Clicking anyway
                                           ' also shows that no school reached him through that
                                           ' path.
                                           associa = Controllo(f, "cmdAssocia").Enabled
                                           CType(Controllo(f, "cmdAssocia"), Button).PerformClick()
                                           Attendi()
                                       End Using
                                   End Sub)
        ' Exactly one message is expected over the whole run, and no more, so the attempted
        ' assignment raises no further message.
        Assert.Equal(1, FinestreAnagrafiche.Messaggi.Count)
        ' Zero rows means the row inserted at the start is gone too. So the deletion cleared his
        ' next-year zone and the click added nothing back.
        Assert.Equal(0, Leggi(Db, "SELECT CodMeccanografico FROM ZonaAgenti_AnnoNuovo WHERE IdSubAgente = @id", "@id", AgentiMagazzinoTests.IdAgente).Rows.Count)
        Assert.False(associa)
    End Sub

    ''' <summary>
    ''' A publisher filter saved for the sub-agent whose publisher is no longer in the archive: his
    ''' commission panel still loads, that filter without a publisher name.
    ''' </summary>
    <Fact>
    Public Sub PannelloProvvigioni_FiltroEditoreNonInArchivio_PannelloCaricato()
        Const Db As String = "dbObtaFen_subagenti_provv"
        AgentiMagazzinoTests.Archivio(Db)
        Esegui(Db, "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000011', @id, 0)", "@id", AgentiMagazzinoTests.IdAgente)
        Esegui(Db, "INSERT INTO Editori (CODED, SIGLA, EDITORE) VALUES (1201, 'EP', 'Editore Prova')")
        ' Two publisher filters ('E') for the sub-agent: Scelta '1201' matches the publisher just
        ' inserted, while '1299' has no row in Editori.
        Esegui(Db, "INSERT INTO Parametri_Provvigioni (IdAgente, TipoFiltro, Prog, Scelta, Classe, Azione, Abbattimento, Possesso, ProvvigioneEE, ProvvigioneMM, ProvvigioneSU, Defiscalizzazione, Trattenuta, TipoTrattenuta, Note) VALUES " &
               "(@id, 'E', 1, '1201', '', 0, 0, 1, 10, 0, 0, 0, 0, 0, ''), (@id, 'E', 2, '1299', '', 0, 0, 1, 10, 0, 0, 0, 0, 0, '')", "@id", AgentiMagazzinoTests.IdAgente)
        AgentiMagazzinoTests.DatiDopoAccesso()
        Dim editori As String() = Nothing
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New CALRIRIA.ObtaFen.Frm_SubAgente_PannelloProvvigioni()
                                           f.Show()
                                           Attendi()
                                           AgentiMagazzinoTests.ScegliSubAgente(f, "Rossi")
                                           Dim g = CType(Controllo(f, "IGrid_EDITORI"), EvteRio.Windows.iGridLib.iGrid)
                                           ' Each row becomes "code name". A filter whose
                                           ' publisher is missing keeps its code and ends in a
                                           ' bare space, as in "1299 ".
                                           editori = Enumerable.Range(0, g.Rows.Count).Select(Function(i) g.Cells(i, "SCELTA").Value.ToString & " " & g.Cells(i, "Editore").Value.ToString).ToArray
                                       End Using
                                   End Sub)
        Assert.Empty(FinestreAnagrafiche.Messaggi)
        ' Both filters load in order: the known one with its name and the orphan one without, and
        ' no message was raised.
        Assert.Equal({"1201 Editore Prova", "1299 "}, editori)
    End Sub

    ''' <summary>
    ''' A book whose publisher has no row in the publishers' archive: the import still makes an
    ''' article of every book, that one without a supplier name.
    ''' </summary>
    <Fact>
    Public Sub InizializzaArticoli_EditoreNonInArchivio_ArticoliDiTuttiILibri()
        Const Db As String = "dbObtaFen_subagenti_articoli"
        AgentiMagazzinoTests.Archivio(Db)
        Esegui(Db, "INSERT INTO Editori (CODED, SIGLA, EDITORE) VALUES (1201, 'EP', 'Editore Prova')")
        ' Two books: book 1 has publisher 1201, which is in Editori, and book 2 has publisher
        ' 1299, which is not. Each has its own ISBN and VAT rate.
        Esegui(Db, "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODED, EURO, CodISBN, ALIVA) VALUES (1, 'Bianchi', 'Aritmetica Uno', 1201, 18.5, '9788800001201', '0'), (2, 'Neri', 'Storia Due', 1299, 12.2, '9788800001299', '22')")
        ' Both publisher codes are linked to agency 1201 in province 58, so both books fall within
        ' the import's reach.
        Esegui(Db, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (1201, 58, 0, 0, 1, 1201), (1201, 58, 0, 0, 1, 1299)")
        ' These shared tables are reset to Nothing so the import does not start from tables left
        ' by an earlier test in the same process.
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco_CODED_Distintct = Nothing
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New CALRIRIA.ObtaFen.Frm_Strumenti_Inizializza_Articoli
                                           ' The form is never shown. Its non-public Shown handler
                                           ' is found by reflection and invoked directly with the
                                           ' form as sender and empty event arguments.
                                           f.GetType().GetMethod("Frm_Strumenti_Inizializza_Articoli_Shown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f, EventArgs.Empty})
                                       End Using
                                   End Sub)
        Assert.Empty(FinestreAnagrafiche.Messaggi)
        ' Articles are keyed by the books' ISBNs. The book of publisher 1299 still gets an
        ' article, with an empty Fornitore that yields "9788800001299 ".
        Assert.Equal({"9788800001201 Editore Prova", "9788800001299 "}, Leggi(Db, "SELECT CodiceBarra, Fornitore FROM MAG_ARTICOLI ORDER BY CodiceBarra").AsEnumerable.Select(Function(r) r(0).ToString & " " & r(1).ToString).ToArray)
        ' Both counts come back as one string: 2 purchase-price and 2 sale-price history rows, one
        ' of each per imported book.
        Assert.Equal("2 2", CStr(Leggi(Db, "SELECT CONCAT((SELECT COUNT(*) FROM MAG_ARTICOLI_STORIAPREZZI_ACQUISTI), ' ', (SELECT COUNT(*) FROM MAG_ARTICOLI_STORIAPREZZI_VENDITA))").Rows(0)(0)))
    End Sub
End Class
