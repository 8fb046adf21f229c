Namespace Interfacce.GrigliaTemplate
''' <summary>
''' Restituisce gli eventi per la griglia
''' template.
''' </summary>
Public Enum Eventi
    ''' <summary>
    ''' Values run 0 to 10. ESPORTAEXCEL is 5 here but 3 in ToolBar.Eventi.
    ''' </summary>
    RICHISTEACONTATORI = 0
    NUOVARIGA
    MODIFICARIGA
    CANCELLARIGA
    DOPPIOCLICK
    ESPORTAEXCEL
    CAMBIASELEZIONERIGA
    ESCI
    SPECIALE1
    SPECIALE2
    SPECIALE3
End Enum
End Namespace
