Namespace Interfacce.XtraGrid.TipoMaschera
Public Enum Gestione
    ''' <summary>
    ''' 0 is the default of an unset Gestione. SEDI_SCOLASTICHE_RICERCHE is 16 here but 19 in
    ''' TipoTabelle.Gestione.
    ''' </summary>
    NESSUNA = 0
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
End Enum
End Namespace
