Namespace Interfacce.TipoTabelle
''' <summary>
''' Specifica la gestione che richiama una GridView.
''' </summary>
Public Enum Gestione
    ''' <summary>
    ''' 0 is the default of an unset Gestione. Members after it are numbered implicitly, so
    ''' inserting one shifts every later value; for example, SEDI_SCOLASTICHE is 18.
    ''' </summary>
    NESSUNA = 0
    CODISBN_PROVINCE
    DOCENTI_SEDISCOLASTICHE
    MATERIE_MINISTERIALI_RICERCHE
    DISCIPLINE_AIE
    DISCIPLINE_ADOZIONALI
    PLESSI_FIGLI_SEDISCOLASTICHE
    PROVINCE
    AGENZIA_PROVINCE
    AGENZIA_PROVINCE_DISTINCT
    EDITORI
    EDITORI_RICERCHE
    EDITORI_PROVINCE
    GRUPPO_EDITORI_RICERCHE
    MAGAZZINO_MOVIMENTI
    MAGAZZINO_CATEGORIE_ARTICOLI
    MAPPASCUOLE_DATEPROTOCOLLO
    REGIONE
    SEDI_SCOLASTICHE
    SEDI_SCOLASTICHE_RICERCHE
    PRESIDENZE_RICERCHE
    LIBRI
    SUBAGENTI
    SUBAGENTI_DUPLICA
    TIPISCUOLA
    TIPISCUOLA_AGENZIA
    REMOTE_AGENZIA_ALNEREL
    REMOTE_EDITORI_ALNEREL
    REMOTE_SOCIAGENZIA_ELENCO
    ' The gestioni of the main program (ObtaFen), after the ones above so their values stay.
    ADOTTANTI
    Adozioni
    Agente
    AGENTI
    AgenziaAlnerel
    Agenzie
    Anagrafica_Agente
    Anagrafica_Fornitori
    Anagrafica_Vettore
    AnagraficaAgenzie
    AnagraficaEditori
    ArchiviBase_SediScolastiche
    ARCHIVIO_CATEGORIE
    ArchivioLibri
    AZIENDELICENZATARIE
    AZIENDELICENZATARIE_SOCI
    CATEGORIE_ARTICOLI_MAGAZZINO
    ClasseScuola
    ClassiGiusto
    Cliente
    CNF_TabelleBase
    CodiciISBNPerAgenzia
    COMUNI
    CONSEGNE
    DataProtocollo
    DATE_PROTOCOLLI
    DESTINATARIO
    DiagnosiCertificazioni
    Disciplina
    DisciplinaAIE
    Discipline
    Docenti
    DOCENTI_SCUOLA
    DocumentiEstrattiScolastici
    Editore
    EDITORE_BY_AGENTE
    EditoreRicerca
    EditoreSub_Ricerca
    EditoriPerAgenzia
    Elenco_Per_CodiceIsbn_X_AgenziaProvincia
    Filtra_per_DescrizioneZonario
    Filtra_per_EditoreAgenzie
    Filtra_per_IsbnAgenzieProvince
    Filtra_per_ProvinceFiltratePerAgenzia
    Filtra_per_SubAgenti
    FiltraDisciplineByEditoreChiuso
    GCP_GIRI
    GCP_SPEDIZIONI_STATO
    GestioneDaMenu
    GruppoEditoriale
    GruppoInsegnamento
    GruppoMaterie
    IsbnX_Presidenza
    Istituti
    Istituto
    LIBRO
    LISTINO_PREZZI_ADOZIONI_INFANZIA
    LISTINO_PREZZI_FINANZIAMENTI
    MAG_MOVIMENTI
    MATERIE
    Modifica
    MOVIMENTI_MAGAZZINO
    NON_DEFINITO
    NONE
    OVH_TAVOLA_COMUNICAZIONI
    PianoContiFinanziario
    Plessi
    PlessiRicerca
    Protocollo
    Provincia
    ProvinciaSezMag
    ProvinciaSub_Ricerca
    QUERY_SelezioneScuola
    QueryListino_ISBN
    Ricerca_Cap
    Scuole
    SCUOLE_USCITE
    ScuoleDocenti
    Sec_Provvigioni
    Sec_Sub_Info
    Sec_Sub_Pannello_discipline
    Sec_Sub_Pannello_Editori
    Sec_Sub_Pannello_Isbn
    Sec_Sub_Pannello_Province
    Sec_Sub_Pannello_TipoScuola
    SedeScolastica
    SEDI_CHIUSE_PRIMO_LIVELLO
    SEDI_SCOLASTICHE_SCUOLE
    SEDI_SCOLASTICHE_SECONDO_LIVELLO
    SediScolastiche
    SociElenco
    SODOGGETTARTICOLI
    SODOGGETTARTICOLI_LIBRI
    SodoggettArticoli_Presidenza
    SodoggettArticoli_SubAgente
    SubAgente
    SubAgenteTraslochi_Ricerca
    SubAgentiConZonario
    SubAgenzie
    Tipo
    TipoScuola
    TipoScuolaAIE
    TipoScuolaPerAgenzia
    TITOLI_SCUOLA_PRIMO_LIVELLO
    ISBN
    Nessuno = NESSUNA
End Enum
End Namespace
