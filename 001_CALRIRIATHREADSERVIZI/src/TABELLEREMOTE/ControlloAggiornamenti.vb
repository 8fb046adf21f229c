' Declares an empty class inside the TABELLEREMOTE namespace.
Namespace TABELLEREMOTE
Public Class ControlloAggiornamenti

End Class
End Namespace
