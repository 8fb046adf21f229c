''' <summary>
''' Update server settings, shared by the whole application.
''' </summary>
Module CalririaFTP


    Public ServerFtp As String = "ftp.updates.example"


    Public UserFtp As String = "<FTP_USER>"
    Public PwdFtp As String = "<FTP_PASSWORD>"
    Public PortFtp As Integer = 21

    Public remoteUrlHttp As String = "http://www.updates.example/OBTAFEN/Ver.xml"
    Public Applicazione As String = "ObtaFen"
    Public Aggiornamento As String = "UpdateObtaFen.EXE"


End Module

Module OVHServer


    Public IndirizzoPing As String = "203.0.113.10"

    ''' <summary>
    ''' The instance is written as host\instance,port, the SQL Server form for a named instance on a
    ''' fixed port.
    ''' </summary>
    Public istanzaOVH As String = "203.0.113.10\SQL2008,15227"

    Public Connession As Boolean = True

End Module
