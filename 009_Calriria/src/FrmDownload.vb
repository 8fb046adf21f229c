Imports System.IO
Imports System.IO.StringReader
Imports System.Net
Imports System.Net.WebClient
Imports Calriria.FileUtility

''' <summary>
''' Form that closes any running process whose name starts with CALRIRIA.OBTAFEN, reads a file list
''' from the update URL, downloads each listed file into the application folder, and then ends the
''' application.
''' </summary>
Public Class FrmDownload

    Private Sub FrmDownload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' IniziaDownload turns this timer off on its first tick, so the update runs only once.
        Tstart.Enabled = True
    End Sub
    Private Sub IniziaDownload()
        Tstart.Enabled = False
        ProgressBarX1.Value = 0
        ProgressBarX1.Minimum = 0
        ProgressBarX1.Maximum = 100
        ' Running copies are closed first so that the files they have open can be replaced.
        ChiudiProcesso()
        ProgressBarX1.Value = 5
        ProgressBarX1.Value = 10
        Dim sUrlAggiornamento As String = My.Settings.UrlAggiornamento
        ProgressBarX1.Value = 15
        Dim varClientAggiornamento As String = VarsettingsApplicazione
        ProgressBarX1.Value = 20

        ProgressBarX1.Value = 25
        ' The End statements below terminate the application whatever AutoUpdate returns. The user
        ' is told to log in again only when it returns True.
        If AutoUpdate(sUrlAggiornamento, varClientAggiornamento) Then

            MessageBox.Show("Operazione terminata" & vbCrLf & "Rieffetuare l'accesso al programma", "Aggiornamento", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End

        End If
        End
    End Sub
    Private Sub ChiudiProcesso()

        Dim aListaProcessi() As Process = Process.GetProcesses()
        For Each vProcesso As Process In aListaProcessi
            ' Upper-casing the name makes the match case-insensitive. Kill failures are swallowed
            ' so that the loop goes on to the remaining processes.
            If vProcesso.ProcessName.ToUpper.StartsWith("CALRIRIA.OBTAFEN") Then

                Try
                    vProcesso.Kill()
                    vProcesso.WaitForExit()
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub

    Private Sub Tstart_Tick(sender As Object, e As EventArgs) Handles Tstart.Tick
        IniziaDownload()
    End Sub
    ''' <summary>
    ''' Funzione per autoaggiornare il file principale
    ''' </summary>
    Public Function AutoUpdate(ByVal RemotePath As String, ByVal PathLocale As String) As Boolean
        Dim sRemotePath As String
        Dim fileVarRemoto As String
        Dim bCopiato As Boolean
        Dim web As System.Net.WebClient = Nothing
        Dim strFiles As String
        Dim sr As System.IO.StreamReader = Nothing
        fileVarRemoto = "file.Dat"
        sRemotePath = RemotePath
        Dim MyString() As String

        bCopiato = False
        Try
            ProgressBarX1.Value = 30
            web = New WebClient
            sr = New StreamReader(web.OpenRead(sRemotePath & fileVarRemoto))
            ProgressBarX1.Value = 35
            strFiles = sr.ReadToEnd()
            sr.Close()
            ProgressBarX1.Value = 40
            ' If the index is empty, nothing is downloaded and the function returns False.
            If Not strFiles = "" Then
                Me.PictureBox2.Visible = True
                ' The index is a pipe-separated list of relative names. For example,
                ' "a.exe|lib/b.dll|" yields three entries, and the trailing empty one is skipped
                ' by the Trim check.
                MyString = Split(strFiles, "|")
                For j As Integer = 0 To MyString.Length() - 1
                    Me.PictureBox2.Refresh()
                    ' Each entry adds 5 here, and each downloaded file adds 5 more. Progress
                    ' starts at 40, and Math.Min keeps it at or below 100.
                    Me.ProgressBarX1.Value = Math.Min(Me.ProgressBarX1.Value + 5, Me.ProgressBarX1.Maximum)
                    If MyString(j).Trim.Length > 0 Then
                        MyString(j) = MyString(j).Trim
                        Dim sFileLocale As String = PercorsoLocale(PathLocale, MyString(j))
                        ' Names that would resolve outside the local folder are skipped without
                        ' any message.
                        If sFileLocale Is Nothing Then Continue For
                        Me.lblStato.Text = "Inizio Download del file " & Path.GetFileName(MyString(j))
                        Me.lblStato.Refresh()
                        ' WebClient.DownloadFile overwrites any existing local file with the same
                        ' name.
                        web.DownloadFile(RemotePath & MyString(j), sFileLocale)

                        Me.ProgressBarX1.Value = Math.Min(Me.ProgressBarX1.Value + 5, Me.ProgressBarX1.Maximum)
                        Me.lblStato.Text = "Fine Download del file " & Path.GetFileName(MyString(j))
                        Me.lblStato.Refresh()
                        Me.PictureBox3.Visible = True
                        bCopiato = True
                        Me.PictureBox3.Refresh()

                    End If
                Next
            End If
        Catch ex As Exception
            bCopiato = True
            MessageBox.Show("Errore durante la procedura di autoaggiornamento." & vbCr & ex.Message & vbCrLf & "Contattare www.updates.example per scaricare la versione manualmente ", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Any failure, including one partway through the list, shows the message and returns
            ' False. The Finally block still releases the reader and the client.
            AutoUpdate = False
            Exit Function
        Finally
            If sr IsNot Nothing Then sr.Close()
            If web IsNot Nothing Then web.Dispose()
        End Try

        ' True only if at least one file was downloaded.
        AutoUpdate = bCopiato
    End Function

    ''' <summary>
    ''' Resolves NomeFile against Base, using the current directory when Base is empty, and returns
    ''' Nothing unless the result lies inside Base. For example, with Base "C:\App", "lib\b.dll"
    ''' gives "C:\App\lib\b.dll", while "..\x.dll" gives "C:\x.dll" and is rejected.
    ''' </summary>
    Private Function PercorsoLocale(ByVal Base As String, ByVal NomeFile As String) As String
        Dim sBase As String = Path.GetFullPath(If(String.IsNullOrEmpty(Base), ".", Base))
        ' The trailing separator matters: without it, "C:\App" would also be a prefix of
        ' "C:\Apple\x.dll".
        If Not sBase.EndsWith(Path.DirectorySeparatorChar.ToString()) Then sBase &= Path.DirectorySeparatorChar
        Dim sCompleto As String = Path.GetFullPath(Path.Combine(sBase, NomeFile))
        If Not sCompleto.StartsWith(sBase, StringComparison.OrdinalIgnoreCase) Then Return Nothing
        Return sCompleto
    End Function

End Class
