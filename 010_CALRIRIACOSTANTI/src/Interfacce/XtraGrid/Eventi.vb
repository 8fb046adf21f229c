Namespace Interfacce.XtraGrid
Public Enum Eventi
    ''' <summary>
    ''' Si verifica quando viene selezionata
    ''' una riga.
    ''' </summary>
    RIGA_SELEZIONATA = 0
    ''' <summary>
    ''' Members from here on take 1 to 10 in declaration order.
    ''' </summary>
    RIGA_CHECKED
    DOPPIO_CLICK
    SELEZIONA_TUTTE_RIGHE
    DESELEZIONA_TUTTE_RIGHE
    CELLA_MODIFICATA
    RIGHE_CANCELLATE
    RIGHE_MODIFICATE
    SETVISIBLESTATUS_SELECTART
    SETVISIBLESTATUS_VALIDATE
    SETVISIBLEGRID
End Enum
End Namespace
