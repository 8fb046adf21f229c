Namespace Interfacce.Messaggio
''' <summary>
''' Definisce l'insieme dei tipi 
''' di Messsaggio che si possono visualizzare
''' all'utente.
''' </summary>
Public Enum Tipo
    ''' <summary>
    ''' Visualizza un messaggio con informazioni.
    ''' </summary>
    INFORMAZIONE = 0

    ''' <summary>
    ''' Visualizza un messaggio del tipo domanda: 
    ''' Vuoi eseguire il comando [TUO_COMANDO]?
    ''' Con tasto di conferma [SI/OK] e annulla [ANNULLA]
    ''' </summary>
    DOMANDA = 1

    ''' <summary>
    ''' Visualizza un messaggio del tipo domanda: 
    ''' TESTO Domanda
    ''' e due perante possibilita 
    ''' </summary>
    DOMANDA2

    ''' <summary>
    ''' Visualizza una finestra di errore
    ''' </summary>
    ERRORE

    ''' <summary>
    ''' Visualizza una finestra dove 
    ''' notifica che è andato a buon fine il comando eseguito.
    ''' </summary>
    OK

    ''' <summary>
    ''' Segnala un errore che potrebbe essere causa
    ''' di blocco del programma
    ''' </summary>
    ALLARME

    ''' <summary>Domanda con SI, NO e ANNULLA.</summary>
    Domanda3
    Avviso
    Successo
    Informazioni
    Attenzione
    checkBox
    ' A kind of the main program (ObtaFen) of its own, and its names for the kinds above.
    ConNotifica = checkBox + 1
    YESNO = DOMANDA
    INFO = INFORMAZIONE
    Normale = INFORMAZIONE
    Messaggio = INFORMAZIONE
    Question = DOMANDA
    SUCCESS = Successo
    Warning = Attenzione
    Avvertenza = Attenzione
End Enum
End Namespace
