Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports CALRIRIA.ObtaFen

''' <summary>
''' The tools jobs of the main program against the stand-ins on this machine (scripts/servers-start.sh:
''' UPDATE_PORT, FTP_PORT, SMTP_PORT, SERVERS_STUB_DIR as there; scripts/sqlserver-start.sh): the
''' update check and the database scripts, the grid templates, the password mails, the remote
''' archives, the data recovery, the assistance and the online switch. Rows put on the remote
''' database are taken out here.
''' </summary>
Public Class StrumentiTests
    Const Anno As Integer = 2035
    Shared ReadOnly Servizi As String = If(Environment.GetEnvironmentVariable("SERVERS_STUB_DIR"), "/tmp/servers-stub")
    Shared ReadOnly UrlAggiornamenti As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("UPDATE_PORT"), "8090") & "/OBTAFEN/"

    ' ----------------------------------------------------------------- update check and scripts

    ''' <summary>CercaAggiornamento fetches Ver.xml from the update server; the same version offers nothing.</summary>
    <Fact>
    Public Sub CercaAggiornamento_ScaricaVerXml_StessaVersioneNonOffreNulla()
        Dim cartella As String = NuovaCartella()
        Try
            Dim temp As String = Path.Combine(cartella, "tmpProj") & Path.DirectorySeparatorChar
            Imposta("ModuloDirectory", "PathFileTemp", temp)
            Imposta("CalririaFTP", "remoteUrlHttp", UrlAggiornamenti & "Ver.xml")
            Dim viste As List(Of String) = SulleFinestre(Sub() Privato(New Frm_Splash, "CercaAggiornamento"))
            Assert.Contains("<Ver>3.3.3.0</Ver>", System.IO.File.ReadAllText(temp & "Ver.xml"))
            Assert.Empty(viste)
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>A newer version in Ver.xml offers the updater; answered No, the program goes on.</summary>
    <Fact>
    Public Sub CercaAggiornamento_VersioneNuova_OffreLAggiornamento()
        Dim cartella As String = NuovaCartella()
        Try
            Dim ver As String = Path.Combine(cartella, "Ver.xml")
            System.IO.File.WriteAllText(ver, "<Aggiornamento><Versione><Ver>3.4.0.0</Ver></Versione></Aggiornamento>")
            Imposta("ModuloDirectory", "PathFileTemp", Path.Combine(cartella, "tmpProj") & Path.DirectorySeparatorChar)
            Imposta("CalririaFTP", "remoteUrlHttp", New Uri(ver).AbsoluteUri)
            Dim viste As List(Of String) = SulleFinestre(Sub() Privato(New Frm_Splash, "CercaAggiornamento"), DialogResult.No)
            Assert.Single(viste)
            Assert.Contains("Esiste una nuova versione del progetto (Versione 3.4.0.0)", viste(0))
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>ScaricaScript fetches the SQL_SCRIPT files file.Dat lists; CercaFileSQL runs them on the data database and removes them.</summary>
    <Fact>
    Public Sub Script_ScaricatiDalServer_EseguitiERimossi()
        Const Db As String = "dbObtaFen_t13_script"
        Prepara(Db, Anno, 1301)
        Dim cartella As String = NuovaCartella()
        Try
            Imposta("ModuloDirectory", "ApplicationDirectory", cartella & Path.DirectorySeparatorChar)
            Imposta("CalririaFTP", "remoteUrlScript", UrlAggiornamenti)
            SulleFinestre(Sub()
                              Dim f As New Frm_Splash
                              Privato(f, "ScaricaScript")
                              Assert.True(System.IO.File.Exists(Path.Combine(cartella, "SQL_SCRIPT_0001.txt")))
                              Privato(f, "CercaFileSQL", True)
                          End Sub)
            Assert.Equal(1, CInt(Leggi(Db, "SELECT COUNT(*) FROM AggiornamentiScript WHERE NomeScript = 'SQL_SCRIPT_0001'").Rows(0)(0)))
            Assert.Empty(Directory.GetFiles(cartella))
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>A script that fails on the data database is not removed by CercaFileSQL, so it runs again at the next start.</summary>
    <Fact>
    Public Sub Script_NonEseguito_Resta()
        Prepara("dbObtaFen_t13_script", Anno, 1301)
        Dim cartella As String = NuovaCartella()
        Try
            Imposta("ModuloDirectory", "ApplicationDirectory", cartella & Path.DirectorySeparatorChar)
            Dim script As String = Path.Combine(cartella, "SQL_SCRIPT_0002.txt")
            System.IO.File.WriteAllText(script, "INSERT INTO TabellaAssente_t13 (Id) VALUES (1)")
            SulleFinestre(Sub() Privato(New Frm_Splash, "CercaFileSQL", True))
            Assert.True(System.IO.File.Exists(script), "script fallito rimosso")
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ' ----------------------------------------------------------------- password mails

    ''' <summary>The password recovery (Frm_Splash) mails the agent's password to his address through the SMTP server.</summary>
    <Fact>
    Public Sub RecuperoPassword_MailConLaPasswordAlServerDiPosta()
        Const Db As String = "dbObtaFen_t13_mail", Email As String = "prova13@agenzia.example"
        Prepara(Db, Anno, 1302)
        Posta()
        Dim r As String = "dbServiziEditoriali"
        Esegui(r, "DELETE FROM GALTADEX_Tbl_AnagraficaSubAgente WHERE Login = 'prova13'")
        Esegui(r, "INSERT INTO GALTADEX_Tbl_AnagraficaSubAgente (Cognome, Nome, Login, Password, Email, TipoSubAgente, isDeleted, id, Idagenzia) VALUES ('Bianchi', 'Anna', 'prova13', 'segreta13', @e, 0, 0, 9013, 1302)", "@e", Email)
        Dim prima As DateTime = Now
        Try
            Dim viste As List(Of String) = SulleFinestre(Sub()
                                                             Dim f As New Frm_Splash
                                                             Controllo(f, "Text_EmailRecuperaPassword").Text = Email
                                                             Privato(f, "cmdInviaRecuperoPassword_Click", f, EventArgs.Empty)
                                                         End Sub)
            Assert.Contains(viste, Function(v) v.Contains("Le è stata inviata una mail"))
            Dim mail As MimeKit.MimeMessage = Ricevuta(Email, prima)
            Assert.Equal("G.I.Ad.A. : Richiesta Recupero Password", mail.Subject)
            Assert.Contains("La Password è : segreta13", mail.HtmlBody)
        Finally
            Esegui(r, "DELETE FROM GALTADEX_Tbl_AnagraficaSubAgente WHERE Login = 'prova13'")
        End Try
    End Sub

    ''' <summary>
    ''' The password change (Frm_Splash, InviaDatiCambioLogin): the agent's new password and recovery
    ''' address replace his row on the remote server and a notice is mailed to that address.
    ''' </summary>
    <Fact>
    Public Sub CambioPassword_SalvataSulServerEAvvisoPerMail()
        Const Db As String = "dbObtaFen_t13_cambio", Email As String = "cambio13@agenzia.example"
        Prepara(Db, Anno, 1309)
        Posta()
        Esegui(Db, "INSERT INTO AnagraficaSubAgente (Id, Cognome, Nome, Login, Password, Email, TipoSubAgente, isDeleted) VALUES (9113, 'Neri', 'Luca', 'cambio13', 'admin', '', 0, 0)")
        Dim r As String = "dbServiziEditoriali"
        Esegui(r, "DELETE FROM GALTADEX_Tbl_AnagraficaSubAgente WHERE Login = 'cambio13'")
        Esegui(r, "INSERT INTO GALTADEX_Tbl_AnagraficaSubAgente (Cognome, Nome, Login, Password, Email, TipoSubAgente, isDeleted, id, Idagenzia) VALUES ('Neri', 'Luca', 'cambio13', 'admin', '', 0, 0, 9113, 1309)")
        Dim prima As DateTime = Now
        Try
            Dim viste As List(Of String) = SulleFinestre(Sub()
                                                             Dim f As New Frm_Splash
                                                             Controllo(f, "txt_login").Text = "cambio13"
                                                             Controllo(f, "txt_Nuova_Password").Text = "Nuova13"
                                                             Controllo(f, "txt_Conferma_password").Text = "Nuova13"
                                                             Controllo(f, "txt_EmailRecupero_Cambia").Text = Email
                                                             Controllo(f, "txt_EmailRecupero_Conferma").Text = Email
                                                             Privato(f, "Cmd_InviaCambiaPassword_Click", f, EventArgs.Empty)
                                                         End Sub)
            Assert.Contains(viste, Function(v) v.Contains("Invio Dati Effettuato Con successo"))
            Assert.Equal({"Nuova13 " & Email & " 1309"}, Righe(r, "SELECT Password, Email, Idagenzia FROM GALTADEX_Tbl_AnagraficaSubAgente WHERE Login = 'cambio13'"))
            Assert.Equal("G.I.Ad.A. : Password Cambiata", Ricevuta(Email, prima).Subject)
        Finally
            Esegui(r, "DELETE FROM GALTADEX_Tbl_AnagraficaSubAgente WHERE Login = 'cambio13'")
        End Try
    End Sub

    ' ----------------------------------------------------------------- grid templates

    ''' <summary>
    ''' The teachers' schools grid's column template, missing beside the program (ListaCampi), is fetched
    ''' over FTP by FrmDownLoadXmlFile from the server's Grid_ folder; FrmSettingColonneGrid then hides a
    ''' column in it.
    ''' </summary>
    <Fact>
    Public Sub ModelloGriglia_ScaricatoDalFtp_FrmSettingColonneGridNascondeUnaColonna()
        Dim cartella As String = NuovaCartella()
        Try
            Imposta("CalririaFTP", "ServerFtp", "127.0.0.1:" & If(Environment.GetEnvironmentVariable("FTP_PORT"), "2121"))
            Imposta("ModuloDirectory", "XMLGridDirectory", cartella & "\XMLFILE\Grid_")
            ' The program's own form of the path (ModuleFileGrid).
            Dim locale As String = cartella & "\XmlFile\Grid\Docenti\ConfigIstitutiDocenti.xml"
            Dim campi As List(Of Array) = Nothing
            Dim viste As List(Of String) = SulleFinestre(Sub()
                                                             campi = XmlFile.Config.ListaCampi.GetListCampi(locale)
                                                             Using f As New FrmSettingColonneGrid With {._CaptionForm = "Colonne", ._XmlFile = locale}
                                                                 f.Show()
                                                                 Dim lista As CheckedListBox = CType(f.Controls.Find("CkListCampi", True)(0), CheckedListBox)
                                                                 lista.SetItemChecked(lista.Items.IndexOf("MATERIA"), False)
                                                                 CType(Controllo(f, "cmdOk"), Button).PerformClick()
                                                             End Using
                                                         End Sub)
            Assert.Equal({"CODSEDE_SCUOLE CODICE TRUE", "ISTITUTO ISTITUTO TRUE", "MATERIA MATERIA TRUE"}, campi.Select(Function(c) String.Join(" ", c(0), c(1), c(2))).ToArray)
            Assert.Equal({"Aggiorna Campi! Aggiornamento effettuato con successo!"}, viste.Select(Function(v) v.Split({" OK"}, StringSplitOptions.None)(0)).ToArray)
            Dim salvato As XDocument = XDocument.Load(Path.Combine(cartella, "XmlFile", "Grid", "Docenti", "ConfigIstitutiDocenti.xml"))
            Assert.Equal({"TRUE", "TRUE", "FALSE"}, salvato.Descendants("Mostra").Select(Function(m) m.Value).ToArray)
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>
    ''' The administrator's grid templates the login copies (SincronizzaTemplateGrigliaAmministratore)
    ''' over the default ones the program's scripts put in a new database: a template the agency lacks
    ''' is added, one with another version is replaced, one alike is left.
    ''' </summary>
    <Fact>
    Public Sub TemplateGriglie_AggiuntoIlNuovo_AggiornatoQuelloDiAltraVersione()
        Const Db As String = "dbObtaFen_t13_griglie"
        Prepara(Db, Anno, 1303)
        ' The rows as the web service gives them (GetGrigliaByIdETipoSoftware).
        Dim remoto As New DataTable
        For Each c As String In {"IdTemplateGriglia", "TipoFlusso", "SUBTIPOFLUSSO", "ParametriGriglia", "ParametriTextGriglia", "Versione"}
            remoto.Columns.Add(c)
        Next
        remoto.Rows.Add("1", "SEDI_SCOLASTICHE", "", "nuovi", "nuovi", "2")
        remoto.Rows.Add("2", "OVH_TAVOLA_COMUNICAZIONI", "", "remoti", "remoti", "1")
        remoto.Rows.Add("12", "LIBRI", "ELENCO", "aggiunti", "aggiunti", "1")
        SulleFinestre(Sub() Privato(New Frm_Splash, "SincronizzaTemplateGrigliaAmministratore", remoto))
        Assert.Equal({"1 nuovi 2", "2  1", "12 aggiunti 1"}, Righe(Db, "SELECT id, ParametriGriglia, Versione FROM CNF_TemplateGriglia WHERE id IN (1, 2, 12) ORDER BY id"))
    End Sub

    ' ----------------------------------------------------------------- remote archives and dashboard

    ''' <summary>
    ''' Sincronizza Archivi (Brn_Scarica_Archivi) asks the remote server for subjects, schools and
    ''' teachers (GALTADEX_CNF_AGGIORNAAGENZIE); the remote check (WorkerCheckremoto) then copies the
    ''' agency's mandates, its provinces' schools with their teachers and the ministerial subjects into
    ''' the local database and clears the requests.
    ''' </summary>
    <Fact>
    Public Sub ScaricaArchivi_IlControlloRemotoCopiaMandatiScuoleDocentiEMaterie()
        Const Db As String = "dbObtaFen_t13_archivi", Agenzia As Integer = 1304
        Prepara(Db, Anno, Agenzia, "ZT")
        Esegui(Db, "INSERT INTO Province (IDProvincia, Provincia, NomeProvincia) VALUES (9134, 'ZT', 'Provincia di prova')")
        Dim r As String = "dbServiziEditoriali"
        TogliArchiviRemoti(Agenzia)
        Esegui(r, "INSERT INTO GALTADEX_CNF_AGGIORNAAGENZIE (IDAGENZIAANARPE, idAgenziaAlnerel, AggiornaMandati, AggiornaTemplateGriglia, AggiornaSediScolastiche, AggiornaDocenti, AggiornaMaterieMinisteriali) VALUES (@a, @a, 1, 0, 0, 0, 0)", "@a", Agenzia)
        Esegui(r, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (@a, 9134, 0, 0, 1, 9134)", "@a", Agenzia)
        Esegui(r, "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, IdProvincia, xAlnerel) VALUES ('ZT13401X', 'IC REMOTO', 'VIA REMOTA 1', 9134, 'S')")
        Esegui(r, "INSERT INTO MaterieMinisteriali (COD, DESCRI) VALUES ('T13', 'MATERIA DI PROVA')")
        Esegui(r, "INSERT INTO GALTADEX_TBL_DOCENTE (Codice, Nome, Cognome, CodFis, xanarpe) VALUES ('ZT134D', 'ANNA', 'REMOTI', 'RMTNNA80A41Z134X', 1)")
        Esegui(r, "INSERT INTO GALTADEX_TBL_DOCENTEMAPPA (Codice_Docenti, CodSede_Scuole, Istituto, codfis_docenti) VALUES ('ZT134D', 'ZT13401X', 'IC REMOTO', 'RMTNNA80A41Z134X')")
        Try
            Dim richieste As Object() = Nothing
            Dim viste As List(Of String) = SulleFinestre(Sub()
                                                             Using f As New MdiForm
                                                                 Imposta("OVHServer", "IndirizzoPing", "127.0.0.1")
                                                                 Imposta("InfoAzienda", "_ServizioOvhAttivo", True)
                                                                 Voce(f, "Brn_Scarica_Archivi").RaiseClick()
                                                                 richieste = Leggi(r, "SELECT AggiornaSediScolastiche, AggiornaDocenti, AggiornaMaterieMinisteriali FROM GALTADEX_CNF_AGGIORNAAGENZIE WHERE idAgenziaAlnerel = @a", "@a", Agenzia).Rows(0).ItemArray
                                                                 Privato(f, "ControllaAggiornamenti")
                                                                 Dim worker As ComponentModel.BackgroundWorker = CType(Campo(f, "WorkerCheckremoto"), ComponentModel.BackgroundWorker)
                                                                 Attendi(Function() Not worker.IsBusy)
                                                             End Using
                                                         End Sub)
            Assert.Equal({"OK OPERAZIONE INVIATA CON SUCCESSO...ATTENDERE QUALCHE ISTANTE"}, viste.Select(Function(v) v.Split({" OK"}, StringSplitOptions.None)(0)).ToArray)
            Assert.Equal(New Object() {True, True, True}, richieste)
            Assert.Equal({"1304 9134"}, Righe(Db, "SELECT IdAgenzia, IdProvincia FROM AgenzieProvince"))
            Assert.Equal({"ZT13401X IC REMOTO"}, Righe(Db, "SELECT CodSede, NomeSede FROM SediScolastiche"))
            Assert.Contains("T13 MATERIA DI PROVA", Righe(Db, "SELECT COD, DESCRI FROM TBL_MaterieMinisteriali"))
            Assert.Equal({"ZT134D REMOTI True"}, Righe(Db, "SELECT Codice, Cognome, xAlnerel FROM TBL_DOCENTE WHERE Codice = 'ZT134D'"))
            Assert.Equal({"False False False False"}, Righe(r, "SELECT AggiornaMandati, AggiornaSediScolastiche, AggiornaDocenti, AggiornaMaterieMinisteriali FROM GALTADEX_CNF_AGGIORNAAGENZIE WHERE idAgenziaAlnerel = @a", "@a", Agenzia))
        Finally
            TogliArchiviRemoti(Agenzia)
        End Try
    End Sub

    ''' <summary>
    ''' A school update arriving with the school sites open: the remote check asks to close them and,
    ''' on Yes, closes them on the forms thread and copies the schools. Windows' cross-thread check is
    ''' on (as under a debugger), so a close from the worker's thread would throw and stop the update.
    ''' </summary>
    <Fact>
    Public Sub ControlloRemoto_SediAperte_LeChiudeECopiaLeScuole()
        Const Db As String = "dbObtaFen_t13_sedi", Agenzia As Integer = 1304
        Prepara(Db, Anno, Agenzia, "ZT")
        Esegui(Db, "INSERT INTO Province (IDProvincia, Provincia, NomeProvincia) VALUES (9134, 'ZT', 'Provincia di prova')")
        Esegui(Db, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (@a, 9134, 0, 0, 1, 9134)", "@a", Agenzia)
        Dim r As String = "dbServiziEditoriali"
        TogliArchiviRemoti(Agenzia)
        Esegui(r, "INSERT INTO GALTADEX_CNF_AGGIORNAAGENZIE (IDAGENZIAANARPE, idAgenziaAlnerel, AggiornaMandati, AggiornaTemplateGriglia, AggiornaSediScolastiche, AggiornaDocenti, AggiornaMaterieMinisteriali) VALUES (@a, @a, 0, 0, 1, 0, 0)", "@a", Agenzia)
        Esegui(r, "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, IdProvincia, xAlnerel) VALUES ('ZT13401X', 'IC REMOTO', 'VIA REMOTA 1', 9134, 'S')")
        Dim cartella As String = NuovaCartella()
        Try
            ' The user closes the login window.
            Dim azioni As New Dictionary(Of String, Func(Of Form, Boolean)) From {
                {"Frm_Splash", Function(f)
                                   f.Close()
                                   Return True
                               End Function}}
            Dim prima As String() = Nothing, dopo As String() = Nothing
            Dim viste As List(Of String) = SulleFinestre(Sub()
                                                             Using f As New MdiForm
                                                                 ' As after the login: the agency's provinces are loaded, the school sites opened.
                                                                 CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
                                                                 CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenziaProvinceCompleto()
                                                                 Voce(f, "BI_ARCBASE_SEDISCOLATICHE").RaiseClick()
                                                                 PreparaAvvio(cartella, Db)
                                                                 f.Show()
                                                                 Attendi(Function() Mostrata(f) AndAlso CType(Campo(f, "RControlMain"), Control).Visible)
                                                                 prima = Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name).ToArray
                                                                 Imposta("OVHServer", "IndirizzoPing", "127.0.0.1")
                                                                 CType(Campo(f, "Sw_SYNCROGaltadex"), DevComponents.DotNetBar.Controls.SwitchButton).Value = True
                                                                 Control.CheckForIllegalCrossThreadCalls = True
                                                                 Try
                                                                     Privato(f, "ControllaAggiornamenti")
                                                                     Dim worker As ComponentModel.BackgroundWorker = CType(Campo(f, "WorkerCheckremoto"), ComponentModel.BackgroundWorker)
                                                                     Attendi(Function() Not worker.IsBusy)
                                                                 Finally
                                                                     Control.CheckForIllegalCrossThreadCalls = False
                                                                 End Try
                                                                 dopo = f.MdiChildren.Select(Function(x) x.Name).ToArray
                                                             End Using
                                                         End Sub, DialogResult.Yes, azioni)
            Assert.Contains("Frm_ArchiviBase_SediScolastiche", prima)
            Assert.Contains(viste, Function(v) v.Contains("E' necessario aggiornare le sedi scolastiche"))
            Assert.Empty(dopo)
            Assert.Equal({"ZT13401X IC REMOTO"}, Righe(Db, "SELECT CodSede, NomeSede FROM SediScolastiche"))
        Finally
            TogliArchiviRemoti(Agenzia)
            Imposta("InfoAzienda", "_ServizioOvhAttivo", True)
            Directory.Delete(cartella, True)
        End Try
    End Sub

    Private Shared Sub TogliArchiviRemoti(ByVal iAgenzia As Integer)
        Dim r As String = "dbServiziEditoriali"
        Esegui(r, "DELETE FROM GALTADEX_CNF_AGGIORNAAGENZIE WHERE idAgenziaAlnerel = @a", "@a", iAgenzia)
        Esegui(r, "DELETE FROM AgenzieProvince WHERE IdAgenzia = @a", "@a", iAgenzia)
        Esegui(r, "DELETE FROM SediScolastiche WHERE CodSede = 'ZT13401X'")
        Esegui(r, "DELETE FROM MaterieMinisteriali WHERE COD = 'T13'")
        TogliDocenteRemoto("ZT134D")
    End Sub

    ''' <summary>
    ''' The adoption check (WorkerAdozioni) asks the adoption web service for the agency's download
    ''' flags: the ones set on the server are raised for the notice, and the check's timer starts again.
    ''' </summary>
    <Fact>
    Public Sub ControlloAdozioni_AlzaGliAvvisiDelServer()
        Const Agenzia As Integer = 1312
        Prepara("dbObtaFen_t13_avvisi", Anno, Agenzia)
        Dim impostazioni = CType(Programma.GetType("CALRIRIA.ObtaFen.My.MySettings").GetProperty("Default").GetValue(Nothing), System.Configuration.ApplicationSettingsBase)
        impostazioni("GaltadexSocio_WsAdozioni_Service") = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("ADOZIONI_PORT"), "8021") & "/service.asmx"
        Dim r As String = "dbServiziEditoriali"
        Esegui(r, "DELETE FROM CNF_Adozioni WHERE IdAgenzia = @a", "@a", Agenzia)
        Esegui(r, "INSERT INTO CNF_Adozioni (IdAgenzia, AggiornaLibri, AggiornaEditori) VALUES (@a, 1, 1)", "@a", Agenzia)
        Dim avvisi As Object() = Nothing, timer As Boolean = False
        Try
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri = False
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaEditori = False
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProvince = False
            CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = False
            CALRIRIA.STRUTTURE.Worker.Adozioni.FlagProcessoInEsecuzione = False
            SulleFinestre(Sub()
                              Using f As New MdiForm
                                  Imposta("InfoAzienda", "_ServizioOvhAttivo", True)
                                  Privato(f, "ControllaAdozioniWorker")
                                  Dim worker As ComponentModel.BackgroundWorker = CType(Campo(f, "WorkerAdozioni"), ComponentModel.BackgroundWorker)
                                  Attendi(Function() Not worker.IsBusy)
                                  timer = CType(Campo(f, "TimerAdozioni"), System.Windows.Forms.Timer).Enabled
                              End Using
                          End Sub)
            avvisi = {CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri, CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaEditori,
                      CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProvince, CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica}
        Finally
            Esegui(r, "DELETE FROM CNF_Adozioni WHERE IdAgenzia = @a", "@a", Agenzia)
        End Try
        Assert.Equal(New Object() {True, True, False, True}, avvisi)
        Assert.True(timer)
    End Sub

    ''' <summary>The dashboard (AggiornaDash): the agency's schools and school offices, those reported, and the share.</summary>
    <Fact>
    Public Sub Dashboard_TotaliEPercentualiDellePervenute()
        Const Db As String = "dbObtaFen_t13_dash"
        Prepara(Db, Anno, 1305, "ZT")
        Esegui(Db, "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (1305, 9135, 0, 0, 1, 1)")
        For i As Integer = 1 To 4
            Esegui(Db, "INSERT INTO Scuole (CodScuola, NomeScuola, IdProvincia, CodSede, TipoIstituto) VALUES (@s, 'PRIMARIA', 9135, @d, 'EE')", "@s", "ZTEE1350" & i, "@d", "ZTIC1350" & (i Mod 2))
        Next
        ' A lower secondary school: the agency does not follow them in that province.
        Esegui(Db, "INSERT INTO Scuole (CodScuola, NomeScuola, IdProvincia, CodSede, TipoIstituto) VALUES ('ZTMM13501', 'MEDIA', 9135, 'ZTIC13501', 'MM')")
        For i As Integer = 0 To 1
            Esegui(Db, "INSERT INTO SediScolastiche (CodSede, NomeSede, IdProvincia) VALUES (@d, 'IC', 9135)", "@d", "ZTIC1350" & i)
        Next
        Esegui(Db, "INSERT INTO MappaScuola (CodScuola, TipoScuola, Sezione, Classe, Alunni) VALUES ('ZTEE13501', 'EE', 'A', '1', 20)")
        Dim etichette As String() = Nothing
        SulleFinestre(Sub()
                          Using f As New MdiForm
                              Privato(f, "AggiornaDash")
                              etichette = {"label_totScuoleNUM", "label_totScuolePervenuteNUM", "label_PercentualiScuoleNUM", "label_totPlessiNUM", "label_totPlessiPervenuteNUM", "label_PercentualiPlessiNUM"}.Select(Function(n) CType(Campo(f, n), Control).Text).ToArray
                          End Using
                      End Sub)
        Assert.Equal({"4", "1", "25,00", "2", "1", "50,00"}, etichette)
    End Sub

    ' ----------------------------------------------------------------- data recovery

    ''' <summary>
    ''' Recupera Dati (the item is disabled in the designer; its handler runs as the menu would run it):
    ''' a backup of the year's database, the super administrator's password, then frm_Recupero_Dati
    ''' rebuilds from the class map a teacher's school map, timetable and record, locally and on the
    ''' remote server.
    ''' </summary>
    <Fact>
    Public Sub RecuperaDati_DopoBackupEPasswordRicostruisceIlDocente()
        Const Db As String = "dbObtaFen_t13rec_2035", Docente As String = "VERDI ANNA 108004"
        Prepara(Db, Anno, 1308, "ZT")
        Esegui(Db, "INSERT INTO SediScolastiche (CodSede, NomeSede, IdProvincia) VALUES ('ZT13801X', 'IC RECUPERO', 9138)")
        Esegui(Db, "INSERT INTO TBL_MaterieMinisteriali (COD, DESCRI) VALUES ('108187', 'LETTERE')")
        Esegui(Db, "INSERT INTO TBL_DOCENTEMAPPACLASSI (Codice_Docenti, Classe, Sezione, CodSede_Scuole) VALUES (@d, 1, 'A', 'ZT13801X')", "@d", Docente)
        Dim cartella As String = NuovaCartella()
        TogliDocenteRemoto(Docente)
        Try
            Configurazione(cartella, "dbObtaFen_t13rec_xxxx")
            ReadWriteUtility.StringaConnessione.InizializzaStringaConnessione(True)
            Imposta("ModuloDirectory", "BackupDirectory", cartella & Path.DirectorySeparatorChar)
            CALRIRIA.STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali = Nothing
            Dim azioni As New Dictionary(Of String, Func(Of Form, Boolean)) From {
                {"DialogForm", Function(f)
                                   ' The folder choice (FolderToSave) is cancelled: the backup goes to BackupDirectory.
                                   f.Close()
                                   Return True
                               End Function},
                {"Frm_Strumenti_SuperAdmin", Function(f)
                                                 Controllo(f, "TxtPassword").Text = "NimdA1"
                                                 CType(Controllo(f, "cmdOK"), Button).PerformClick()
                                                 Return True
                                             End Function}}
            Dim viste As List(Of String) = SulleFinestre(Sub()
                                                             Using f As New MdiForm
                                                                 Privato(f, "Brn_Settaggi_RecuperaDati_Click", Nothing, EventArgs.Empty)
                                                             End Using
                                                         End Sub, iAzioni:=azioni)
            Assert.Equal({"Backup Procedura di Backup completata  con successo!!!", "ok"}, viste.Select(Function(v) v.Split({" OK"}, StringSplitOptions.None)(0)).ToArray)
            Assert.NotEmpty(Directory.GetFiles(cartella, "*", SearchOption.AllDirectories).Where(Function(x) Not x.EndsWith("Config.Xml")))
            Assert.Equal({"VERDI ANNA F LETTERE"}, Righe(Db, "SELECT Cognome, Nome, Sesso, Materia FROM TBL_DOCENTE WHERE Codice = @d", "@d", Docente))
            Assert.Equal({"IC RECUPERO 108187 LETTERE"}, Righe(Db, "SELECT DISTINCT Istituto, CodiceGruppoMaterie, Materia FROM TBL_DOCENTEMAPPA WHERE Codice_Docenti = @d", "@d", Docente))
            Assert.Equal({"@@@@@@@"}, Righe(Db, "SELECT DISTINCT Lun FROM Tbl_DocenteOrari WHERE Codice_Docenti = @d", "@d", Docente))
            Dim r As String = "dbServiziEditoriali"
            For Each t As String In {"GALTADEX_TBL_DOCENTEMAPPACLASSI", "GALTADEX_TBL_DOCENTEMAPPA", "GALTADEX_Tbl_DocenteOrari"}
                Assert.NotEmpty(Righe(r, "SELECT Codice_Docenti FROM " & t & " WHERE Codice_Docenti = @d", "@d", Docente))
            Next
            Assert.NotEmpty(Righe(r, "SELECT Codice FROM GALTADEX_TBL_DOCENTE WHERE Codice = @d", "@d", Docente))
        Finally
            TogliDocenteRemoto(Docente)
            Directory.Delete(cartella, True)
        End Try
    End Sub

    Friend Shared Sub TogliDocenteRemoto(ByVal iDocente As String)
        For Each t As String In {"GALTADEX_TBL_DOCENTEMAPPACLASSI", "GALTADEX_TBL_DOCENTEMAPPA", "GALTADEX_Tbl_DocenteOrari"}
            Esegui("dbServiziEditoriali", "DELETE FROM " & t & " WHERE Codice_Docenti = @d", "@d", iDocente)
        Next
        Esegui("dbServiziEditoriali", "DELETE FROM GALTADEX_TBL_DOCENTE WHERE Codice = @d", "@d", iDocente)
    End Sub

    ''' <summary>The super administrator's form refuses a wrong password: the recovery does not open.</summary>
    <Fact>
    Public Sub SuperAdmin_PasswordSbagliata_AccessoNegato()
        Dim esito As Boolean = True
        Dim viste As List(Of String) = SulleFinestre(Sub()
                                                         Using f As New Frm_Strumenti_SuperAdmin
                                                             f.Show()
                                                             Controllo(f, "TxtPassword").Text = "sbagliata"
                                                             CType(Controllo(f, "cmdOK"), Button).PerformClick()
                                                             esito = f._ESITO
                                                         End Using
                                                     End Sub)
        Assert.False(esito)
        Assert.Equal({"ACCESSO NEGATO ACCESSO NEGATO"}, viste.Select(Function(v) v.Split({" OK"}, StringSplitOptions.None)(0)).ToArray)
    End Sub

    ' ----------------------------------------------------------------- assistance, online switch, log in again

    ''' <summary>
    ''' The assistance items end the remote-assistance program still running (SUPREMO*, TEAMV*) before
    ''' they open it again; where the program is missing nothing is opened and no error escapes.
    ''' </summary>
    <Fact>
    Public Sub Assistenza_ChiudeLaSessionePrecedente()
        Dim cartella As String = NuovaCartella()
        Try
            Dim processi As Process() = {"SupremoT13", "TeamvT13"}.Select(Function(n)
                                                                          Dim exe As String = Path.Combine(cartella, n)
                                                                          System.IO.File.Copy("/bin/sleep", exe)
                                                                          Return Process.Start(exe, "60")
                                                                      End Function).ToArray
            Dim viste As List(Of String) = SulleFinestre(Sub()
                                                             Using f As New MdiForm
                                                                 Voce(f, "Brn_Assistenza_SE").RaiseClick()
                                                                 Voce(f, "Brn_Assistenza_CalriRia").RaiseClick()
                                                             End Using
                                                         End Sub)
            Assert.True(processi.All(Function(p) p.WaitForExit(5000)))
            Assert.Empty(viste)
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>
    ''' The online switch (Sw_SYNCROGaltadex): off stops the remote checks and shows OFF-LINE; on
    ''' pings the remote server (IndirizzoPingOVH, this machine) and starts them again.
    ''' </summary>
    <Fact>
    Public Sub InterruttoreOnline_SpentoFermaIControlli_AccesoLiRiprende()
        Prepara("dbObtaFen_t13_online", Anno, 1306, "ZT")
        Dim stati As New List(Of String)
        SulleFinestre(Sub()
                          Using f As New MdiForm
                              Imposta("OVHServer", "IndirizzoPing", "127.0.0.1")
                              ' As the login leaves it (RunProceduraAutentificazione).
                              GetType(MdiForm).GetField("_inLoading", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, False)
                              Dim sw As DevComponents.DotNetBar.Controls.SwitchButton = CType(Campo(f, "Sw_SYNCROGaltadex"), DevComponents.DotNetBar.Controls.SwitchButton)
                              Dim timer As System.Windows.Forms.Timer = CType(Campo(f, "TimercontrolliRemoti"), System.Windows.Forms.Timer)
                              For Each acceso As Boolean In {False, True}
                                  sw.Value = acceso
                                  stati.Add(String.Join(" ", Valore("InfoAzienda", "_ServizioOvhAttivo"), timer.Enabled, CType(Campo(f, "TConnessione"), DevComponents.DotNetBar.LabelItem).Text, Valore("OVHServer", "Connession")))
                                  timer.Enabled = False
                              Next
                          End Using
                      End Sub)
        Assert.Equal({"False False OFF- LINE False", "True True ON- LINE True"}, stati)
    End Sub

    ''' <summary>
    ''' The main window shown: after its login (closed here) the ribbon follows the agency's modules,
    ''' P, P.1 and P.2 showing the orders tab, whose items, clicked where they are drawn, open the
    ''' bookings' and the orders' lists. Log in again (TUtente): the user is logged out and the login
    ''' opens again, past the update check; closed without logging in, nobody is logged in.
    ''' </summary>
    <Fact>
    Public Sub NuovoAccesso_RiapreIlLogin()
        Prepara("dbObtaFen_t13login_2035", Anno, 1307, "ZT")
        Dim cartella As String = NuovaCartella()
        Try
            PreparaAvvio(cartella, "dbObtaFen_t13login_xxxx")
            Dim pagina As String = Nothing
            Dim azioni As New Dictionary(Of String, Func(Of Form, Boolean)) From {
                {"Frm_Splash", Function(f)
                                   ' The user waits for the login page, then closes the window.
                                   Dim frame As Object = Campo(f, "Main_Frame")
                                   pagina = CType(frame.SelectedPage, Control).Name
                                   If pagina <> "Page_Accesso" Then Return False
                                   f.Close()
                                   Return True
                               End Function}}
            CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli = {"P", "P.1", "P.2"}.Select(Function(c) New CALRIRIA.ENTITA.LIC.MODULI_AGENZIA_LICENZIATARIA With {.CodiceModulo = c, .Attivazione = True}).ToList
            Dim utente As Integer = 0, liste As String() = Nothing
            SulleFinestre(Sub()
                              Using f As New MdiForm
                                  f.Show()
                                  Attendi(Function() CType(Campo(f, "Tab_Ordini"), DevComponents.DotNetBar.RibbonTabItem).Visible)
                                  For Each voce As String In {"Ordini e Prenotazioni", "Lista Prenotazioni", "Lista Ordini"}
                                      Clicca(f, voce)
                                  Next
                                  liste = f.MdiChildren.Select(Function(x) x.GetType().Name).ToArray
                                  ' As at the first start again: the login then opens no adoptions view (it needs the login's data).
                                  System.IO.File.Delete(Path.Combine(cartella, "newinstall2023.srv"))
                                  CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin = 1
                                  CType(Campo(f, "TUtente"), DevComponents.DotNetBar.LabelItem).RaiseClick()
                                  utente = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin
                              End Using
                          End Sub, iAzioni:=azioni)
            Assert.Equal({"FRM_LISTA_PRENOTAZIONI", "FRM_LISTA_ORDINI"}, liste)
            Assert.Equal("Page_Accesso", pagina)
            Assert.Equal(-1, utente)
        Finally
            Imposta("InfoAzienda", "_ServizioOvhAttivo", True)
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ' ----------------------------------------------------------------- helpers

    ''' <summary>The SMTP stand-in's address as InvioMail reads it (settings SmtpHost, SmtpPort).</summary>
    Private Shared Sub Posta()
        GetType(Frm_Splash).GetField("SmtpHost", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, "127.0.0.1")
        GetType(Frm_Splash).GetField("SmtpPort", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, CInt(If(Environment.GetEnvironmentVariable("SMTP_PORT"), "2525")))
    End Sub

    ''' <summary>The mail to iA that the SMTP stand-in wrote to its folder since iDa; fails after 20 s.</summary>
    Private Shared Function Ricevuta(ByVal iA As String, ByVal iDa As DateTime) As MimeKit.MimeMessage
        Dim fine As DateTime = Now.AddSeconds(20)
        Do
            For Each f As String In Directory.GetFiles(Path.Combine(Servizi, "mail"), "*.eml")
                If System.IO.File.GetLastWriteTime(f) < iDa.AddSeconds(-1) Then Continue For
                Dim m As MimeKit.MimeMessage = MimeKit.MimeMessage.Load(f)
                If m.To.Mailboxes.Any(Function(x) x.Address = iA) Then Return m
            Next
            If Now > fine Then Throw New TimeoutException("no mail to " & iA)
            Thread.Sleep(100)
        Loop
    End Function

    ''' <summary>A toolbar or ribbon item (DotNetBar ButtonItem) of a form by its designer name.</summary>
    Private Shared Function Voce(ByVal f As Form, ByVal iNome As String) As DevComponents.DotNetBar.ButtonItem
        Return CType(Campo(f, iNome), DevComponents.DotNetBar.ButtonItem)
    End Function

    ''' <summary>A designer field of a form (VB keeps WithEvents fields behind properties).</summary>
    Private Shared Function Campo(ByVal f As Object, ByVal iNome As String) As Object
        Return f.GetType().GetProperty(iNome, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(f)
    End Function

    ''' <summary>The rows of a query, each as its values joined by spaces.</summary>
    Private Shared Function Righe(ByVal iDb As String, ByVal iSql As String, ByVal ParamArray iParametri() As Object) As String()
        Return Leggi(iDb, iSql, iParametri).Rows.Cast(Of DataRow).Select(Function(x) String.Join(" ", x.ItemArray.Select(Function(v) CStr(v).Trim))).ToArray
    End Function

    ''' <summary>
    ''' The program's connection settings (XmlFile\Config.Xml, as an installation has them) naming the
    ''' SQL Server stand-in and the year's database iCatalogo (xxxx is the year), in iCartella.
    ''' </summary>
    Private Shared Sub Configurazione(ByVal iCartella As String, ByVal iCatalogo As String)
        Dim server As String = "Data Source=127.0.0.1\SQLEXPRESS," & Istanza.Split(","c)(1) & ";Initial Catalog="
        Dim file As String = Path.Combine(iCartella, "Config.Xml")
        Call New XElement("NewDataSet", New XElement("ConnessioneSql",
                                                     New XElement("SqlServerDati", server & iCatalogo & ";User ID=@u;Password=@p"),
                                                     New XElement("SqlServerCMS", server & "dbObtaFenLicenza;User ID=@u;Password=@p"))).Save(file)
        Imposta("ModuloFile", "SettaggiGenerali", file)
    End Sub

    ''' <summary>
    ''' What the main window's start reads, in iCartella: the connection settings, the update server
    ''' (this machine), the temporary folder and the first-installation marker; the sync service off.
    ''' </summary>
    Private Shared Sub PreparaAvvio(ByVal iCartella As String, ByVal iCatalogo As String)
        Configurazione(iCartella, iCatalogo)
        Imposta("CalririaFTP", "remoteUrlHttp", UrlAggiornamenti & "Ver.xml")
        Imposta("ModuloDirectory", "PathFileTemp", Path.Combine(iCartella, "tmpProj") & Path.DirectorySeparatorChar)
        Imposta("ModuloFile", "primaInstallazione", Path.Combine(iCartella, "newinstall2023.srv"))
        Imposta("InfoAzienda", "_ServizioOvhAttivo", False)
    End Sub

    ''' <summary>A field of one of the program's (Friend) modules.</summary>
    Private Shared Function Valore(ByVal iModulo As String, ByVal iCampo As String) As Object
        Return Programma.GetType("CALRIRIA.ObtaFen." & iModulo).GetField(iCampo, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
    End Function

    Private Shared Function NuovaCartella() As String
        Dim c As String = Path.Combine(Path.GetTempPath(), "obtafen-t13-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(c)
        Return c
    End Function

    ''' <summary>Calls a private member of a form as its own event or step would.</summary>
    Private Shared Function Privato(ByVal f As Object, ByVal iNome As String, ByVal ParamArray iArgomenti() As Object) As Object
        Return f.GetType().GetMethod(iNome, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, iArgomenti)
    End Function

    ''' <summary>
    ''' Runs iCorpo on a forms thread and answers the messages it shows as a user would (MessageBox,
    ''' FlyoutDialog, FrmMessageBox): their texts are recorded and the button giving iRisposta (else OK
    ''' or Yes) is pressed. Another modal window goes to the action given for its type name, if any
    ''' (again on the next tick while the action answers False), and is otherwise left to do its work.
    ''' Returns what the messages said.
    ''' </summary>
    Private Shared Function SulleFinestre(ByVal iCorpo As Action, Optional ByVal iRisposta As DialogResult = DialogResult.OK,
                                          Optional ByVal iAzioni As Dictionary(Of String, Func(Of Form, Boolean)) = Nothing) As List(Of String)
        Dim viste As New List(Of String)
        Dim visti As New HashSet(Of Form)
        SuThreadSTA(Sub()
                        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
                        ' Where a BackgroundWorker reports back: on Windows each forms thread has its own
                        ' context; Mono's posts to a control of the first forms thread of the process,
                        ' pointed here at one of this thread.
                        Dim contesto As New Control
                        contesto.CreateControl()
                        GetType(WindowsFormsSynchronizationContext).GetField("invoke_control", BindingFlags.Static Or BindingFlags.NonPublic)?.SetValue(Nothing, contesto)
                        Using t As New System.Windows.Forms.Timer With {.Interval = 100}
                            AddHandler t.Tick, Sub()
                                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                                       If Not f.Modal OrElse Not f.Visible OrElse Not Mostrata(f) OrElse visti.Contains(f) Then Continue For
                                                       If iAzioni IsNot Nothing AndAlso iAzioni.ContainsKey(f.GetType().Name) Then
                                                           If iAzioni(f.GetType().Name)(f) Then visti.Add(f)
                                                       ElseIf TypeOf f Is FrmMessageBox Then
                                                           visti.Add(f)
                                                           viste.Add(f.Text & " " & Controllo(f, "lblTesto").Text)
                                                           CType(Controllo(f, If(iRisposta = DialogResult.No, "Button_Negativo", "Button_Positivo")), Button).PerformClick()
                                                       ElseIf f.GetType().Name = "MessageBoxForm" OrElse TypeOf f Is DevExpress.XtraBars.Docking2010.Customization.FlyoutDialog Then
                                                           visti.Add(f)
                                                           ' Mono's MessageBox paints its text itself (field msgbox_text).
                                                           Dim testo As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                                           viste.Add(String.Join(" ", {f.Text, CStr(testo?.GetValue(f))}.Concat(Tutti(f).Select(Function(c) c.Text)).Where(Function(x) x <> "")))
                                                           Dim b As Button = Tutti(f).OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = iRisposta)
                                                           If b Is Nothing Then b = Tutti(f).OfType(Of Button).FirstOrDefault(Function(x) x.DialogResult = DialogResult.OK OrElse x.DialogResult = DialogResult.Yes)
                                                           If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                                       End If
                                                   Next
                                               End Sub
                            t.Start()
                            iCorpo()
                        End Using
                    End Sub)
        Return viste
    End Function
End Class
