' Database table names listed as needing decoding. Soggetto and Automezzi hold values that differ
' from their member names.
Namespace TipiDati.TipoTabelle
''' <summary>
''' Tabelle che devono essere decodificate
''' </summary>
Public Class Decodifica
    Public Const Soggetto = "TBL_SOGGETTI"
    Public Const Automezzi = "TBL_AUTOMEZZI"
    Public Const TBL_ORDINE = "TBL_ORDINE"
    Public Const TBL_ORDINE_RIGHE = "TBL_ORDINE_RIGHE"
    Public Const TBL_CASSAGIORNALIERA = "TBL_CASSAGIORNALIERA"

End Class

End Namespace
