' Downloads one adoptions file for an agency from a web directory into the local temp folder. The
' constructor works out both paths. Load enables a timer whose tick runs the download, so the work
' starts after the form is displayed. The download records its outcome in the public _Stato and
' _MessaggioFinale fields, then closes and disposes the form. Callers read those fields
' afterwards, and the defaults describe a run that never finished.
Imports DevComponents.DotNetBar
Imports System.IO.Directory
Imports System.Net
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.STRUTTURE


Public Class FrmDownLoadAdozioni

    Public _Stato As String = "X"
    Public _MessaggioFinale As String = "Procedura non avviata o interrota manualmente"


    Dim _idAgenzia As String
    Dim _NomeFile As String
    Private _DirectoryLocale As String
    Private _FileRemoto As String
    Private _PathCompletaLocale As String

    Public Sub New(ByVal iidAgenzia As String, ByVal iNomeFile As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        _idAgenzia = iidAgenzia


        _NomeFile = iNomeFile

        ' Keeps PathFileTemp up to and including its last backslash; for example, C:\Temp\a.tmp
        ' gives C:\Temp\.
        _DirectoryLocale = ModuloDirectory.PathFileTemp.Substring(0, ModuloDirectory.PathFileTemp.LastIndexOf("\")) & "\"

        If Not Exists(_DirectoryLocale) Then
            CreateDirectory(_DirectoryLocale)

            ' A newly created directory is given full control for the world SID, which is
            ' Everyone.
            Dim directorySecurity As DirectorySecurity = GetAccessControl(_DirectoryLocale)
            Dim identity As SecurityIdentifier = New SecurityIdentifier(WellKnownSidType.WorldSid, Nothing)
            directorySecurity.AddAccessRule(New FileSystemAccessRule(identity, FileSystemRights.FullControl, AccessControlType.Allow))
            SetAccessControl(_DirectoryLocale, directorySecurity)
        End If

        _PathCompletaLocale = _DirectoryLocale & _NomeFile
        ' The remote address uses forward slashes: PathDirAdozioniWeb/idAgenzia/NomeFile.
        _FileRemoto = ModuloDirectory.PathDirAdozioniWeb & "/" & _idAgenzia & "/" & _NomeFile

    End Sub

    Private Sub FrmDownload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns True only if WebClient.DownloadFile completes. Any exception yields False, and the
    ''' status label is updated only on success.
    ''' </summary>
    Public Function AutoUpdate(ByVal RemotePath As String, ByVal PathLocale As String) As Boolean


        Dim SiglaDeLayout As String = "&**#@!"
        Dim StrRemotePath As String = RemotePath
        Dim Esito As Boolean = False

        Try



            Using WebC As New WebClient
                WebC.DownloadFile(RemotePath, PathLocale)
            End Using
            Application.DoEvents()
            lblStato.Text = "Fine Download del file di Adozioni "

            lblStato.Refresh()

            Esito = True
        Catch ex As Exception
            Return False
        End Try

        Return Esito

    End Function

    Private Sub AvviaDownload()

        ' The timer is disabled first so a later tick cannot start a second download.
        TStart.Enabled = False

        ProgressBarX1.Value = 0
        ProgressBarX1.Minimum = 0
        ProgressBarX1.Maximum = 100

        ProgressBarX1.Value = 10
        Application.DoEvents()
        lblStato.Text = "Tentativo di connessione al server "
        lblStato.Refresh()

        ProgressBarX1.Value = 20

        ' The outcome is written to the public fields before closing, so they are set by the time
        ' the dialog returns.
        If AutoUpdate(_FileRemoto, _PathCompletaLocale) Then
            _Stato = "OK"
            _MessaggioFinale = "Download del file di Adozioni completato"
        Else
            _Stato = "X"
            _MessaggioFinale = "Errore durante il download del file di Adozioni"
        End If

        ProgressBarX1.Value = 30

        Me.Close()
        Me.Dispose()

    End Sub


    Private Sub TStart_Tick(sender As Object, e As EventArgs) Handles TStart.Tick
        AvviaDownload()
    End Sub

End Class
