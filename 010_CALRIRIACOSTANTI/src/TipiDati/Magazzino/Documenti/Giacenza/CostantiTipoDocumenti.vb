Namespace TipiDati.Magazzino.Documenti.Giacenza
''' <summary>
''' Codici and Descrizione pair by member name: Carico_Giacenza has code GIAC and label Carico
''' Giacenza.
''' </summary>
Public Class Codici
    ''' <summary>
    ''' Documento di Carico Giacenza
    ''' </summary>
    Public Const Carico_Giacenza = "GIAC"
End Class
Public Class Descrizione
    ''' <summary>
    ''' Documento di Carico Giacenza
    ''' </summary>
    Public Const Carico_Giacenza = "Carico Giacenza"
End Class
End Namespace
