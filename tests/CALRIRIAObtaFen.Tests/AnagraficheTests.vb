Imports System.Reflection
Imports System.Threading
Imports CALRIRIA.ObtaFen

''' <summary>
''' The main program's registers (the ribbon items of MdiForm that open them) against the SQL Server
''' stand-in (scripts/sqlserver-start.sh): each form opened as the item opens it lists the rows a test
''' put in the database; what it saves reaches the database.
''' </summary>
Public Class AnagraficheTests
    ''' <summary>
    ''' Year handed to every Prepara call here; the licence-sheet test also writes it as AnnoSociale
    ''' and deletes that year's row again in its Finally block.
    ''' </summary>
    Const Anno As Integer = 2031

    ''' <summary>
    ''' Agencies, publishers and members (BI_AGENZIE, BI_EDITORI, BI_SOCI): FrmArchivioBase lists the
    ''' local archives (members but the cancelled ones).
    ''' </summary>
    <Fact>
    Public Sub ArchivioBase_ElencaAgenzieEditoriSoci()
        ' Each test names its own database, and that name goes to Prepara and to every Esegui and
        ' Leggi of the test; the number given to Prepara differs per test as well.
        Const db As String = "dbObtaFen_t09_archivi"
        Prepara(db, Anno, 901)
        ' The shared publishers' table is set to Nothing, so the archive lists what this test
        ' inserts and not a table filled by an earlier test in the same process.
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Editori._DtElencoEditori = Nothing
        Esegui(db, "INSERT INTO AgenzieAlnerel (IdAgenziaAlnerel, RagSoc, Codice) VALUES (1, 'AGENZIA PROVA', 'A1')")
        Esegui(db, "INSERT INTO Editori (CODED, EDITORE, INDI) VALUES (7, 'EDITORE PROVA', 'VIA ROMA')")
        Esegui(db, "INSERT INTO SocioAlnerel (IdSocio, NumTessera, Cognome, Nome) VALUES (3, 55, 'ROSSI', 'MARIO')")
        ' The second member is marked Annullato 'S', so the members' grid is expected to list only
        ' the first one.
        Esegui(db, "INSERT INTO SocioAlnerel (IdSocio, NumTessera, Cognome, Nome, Annullato) VALUES (4, 56, 'BIANCHI', 'ANNA', 'S')")
        Dim righe As New Dictionary(Of String, String)
        FinestreAnagrafiche.Esegui(Sub()
                                       ' Each tuple pairs a mask type, passed to FrmArchivioBase's
                                       ' constructor, with the grid column whose values are
                                       ' collected for that mask.
                                       For Each t In {Tuple.Create(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IAgenzieAlnerel, "RagSoc"),
                                                      Tuple.Create(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IArchivioEditori, "EDITORE"),
                                                      Tuple.Create(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.IArchivioSoci, "Cognome")}
                                           Using f As New FrmArchivioBase(t.Item1)
                                               f.Show()
                                               Attendi()
                                               Dim g = DirectCast(Controllo(f, "UGriglia"), CALRIRIA.GRIGLIA.uc.ucGriglia)
                                               ' Results are keyed by the trimmed form title, and a
                                               ' grid's values are joined with "|". With the single
                                               ' agency row seeded, the value is just its RagSoc,
                                               ' with no separator.
                                               righe(f.Text.Trim) = String.Join("|", Enumerable.Range(0, g.GetRowCount).Select(Function(i) g.GetCellValue(i, t.Item2)))
                                           End Using
                                       Next
                                   End Sub)
        ' Each expected value holds no "|", so each of these grids shows exactly one row.
        Assert.Equal("AGENZIA PROVA", righe("Archivio Agenzie Alnerel"))
        Assert.Equal("EDITORE PROVA", righe("Archivio Editori"))
        ' The members' mask keeps the designer's title.
        Assert.Equal("ROSSI", righe("Form1"))
    End Sub

    ''' <summary>Textbooks (BI_ARCBASE_LibriDiTesto): FrmLibri lists the books with their publisher.</summary>
    <Fact>
    Public Sub Libri_ElencaILibriConEditore()
        Const db As String = "dbObtaFen_t09_libri"
        Prepara(db, Anno, 902)
        ' The textbooks table is cleared for the same reason as the publishers' table above.
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri = Nothing
        Esegui(db, "INSERT INTO Editori (CODED, EDITORE) VALUES (7, 'EDITORE PROVA')")
        ' NOVITA '21' is the value the grid is expected to show as ANNOEDIZIONE 2021. CODED 7 ties
        ' the book to the publisher inserted on the line above.
        Esegui(db, "INSERT INTO Libri (CodISBN, DEPAR, AUTORE, CODED, NOVITA, EURO) VALUES ('9788800000001', 'MATEMATICA UNO', 'VERDI', 7, '21', 12.5)")
        Dim riga As String = ""
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New FrmLibri
                                           f.Show()
                                           Attendi()
                                           Dim g = DirectCast(Controllo(f, "uGrigliaLibri"), CALRIRIA.GRIGLIA.uc.ucGriglia)
                                           ' Each row becomes DEPAR/EDITORE/ANNOEDIZIONE. EDITORE
                                           ' comes from the publisher whose CODED matches the
                                           ' book's, not from the Libri row itself.
                                           riga = String.Join("|", Enumerable.Range(0, g.GetRowCount).Select(Function(i) g.GetCellValue(i, "DEPAR") & "/" & g.GetCellValue(i, "EDITORE") & "/" & g.GetCellValue(i, "ANNOEDIZIONE")))
                                       End Using
                                   End Sub)
        ' One book, so one row, with no "|" in the result.
        Assert.Equal("MATEMATICA UNO/EDITORE PROVA/2021", riga)
    End Sub

    ''' <summary>
    ''' Teachers (BI_DOCENTI): Frm_Anagrafica_Docenti lists a teacher with his school; "Nuovo" opens
    ''' Frm_Anagrafica_Add, where a teacher with school (its code's search: the school picker,
    ''' Frm_Shared_Seleziona_2Campi) and chair (on the tab its header's click shows) is entered and saved; "Modifica" on it changes the e-mail
    ''' and adds a second school chosen in the picker;
    ''' the list shows both; "Cancella" (confirmed) removes the first teacher and his school link; a click
    ''' on the 'Istituti' header shows the schools' tab.
    ''' </summary>
    <Fact>
    Public Sub Docenti_ElencaInserisceModificaCancella()
        Const db As String = "dbObtaFen_t09_docenti"
        Prepara(db, Anno, 903)
        ' Seeds the province, school RMIC00001 and chair A1 the teacher forms need, then a teacher
        ' already linked to RMIC00001.
        PreparaScuolaEMaterie(db)
        SeminaDocente(db)
        ' The teachers' form reads the schools-grid template named GrigliaDocentiistituti; it is
        ' written here with the two columns that the school-tab grid shows.
        ModelloGriglia("GrigliaDocentiistituti", "CodSede_Scuole", "Istituto")
        ' A second school, RMIC00002, offered by the picker when "Modifica" adds a school.
        Esegui(db, "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, IdComune, IdProvincia, IdRegione, xSocio) VALUES ('RMIC00002', 'IC DUE', 'VIA SCUOLA 2', 5800, 58, 12, '')")
        Dim prima As String = "", dopo As String = "", cancellato As String = "", scuole As String = ""
        Dim scheda As Integer
        ' Answers for the two picker openings, in order: first the code search of the new teacher,
        ' then "add school" in "Modifica". A third opening would make Dequeue throw; Rispondi
        ' records that exception in Messaggi, and the message count below would then fail.
        Dim scelte As New Queue(Of String)({"RMIC00001", "RMIC00002"})
        ' Registered by type name before Esegui runs. Rispondi calls this action when a picker of
        ' that type is open modally, and closes the picker if the action leaves it open.
        FinestreAnagrafiche.Quando("Frm_Shared_Seleziona_2Campi",
            Sub(f)
                Dim g = DirectCast(Controllo(f, "UGriglia"), CALRIRIA.GRIGLIA.uc.ucGriglia)
                ' Overwritten on each opening, so it keeps what the last picker listed; both
                ' schools are expected there.
                scuole = Elenco(g, "CodSede", "NomeSede")
                Dim codice As String = scelte.Dequeue()
                ' Single throws when no row, or more than one row, has the wanted code. That fails
                ' the action and records the error rather than picking a wrong school.
                g.CurrentGridView.FocusedRowHandle = Enumerable.Range(0, g.GetRowCount).Single(Function(i) g.GetCellValue(i, "CodSede").ToString = codice)
                DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
            End Sub)
        FinestreAnagrafiche.Quando("Frm_Anagrafica_Add",
            Sub(f)
                ' The title starts with "I N S" only for a new teacher, so this branch fills the
                ' insert and the other branch handles "Modifica".
                If f.Text.StartsWith("I N S") Then
                    ' The last Button inside the school code box is its search button; clicking it
                    ' opens the picker modally, and the picker action above answers it.
                    Controllo(f, "txtCodMeccanografico").Controls.OfType(Of Button)().Last().PerformClick()
                    Controllo(f, "Txtcognome").Text = "Rossi"
                    Controllo(f, "txtNome").Text = "Anna"
                    Controllo(f, "Text_Denominazione").Text = "ROSSI ANNA"
                    Controllo(f, "Text_CodiceFiscale").Text = "RSSNNA"
                    ' The chair field lies on a tab that the header click brings up, and this is
                    ' done before its value is set.
                    Clicca(f, "Cattedra")
                    Controllo(f, "SLE_Cattedra").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Cattedra"), "A1")
                Else
                    ' Typed in lower case; the stored row is expected to hold the same address in
                    ' upper case.
                    Controllo(f, "Text_Email").Text = "anna@scuola.example"
                    ' Opens the picker a second time, taking the second queued code, so the
                    ' teacher gains RMIC00002 as well.
                    Premi(f, "CmdAddNuovoIstituto")
                End If
                ' Both branches save. A form still open after the save is closed by Rispondi once
                ' the action returns.
                DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
            End Sub)
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Anagrafica_Docenti
                                           f.Show()
                                           Attendi()
                                           Dim g = DirectCast(Controllo(f, "uGrigliaDocenti"), CALRIRIA.GRIGLIA.uc.ucGriglia)
                                           ' Before any change the list holds only the seeded
                                           ' teacher with his school.
                                           prima = Elenco(g, "Denominazione", "Presidenza")
                                           ' The modal insert form opens inside this call; the
                                           ' registered action fills and saves it before control
                                           ' returns here.
                                           Voce(f, "Tadd").RaiseClick()
                                           Attendi()
                                           ' The new teacher's code is expected to be the
                                           ' denomination followed by the chair code, the same
                                           ' pattern as the seeded row's code.
                                           g.CurrentGridView.FocusedRowHandle = Enumerable.Range(0, g.GetRowCount).Single(Function(i) g.GetCellValue(i, "Codice").ToString = "ROSSI ANNAA1")
                                           Voce(f, "TModifica").RaiseClick()
                                           Attendi()
                                           ' The grid has one row per teacher and school, so after
                                           ' the second school is added the new teacher appears
                                           ' twice; the result is sorted by Elenco.
                                           dopo = Elenco(g, "Denominazione", "Presidenza")
                                           g.CurrentGridView.FocusedRowHandle = Enumerable.Range(0, g.GetRowCount).Single(Function(i) g.GetCellValue(i, "Codice").ToString = "BIANCHI LUCAA1")
                                           ' The confirmation box is recorded and answered with
                                           ' its positive button by Rispondi. It is the only
                                           ' message the test expects.
                                           Voce(f, "TCancella").RaiseClick()
                                           Attendi()
                                           ' Only the denomination column is read: the two rows
                                           ' left are the new teacher at his two schools.
                                           cancellato = Elenco(g, "Denominazione")
                                           Clicca(f, "Istituti")
                                           ' Index 1 is the schools' tab that the 'Istituti'
                                           ' header click is expected to select.
                                           scheda = DirectCast(Controllo(f, "TAB_Control"), DevComponents.DotNetBar.SuperTabControl).SelectedTabIndex
                                       End Using
                                   End Sub)
        Assert.Equal("BIANCHI LUCA/IC PROVA", prima)
        Assert.Equal("BIANCHI LUCA/IC PROVA|ROSSI ANNA/IC DUE|ROSSI ANNA/IC PROVA", dopo)
        ' Ordered by school code, so Rows(0) is the row for RMIC00001. The join also proves that
        ' the teacher row and at least one school link exist.
        Dim r As DataRow = Leggi(db, "SELECT d.Cognome, d.CodFis, d.Materia, d.Email, m.CodSede_Scuole FROM TBL_DOCENTE d JOIN TBL_DOCENTEMAPPA m ON m.Codice_Docenti = d.Codice WHERE d.Codice = 'ROSSI ANNAA1' ORDER BY m.CodSede_Scuole").Rows(0)
        Assert.Equal("ROSSI/RSSNNA/MATEMATICA/ANNA@SCUOLA.EXAMPLE/RMIC00001", String.Join("/", r.ItemArray))
        Assert.Equal("RMIC00001/IC PROVA|RMIC00002/IC DUE", scuole)
        ' Both links survive the edit, in code order.
        Assert.Equal({"RMIC00001", "RMIC00002"}, Leggi(db, "SELECT CodSede_Scuole FROM TBL_DOCENTEMAPPA WHERE Codice_Docenti = 'ROSSI ANNAA1' ORDER BY CodSede_Scuole").Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString).ToArray)
        Assert.Equal("ROSSI ANNA|ROSSI ANNA", cancellato)
        Assert.Equal(1, scheda)
        ' UNION ALL counts teacher rows and link rows together, so 0 means both the record and its
        ' school link are gone.
        Assert.Equal(0, Leggi(db, "SELECT Codice FROM TBL_DOCENTE WHERE Codice = 'BIANCHI LUCAA1' UNION ALL SELECT Codice_Docenti FROM TBL_DOCENTEMAPPA WHERE Codice_Docenti = 'BIANCHI LUCAA1'").Rows.Count)
        Assert.Equal(1, FinestreAnagrafiche.Messaggi.Count)
        ' Messaggi(0) is the only message, per the count check just above.
        Assert.Contains("Sicuro di voler Cancellare il docente <b>BIANCHI LUCA", FinestreAnagrafiche.Messaggi(0))
    End Sub

    ''' <summary>
    ''' The agency's province (Rome, all school types) as the splash loads it at login, a school there
    ''' (of no member agency) and a chair, as the teachers' and schools' forms read them.
    ''' </summary>
    Friend Shared Sub PreparaScuolaEMaterie(ByVal db As String)
        ' Province 58 and municipality 5800 are the ids every school row in these tests refers to.
        Esegui(db, "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (58, 12, 'RM', 'ROMA')")
        Esegui(db, "INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (5800, 58, 'ROMA', '00100')")
        ' The mandate is written for the current agency's id with all three school-type flags set
        ' to 1, which is why every Rome school type is listed.
        Esegui(db, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE) VALUES (@a, 58, 1, 1, 1)", "@a", CALRIRIA.STRUTTURE.InfoAzienda.Azienda.IdAgenzia)
        ' The cached province list is set to Nothing before the mandates are loaded again. The
        ' load comes after the insert above, otherwise the new mandate would not be in the loaded
        ' list.
        CALRIRIA.STRUTTURE.Province.ModuleProvince.ElencoProvince_Scuole = Nothing
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
        ' Loads the combinations of types and specializations with an empty argument, after the
        ' mandate so it reads the state just written.
        CALRIRIA.CARICAMENTODATI.CombinazioniTipoSpecializzazioni.CaricaDatiTutti("")
        ' The school used throughout: RMIC00001, in province 58, with an empty xSocio.
        Esegui(db, "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, IdComune, IdProvincia, IdRegione, xSocio) VALUES ('RMIC00001', 'IC PROVA', 'VIA SCUOLA 1', 5800, 58, 12, '')")
        ' Chair A1, whose description is what the teacher's Materia is expected to hold after a
        ' save.
        Esegui(db, "INSERT INTO TBL_MaterieMinisteriali (COD, DESCRI) VALUES ('A1', 'MATEMATICA')")
        ' A teacher title row, inserted alongside the school and chair for the teachers' and
        ' schools' forms.
        Esegui(db, "INSERT INTO DIZ_TITOLIDOCENTI (Descrizione, Ordine) VALUES ('Prof.', 1)")
    End Sub

    ''' <summary>A teacher of chair A1, BIANCHI LUCA, with the school of PreparaScuolaEMaterie (RMIC00001) as his main one.</summary>
    Private Shared Sub SeminaDocente(ByVal db As String)
        ' The seeded teacher's Codice is his denomination followed by the chair code, the same
        ' shape expected for teachers entered through the form.
        Esegui(db, "INSERT INTO TBL_DOCENTE (Codice, Cognome, Nome, Denominazione, CodFis, CodiceGruppoMaterie, Materia, ISNote, xAlnerel, IdUtente) VALUES ('BIANCHI LUCAA1', 'BIANCHI', 'LUCA', 'BIANCHI LUCA', 'BNCLCU', 'A1', 'MATEMATICA', 0, 0, 1)")
        ' isScuolaPrincipale 1 marks RMIC00001 as his main school; schools added later in the
        ' tests carry 0.
        Esegui(db, "INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, codfis_docenti, isScuolaPrincipale) VALUES ('BIANCHI LUCAA1', 'RMIC00001', 'IC PROVA', 'BNCLCU', 1)")
    End Sub

    ''' <summary>
    ''' The column template of a grid (ModuleFileGrid; the program fetches it from the update server
    ''' when missing): the given fields shown, under the test's folder.
    ''' </summary>
    Private Shared Sub ModelloGriglia(ByVal campo As String, ByVal ParamArray colonne() As String)
        ' Written under the test's folder as <campo>.xml inside XmlFile\Grid.
        Dim file As String = System.IO.Path.Combine(Cartella, "XmlFile", "Grid", campo & ".xml")
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(file))
        ' Produces <Campi> with one <Campo> per column, where Nome and Colonna are the column name
        ' and Mostra is True, so every given column is shown.
        Call New XElement("Campi", colonne.Select(Function(c) New XElement("Campo", New XElement("Nome", c), New XElement("Colonna", c), New XElement("Mostra", "True")))).Save(file)
        ' Points the ModuleFileGrid setting named by campo at the file just written, so the grid
        ' opens with these columns.
        Imposta("ModuleFileGrid", campo, file)
    End Sub

    ''' <summary>
    ''' Each row becomes its values joined with "/", and the rows are sorted and then joined with
    ''' "|", so the result does not depend on grid order. For example, two rows give "A/X|B/Y". A
    ''' Nothing cell becomes empty text.
    ''' </summary>
    Private Shared Function Elenco(ByVal g As CALRIRIA.GRIGLIA.uc.ucGriglia, ByVal ParamArray colonne() As String) As String
        Return String.Join("|", Enumerable.Range(0, g.GetRowCount).Select(Function(i) String.Join("/", colonne.Select(Function(c) g.GetCellValue(i, c)))).OrderBy(Function(x) x))
    End Function

    ''' <summary>A toolbar item (DotNetBar ButtonItem) of a form by its designer name.</summary>
    Private Shared Function Voce(ByVal f As Form, ByVal nome As String) As DevComponents.DotNetBar.ButtonItem
        ' IgnoreCase lets a name such as "Tadd" match whatever casing the designer used. NonPublic
        ' is needed because designer WithEvents fields are exposed as properties. A name that
        ' matches nothing makes GetValue throw on Nothing.
        Return DirectCast(f.GetType().GetProperty(nome, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(f), DevComponents.DotNetBar.ButtonItem)
    End Function
    ''' <summary>
    ''' Frm_Anagrafica_Docenti (no teacher yet): "Nuovo" and Salva on the empty form (the fiscal code
    ''' question answered Yes): the alarm lists the missing fields, the form stays open, nothing is saved.
    ''' </summary>
    <Fact>
    Public Sub Docenti_NuovoVuoto_Rifiutato()
        ' A database of its own, with no teacher seeded.
        Const db As String = "dbObtaFen_t09_docenti2"
        Prepara(db, Anno, 904)
        PreparaScuolaEMaterie(db)
        Dim aperto As Boolean
        FinestreAnagrafiche.Quando("Frm_Anagrafica_Add",
            Sub(f)
                ' Saving the empty form raises the fiscal code question and then the
                ' missing-fields alarm. Both are modal and are answered by the timer that Rispondi
                ' starts around this action.
                DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
                ' Read right after the click: a form still shown means the save was refused rather
                ' than completed.
                aperto = Not f.IsDisposed AndAlso f.Visible
            End Sub)
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Anagrafica_Docenti
                                           f.Show()
                                           Attendi()
                                           Voce(f, "Tadd").RaiseClick()
                                           Attendi()
                                       End Using
                                   End Sub)
        Assert.True(aperto)
        ' The alarm lists the missing fields in the order checked here: Cattedra, then Cognome,
        ' then Nome.
        Assert.Contains(FinestreAnagrafiche.Messaggi, Function(m) m.Contains("<p> <b>Cattedra</b> Campo obbligatorio</p><p> <b>Cognome</b> Campo obbligatorio</p><p> <b>Nome</b> Campo obbligatorio</p>"))
        ' No teacher row at all, so the refused save wrote nothing.
        Assert.Equal(0, Leggi(db, "SELECT Codice FROM TBL_DOCENTE").Rows.Count)
    End Sub
    ''' <summary>
    ''' School sites (BI_ARCBASE_SEDISCOLATICHE): Frm_ArchiviBase_SediScolastiche lists the schools of
    ''' the agency's province; "Modifica" on one opens Frm_Modifica_SediScolastiche, whose save reaches
    ''' the database and the list, as does a double-click on another one, after which a click selects a
    ''' row (with no search); in the teachers' tab of the school "Nuovo" enters a teacher there
    ''' (Frm_Anagrafica_Add); "Esci" closes the form. Its grids (UcGriglia) open on the layouts the
    ''' program's scripts put in a new database.
    ''' </summary>
    <Fact>
    Public Sub SediScolastiche_ElencaModificaEAggiungeDocente()
        Const db As String = "dbObtaFen_t09_sedi"
        Prepara(db, Anno, 905)
        PreparaScuolaEMaterie(db)
        ' A school in the same province with no teachers; none of the expected lists below
        ' contains RMEE00002.
        Esegui(db, "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, IdComune, IdProvincia, IdRegione, xSocio) VALUES ('RMEE00002', 'CD SENZA DOCENTI', 'VIA DUE', 5800, 58, 12, '')")
        SeminaDocente(db)
        Esegui(db, "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, IdComune, IdProvincia, IdRegione, xSocio) VALUES ('RMIC00003', 'IC TRE', 'VIA TRE', 5800, 58, 12, '')")
        ' A second link for the seeded teacher, with 0 as isScuolaPrincipale, so RMIC00003 also
        ' has a teacher.
        Esegui(db, "INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, codfis_docenti, isScuolaPrincipale) VALUES ('BIANCHI LUCAA1', 'RMIC00003', 'IC TRE', 'BNCLCU', 0)")
        Dim prima As String = "", dopo As String = "", doppio As String = "", selezionata As String = "", docenti As String = "", chiuso As Boolean
        ' Every edit form this test opens, whether from "Modifica" or from the double-click, gets
        ' the same phone number and is saved through its toolbar.
        FinestreAnagrafiche.Quando("Frm_Modifica_SediScolastiche",
            Sub(f)
                Controllo(f, "txtTelefono1").Text = "06 123456"
                ' Premi on the toolbar control finds cmdSALVA as one of that control's members.
                Premi(Controllo(f, "utoolBar"), "cmdSALVA")
            End Sub)
        FinestreAnagrafiche.Quando("Frm_Anagrafica_Add",
            Sub(f)
                Controllo(f, "Txtcognome").Text = "Verdi"
                Controllo(f, "txtNome").Text = "Ugo"
                Controllo(f, "Text_Denominazione").Text = "VERDI UGO"
                Controllo(f, "Text_CodiceFiscale").Text = "VRDGU"
                Controllo(f, "SLE_Cattedra").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Cattedra"), "A1")
                DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
            End Sub)
        FinestreAnagrafiche.Esegui(Sub()
                                       ' Not in a Using block: the "Esci" button at the end is
                                       ' what must dispose it, and chiuso checks that.
                                       Dim f As New Frm_ArchiviBase_SediScolastiche
                                       f.Show()
                                       Attendi()
                                       Dim g = DirectCast(Controllo(f, "ucgriglia"), UcGriglia)
                                       ' Telefono is empty at first, so each row ends with "/",
                                       ' for example "RMIC00001/".
                                       prima = Righe(g, "CodSede", "Telefono")
                                       Seleziona(g, "CodSede", "RMIC00001")
                                       ' Opens the edit form for the selected RMIC00001; the
                                       ' action above sets its phone and saves.
                                       Premi(Controllo(f, "uToolBar"), "cmdMod")
                                       dopo = Righe(g, "CodSede", "Telefono")
                                       ' True requests the double-click, which opens the edit form
                                       ' for RMIC00003; that form gets the same phone, so both
                                       ' rows read 06 123456 afterwards.
                                       Seleziona(g, "CodSede", "RMIC00003", True)
                                       Seleziona(g, "CodSede", "RMIC00001")
                                       doppio = Righe(g, "CodSede", "Telefono")
                                       ' Read from the grid's selected row, proving that the plain
                                       ' click on RMIC00001 moved the selection.
                                       selezionata = g.GetRigaSelezionata.Cells("CodSede").Value.ToString
                                       ' Tab 1 holds the school's teachers' grid, which is read
                                       ' below.
                                       DirectCast(Controllo(f, "Tab_AltriDAti"), DevComponents.DotNetBar.SuperTabControl).SelectedTabIndex = 1
                                       Attendi()
                                       Dim d = DirectCast(Controllo(f, "uGrigliaDocenti"), UcGriglia)
                                       ' Adds a teacher for the selected school through the insert
                                       ' form; the action registered for that form type fills and
                                       ' saves it.
                                       Premi(d, "Tx_NuovaRiga")
                                       ' The teachers' grid reloads in the background: wait for it (20 s at most).
                                       Dim fine As DateTime = Now.AddSeconds(20)
                                       Do
                                           Attendi()
                                           docenti = Righe(d, "Denominazione")
                                       Loop Until docenti.Contains("VERDI UGO") OrElse Now > fine
                                       ' The form is expected to be disposed by this button, which
                                       ' is what chiuso records.
                                       Premi(Controllo(f, "uToolBar"), "CMDeSCI")
                                       chiuso = f.IsDisposed
                                   End Sub)
        Assert.Equal("RMIC00001/|RMIC00003/", prima)
        Assert.Equal("RMIC00001/06 123456|RMIC00003/", dopo)
        Assert.Equal("RMIC00001/06 123456|RMIC00003/06 123456", doppio)
        Assert.Equal("RMIC00001", selezionata)
        ' The seeded teacher plus the one entered, sorted by denomination.
        Assert.Equal("BIANCHI LUCA|VERDI UGO", docenti)
        Assert.True(chiuso)
        ' The phone reached the database, not just the grid.
        Assert.Equal("06 123456", Leggi(db, "SELECT Telefono FROM SediScolastiche WHERE CodSede = 'RMIC00001'").Rows(0)(0))
        Assert.Empty(FinestreAnagrafiche.Messaggi)
    End Sub

    ''' <summary>
    ''' The agency gains a province (the mandates' reload) whose mandate holds middle schools alone: the
    ''' school offices' list keeps Rome's (all types) and adds the new province's middle school.
    ''' </summary>
    <Fact>
    Public Sub SediScolastiche_ProvinciaAggiunta_ElencaLeSediDiEntrambe()
        Const db As String = "dbObtaFen_t09_province"
        Prepara(db, Anno, 906)
        PreparaScuolaEMaterie(db)
        ' A second province, 59, with its own municipality 5900.
        Esegui(db, "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (59, 12, 'LT', 'LATINA')")
        Esegui(db, "INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (5900, 59, 'LATINA', '04100')")
        ' The agency number here is the one passed to Prepara. Only ScuoleMM is 1, so in province
        ' 59 only middle schools are expected.
        Esegui(db, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE) VALUES (@a, 59, 0, 1, 0)", "@a", 906)
        ' Two schools in province 59; only LTMM00001 is expected in the list.
        For Each c In {"LTMM00001", "LTPS00001"}
            Esegui(db, "INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia, IdRegione, xSocio) VALUES (@c, 'SEDE', 5900, 59, 12, '')", "@c", c)
        Next
        ' The mandates are reloaded before the schools, so the school load sees province 59.
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
        Dim err As String = ""
        ' err is passed ByRef and can receive an error text; it is not checked here.
        CALRIRIA.CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(err)
        ' Sorted codes: the Rome school kept, and the one middle school of province 59 added.
        Assert.Equal("LTMM00001|RMIC00001", String.Join("|", CALRIRIA.STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche.Rows.Cast(Of DataRow).Select(Function(r) r("CodSede").ToString).OrderBy(Function(x) x)))
    End Sub

    ''' <summary>The data rows of one of the program's grids (UcGriglia; row 0 is its search row), sorted.</summary>
    Private Shared Function Righe(ByVal g As UcGriglia, ByVal ParamArray colonne() As String) As String
        Dim dw As DataView = g.GetDataViewGrid
        ' Nothing before the grid is bound: an empty result lets the caller's polling loop simply
        ' try again.
        If dw Is Nothing Then Return ""
        ' Rows of the grid's DataView joined like Elenco. DBNull cells become empty text, for
        ' example "RMIC00001/" for a missing phone.
        Return String.Join("|", dw.Cast(Of DataRowView)().Select(Function(r) String.Join("/", colonne.Select(Function(c) r(c).ToString))).OrderBy(Function(x) x))
    End Function

    ''' <summary>
    ''' Clicks a button or menu item of a form or of one of the program's controls, by its designer
    ''' name (first bringing up the tab it lies on), then lets the forms work while the form is open
    ''' (Mono: DoEvents after a modal form closed takes the end of its modal loop away).
    ''' </summary>
    Private Shared Sub Premi(ByVal c As Control, ByVal nome As String)
        ' Found by reflection the way Voce finds it, so Button controls and DotNetBar items can
        ' both be named.
        Dim voce As Object = c.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(c)
        ' TryCast gives Nothing for a menu item that is not a Control, and then no tab is
        ' switched.
        Dim p As Control = TryCast(voce, Control)
        ' Walks up every parent, selecting each DotNetBar tab page that holds the item, outer tabs
        ' included, so the item is on screen when clicked.
        While p IsNot Nothing
            If TypeOf p Is DevComponents.DotNetBar.TabControlPanel AndAlso TypeOf p.Parent Is DevComponents.DotNetBar.TabControl Then
                DirectCast(p.Parent, DevComponents.DotNetBar.TabControl).SelectedTab = DirectCast(p, DevComponents.DotNetBar.TabControlPanel).TabItem
            End If
            p = p.Parent
        End While
        ' Taken before the click, because the click can close and dispose the form.
        Dim f As Form = c.FindForm()
        ' Late-bound call: both WinForms buttons and DotNetBar items have PerformClick.
        voce.PerformClick()
        If f IsNot Nothing AndAlso Not f.IsDisposed AndAlso f.Visible Then Attendi()
    End Sub
    ''' <summary>
    ''' Sub-agents (BI_Anag_SubAgenti, bi_Anagrafica_SubAgente): Frm_Anagrafica_SubAgenti lists the
    ''' agency's sub-agents; "Nuovo" (Frm_Anagrafica_SubAgente_Add) enters one, "Modifica" changes its
    ''' e-mail (its surname suggestions list the agency's sub-agents but the administrator); the
    ''' list and the database show both.
    ''' </summary>
    <Fact>
    Public Sub SubAgenti_ElencaInserisceEModifica()
        ' A database of its own for the sub-agents.
        Const db As String = "dbObtaFen_t09_subagenti"
        Prepara(db, Anno, 906)
        PreparaScuolaEMaterie(db)
        ' The sub-agents grid template, with the four columns this test reads.
        ModelloGriglia("GrigliaSubAgenti2", "Cognome", "Nome", "Login", "Email")
        ' The administrator row, Id 1 and TipoSubAgente 0, which the suggestions list is expected
        ' to leave out.
        Esegui(db, "INSERT INTO AnagraficaSubAgente (Id, Cognome, Nome, Login, Password, TipoSubAgente, isDeleted) VALUES (1, 'AMMINISTRATORE', 'ADMIN', 'admin', 'x', 0, 0)")
        ' The ANAGRAFICASUBAGENTE counter is at 1, so the sub-agent saved next is expected to get
        ' Id 2, as checked below.
        Esegui(db, "INSERT INTO CNF_PROGRESSIVI (CodiceProgressivo, UltimoProgressivo, UltimaData, CarattereSeparatore, Prefisso, PostFisso, LunghezzaCodice) VALUES ('ANAGRAFICASUBAGENTE', 1, GETDATE(), '', '', '', 0)")
        Dim prima As String = "", dopo As String = "", suggeriti As String = ""
        FinestreAnagrafiche.Quando("Frm_Anagrafica_SubAgente_Add",
            Sub(f)
                If f.Text.StartsWith("I N S") Then
                    Controllo(f, "Txt_cognome").Text = "Neri"
                    Controllo(f, "txt_Nome").Text = "Sara"
                    Controllo(f, "txt_User").Text = "sneri"
                    Controllo(f, "txt_Password").Text = "segreta"
                Else
                    ' Read during "Modifica": only the new sub-agent's surname is expected,
                    ' without the administrator.
                    suggeriti = String.Join("|", DirectCast(Controllo(f, "Txt_cognome"), TextBox).AutoCompleteCustomSource.Cast(Of String))
                    Controllo(f, "Text_Email").Text = "sara@agenzia.example"
                End If
                ' Both branches save. The success box each save shows is recorded, which gives two
                ' messages in total.
                DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
            End Sub)
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Anagrafica_SubAgenti
                                           f.Show()
                                           Attendi()
                                           ' The sub-agents list is an iGrid, so RigheGriglia
                                           ' reads it rather than Elenco.
                                           Dim g = DirectCast(Controllo(f, "dgvSubAgenti"), EvteRio.Windows.iGridLib.iGrid)
                                           prima = RigheGriglia(g, "Cognome", "Email")
                                           Voce(f, "Tadd").RaiseClick()
                                           Attendi()
                                           ' Leaves only the new sub-agent selected, so "Modifica"
                                           ' acts on him.
                                           SelezionaLogin(g, "sneri")
                                           Voce(f, "TModifica").RaiseClick()
                                           Attendi()
                                           dopo = RigheGriglia(g, "Cognome", "Email")
                                       End Using
                                   End Sub)
        Assert.Equal("AMMINISTRATORE/", prima)
        ' The administrator has no e-mail, so his row reads "AMMINISTRATORE/".
        Assert.Equal("AMMINISTRATORE/|Neri/sara@agenzia.example", dopo)
        Assert.Equal("Neri", suggeriti)
        ' Id 2 follows from the counter seeded at 1.
        Assert.Equal("2/Neri/sneri/sara@agenzia.example", String.Join("/", Leggi(db, "SELECT Id, Cognome, Login, Email FROM AnagraficaSubAgente WHERE Id > 1").Rows(0).ItemArray))
        Assert.Equal(2, FinestreAnagrafiche.Messaggi.Where(Function(m) m.Contains("Operazione conclusa con successo")).Count)
        ' The two success messages are the only ones, so no alarm or unexpected window appeared.
        Assert.Equal(2, FinestreAnagrafiche.Messaggi.Count)
    End Sub

    ''' <summary>
    ''' A new teacher in Frm_Anagrafica_Add (ROSSI ANNA, chair A1, seat RMIC00001): "Abbina Mappa"
    ''' pressed (Frm_Add_ClassiDocente answered by the test's own Quando), then saved.
    ''' </summary>
    Private Shared Sub SalvaNuovoDocenteConMappa()
        ' The form is not disposed here; a successful save is expected to close it.
        FinestreAnagrafiche.Esegui(Sub()
                                       Dim f As New Frm_Anagrafica_Add()
                                       f.Show()
                                       Attendi()
                                       ' The school is set first, because the class picker lists
                                       ' the classes of the school chosen.
                                       Controllo(f, "SLE_Presidenza").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Presidenza"), "RMIC00001")
                                       Controllo(f, "Txtcognome").Text = "Rossi"
                                       Controllo(f, "txtNome").Text = "Anna"
                                       Controllo(f, "Text_Denominazione").Text = "ROSSI ANNA"
                                       Controllo(f, "Text_CodiceFiscale").Text = "RSSNNA"
                                       ' The chair is set through EditValue by reflection, as for
                                       ' the school above.
                                       Controllo(f, "SLE_Cattedra").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Cattedra"), "A1")
                                       ' Opens Frm_Add_ClassiDocente modally, answered by the
                                       ' action the calling test registered; Premi returns after
                                       ' the picker is done.
                                       Premi(f, "cmdAbbinaMappa")
                                       ' The save then writes the teacher together with the
                                       ' classes ticked in the picker.
                                       DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
                                   End Sub)
    End Sub

    ''' <summary>The sub-agents grid with the row of login iLogin selected, the others not.</summary>
    Private Shared Sub SelezionaLogin(ByVal g As EvteRio.Windows.iGridLib.iGrid, ByVal iLogin As String)
        For Each r As EvteRio.Windows.iGridLib.iGRow In g.Rows
            ' Each row's selection is set to the result of the comparison, so any row selected
            ' before is cleared.
            r.Selected = CStr(r.Cells("Login").Value) = iLogin
        Next
    End Sub

    ''' <summary>The rows of an iGrid, as text of the given columns, sorted.</summary>
    Private Shared Function RigheGriglia(ByVal g As EvteRio.Windows.iGridLib.iGrid, ByVal ParamArray colonne() As String) As String
        ' Appending "" turns a Nothing cell value into empty text rather than dropping the field.
        Return String.Join("|", g.Rows.Cast(Of EvteRio.Windows.iGridLib.iGRow)().Select(Function(r) String.Join("/", colonne.Select(Function(c) CStr(r.Cells(c).Value & "")))).OrderBy(Function(x) x))
    End Function
    ''' <summary>
    ''' Company and licence sheet (BI_Stru_SchedaAziendale): Frm_registrazione, for a year with no
    ''' sheet yet, lists the mandates (provinces and publishers) the remote server holds for the
    ''' agency picked; with the mandates removed the save is refused; a mandate added with
    ''' Frm_Add_ProvinceMandato and a changed phone are saved:
    ''' the mandates to the remote server, the sheet to the local licence database (with no key).
    ''' </summary>
    <Fact>
    Public Sub Registrazione_ElencaMandatiESalvaLaScheda()
        Const db As String = "dbObtaFen_t09_registrazione"
        ' The remote database, shared across runs. The Finally block removes what is written to it
        ' here.
        Const remoto As String = "dbServiziEditoriali"
        Prepara(db, Anno, 907)
        PreparaScuolaEMaterie(db)
        Esegui(db, "INSERT INTO Regioni (IDRegione, Regione) VALUES (12, 'LAZIO')")
        ' The province and region tables are set to Nothing after the region insert, so the form
        ' reads them again from this database.
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Province._DtProvince = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Regioni._DtRegioni = Nothing
        Dim righe As String = "", aperta As Boolean = True, rifiutata As Boolean
        Try
            ' High ids (9907, 9058, 9007, 9008) keep these remote rows apart from the ones the
            ' cleanup leaves alone.
            Esegui(remoto, "INSERT INTO Sezioni (IdSezAlnerel, RagSoc) VALUES (9907, 'SEZIONE PROVA')")
            Esegui(remoto, "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (9058, 12, 'RM', 'ROMA')")
            Esegui(remoto, "INSERT INTO Editori (CODED, EDITORE) VALUES (9007, 'EDITORE PROVA'), (9008, 'SECONDO EDITORE')")
            ' Positional values in the table's column order; 907 is the agency picked in the form
            ' below.
            Esegui(remoto, "INSERT INTO AgenzieAlnerel VALUES (907, 9907, '01/01/2020', 'RM', 'A907', 0, 'C907', 'AGENZIA 907', 'VIA REMOTA 1', '00100', 0, 9058, 12, '01234567890', '06 111', '', '', 'agenzia@907.example', '', '', 'N', 'N', 0, '', '', '', '', '', '', 0, 0, 0, 0, 'pec@907.example', 'SDI907')")
            ' The agency's one remote mandate: province 9058 with every school type, for publisher
            ' 9007.
            Esegui(remoto, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (907, 9058, 1, 1, 1, 9007)")
            ' Province 9058 is also written locally; ROMA is the province name expected in the
            ' mandates grid.
            Esegui(db, "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (9058, 12, 'RM', 'ROMA')")
            ' The year's row as the splash writes it after a refused start (agency -1, no licence).
            Dim err As String = ""
            Dim vuota As New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria() With {.AnnoSociale = Anno.ToString}
            ' Returns False on failure with the reason in err, which becomes the assertion
            ' message.
            Assert.True(vuota._inserisciriga(vuota, err), err)
            FinestreAnagrafiche.Quando("Frm_Add_ProvinceMandato",
                Sub(f)
                    ' Publisher 9008 and province 9058 with middle schools only, which is why the
                    ' saved mandate has ScuoleSU False.
                    Controllo(f, "SLE_Editore").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Editore"), 9008)
                    Controllo(f, "SLE_Province").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Province"), 9058)
                    DirectCast(Controllo(f, "CK_MM"), CheckBox).Checked = True
                    ' Aggiungi adds the choice inside the picker, and Salva then returns it to the
                    ' sheet.
                    DirectCast(Controllo(f, "CmdAggiungi"), Button).PerformClick()
                    DirectCast(Controllo(f, "Cmdsalva"), Button).PerformClick()
                End Sub)
            FinestreAnagrafiche.Esegui(Sub()
                                           Dim f As New Frm_registrazione("", "", False)
                                           f.Show()
                                           Attendi()
                                           Dim agenzia = Controllo(f, "SLE_Agenzia")
                                           ' Picking agency 907 loads the mandates the remote
                                           ' server holds for it.
                                           agenzia.GetType().GetProperty("EditValue").SetValue(agenzia, 907)
                                           Attendi()
                                           ' The one remote mandate: its publisher and its
                                           ' province name.
                                           righe = RigheGriglia(DirectCast(Controllo(f, "dgvEditori"), EvteRio.Windows.iGridLib.iGrid), "Editore", "NomeProvincia")
                                           Controllo(f, "txtTel1").Text = "06 999"
                                           ' Every mandate is removed, so the save just after it
                                           ' meets an empty grid.
                                           Premi(f, "CmdDelTuttaTabella")
                                           ' Refused with the "GRIGLIA VUOTA" alarm; the form
                                           ' stays open, which rifiutata records.
                                           Premi(f, "CmdSalvaEdEsci")
                                           rifiutata = Not f.IsDisposed
                                           ' Opens Frm_Add_ProvinceMandato, answered by the action
                                           ' above with the new mandate.
                                           Premi(f, "cmdAddRiga")
                                           Premi(f, "CmdSalvaEdEsci")
                                           ' After the successful save the form is disposed, so
                                           ' aperta ends False.
                                           aperta = Not f.IsDisposed
                                       End Sub)
            Assert.Equal("EDITORE PROVA/ROMA", righe)
            Assert.True(rifiutata)
            Assert.False(aperta)
            ' Exactly two messages: the empty-grid alarm, then the success box.
            Assert.Equal(2, FinestreAnagrafiche.Messaggi.Count)
            Assert.Contains("GRIGLIA VUOTA", FinestreAnagrafiche.Messaggi(0))
            Assert.Contains("Terminata con successo", FinestreAnagrafiche.Messaggi(1))
            ' Only the 9008 row is left for agency 907: the removed 9007 mandate is gone from the
            ' remote server, and the new one has ScuoleSU False.
            Assert.Equal("907/9008/False", String.Join("|", Leggi(remoto, "SELECT IdAgenzia, CodEd, ScuoleSU FROM AgenzieProvince WHERE IdAgenzia = 907 ORDER BY CodEd").Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r.ItemArray))))
            ' The sheet is read from the licence database, by the year.
            Dim scheda As DataRow = Leggi("dbObtaFenLicenza", "SELECT Idagenzia, RagSoc, TelUff1, CodiceKey FROM AgenziaLicenzataria WHERE AnnoSociale = @a", "@a", Anno).Rows(0)
            ' The trailing empty field is CodiceKey; the phone is the one typed, not the remote 06
            ' 111.
            Assert.Equal("907/AGENZIA 907/06 999/", String.Join("/", scheda.ItemArray))
        Finally
            ' Removes everything this test wrote outside its own database, so the same ids can be
            ' inserted again on the next run.
            Esegui("dbObtaFenLicenza", "DELETE FROM AgenziaLicenzataria WHERE AnnoSociale = @a", "@a", Anno)
            Esegui(remoto, "DELETE FROM AgenzieProvince WHERE IdAgenzia = 907")
            Esegui(remoto, "DELETE FROM AgenzieAlnerel WHERE IdAgenziaAlnerel = 907")
            Esegui(remoto, "DELETE FROM Editori WHERE CODED IN (9007, 9008)")
            Esegui(remoto, "DELETE FROM Province WHERE IDProvincia = 9058")
            Esegui(remoto, "DELETE FROM Sezioni WHERE IdSezAlnerel = 9907")
        End Try
    End Sub
    ''' <summary>
    ''' Frm_Anagrafica_SubAgente_Add: without a surname the sub-agent is refused (the alarm names it) and
    ''' nothing is saved. The register's column template is not there yet: it opens fetching it over FTP
    ''' (FrmDownLoadXmlFile, which hides itself) and then still answers.
    ''' </summary>
    <Fact>
    Public Sub SubAgenti_SenzaCognome_Rifiutato()
        Const db As String = "dbObtaFen_t09_subagenti2"
        Prepara(db, Anno, 908)
        PreparaScuolaEMaterie(db)
        ' Backslash separators inside the test's folder; this is the template path the program is
        ' given below.
        Dim modello As String = Cartella & "\XmlFile\Grid\SubAgenti\ConfigSubAgenti3.xml"
        ' With the template deleted, the sub-agents form has to fetch it when it opens.
        System.IO.File.Delete(modello)
        Imposta("ModuleFileGrid", "GrigliaSubAgenti2", modello)
        ' The folder setting the download uses.
        Imposta("ModuloDirectory", "XMLGridDirectory", Cartella & "\XMLFILE\Grid_")
        ' The FTP server on the loopback address, at the port from FTP_PORT or at 2121 when that
        ' variable is not set.
        Imposta("CalririaFTP", "ServerFtp", "127.0.0.1:" & If(Environment.GetEnvironmentVariable("FTP_PORT"), "2121"))
        Dim aperto As Boolean, attivo As Boolean
        FinestreAnagrafiche.Quando("Frm_Anagrafica_SubAgente_Add",
            Sub(f)
                Controllo(f, "txt_Nome").Text = "Sara"
                Controllo(f, "txt_User").Text = "sneri"
                DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
                aperto = Not f.IsDisposed AndAlso f.Visible
            End Sub)
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Anagrafica_SubAgenti
                                           f.Show()
                                           Attendi()
                                           ' Read after loading: the form is enabled once the
                                           ' download is done.
                                           attivo = f.Enabled
                                           ' No Attendi follows: the modal insert form is answered
                                           ' inside RaiseClick.
                                           Voce(f, "Tadd").RaiseClick()
                                       End Using
                                   End Sub)
        ' The template exists again, so it was downloaded.
        Assert.True(System.IO.File.Exists(modello))
        Assert.True(attivo)
        Assert.True(aperto)
        ' The only message is the surname alarm. The download form hides itself, so Rispondi,
        ' which skips windows that are not visible, records nothing for it.
        Assert.Equal({"<font color='DARKRED'><p>Cognome Obbligatorio</p></font>"}, FinestreAnagrafiche.Messaggi)
        ' No sub-agent row at all, so the refused save wrote nothing.
        Assert.Equal(0, Leggi(db, "SELECT Id FROM AnagraficaSubAgente").Rows.Count)
    End Sub
    ''' <summary>
    ''' Frm_Anagrafica_Add, "Abbina Mappa": Frm_Add_ClassiDocente lists the classes the school's
    ''' adoptions hold; the one ticked is saved as the new teacher's class at that school.
    ''' </summary>
    <Fact>
    Public Sub Docenti_ClasseScelta_Salvata()
        Const db As String = "dbObtaFen_t09_classi"
        Prepara(db, Anno, 909)
        PreparaScuolaEMaterie(db)
        ' A school building, RMEE00011, under seat RMIC00001; the picker reaches classes through
        ' it.
        Esegui(db, "INSERT INTO Scuole (CodScuola, NomeScuola, CodSede, IdComune, IdProvincia, TipoIstituto) VALUES ('RMEE00011', 'PLESSO UNO', 'RMIC00001', 5800, 58, 'EE')")
        ' Only class 3B has a map row.
        Esegui(db, "INSERT INTO MappaScuola (CodScuola, TipoScuola, Classe, Sezione, Alunni) VALUES ('RMEE00011', 'EE', '3', 'B', 20)")
        ' Adoptions cover 3B and 4A, and both are expected in the picker, so the list follows the
        ' adoptions.
        Esegui(db, "INSERT INTO Adozioni (CodScuola, Classe, Sezione, CodSperimentazione, CodSpecializzazione, Combinazione) VALUES ('RMEE00011', '3', 'B', '', '', 'ORDINARIO'), ('RMEE00011', '4', 'A', '', '', 'ORDINARIO')")
        ' Reloaded after the inserts, so the grouped adoptions include them.
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniRaggruppate()
        Dim classi As String = ""
        FinestreAnagrafiche.Quando("Frm_Add_ClassiDocente",
            Sub(f)
                Dim g = DirectCast(Controllo(f, "IGridMappa"), EvteRio.Windows.iGridLib.iGrid)
                ' Only Normal rows are kept, leaving out group and other non-data rows of the
                ' iGrid.
                Dim righe = g.Rows.Cast(Of EvteRio.Windows.iGridLib.iGRow).Where(Function(r) r.Type = EvteRio.Windows.iGridLib.iGRowType.Normal).ToList()
                classi = String.Join("|", righe.Select(Function(r) r.Cells("Classe").Value & r.Cells("Sezione").Value).OrderBy(Function(x) x))
                Dim terza = righe.Single(Function(r) CStr(r.Cells("Classe").Value) = "3")
                g.CurCell = terza.Cells("Sel")
                ' Invokes the grid's protected OnKeyDown with Space on the Sel cell, the way a
                ' keyboard user ticks a row; the current cell must be set first.
                g.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New KeyEventArgs(Keys.Space)})
                DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
            End Sub)
        SalvaNuovoDocenteConMappa()
        Assert.Equal("3B|4A", classi)
        ' The one saved row: teacher code, class 3, section B, at the seat.
        Assert.Equal("ROSSI ANNAA1/3/B/RMIC00001", String.Join("/", Leggi(db, "SELECT Codice_Docenti, Classe, Sezione, CodSede_Scuole FROM TBL_DOCENTEMAPPACLASSI").Rows(0).ItemArray))
        Assert.Empty(FinestreAnagrafiche.Messaggi)
    End Sub
    ''' <summary>
    ''' Sub-agents, "Modifica" (Frm_Anagrafica_SubAgente_Add) on a sub-agent living in Rome: the municipality cleared and the
    ''' sub-agent saved, he is saved with no municipality and no province.
    ''' </summary>
    <Fact>
    Public Sub SubAgenti_ComuneTolto_SalvatoSenzaComune()
        Const db As String = "dbObtaFen_t09_i44comune"
        Prepara(db, Anno, 4434)
        PreparaScuolaEMaterie(db)
        ' Municipalities are loaded so the form shows ROMA for municipality 5800.
        CALRIRIA.CARICAMENTODATI.Comuni.CaricaComuni()
        ModelloGriglia("GrigliaSubAgenti2", "Cognome", "Login")
        ' A sub-agent in Rome (5800 and 58), TipoSubAgente 1.
        Esegui(db, "INSERT INTO AnagraficaSubAgente (Id, Cognome, Nome, Login, Password, TipoSubAgente, AttivaScadenzaPwd, isDeleted, IdComune, IdProvincia) VALUES (2, 'NERI', 'SARA', 'sneri', 'y', 1, 0, 0, 5800, 58)")
        Dim comune As String = ""
        FinestreAnagrafiche.Quando("Frm_Anagrafica_SubAgente_Add",
            Sub(f)
                comune = Controllo(f, "Text_Comune").Text
                Controllo(f, "Text_Comune").Text = ""
                ' Runs the municipality box's validation on the cleared text before the save reads
                ' it.
                f.ValidateChildren()
                DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
            End Sub)
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Anagrafica_SubAgenti
                                           f.Show()
                                           Attendi()
                                           Dim g = DirectCast(Controllo(f, "dgvSubAgenti"), EvteRio.Windows.iGridLib.iGrid)
                                           SelezionaLogin(g, "sneri")
                                           Voce(f, "TModifica").RaiseClick()
                                           Attendi()
                                       End Using
                                   End Sub)
        Assert.Equal("ROMA", comune)
        ' A cleared municipality is stored as -1, and so is its province.
        Assert.Equal("-1/-1", String.Join("/", Leggi(db, "SELECT IdComune, IdProvincia FROM AnagraficaSubAgente WHERE Id = 2").Rows(0).ItemArray))
        Assert.Equal(1, FinestreAnagrafiche.Messaggi.Count)
        Assert.Contains("Operazione conclusa con successo", FinestreAnagrafiche.Messaggi(0))
    End Sub
    ''' <summary>
    ''' Sub-agents: "Cancella" on a sub-agent with a school in his zone, confirmed, takes him out of the
    ''' list and the database, and the school out of the zones; the administrator stays.
    ''' </summary>
    <Fact>
    Public Sub SubAgenti_Cancella_SubAgenteRimosso()
        Const db As String = "dbObtaFen_t09_i44cancella"
        Prepara(db, Anno, 4435)
        ModelloGriglia("GrigliaSubAgenti2", "Cognome", "Nome", "Login")
        ' The administrator and a sub-agent, Id 2, who is to be deleted.
        Esegui(db, "INSERT INTO AnagraficaSubAgente (Id, Cognome, Nome, Login, Password, TipoSubAgente, isDeleted) VALUES (1, 'AMMINISTRATORE', 'ADMIN', 'admin', 'x', 0, 0), (2, 'NERI', 'SARA', 'sneri', 'y', 1, 0)")
        ' A zone school held by sub-agent 2; the delete is expected to remove it too.
        Esegui(db, "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE00011', 2, 0)")
        Dim dopo As String = ""
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Anagrafica_SubAgenti
                                           f.Show()
                                           Attendi()
                                           Dim g = DirectCast(Controllo(f, "dgvSubAgenti"), EvteRio.Windows.iGridLib.iGrid)
                                           SelezionaLogin(g, "sneri")
                                           Voce(f, "TCancella").RaiseClick()
                                           Attendi()
                                           dopo = RigheGriglia(g, "Cognome")
                                       End Using
                                   End Sub)
        Assert.Equal("AMMINISTRATORE", dopo)
        ' Only Id 1 is left.
        Assert.Equal({1}, Leggi(db, "SELECT Id FROM AnagraficaSubAgente").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray)
        Assert.Equal(0, Leggi(db, "SELECT CodMeccanografico FROM ZonaAgenti").Rows.Count)
        Assert.Equal(1, FinestreAnagrafiche.Messaggi.Count)
        Assert.Contains("Sicuro di voler Cancellare il Sub Agente <b>NERI SARA</b>", FinestreAnagrafiche.Messaggi(0))
    End Sub
    ''' <summary>
    ''' Frm_Add_ClassiDocente on a seat whose two schools both hold class 3B: both rows ticked, then
    ''' the first unticked again, and class 4A of a specialization ticked; both classes are saved for
    ''' the new teacher, 4A with its specialization.
    ''' </summary>
    <Fact>
    Public Sub Docenti_StessaClasseInDueScuole_Salvata()
        Const db As String = "dbObtaFen_t09_i44classi"
        Prepara(db, Anno, 4449)
        PreparaScuolaEMaterie(db)
        ' Two buildings under the same seat.
        Esegui(db, "INSERT INTO Scuole (CodScuola, NomeScuola, CodSede, IdComune, IdProvincia, TipoIstituto) VALUES ('RMEE00011', 'PLESSO UNO', 'RMIC00001', 5800, 58, 'EE'), ('RMEE00012', 'PLESSO DUE', 'RMIC00001', 5800, 58, 'EE')")
        ' Both buildings hold class 3B.
        Esegui(db, "INSERT INTO MappaScuola (CodScuola, TipoScuola, Classe, Sezione, Alunni) VALUES ('RMEE00011', 'EE', '3', 'B', 20), ('RMEE00012', 'EE', '3', 'B', 18)")
        ' 4A comes with specialization SP1, which is expected in the saved row.
        Esegui(db, "INSERT INTO Adozioni (CodScuola, Classe, Sezione, CodSperimentazione, CodSpecializzazione, Combinazione) VALUES ('RMEE00011', '3', 'B', '', '', 'ORDINARIO'), ('RMEE00012', '3', 'B', '', '', 'ORDINARIO'), ('RMEE00011', '4', 'A', '', 'SP1', 'SPECIALE')")
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniRaggruppate()
        Dim righe As Integer
        FinestreAnagrafiche.Quando("Frm_Add_ClassiDocente",
            Sub(f)
                Dim g = DirectCast(Controllo(f, "IGridMappa"), EvteRio.Windows.iGridLib.iGrid)
                Dim dati = g.Rows.Cast(Of EvteRio.Windows.iGridLib.iGRow).Where(Function(r) r.Type = EvteRio.Windows.iGridLib.iGRowType.Normal).ToList()
                Dim terze = dati.Where(Function(r) CStr(r.Cells("Classe").Value) = "3").ToList()
                ' One 3B row per building, so 2.
                righe = terze.Count
                ' Ticks the first 3B, then the second, unticks the first again, then ticks 4A:
                ' four key presses leaving the second 3B and 4A ticked.
                For Each r In terze.Concat({terze(0), dati.Single(Function(x) CStr(x.Cells("Classe").Value) = "4")})
                    g.CurCell = r.Cells("Sel")
                    g.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New KeyEventArgs(Keys.Space)})
                Next
                DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
            End Sub)
        SalvaNuovoDocenteConMappa()
        Assert.Empty(FinestreAnagrafiche.Messaggi)
        Assert.Equal(2, righe)
        ' One 3B row plus 4A with SP1 in the specialization column; the sperimentazione column is
        ' empty in both.
        Assert.Equal({"3/B//", "4/A//SP1"}, Leggi(db, "SELECT Classe, Sezione, CodiceSperim_Mappa, CodiceSpecializ_Mappa FROM TBL_DOCENTEMAPPACLASSI ORDER BY Classe").Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r.ItemArray)).ToArray)
    End Sub
    ''' <summary>
    ''' Frm_Anagrafica_Add, "Modifica" of a teacher with class 3B at his school, saved twice: the class
    ''' map and its local copy each hold the class once.
    ''' </summary>
    <Fact>
    Public Sub Docenti_SalvatoDueVolte_ClasseUnaVolta()
        Const db As String = "dbObtaFen_t09_i46classi"
        Prepara(db, Anno, 4655)
        PreparaScuolaEMaterie(db)
        SeminaDocente(db)
        ' Class 3B for the seeded teacher at RMIC00001; the form's saves must not add it again.
        Esegui(db, "INSERT INTO TBL_DOCENTEMAPPACLASSI (Codice_Docenti, Classe, Sezione, CodiceSperim_Mappa, CodiceSpecializ_Mappa, CodSede_Scuole, codfis_docenti) VALUES ('BIANCHI LUCAA1', 3, 'B', '', '', 'RMIC00001', 'BNCLCU')")
        FinestreAnagrafiche.Esegui(Sub()
                                       ' Opened and saved twice without changes.
                                       For volta As Integer = 1 To 2
                                           Dim f As New Frm_Anagrafica_Add("BIANCHI LUCAA1", "RMIC00001")
                                           f.Show()
                                           Attendi()
                                           ' The save runs with the form's values unchanged.
                                           DirectCast(Controllo(f, "CmdSalva"), Button).PerformClick()
                                           Attendi()
                                       Next
                                   End Sub)
        Assert.Empty(FinestreAnagrafiche.Messaggi)
        Assert.Equal({"3/B"}, Leggi(db, "SELECT Classe, Sezione FROM TBL_DOCENTEMAPPACLASSI").Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r.ItemArray)).ToArray)
        ' The local copy also holds the class exactly once.
        Assert.Equal({"3/B"}, Leggi(db, "SELECT Classe, Sezione FROM TBL_DOCENTEMAPPACLASSI_LOCALE").Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r.ItemArray)).ToArray)
    End Sub
    ''' <summary>
    ''' Sub-agents, "Aggiungi/Elimina colonne" (FrmSettingColonneGrid): a column unticked is saved in
    ''' the grid's template and hidden in the list.
    ''' </summary>
    <Fact>
    Public Sub SubAgenti_ColonnaTolta_Nascosta()
        Const db As String = "dbObtaFen_t09_colonne"
        Prepara(db, Anno, 910)
        ' A template with two columns; the column named EMAIL is then unticked.
        ModelloGriglia("GrigliaSubAgenti2", "Cognome", "Email")
        Dim visibili As String = ""
        FinestreAnagrafiche.Quando("FrmSettingColonneGrid",
            Sub(f)
                ' Tutti returns the window's controls; the column dialog is expected to hold a
                ' single CheckedListBox.
                Dim lista = Tutti(f).OfType(Of CheckedListBox)().Single()
                ' Items are matched by exact text. A missing "EMAIL" gives index -1, which makes
                ' SetItemChecked throw.
                lista.SetItemChecked(lista.Items.IndexOf("EMAIL"), False)
                DirectCast(Controllo(f, "cmdOk"), Button).PerformClick()
            End Sub)
        FinestreAnagrafiche.Esegui(Sub()
                                       Using f As New Frm_Anagrafica_SubAgenti
                                           f.Show()
                                           Attendi()
                                           ' Opens FrmSettingColonneGrid modally, answered by the
                                           ' action above.
                                           Premi(f, "Tx_AggiugiEliminaColonne")
                                           Dim g = DirectCast(Controllo(f, "dgvSubAgenti"), EvteRio.Windows.iGridLib.iGrid)
                                           ' Keys of the columns still visible.
                                           visibili = String.Join("|", g.Cols.Cast(Of EvteRio.Windows.iGridLib.iGCol).Where(Function(c) c.Visible).Select(Function(c) c.Key))
                                       End Using
                                   End Sub)
        Assert.Equal("Cognome", visibili)
        ' That box is not a FrmMessageBox and has no action, so Rispondi records it as its type
        ' name and text, then closes it.
        Assert.Equal({"MessageBoxForm: Aggiorna Campi!"}, FinestreAnagrafiche.Messaggi)
    End Sub
End Class

''' <summary>
''' Runs forms code on an STA thread (it-IT, as the program) and answers the modal windows it opens, as a
''' user would: a message box (FrmMessageBox, FlyoutDialog) is recorded and answered with its positive
''' button; another modal form goes to the action given for its type name and is closed if left open.
''' </summary>
Friend Class FinestreAnagrafiche
    ''' <summary>
    ''' Cleared at the start of each Esegui and read by the assertions after it.
    ''' </summary>
    Friend Shared ReadOnly Messaggi As New List(Of String)
    ''' <summary>
    ''' Actions keyed by form type name; Esegui clears them once its body is done.
    ''' </summary>
    Private Shared ReadOnly _Azioni As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' A form answered once is skipped on later ticks, even while it stays open.
    ''' </summary>
    Private Shared ReadOnly _Visti As New HashSet(Of Form)

    ''' <summary>
    ''' Must be called before Esegui. A second registration for the same name replaces the first.
    ''' </summary>
    Friend Shared Sub Quando(ByVal tipo As String, ByVal azione As Action(Of Form))
        _Azioni(tipo) = azione
    End Sub

    Friend Shared Sub Esegui(ByVal corpo As Action)
        Messaggi.Clear()
        SuThreadSTA(Sub()
                        ' The caller's cultures are kept, so they can be restored in the Finally
                        ' block.
                        Dim cultura = Thread.CurrentThread.CurrentCulture, culturaUI = Thread.CurrentThread.CurrentUICulture
                        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
                        Thread.CurrentThread.CurrentUICulture = Thread.CurrentThread.CurrentCulture
                        ' Disposing the timer at the end of the Using block stops the answering.
                        Using Risponditore()
                            Try
                                ' The body runs with the timer active, so modal windows it opens
                                ' are answered while the call that opened them waits.
                                corpo()
                            Finally
                                ' Clearing the actions here means none of them carries over to a
                                ' later Esegui.
                                _Azioni.Clear()
                                Thread.CurrentThread.CurrentCulture = cultura
                                Thread.CurrentThread.CurrentUICulture = culturaUI
                            End Try
                        End Using
                    End Sub)
    End Sub

    Private Shared Function Risponditore() As System.Windows.Forms.Timer
        ' A WinForms Timer ticks on the thread's message loop, so it also fires inside modal
        ' loops, here every 100 ms.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub() Rispondi()
        t.Start()
        Return t
    End Function

    Private Shared Sub Rispondi()
        ' Not while a form is still being shown (its Shown handler may let events run): a user
        ' answers a window once it is up.
        If New Diagnostics.StackTrace().GetFrames().Any(Function(fr) fr.GetMethod().Name = "OnShown") Then Return
        ' The list is copied first because answering a window closes it and changes OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' Only modal, visible and shown windows not answered before are handled.
            If Not f.Modal OrElse Not f.Visible OrElse Not Mostrata(f) OrElse Not _Visti.Add(f) Then Continue For
            If TypeOf f Is FrmMessageBox Then
                ' The box's text is recorded before its positive button answers it.
                Messaggi.Add(Controllo(f, "lblTesto").Text)
                DirectCast(Controllo(f, "Button_Positivo"), Button).PerformClick()
            ElseIf TypeOf f Is DevExpress.XtraBars.Docking2010.Customization.FlyoutDialog Then
                Messaggi.Add(String.Join(" ", Tutti(f).OfType(Of Label)().Select(Function(l) l.Text)))
                ' The first OK or Yes button. With none found, setting DialogResult to Yes closes
                ' the dialog.
                Dim si = Tutti(f).OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.DialogResult = DialogResult.Yes)
                If si IsNot Nothing Then si.PerformClick() Else f.DialogResult = DialogResult.Yes
            ElseIf _Azioni.ContainsKey(f.GetType().Name) Then
                ' Attendi(5) runs before the action.
                Attendi(5)
                ' A timer of its own answers the windows the action itself opens, such as the
                ' picker from the teachers' form.
                Using Risponditore()
                    Try
                        _Azioni(f.GetType().Name)(f)
                    Catch ex As Exception
                        ' The failure is recorded as type name and exception text, and the form is
                        ' still closed below.
                        Messaggi.Add(f.GetType().Name & ": " & ex.ToString)
                    End Try
                End Using
                ' A form the action left open is closed, so its modal loop ends.
                If Not f.IsDisposed AndAlso f.Visible Then f.Close()
            Else
                ' An unexpected modal window is recorded as type name and title, then closed.
                Messaggi.Add(f.GetType().Name & ": " & f.Text)
                f.Close()
            End If
        Next
    End Sub
End Class
