Namespace Interfacce.ToolBar
''' <summary>
''' Restituisce gli eventi per la toolbar a prescindere
''' dai comandi di gestione.
''' </summary>
Public Enum Eventi
    ''' <summary>
    ''' Implicit values run 0 to 23, so inserting a member mid-list shifts later numbers. SPECIALE1
    ''' is 16 here but 8 in GrigliaTemplate.Eventi.
    ''' </summary>
    RICHISTEACONTATORI = 0
    NUOVO
    MODIFICA
    ESPORTAEXCEL
    CANCELLA
    CHIUDI
    MINIMIZZA
    SALVAESCI
    SALVACONTINUA
    STAMPA
    PRIMO
    ULTIMO
    PROSSIMO
    PRECEDENTE
    ANNULLA
    MODIFICA_RIGHE_SELEZIONATE
    SPECIALE1
    PRENOTAZIONE_LIBRI
    AGGIORNA
    ESEGUI
    CERCA
    MOSTRA_SETTAGGI
    VIEW_PANELRIGHT_SHOW
    VIEW_PANELRIGHT_HIDE
End Enum
End Namespace
