Namespace TipiDati.TipoTabelle.Tabelle
''' <summary>
''' Costanti per MaterieMinisterili 
''' </summary>
Public Class Materie
    ''' <summary>
    ''' Materie Ministeriali
    ''' </summary>
    Public Const MaterieMinisterieli = "Tbl_MaterieMinisteriali"
    ''' <summary>
    ''' Materie dell'agenzia
    ''' </summary>
    Public Const MaterieAgenzia = "Materie"
    ''' <summary>
    ''' Materie del codiceISBN
    ''' </summary>
    Public Const DisciplineAie = "DisciplineAie"
End Class
''' <summary>
''' Costante per i nomi delle tabelle del mantenimento degli archivi base
''' </summary>
Public Class ArchiviBase
    ''' <summary>
    ''' Costante per il nome della tabella delle Agenzie
    ''' </summary>
    Public Const Agenzie = "TABELLE_AGENZIE"
    ''' <summary>
    ''' Costante per il nome della tabella dei Soci
    ''' </summary>
    Public Const Soci = "TABELLE_SOCI"
    ''' <summary>
    '''  Costante per il nome della tabella degli Editori
    ''' </summary>
    Public Const Editori = "TABELLE_EDITORI"
End Class
''' <summary>
''' Costante per la gestione delle Scuole.
''' </summary>
Public Class Scuole
    ''' <summary>
    ''' Contante per le sedi scolastiche
    ''' </summary>
    Public Const SediScolastiche = "SediScolastiche"
    ''' <summary>
    ''' Rappresenta il nome della tabella scuole da attacare
    ''' all'alias della presidenza
    ''' </summary>
    Public Const TabellaScuole = "Scuole"
    ''' <summary>
    ''' The member name and the value differ in spelling. The value is PresidenzeGerarchiche.
    ''' </summary>
    Public Const PresidenzeGerachiche = "PresidenzeGerarchiche"
End Class
''' <summary>
''' Costante per la gestione dei Soggetti.
''' </summary>
Public Class Soggetti

    ''' <summary>
    ''' Subject kinds are text tags with the TIPO_ prefix. CONTATTO_AZIENDALE holds the same text as
    ''' Contatti.CONTATTOAZIENDALE, so the two cannot be told apart by value.
    ''' </summary>
    Public Const ACCOUNT = "TIPO_ACCOUNT"
    Public Const CLIENTE = "TIPO_CLIENTE"
    Public Const FORNITORE = "TIPO_FORNITORE"
    Public Const AGENTE = "TIPO_AGENTE"
    Public Const AGENZIA = "TIPO_AGENZIA"
    Public Const VENDITORE = "TIPO_VENDITORE"
    Public Const COLLABORATORE = "TIPO_COLLABORATORE"
    Public Const CONTATTO_AZIENDALE = "TIPO_CONTATTOAZIENDALE"
End Class
''' <summary>
''' Costante per la gestione dei Soggetti.
''' </summary>
Public Class Contatti
    ''' <summary>
    ''' Contact tags share the TIPO_CONTATTO prefix. The business one equals
    ''' Soggetti.CONTATTO_AZIENDALE.
    ''' </summary>
    Public Const CONTATTOAZIENDALE = "TIPO_CONTATTOAZIENDALE"
    Public Const CONTATTOPRIVATO = "TIPO_CONTATTOPRIVATO"
    Public Const CONTATTOALTRO = "TIPO_CONTATTOALTRO"
End Class
''' <summary>
''' Costante per la tabella dei comuni
''' </summary>
Public Class Comune
    ''' <summary>
    ''' Uses the same TIPO_ prefix as the subject and contact tags.
    ''' </summary>
    Public Const COMUNE = "TIPO_COMUNE"
End Class

''' <summary>
''' Implementa le azioni che possono essere intraprese
''' sulla ToolBar di XtraGrid.
''' </summary>
Public Class AzioniToolBar
    ''' <summary>
    ''' Definisce l'azione per l'aggiornamento
    ''' delle sedi scolastiche.
    ''' </summary>
    Public Const SediScolastiche As String = "Frm_ArchiviBase_SediScolastiche"
End Class


End Namespace
