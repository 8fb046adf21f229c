' Kinds of timetable legend as string constants. Each value is spelled exactly like its member
' name, so MENSA holds "MENSA", and only LEZIONE carries a note tying it to the timetable table.
Namespace TipiDati.LeggendeOrario
Public Class Descrizione
    ''' <summary>
    ''' Coincide con IdLeggendeOrario su tabella degli ORARI.
    ''' </summary>
    Public Const LEZIONE = "LEZIONE"
    Public Const ALTRO = "ALTRO"
    Public Const BIBLIOTECA = "BIBLIOTECA"
    Public Const DISPOSIZIONE = "DISPOSIZIONE"
    Public Const LIBERO = "LIBERO"
    Public Const LABORATORIO = "LABORATORIO"
    Public Const MENSA = "MENSA"
    Public Const RICEVIMENTO = "RICEVIMENTO"
    Public Const SUPPLENZA = "SUPPLENZA"
End Class
End Namespace
