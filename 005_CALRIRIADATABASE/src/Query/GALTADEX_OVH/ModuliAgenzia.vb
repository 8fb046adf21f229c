Imports CALRIRIA.DATABASE.Query
Imports System.Data.SqlClient

Namespace Query.GALTADEX_OVH
Public Class ModuliAgenzia


    ''' <summary>
    ''' Module settings for the agency. Rows come back unordered, so callers that need SortIndex
    ''' order must sort them. Returns Nothing on error.
    ''' </summary>
    Public Function GetModuliAgenzia(IdAgenziaAlnerel As Integer, iIdAnnoSociale As Integer, iflagtest As Boolean, ByRef iErr As String) As DataTable
        Dim Query As String = ""
        Dim SQL As String = "SELECT  [CodiceModulo],[idAgenziaAlnerel],[Attivazione],[Area],[SortIndex] " & _
                            "    FROM GALTADEX_CNF_Moduli_Agenzia " & _
                            " WHERE idAgenziaAlnerel=" & IdAgenziaAlnerel
        Try
            ' The year and test flag go unchanged to PopolaOVH, the same pair the delete below
            ' passes to GetStringaConnessioneOVH, and iErr is passed ByRef so the helper can fill
            ' it in.
            GetModuliAgenzia = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iflagtest, iErr)
        Catch ex As Exception
            ' Only the exception message is kept here, while the delete method stores the full
            ' ex.ToString text.
            iErr = ex.Message.ToString
            GetModuliAgenzia = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Deletes the agency's rows from AgenzieProvince, with the same SQL and error handling as
    ''' AgenzieProvince.DeleteRecordByIdAgenzia.
    ''' </summary>
    Public Function DeleteRecordByIdAgenzia(IdAgenziaAlnerel As Integer, iAnnoSociale As Integer, iflagtest As Boolean, ByRef iErr As String) As Boolean
        Dim Query As String = ""
        Dim SQL As String = "DELETE   " & _
                            " FROM AgenzieProvince " & _
                            " WHERE IDAGENZIA=" & IdAgenziaAlnerel
        Dim SQLcn As New SqlConnection
        Try
            Dim myStringConnection As String = Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iflagtest, iErr)
            SQLcn.ConnectionString = myStringConnection
            Try
                If SQLcn.State = ConnectionState.Closed Then
                    SQLcn.Open()
                End If
            Catch
                ' If opening fails, the original exception is dropped and this fixed message is
                ' returned with False before any command runs.
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return (False)
            End Try
            Dim MyCommand As SqlCommand = SQLcn.CreateCommand
            MyCommand.CommandText = SQL
            MyCommand.Connection = SQLcn
            ' The affected row count is ignored, so True comes back even when the agency had no
            ' rows to delete.
            MyCommand.ExecuteNonQuery()
            If SQLcn.State <> ConnectionState.Closed Then
                SQLcn.Close()
            End If
            Return True
        Catch ex As Exception
            ' Closing here means a failed command never leaves the connection open, and iErr then
            ' carries the full exception text with its stack trace.
            If SQLcn.State <> ConnectionState.Closed Then SQLcn.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function
End Class
End Namespace
