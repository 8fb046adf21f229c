Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Module InfoDocenti

    ''' <summary>
    ''' A single TBL_DOCENTE instance shared by the whole application.
    ''' </summary>
    Public _CDocenti As New TBL_DOCENTE

End Module
