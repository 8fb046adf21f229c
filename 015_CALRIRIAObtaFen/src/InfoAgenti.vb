Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Module InfoAgenti

    ''' <summary>
    ''' The sub-agents' register and their commission parameters, one shared instance each.
    ''' </summary>
    Public _cAnagraficaSubAgenti As New TBL_ANAGRAFICA_SUBAGENTE
    Public _cParametriProvvigioni As New TBL_Parametri_Provvigioni

End Module
