''' <summary>
''' Declares a form class that adds no members or behaviour of its own here.
''' </summary>
Public Class FRM_MAG_ARCHIVIMAGAZZINI

End Class
