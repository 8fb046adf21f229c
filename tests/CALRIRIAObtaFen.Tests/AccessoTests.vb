Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The splash's login (Frm_Splash.ChiamaAccesso) against the SQL Server stand-in
''' (scripts/sqlserver-start.sh). The licence database holds, for the year, only the row the
''' program writes itself after a refused start (agency -1, no licence), so the login runs and the
''' licence check after it would still refuse.
''' </summary>
Public Class AccessoTests
        Const Utente As String = "prova015"

    <Fact>
    Public Sub ChiamaAccesso_PasswordSbagliata_ERifiutata()
        Dim r = Accedi("sbagliata")
        Assert.Equal(False, r.Esito)
        Assert.Equal("Dati inseriti non validi", r.Messaggio)
        Assert.Equal(-1, r.IdLogin)
        Assert.False(r.Registrazione)
    End Sub

    ''' <summary>
    ''' The right password and no licence for the year: the start ends at the registration form
    ''' (Frm_registrazione); the test stops the login after it, before the program's End.
    ''' </summary>
    <Fact>
    Public Sub ChiamaAccesso_SenzaLicenza_FinisceAllaRegistrazione()
        Dim r = Accedi("giusta")
        Assert.True(r.Registrazione)
        Assert.Equal(9015, r.IdLogin)
    End Sub

    Private Class FermataAllaRegistrazione
        Inherits Exception
    End Class

    ''' <summary>The splash's login with the agent's password; when the registration form opens, the login stops after it.</summary>
    Private Function Accedi(ByVal iPassword As String) As (Esito As Object, Messaggio As String, IdLogin As Integer, Registrazione As Boolean)
        Dim anno As Integer = Now.Year
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "obtafen-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(cartella, "BackupDB"))
        System.IO.File.WriteAllText(Path.Combine(cartella, "BackupDB", "precedente.bak"), "")
        Dim rigaLicenza As Boolean = Prepara(anno)
        Dim esito As Object = Nothing, messaggio As String = Nothing, registrazione As Boolean = False
        Try
            Dim bin As String = Path.GetDirectoryName(GetType(AccessoTests).Assembly.Location)
            Imposta("ModuloFile", "SettaggiGenerali", Path.Combine(bin, "XmlFile", "Config.Xml"))
            Imposta("ModuloDirectory", "BackupDirectory", Path.Combine(cartella, "BackupDB") & Path.DirectorySeparatorChar)
            Imposta("ModuloDirectory", "ApplicationDirectory", cartella & Path.DirectorySeparatorChar)
            ' The agent is known to the remote server, so the login reaches the password check.
            Dim remoto As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_ANAGRAFICA_SUBAGENTE With {.Login = Utente}
            Dim err As String = ""
            Assert.Equal(1, remoto._GetRecord(remoto, anno, False, err).Rows.Count)
            CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin = -1
            SuThreadSTA(Sub()
                            Using f As New CALRIRIA.ObtaFen.Frm_Splash, t As New System.Windows.Forms.Timer With {.Interval = 100}
                                ' The registration form is closed as a user would; the splash then stays
                                ' open, and its own disposal right after, before the program's End, stops the login.
                                AddHandler t.Tick, Sub()
                                                       For Each x In Application.OpenForms.OfType(Of CALRIRIA.ObtaFen.Frm_registrazione)().Where(Function(r) r.Visible).ToList()
                                                           registrazione = True
                                                           x.Close()
                                                       Next
                                                   End Sub
                                Dim fermato As Boolean = False
                                AddHandler f.FormClosing, Sub(s, e) e.Cancel = registrazione AndAlso Not fermato
                                AddHandler f.Disposed, Sub()
                                                           If registrazione AndAlso Not fermato Then fermato = True : Throw New FermataAllaRegistrazione()
                                                       End Sub
                                t.Start()
                                Controllo(f, "Text_AnnoSociale").Text = anno.ToString
                                Controllo(f, "txt_login").Text = Utente
                                Controllo(f, "txt_Password").Text = iPassword
                                Try
                                    esito = GetType(CALRIRIA.ObtaFen.Frm_Splash).GetMethod("ChiamaAccesso", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {True})
                                Catch ex As TargetInvocationException When TypeOf ex.InnerException Is FermataAllaRegistrazione
                                End Try
                                messaggio = Controllo(f, "labelErrorAccesso").Text
                            End Using
                        End Sub)
            Return (esito, messaggio, CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin, registrazione)
        Finally
            Esegui("dbServiziEditoriali", "DELETE FROM GALTADEX_Tbl_AnagraficaSubAgente WHERE Login = @login", "@login", Utente)
            If rigaLicenza Then Esegui("dbObtaFenLicenza", "DELETE FROM AgenziaLicenzataria WHERE AnnoSociale = @anno AND Idagenzia = -1", "@anno", anno)
            Directory.Delete(cartella, True)
        End Try
    End Function

    ''' <summary>
    ''' The year's data database, the agent on the remote server with his right password, and (when
    ''' missing) the licence database's row of a refused start. True when that row was added here.
    ''' </summary>
    Private Shared Function Prepara(ByVal anno As Integer) As Boolean
        CALRIRIA.DATABASE.PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze = Server & "dbObtaFenLicenza"
        Esegui("master", "IF DB_ID(N'dbObtaFen_" & anno & "') IS NULL CREATE DATABASE [dbObtaFen_" & anno & "]")
        Esegui("dbServiziEditoriali", "DELETE FROM GALTADEX_Tbl_AnagraficaSubAgente WHERE Login = @login", "@login", Utente)
        Esegui("dbServiziEditoriali", "INSERT INTO GALTADEX_Tbl_AnagraficaSubAgente (Cognome, Nome, Login, Password, Email, TipoSubAgente, isDeleted, id, Idagenzia) VALUES ('Rossi', 'Mario', @login, 'giusta', '', 0, 0, 9015, -1)", "@login", Utente)
        ' The row is written as the splash writes it when the year has none (ChiamaAccesso).
        If New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(anno.ToString).AnnoSociale <> "XXXX" Then Return False
        Dim riga As New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria() With {.AnnoSociale = anno.ToString}
        Dim err As String = ""
        Assert.True(riga._inserisciriga(riga, err), err)
        Return True
    End Function

End Class
