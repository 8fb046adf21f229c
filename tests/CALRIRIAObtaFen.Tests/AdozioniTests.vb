Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports CALRIRIA.ObtaFen

''' <summary>
''' The adoption jobs against the SQL Server stand-in and the WsAdozioni stand-in
''' (scripts/servers-start.sh, ADOZIONI_PORT): FrmProcessoAdozioni downloads the remote database's
''' tables into the local one; Frm_Adozioni_Visualizza shows and prints a school's classes and
''' adoptions (with its replacement and deleted-class windows); Frm_Adozioni_VisualizzaSTAT analyses
''' them per agency; the main window's check raises the update flags. The forms are opened directly
''' (the licence check lies before them); remote rows are put in and taken out here.
''' </summary>
Public Class AdozioniTests
    Const Anno As Integer = 2032
    Const Agenzia As Integer = 1001
    Const Scuola As String = "ZZEE10001X"
    Const Isbn As String = "9788800000101"
    ''' <summary>The culture the program runs with (dates as dd/MM/yyyy).</summary>
    Shared ReadOnly Italiano As New Globalization.CultureInfo("it-IT")
    Shared ReadOnly Porta As String = If(Environment.GetEnvironmentVariable("ADOZIONI_PORT"), "8021")

    <Fact>
    Public Sub Sincronizza_ScaricaLeAdozioniRemoteELeMostra()
        Prepara("dbObtaFen_t10sync", Anno, Agenzia, "ZZ")
        Servizio("http://127.0.0.1:" & Porta)
        Try
            TogliDatiRemoti()
            Semina("dbServiziEditoriali", True)
            ' Two agencies (the remote table has two more columns, EmailPec and CodiceSDI).
            For Each id As Integer In {9101, 9102}
                Esegui("dbServiziEditoriali", "INSERT INTO AgenzieAlnerel (IdAgenziaAlnerel, RagSoc, FlagDistretti, EmailPec, CodiceSDI) VALUES (@a, 'Agenzia di prova', 1, 'pec@prova.example', 'SDI1')", "@a", id)
            Next
            Dim messaggi As New List(Of String)
            Dim scuole As New List(Of String), classi As New List(Of String), libri As New List(Of String)
            SuThreadSTA(Sub()
                            Thread.CurrentThread.CurrentCulture = Italiano
                            Using New Risponditore(messaggi)
                                CacheDelLogin()
                                Dim f As New FrmProcessoAdozioni(Agenzia.ToString, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True)
                                f.Show(False)
                                Attendi(Function() f.IsDisposed)
                                ' The form opens the view in the main window (not shown here: its Shown runs the login),
                                ' so the view is checked as the menu opens it, on its own.
                                Dim aperte As Form() = Principale().MdiChildren
                                Assert.Equal({GetType(Frm_Adozioni_Visualizza)}, aperte.Select(Function(x) x.GetType()).ToArray)
                                ChiudiPrincipale()
                                Using v As New Frm_Adozioni_Visualizza
                                    v.Show()
                                    Attendi(Function() Griglia(v, "IGridElencoLibri").Rows.Count > 0)
                                    scuole.AddRange(Valori(Griglia(v, "DgvOggetto"), "CODSCUOLA"))
                                    classi.AddRange(Valori(Griglia(v, "IGridMappa"), "CLASSE"))
                                    libri.AddRange(Valori(Griglia(v, "IGridElencoLibri"), "ISBN"))
                                End Using
                            End Using
                        End Sub)
            Assert.Equal(1, messaggi.Count)
            Assert.Contains("Operazione terminata", messaggi(0))
            ' Both classes' adoptions, their last columns in place (the remote table has one more, Cod_Tet).
            Dim locali As DataTable = Leggi("dbObtaFen_t10sync", "SELECT CodTet, PossessoAgenti FROM Adozioni WHERE CodScuola = @s", "@s", Scuola)
            Assert.Equal({"C1 N", "C1 N"}, locali.Rows.Cast(Of DataRow).Select(Function(x) x(0).ToString & " " & x(1).ToString).ToArray)
            Assert.Equal({"9101 1", "9102 1"}, Leggi("dbObtaFen_t10sync", "SELECT IdAgenziaAlnerel, FlagDistretti FROM AgenzieAlnerel WHERE IdAgenziaAlnerel IN (9101, 9102) ORDER BY 1").AsEnumerable.Select(Function(x) x(0).ToString & " " & x(1).ToString).ToArray)
            Assert.Equal({Scuola}, scuole.ToArray)
            Assert.Equal({"1", "2"}, classi.OrderBy(Function(c) c).ToArray)
            Assert.Equal({Isbn}, libri.ToArray)
        Finally
            TogliDatiRemoti()
        End Try
    End Sub

    ''' <summary>
    ''' The analysis per agency: the school's classes from the local map, and the remote statistics
    ''' of the agency's publishers (its AgenzieProvince) beside those of every publisher, for all
    ''' adoptions and then for each type: not owned, start of cycle, new adoption.
    ''' </summary>
    <Fact>
    Public Sub Statistiche_SeparanoGliEditoriDellAgenziaDalTotale()
        Const Db As String = "dbObtaFen_t10stat", Sede As String = "ZZEE20000X", Scuola2 As String = "ZZEE20001X"
        Prepara(Db, Anno, Agenzia + 1, "ZZ")
        Esegui(Db, "INSERT INTO Province (IDProvincia, Provincia, NomeProvincia) VALUES (9102, 'ZY', 'Provincia di prova')")
        Esegui(Db, "INSERT INTO Comuni (IDComune, IDProvincia, Comune) VALUES (910201, 9102, 'Comune di prova')")
        Esegui(Db, "INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia) VALUES (@d, 'Istituto di prova', 910201, 9102)", "@d", Sede)
        Esegui(Db, "INSERT INTO Scuole (CodScuola, NomeScuola, IdComune, IdProvincia, CodSede, TipoIstituto) VALUES (@s, 'Primaria di prova', 910201, 9102, @d, 'EE')", "@s", Scuola2, "@d", Sede)
        For Each alunni As Integer In {20, 18}
            Esegui(Db, "INSERT INTO MappaScuola (CodScuola, TipoScuola, Sezione, Classe, Alunni) VALUES (@s, 'EE', @z, '1', @a)", "@s", Scuola2, "@z", If(alunni = 20, "A", "B"), "@a", alunni)
        Next
        Esegui(Db, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (@a, 9102, 0, 0, 1, 9201)", "@a", Agenzia + 1)
        Dim r As String = "dbServiziEditoriali"
        Try
            For Each ed As Integer In {9201, 9202}
                Esegui(r, "INSERT INTO Editori (CODED, SIGLA, EDITORE, RAGGEDI) VALUES (@e, 'ZZ', 'Editore di prova', 0)", "@e", ed)
                ' The agency's adoption is not owned and starts a cycle; the other one is new.
                Esegui(r, "INSERT INTO GALTADEX_CNF_STATISTICHE_ADOZIONALI (CodIsbn, idprovincia, coded, codscuola, euro, Alunni, idagenzia, scuolesu, scuoleMM, ScuoleEE, AliquotaIva, DaAcquistare, inizioCiclo, NuovaAdozione) " &
                       "VALUES ('978880000020', 9102, @e, @s, @p, 20, 0, 0, 0, 1, '4', @d, @c, @n)", "@e", ed, "@s", Scuola2, "@p", If(ed = 9201, 10.0, 5.0),
                       "@d", If(ed = 9201, "S", "N"), "@c", ed = 9201, "@n", If(ed = 9201, "N", "S"))
            Next
            Dim scuole As String() = Nothing, mappa As Object() = Nothing, totali As New List(Of Object())
            SullaMaschera(Of Frm_Adozioni_VisualizzaSTAT)(New List(Of String), Function(f) Griglia(f, "IGridTotali").Rows.Count >= 6,
                          Sub(f)
                              scuole = Valori(Griglia(f, "DgvOggettoElencoScuoleStatistico"), "CODSEDE")
                              Dim m = Griglia(f, "IGridMappaScuola")
                              mappa = {m.Rows(0).Cells("C1").Value, m.Rows(0).Cells("A1").Value}
                              Dim t = Griglia(f, "IGridTotali")
                              For Each tipo As String In {"CK_TA_TUTTI", "CK_TA_NONINPOSSESSO", "CK_TA_INIZIOCICLO", "CK_TA_NUOVAADOZIONE"}
                                  CType(Controllo(f, tipo), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = True
                                  totali.Add(Enumerable.Range(0, 4).Select(Function(c) t.Cells(1, c).Value).ToArray)
                              Next
                          End Sub)
            Assert.Equal({Sede}, scuole)
            Assert.Equal(New Object() {2, 38}, mappa)
            ' Adoptions and value (pupils x price) of the agency's publisher, then of all of them.
            Assert.Equal(New Object() {1.0, 2.0, 200.0, 300.0}, totali(0))
            Assert.Equal(New Object() {1.0, 1.0, 200.0, 200.0}, totali(1))
            Assert.Equal(New Object() {1.0, 1.0, 200.0, 200.0}, totali(2))
            Assert.Equal(New Object() {0.0, 1.0, 0.0, 100.0}, totali(3))
        Finally
            Esegui(r, "DELETE FROM GALTADEX_CNF_STATISTICHE_ADOZIONALI WHERE codscuola = @s", "@s", Scuola2)
            Esegui(r, "DELETE FROM Editori WHERE CODED IN (9201, 9202)")
        End Try
    End Sub

    ''' <summary>
    ''' The head offices narrowed to none (one office picked, then the town of the other one): an
    ''' adoption type ticked then leaves the statistics alone, and the form goes on answering.
    ''' </summary>
    <Fact>
    Public Sub Statistiche_NessunaSedeInElenco_IlTipoNonFermaLaMaschera()
        Const Db As String = "dbObtaFen_t10statvuota"
        Prepara(Db, Anno, Agenzia + 1, "ZZ")
        Esegui(Db, "INSERT INTO Province (IDProvincia, Provincia, NomeProvincia) VALUES (9102, 'ZY', 'Provincia di prova')")
        For Each n As Integer In {1, 2}
            Esegui(Db, "INSERT INTO Comuni (IDComune, IDProvincia, Comune) VALUES (@c, 9102, @n)", "@c", 910200 + n, "@n", "Comune " & n)
            Esegui(Db, "INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia) VALUES (@d, 'Istituto di prova', @c, 9102)", "@d", "ZZEE2000" & n & "X", "@c", 910200 + n)
            Esegui(Db, "INSERT INTO Scuole (CodScuola, NomeScuola, IdComune, IdProvincia, CodSede, TipoIstituto) VALUES (@s, 'Primaria di prova', @c, 9102, @d, 'EE')", "@s", "ZZEE2001" & n & "X", "@c", 910200 + n, "@d", "ZZEE2000" & n & "X")
        Next
        Esegui(Db, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (@a, 9102, 0, 0, 1, 9201)", "@a", Agenzia + 1)
        Dim righe As New List(Of Integer)
        SullaMaschera(Of Frm_Adozioni_VisualizzaSTAT)(New List(Of String), Function(f) Griglia(f, "IGridTotali").Rows.Count >= 6,
                      Sub(f)
                          Dim sedi = Griglia(f, "DgvOggettoElencoScuoleStatistico")
                          Controllo(f, "SLE_DenominazioneScuola").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_DenominazioneScuola"), "ZZEE20001X")
                          Controllo(f, "SLE_Comune").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Comune"), "Comune 2")
                          righe.Add(sedi.Rows.Count)
                          CType(Controllo(f, "CK_TA_NONINPOSSESSO"), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = True
                          ' The town put back: the office is listed and picked again.
                          Controllo(f, "SLE_Comune").GetType().GetProperty("EditValue").SetValue(Controllo(f, "SLE_Comune"), "Comune 1")
                          righe.Add(sedi.SelectedRows.Count)
                      End Sub)
        Assert.Equal({0, 1}, righe.ToArray)
    End Sub

    ''' <summary>
    ''' With the service out of reach the form stops at its connection test and closes: no further
    ''' call, the local adoptions as they were, the main window's worker let go again.
    ''' </summary>
    <Fact>
    Public Sub Sincronizza_ServizioIrraggiungibile_ChiudeELasciaLeAdozioni()
        Const Db As String = "dbObtaFen_t10off"
        Prepara(Db, Anno, Agenzia + 2, "ZZ")
        Servizio("http://127.0.0.1:1")
        Esegui(Db, "INSERT INTO Adozioni (CodScuola, Classe, Sezione, CodISBN) VALUES (@s, '1', 'A', @i)", "@s", Scuola, "@i", Isbn)
        Dim aperte As Integer = -1
        Dim fermo As Object = Nothing
        Dim messaggi As List(Of String) = SincronizzaFinoAllaChiusura(Agenzia + 2, aperte, fermo)
        Assert.Empty(messaggi)
        Assert.Equal(0, aperte)
        Assert.Equal(False, fermo)
        Assert.Equal(1, CInt(Leggi(Db, "SELECT COUNT(*) FROM Adozioni").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' The server makes the archive but its download fails (the download site out of reach): the
    ''' error is shown and the form closes, the local adoptions as they were, the worker let go again.
    ''' </summary>
    <Fact>
    Public Sub Sincronizza_ArchivioNonScaricato_MostraLErroreELasciaLeAdozioni()
        Const Db As String = "dbObtaFen_t10noscarico"
        Prepara(Db, Anno, Agenzia + 4, "ZZ")
        Servizio("http://127.0.0.1:" & Porta)
        Imposta("ModuloDirectory", "PathDirAdozioniWeb", "http://127.0.0.1:1/ExpAdozioni/")
        Esegui(Db, "INSERT INTO Adozioni (CodScuola, Classe, Sezione, CodISBN) VALUES (@s, '1', 'A', @i)", "@s", Scuola, "@i", Isbn)
        Dim aperte As Integer = -1
        Dim fermo As Object = Nothing
        Dim messaggi As List(Of String) = SincronizzaFinoAllaChiusura(Agenzia + 4, aperte, fermo)
        Assert.StartsWith("Errore", Assert.Single(messaggi))
        Assert.Equal(0, aperte)
        Assert.Equal(False, fermo)
        Assert.Equal(1, CInt(Leggi(Db, "SELECT COUNT(*) FROM Adozioni").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' Viewing and printing a class: the school's adoptions in the local database as the splash
    ''' loaded them, the first class picked in the map, its sheet previewed with the adopted book; the
    ''' school is then marked printed.
    ''' </summary>
    <Fact>
    Public Sub Visualizza_StampaLaClasseESegnaLaScuolaStampata()
        Const Db As String = "dbObtaFen_t10stampa"
        Prepara(Db, Anno, Agenzia, "ZZ")
        Semina(Db, False)
        Dim messaggi As New List(Of String)
        SullaMaschera(Of Frm_Adozioni_Visualizza)(messaggi, Function(v) Griglia(v, "IGridElencoLibri").Rows.Count > 0,
                      Sub(v)
                          CType(Controllo(v, "cmdStampaclasse"), Button).PerformClick()
                      End Sub)
        Dim anteprima As String = Assert.Single(messaggi)
        Assert.StartsWith("Rpt_Adozioni_StampaClasse_EE_V1", anteprima)
        Assert.Contains(Isbn, anteprima)
        Assert.Contains("Libro di prova", anteprima)
        Assert.Equal(True, Leggi(Db, "SELECT Stampato FROM Protocollo WHERE CodScuola = @s", "@s", Scuola).Rows(0)(0))
    End Sub

    ''' <summary>
    ''' Printing every school in the grid (grouped by site), confirmed and sent to a printer: the
    ''' batch clears the selection before picking each row, and the school is marked printed.
    ''' </summary>
    <Fact>
    Public Sub Visualizza_StampaTutteLeScuole_SegnaLeScuoleStampate()
        Const Db As String = "dbObtaFen_t10stampatutte"
        Prepara(Db, Anno, Agenzia, "ZZ")
        Semina(Db, False)
        SullaMaschera(Of Frm_Adozioni_Visualizza)(New List(Of String), Function(v) Griglia(v, "IGridElencoLibri").Rows.Count > 0,
                      Sub(v)
                          ' The printer dialog is confirmed with its OK button (the printer it names).
                          Using stampante As New System.Windows.Forms.Timer With {.Interval = 50}
                              AddHandler stampante.Tick, Sub()
                                                             For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible AndAlso Mostrata(x) AndAlso x.Text = "Print").ToList
                                                                 Tutti(d).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                                             Next
                                                         End Sub
                              stampante.Start()
                              CType(Controllo(v, "cmdStampaTutteLeScuole"), Button).PerformClick()
                          End Using
                      End Sub)
        Assert.Equal(True, Leggi(Db, "SELECT Stampato FROM Protocollo WHERE CodScuola = @s", "@s", Scuola).Rows(0)(0))
    End Sub

    ''' <summary>
    ''' The main window's check for new adoptions (ControllaAdozioni): the tables the server marks as
    ''' changed for the agency (CNF_Adozioni) raise the matching update flags and the notice, which
    ''' the alarm panel then hands to FrmProcessoAdozioni.
    ''' </summary>
    <Fact>
    Public Sub ControllaAdozioni_AlzaIFlagDelleTabelleCambiateSulServer()
        Const Id As Integer = Agenzia + 3
        Prepara("dbObtaFen_t10ctrl", Anno, Id, "ZZ")
        Servizio("http://127.0.0.1:" & Porta)
        Dim r As String = "dbServiziEditoriali"
        Esegui(r, "DELETE FROM CNF_Adozioni WHERE IdAgenzia = @a", "@a", Id)
        Esegui(r, "INSERT INTO CNF_Adozioni (IdAgenzia, AggiornaAdozioni, AggiornaMappaScuola) VALUES (@a, 1, 1)", "@a", Id)
        Dim flag As Boolean() = Nothing
        Try
            SuThreadSTA(Sub()
                            Thread.CurrentThread.CurrentCulture = Italiano
                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAdozioni = False
                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola = False
                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri = False
                            CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = False
                            Dim m As MdiForm = Principale()
                            GetType(MdiForm).GetField("_StopWorkerAdozioni", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(m, False)
                            GetType(MdiForm).GetMethod("ControllaAdozioni", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(m, Nothing)
                            ChiudiPrincipale()
                            flag = {CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAdozioni, CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola,
                                    CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri, CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica}
                        End Sub)
        Finally
            Esegui(r, "DELETE FROM CNF_Adozioni WHERE IdAgenzia = @a", "@a", Id)
        End Try
        Assert.Equal({True, True, False, True}, flag)
    End Sub

    ''' <summary>
    ''' The replacement map beside the adoptions: a class whose replacing map differs (pupils) is
    ''' marked SOSTITUZIONE and opens the replacements (frm_Adozioni_Sostituzioni); a class the
    ''' replacement drops opens the deleted classes (frm_Adozioni_ClassiCanc).
    ''' </summary>
    <Fact>
    Public Sub Visualizza_ClassiSostituiteECancellate()
        Const Db As String = "dbObtaFen_t10sost"
        Prepara(Db, Anno, Agenzia, "ZZ")
        Semina(Db, False)
        For Each riga As Object() In {New Object() {"1", "A", 25, "INSERITE"}, New Object() {"3", "B", 18, "CANCELLATE"}}
            Esegui(Db, "INSERT INTO TBL_Report_MappaScuola_A_SOSTITUZIONE (TipoScuola, CodScuola, Classe, Sezione, CodSpr, CodSpe, Spesa, Alunni, Tipo) VALUES ('ZE', @s, @c, @z, 'X', 'Y', 100, @a, @t)",
                   "@s", Scuola, "@c", riga(0), "@z", riga(1), "@a", riga(2), "@t", riga(3))
        Next
        Dim messaggi As New List(Of String)
        Dim sostituite As String() = Nothing
        SullaMaschera(Of Frm_Adozioni_Visualizza)(messaggi, Function(v) Griglia(v, "IGridElencoLibri").Rows.Count > 0,
                      Sub(v)
                          sostituite = (From r As EvteRio.Windows.iGridLib.iGRow In Griglia(v, "IGridMappa").Rows
                                        Select CStr(r.Cells("CLASSE").Value) & CStr(r.Cells("SOSTITUZIONE").Value)).OrderBy(Function(x) x).ToArray
                          For Each pulsante As String In {"CmdInfoSostituzione", "CmdInfoClassiCancellate"}
                              Assert.True(Controllo(v, pulsante).Enabled, pulsante)
                              CType(Controllo(v, pulsante), Button).PerformClick()
                          Next
                      End Sub)
        Assert.Equal({"1SI", "2NO"}, sostituite)
        Assert.Equal(2, messaggi.Count)
        Assert.Contains("Scuola di prova (" & Scuola & ") Classe :1 Sez.:A", messaggi(0))
        Assert.Contains("Scuola di prova (" & Scuola & ")", messaggi(1))
    End Sub

    ''' <summary>
    ''' The manual import ("imp. Man", FrmProcessoAdozioni_MAN) of the agency's files in the Import
    ''' folder: the class map goes into MappaScuola, the replacement map beside it does not.
    ''' </summary>
    <Fact>
    Public Sub ImportazioneManuale_CaricaSoloLaMappaDelleClassi()
        Const Db As String = "dbObtaFen_t10man"
        Prepara(Db, Anno, Agenzia, "ZZ")
        Dim import As String = Path.Combine(Cartella, "tmpProj", "Import")
        Directory.CreateDirectory(import)
        IO.File.WriteAllText(Path.Combine(import, Agenzia & "_MAPPASCUOLA_1.csv"), "1;" & Scuola & ";EE;X;Y;A;1;20" & New String(";"c, 16) & vbCrLf)
        IO.File.WriteAllText(Path.Combine(import, Agenzia & "_MAPPASCUOLASOSTITUZIONE_1.csv"), "EE;" & Scuola & ";1;A;X;Y;100;;25;;;;;;INSERITE" & vbCrLf)
        Dim messaggi As List(Of String) = ImportaAMano()
        Assert.Equal(1, messaggi.Count)
        Assert.Equal({Scuola & " 1 A 20"}, Leggi(Db, "SELECT CodScuola, Classe, Sezione, Alunni FROM MappaScuola").AsEnumerable.Select(Function(r) String.Join(" ", r.ItemArray)).ToArray)
    End Sub

    ''' <summary>
    ''' The publishers' file and the editorial groups' file (GRUPPIEDITORIALI, whose name holds
    ''' EDITORI) imported by hand: each goes into its own table, the groups not into Editori.
    ''' </summary>
    <Fact>
    Public Sub ImportazioneManuale_GruppiEditoriali_NonVannoNegliEditori()
        Const Db As String = "dbObtaFen_t10maned"
        Prepara(Db, Anno, Agenzia, "ZZ")
        Dim import As String = Path.Combine(Cartella, "tmpProj", "Import")
        Directory.CreateDirectory(import)
        IO.File.WriteAllText(Path.Combine(import, Agenzia & "_EDITORI_1.csv"), "9101;;ZZ;Editore di prova" & New String(";"c, 14) & vbCrLf)
        IO.File.WriteAllText(Path.Combine(import, Agenzia & "_GRUPPIEDITORIALI_1.csv"), "91;;Gruppo di prova" & vbCrLf)
        Try
            Dim messaggi As List(Of String) = ImportaAMano()
            Assert.DoesNotContain("Errore", Assert.Single(messaggi))
            Assert.Equal({"9101 Editore di prova"}, Leggi(Db, "SELECT CODED, EDITORE FROM Editori").AsEnumerable.Select(Function(r) String.Join(" ", r.ItemArray)).ToArray)
            Assert.Equal({"91 Gruppo di prova"}, Leggi(Db, "SELECT CODRED, RAGGEDIT FROM GruppiEditoriali").AsEnumerable.Select(Function(r) String.Join(" ", r.ItemArray)).ToArray)
        Finally
            If Directory.Exists(import) Then Directory.Delete(import, True)
        End Try
    End Sub

    ''' <summary>
    ''' A class map the manual import cannot load (pupils not a number): an error is shown, not "OK";
    ''' the file stays in Import and the map's update flag stays set, so the import can be run again.
    ''' </summary>
    <Fact>
    Public Sub ImportazioneManuale_FileNonCaricato_MostraLErroreETieneIlFile()
        Const Db As String = "dbObtaFen_t10manko"
        Prepara(Db, Anno, Agenzia, "ZZ")
        Dim import As String = Path.Combine(Cartella, "tmpProj", "Import")
        Directory.CreateDirectory(import)
        Dim file As String = Path.Combine(import, Agenzia & "_MAPPASCUOLA_1.csv")
        IO.File.WriteAllText(file, "1;" & Scuola & ";EE;X;Y;A;1;venti" & New String(";"c, 16) & vbCrLf)
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola = True
        Try
            Dim messaggi As List(Of String) = ImportaAMano()
            Assert.StartsWith("Errore", Assert.Single(messaggi))
            Assert.True(IO.File.Exists(file))
            Assert.True(CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola)
        Finally
            If Directory.Exists(import) Then Directory.Delete(import, True)
        End Try
    End Sub

    ''' <summary>
    ''' The manual import with another agency's file beside the agency's own in Import: the agency's
    ''' file is loaded and deleted, the other one left there, "OK" is shown and the map's update flag
    ''' is cleared.
    ''' </summary>
    <Fact>
    Public Sub ImportazioneManuale_AltriFileInImport_FinisceETogliIlFlag()
        Const Db As String = "dbObtaFen_t10manaltri"
        Prepara(Db, Anno, Agenzia, "ZZ")
        Dim import As String = Path.Combine(Cartella, "tmpProj", "Import")
        Directory.CreateDirectory(import)
        Dim file As String = Path.Combine(import, Agenzia & "_MAPPASCUOLA_1.csv")
        Dim altro As String = Path.Combine(import, (Agenzia + 1) & "_MAPPASCUOLA_1.csv")
        IO.File.WriteAllText(file, "1;" & Scuola & ";EE;X;Y;A;1;20" & New String(";"c, 16) & vbCrLf)
        IO.File.WriteAllText(altro, "1;" & Scuola & ";EE;X;Y;B;1;18" & New String(";"c, 16) & vbCrLf)
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola = True
        Try
            Dim messaggi As List(Of String) = ImportaAMano()
            Assert.DoesNotContain("Errore", Assert.Single(messaggi))
            Assert.Equal({Scuola & " 1 A 20"}, Leggi(Db, "SELECT CodScuola, Classe, Sezione, Alunni FROM MappaScuola").AsEnumerable.Select(Function(r) String.Join(" ", r.ItemArray)).ToArray)
            Assert.False(IO.File.Exists(file))
            Assert.True(IO.File.Exists(altro))
            Assert.False(CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola)
        Finally
            If Directory.Exists(import) Then Directory.Delete(import, True)
        End Try
    End Sub

    ' ----------------------------------------------------------------- helpers

    ''' <summary>
    ''' The sync for agency iId, run until its form closes: the messages it showed, and the main
    ''' window's open children and _StopWorker then.
    ''' </summary>
    Private Shared Function SincronizzaFinoAllaChiusura(ByVal iId As Integer, ByRef aperte As Integer, ByRef fermo As Object) As List(Of String)
        Dim messaggi As New List(Of String)
        Dim figli As Integer = -1
        Dim fermoLetto As Object = Nothing
        SuThreadSTA(Sub()
                        Thread.CurrentThread.CurrentCulture = Italiano
                        Using New Risponditore(messaggi)
                            Dim f As New FrmProcessoAdozioni(iId.ToString, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True)
                            f.Show(False)
                            Attendi(Function() f.IsDisposed)
                            figli = Principale().MdiChildren.Length
                            fermoLetto = GetType(MdiForm).GetField("_StopWorker", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Principale())
                            ChiudiPrincipale()
                        End Using
                    End Sub)
        aperte = figli
        fermo = fermoLetto
        Return messaggi
    End Function

    ''' <summary>The manual import of the Import folder as its button runs it: the messages it showed.</summary>
    Private Shared Function ImportaAMano() As List(Of String)
        Dim messaggi As New List(Of String)
        SuThreadSTA(Sub()
                        Thread.CurrentThread.CurrentCulture = Italiano
                        Using New Risponditore(messaggi)
                            Dim f As New FrmProcessoAdozioni_MAN
                            f.Show()
                            CType(Controllo(f, "Button1"), Button).PerformClick()
                            ChiudiPrincipale()
                        End Using
                    End Sub)
        Return messaggi
    End Function

    ''' <summary>The service's address as the program reads it: its own setting and PathDirAdozioniWeb.</summary>
    Private Shared Sub Servizio(ByVal iBase As String)
        Dim impostazioni = CType(Programma.GetType("CALRIRIA.ObtaFen.My.MySettings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        impostazioni("GaltadexSocio_WsAdozioni_Service") = iBase & "/service.asmx"
        Imposta("ModuloDirectory", "PathDirAdozioniWeb", iBase & "/ExpAdozioni/")
        ' The program's own form of the folder (ModuloDirectory): a Windows path ending in a backslash;
        ' the splash has made it (CercaAggiornamento).
        Imposta("ModuloDirectory", "PathFileTemp", Cartella & "\tmpProj\")
        Directory.CreateDirectory(Path.Combine(Cartella, "tmpProj"))
    End Sub

    ''' <summary>
    ''' One school with two classes, their adoptions, the book, its publisher and subject, the
    ''' school's protocol (not printed yet) and the agency's province, in database iDb: the remote one
    ''' (whose Adozioni also holds Cod_Tet) or a local one.
    ''' </summary>
    Private Shared Sub Semina(ByVal iDb As String, ByVal iRemoto As Boolean)
        Dim r As String = iDb
        Esegui(r, "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (9101, 1, 'ZZ', 'Provincia di prova')")
        Esegui(r, "INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (910101, 9101, 'Comune di prova', '00100')")
        Esegui(r, "INSERT INTO TipiScuola (CodTipoSc, DescTipoScuola) VALUES ('ZE', 'Primaria di prova')")
        Esegui(r, "INSERT INTO Scuole (CodScuola, NomeScuola, Indirizzo, Cap, IdComune, IdProvincia, CodSede, TipoIstituto) VALUES (@s, 'Scuola di prova', 'Via Roma 1', '00100', 910101, 9101, @s, 'ZE')", "@s", Scuola)
        For Each classe As String In {"1", "2"}
            Esegui(r, "INSERT INTO MappaScuola (CodScuola, TipoScuola, CodSpr, CodSpe, Sezione, Classe, Alunni, Spesa, NProt, DataProt) VALUES (@s, 'ZE', 'X', 'Y', 'A', @c, 20, 100, '1', '01/09/2031')", "@s", Scuola, "@c", classe)
            Esegui(r, "INSERT INTO Adozioni (CodTipoScuola, CodScuola, Classe, Sezione, CodSperimentazione, CodSpecializzazione, Combinazione, CodISBN, CodMateria, CodEditore, NuovaAdozione, Consigliato, DaAcquistare, AnnoAdo, Tipologia, CodTet, PossessoAgenti" & If(iRemoto, ", Cod_Tet", "") & ") " &
                   "VALUES ('ZE', @s, @c, 'A', 'X', 'Y', 'XY', @i, 91, 9101, 'S', 'N', 'S', 2032, 'A', 'C1', 'N'" & If(iRemoto, ", 'T1'", "") & ")", "@s", Scuola, "@c", classe, "@i", Isbn)
        Next
        Esegui(r, "INSERT INTO Libri (CodISBN, AUTORE, DEPAR, CODMAT, CODED, EURO) VALUES (@i, 'Autore di prova', 'Libro di prova', 91, 9101, 12.5)", "@i", Isbn)
        Esegui(r, "INSERT INTO Editori (CODED, SIGLA, EDITORE) VALUES (9101, 'ZZ', 'Editore di prova')")
        Esegui(r, "INSERT INTO Materie (COD, SIGLA, DESCRI) VALUES (91, 'ZZ', 'Materia di prova')")
        Esegui(r, "INSERT INTO Protocollo (NumProtocollo, DataProtocollo, CodScuola, Esportato, Stampato) VALUES (7, '15/05/2032', @s, 0, 0)", "@s", Scuola)
        Esegui(r, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (@a, 9101, 0, 0, 1, 9101)", "@a", Agenzia)
    End Sub

    Private Shared Sub TogliDatiRemoti()
        Dim r As String = "dbServiziEditoriali"
        Esegui(r, "DELETE FROM Province WHERE IDProvincia = 9101")
        Esegui(r, "DELETE FROM Comuni WHERE IDComune = 910101")
        Esegui(r, "DELETE FROM TipiScuola WHERE CodTipoSc = 'ZE'")
        Esegui(r, "DELETE FROM Scuole WHERE CodScuola = @s", "@s", Scuola)
        Esegui(r, "DELETE FROM MappaScuola WHERE CodScuola = @s", "@s", Scuola)
        Esegui(r, "DELETE FROM Adozioni WHERE CodScuola = @s", "@s", Scuola)
        Esegui(r, "DELETE FROM Libri WHERE CodISBN = @i", "@i", Isbn)
        Esegui(r, "DELETE FROM Editori WHERE CODED = 9101")
        Esegui(r, "DELETE FROM Materie WHERE COD = 91")
        Esegui(r, "DELETE FROM Protocollo WHERE CodScuola = @s", "@s", Scuola)
        Esegui(r, "DELETE FROM AgenzieProvince WHERE IdAgenzia = @a", "@a", Agenzia)
        Esegui(r, "DELETE FROM AgenzieAlnerel WHERE IdAgenziaAlnerel IN (9101, 9102)")
    End Sub

    ''' <summary>
    ''' A view of the adoptions (T) as the menu opens it after a login: on the forms thread (it-IT),
    ''' with the modal windows answered into iMessaggi, the login's cache loaded, the form shown and
    ''' waited on until iPronta holds; iCorpo then works on it.
    ''' </summary>
    Private Shared Sub SullaMaschera(Of T As {Form, New})(ByVal iMessaggi As List(Of String), ByVal iPronta As Func(Of T, Boolean), ByVal iCorpo As Action(Of T))
        SuThreadSTA(Sub()
                        Thread.CurrentThread.CurrentCulture = Italiano
                        Using New Risponditore(iMessaggi)
                            CacheDelLogin()
                            Using f As New T
                                f.Show()
                                Attendi(Function() iPronta(f))
                                iCorpo(f)
                            End Using
                        End Using
                    End Sub)
    End Sub

    ''' <summary>
    ''' What the splash loads at login (Frm_Splash): the agency's provinces and publishers, the school
    ''' types, the adoption maps and the adoptions for the prints.
    ''' </summary>
    Private Shared Sub CacheDelLogin()
        Using s As New Frm_Splash
            For Each m As String In {"InizializzaAgenzieProvince", "InizializzaTipoScuola", "InizializzaAdozioniRaggruppate", "InizializzaTuttaMappaScuola"}
                GetType(Frm_Splash).GetMethod(m, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(s, Nothing)
            Next
        End Using
        Dim err As String = ""
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibri(CType(Programma.GetType("CALRIRIA.ObtaFen.InfoAzienda").GetField("_DatiAziendali").GetValue(Nothing), CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria), err)
        Assert.Equal("", err)
    End Sub

    ''' <summary>The program's main window (My.Forms.MdiForm), where the jobs open their forms.</summary>
    Private Shared Function Principale() As MdiForm
        Dim forms As Object = Programma.GetType("CALRIRIA.ObtaFen.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty("MdiForm").GetValue(forms), MdiForm)
    End Function

    ''' <summary>Disposes the main window made for the test (My.Forms makes a new one when asked again).</summary>
    Private Shared Sub ChiudiPrincipale()
        Dim forms As Object = Programma.GetType("CALRIRIA.ObtaFen.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        forms.GetType().GetProperty("MdiForm").SetValue(forms, Nothing)
    End Sub

    Private Shared Function Griglia(ByVal f As Form, ByVal iNome As String) As EvteRio.Windows.iGridLib.iGrid
        Return CType(Controllo(f, iNome), EvteRio.Windows.iGridLib.iGrid)
    End Function

    ''' <summary>The values of a column in the grid's data rows (group rows left out).</summary>
    Private Shared Function Valori(ByVal g As EvteRio.Windows.iGridLib.iGrid, ByVal iColonna As String) As String()
        Return (From r As EvteRio.Windows.iGridLib.iGRow In g.Rows
                Where r.Type = EvteRio.Windows.iGridLib.iGRowType.Normal
                Select CStr(r.Cells(iColonna).Value).Trim).ToArray
    End Function

    ''' <summary>
    ''' Answers what the forms show modally as a user does: a message (FlyoutDialog, MessageBox,
    ''' FrmMessageBox) is recorded with its text and closed with its OK button; a print preview is
    ''' recorded with its page's text and closed.
    ''' </summary>
    Private NotInheritable Class Risponditore
        Implements IDisposable
        ReadOnly _messaggi As List(Of String)
        ReadOnly _timer As New System.Windows.Forms.Timer With {.Interval = 100}
        ReadOnly _visti As New HashSet(Of Form), _attesa As New HashSet(Of Form)

        Sub New(ByVal iMessaggi As List(Of String))
            _messaggi = iMessaggi
            AddHandler _timer.Tick, AddressOf Rispondi
            _timer.Start()
        End Sub

        Private Sub Rispondi(sender As Object, e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                If Not f.Modal OrElse Not f.Visible OrElse Not Mostrata(f) OrElse _visti.Contains(f) Then Continue For
                ' One tick for the form's Shown to run.
                If _attesa.Add(f) Then Continue For
                ' A print preview: its page once filled.
                Dim pagina As TextBox = Tutti(f).OfType(Of TextBox).FirstOrDefault(Function(x) x.Multiline AndAlso x.ReadOnly)
                If pagina IsNot Nothing Then
                    If pagina.Text = "" Then Continue For
                    _visti.Add(f)
                    _messaggi.Add(pagina.Text)
                    f.Close()
                    Continue For
                End If
                _visti.Add(f)
                _messaggi.Add(String.Join(" ", {f.Text}.Concat(Tutti(f).Select(Function(c) c.Text)).Where(Function(t) t <> "")))
                Dim ok As Button = Tutti(f).OfType(Of Button).FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.DialogResult = DialogResult.Yes)
                If ok IsNot Nothing Then ok.PerformClick() Else f.Close()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _timer.Dispose()
        End Sub
    End Class
End Class
