Namespace Interfacce.XtraGrid.TipoMaschera
Public Enum Gestione
    ''' <summary>
    ''' 0 is the default of an unset Gestione. SEDI_SCOLASTICHE_RICERCHE is 16 here but 19 in
    ''' TipoTabelle.Gestione.
    ''' </summary>
    NESSUNA = 0
    ''' <summary>
    ''' Members without an explicit value take the previous member's value plus one, so this is 1,
    ''' and inserting a member anywhere above nd shifts every later implicit value.
    ''' </summary>
    ARCHIVIO_AGENZIE_ALNEREL
    ARCHIVIO_EDITORI
    ARCHIVIO_SOCI
    ARCHIVIO_LIBRI
    'Documento
    ADOZIONI_VISULIZZA
    ADOZIONI_LIBRI
    'Anagrafica
    DOCENTI
    DOCENTI_NOTE
    'Editoria
    PREVENTIVI_LISTA
    PREVENTIVI_LISTA_RIGHE
    PREVENTIVI_ADD
    ORDINI_LISTA
    ORDINI_LISTA_DISTRIB
    ORDINI_LISTA_DISTRIB_RIGHE
    ORDINI_ADD
    'Subagenti
    SEDI_SCOLASTICHE_RICERCHE
    SUB_AGENTI
    SUB_AGENTI_ZONARIO
    SUB_AGENTI_ZONARIO_DAASSEGNARE
    ' Stampe MAMM
    STAMPE_MAMM
    ASYNC_ALNEREL_COLLETTORI
    ASYNC_CardFidelity_PreRegistrati
    ASYNC_CardFidelity_Punti
    ASYNC_VERIFICA_SALDOCONSORZIO
    AddRemove
    AsyncGetAgenziaEsenzioniAlnerel
    AsyncGetDocenti
    AsyncGetDocentiNote
    AsyncGetEditori
    AsyncGetPrenotazioneTesta
    AsyncGetRiaperturaVolumi
    AsyncGetSoci
    AsyncGetTestaRicercaVolumi
    AsyncGetTestaria
    AsyncGetTitoli
    Gestione_Window
    Gestione_WindowVertical
    IAdozioniLibri
    IAgenzieAlnerel
    IArchivioEditori
    IArchivioLibri
    IArchivioSoci
    IDocenti
    IDocenti_Note
    IOrdini_Distrib
    IOrdini_Distrib_Righe
    IPrenotazioni
    IPrenotazioni_Righe_From_Testa
    IPrenotazioni_Testa
    ISediScolastiche_Ricerca
    IStampeMAMM
    ISubAgenti
    ISubAgenti_Zonario
    ISubAgenti_Zonario_DaAssegnare
    Inserimento
    Maschera_WindowChild_Orizzontale
    NonDefinito
    SOLO_VISUALIZZAZIONE
    Scuole
    ''' <summary>
    ''' Selezione is an alias with Scuole's value, 59, so the two compare equal and one Select Case
    ''' branch cannot tell them apart.
    ''' </summary>
    Selezione = Scuole
    ''' <summary>
    ''' Counting resumes from the alias, so this is 60, distinct from ISubAgenti at 52.
    ''' </summary>
    SubAgenti
    VisualizzaAdozioniClosed
    asyncAgentiConteggi
    asyncAgentiPagato
    asyncAgentiVenditaLibri
    indefinito
    nd
    ' Names of the main program (ObtaFen): the grid's masks under its names, and its own.
    Agenzie = IAgenzieAlnerel
    Editori = IArchivioEditori
    Soci = IArchivioSoci
    ArchivioLibri = IArchivioLibri
    ANAGRAFICA_DOCENTI = IDocenti
    MappaScuola = ISubAgenti_Zonario
    DaAssociareScuolaInizioCiclo = ISubAgenti_Zonario_DaAssegnare
    Stampe = IStampeMAMM
    ''' <summary>
    ''' Chained from nd (66), these are 67 and 68 and move with nd when members are added above it.
    ''' </summary>
    Ricerca_Generico = nd + 1
    SediAgenzie = Ricerca_Generico + 1
End Enum
End Namespace
