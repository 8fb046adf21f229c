Imports System.Diagnostics.Process
Imports System.Net
Imports System.Net.FtpWebRequest
Imports System.IO
Imports System.Data.OleDb

Public Class FrmAggiornamento

    Private Sub FrmAggiornamento_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Enabling the timer here defers the update until the form's message loop is running; the
        ' first tick calls IniziaDownload, which disables the timer again so the update runs only
        ' once.
        Tstart.Enabled = True
    End Sub

    ''' <summary>
    ''' Stops matching processes, downloads the files listed on the server into the startup folder
    ''' and, when AutoUpdate reports success, starts the executable from that folder; both branches
    ''' reach End, so the application terminates after a single attempt.
    ''' </summary>
    Private Sub IniziaDownload()
        Tstart.Enabled = False
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ChiudiProcesso()

        ' The progress bar only moves in fixed steps totalling 10 of 100 and does not follow the
        ' actual download.
        ProgressBar1.Value += 2
        ProgressBar1.Value += 2

        Dim UrlServer As String = My.Settings.UrlAggiornamento

        ProgressBar1.Value += 2
        Dim ApplicationPath As String = PublicVar.VarsettingsApplicazione
        ProgressBar1.Value += 2

        ProgressBar1.Value += 2
        ' AutoUpdate gives True only when at least one file was downloaded; an empty list or an
        ' exception gives False.
        If AutoUpdate(UrlServer, ApplicationPath) = True Then
            MessageBox.Show("Operazione terminata" + vbCrLf + "Rieffettuare l'accesso al programma", "Aggiornamento", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Threading.Thread.Sleep(500)

            Dim myfile As New FileUtility.MyFile
            Try
                ' Any exception while starting the executable is swallowed, so the form still
                ' closes and the application still ends.
                Dim retorno As String = Application.StartupPath + "\GaltadexSocio.exe"
                System.Threading.Thread.Sleep(500)
                myfile.ApriFile(retorno)
            Catch ex As Exception
            End Try

            Me.Close()
            Threading.Thread.Sleep(500)
            End
        Else
            '   'non fa niente
        End If
        End
    End Sub

    Private Sub ChiudiProcesso()
        Dim allProcesses As Process() = Process.GetProcesses()
        For Each myproces As Process In allProcesses

            ' The match is a case-insensitive prefix test, so "GiadaSocio" and "GIADASOCIO2" are
            ' both killed.
            If myproces.ProcessName.ToUpper.StartsWith("GIADASOCIO") Then
                Try
                    myproces.Kill()
                    ' Waiting for exit makes sure the process is gone before files are written;
                    ' any exception from Kill or WaitForExit is ignored, so the loop goes on to
                    ' the next process.
                    myproces.WaitForExit()
                Catch ex As Exception
                End Try
            End If

        Next
    End Sub

    Private Sub Tstart_Tick(sender As System.Object, e As System.EventArgs) Handles Tstart.Tick
        Call IniziaDownload()
    End Sub


    ''' <summary>
    ''' Reads "file.Dat" from RemotePath as a pipe-separated list, e.g. "a.exe| b.dll", and
    ''' downloads each trimmed non-blank name from RemotePath + name into PathLocale; both paths are
    ''' joined by plain concatenation, so they need a trailing separator.
    ''' </summary>
    Public Function AutoUpdate(ByVal RemotePath As String, ByVal PathLocale As String) As Boolean

        Dim Line As String
        Dim VerPath As String
        Dim myarray() As String
        Dim cond As Boolean
        Dim myfile As String = "file.Dat"
        VerPath = RemotePath
        cond = False
        Try
            Using webClient As New System.Net.WebClient()
            Using reader As New System.IO.StreamReader(webClient.OpenRead(VerPath + myfile))
            Line = reader.ReadToEnd
            '-------------------------------
            reader.Close()
            End Using
            If Line <> "" Then
                myarray = Split(Line, "|")
                For i As Integer = 0 To myarray.Length - 1
                    If myarray(i).Trim.Length > 0 Then
                        myarray(i) = myarray(i).Trim
                        ' For names containing CALRIRIA the label shows the second dot-separated
                        ' part, otherwise the first; "Setup.exe" shows "Setup".
                        If myarray(i).ToUpper.Contains("CALRIRIA") Then
                            lblStato.Text = "Inizio Download del file " + myarray(i).Split(".")(1)
                        Else
                            lblStato.Text = "Inizio Download del file " + myarray(i).Split(".")(0)
                        End If
                        lblStato.Refresh()
                        ' PercorsoLocale throws for a name that resolves outside PathLocale; the
                        ' Catch below then stops the remaining downloads and returns False.
                        webClient.DownloadFile(RemotePath + myarray(i), PercorsoLocale(PathLocale, myarray(i)))
                        If myarray(i).ToUpper.Contains("CALRIRIA") Then
                            lblStato.Text = "Fine Download del file " + myarray(i).Split(".")(1)
                        Else
                            lblStato.Text = "Fine Download del file " + myarray(i).Split(".")(0)
                        End If
                        lblStato.Refresh()
                        cond = True
                    End If
                Next
            End If
            End Using
        Catch ex As Exception
            ' This assignment has no effect, because the next Return gives False.
            cond = True
            MessageBox.Show("Errore durante la procedura di autoaggiornamento." + vbCr + ex.Message + vbCrLf + "Contattare Calriria.net per scaricare la versione manualmente ", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return cond
    End Function

    ''' <summary>
    ''' Resolves NomeFile under PathLocale and rejects any result outside it: with "C:\App\" and
    ''' "..\x.dll" the target "C:\x.dll" does not start with "C:\App\", so it throws. The trailing
    ''' separator added to baseDir stops a sibling folder such as "C:\AppOld" from passing the
    ''' prefix test.
    ''' </summary>
    Private Function PercorsoLocale(ByVal PathLocale As String, ByVal NomeFile As String) As String
        Dim baseDir As String = Path.GetFullPath(If(String.IsNullOrEmpty(PathLocale), ".", PathLocale))
        If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            baseDir += Path.DirectorySeparatorChar
        End If
        Dim destinazione As String = Path.GetFullPath(PathLocale + NomeFile)
        If Not destinazione.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
            Throw New InvalidDataException("Percorso non valido: " + NomeFile)
        End If
        Return destinazione
    End Function

End Class

Module PublicVar
    ''' <summary>
    ''' Startup folder with a trailing backslash; IniziaDownload passes it to AutoUpdate as the
    ''' download folder.
    ''' </summary>
    Public VarsettingsApplicazione As String = Application.StartupPath.ToString.Trim + "\"
    Public VarSettingsPathFileTemp As String = Application.StartupPath.ToString.Trim + "\tmpProj\"
End Module

Module PublicFtpServer
    Public ServerFtp As String = "ftp.calriria.example"
    Public UserFtp As String = "ftpuser@host.example"
    Public PwdFtp As String = "<FTP_PASSWORD>"
    Public PortFtp As Int32 = 21
    Public Applicazione As String = "Obtafen"
    Public FileLocale As String = "ver.xml"

End Module
