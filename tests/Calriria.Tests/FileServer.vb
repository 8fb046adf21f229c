Imports System.Collections.Generic
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' A small HTTP server on 127.0.0.1 for the updater tests: it serves the given files by name
''' (404 for any other path) and stops when disposed.
''' </summary>
Public Class FileServer
    Implements IDisposable

    Private ReadOnly _files As Dictionary(Of String, Byte())
    Private ReadOnly _listener As New HttpListener()
    Public ReadOnly Url As String

    Public Sub New(files As Dictionary(Of String, Byte()))
        _files = files
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Url = "http://127.0.0.1:" & port & "/"
        _listener.Prefixes.Add(Url)
        _listener.Start()
        Dim t As New Thread(AddressOf Serve)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Serve()
        While _listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = _listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim name As String = Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath.TrimStart("/"c))
            Dim body As Byte() = Nothing
            If _files.TryGetValue(name, body) Then
                ctx.Response.ContentLength64 = body.Length
                ctx.Response.OutputStream.Write(body, 0, body.Length)
            Else
                ctx.Response.StatusCode = 404
            End If
            ctx.Response.Close()
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _listener.Close()
    End Sub
End Class

''' <summary>
''' Closes, after the given time, any message box left open on this thread, so that a test whose
''' code stops on an error message fails instead of waiting for a click.
''' </summary>
Public Class MessageBoxGuard
    Implements IDisposable

    Private ReadOnly _timer As New System.Windows.Forms.Timer()
    Public Closed As Integer

    Public Sub New(Optional afterMs As Integer = 15000)
        _timer.Interval = afterMs
        AddHandler _timer.Tick, AddressOf CloseBoxes
        _timer.Start()
    End Sub

    Private Sub CloseBoxes(sender As Object, e As EventArgs)
        For Each f As System.Windows.Forms.Form In New System.Collections.ArrayList(System.Windows.Forms.Application.OpenForms)
            If f.GetType().Name.Contains("MessageBox") Then f.Close() : Closed += 1
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub
End Class
