Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports Xunit

''' <summary>The 009 updater (FrmDownload.AutoUpdate), as DownloadTests runs it.</summary>
Public Class FileDatTests

    ''' <summary>
    ''' A new folder for each test instance, removed in the Finally block.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "filedat_" & Guid.NewGuid().ToString("N"))

    ''' <summary>A file.Dat entry whose name has no dot is downloaded like the others; the update goes on.</summary>
    <Fact>
    Public Sub AFileNameWithoutADotStillLandsAndTheUpdateGoesOn()
        Dim files As New Dictionary(Of String, Byte())
        files("LEGGIMI") = Encoding.ASCII.GetBytes("note")
        files("Leggimi.txt") = Encoding.ASCII.GetBytes("nuova versione")
        ' The dot-less name comes first in the list, so the second file landing shows the update
        ' went on past it.
        files("file.Dat") = Encoding.ASCII.GetBytes("LEGGIMI|Leggimi.txt")
        Directory.CreateDirectory(Path.Combine(_dir, "prog"))
        Try
            Dim esito As Boolean
            ' The 2000 ms guard keeps any error box from waiting for a click.
            Using srv As New FileServer(files), guard As New MessageBoxGuard(2000), frm As New Calriria.FrmDownload()
                esito = frm.AutoUpdate(srv.Url, Path.Combine(_dir, "prog") & Path.DirectorySeparatorChar)
                ' Asserted inside the Using, before the guard is disposed. Zero means the guard
                ' found no message box to close.
                Assert.Equal(0, guard.Closed)
            End Using
            ' Checked after the form and server are disposed, so the downloaded files are read
            ' only after the update is over.
            Assert.True(esito)
            Assert.Equal(files("LEGGIMI"), File.ReadAllBytes(Path.Combine(_dir, "prog", "LEGGIMI")))
            Assert.Equal(files("Leggimi.txt"), File.ReadAllBytes(Path.Combine(_dir, "prog", "Leggimi.txt")))
        Finally
            Directory.Delete(_dir, True)
        End Try
    End Sub

End Class
