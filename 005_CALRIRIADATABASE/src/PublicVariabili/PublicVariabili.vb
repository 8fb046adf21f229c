Namespace PublicVariabili
Public Module Connessione
    Public _StringheDiConnessione As STRUTTURE.XmlConfig.ConnectionString

    ''' <summary>
    ''' Takes the program's connection strings for every query of this library and, on request,
    ''' opens the licence and the data database once to prove them. A failure returns False with
    ''' iErr holding the reason.
    ''' </summary>
    Public Function Test(ByVal iConnessione As STRUTTURE.XmlConfig.ConnectionString, ByVal iProvaLicenze As Boolean, ByVal iProvaDati As Boolean, ByRef iErr As String) As Boolean
        _StringheDiConnessione = iConnessione
        Try
            If iProvaLicenze Then
                Using cn As New System.Data.SqlClient.SqlConnection(iConnessione.StringaLicenze)
                    cn.Open()
                End Using
            End If
            If iProvaDati Then
                Using cn As New System.Data.SqlClient.SqlConnection(iConnessione.StringaDati)
                    cn.Open()
                End Using
            End If
            Return True
        Catch ex As Exception
            iErr = ex.Message
            Return False
        End Try
    End Function
End Module
Module Utente_Connesso
    ''' <summary>
    ''' Shared by the whole process; -1 marks no user identifier assigned.
    ''' </summary>
    Public IDUtente As Double = -1
    Public IDTerminale As String = ""
    Public Login As String = ""
    Public Nominativo As String = ""
End Module
Module SupportData
    Public ReplaceSource As String = "."
    Public ReplaceDest As String = ":"
End Module
End Namespace
