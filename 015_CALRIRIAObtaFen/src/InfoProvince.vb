' One shared province table object, created on first use of the module.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Module InfoProvince

    Public _cProvince As New TBL_Province

End Module
