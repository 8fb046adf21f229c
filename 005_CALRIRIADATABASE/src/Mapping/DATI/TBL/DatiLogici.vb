' Shared pass-through that hands a database name to the query layer's lookup and returns the
' string it gets back.
Imports CALRIRIA.DATABASE.Query.DATI.TBL

Namespace Mapping.DATI.TBL

Public Class DATILOGICI

    Public Shared Function GetnomeLogicoDB(ByVal inomeDb As String, ByRef iErr As String) As String
        Return CALRIRIA.DATABASE.Query.DATI.TBL.DatiLogici.GEtnomeLogicoDb(inomeDb, iErr)
    End Function


End Class

End Namespace
