Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Threading

''' <summary>
''' The archives the tests run against, on the SQL Server stand-in (scripts/sqlserver-start.sh,
''' 127.0.0.1,1433): dbObtaFen_2029 and dbObtaFen_2030 made anew by the program's own XfrmCreaDb
''' (with its script files; dbObtaFenLicenza is the stand-in's own or made by XfrmCreaDb), and a
''' small data set for the jobs. Sets the globals that
''' frmLogin sets in the program (year 2030, the administrator, agency 7).
''' </summary>
Friend Module Archivio
    Public Const Anno As String = "2030"
    Public Const Isbn As String = "9788800000001"
    Public Const Scuola As String = "TOEE000001"
    Private Pronto As Boolean
    Private ReadOnly Blocco As New Object

    ''' <summary>The SQL Server stand-in on this machine (its own setting SQLSERVER_STUB_PORT, default 1433).</summary>
    Public ReadOnly Server As String = "127.0.0.1," & If(Environment.GetEnvironmentVariable("SQLSERVER_STUB_PORT"), "1433")

    Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "obtafen-tests")

    ''' <summary>
    ''' The program's culture (its Startup sets it-IT), set before any method that touches modPrivato is
    ''' compiled: its initializer converts "27/11/2014" to a Date.
    ''' </summary>
    Public Sub Cultura()
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("it-IT")
        CultureInfo.DefaultThreadCurrentUICulture = New CultureInfo("it-IT")
        Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("it-IT")
    End Sub

    Public Sub Prepara()
        SyncLock Blocco
            If Pronto Then
                Globali()
                Return
            End If
            Globali()
            ' XfrmCreaDb reads its scripts from Application.StartupPath\script (the runner's folder here).
            Dim qui As String = AppDomain.CurrentDomain.BaseDirectory
            CopiaCartella(Path.Combine(qui, "script"), Path.Combine(Application.StartupPath, "script"))
            For Each a As String In {"2029", Anno}
                Master("IF DB_ID('dbObtaFen_" & a & "') IS NOT NULL DROP DATABASE [dbObtaFen_" & a & "]")
            Next
            For Each a As String In {"2029", Anno}
                AnnoSociale = a
                FormRunner.Esegui(Sub(r)
                                      Dim f = Maschere.XfrmCreaDb
                                      r.Proprio(f)
                                      f.ShowDialog()
                                  End Sub)
            Next
            AnnoSociale = Anno
            Dati()
            Pronto = True
        End SyncLock
    End Sub

    Private Sub Globali()
        Serverdb = Server
        ServerOVH = Server
        Userdb = "sa"
        AnnoSociale = Anno
        NomeComputer = SystemInformation.ComputerName
        TipoProgramma = 0
        Utente = New strUtente With {.idUtente = 1, .NomeOperatore = "Agenzia Prova", .TipoUtente = TipoUtente.Amministratore}
        Agenzia = New strLicenzatario With {.IdAgenzia = 7, .Ragionesociale = "Agenzia Prova Srl", .Piva = "01234567890", .Codice = 7}
        Directory.CreateDirectory(Cartella)
        ' The program folder's Report, Import and Temp ship with its build (here the test output).
        PercorsoReport = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Report") & "\"
        PercorsoImport = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Import") & "\"
        PercorsoTmp = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Temp") & "\"
        For Each d As String In {"Export", "Pdf", "Layout", "Backup"}
            Directory.CreateDirectory(Path.Combine(Cartella, d))
        Next
        PercorsoExport = Path.Combine(Cartella, "Export") & "\"
        PercorsoPdf = Path.Combine(Cartella, "Pdf") & "\"
        PercorsoLayout = Path.Combine(Cartella, "Layout") & "\"
        PercorsoBackup = Path.Combine(Cartella, "Backup") & "\"
    End Sub

    Private Sub Dati()
        Esegui(GetConnectionString,
            "INSERT INTO Regioni (IDRegione, Regione) VALUES (1, 'Piemonte')",
            "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia) VALUES (1, 1, 'TO', 'Torino')",
            "INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (1, 1, 'Torino', '10100')",
            "INSERT INTO Sezioni (IdSezAlnerel, RagSoc) VALUES (1, 'Sezione di Torino')",
            "INSERT INTO AgenzieAlnerel (IdAgenziaAlnerel, IdSezione, Codice, RagSoc, IdComune, IdProvincia, IdRegione, Piva) VALUES (7, 1, 'A7', 'Agenzia Prova Srl', 1, 1, 1, '01234567890')",
            "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (7, 1, 1, 1, 1, 100)",
            "INSERT INTO Editori (CODED, SIGLA, EDITORE, CODEDALT, COMUNE, PRO) VALUES (100, 'EP', 'Editore Prova', 100, 'Torino', 'TO')",
            "INSERT INTO Materie (COD, SIGLA, PRIORITA, DESCRI) VALUES (5, 'MAT', '1', 'Matematica')",
            "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODMAT, CODED, EURO, CodISBN) VALUES (1, 'Bianchi', 'Aritmetica Uno', 5, 100, 10.5, '" & Isbn & "')",
            "INSERT INTO TipiScuola (CodTipoSc, DescTipoScuola) VALUES ('EE', 'Scuola Primaria')",
            "INSERT INTO SediScolastiche (CodSede, NomeSede, IdComune, IdProvincia, IdRegione) VALUES ('TOEE000000', 'Circolo Didattico Prova', 1, 1, 1)",
            "INSERT INTO Scuole (CodScuola, NomeScuola, Indirizzo, IdComune, IdProvincia, IdRegione, CodSede, TipoIstituto) VALUES ('" & Scuola & "', 'Primaria Prova', 'Via Roma 1', 1, 1, 1, 'TOEE000000', 'EE')",
            "INSERT INTO Scuole (CodScuola, NomeScuola, Indirizzo, IdComune, IdProvincia, IdRegione, CodSede, TipoIstituto) VALUES ('TOEE000002', 'Primaria Due', 'Via Po 2', 1, 1, 1, 'TOEE000000', 'EE')",
            "INSERT INTO Scuole (CodScuola, NomeScuola, Indirizzo, IdComune, IdProvincia, IdRegione, CodSede, TipoIstituto) VALUES ('TOEE000003', 'Primaria Tre', 'Via Po 3', 1, 1, 1, 'TOEE000000', 'EE')",
            "INSERT INTO Scuole (CodScuola, NomeScuola, Indirizzo, IdComune, IdProvincia, IdRegione, CodSede, TipoIstituto) VALUES ('TOEE000004', 'Primaria Quattro', 'Via Po 4', 1, 1, 1, 'TOEE000000', 'EE')",
            "INSERT INTO MappaScuola (IdMappaScuola, CodScuola, TipoScuola, CodSpr, CodSpe, Sezione, Classe, Alunni) VALUES (1, '" & Scuola & "', 'EE', '.', '.', 'A', '1', 20)",
            "INSERT INTO Protocollo (NumProtocollo, DataProtocollo, CodScuola) VALUES (1, '01/05/2030', '" & Scuola & "')",
            "INSERT INTO Adozioni (IdAdozioni, CodTipoScuola, CodScuola, Classe, Sezione, CodISBN, CodMateria, CodEditore, NuovaAdozione, Consigliato, DaAcquistare, Disciplina, AnnoAdo) VALUES (1, 'EE', '" & Scuola & "', '1', 'A', '" & Isbn & "', 5, 100, 'S', 'N', 'S', 'Matematica', 2030)",
            "INSERT INTO Materie (COD, SIGLA, PRIORITA, DESCRI) VALUES (100333, 'ITA', '2', 'Italiano')",
            "INSERT INTO Libri (CDPAR, AUTORE, DEPAR, CODMAT, CODED, EURO, CodISBN, CODOPE) VALUES (333, 'Manzoni', 'Antologia Prima', 100333, 100, 20, '9788800000333', '9788800000333')",
            "INSERT INTO Scuole (CodScuola, NomeScuola, Indirizzo, IdComune, IdProvincia, IdRegione, TipoIstituto) VALUES ('TOMM000001', 'Media Prova', 'Via Dora 3', 1, 1, 1, 'MM')",
            "INSERT INTO Adozioni (IdAdozioni, CodTipoScuola, CodScuola, Classe, Sezione, CodISBN, CodMateria, CodEditore, NuovaAdozione, AnnoAdo) VALUES (2, 'MM', 'TOMM000001', '1', 'A', '9788800000333', 100333, 100, 'S', 2030)",
            "UPDATE AnagraficaSubAgente SET Cognome = 'Agenzia', Nome = 'Prova', Password = 'pwd' WHERE Id = 1",
            "INSERT INTO AnagraficaSubAgente (Cognome, Nome, TipoSubAgente, Login, Password, AttivaScadenzaPwd) VALUES ('Rossi', 'Mario', 0, 'rossi', 'r1', 0)",
            "INSERT INTO SocioAlnerel (IdSocio, IdAgenziaAlnerel, IdSezione, NumTessera, Cognome, Nome, IdComuneNasc) VALUES (1, 7, 1, 123, 'Verdi', 'Luca', 1)",
            "INSERT INTO ZonaAgenti (CodMeccanografico, IdSubAgente, CodEditore) VALUES ('" & Scuola & "', 2, 100)",
            "DELETE FROM Versione",
            "INSERT INTO Versione (VersionePrg) VALUES ('1530')")
        Esegui(GetConnectionStringLicenzaSql,
            "DELETE FROM AgenziaLicenzataria WHERE AnnoSociale=2030",
            "INSERT INTO AgenziaLicenzataria (AnnoSociale, RagSoc, Part_iva, NumUtente, Idagenzia, ContImport, GestioneAgenti) VALUES (2030, 'Agenzia Prova Srl', '01234567890', 7, 7, 0, 1)")
    End Sub

    Public Sub Esegui(ByVal connessione As String, ByVal ParamArray comandi() As String)
        Using cn As New SqlConnection(connessione)
            cn.Open()
            For Each c As String In comandi
                Using cmd As New SqlCommand(c, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Public Function Valore(ByVal connessione As String, ByVal sql As String) As Object
        Using cn As New SqlConnection(connessione)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                Return cmd.ExecuteScalar
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Opens a job's form (the program's default instance, as frmInizio opens it), runs its action and
    ''' records the dialogs it shows; frmPreview (the report viewer) hands back the text it shows
    ''' (heading, formula fields and the rows of the report's tables).
    ''' </summary>
    Public Function Apri(Of T As Form)(ByVal crea As Func(Of T), ByVal azione As Action(Of T), Optional ByRef anteprima As String = Nothing) As FormRunner
        Dim mostrato As String = Nothing
        Dim r = FormRunner.Esegui(Sub(x)
                                      Dim f = crea()
                                      f.Show()
                                      x.Proprio(f)
                                      azione(f)
                                      f.Close()
                                  End Sub,
                                  Sub(modale)
                                      If TypeOf modale Is frmPreview Then mostrato = CType(modale, frmPreview).rptViewer.Controls.OfType(Of TextBox)().Single().Text
                                  End Sub)
        anteprima = mostrato
        Return r
    End Function

    Private Sub Master(ByVal sql As String)
        Esegui(MasterConnectionString, sql)
    End Sub

    Private Sub CopiaCartella(ByVal da As String, ByVal a As String)
        Directory.CreateDirectory(a)
        For Each f As String In Directory.GetFiles(da)
            File.Copy(f, Path.Combine(a, Path.GetFileName(f)), True)
        Next
        For Each d As String In Directory.GetDirectories(da)
            CopiaCartella(d, Path.Combine(a, Path.GetFileName(d)))
        Next
    End Sub

    ''' <summary>The program's default form instances (My.Forms of 007), as its own code opens them; one set a thread.</summary>
    Public Function Maschere() As Global.ObtaFen.My.MyProject.MyForms
        Return Global.ObtaFen.My.MyProject.Forms
    End Function

    ''' <summary>The rows a grid shows (its DataSource table).</summary>
    Public Function Righe(ByVal grid As DevExpress.XtraGrid.GridControl) As DataTable
        Return CType(grid.DataSource, DataTable)
    End Function

    ''' <summary>The rows of the grid control named so on a form (a dialog the code opened).</summary>
    Public Function Righe(ByVal f As Form, ByVal nome As String) As DataTable
        Return Righe(CType(f.Controls.Find(nome, True)(0), DevExpress.XtraGrid.GridControl))
    End Function

    ''' <summary>The values of one column of a table.</summary>
    Public Function Colonna(ByVal t As DataTable, ByVal nome As String) As List(Of String)
        If t Is Nothing Then Return New List(Of String)
        Return t.Rows.Cast(Of DataRow).Select(Function(r) r(nome).ToString).ToList()
    End Function

    ''' <summary>Calls a handler of a form as its event would (the code's own Private handlers).</summary>
    Public Sub Chiama(ByVal f As Object, ByVal metodo As String, ByVal ParamArray argomenti() As Object)
        Dim m = f.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
        If argomenti.Length = 0 AndAlso m.GetParameters().Length = 2 Then argomenti = {f, Nothing}
        Try
            m.Invoke(f, argomenti)
        Catch ex As Reflection.TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>Picks the first row of frmGriglia (a double click on it, as the operator does).</summary>
    Public Sub ScegliPrimaRiga(ByVal griglia As frmGriglia)
        griglia.grdVista.FocusedRowHandle = 0
        Chiama(griglia, "gridVista_DoubleClick")
    End Sub

End Module
