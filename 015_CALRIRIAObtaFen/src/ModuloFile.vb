' Paths under the startup folder to the general config XML, the updater and assistance
' executables, and two marker files in the ver subfolder for first install and the zonario
' transfer.
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.COSTANTI

Module ModuloFile

    Public SettaggiGenerali As String = Application.StartupPath & "\XmlFile\Config.Xml"

    Public Aggiornamento As String = Application.StartupPath & "\Aggiornamento2.exe"

    Public Assistenza_Calriria As String = Application.StartupPath & "\AssistenzaCalriria.exe"
    Public Assistenza_SE As String = Application.StartupPath & "\Supremo.exe"

    Public primaInstallazione As String = Application.StartupPath & "\ver\newinstall2023.srv"
    Public travasoZonario2022_2023 As String = Application.StartupPath & "\ver\travasoZonario2022_2023.srv"

End Module
