''' <summary>
''' Module-level values shared across the program: the startup folder with a trailing backslash
''' (FrmDownload downloads into it), a temp subfolder path, FTP server settings, an application name
''' and a local file name.
''' </summary>
Module PublicVar
    Public VarsettingsApplicazione As String = Application.StartupPath.ToString.Trim & "\"
    Public VarSettingsPathFileTemp As String = Application.StartupPath.ToString.Trim & "\tmpProj\"
End Module

Module PublicFtpServer
    Public ServerFtp As String = ("ftp.updates.example")
    Public UserFtp As String = ("<FTP_USER>")
    Public PwdFtp As String = ("<FTP_PASSWORD>")
    Public PortFtp As Integer = 21
    Public Applicazione As String = "Obtafen"
    Public FileLocale As String = "ver.xml"
End Module
