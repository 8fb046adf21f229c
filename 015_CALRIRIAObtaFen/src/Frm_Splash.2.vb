Option Compare Text

Imports System.Threading
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient

Imports CALRIRIA.BACKUP
Imports CALRIRIA.COSTANTI.MemCache
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.CARTELLE
Imports CALRIRIA.ObtaFen.ReadWriteUtility
Imports CALRIRIA.DATABASE
Imports CALRIRIA.ObtaFen.GestoreForm

Partial Public Class Frm_Splash
    Inherits DevExpress.XtraSplashScreen.SplashScreen

    Private Sub Frm_Splash_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'allineo posizione del testo 
        Me.labelnfoAccesso.Location = Me.labelErrorAccesso.Location

        ' Each status step appends a new line to the label and calls DoEvents so the text
        ' repaints, because all of the loading below runs synchronously on the UI thread.
        label_MessaggioAttesa_Pg1.Text += vbCrLf + "Controllo Cartelle di Sistema"
        System.Windows.Forms.Application.DoEvents()
        ' ControllaDirectory prefixes the configured folder paths with the startup path, so it
        ' must run once before anything reads those paths; running it a second time would prefix
        ' them again.
        ControllaDirectory()

        label_MessaggioAttesa_Pg1.Text += vbCrLf + "Caricamento Dati in Corso "
        System.Windows.Forms.Application.DoEvents()
        Threading.Thread.Sleep(150)

        ' AvviaCaricamento reads settings, checks for updates and the licence, and may switch to
        ' the login page; it can also end the process, so the lines below run only if it returns.
        AvviaCaricamento()

        ' When the login page was prepared, CaricaAnnoSociale has already set AnnoSocialeGlobale
        ' to the current year, so in 2024 the password recovery link is shown and in 2022 it is
        ' hidden.
        If InfoAzienda._DatiAziendali.TipoAccesso = "CON_LOGIN" Then
            If STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale < 2023 Then
                Link_recuperaPWD.Visible = False

            Else
                Link_recuperaPWD.Visible = True

            End If
        End If
    End Sub

#Region " Sub Dichiarazioni Pubbliche per il Caricamento del Database "

    ''' <summary>
    ''' Downloads the file at RemotePath to PathLocale followed by "Ver.xml". PathLocale is
    ''' concatenated directly, so it must already end with a path separator. The function returns
    ''' True only when the download completes; any exception, including a network failure, yields
    ''' False without a message.
    ''' </summary>
    Public Function AutoUpdate(ByVal RemotePath As String, ByVal PathLocale As String) As Boolean
        Dim startPath As String = "&**#@!"
        Dim FileVer As String = "Ver.xml"
        Dim VerPath As String = RemotePath
        Dim ret As Boolean = False

        Try
            Using wClient As New System.Net.WebClient()

                label_MessaggioAttesa_Pg1.Text += vbCrLf + "Inizio Download Versioning"
                System.Windows.Forms.Application.DoEvents()

                wClient.DownloadFile(RemotePath, PathLocale & "Ver.xml")
            End Using
            System.Windows.Forms.Application.DoEvents()

            label_MessaggioAttesa_Pg1.Text += vbCrLf + "Fine Download del file di versioning "
            System.Windows.Forms.Application.DoEvents()

            ret = True

        Catch ex As Exception
            ' Any failure while downloading or updating the label makes the function return False,
            ' so the caller simply skips the version check.
            AutoUpdate = False
            Exit Function
        End Try

        AutoUpdate = ret

    End Function

    ''' <summary>
    ''' The steps run in a fixed order: the connection string, then the update check, which may
    ''' terminate the process, then the licence check, and finally the login page setup.
    ''' </summary>
    Private Sub AvviaCaricamento()

        label_MessaggioAttesa_Pg1.Text += vbCrLf + "Caricamento Settaggi ..."
        System.Windows.Forms.Application.DoEvents()

        StringaConnessione.InizializzaStringaConnessione(True)

        label_MessaggioAttesa_Pg1.Text += vbCrLf + "Caricamento Settaggi ...Letta Stringa"
        System.Windows.Forms.Application.DoEvents()

        label_MessaggioAttesa_Pg1.Text += vbCrLf + "Ricerca Aggiornamenti in Corso ......"
        System.Windows.Forms.Application.DoEvents()
        CercaAggiornamento()

        '== startup controllo licenza ==
        If ControlloLicenza() = False Then Exit Sub

        ' If the licence check left no company data, a fresh record for the current year is
        ' created, so the TipoAccesso test below always has an object to read.
        If InfoAzienda._DatiAziendali Is Nothing Then
            InfoAzienda._DatiAziendali = New DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(Now.Year)
        End If

        ' An empty TipoAccesso is treated like CON_LOGIN, so the login controls are shown unless
        ' access is explicitly configured otherwise.
        If InfoAzienda._DatiAziendali.TipoAccesso = "CON_LOGIN" OrElse String.IsNullOrEmpty(InfoAzienda._DatiAziendali.TipoAccesso) Then
            label_TitoloLogin.Visible = True
            Me.GrNomeUtente.Visible = True
            Me.grPassword.Visible = True
            Me.cmdLogIN.Visible = True
            Me.cmdEsci.Visible = True
            System.Windows.Forms.Application.DoEvents()

            Main_Frame.SelectedPage = Page_Accesso
            CaricaAnnoSociale()
            txt_login.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Any exception thrown while building paths or editing the access rules is swallowed, so
    ''' startup continues with whatever paths were already assigned.
    ''' </summary>
    Private Sub ControllaDirectory()


        Try

            Dim BaseDirectory As String = Application.StartupPath
            Configurazioni.XMLGridDirectory = BaseDirectory & Configurazioni.XMLGridDirectory
            Configurazioni.XSDDirectory = BaseDirectory & Configurazioni.XSDDirectory
            Configurazioni.XMLDirectory = BaseDirectory & Configurazioni.XMLDirectory
            Configurazioni.ReportDirectory = BaseDirectory & Configurazioni.ReportDirectory
            Configurazioni.PathFileTemp = BaseDirectory & Configurazioni.PathFileTemp
            Configurazioni.BackupDirectory = BaseDirectory & Configurazioni.BackupDirectory

            ' _GenericError receives any error text from the helper; it is not checked here.
            MyFile.AddAttributiCartella(BaseDirectory, "Everyone", _GenericError)

            Dim DirInfo As Security.AccessControl.DirectorySecurity = IO.Directory.GetAccessControl(BaseDirectory)

            Dim NTAccount As Security.Principal.SecurityIdentifier = New System.Security.Principal.SecurityIdentifier(Security.Principal.WellKnownSidType.WorldSid, Nothing)
            Dim NTAccount2 As Security.Principal.SecurityIdentifier = New System.Security.Principal.SecurityIdentifier(Security.Principal.WellKnownSidType.AuthenticatedUserSid, Nothing)

            DirInfo.AddAccessRule(New Security.AccessControl.FileSystemAccessRule(NTAccount,
                                                                      Security.AccessControl.FileSystemRights.FullControl,
                                                                      Security.AccessControl.AccessControlType.Allow))

            DirInfo.AddAccessRule(New Security.AccessControl.FileSystemAccessRule(NTAccount2,
                                                          Security.AccessControl.FileSystemRights.FullControl,
                                                          Security.AccessControl.AccessControlType.Allow))


            ' The same two rules for World and Authenticated Users are then built on the security
            ' descriptor of the parent folder of the startup directory.
            DirInfo = IO.Directory.GetAccessControl(BaseDirectory & "\..")

            DirInfo.AddAccessRule(New Security.AccessControl.FileSystemAccessRule(NTAccount,
                                                                      Security.AccessControl.FileSystemRights.FullControl,
                                                                      Security.AccessControl.AccessControlType.Allow))

            DirInfo.AddAccessRule(New Security.AccessControl.FileSystemAccessRule(NTAccount2,
                                                          Security.AccessControl.FileSystemRights.FullControl,
                                                          Security.AccessControl.AccessControlType.Allow))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub CercaAggiornamento()

        ' The temp folder must exist before AutoUpdate writes Ver.xml into it, and the World rule
        ' is only added when the folder is newly created.
        If Not IO.Directory.Exists(ModuloDirectory.PathFileTemp) Then
            IO.Directory.CreateDirectory(ModuloDirectory.PathFileTemp)

            ' Windows access lists do not exist under Mono: there the folder keeps the rights it has.
            Try
                Dim DirInfo As Security.AccessControl.DirectorySecurity = IO.Directory.GetAccessControl(ModuloDirectory.PathFileTemp)
                Dim NTAccount As Security.Principal.SecurityIdentifier = New System.Security.Principal.SecurityIdentifier(Security.Principal.WellKnownSidType.WorldSid, Nothing)

                DirInfo.AddAccessRule(New Security.AccessControl.FileSystemAccessRule(NTAccount,
                                                                          Security.AccessControl.FileSystemRights.FullControl,
                                                                          Security.AccessControl.AccessControlType.Allow))
                ' Writing the descriptor back is what applies the new rule. Only
                ' PlatformNotSupportedException is caught here; any other access-control error
                ' propagates to the caller.
                IO.Directory.SetAccessControl(ModuloDirectory.PathFileTemp, DirInfo)
            Catch ex As PlatformNotSupportedException
            End Try

        End If

        Dim CaricatoFile As Boolean = AutoUpdate(CalririaFTP.remoteUrlHttp, ModuloDirectory.PathFileTemp)

        If CaricatoFile Then
            Dim DataSet As New DataSet()

            ' The file just written by AutoUpdate is read into a DataSet. The version is taken
            ' from the first row of the "Versione" table, in the column "Ver".
            DataSet.ReadXml(ModuloDirectory.PathFileTemp & "Ver.Xml")
            Dim VersioneFile As String
            VersioneFile = DataSet.Tables("Versione").Rows.Item(0).Item("Ver").ToString.Trim
            DataSet.Dispose()


            ' The string test skips parsing when the two values are equal, and Option Compare Text
            ' makes it case-insensitive. A Version constructor throws on a malformed string, and
            ' nothing here catches it.
            If InfoUtente.Version <> VersioneFile Then

                Dim curVer As New Version(InfoUtente.Version)
                Dim remoteVer As New Version(VersioneFile)

                ' Comparing as Version objects orders each component numerically. For example,
                ' local 1.2.10 against remote 1.2.9 gives a positive result, so no prompt appears,
                ' where a plain string comparison would rank 1.2.9 higher.
                If (curVer.CompareTo(remoteVer) < 0) Then
                    Dim FrmMsg As DialogResult = MessageBox.Show("Esiste una nuova versione del progetto (Versione " & VersioneFile & ")" & ControlChars.NewLine &
                                                                 "Si desidera procedere con il download e conseguente aggiornamento ?",
                                                                 "Aggiornamento " & VersioneFile, MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                                                 MessageBoxDefaultButton.Button1)
                    If FrmMsg = System.Windows.Forms.DialogResult.Yes Then


                        Dim ClassFile As New MyFile
                        Try
                            Threading.Thread.Sleep(500)

                            ' Failures while launching the update program are ignored; the End
                            ' statement that follows terminates the process in either case.
                            ClassFile.ApriFile(CalririaFTP.Aggiornamento)

                        Catch ex As Exception
                        End Try

                        End ' chiudo il progetto corrente per aggiornare
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True unless no licence is found, in which case the process is ended after the
    ''' registration dialog closes. A missing or empty table also returns True, with no change to
    ''' the form.
    ''' </summary>
    Private Function ControlloLicenza() As Boolean

        'connessione scritta in win.ini
        DATABASE.PublicVariabili.Connessione.Test(ConnectionToDB, False, True, _GenericError)

        ' Any error text left by the connection test is cleared, so _GenericError afterwards
        ' reflects only the record read.
        _GenericError = ""

        Dim oData As New DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(Now.Year)
        Dim tbl As DataTable
        tbl = oData._GetAll_Record(_GenericError)


        If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
            ' When the first row's idAgenzia equals 1590, the user is told that no licence is
            ' active for that row's AnnoSociale and is shown the registration form modally.
            If tbl.Rows(0).Item("idAgenzia") = 1590 Then
                Dim AnnoSociale As String = tbl.Rows(0).Item("AnnoSociale")
                CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "<b><color='blue'>Scheda di Registrazione</b></color>", "Non risulta nessuna Licenza Attiva per l'anno <b>" & AnnoSociale & "</b>",
                                              Messaggio.Tipo.Normale)

                Dim frm As New Frm_registrazione("", "", False)
                frm.ShowDialog(Me)

                Try
                    GestoreForm.Forms.Finestra.ChiudiFormNonMDI("Frm_Splash")
                Catch ex As Exception
                End Try

                Me.Close()
                Me.Dispose()
                End ' termina tutto
                Return False
            Else
                ' With SENZA_LOGIN the login controls are hidden and access is started immediately
                ' through ChiamaAccesso(False), without asking for credentials.
                If oData.TipoAccesso = "SENZA_LOGIN" Then
                    label_TitoloLogin.Visible = False
                    Me.GrNomeUtente.Visible = False
                    grPassword.Visible = False
                    cmdLogIN.Visible = False
                    cmdEsci.Visible = False

                    Main_Frame.SelectedPage = Page_Accesso
                    ChiamaAccesso(False)

                End If
            End If
        End If

        Return True
    End Function

#End Region

    ''' <summary>
    ''' Sets both the visible year and the global AnnoSocialeGlobale to the current calendar year;
    ''' later code, including the recovery-link check in the Shown handler, reads that global.
    ''' </summary>
    Private Sub CaricaAnnoSociale()
        Text_AnnoSociale.Text = Now.Year
        XmlConfig.ConnectionString.AnnoSocialeGlobale = CInt(Text_AnnoSociale.Text)
    End Sub

    ''' <summary>
    ''' Connects to the server instance with the old database name, runs the year transition into
    ''' the backup folder, and then shrinks the new database.
    ''' </summary>
    Private Sub ChiamaPassaggioAnno(ByVal iNomeDBNuovo As String, ByVal InomeDbVecchio As String)

        Dim FinalError As String = String.Empty
        Dim oBkp As New CALRIRIA.BACKUP.Backup()
        Dim servername As String = ServerInformation.NomeServer & "\" & ServerInformation.NomeInstanza 'computername\instance
        Dim dbname As String = InomeDbVecchio
        Dim username As String = "sa"
        Dim password As String = "<SA_PASSWORD>"


        Application.DoEvents()

        ' If the connection fails, the error is shown and the splash form is closed and disposed
        ' before any year transition is attempted.
        If oBkp.Connect(servername, dbname, username, password, FinalError) = False Then

            Dim i As String = ""
            MessageBox.Show(FinalError, "Connessione", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Me.Dispose()
            Exit Sub
        End If

        _GenericError = ""
        ' These four tables are passed to EseguiPassaggioAnno as excluded from the year
        ' transition.
        Dim TabelleEscluse As String() = {"1_ADOZIONI", "ADOZIONI", "MAPPASCUOLA", "PROTOCOLLO"}


        ' When the transition fails, its error is shown, but the shrink and the final success
        ' message still run afterwards.
        If oBkp.EseguiPassaggioAnno(_GenericError, ModuloDirectory.BackupDirectory, TabelleEscluse) = False Then
            MessageBox.Show(_GenericError, "Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        ' DBCC needs the logical name of the database, which is looked up from the new database
        ' name.
        Dim dbNameLogico As String = CALRIRIA.DATABASE.Mapping.DATI.TBL.DATILOGICI.GetnomeLogicoDB(iNomeDBNuovo, _GenericError)

        Dim Sql As String

        ' Any closing bracket in the name is doubled so that the name stays inside its brackets: a
        ' logical name Dati]X becomes [Dati]]X]. The second argument, 0, is the target free-space
        ' percentage for the shrink.
        Sql = "DBCC SHRINKDATABASE ([" & Replace(dbNameLogico, "]", "]]") & "], 0)"

        Dim oComando As New CALRIRIA.DATABASE.Query.Application.EseguiComando()
        _GenericError = ""
        ' _GenericError is reset just before the script runs, so after this call it holds only the
        ' script's error; that value is not shown to the user.
        oComando.EseguiScript(Sql, _GenericError)

        MessageBox.Show("Procedura completata con successo!!!", "Backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
