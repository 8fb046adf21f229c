Namespace TipiDati.Magazzino
''' <summary>
''' Tipi di Magazzini
''' </summary>
Public Class TipoMagazzino
    ''' <summary>
    ''' Numeric warehouse kinds. Base is 0, which is also the default of an unset Integer.
    ''' </summary>
    Public Const Base = 0
    Public Const SubAgente = 1
    Public Const Remoto = 2
End Class
End Namespace

Namespace TipiDati.Magazzino
''' <summary>
''' Categorie Articoli
''' </summary>
Public Class CategorieARticoli
    ''' <summary>
    ''' LIBRIS starts with LIBRI, so a prefix or LIKE match on Libri also picks up Saggi.
    ''' </summary>
    Public Const Libri = "LIBRI"
    Public Const Saggi = "LIBRIS"
End Class
End Namespace

Namespace TipiDati.Magazzino.TipoUnitaMisura
''' <summary>
''' Codici Tipo Unità di Misura
''' </summary>
Public Class Codici
    ''' <summary>
    ''' Pezzo
    ''' </summary>
    Public Const Pezzi = "PZ"
End Class
''' <summary>
''' Units per piece, so 12 PZ give 12 × 1 = 12 units.
''' </summary>
Public Class QtaUnitaria
    ''' <summary>
    ''' QTA Unit della tipo unità misura Pezzi.
    ''' </summary>
    Public Const Pezzi As Double = 1
End Class
End Namespace

Namespace TipiDati.Magazzino.CodiciIva
Public Class Codici
    Public Const codiceBase As String = "N000100"
    ''' <summary>
    ''' tipo iva fuori da campo IVA
    ''' </summary>
    Public Const FuoriCampoIva = "N010101"
End Class
End Namespace
