''' <summary>
''' Holds no fields, methods or event handlers; the class body is empty.
''' </summary>
Public Class frmPreview

End Class
