Imports System.IO
Imports System.Net

Namespace Utility.FTP
''' <summary>
''' Client of the update server's FTP site, on FtpWebRequest. The host may carry a port
''' ("host:2121"); remote paths are taken from the site's root ("/dir/file").
''' </summary>
Public Class FTPclient
    Private ReadOnly _Hostname As String
    Private ReadOnly _Username As String
    Private ReadOnly _Password As String

    Public Sub New(ByVal Hostname As String, ByVal Username As String, ByVal Password As String)
        _Hostname = Hostname
        _Username = Username
        _Password = Password
    End Sub

    ''' <summary>
    ''' Copies the remote file into localFilename in binary mode. An existing local file is kept,
    ''' and False returned, unless PermitOverwrite; a failed transfer returns False and leaves the
    ''' local file as it was.
    ''' </summary>
    Public Function Download(ByVal sourceFilename As String, ByVal localFilename As String, ByVal PermitOverwrite As Boolean) As Boolean
        If System.IO.File.Exists(localFilename) AndAlso Not PermitOverwrite Then Return False
        Dim URI As String = "ftp://" & _Hostname & If(sourceFilename.StartsWith("/"), "", "/") & sourceFilename
        Dim tempFile As String = localFilename & ".tmp"
        Try
            Dim ftp As FtpWebRequest = CType(WebRequest.Create(URI), FtpWebRequest)
            ftp.Credentials = New NetworkCredential(_Username, _Password)
            ftp.Method = WebRequestMethods.Ftp.DownloadFile
            ftp.UseBinary = True
            ftp.KeepAlive = False
            Using response As FtpWebResponse = CType(ftp.GetResponse(), FtpWebResponse)
                Using remote As Stream = response.GetResponseStream()
                    Using local As New FileStream(tempFile, FileMode.Create, FileAccess.Write)
                        remote.CopyTo(local)
                    End Using
                End Using
            End Using
            If System.IO.File.Exists(localFilename) Then System.IO.File.Delete(localFilename)
            System.IO.File.Move(tempFile, localFilename)
            Return True
        Catch ex As WebException
            If System.IO.File.Exists(tempFile) Then System.IO.File.Delete(tempFile)
            Return False
        Catch ex As IOException
            If System.IO.File.Exists(tempFile) Then System.IO.File.Delete(tempFile)
            Return False
        End Try
    End Function
End Class
End Namespace
