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
    ' Names of the main program (ObtaFen). Its grid raises these for the events above:
    Nuovo = NUOVARIGA
    Modifica = MODIFICARIGA
    Cancella = CANCELLARIGA
    DoubleClick = DOPPIOCLICK
    DblClick = DOPPIOCLICK
    CellDoubleClick = DOPPIOCLICK
    SelectionChanged = CAMBIASELEZIONERIGA
    Change = CAMBIASELEZIONERIGA
    SganciaMappaAdozione = SPECIALE1
    InviaOnLine = SPECIALE2
    ' its search control raises Salva when a choice is confirmed and Chiudi when it is left; the
    ' forms that hold it name the two as follows:
    Salva = 11
    CambiaAtto = Salva
    Enter = Salva
    OkRicerca = Salva
    Selected = Salva
    Selezionato = Salva
    CONFERMA = Salva
    Insert = Salva
    OnSendTextendValue = Salva
    ParametriRicercaSelezionati = Salva
    Conferma_Ricerca_Esterna = Salva
    Chiudi = ESCI
    [Exit] = ESCI
    Cancel = ESCI
    CancelAction = ESCI
    CHIUSURA = ESCI
    CloseForm = ESCI
    ChiudiControllo = ESCI
    RequestCloseRicerca = ESCI
    OnCloseGrid = ESCI
    Cancel_Ricerca_Esterna = ESCI
    ' and the grid's own: data loaded.
    Carica = 12
End Enum
End Namespace
