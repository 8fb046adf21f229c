Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports Xunit

''' <summary>
''' xUnit builds a new instance for every test, so each test gets its own random temp folder in _dir
''' and deletes it, with everything in it, in its Finally block.
''' </summary>
Public Class DownloadTests

    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "dwn_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Set by Scarica to the number of message boxes the guard closed during the last AutoUpdate
    ''' run; only the missing-file test reads it.
    ''' </summary>
    Private _messaggi As Integer

    ' Serves file.Dat and the files, runs the form's AutoUpdate into <temp>/prog/; message boxes left
    ' open are closed after guardMs and counted.
    Private Function Scarica(fileDat As String, files As Dictionary(Of String, Byte()), Optional guardMs As Integer = 15000) As Boolean
        ' Adds the file list to the dictionary the server will serve, replacing any entry already
        ' named file.Dat. Entries are separated by "|", as every test here writes them.
        files("file.Dat") = Encoding.ASCII.GetBytes(fileDat)
        Directory.CreateDirectory(Path.Combine(_dir, "prog"))
        ' The Using items are disposed in reverse order: form, then guard, then server. The
        ' guard's timer belongs to this thread, so it ticks only while the thread runs a message
        ' loop, such as while a message box is open.
        Using srv As New FileServer(files), guard As New MessageBoxGuard(guardMs), frm As New Calriria.FrmDownload()
            Try
                Return frm.AutoUpdate(srv.Url, Path.Combine(_dir, "prog") & Path.DirectorySeparatorChar)
            Finally
                ' Runs in Finally so the count of closed boxes is stored even when AutoUpdate
                ' throws.
                _messaggi = guard.Closed
            End Try
        End Using
    End Function

    <Fact>
    Public Sub FilesListedInFileDatLandInTheProgramFolder()
        Dim files As New Dictionary(Of String, Byte())
        files("CALRIRIA.ObtaFen.exe") = New Byte() {77, 90, 9, 8, 7}
        files("Leggimi.txt") = Encoding.ASCII.GetBytes("nuova versione")
        Try
            Assert.True(Scarica("CALRIRIA.ObtaFen.exe|Leggimi.txt", files))
            Assert.Equal(files("CALRIRIA.ObtaFen.exe"), File.ReadAllBytes(Path.Combine(_dir, "prog", "CALRIRIA.ObtaFen.exe")))
            Assert.Equal(files("Leggimi.txt"), File.ReadAllBytes(Path.Combine(_dir, "prog", "Leggimi.txt")))
        Finally
            Directory.Delete(_dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub AFileDatEndingWithALineBreakStillLandsTheLastFile()
        Dim files As New Dictionary(Of String, Byte())
        files("CALRIRIA.ObtaFen.exe") = New Byte() {77, 90, 9, 8, 7}
        files("Leggimi.txt") = Encoding.ASCII.GetBytes("nuova versione")
        Try
            ' The trailing CRLF comes after the last name. The test checks only that the last file
            ' still lands intact.
            Assert.True(Scarica("CALRIRIA.ObtaFen.exe|Leggimi.txt" & vbCrLf, files))
            Assert.Equal(files("Leggimi.txt"), File.ReadAllBytes(Path.Combine(_dir, "prog", "Leggimi.txt")))
        Finally
            Directory.Delete(_dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub AnEntryLeadingOutOfTheFolderIsSkipped()
        Dim files As New Dictionary(Of String, Byte())
        files("fuori.txt") = Encoding.ASCII.GetBytes("no")
        files("dentro.txt") = Encoding.ASCII.GetBytes("si")
        Try
            ' The first entry points one level above prog. The run must still succeed, write
            ' nothing into _dir itself and go on to download the second entry.
            Assert.True(Scarica("../fuori.txt|dentro.txt", files))
            Assert.False(File.Exists(Path.Combine(_dir, "fuori.txt")))
            Assert.True(File.Exists(Path.Combine(_dir, "prog", "dentro.txt")))
        Finally
            Directory.Delete(_dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub AFileMissingOnTheServerStopsTheUpdateWithItsMessage()
        Try
            ' Only file.Dat is served, so the request for manca.txt gets a 404. The 2000 ms guard
            ' closes the resulting box quickly; exactly one box is expected, and False is expected
            ' as the result.
            Assert.False(Scarica("manca.txt", New Dictionary(Of String, Byte()), 2000))
            Assert.Equal(1, _messaggi)
        Finally
            Directory.Delete(_dir, True)
        End Try
    End Sub

End Class
