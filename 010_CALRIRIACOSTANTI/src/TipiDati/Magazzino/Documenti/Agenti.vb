Namespace TipiDati.Magazzino.Documenti
''' <summary>
''' The two codes share the prefix DDTP and differ only in the last letter.
''' </summary>
Public Class Agenti
    ''' <summary>
    ''' Documento di Carico per Subagente
    ''' </summary>
    Public Const DocumentoCarico = "DDTPS"
    ''' <summary>
    ''' Documento di Scarico per ReCall
    ''' </summary>
    Public Const DocumentoScarico = "DDTPC"

End Class
End Namespace
