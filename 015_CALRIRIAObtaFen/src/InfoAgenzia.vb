' Shared zonario table objects for the current year and the next one. The zonario form writes
' through _cZonaAgenti.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Module InfoAgenzia

    Public _cZonaAgenti As New TBL_ZonaAgenti
    Public _cZonaAgentiSUCC As New TBL_ZonaAgenti_AnnoNuovo

End Module
