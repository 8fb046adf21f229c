Imports CALRIRIA.DATABASE.Mapping.DATI.CNF

Module InfoTemplateGriglia

    ''' <summary>
    ''' A single CNF_TemplateGriglia_Utenti instance shared by the whole application: the grid
    ''' layouts each user saved.
    ''' </summary>
    Public _cTemplateGrigliaUtenti As New CNF_TemplateGriglia_Utenti

End Module
