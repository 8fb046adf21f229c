Imports System.Configuration

Module Parametri

    ''' <summary>
    ''' A parameter of the program, read from the appSettings of its .config; "" when it is not
    ''' there.
    ''' </summary>
    Public Function _GetMyParameter(ByVal iNome As String) As String
        Return If(ConfigurationManager.AppSettings(iNome), "")
    End Function

End Module
