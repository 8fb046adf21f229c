' One shared ministerial-subjects table object, created on first use of the module.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Module InfoMaterieMinisteriali

    Public _CMaterieMinisteriali As New TBL_MaterieMinisteriali

End Module
