''' <summary>
''' Program-wide version text, its release-date text and a remote-connection test flag that starts
''' false.
''' </summary>
Module InfoUtente

    Public Version As String = "3.3.3.0"

    Public DataVersione As String = "03/04/2026"

    Public FlagConnessioneRemotaTest As Boolean = False

End Module
