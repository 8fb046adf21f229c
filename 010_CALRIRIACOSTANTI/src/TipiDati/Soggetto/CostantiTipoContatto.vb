Namespace TipiDati.Soggetto
''' <summary>
''' Tipi di Soggetti presenti nelle anagrafiche
''' </summary>
Public Class TipoSoggetto
    ''' <summary>
    ''' Values 0 to 9 are consecutive. TipoMaschera reuses the Utente, Cliente and Fornitore numbers
    ''' from here.
    ''' </summary>
    Public Const Utente = 0
    Public Const Cliente = 1
    Public Const Committente = 2
    Public Const Fornitore = 3
    Public Const Collaboratore = 4
    Public Const Contatto = 5
    Public Const Vettore = 6
    Public Const Agente = 7
    Public Const Docente = 8
    Public Const DocenteNote = 9

End Class

''' <summary>
''' Tipi di Maschera per anagrafiche, sono dettati dalla logica
''' adoperata nella costruzione delle stesse.
''' </summary>
Public Class TipoMaschera
    ''' <summary>
    ''' Values match TipoSoggetto (0, 1, 3). This class defines no mask for 2, Committente.
    ''' </summary>
    Public Const Utente = 0
    Public Const Cliente = 1
    Public Const Fornitore = 3
End Class

''' <summary>
''' Tipo Indirizzo presente in anagrafica: può essere residenza, sede legale, 
''' sede operativa, ecc...
''' </summary>
Public Class TipoIndirizzo
    ''' <summary>
    ''' Indirizzo di Residenza
    ''' </summary>
    Public Const IndirizzoResidenza = 0
    ''' <summary>
    ''' Indirizzo di Domiciolio
    ''' </summary>
    Public Const IndirizzoDomiciolio = 1
    ''' <summary>
    ''' Indirizzo di sede legale
    ''' </summary>
    Public Const IndirizzoSedeLegale = 2
    ''' <summary>
    ''' Indirizzo di sede operativa
    ''' </summary>
    Public Const IndirizzoSedeOperativa = 3
    ''' <summary>
    ''' Indirizzo Filiale 1
    ''' </summary>
    Public Const IndirizzoFiliale1 = 4
    ''' <summary>
    ''' Indirizzo Filiale 2
    ''' </summary>
    Public Const IndirizzoFiliale2 = 5
End Class
''' <summary>
''' Definisce un tipo di contatto.
''' </summary>
Public Class TipoContatto
    ''' <summary>
    ''' Numero che indica il contatto privato
    ''' </summary>
    Public Const Privato = 0
    ''' <summary>
    ''' Numero che indica il contatto dell'ufficio
    ''' </summary>
    Public Const Ufficio = 1
    ''' <summary>
    ''' Numero che indica il contatto della sede legale
    ''' </summary>
    Public Const SedeLegale = 2
    ''' <summary>
    ''' Numero che indica il contatto della sede operativa
    ''' </summary>
    Public Const SedeOperativa = 3
    ''' <summary>
    ''' Numero che indica il contatto della filiale
    ''' </summary>
    Public Const Filiale = 4

    ''' <summary>
    ''' Phone and email kinds continue from 5 after Filiale, so every contact kind has a distinct
    ''' number. Values 2 and 3 equal the sede legale and sede operativa numbers in TipoIndirizzo.
    ''' </summary>
    Public Const CellulareAziendale = 5
    Public Const CellularePrivato = 6
    Public Const EmailPrivata = 7
    Public Const EmailAziendale = 8

End Class
End Namespace
