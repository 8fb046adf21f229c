''' <summary>
''' Keeps one public error-text field shared project-wide, with no instance needed.
''' </summary>
Module Errori
    Public _GenericError As String

End Module
