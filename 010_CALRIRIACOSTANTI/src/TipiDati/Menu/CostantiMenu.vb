Namespace TipiDati.Menu
''' <summary>
''' Costante per il menu principale, voce ArchivaBase
''' </summary>
Public Class ArchivioBase
    ''' <summary>
    ''' Child entries are the parent code, a dot and a number: Editori is A.3 under A.
    ''' </summary>
    Public Const Archivio_Base = "A"
    Public Const Agenzie = "A.1"
    Public Const Soci = "A.2"
    Public Const Editori = "A.3"
    Public Const Docenti = "A.4"
    Public Const Sedi_Scolastiche = "A.5"
    Public Const Libri_di_Testo = "A.6"
    Public Const Anagrafica_Sub_Agenti = "A.7"
End Class
''' <summary>
''' Costante per il menu principale, voce Prenotazioni ed Ordini
''' </summary>
Public Class Prenotazioni
    Public Const Prenotazionie_Ed_Ordini = "P"
    Public Const Prenotazioni_Libri = "P.1"
    Public Const Ordini = "P.2"

End Class
''' <summary>
''' Costante per il menu principale, voce Stampe
''' </summary>
Public Class Stampe
    Public Const Menu_Stampe = "S"
    Public Const Fogli_Scuola = "S.1"
    Public Const Scuole_Pervenute = "S.2"
    Public Const Statistiche_Adizionali = "S.3"
    Public Const TRIENNI_Scuole_Medie = "S.4"
End Class

''' <summary>
''' Costanti per il menu principale, voce Strumenti
''' </summary>
Public Class Strumenti
    ''' <summary>
    ''' Under W only W.4 is defined here, so the numbering of entries need not be contiguous.
    ''' </summary>
    Public Const Menu_Strumenti = "W"
    Public Const Strumenti_SincroDocenti = "W.4"
End Class
End Namespace
