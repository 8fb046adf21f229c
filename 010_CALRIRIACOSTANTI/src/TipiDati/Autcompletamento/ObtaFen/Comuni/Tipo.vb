Namespace TipiDati.Autcompletamento.ObtaFen.Comuni
''' <summary>
''' Specifica il tipo di autocompletamento 
''' da eseguire il ObtaFen per
''' la gestione dell'archivio Comuni
''' </summary>
Public Enum Tipo
    ''' <summary>
    ''' Values are explicit 0 and 1. CODICE is also the default of an unset Tipo.
    ''' </summary>
    CODICE = 0
    DESCRIZIONE = 1
End Enum
End Namespace
