' One shared municipality table object, created on first use of the module.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Module InfoComuni

    Public _cComuni As New TBL_COMUNI
End Module
