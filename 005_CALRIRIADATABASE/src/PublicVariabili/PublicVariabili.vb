Namespace PublicVariabili
Module Connessione
    Public _StringheDiConnessione As STRUTTURE.XmlConfig.ConnectionString
End Module
Module Utente_Connesso
    ''' <summary>
    ''' Shared by the whole process; -1 marks no user identifier assigned.
    ''' </summary>
    Public IDUtente As Double = -1
    Public IDTerminale As String = ""
    Public Login As String = ""
    Public Nominativo As String = ""
End Module
Module SupportData
    Public ReplaceSource As String = "."
    Public ReplaceDest As String = ":"
End Module
End Namespace
