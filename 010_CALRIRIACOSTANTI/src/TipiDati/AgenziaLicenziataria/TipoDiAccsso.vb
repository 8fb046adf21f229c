' Definisce le costanti per le Agenzie licenziatarie

Namespace TipiDati.AgenziaLicenziataria
    ''' <summary>
    ''' Access mode is passed as text, and these two values are the only ones defined.
    ''' </summary>
    Public Class TipoDiAccsso
        ''' <summary>
        ''' Indica che un accesso deve essere fatto inserendo login e password
        ''' </summary>
        Public Const ConLogin As String = "CON_LOGIN"
        ''' <summary>
        ''' Indica che un accesso puo' essere fatto senza inserimento del login e password.
        ''' </summary>
        Public Const SenzaLogin As String = "SENZA_LOGIN"


    End Class
End Namespace
