Namespace Interfacce.Magazzino
''' <summary>
''' Explicit values keep the numbers stable even if members are reordered.
''' </summary>
Public Enum TipoOperazione
    ''' <summary>
    ''' Tipo di operazione di carico
    ''' </summary>
    CARICO = 0
    ''' <summary>
    ''' Tipo di operazione di scarico
    ''' </summary>
    SCARICO = 1
    ''' <summary>
    ''' Annula l'operazione di carico o di scarico corrente
    ''' </summary>
    ANNULLA = 2
    ''' <summary>
    ''' Inventory movement (the warehouse movements form of the main program).
    ''' </summary>
    Inventario = 3
End Enum
End Namespace
