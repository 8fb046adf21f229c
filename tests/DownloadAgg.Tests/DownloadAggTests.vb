Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports Xunit

' The program reads its files next to its own exe and ends with End, so it runs here as its own
' process (mono, on the tests' X display) from a folder of its own; xdotool finds its windows and
' presses Return in them.
Public Class DownloadAggTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder. The program reads its files from here, and Dispose
    ''' deletes it.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "dagg_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The launched program. Dispose kills it if it is still running.
    ''' </summary>
    Private _prog As Process

    ''' <summary>
    ''' Copies only files whose names start with DownloadAgg.exe or System. from the test output
    ''' folder. No ini is copied, so FtpDownload.Ini exists only if a test writes it.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(_dir)
        Dim bin As String = Path.GetDirectoryName(GetType(DownloadAggTests).Assembly.Location)
        For Each f As String In Directory.GetFiles(bin)
            Dim n As String = Path.GetFileName(f)
            If n.StartsWith("DownloadAgg.exe") OrElse n.StartsWith("System.") Then File.Copy(f, Path.Combine(_dir, n))
        Next
    End Sub

    Private Sub Avvia()
        ' Starts the program under mono in the test folder. MONO_IOMAP=all lets mono resolve file
        ' paths regardless of case and backslashes.
        Dim psi As New ProcessStartInfo("mono", "DownloadAgg.exe")
        psi.WorkingDirectory = _dir
        psi.UseShellExecute = False
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        _prog = Process.Start(psi)
    End Sub

    ''' <summary>
    ''' Reads all of standard output before waiting, so a full pipe cannot stall xdotool. Then it
    ''' waits up to 10 s and returns the output trimmed.
    ''' </summary>
    Private Shared Function Xdotool(args As String) As String
        Dim psi As New ProcessStartInfo("xdotool", args)
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Using p As Process = Process.Start(psi)
            Dim out As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit(10000)
            Return out.Trim()
        End Using
    End Function

    ' The id of the first visible window whose title matches, or "" after timeoutMs.
    Private Shared Function Finestra(titolo As String, Optional timeoutMs As Integer = 30000) As String
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do
            ' The title is a regular expression for --name. xdotool prints one window id per line,
            ' and the first one is taken.
            Dim ids As String = Xdotool("search --onlyvisible --name """ & titolo & """")
            If ids <> "" Then Return ids.Split(ControlChars.Lf)(0)
            ' The timeout is checked only after an empty search, so a timeout of 0 still performs
            ' one search before giving up.
            If sw.ElapsedMilliseconds > timeoutMs Then Return ""
            Thread.Sleep(250)
        Loop
    End Function

    Private Shared Sub Invio(finestra As String)
        ' --sync waits until the window really has the focus, so the Return that follows goes to
        ' it.
        Xdotool("windowfocus --sync " & finestra)
        Xdotool("key Return")
    End Sub

    <Fact>
    Public Sub WithoutTheIniTheProgramGivesItsMessageAndEnds()
        Avvia()
        Dim box As String = Finestra("^Messaggio\.\.\.$")
        Assert.NotEqual("", box)
        ' A zero timeout checks that the main window is not showing at the same moment the message
        ' box is.
        Assert.Equal("", Finestra("^Utility aggiornamento", 0))
        Invio(box)
        Assert.True(_prog.WaitForExit(15000))
        ' Pressing Return in the box must let the program exit by itself within 15 s with exit
        ' code 0.
        Assert.Equal(0, _prog.ExitCode)
    End Sub

    <Fact>
    Public Sub TheUpdateIsDownloadedFromTheIniHostAndLibrerieIniWritten()
        Dim setup As Byte() = {77, 90, 1, 2, 3, 4, 5}
        Using srv As New FileServer(New Dictionary(Of String, Byte()) From {{"Librerie_32bit.EXE", setup}})
            File.WriteAllText(Path.Combine(_dir, "FtpDownload.Ini"), srv.Url.Replace("http://", "").TrimEnd("/"c) & vbCrLf)
            ' The downloaded setup is expected inside this Temp subfolder, as the last assertion
            ' reads it from there.
            Directory.CreateDirectory(Path.Combine(_dir, "Temp"))
            Avvia()
            ' "Esegui Aggiornamento" has the focus; then Yes in the question box.
            Dim main As String = Finestra("^Utility aggiornamento librerie windows$")
            Assert.NotEqual("", main)
            Invio(main)
            Dim domanda As String = Finestra("^Attenzione\.\.\.$")
            Assert.NotEqual("", domanda)
            Invio(domanda)
            Dim ini As String = Path.Combine(_dir, "Librerie.Ini")
            Dim sw As Stopwatch = Stopwatch.StartNew()
            ' Polls for Librerie.Ini for up to 30 s. The extra 500 ms lets the program finish
            ' writing the file before it is read.
            While Not File.Exists(ini) AndAlso sw.ElapsedMilliseconds < 30000
                Thread.Sleep(250)
            End While
            Thread.Sleep(500)
            Assert.Equal("Versione=1309", File.ReadAllText(ini).TrimEnd())
            Assert.Equal(setup, File.ReadAllBytes(Path.Combine(_dir, "Temp", "Librerie_32bit.EXE")))
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _prog IsNot Nothing Then
            ' Waits after Kill so the process lets go of its files before the folder is deleted.
            If Not _prog.HasExited Then _prog.Kill() : _prog.WaitForExit(5000)
            _prog.Dispose()
        End If
        Directory.Delete(_dir, True)
    End Sub
End Class
