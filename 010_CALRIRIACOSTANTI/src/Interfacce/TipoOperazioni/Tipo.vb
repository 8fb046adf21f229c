Namespace Interfacce.TipoOperazioni
''' <summary>
''' Specifica il tipo di Operazione
''' che stai eseguento su una tabella.
''' </summary>
Public Enum Tipo
    ''' <summary>
    ''' Values are explicit. The default 0 of an unset variable means LETTURA.
    ''' </summary>
    LETTURA = 0
    INSERIMENTO = 1
    MODIFICA = 2
    ANAGRAFICA
End Enum
End Namespace
