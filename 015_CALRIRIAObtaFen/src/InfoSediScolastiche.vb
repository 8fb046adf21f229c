Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Module InfoSediScolastiche

    ''' <summary>
    ''' A single TBL_SediScolastiche instance shared by the whole application.
    ''' </summary>
    Public _cSediScolastiche As New TBL_SediScolastiche

End Module
