Namespace Interfacce
''' <summary>
''' Tipo di anagrafica cercata o mostrata.
''' </summary>
Public Enum TipoAnagrafica
    Docenti = 0
End Enum
End Namespace
