''' <summary>
''' Folders under the startup folder for schemas, XML, reports, temporary files, backups and grid
''' layouts. Temp, backup and the application folder end in a backslash so file names can be
''' appended directly, while XSD, XML and REPORT need one added. The grid value is a prefix ending
''' in an underscore, not a folder.
''' </summary>
Module ModuloDirectory


    Public XSDDirectory As String = Application.StartupPath & "\XSD"
    Public XMLDirectory As String = Application.StartupPath & "\XML"
    Public ReportDirectory As String = Application.StartupPath & "\REPORT"
    Public ApplicationDirectory As String = Application.StartupPath & "\"

    Public PathFileTemp As String = Application.StartupPath.ToString().Trim & "\tmpProj\"
    Public BackupDirectory As String = Application.StartupPath.ToString().Trim & "\BackupDB\"
    Public XMLGridDirectory As String = Application.StartupPath & "\XMLFILE\Grid_"
    ''' <summary>
    ''' Setting PathDirAdozioniWeb: the web folder the adoption files are downloaded from.
    ''' </summary>
    Public PathDirAdozioniWeb As String = If(System.Configuration.ConfigurationManager.AppSettings("PathDirAdozioniWeb"), "http://203.0.113.10:8021/ExpAdozioni/")
End Module
