' User roles as two parallel string tables, with readable names in Descrizione and short codes in
' Codice.
Namespace TipiDati.Accesso.Ruolo
''' <summary>
''' Tipi di ruoli utenti
''' </summary>
Public Class Descrizione
    Public Const Amministratore = "Amministratore"
    Public Const Banco = "Banco"
    Public Const Banco_Touch = "Banco Touch"
    Public Const Super_Admin = "SUPER ADMIN"
    Public Const Utente = "Utente"

End Class
''' <summary>
''' Members share names with Descrizione, so Codice.Super_Admin "SU" pairs with
''' Descrizione.Super_Admin "SUPER ADMIN".
''' </summary>
Public Class Codice
    Public Const Amministratore = "AM"
    Public Const Banco = "B"
    Public Const Banco_Touch = "BT"
    Public Const Super_Admin = "SU"
    Public Const Utente = "U"

End Class
End Namespace
