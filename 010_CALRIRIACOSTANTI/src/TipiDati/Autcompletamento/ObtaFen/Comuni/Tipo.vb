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
    ' Names of the main program: the code, the name, and all of the suggestions (any other value
    ' leaves the text box's suggestions as they are).
    Id = CODICE
    Denominazione = DESCRIZIONE
    Tutti = 2
End Enum
End Namespace
