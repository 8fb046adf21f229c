Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports Xunit

''' <summary>
''' Checks that FrmAggiornamento.AutoUpdate downloads the files named in file.Dat from a local
''' FileServer into a target folder.
''' </summary>
Public Class AggiornamentoTests

    <Fact>
    Public Sub FilesListedInFileDatLandInTheProgramFolder()
        Dim files As New Dictionary(Of String, Byte())
        ' file.Dat names the files to fetch, separated by '|'. The other two dictionary entries
        ' are the contents the server hands out for those names.
        files("file.Dat") = Encoding.ASCII.GetBytes("Leggimi.txt|Calriria.Dati.dll")
        files("Leggimi.txt") = Encoding.ASCII.GetBytes("nuova versione")
        files("Calriria.Dati.dll") = New Byte() {77, 90, 0, 1, 2, 3}
        ' A fresh folder under the temp path with a GUID suffix, so runs never share or inherit
        ' files.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "agg_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Try
            ' The Using block disposes the form, then the guard, then the server. The server is
            ' still up for the whole AutoUpdate call.
            Using srv As New FileServer(files), guard As New MessageBoxGuard(), frm As New Calriria.FrmAggiornamento()
                ' The target folder is passed with a trailing separator, and AutoUpdate must
                ' return True.
                Assert.True(frm.AutoUpdate(srv.Url, dir & Path.DirectorySeparatorChar))
            End Using
            ' Each listed file must land byte for byte, the binary one as well as the text one.
            Assert.Equal(files("Leggimi.txt"), File.ReadAllBytes(Path.Combine(dir, "Leggimi.txt")))
            Assert.Equal(files("Calriria.Dati.dll"), File.ReadAllBytes(Path.Combine(dir, "Calriria.Dati.dll")))
        Finally
            ' Runs whether or not an assertion failed, removing the folder and everything
            ' downloaded into it.
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub FileDatEndingWithLineBreakStillLandsTheLastFile()
        Dim files As New Dictionary(Of String, Byte())
        ' The list ends in CR LF. The last name must still be fetched as "Calriria.Dati.dll", with
        ' the line break not taken as part of it.
        files("file.Dat") = Encoding.ASCII.GetBytes("Leggimi.txt|Calriria.Dati.dll" & vbCrLf)
        files("Leggimi.txt") = Encoding.ASCII.GetBytes("nuova versione")
        files("Calriria.Dati.dll") = New Byte() {77, 90, 0, 1, 2, 3}
        Dim dir As String = Path.Combine(Path.GetTempPath(), "agg_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Try
            Using srv As New FileServer(files), guard As New MessageBoxGuard(), frm As New Calriria.FrmAggiornamento()
                Assert.True(frm.AutoUpdate(srv.Url, dir & Path.DirectorySeparatorChar))
            End Using
            ' Only the last name is checked, since that is the one the trailing line break
            ' touches.
            Assert.Equal(files("Calriria.Dati.dll"), File.ReadAllBytes(Path.Combine(dir, "Calriria.Dati.dll")))
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub

End Class
