' Downloads one report file over FTP into a local path and publishes the outcome through the
' public _Stato and _MessaggioFinale fields, which a caller reads once the form hides. The
' constructor normalizes both paths and creates the target folder if needed. Loading the form
' enables the TStart timer, whose tick runs AvviaDownload; that method disables the timer, steps
' the progress bar and status label, and hides the form on success or failure. AutoUpdate is a
' separate HTTP download helper built on WebClient.
Imports DevComponents.DotNetBar


Public Class FrmDownLoadStampe


    '***** PROGRAMMA ESTERNO ****************************************
    Public _Stato As String = "X" '   "X" o "OK" o "E"
    Public _MessaggioFinale As String = "Procedura non avviata o interrota manualmente"
    '*******************************************************

    Dim _ReportLocaleAssoluto As String
    Dim _ReportLocaleRelativo As String
    Dim _DirectoryLocale As String
    Dim _ReportRemoto As String
    Public Sub New(ByVal iReportLocaleAssoluto As String, ByVal iReportLocaleRelativo As String)


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me._ReportLocaleAssoluto = iReportLocaleAssoluto
        Me._ReportLocaleRelativo = iReportLocaleRelativo

        ' Collapses doubled backslashes, so "C:\\R\\a.rpt" becomes "C:\R\a.rpt".
        Me._ReportLocaleAssoluto = Me._ReportLocaleAssoluto.Replace("\\", "\")
        Me._ReportLocaleRelativo = Me._ReportLocaleRelativo.Replace("\\", "\")

        '******* CONTROLLO ESISTENZA DIRECTORY ***********
        Dim IndicOut As Integer = Me._ReportLocaleAssoluto.LastIndexOf("\")
        ' Keeps everything up to the last backslash, so "C:\R\Vendite\a.rpt" gives
        ' "C:\R\Vendite\". A path with no backslash makes LastIndexOf return -1, and Substring
        ' then throws.
        Me._DirectoryLocale = Me._ReportLocaleAssoluto.Substring(0, IndicOut) & "\"

        If System.IO.Directory.Exists(Me._DirectoryLocale) = False Then
            System.IO.Directory.CreateDirectory(Me._DirectoryLocale)
            Try
                ' Gives the Everyone (World) SID full control, but only on a folder created here.
                ' Folders that already exist keep their rights.
                Dim dSecurit As System.Security.AccessControl.DirectorySecurity = IO.Directory.GetAccessControl(Me._DirectoryLocale)
                Dim sid As New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.WorldSid, Nothing)
                dSecurit.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow))
                IO.Directory.SetAccessControl(Me._DirectoryLocale, dSecurit)
            Catch ex As PlatformNotSupportedException
                ' No Windows ACLs here (Mono): the new folder keeps the rights it was created with.
            End Try
        End If

    End Sub

    Private Sub FrmDownload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting from the timer lets Load finish and the form appear before AvviaDownload blocks
        ' the UI thread.
        TStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns True only when DownloadFile completes. Any exception returns False and leaves the
    ''' status label unchanged.
    ''' </summary>
    Public Function AutoUpdate(ByVal RemotePath As String, ByVal PathLocale As String) As Boolean

        Dim TRemote As String = "&**#@!"
        Dim PathRemoto As String = RemotePath
        Dim bRet As Boolean = False

        Try

            Using Client As New Net.WebClient
                Client.DownloadFile(RemotePath, PathLocale)
            End Using
            Application.DoEvents()
            lblStato.Text = "Fine Download del file di versioning "
            lblStato.Refresh()
            bRet = True

        Catch ex As Exception

            Return False

        End Try


        Return bRet


    End Function

    Private Sub AvviaDownload()

        ' Disabling the timer first stops later ticks from starting the download again while
        ' DoEvents pumps messages.
        Me.TStart.Enabled = False
        Me.ProgressBarX1.Value = 0
        Me.ProgressBarX1.Minimum = 0
        Me.ProgressBarX1.Maximum = 100
        Me.ProgressBarX1.Value = 10
        Application.DoEvents()
        Me.lblStato.Text = "Tentativo di connessione al server "
        Me.lblStato.Refresh()


        '********************* connessione al sito riservato ****************
        Me.ProgressBarX1.Value = 20

        Dim ftp As New CALRIRIA.ObtaFen.Utility.FTP.FTPclient(CalririaFTP.ServerFtp, CalririaFTP.UserFtp, CalririaFTP.PwdFtp)
        Me.ProgressBarX1.Value = 30
        lblStato.Text = "Server Agganciato "
        lblStato.Refresh()

        ' "Vendite\a.rpt" becomes "/calriria.net/OBTAFEN/Vendite/a.rpt".
        Dim PercorsoFileRemoto As String = "/calriria.net/OBTAFEN/" & Me._ReportLocaleRelativo.Replace("\", "/")
        ' Takes the first segment of the relative path, so "Vendite\a.rpt" gives "Vendite", and
        ' makes sure that folder exists under ReportDirectory.
        Dim PercorsoLocale As String = Me._ReportLocaleRelativo.Replace("\", "/").Split("/"c)(0)
        If System.IO.Directory.Exists(ModuloDirectory.ReportDirectory & "\" & PercorsoLocale) = False Then
            System.IO.Directory.CreateDirectory(ModuloDirectory.ReportDirectory & "\" & PercorsoLocale)
        End If

        '************************* Down degli rpt *******************************************
        Me.ProgressBarX1.Value = 35
        Application.DoEvents()
        lblStato.Text = "Inizio Download del File Rpt in corso .. Attendere "
        lblStato.Refresh()

        ' The Boolean result of this call alone decides whether the outcome is "OK" or "X".
        If ftp.Download(PercorsoFileRemoto, Me._ReportLocaleAssoluto, True) Then
            Me.ProgressBarX1.Value = 45
            Application.DoEvents()
            lblStato.Text = "File Rpt scaricaricato con successo .. "
            lblStato.Refresh()


            '************************* Down degli immagini

            Me.ProgressBarX1.Value = 50
            Me.ProgressBarX1.Value = 60
            Application.DoEvents()
            lblStato.Text = "Inizio Download di File Immagine .. Attendere "
            lblStato.Refresh()

            '**************SOLO QUESTO FILE **********************************         
            Me.ProgressBarX1.Value = 65
            Me.ProgressBarX1.Value = 100
            Me._Stato = "OK"
            Me._MessaggioFinale = "Operazione Terminata Con successo"


            ' Hide, unlike Close, keeps the form object, so the caller can still read _Stato and
            ' _MessaggioFinale.
            Me.Hide()


        Else

            Me._Stato = "X"
            ' The failure message names the absolute local path, not the remote one.
            Me._MessaggioFinale = "File " + Me._ReportLocaleAssoluto + " non scaricato "
            Me.Hide()


        End If


    End Sub

    Private Sub TStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TStart.Tick
        AvviaDownload()

    End Sub
End Class
