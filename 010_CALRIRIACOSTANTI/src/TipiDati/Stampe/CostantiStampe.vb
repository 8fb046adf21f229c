' String keys for print and statistics options, grouped by class: the order print scope, the
' adoption statistics report type, the adoption subgroup, the grid loading mode and the sub-agent
' report layouts. Most values repeat their member name, but several do not, so any code that
' matches on text must use the value written here.
Namespace TipiDati.Stampe
Public Class Ordini
    Public Const SOLO_DISTRIBUTORE_SELEZIONATO As String = "SOLO_DISTRIBUTORE_SELEZIONATO"
    Public Const TUTTI_DISTRIBUTORI As String = "TUTTI_DISTRIBUTORI"
    Public Const RIEPILOGO As String = "RIEPILOGO"
End Class
End Namespace

Namespace TipiDati.Stampe
''' <summary>
''' The first two values start with MOD_, the next four with GRUPPO_, and TOTALI_SCUOLE with
''' neither.
''' </summary>
Public Class StatisticheAdozionali_tipoStampa
    ''' <summary>
    ''' Identifica il report di una stampa non relazionale
    ''' </summary>
    Public Const TIPO_STAMPA_MANDATI As String = "MOD_MANDATI"
    Public Const TIPO_STAMPA_CONCORRENZA As String = "MOD_CONCORRENZA"
    ''' <summary>
    ''' Identifica il report di una stampa relazionale
    ''' </summary>
    Public Const EDITORE As String = "GRUPPO_EDITORE"
    Public Const SCUOLEVALORIZZATE As String = "GRUPPO_SCUOLA_VALORIZZATA"
    Public Const SCUOLEVALORIZZATE_COMPATTA As String = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"
    Public Const EDITORE_TOTALI As String = "GRUPPO_EDITORE_TOTALI"
    Public Const TOTALI_SCUOLE As String = "TOTALI_SCUOLE"

End Class
''' <summary>
''' Every value is its member name with SUBGRUPPO_ in front, so TUTTI holds "SUBGRUPPO_TUTTI".
''' </summary>
Public Class StatisticheAdozionali_tipoAdozioni
    Public Const TUTTI As String = "SUBGRUPPO_TUTTI"
    Public Const NON_IN_POSSESSO As String = "SUBGRUPPO_NON_IN_POSSESSO"
    Public Const INIZIO_CICLO As String = "SUBGRUPPO_INIZIO_CICLO"
    Public Const NUOVA_ADOZIONE As String = "SUBGRUPPO_NUOVA_ADOZIONE"
End Class
Public Class StatisticheAdozionali_TipoCaricamentoGriglia
    ''' <summary>
    ''' Members ending in _NEW drop that suffix in their value, except the X_GRUPPO member, whose
    ''' value keeps it.
    ''' </summary>
    Public Const CaricamentoGriglia_MieAdozioni_VIEWEDITORE_NEW As String = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"
    Public Const CaricamentoGriglia_MieAdozioni_VIEWAGENZIA_NEW As String = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA"
    ''' <summary>
    ''' Conconcorrenza in the member names is CONCORRENZA in the values.
    ''' </summary>
    Public Const CaricamentoGriglia_Conconcorrenza_VIEWEDITORE_NEW As String = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE"
    Public Const CaricamentoGriglia_Conconcorrenza_VIEWAGENZIA_NEW As String = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWAGENZIA"
    Public Const CaricamentoGriglia_Conconcorrenza_VIEWEDITORE_X_GRUPPO_NEW As String = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW"
    Public Const CaricamentoGriglia_AdozioniPerDisplina As String = "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"
    Public Const CaricamentoGriglia_MieAdozioni As String = "CARICAMENTOGRIGLIA_MIEADOZIONI"
    Public Const CaricamentoGriglia_Conconcorrenza As String = "CARICAMENTOGRIGLIA_CONCORRENZA"
End Class
Public Class SubAgente
    ''' <summary>
    ''' TOTALI_SCUOLA here is a different string from TOTALI_SCUOLE in
    ''' StatisticheAdozionali_tipoStampa.
    ''' </summary>
    Public Const TOTALI_SCUOLA As String = "TOTALI_SCUOLA"
    Public Const INIZIO_CICLO_CONDETTAGLIO_EDITORE As String = "INIZIO_CICLO_CONDETTAGLIO_EDITORE"
    Public Const INIZIO_CICLO_SENZANDETTAGLIO_EDITORE As String = "INIZIO_CICLO_SENZANDETTAGLIO_EDITORE"
    Public Const INIZIO_CICLO_CONDETTAGLIO_EDITORE_CON_SALTOPAGINA As String = "INIZIO_CICLO_CONDETTAGLIO_EDITORE_CON_SALTOPAGINA"
    ''' <summary>
    ''' The value has an underscore between EDITORE and CON that the member name does not.
    ''' </summary>
    Public Const INIZIO_CICLO_SENZANDETTAGLIO_EDITORECON_SALTOPAGINA As String = "INIZIO_CICLO_SENZANDETTAGLIO_EDITORE_CON_SALTOPAGINA"
End Class

End Namespace
