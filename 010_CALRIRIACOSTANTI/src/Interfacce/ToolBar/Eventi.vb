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
    Nuovo
    Modifica
    ESPORTAEXCEL
    Cancella
    chiudi
    MINIMIZZA
    SALVAESCI
    SALVACONTINUA
    Stampa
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
    Add
    Aggiungi
    CaricaDati
    Chiudi_Grid
    Edit
    EditDatiContratto
    EditMultipla
    Esci
    Ricarica
    Ricerca_Avanzata
    Salva
    Uscita
    ccEventoMenuContestuale_InserisciNuovaRiga
    ccEventoMenuContestuale_ModificaDatiContratto
    ccEventoMenuContestuale_ModificaRiga
    ccEventoMenuContestuale_ModificaRigheSelezionate
    ccEventoMenuContestuale_PrenotaDocente
    ' Names the main program's (ObtaFen) toolbars raise and its forms handle for the commands above.
    NuovoInserimento = Add
    Delete = Cancella
    Excel = ESPORTAEXCEL
    Close = chiudi
    exitbut_Click = Esci
    savebut_Click = Salva
    USCITA_TOOLBAR = Uscita
    Inapri = MINIMIZZA
    Minimize = MINIMIZZA
    MinimizzaTutto = MINIMIZZA
    Stampe = Stampa
    PRIMO_RECORD_TOOLBAR = PRIMO
    RECORD_PRECEDENTE_TOOLBAR = PRECEDENTE
    RECORD_SUCCESSIVO_TOOLBAR = PROSSIMO
    ULTIMO_RECORD_TOOLBAR = ULTIMO
    Prenota_Libri = PRENOTAZIONE_LIBRI
    ' Commands of its own: show/hide (TOGGLE), show all (Tutti).
    TOGGLE = ccEventoMenuContestuale_PrenotaDocente + 1
    Tutti
End Enum
End Namespace
