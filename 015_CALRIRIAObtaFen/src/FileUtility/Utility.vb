' Wraps System.IO and Process calls in stateless instance helpers that check, copy, move, delete,
' list and read files, and that launch Explorer or another program. Each method works only on the
' paths it is given. They handle failure in different ways: some let exceptions reach the caller,
' while getListaFile and DeleteFile turn them into Nothing or False.
Imports System.IO
Imports System.Diagnostics

Namespace FileUtility
Public Class Utility

    ''' <summary>
    ''' Gives True only when the path is an existing directory, so a file path gives False.
    ''' </summary>
    Public Function ControlloSeEsisteDirectory(ByVal iPathDire As String) As Boolean
        Return Directory.Exists(iPathDire)
    End Function
    ''' <summary>
    ''' File.Copy runs without overwrite, so an existing ToFile throws. Exceptions reach the caller,
    ''' and True comes back only after a successful copy.
    ''' </summary>
    Public Function Copyto(ByVal FromFile As String, ByVal ToFile As String) As Boolean
        IO.File.Copy(FromFile, ToFile)
        Return True
    End Function
    ''' <summary>
    ''' Behaves as a move: the source is deleted only after the copy succeeds, so a failed copy
    ''' leaves FromFile in place.
    ''' </summary>
    Public Function CatAndCopyto(ByVal FromFile As String, ByVal ToFile As String) As Boolean
        IO.File.Copy(FromFile, ToFile)
        IO.File.Delete(FromFile)
        Return True
    End Function

    Public Function ControllaSeEsisteFile(ByVal FilePath As String) As Boolean
        If System.IO.File.Exists(FilePath) Then
            Return True
        Else
            Return False
        End If
    End Function

    'Da una stringa passata apre il file o directory
    Public Sub ApriFile(ByVal pathToOpen As String)
        ' Tries explorer.exe under the Windows folder on C, then D, then E. If none exists,
        ' nothing starts and no error is raised.
        Dim procInfoFileExplorer As New Process 'explorer.exe
        If IO.File.Exists("C:\WINDOWS\explorer.exe") Then
            Dim startInfoFileExplorer As New ProcessStartInfo("C:\WINDOWS\explorer.exe", pathToOpen)
            procInfoFileExplorer.StartInfo = startInfoFileExplorer
            procInfoFileExplorer.Start()
        Else
            If IO.File.Exists("D:\WINDOWS\explorer.exe") Then
                Dim startInfoFileExplorer As New ProcessStartInfo("D:\WINDOWS\explorer.exe", pathToOpen)
                procInfoFileExplorer.StartInfo = startInfoFileExplorer
                procInfoFileExplorer.Start()
            Else
                If IO.File.Exists("E:\WINDOWS\explorer.exe") Then
                    Dim startInfoFileExplorer As New ProcessStartInfo("E:\WINDOWS\explorer.exe", pathToOpen)
                    procInfoFileExplorer.StartInfo = startInfoFileExplorer
                    procInfoFileExplorer.Start()
                Else

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns as soon as the process has started, without waiting for it to exit.
    ''' </summary>
    Public Sub EseguiFile(ByVal pathToOpen As String, ByVal iParametri As String)
        Dim procInfoFileExplorer As New Process
        Dim startInfoFileExplorer As New ProcessStartInfo(pathToOpen, iParametri)
        procInfoFileExplorer.StartInfo = startInfoFileExplorer
        procInfoFileExplorer.Start()
    End Sub


    ''' <summary>
    ''' Any exception, such as a missing directory, gives Nothing rather than an empty array, so
    ''' callers must test for Nothing.
    ''' </summary>
    Public Function getListaFile(ByVal Directory As String) As String()
        Try
            Dim files() As String = System.IO.Directory.GetFiles(Directory)
            Return files

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Function getListaFile(ByVal iDirectory As String, ByVal iPattern As String) As String()
        Try
            Dim files() As String = System.IO.Directory.GetFiles(iDirectory, iPattern)
            Return files

        Catch ex As Exception
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' True means the file is gone, whether it was deleted or never existed. False comes back only
    ''' when Delete threw.
    ''' </summary>
    Public Function DeleteFile(ByVal File As String) As Boolean
        Try
            If IO.File.Exists(File) Then
                IO.File.Delete(File)
                Return True
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends vbCrLf after every line, so LF endings become CRLF and the result always ends with a
    ''' break. Lines a and b give "a", CRLF, "b", CRLF, and an empty file gives "".
    ''' </summary>
    Public Function LeggiFile(ByVal File As String) As String

        Dim objReader As StreamReader = Nothing

        Dim line As String = Nothing 'it's a string variable just for read current line
        Dim buffer As String = ""

        objReader = New StreamReader(File)

        line = objReader.ReadLine 'read current line and assign to line string

        Do Until line Is Nothing

            buffer = buffer & line & vbCrLf
            line = objReader.ReadLine 'read next line and assign it to line string
        Loop
        objReader.Close()
        objReader.Dispose()

        Return buffer

    End Function

End Class
End Namespace
