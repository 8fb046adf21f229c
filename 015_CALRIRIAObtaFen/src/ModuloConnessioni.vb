' Shared connection-string and server-instance objects from the XML configuration namespace,
' created once for the program.
Imports CALRIRIA.STRUTTURE.XmlConfig

Module ModuloConnessioni

    Public ConnectionToDB As New ConnectionString

    Public ServerInformation As New IstanzaServer

End Module
