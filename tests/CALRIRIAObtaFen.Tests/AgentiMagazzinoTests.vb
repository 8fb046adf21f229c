Imports System.Reflection
Imports System.Threading
Imports CALRIRIA.GRIGLIA.uc

''' <summary>
''' The sub-agents' and warehouse jobs of the main program, behind the licence check (the forms are
''' opened directly, with the session the splash leaves): sub-agents' zones this year and next, the
''' commission panel and the warehouse forms (load, unload, movements), against the SQL Server stand-in.
''' </summary>
Public Class AgentiMagazzinoTests
    Friend Const Anno As Integer = 2034
    Friend Const IdAgente As Integer = 1201

    ''' <summary>Province, town, two primary schools (and their seats) with their first classes and a third one, one sub-agent.</summary>
    Friend Shared Sub Archivio(ByVal iDb As String)
        Sessione.Prepara(iDb, Anno, 1201, "RM")
        Esegui(iDb, "INSERT INTO Regioni (IDRegione, Regione) VALUES (12, 'Lazio')")
        Esegui(iDb, "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (58, 12, 'RM', 'Roma')")
        Esegui(iDb, "INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (5801, 58, 'Roma', '00100')")
        Esegui(iDb, "INSERT INTO Scuole (CodScuola, CodSede, NomeScuola, Indirizzo, IdComune, IdProvincia, TipoIstituto) VALUES " &
               "('RMEE000011', 'RMEE000011', 'Scuola Garibaldi', 'Via Roma 1', 5801, 58, 'EE'), " &
               "('RMEE000022', 'RMEE000022', 'Scuola Mazzini', 'Via Po 2', 5801, 58, 'EE')")
        Esegui(iDb, "INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia, TipoScuola, ScuolaStatale) VALUES " &
               "('RMEE000011', 'Garibaldi', 5801, 58, 'EE', 1), ('RMEE000022', 'Mazzini', 5801, 58, 'EE', 1)")
        Esegui(iDb, "INSERT INTO MappaScuola (CodScuola, TipoScuola, Sezione, Classe, Alunni) VALUES " &
               "('RMEE000011', 'EE', 'A', '1', 20), ('RMEE000011', 'EE', 'B', '1', 18), ('RMEE000022', 'EE', 'A', '1', 25), ('RMEE000011', 'EE', 'A', '3', 14)")
        Esegui(iDb, "INSERT INTO AnagraficaSubAgente (Id, Cognome, Nome, isDeleted) VALUES (@id, 'Rossi', 'Mario', 0)", "@id", IdAgente)
    End Sub

    ''' <summary>
    ''' What the splash loads after an administrator's login (Frm_Splash's own loaders): the
    ''' agency's provinces and publishers, the class map, the grid templates and toolbars, the
    ''' adoptions for the statistics; the lists the forms load on first use are not loaded yet.
    ''' </summary>
    Friend Shared Sub DatiDopoAccesso()
        SuThreadSTA(Sub()
                        Using s As New CALRIRIA.ObtaFen.Frm_Splash
                            For Each m As String In {"InizializzaAgenzieProvince", "InizializzaTuttaMappaScuola", "CaricaTemplateGriglia", "CaricaToolBar"}
                                GetType(CALRIRIA.ObtaFen.Frm_Splash).GetMethod(m, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(s, Nothing)
                            Next
                        End Using
                    End Sub)
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniStampesStatistiche()
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino.Articoli._DtElencoArticoli = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DtElencoDocumenti = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Anagrafica_Magazzino._DtElencoMagazzini = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.GruppiEditoriali._DtGruppiEditoriali = Nothing
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti = Nothing
    End Sub

    ''' <summary>
    ''' The zones of this year: in Frm_SubAgente_Zonario_v2 the sub-agent is chosen, a school is
    ''' picked among those to assign and added; his zone grid shows it, ZonaAgenti holds it, his zone's
    ''' print lists it, the start-of-cycle print (Frm_StampaSubAgente_InizioCiclo) counts its classes
    ''' and pupils and the print of all sub-agents its third-year pupils.
    ''' </summary>
    <Fact>
    Public Sub UnaScuolaAssegnataEntraNelloZonarioENellaStampaInizioCiclo()
        Const Db As String = "dbObtaFen_t12_zone"
        Archivio(Db)
        DatiDopoAccesso()
        Dim d As New Dialoghi()
        d.Quando("Frm_StampaSubAgente_InizioCiclo", Sub(f)
                                                        Attendi()
                                                        Campo(Of CheckBox)(f, "ck_1_elementare").Checked = True
                                                        Campo(Of Button)(f, "CmdStampElenco").PerformClick()
                                                    End Sub)
        Dim zona As String() = Nothing, daAssegnare As Integer
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_SubAgente_Zonario_v2()
                         f.Show()
                         Attendi()
                         Campo(Of DevExpress.XtraEditors.SearchLookUpEdit)(f, "SLE_SubAgente").EditValue = IdAgente
                         Attendi()
                         Dim libere = Campo(Of ucGriglia)(f, "uGridDaAssegnare")
                         daAssegnare = libere.GetRowCount
                         Scegli(libere, "codice", "RMEE000011")
                         Campo(Of Button)(f, "cmdAssocia").PerformClick()
                         Attendi()
                         Dim zonario = Campo(Of ucGriglia)(f, "uGridZonario")
                         zona = Enumerable.Range(0, zonario.GetRowCount).Select(Function(i) zonario.GetCellValue(i, "codice").ToString).ToArray
                         Campo(Of Button)(f, "CmStampElenco_Agente").PerformClick()
                         Campo(Of Button)(f, "cmdStampaInizioCiclo").PerformClick()
                         Campo(Of Button)(f, "CmStampElenco_Tutti").PerformClick()
                     End Using
                 End Sub)
        Assert.Empty(d.Messaggi)
        Assert.Equal(2, daAssegnare)
        Assert.Equal({"RMEE000011"}, zona)
        Assert.Equal(1, Leggi(Db, "SELECT * FROM ZonaAgenti WHERE IdSubAgente = @id AND CodMeccanografico = 'RMEE000011'", "@id", IdAgente).Rows.Count)
        ' His zone's print lists the school; the start-of-cycle print counts its two first classes and their 38 pupils.
        Assert.Equal(3, d.Anteprime.Count)
        Assert.Equal({"Rossi Mario", "Scuola Garibaldi"}, {Valore(d.Anteprime(0), "Agente"), Valore(d.Anteprime(0), "NomeScuola")})
        Assert.Equal({"Rossi Mario", "Elementari Classi 1", "2", "38"}, {"Agente", "EtichettaTotale", "TotaleClassi", "TotaleAlunni"}.Select(Function(c) Valore(d.Anteprime(1), c)).ToArray)
        Assert.Equal({"Rossi Mario", "14"}, {Valore(d.Anteprime(2), "Agente"), Valore(d.Anteprime(2), "TotaleAlunniEE_3")})
    End Sub

    ''' <summary>
    ''' With sub-agents per publisher (GestioneAgenti 1), adding a school asks which of the
    ''' agency's publishers (Frm_SubAgente_SelEditore, all ticked) the sub-agent follows there: one
    ''' zone row each.
    ''' </summary>
    <Fact>
    Public Sub ConAgentiPerEditoreLaScuolaEntraPerOgniEditoreScelto()
        Const Db As String = "dbObtaFen_t12_marchi"
        Archivio(Db)
        Esegui(Db, "INSERT INTO Editori (CODED, SIGLA, EDITORE) VALUES (1201, 'EP', 'Editore Prova'), (1202, 'ES', 'Editore Secondo')")
        Esegui(Db, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (1201, 58, 0, 0, 1, 1201), (1201, 58, 0, 0, 1, 1202)")
        DatiDopoAccesso()
        Agenzia().GestioneAgenti = 1
        Dim d As New Dialoghi()
        d.Quando("Frm_SubAgente_SelEditore", Sub(f) Campo(Of Button)(f, "cmdSalvaPannello").PerformClick())
        Dim zona As String() = Nothing
        Try
            d.Esegui(Sub()
                         Using f As New CALRIRIA.ObtaFen.Frm_SubAgente_Zonario_v2()
                             f.Show()
                             Attendi()
                             Campo(Of DevExpress.XtraEditors.SearchLookUpEdit)(f, "SLE_SubAgente").EditValue = IdAgente
                             Attendi()
                             Scegli(Campo(Of ucGriglia)(f, "uGridDaAssegnare"), "codice", "RMEE000011")
                             Campo(Of Button)(f, "cmdAssocia").PerformClick()
                             Attendi()
                             Dim zonario = Campo(Of ucGriglia)(f, "uGridZonario")
                             zona = Enumerable.Range(0, zonario.GetRowCount).Select(Function(i) zonario.GetCellValue(i, "codice").ToString).Distinct.ToArray
                         End Using
                     End Sub)
        Finally
            Agenzia().GestioneAgenti = 0
        End Try
        Assert.Equal({"RMEE000011"}, zona)
        Assert.Equal({"1201", "1202"}, Leggi(Db, "SELECT CodEditore FROM ZonaAgenti WHERE IdSubAgente = @id AND CodMeccanografico = 'RMEE000011' ORDER BY CodEditore", "@id", IdAgente).AsEnumerable.Select(Function(r) r(0).ToString).ToArray)
    End Sub

    ''' <summary>
    ''' Next year's zones: the main window's command (BI_SUBAGENTE_PopolaAnnosuccessivo), confirmed,
    ''' replaces ZonaAgenti_AnnoNuovo with this year's zones, and Frm_SubAgente_Zonario_AnnoSuc shows
    ''' the sub-agent's school among next year's zone, with its totals, also in his print and in that of all.
    ''' </summary>
    <Fact>
    Public Sub LoZonarioDellAnnoSuccessivoSiRiempieDaQuelloDiQuestAnno()
        Const Db As String = "dbObtaFen_t12_annosuc"
        Archivio(Db)
        Esegui(Db, "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000011', @id, 0)", "@id", IdAgente)
        Esegui(Db, "INSERT INTO ZonaAgenti_AnnoNuovo (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000022', @id, 0)", "@id", IdAgente)
        DatiDopoAccesso()
        Dim d As New Dialoghi()
        Dim zona As String() = Nothing, totali As String() = Nothing
        d.Esegui(Sub()
                     Using m As New CALRIRIA.ObtaFen.MdiForm()
                         Campo(Of DevComponents.DotNetBar.ButtonItem)(m, "BI_SUBAGENTE_PopolaAnnosuccessivo").RaiseClick()
                     End Using
                     Using f As New CALRIRIA.ObtaFen.Frm_SubAgente_Zonario_AnnoSuc()
                         f.Show()
                         Attendi()
                         ScegliSubAgente(f, "Rossi")
                         Dim zonario = Campo(Of EvteRio.Windows.iGridLib.iGrid)(f, "IGrid_zonario")
                         zona = Enumerable.Range(0, zonario.Rows.Count).Select(Function(i) zonario.Cells(i, "codice").Value.ToString).ToArray
                         totali = {Campo(Of Control)(f, "tot_Classi1EE").Text, Campo(Of Control)(f, "tot_alunni1EE").Text, CStr(zonario.Footer.Cells(1, 0).Value), Campo(Of Control)(f, "tot_alunni3EE").Text}
                         Campo(Of Button)(f, "CmStampElenco_Agente").PerformClick()
                         Campo(Of Button)(f, "CmStampElenco_Tutti").PerformClick()
                     End Using
                 End Sub)
        ' The question (it wipes next year's assignments) confirmed, then the end of the copy.
        Assert.Equal(2, d.Messaggi.Count)
        Assert.Contains("abbinamenti dell'anno 2035", d.Messaggi(0))
        Assert.Contains("Operazione Terminata con successo", d.Messaggi(1))
        Assert.Equal({"RMEE000011"}, Leggi(Db, "SELECT CodMeccanografico FROM ZonaAgenti_AnnoNuovo WHERE IdSubAgente = @id", "@id", IdAgente).AsEnumerable.Select(Function(r) r(0).ToString).ToArray)
        Assert.Equal({"RMEE000011"}, zona)
        ' Its totals: the school's two first classes, their 38 pupils, one school, 14 third-year pupils.
        Assert.Equal({"2", "38", "1", "14"}, totali)
        Assert.Equal({"14", "14"}, d.Anteprime.Select(Function(a) Valore(a, "TotaleAlunniEE_3")).ToArray)
    End Sub

    ''' <summary>
    ''' The commission panel: the sub-agent is chosen in Frm_SubAgente_PannelloProvvigioni, his
    ''' primary school rate is typed (the box then left) and the tax relief set; "print" saves his parameters and opens
    ''' Frm_Stampe_Provvigioni_SubAgenti, whose print values his zone's adoption (20 pupils of the
    ''' school's class times the 18.50 book) with his parameters.
    ''' </summary>
    <Fact>
    Public Sub IlPannelloProvvigioniCalcolaLaProvvigioneDalleAdozioni()
        Const Db As String = "dbObtaFen_t12_provv"
        Archivio(Db)
        Esegui(Db, "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('RMEE000011', @id, 0)", "@id", IdAgente)
        Adozione(Db)
        DatiDopoAccesso()
        Dim d As New Dialoghi()
        d.Quando("Frm_Stampe_Provvigioni_SubAgenti", Sub(f) Campo(Of Button)(f, "CmdStampElenco").PerformClick())
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_SubAgente_PannelloProvvigioni()
                         f.Show()
                         Attendi()
                         ScegliSubAgente(f, "Rossi")
                         Dim aliquota = Campo(Of DevComponents.Editors.DoubleInput)(f, "dProvEE")
                         aliquota.Focus()
                         aliquota.Text = "10"
                         Campo(Of CheckBox)(f, "ck_defiscalizzazione").Focus()
                         Campo(Of CheckBox)(f, "ck_defiscalizzazione").Checked = True
                         Campo(Of Button)(f, "CmdStampElenco").PerformClick()
                     End Using
                 End Sub)
        Assert.Empty(d.Messaggi)
        Dim parametri = Leggi(Db, "SELECT ProvvigioneEE, Defiscalizzazione FROM Parametri_Provvigioni WHERE IdAgente = @id", "@id", IdAgente)
        Assert.Equal(1, parametri.Rows.Count)
        Assert.Equal(10D, CDec(parametri.Rows(0)("ProvvigioneEE")))
        Assert.Equal(1, CInt(parametri.Rows(0)("Defiscalizzazione")))
        ' The class's 20 pupils by the 18.50 book: 370, relieved of the 4% tax: 355.77; the rate goes along.
        Dim stampa As String = d.Anteprime.Single()
        Assert.Equal({"Rossi Mario", "20", "370", "355,77", "10"}, {"Agente", "NumAlunni", "ValoreEE", "ValoreDefiscalizzatoEE", "ProvvigioneEE"}.Select(Function(c) Valore(stampa, c)).ToArray)
    End Sub

    ''' <summary>A column's value in the first row of a print's text (its heading, the dashes under it, the rows).</summary>
    Private Shared Function Valore(ByVal stampa As String, ByVal colonna As String) As String
        Dim righe As String() = stampa.Split({vbCrLf, vbLf}, StringSplitOptions.None)
        Dim t As Integer = Array.FindIndex(righe, Function(r) r.StartsWith("---"))
        Dim inizio As Integer = 0
        For Each trattini As String In righe(t).Split(" "c)
            If righe(t - 1).Substring(inizio, trattini.Length).Trim = colonna Then Return righe(t + 1).Substring(inizio, Math.Min(trattini.Length, righe(t + 1).Length - inizio)).Trim
            inizio += trattini.Length + 1
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The warehouse: from the movements list (Frm_MAG_MOVIMENTI) a new movement is chosen
    ''' (FRM_SCELTA_TIPOMOV) twice: a load of 5 pieces from a publishers' group (Frm_MAG_CARICO) and
    ''' an unload of 2 to the sub-agent (FRM_MAG_SCARICO); the list then shows both, so the central
    ''' warehouse holds 3 of the article.
    ''' </summary>
    <Fact>
    Public Sub CaricoEScaricoCambianoLaGiacenzaNellElencoMovimenti()
        Const Db As String = "dbObtaFen_t12_mag"
        Archivio(Db)
        Magazzino(Db)
        DatiDopoAccesso()
        Dim scelte As New Queue(Of String)({"cmd_carico", "cmd_Scarico"})
        Dim d As New Dialoghi()
        d.Quando("FRM_SCELTA_TIPOMOV", Sub(f) Campo(Of Button)(f, scelte.Dequeue()).PerformClick())
        d.Quando("Frm_MAG_CARICO", Sub(f) Movimento(f, "Gruppo", "DDTA", "Carico di prova", 5))
        d.Quando("FRM_MAG_SCARICO", Sub(f) Movimento(f, "Rossi", Nothing, "Consegna al sub agente", 2))
        Dim elenco As DataTable = Nothing, vuoto As Integer = -1
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_MAG_MOVIMENTI()
                         f.Show()
                         Dim griglia As Control = Campo(Of Control)(f, "ugriglia")
                         Dim nuovo As Button = Campo(Of Button)(Campo(Of Control)(f, "utoolBar"), "cmdADD")
                         vuoto = Righe(griglia, 0).Rows.Count
                         nuovo.PerformClick()
                         Righe(griglia, 1)
                         nuovo.PerformClick()
                         ' The unload to the sub-agent also loads his own warehouse.
                         elenco = Righe(griglia, 3)
                     End Using
                 End Sub)
        Assert.Equal(0, vuoto)
        Assert.Equal(2, d.Messaggi.Where(Function(m) m.Contains("OPERAZIONE TERMIANTA CON SUCCESSO")).Count)
        Dim giacenza = elenco.AsEnumerable.Where(Function(r) r("codiceArticolo").ToString = Articolo AndAlso r("Magazzino").ToString = "Magazzino centrale").
            Sum(Function(r) If(r("Tipo_Movimimento").ToString = "CAR", 1, -1) * CInt(r("Qta")))
        Assert.Equal(3, giacenza)
    End Sub

    ''' <summary>
    ''' The article categories: in FRM_MAG_CATEGORIE_ARTICOLI "add" opens FRM_MAG_CATEGORIA_ART; a
    ''' code already in the archive is refused and the dialog stays open; a new one is saved and the
    ''' list shows it.
    ''' </summary>
    <Fact>
    Public Sub UnaCategoriaGiaPresenteERifiutataUnaNuovaEntraNellElenco()
        Const Db As String = "dbObtaFen_t12_categorie"
        Archivio(Db)
        Magazzino(Db)
        Esegui(Db, "INSERT INTO DIZ_CATEGORIE_ART (Codice, Descrizione, Admin) VALUES ('LIBRI', 'Libri di testo', 1)")
        DatiDopoAccesso()
        Dim d As New Dialoghi()
        Dim rifiutato As Boolean
        d.Quando("FRM_MAG_CATEGORIA_ART", Sub(f)
                                              Dim salva = Campo(Of Button)(Campo(Of Control)(f, "utoolBar"), "cmdSALVA")
                                              Campo(Of TextBox)(f, "txtCodice").Text = "LIBRI"
                                              Campo(Of TextBox)(f, "TxtDescrizione").Text = "Quaderni"
                                              salva.PerformClick()
                                              rifiutato = f.Visible
                                              Campo(Of TextBox)(f, "txtCodice").Text = "QUAD"
                                              salva.PerformClick()
                                          End Sub)
        Dim elenco As DataTable = Nothing
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.FRM_MAG_CATEGORIE_ARTICOLI()
                         f.Show()
                         Dim griglia As Control = Campo(Of Control)(f, "ugriglia")
                         Righe(griglia, 1)
                         Campo(Of Button)(Campo(Of Control)(f, "utoolBar"), "cmdADD").PerformClick()
                         elenco = Righe(griglia, 2)
                     End Using
                 End Sub)
        Assert.True(rifiutato)
        Assert.Equal({"MessageBoxForm: Il Codice Categoria è gia presente in Archivio"}, d.Messaggi.ToArray)
        Assert.Equal({"LIBRI Libri di testo", "QUAD Quaderni"}, elenco.AsEnumerable.Select(Function(r) r("Codice").ToString & " " & r("Descrizione").ToString).OrderBy(Function(x) x).ToArray)
    End Sub

    Const Articolo As String = "9788800001299"

    ''' <summary>One warehouse, an article, the document types, the decoding of the subjects' tables, a publishers' group.</summary>
    Friend Shared Sub Magazzino(ByVal iDb As String)
        Esegui(iDb, "INSERT INTO MAG_ANAGRAFICA_MAGAZZINI (Descrizione, FKTIPO, TIPO) VALUES ('Magazzino centrale', 0, 'SEDE')")
        Esegui(iDb, "INSERT INTO MAG_ARTICOLI (CodiceBarra, Descrizione, CodiceCategoria, Imponibile_Vendita, Prezzo_Vendita, Giacenza) VALUES (@cb, 'Quaderno a righe', 'LIBRI', 2, 2.44, 0)", "@cb", Articolo)
        Esegui(iDb, "INSERT INTO DIZ_TIPODOCUMENTO (Codice, Descrizione, Tipo, GroupNumerazione, Numerazione) VALUES " &
               "('DDTA', 'DDT di acquisto', 'ACQUISTO', 'ACQ', 0), ('DDTPS', 'DDT prestito sub agente', 'ACQUISTO', 'PRS', 0), ('DDTPC', 'DDT di consegna', 'VENDITA', 'VEN', 0)")
        Esegui(iDb, "INSERT INTO CNF_DECODIFICA_TAB_MAGAZZINO (Codice, Descrizione) VALUES ('GruppiEditoriali', 'Gruppo editoriale'), ('AnagraficaSubAgente', 'Sub agente')")
        Esegui(iDb, "INSERT INTO GruppiEditoriali (CODRED, RAGGEDIT) VALUES (1201, 'Gruppo Prova')")
    End Sub

    ''' <summary>
    ''' A load or unload as a user enters it: the subject typed and picked in the search, the document
    ''' type (when given), its date, the reason, the quantity, the article's barcode with Enter, then save.
    ''' </summary>
    Private Shared Sub Movimento(ByVal f As Form, ByVal soggetto As String, ByVal tipoDoc As String, ByVal causale As String, ByVal qta As Integer)
        Attendi()
        Scegli(f, "TxtFornitore", "URicerca", soggetto)
        If tipoDoc IsNot Nothing Then Campo(Of ComboBox)(f, "comboTipoDoc").SelectedValue = tipoDoc
        Campo(Of DevComponents.Editors.DateTimeAdv.DateTimeInput)(f, "DDataDoc").Value = New Date(Anno, 9, 15)
        Campo(Of TextBox)(f, "TxtCausale").Text = causale
        Campo(Of DevComponents.Editors.IntegerInput)(f, "iQtaInt").Value = qta
        Dim isbn = Campo(Of TextBox)(f, "txtIsbn")
        isbn.Text = Articolo
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(isbn, {New KeyEventArgs(Keys.Return)})
        Attendi(5)
        Campo(Of Button)(f, "CmdSalva").PerformClick()
    End Sub

    ''' <summary>Lets the grid's background load finish with the rows expected (30 s at most).</summary>
    Private Shared Function Righe(ByVal griglia As Control, ByVal attese As Integer) As DataTable
        Dim fine As DateTime = Now.AddSeconds(30)
        Dim dati As DataTable
        Do
            Attendi(5)
            dati = CType(griglia.GetType.GetProperty("GetDataTable").GetValue(griglia), DataTable)
        Loop Until (CBool(griglia.GetType.GetProperty("GetWorkerStopped").GetValue(griglia)) AndAlso dati IsNot Nothing AndAlso dati.Rows.Count = attese) OrElse Now > fine
        Return dati
    End Function

    ''' <summary>A book of a publisher the agency follows in the province, adopted in RMEE000011's class 1 A.</summary>
    Private Shared Sub Adozione(ByVal iDb As String)
        Esegui(iDb, "INSERT INTO Editori (CODED, SIGLA, EDITORE) VALUES (1201, 'EP', 'Editore Prova')")
        Esegui(iDb, "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODED, EURO, CodISBN) VALUES (1, 'Bianchi', 'Aritmetica Uno', 1201, 18.5, '9788800001201')")
        Esegui(iDb, "INSERT INTO TipiScuola (CodTipoSc, DescTipoScuola) VALUES ('EE', 'Primaria')")
        Esegui(iDb, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (1201, 58, 0, 0, 1, 1201)")
        Esegui(iDb, "INSERT INTO Adozioni (CodTipoScuola, CodScuola, Classe, Sezione, CodISBN, CodEditore, Disciplina, AnnoAdo) VALUES ('EE', 'RMEE000011', '1', 'A', '9788800001201', 1201, 'MATEMATICA', @anno)", "@anno", Anno)
    End Sub

    ''' <summary>The sub-agent picked as a user does: his name typed opens the search, the row found is confirmed.</summary>
    Friend Shared Sub ScegliSubAgente(ByVal f As Form, ByVal nome As String)
        Scegli(f, "TxtSubAgenzia", "URicerche", nome)
    End Sub

    ''' <summary>Text typed in a box opens the form's search (a ucRicerche); its first row is confirmed.</summary>
    Private Shared Sub Scegli(ByVal f As Form, ByVal casella As String, ByVal nomeRicerca As String, ByVal testo As String)
        Campo(Of TextBox)(f, casella).Text = testo
        Attendi(5)
        Dim ricerca As Control = Campo(Of Control)(f, nomeRicerca)
        Campo(Of EvteRio.Windows.iGridLib.iGrid)(ricerca, "DgvOggetto").Rows(0).Selected = True
        Campo(Of Button)(ricerca, "CmdSalva").PerformClick()
        Attendi()
    End Sub

#Region "Dialoghi"
    ''' <summary>
    ''' Runs a body on the forms thread (Sessione.SuThreadSTA) and answers what the forms show modally, as a user would:
    ''' a message (FrmMessageBox, FlyoutDialog, MessageBox) is recorded and answered Yes/OK; a print
    ''' preview's text is recorded and the preview closed; another modal form is handed to the action
    ''' given for its type and closed if the action left it open.
    ''' </summary>
    Private NotInheritable Class Dialoghi
        Public ReadOnly Messaggi As New List(Of String)
        Public ReadOnly Anteprime As New List(Of String)
        Private ReadOnly _azioni As New Dictionary(Of String, Action(Of Form))
        Private ReadOnly _visti As New HashSet(Of Form)
        Private _erroreAzione As Exception

        Public Function Quando(ByVal tipo As String, ByVal azione As Action(Of Form)) As Dialoghi
            _azioni(tipo) = azione
            Return Me
        End Function

        Public Sub Esegui(ByVal corpo As Action)
            Dim errore As Exception = Nothing
            SuThreadSTA(Sub()
                            Dim cultura = Thread.CurrentThread.CurrentCulture
                            Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
                            Dim timer = Risponditore()
                            Try
                                corpo()
                            Catch ex As Exception
                                errore = ex
                            Finally
                                timer.Dispose()
                                Thread.CurrentThread.CurrentCulture = cultura
                            End Try
                        End Sub)
            If errore Is Nothing Then errore = _erroreAzione
            If errore IsNot Nothing Then Throw New Exception(String.Join(vbLf, Messaggi) & vbLf & errore.ToString, errore)
        End Sub

        Private Function Risponditore() As System.Windows.Forms.Timer
            Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub() Rispondi()
            timer.Start()
            Return timer
        End Function

        Private Sub Rispondi()
            ' A form's Load or Shown that lets events run (DoEvents) is not over yet: wait for its modal loop.
            Dim pompa = New StackTrace().GetFrames().Select(Function(x) x.GetMethod()).FirstOrDefault(Function(m) m.DeclaringType Is GetType(Application) AndAlso (m.Name = "RunLoop" OrElse m.Name = "DoEvents"))
            If pompa IsNot Nothing AndAlso pompa.Name = "DoEvents" Then Return
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not f.Modal OrElse Not f.Visible OrElse Not Mostrata(f) OrElse Not _visti.Add(f) Then Continue For
                Dim pagina = Tutti(f).OfType(Of TextBox).FirstOrDefault(Function(x) x.Multiline AndAlso x.ReadOnly)
                Dim nome As String = f.GetType.Name
                If _azioni.ContainsKey(nome) Then
                    Using Risponditore()
                        Try
                            _azioni(nome)(f)
                        Catch ex As Exception
                            ' The forms may swallow what their dialogs throw: it is kept for the test.
                            If _erroreAzione Is Nothing Then _erroreAzione = New Exception(nome, ex)
                        End Try
                    End Using
                    If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                    Continue For
                End If
                If pagina IsNot Nothing Then
                    Anteprime.Add(pagina.Text)
                    f.Close()
                    Continue For
                End If
                ' Mono's MessageBox draws its text itself (msgbox_text); the program's boxes show it in labels.
                Dim testo = f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Messaggi.Add(nome & ": " & If(testo IsNot Nothing, CStr(testo.GetValue(f)), String.Join(" ", Tutti(f).Where(Function(c) TypeOf c Is Label OrElse c.GetType.Name.Contains("Label")).Select(Function(c) c.Text))))
                Dim si = Tutti(f).OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.DialogResult = DialogResult.Yes OrElse b.Name = "Button_Positivo")
                If si IsNot Nothing Then si.PerformClick() Else f.DialogResult = DialogResult.OK
                If Not f.IsDisposed AndAlso f.Visible Then f.Close()
            Next
        End Sub
    End Class

    ''' <summary>The agency the login loaded (the program's InfoAzienda._DatiAziendali).</summary>
    Private Shared Function Agenzia() As CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria
        Return CType(Programma.GetType("CALRIRIA.ObtaFen.InfoAzienda").GetField("_DatiAziendali").GetValue(Nothing), CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria)
    End Function

    ''' <summary>A click on the grid's row whose column holds the value: the row is selected and focused.</summary>
    Friend Shared Sub Scegli(ByVal griglia As ucGriglia, ByVal colonna As String, ByVal valore As String)
        Dim riga As Integer = Enumerable.Range(0, griglia.GetRowCount).Single(Function(i) griglia.GetCellValue(i, colonna).ToString = valore)
        griglia.CurrentGridView.FocusedRowHandle = DevExpress.XtraGrid.GridControl.InvalidRowHandle
        griglia.CurrentGridView.SelectRow(riga)
        griglia.CurrentGridView.FocusedRowHandle = riga
        Attendi(5)
    End Sub

    Private Shared Function Campo(Of T As Class)(ByVal f As Control, ByVal nome As String) As T
        Return CType(f.GetType().GetProperty(nome, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(f), T)
    End Function
#End Region
End Class
