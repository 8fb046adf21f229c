' Declares an empty Sincronizzazione class, with no members, in the FileUtility namespace.
Namespace FileUtility
Public Class Sincronizzazione

End Class
End Namespace
