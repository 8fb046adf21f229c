Imports System.IO
Imports System.Net
Imports System.ComponentModel

Public Class frmDownloadAgg
    ''' <summary>
    ''' Holds the last non-empty-checked line read from FtpDownload.Ini by DeterminaFtp; it is used
    ''' as the host part of an http address, not with FTP.
    ''' </summary>
    Dim FtpDownload As String
    ''' <summary>
    ''' Set by the completion callback: True on cancellation, False just before the installer is
    ''' launched.
    ''' </summary>
    Dim operationCanceled As Boolean
    Dim TipoProgramma As Integer = 0
    ''' <summary>
    ''' Set by Scarica_Aggiornamento before the download starts, and read again by the completion
    ''' callback to rebuild the local path passed to Shell.
    ''' </summary>
    Dim NomePrgDownload As String

    ''' <summary>
    ''' Ends the whole application if the ini file is missing or yields no host, so every later
    ''' method can assume FtpDownload holds text.
    ''' </summary>
    Private Sub frmDownloadAgg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Vedi se nella cartella indicata è presente il file Ini per l'applicazione
        If Not File.Exists(Application.StartupPath + "\FtpDownload.Ini") Then
            MsgBox("File configurazione download inesistente.Contattare assistenza", MsgBoxStyle.Critical, "Messaggio...")
            End
        End If

        'Determina ftp
        Call DeterminaFtp()
        ' DeterminaFtp only shows a message on read errors, so a failed read leaves FtpDownload
        ' Nothing and is caught here; a blank last line is caught by the Trim check.
        If FtpDownload Is Nothing OrElse FtpDownload.Trim() = "" Then
            MsgBox("File configurazione download non valido.Contattare assistenza", MsgBoxStyle.Critical, "Messaggio...")
            End
        End If
    End Sub

    Private Sub Scarica_Aggiornamento()
        If MsgBox("Verificare che la connessione ad internet sia attiva: proseguire con la procedura ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Attenzione...") = MsgBoxResult.No Then
            Exit Sub
        End If

        NomePrgDownload = "Librerie_32bit.EXE"

        ' Only synchronous failures, such as a malformed Uri, land here; network errors arrive
        ' later through the completion callback.
        Try
            DownLoadFileInBackground2("http://" + FtpDownload.Trim() + "/" + NomePrgDownload, Application.StartupPath + "\Temp\" + NomePrgDownload)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DeterminaFtp()

        Try
            Using sr As New StreamReader(Application.StartupPath + "\FtpDownload.Ini")
                Dim line As String
                line = ""

                ' Each read overwrites FtpDownload, so only the last line of the file is kept; an
                ' empty file leaves it Nothing.
                Do
                    line = sr.ReadLine()
                    If Not line Is Nothing Then
                        FtpDownload = line
                    End If
                Loop Until line Is Nothing

                'Close the file 
                sr.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try

    End Sub

    ''' <summary>
    ''' Returns as soon as the download is queued; the two handlers report progress and completion.
    ''' </summary>
    Public Shared Sub DownLoadFileInBackground2(address As String, [file] As String)
        Dim webClient As New WebClient()
        AddHandler webClient.DownloadFileCompleted, New AsyncCompletedEventHandler(AddressOf DownloadFileCallback2)
        ' Being Shared, the handlers reach the form through its default instance frmDownloadAgg
        ' rather than through Me.
        AddHandler webClient.DownloadProgressChanged, New DownloadProgressChangedEventHandler(AddressOf DownloadProgressCallback)
        Dim uri As New Uri(address)
        webClient.DownloadFileAsync(uri, [file])
    End Sub

    Private Shared Sub DownloadProgressCallback(sender As Object, e As DownloadProgressChangedEventArgs)
        frmDownloadAgg.prgBar.Value = e.ProgressPercentage
        ' TotalBytesToReceive is -1 when the server sends no length.
        frmDownloadAgg.lblMessaggio.Text = "Byte ricevuti " + CStr(e.BytesReceived) + " su " + CStr(e.TotalBytesToReceive)
    End Sub

    Private Shared Sub DownloadFileCallback2(sender As Object, e As AsyncCompletedEventArgs)

        ' Reset the cursor to default   
        frmDownloadAgg.Cursor = Cursors.Default

        ' Exactly one branch runs: cancellation, error (treated as no update available), or
        ' success.
        If e.Cancelled Then
            MsgBox("Download file cancellato.", MsgBoxStyle.Information, "Messaggio...")
            frmDownloadAgg.operationCanceled = True
        ElseIf Not e.Error Is Nothing Then
            frmDownloadAgg.lblMessaggio.Text = ""
            MsgBox("Nessun aggiornamento trovato." + vbCrLf + e.Error.Message, MsgBoxStyle.Information, "Messaggio...")
        Else
            frmDownloadAgg.lblMessaggio.Text = String.Format("File aggiornamento scaricato con successo.")

            'Al termine del download deve scrivere il file e lanciare l'installazione
            Call frmDownloadAgg.Scrivi_File_Ini()
            frmDownloadAgg.operationCanceled = False
            Shell(Application.StartupPath + "\Temp\" + frmDownloadAgg.NomePrgDownload, AppWinStyle.NormalFocus)
            End
        End If
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub btnAggiornamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiornamento.Click
        Call Scarica_Aggiornamento()
    End Sub

    Private Sub Scrivi_File_Ini()

        ' Crea un'instanza di StreamWriter che scrive il testo 
        ' al file esistente nello stesso folder dell'eseguibile.
        Try
            ' StreamWriter without append replaces any existing content with the single version
            ' line.
            Using sw As New StreamWriter(Application.StartupPath + "\Librerie.Ini")
                sw.WriteLine("Versione=1309")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try

    End Sub

End Class
