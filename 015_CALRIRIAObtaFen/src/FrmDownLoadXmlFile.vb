''' <summary>
''' Downloads one XML report from an FTP server into a local folder while showing fixed progress
''' steps, then hides itself and leaves the outcome in _Stato and _MessaggioFinale for the caller.
''' The constructor normalizes the two paths and creates the local folder. Load only enables the
''' TStart timer, and its first tick runs AvviaDownload. That method picks the remote path from the
''' relative path, downloads the file and records "OK" or "X" with a message. AutoUpdate is a
''' separate HTTP download through WebClient that reports success as a Boolean.
''' </summary>
Public Class FrmDownLoadXmlFile

            ''' <summary>
            ''' Stays "X" unless the FTP download succeeds, so a form closed before the timer fires
            ''' still reports failure.
            ''' </summary>
            Public _Stato As String = "X"
            Public _MessaggioFinale As String = "Procedura non avviata o interrota manualmente"

            Private _ReportLocaleAssoluto As String
            Private _ReportLocaleRelativo As String
            Private _DirectoryLocale As String
            Private _ReportRemoto As String


            Sub New(iReportLocaleAssoluto As String, iReportLocaleRelativo As String)
                ' Chiamata richiesta da Progettazione Windows Form.  
                InitializeComponent()

                ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
                _ReportLocaleAssoluto = iReportLocaleAssoluto
                _ReportLocaleRelativo = iReportLocaleRelativo

                ' Collapses doubled backslashes, e.g. "C:\\Rep\\a.xml" becomes "C:\Rep\a.xml", so
                ' the next line finds the real last separator.
                _ReportLocaleAssoluto = _ReportLocaleAssoluto.Replace("\\", "\")
                _ReportLocaleRelativo = _ReportLocaleRelativo.Replace("\\", "\")
                ' Keeps everything up to and including the last backslash, e.g. "C:\Rep\a.xml"
                ' gives "C:\Rep\". The path must contain a backslash, because LastIndexOf returns
                ' -1 otherwise and Substring then throws.
                _DirectoryLocale = _ReportLocaleAssoluto.Substring(0, _ReportLocaleAssoluto.LastIndexOf("\")) + "\"

                If System.IO.Directory.Exists(_DirectoryLocale) = False Then
                    System.IO.Directory.CreateDirectory(_DirectoryLocale)
                    'Concessione dei diritti utente su internet
                    Dim dir As String = _DirectoryLocale
                    ' Windows access lists do not exist under Mono: there the folder keeps the rights it has.
                    Try
                        Dim accessControl As System.Security.AccessControl.DirectorySecurity = System.IO.Directory.GetAccessControl(dir)
                        Dim everyoneSid As New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.WorldSid, Nothing)
                        accessControl.AddAccessRule( _
                        New System.Security.AccessControl.FileSystemAccessRule(everyoneSid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow))
                        System.IO.Directory.SetAccessControl(dir, accessControl)
                    Catch ex As PlatformNotSupportedException
                    End Try
                End If

            End Sub

            Private Sub FrmDownload_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
                ' The download is started by the timer rather than here, so the form is displayed
                ' before the work begins.
                TStart.Enabled = True
            End Sub

            ''' <summary>
            ''' Any exception from the download returns False. True is returned only after the file
            ''' is written and the status label is updated.
            ''' </summary>
            Public Function AutoUpdate(RemotePath As String, PathLocale As String) As Boolean
                Dim NomeApp As String = "&**#@!"
                Dim PathLocaleRemoto As String = RemotePath
                Dim Esito As Boolean = False

                Try
                    Using wc As New System.Net.WebClient
                        wc.DownloadFile(RemotePath, PathLocale)
                    End Using

                    System.Windows.Forms.Application.DoEvents()
                    lblStato.Text = "Fine Download del file di versioning "
                    Me.lblStato.Refresh()
                    Esito = True

                Catch ex As Exception
                    Return False
                End Try

                Return Esito

            End Function

            Private Sub AvviaDownload()

                ' The timer is stopped first because the DoEvents calls below pump messages, and a
                ' further tick would otherwise start a second download.
                TStart.Enabled = False

                Me.ProgressBarX1.Value = 0
                Me.ProgressBarX1.Minimum = 0
                Me.ProgressBarX1.Maximum = 100

                Me.ProgressBarX1.Value = 10
                System.Windows.Forms.Application.DoEvents()
                lblStato.Text = "Tentativo di connessione al server "
                Me.lblStato.Refresh()

                Me.ProgressBarX1.Value = 20
                ' The progress values in this method are fixed milestones and do not measure the
                ' transfer.
                Dim connessioneFTP As New CALRIRIA.ObtaFen.Utility.FTP.FTPclient(CALRIRIA.ObtaFen.CalririaFTP.ServerFtp, CALRIRIA.ObtaFen.CalririaFTP.UserFtp, CALRIRIA.ObtaFen.CalririaFTP.PwdFtp)
                Me.ProgressBarX1.Value = 30
                lblStato.Text = "Server Agganciato "
                Me.lblStato.Refresh()

                'Ricavo la Directory di lavoro Remoto
                Dim PathRemoto As String = "/calriria.net/OBTAFEN/Grid_/" + _ReportLocaleRelativo.Replace("\", "/")
                ' Relative paths containing "LOGHI" in any case skip the Grid_ segment, e.g.
                ' "Loghi\a.png" maps to "/calriria.net/OBTAFEN/Loghi/a.png", while "Rep\a.xml"
                ' maps to "/calriria.net/OBTAFEN/Grid_/Rep/a.xml".
                If _ReportLocaleRelativo.ToUpper.Trim.Contains("LOGHI") Then
                    PathRemoto = "/calriria.net/OBTAFEN/" + _ReportLocaleRelativo.Replace("\", "/")
                End If

                ' Takes the first segment of the relative path, e.g. "Rep\a.xml" gives "Rep", and
                ' ensures that folder exists under ModuloDirectory.XMLGridDirectory.
                Dim directoryFile As String = _ReportLocaleRelativo.Replace("\", "/").Split("/")(0)
                'Se non esistete cartella del Relativo la Creo nella directory locale 
                If System.IO.Directory.Exists(ModuloDirectory.XMLGridDirectory + "\" + directoryFile) = False Then
                    System.IO.Directory.CreateDirectory(ModuloDirectory.XMLGridDirectory + "\" + directoryFile)
                End If

                Me.ProgressBarX1.Value = 35
                System.Windows.Forms.Application.DoEvents()
                lblStato.Text = "Inizio Download del File XML in corso .. Attendere "
                Me.lblStato.Refresh()

                'Scarico il file XML
                Dim ris As Boolean = connessioneFTP.Download(PathRemoto, _ReportLocaleAssoluto, True)
                If ris Then
                    Me.ProgressBarX1.Value = 45

                    System.Windows.Forms.Application.DoEvents()
                    lblStato.Text = "File XML scaricaricato con successo .. "
                    Me.lblStato.Refresh()

                    Me.ProgressBarX1.Value = 50
                    Me.ProgressBarX1.Value = 60

                    System.Windows.Forms.Application.DoEvents()
                    lblStato.Text = "Inizio Download di File Immagine .. Attendere "
                    Me.lblStato.Refresh()

                    Me.ProgressBarX1.Value = 65


                    Me.ProgressBarX1.Value = 100


                    _Stato = "OK"
                    _MessaggioFinale = "Operazione Terminata Con successo"
                    ' Hide rather than Close keeps the instance alive so the caller can still read
                    ' _Stato and _MessaggioFinale. If the form was shown with ShowDialog, hiding
                    ' it also ends the modal call.
                    Me.Hide()

                Else
                    _Stato = "X"
                    ' The message names the local destination path, not the remote one.
                    _MessaggioFinale = "File " + _ReportLocaleAssoluto + " non scaricato "
                    Me.Hide()

                End If

            End Sub

            Private Sub TStart_Tick(sender As System.Object, e As System.EventArgs) Handles TStart.Tick
                ' Runs only once per Load, since AvviaDownload disables the timer before doing any
                ' work.
                AvviaDownload()
            End Sub
        End Class
