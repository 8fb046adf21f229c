' Edits four settings (server, user, report folder, backup folder), preloading them from Serverdb,
' Userdb, PercorsoReport and PercorsoBackup when the form loads. On OK it rewrites ObtaFen.Ini in
' the startup folder as Key=Value lines, then calls Leggi_File_Ini and MasterTestConnessione. The
' form stays open if the write fails or the test returns False.
#Region "Imports"

Imports System.Windows.Forms
Imports System.IO

#End Region

Public Class XfrmIniFile

    ''' <summary>
    ''' Set only after all four lines are written and the writer is disposed, and reset at the start
    ''' of each save so an earlier success is never reused.
    ''' </summary>
    Private m_FileIniScritto As Boolean

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call Scrivi_File_Ini()
        If Not m_FileIniScritto Then Exit Sub
        Call Leggi_File_Ini()
        If MasterTestConnessione() = False Then
            MsgBox("Attenzione! Parametri connessione errati.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Messaggio...")
        Else
            Me.Close()
        End If

    End Sub
    Private Sub Scrivi_File_Ini()
        ' Each save replaces the whole file, so lines other than these four keys are lost, and
        ' values are written exactly as typed.
        Dim file As String = Application.StartupPath & "\ObtaFen.Ini"
        m_FileIniScritto = False
        Try
            Using sw As StreamWriter = New StreamWriter(file)
                sw.WriteLine("Server=" & txtNomeServer.Text)
                sw.WriteLine("User=" & txtNomeUser.Text)
                sw.WriteLine("Report=" & txtPercorsoReport.Text)
                sw.WriteLine("Backup=" & txtPercorsoBackup.Text)
            End Using
            m_FileIniScritto = True
            MsgBox("Salvataggio eseguito con successo", MsgBoxStyle.OkOnly, "Messaggio...")
        Catch ex As Exception
            ' A write error is reported, and the caller skips the reload and the test.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Messaggio...")
        End Try

    End Sub

    Private Sub frmIniFile_FormClosing(ByVal Sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A closing MDI parent skips the decrement of the shared m_ChildFormNumber counter.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber = m_ChildFormNumber - 1
        End If
    End Sub

    Private Sub frmIniFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtNomeServer.Text = Serverdb
        txtNomeUser.Text = Userdb
        txtPercorsoReport.Text = PercorsoReport
        txtPercorsoBackup.Text = PercorsoBackup
    End Sub
    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        ' Both folder buttons share one FolderBrowser, so the last chosen path is kept as the
        ' starting selection for the other.
        If FolderBrowser.ShowDialog(Me) = DialogResult.OK Then
            txtPercorsoReport.Text = FolderBrowser.SelectedPath
        End If
    End Sub
    Private Sub btnFolderBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderBackup.Click
        If FolderBrowser.ShowDialog(Me) = DialogResult.OK Then
            txtPercorsoBackup.Text = FolderBrowser.SelectedPath
        End If
    End Sub
End Class
