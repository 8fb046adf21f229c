''' <summary>
''' Declares an empty form class with no members or behaviour of its own.
''' </summary>
Public Class Frm_Doppioni_SediScolastiche
End Class
