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
    ArchivioLibri
    AZIENDELICENZATARIE
    AZIENDELICENZATARIE_SOCI
    CATEGORIE_ARTICOLI_MAGAZZINO
    ClasseScuola
    ClassiGiusto
    Cliente
    CNF_TabelleBase
    COMUNI
    CONSEGNE
    DataProtocollo
    DATE_PROTOCOLLI
    DESTINATARIO
    Disciplina
    DisciplinaAIE
    Discipline
    DOCENTI_SCUOLA
    DocumentiEstrattiScolastici
    Editore
    EDITORE_BY_AGENTE
    EditoreRicerca
    EditoreSub_Ricerca
    Elenco_Per_CodiceIsbn_X_AgenziaProvincia
    GCP_GIRI
    GCP_SPEDIZIONI_STATO
    GestioneDaMenu
    GruppoEditoriale
    GruppoInsegnamento
    GruppoMaterie
    IsbnX_Presidenza
    Istituti
    ' The school picker's name for it (the teachers' form opens the picker with Istituti, and its
    ' school code's search button with DiagnosiCertificazioni).
    Istituto = Istituti
    DiagnosiCertificazioni = Istituti
    LIBRO
    LISTINO_PREZZI_ADOZIONI_INFANZIA
    LISTINO_PREZZI_FINANZIAMENTI
    MATERIE
    Modifica
    MOVIMENTI_MAGAZZINO
    NON_DEFINITO
    OVH_TAVOLA_COMUNICAZIONI
    PianoContiFinanziario
    PlessiRicerca
    Protocollo
    Provincia
    ProvinciaSezMag
    ProvinciaSub_Ricerca
    QUERY_SelezioneScuola
    QueryListino_ISBN
    Scuole
    SCUOLE_USCITE
    ScuoleDocenti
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
    SubAgenteTraslochi_Ricerca
    SubAgentiConZonario
    Tipo
    TipoScuola
    TipoScuolaAIE
    TITOLI_SCUOLA_PRIMO_LIVELLO
    ISBN
    Nessuno = NESSUNA
    ' The grid's "no interface yet" (UcGriglia sets it when made and loads nothing for 0).
    NONE = NESSUNA
    ' The names a school's form gives its grid of teachers and of plessi (the grid's own are above).
    Docenti = DOCENTI_SCUOLA
    Plessi = TITOLI_SCUOLA_PRIMO_LIVELLO
    ' The sub-agents' search (its layout in ucRicerche is SubAgente; forms open it as SubAgenti).
    SubAgente = SUBAGENTI
    ' The names the sub-agents' commission panel gives the searches it opens, their confirmations
    ' and its filter lists (one name for each of the three), and those of the warehouse forms.
    SubAgenzie = SubAgente
    Filtra_per_SubAgenti = SubAgente
    Sec_Provvigioni = SubAgente
    Sec_Sub_Info = SubAgenteTraslochi_Ricerca
    Ricerca_Cap = SubAgenteTraslochi_Ricerca
    FiltraDisciplineByEditoreChiuso = Discipline
    Sec_Sub_Pannello_discipline = Discipline
    Sec_Sub_Pannello_Province = PROVINCE
    Filtra_per_ProvinceFiltratePerAgenzia = PROVINCE
    EditoriPerAgenzia = EDITORI
    Filtra_per_EditoreAgenzie = EDITORI
    Sec_Sub_Pannello_Editori = EDITORI
    TipoScuolaPerAgenzia = TipoScuola
    Filtra_per_DescrizioneZonario = TipoScuola
    Sec_Sub_Pannello_TipoScuola = TipoScuola
    CodiciISBNPerAgenzia = ISBN
    Filtra_per_IsbnAgenzieProvince = ISBN
    Sec_Sub_Pannello_Isbn = ISBN
    MAG_MOVIMENTI = MOVIMENTI_MAGAZZINO
    ARCHIVIO_CATEGORIE = CATEGORIE_ARTICOLI_MAGAZZINO
End Enum
End Namespace
