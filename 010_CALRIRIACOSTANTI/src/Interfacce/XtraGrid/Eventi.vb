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
    CellClick
    CellDoubleclick
    RigaSelezionataDifferente = CellClick
    ccEventoDoppioClick
    ccEventoFocusSuRigaGrigliaCambiato
    ccEventoRichiestaSalva
    ccEventoSelezioneRigheCambiata
    CambioSelezioneGriglia
    Cell_Value_Changed
    ' Names of the main program (ObtaFen) for the events the grid raises.
    OnCambioRiga = ccEventoFocusSuRigaGrigliaCambiato
    OnDoubleClick = ccEventoDoppioClick
    DoppioClickRiga = ccEventoDoppioClick
    XtraGridDoppioClick = ccEventoDoppioClick
End Enum
End Namespace
