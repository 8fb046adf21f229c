''' <summary>
''' Update server settings, shared by the whole application.
''' </summary>
Module CalririaFTP


    ''' <summary>
    ''' Setting ServerFtp (appSettings of the program's .config); a port may follow the host.
    ''' </summary>
    Public ServerFtp As String = If(System.Configuration.ConfigurationManager.AppSettings("ServerFtp"), "ftp.updates.example")


    ''' <summary>
    ''' Settings UserFtp and PwdFtp: the update server's account, replaceable without a rebuild.
    ''' </summary>
    Public UserFtp As String = If(System.Configuration.ConfigurationManager.AppSettings("UserFtp"), "<FTP_USER>")
    Public PwdFtp As String = If(System.Configuration.ConfigurationManager.AppSettings("PwdFtp"), "<FTP_PASSWORD>")
    Public PortFtp As Integer = 21

    ''' <summary>
    ''' Setting UrlVersione: the version file the splash compares with its own version.
    ''' </summary>
    Public remoteUrlHttp As String = If(System.Configuration.ConfigurationManager.AppSettings("UrlVersione"), "http://www.updates.example/OBTAFEN/Ver.xml")
    ''' <summary>
    ''' Setting UrlScript: the update server's folder of database scripts (file.Dat lists them).
    ''' </summary>
    Public remoteUrlScript As String = If(System.Configuration.ConfigurationManager.AppSettings("UrlScript"), "http://updates.example/OBTAFEN/")
    Public Applicazione As String = "ObtaFen"
    Public Aggiornamento As String = "UpdateObtaFen.EXE"


End Module

Module OVHServer


    ''' <summary>
    ''' Setting IndirizzoPingOVH: the host pinged to tell whether the remote server is reachable.
    ''' </summary>
    Public IndirizzoPing As String = If(System.Configuration.ConfigurationManager.AppSettings("IndirizzoPingOVH"), "203.0.113.10")

    ''' <summary>
    ''' The instance is written as host\instance,port, the SQL Server form for a named instance on a
    ''' fixed port; it is the data library's remote server (setting ServerOVH).
    ''' </summary>
    Public istanzaOVH As String = CALRIRIA.DATABASE.Query.Application.Dbbind.ServerOVH

    Public Connession As Boolean = True

    ''' <summary>
    ''' True when IndirizzoPing answers; a ping that throws (no network, host not resolved) counts
    ''' as no answer.
    ''' </summary>
    Public Function Raggiungibile() As Boolean
        Try
            Return My.Computer.Network.Ping(IndirizzoPing)
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
