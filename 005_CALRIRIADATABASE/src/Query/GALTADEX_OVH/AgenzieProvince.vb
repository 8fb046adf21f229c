' Reads and deletes the rows of AgenzieProvince that link one agency to provinces, school-level
' flags and publisher codes. Reads go through PopolaOVH and return Nothing on an exception. The
' delete opens its own SqlConnection from GetStringaConnessioneOVH and returns False on failure.
' Every method reports errors in the ByRef iErr.
Imports CALRIRIA.DATABASE.Query
Imports System.Data.SqlClient

Namespace Query.GALTADEX_OVH
Public Class AgenzieProvince

    ''' <summary>
    ''' DISTINCT merges rows that repeat the same agency, province, school flags and publisher code.
    ''' </summary>
    Public Function GetElencoTipoScuola(IdAgenziaAlnerel As Integer, iIdAnnoSociale As Integer, iflagtest As Boolean, ByRef iErr As String) As DataTable
        Dim SQL As String = "SELECT  DISTINCT idagenzia, IDPROVINCIA,SCUOLESU,SCUOLEMM,SCUOLEEE ,CODED " & _
                            "    FROM AgenzieProvince " & _
                            " WHERE IDAGENZIA=" & IdAgenziaAlnerel
        Try
            GetElencoTipoScuola = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iflagtest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetElencoTipoScuola = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds the publisher and province names to the columns of GetElencoTipoScuola. Both joins are
    ''' inner, so a row whose CodEd or IdProvincia has no match is dropped. This can return fewer
    ''' rows than GetElencoTipoScuola for the same agency.
    ''' </summary>
    Public Function GetElencoTipoScuolaCompleto(IdAgenziaAlnerel As Integer, iIdAnnoSociale As Integer, iflagtest As Boolean, ByRef iErr As String) As DataTable
        Dim SQL As String = "SELECT  DISTINCT  IDAGENZIA,AgenzieProvince.IDPROVINCIA,SCUOLESU,SCUOLEMM,SCUOLEEE, " & _
                            "                      AgenzieProvince.CodEd,editori.Editore,Province.NomeProvincia " & _
                            " FROM AgenzieProvince " & _
                            "       inner join editori on agenzieprovince.coded=editori.coded " & _
                            "      inner join Province on AgenzieProvince.IdProvincia=Province.IDProvincia" & _
                            " WHERE IDAGENZIA=" & IdAgenziaAlnerel
        Try
            GetElencoTipoScuolaCompleto = Application.Dbbind.PopolaOVH(SQL, iIdAnnoSociale, iflagtest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetElencoTipoScuolaCompleto = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Removes every AgenzieProvince row of the agency and returns True even when there were none
    ''' to delete.
    ''' </summary>
    Public Function DeleteRecordByIdAgenzia(IdAgenziaAlnerel As Integer, iAnnoSociale As Integer, iflagtest As Boolean, ByRef iErr As String) As Boolean
        Dim SQL As String = "DELETE   " & _
                            " FROM AgenzieProvince " & _
                            " WHERE IDAGENZIA=" & IdAgenziaAlnerel
        Dim SQLcn As New SqlConnection
        Try
            Dim myStringConnection As String = Application.Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iflagtest, iErr)
            SQLcn.ConnectionString = myStringConnection
            ' If Open fails, the method returns False with a fixed message, and the delete is not
            ' attempted.
            Try
                If SQLcn.State = ConnectionState.Closed Then
                    SQLcn.Open()
                End If
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return (False)
            End Try
            Dim MyCommand As SqlCommand = SQLcn.CreateCommand
            MyCommand.CommandText = SQL
            MyCommand.Connection = SQLcn
            MyCommand.ExecuteNonQuery()
            If SQLcn.State <> ConnectionState.Closed Then
                SQLcn.Close()
            End If
            Return True
        Catch ex As Exception
            ' The connection is closed on failure too, and iErr receives the full exception text
            ' with stack trace.
            If SQLcn.State <> ConnectionState.Closed Then SQLcn.Close()
            iErr = ex.ToString
            Return False
        End Try

    End Function
End Class
End Namespace
