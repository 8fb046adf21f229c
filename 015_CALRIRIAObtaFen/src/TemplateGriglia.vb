Namespace Global.CALRIRIA.COSTANTI.DATABASE.MAPPING

    ''' <summary>
    ''' The grid templates (rows of CNF_TemplateGriglia, by id) that the program's own grid lays
    ''' its tables out with. The code names no id but the school sites' 1, so the others follow it.
    ''' </summary>
    Public Class TemplateGriglia
        Public Enum IdTabella
            SEDI_SCOLASTICHE = 1
            OVH_TAVOLA_COMUNICAZIONI
            SEDI_CHIUSE_PRIMO_LIVELLO
            SEDI_SCOLASTICHE_SECONDO_LIVELLO
            MATERIE
            DOCENTI_SCUOLA
            TITOLI_SCUOLA_PRIMO_LIVELLO
            LIBRI
            EDITORI
            MOVIMENTI_MAGAZZINO
            CATEGORIE_ARTICOLI_MAGAZZINO
        End Enum
    End Class

End Namespace
