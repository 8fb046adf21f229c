' One shared adoption table object and one substitution-report table object for the whole program.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Module InfoAdozioni

    Public _cAdozioni As New TBL_ADOZIONI
    Public _cAdozioni_Sostituzione As New TBL_Report_A_SOSTITUZIONE

End Module
