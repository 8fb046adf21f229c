Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Module InfoTipoScuola

    ''' <summary>
    ''' A single TBL_TipiScuola instance shared by the whole application.
    ''' </summary>
    Public _cTipoScuola As New TBL_TipiScuola

End Module
