''' <summary>
''' How the agency assigns its sub-agents (AgenziaLicenzataria.GestioneAgenti): by school alone
''' (Aziendale, 0) or by school and publisher (1).
''' </summary>
Public Enum enumGestioneAgenti
    Aziendale = 0
    PerEditore = 1
End Enum
