Imports System.Data.SqlClient

Namespace Query.Application

    ''' <summary>
    ''' Runs a script (DDL or DML, one or more statements) with no result set, on the local data
    ''' database, the licence database or the remote server. Like Dbbind, it opens its own connection
    ''' per call and reports failure through the ByRef error string.
    ''' </summary>
    Public Class EseguiComando

        Public Function EseguiScript(ByVal iScript As String, ByRef iErr As String) As Boolean
            Return Esegui(PublicVariabili.Connessione._StringheDiConnessione.StringaDati, iScript, iErr)
        End Function

        Public Function EseguiScript_CMS(ByVal iScript As String, ByRef iErr As String) As Boolean
            Return Esegui(PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze, iScript, iErr)
        End Function

        Public Function EseguiScript_OVH(ByVal iScript As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
            Return Esegui(Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr), iScript, iErr)
        End Function

        ''' <summary>
        ''' Reads from the local data database with the values passed as parameters (name, value pairs).
        ''' </summary>
        Friend Shared Function Leggi(ByVal iQuery As String, ByRef iErr As String, ByVal ParamArray iParametri() As Object) As DataTable
            Try
                Using _Connessione As New SqlConnection(PublicVariabili.Connessione._StringheDiConnessione.StringaDati)
                    Dim da As New SqlDataAdapter(Comando(iQuery, _Connessione, iParametri))
                    Dim dt As New DataTable("Generic")
                    da.Fill(dt)
                    iErr = ""
                    Return dt
                End Using
            Catch ex As Exception
                iErr = ex.ToString
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Runs a statement on the local data database with the values passed as parameters.
        ''' </summary>
        Friend Shared Function Scrivi(ByVal iQuery As String, ByRef iErr As String, ByVal ParamArray iParametri() As Object) As Boolean
            Try
                Using _Connessione As New SqlConnection(PublicVariabili.Connessione._StringheDiConnessione.StringaDati)
                    _Connessione.Open()
                    Comando(iQuery, _Connessione, iParametri).ExecuteNonQuery()
                    iErr = ""
                    Return True
                End Using
            Catch ex As Exception
                iErr = ex.ToString
                Return False
            End Try
        End Function

        Private Shared Function Comando(ByVal iQuery As String, ByVal iConnessione As SqlConnection, ByVal iParametri() As Object) As SqlCommand
            Dim comm As New SqlCommand(iQuery, iConnessione)
            For i As Integer = 0 To iParametri.Length - 2 Step 2
                comm.Parameters.AddWithValue(CStr(iParametri(i)), If(iParametri(i + 1), DBNull.Value))
            Next
            Return comm
        End Function

        Private Function Esegui(ByVal iStringaConnessione As String, ByVal iScript As String, ByRef iErr As String) As Boolean
            Using _Connessione As New SqlConnection(iStringaConnessione)
                Try
                    _Connessione.Open()
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try
                Try
                    Dim comm As SqlCommand = _Connessione.CreateCommand()
                    comm.CommandTimeout = 0
                    comm.CommandText = iScript
                    comm.ExecuteNonQuery()
                    iErr = ""
                    Return True
                Catch ex As Exception
                    iErr = ex.ToString
                    Return False
                End Try
            End Using
        End Function

    End Class

End Namespace
