Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Namespace Query.DATI.TBL


''' <summary>
''' Builds SQL text for the ZonaAgenti_AnnoNuovo table. Reads go through
''' Application.Dbbind.PopolaDATI. Deletes open their own SqlConnection from the StringaDati
''' connection string and close it on both success and error.
''' </summary>
Public Class ZonaAgenti_AnnoNuovo

    ''' <summary>
    ''' Only IdSubAgente and CodEditore of iClasse are used as filters, and each only when greater
    ''' than zero. Failures come back as Nothing, with the message in iErr.
    ''' </summary>
    Function GetRecord(ByVal iClasse As TBL_ZonaAgenti, ByVal iFlagLike As Boolean, ByVal iOrderBy As String, ByRef iErr As String) As System.Data.DataTable
        Dim sSQL As String
        ' WHERE 1=1 lets each optional filter below be appended as " And ..." without tracking
        ' whether it is the first condition.
        sSQL = "SELECT " &
           " CodMeccanografico," &
           "IdSubAgente," &
           "CodEditore " &
         " FROM ZonaAgenti_AnnoNuovo " &
         " WHERE 1=1"

        ' A value of zero or less adds no filter, so an empty TBL_ZonaAgenti returns the whole
        ' table; IdSubAgente 5 adds " And IdSubAgente=5".
        sSQL += IIf(iClasse.IdSubAgente > 0, " And IdSubAgente=" & CStr(iClasse.IdSubAgente), "")

        sSQL += IIf(iClasse.CodEditore > 0, " And CodEditore=" & CStr(iClasse.CodEditore), "")

        ' iOrderBy is appended verbatim, so it must be a valid ORDER BY list. It must not be
        ' Nothing, because Trim runs before the Try.
        If iOrderBy.Trim.Length > 0 Then
            sSQL += " Order By " & iOrderBy
        End If
        Try
            Return Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns each CodMeccanografico assigned to one sub-agent once, through DISTINCT.
    ''' </summary>
    Function GetCodiciMeccanografici(ByVal iidAgente As Integer, ByRef iErr As String) As System.Data.DataTable
        Dim sSQL As String
        sSQL = "SELECT " &
           " Distinct CodMeccanografico " &
         " FROM ZonaAgenti_AnnoNuovo " &
         " WHERE IdSubAgente =" & iidAgente
        Try
            Return Application.Dbbind.PopolaDATI(sSQL, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns True whenever the statement runs, even if no row matched, because the
    ''' ExecuteNonQuery count is ignored.
    ''' </summary>
    Function _DeleteAll(ByVal IdSubAgente As Integer, ByRef iErr As String) As Boolean
        Dim sStringaSql As String
        sStringaSql = " Delete From ZonaAgenti_AnnoNuovo " &
          " Where IdSubAgente=" & IdSubAgente
        Dim cn As New System.Data.SqlClient.SqlConnection
        Try
            Dim sDatasource As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            cn.ConnectionString = sDatasource
            Try
                ' A failed Open is reported with a fixed message instead of the exception text,
                ' and nothing is executed.
                If cn.State = ConnectionState.Closed Then cn.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlCommand = cn.CreateCommand
            cmd.CommandText = sStringaSql
            cmd.Connection = cn
            cmd.ExecuteNonQuery()
            If cn.State <> ConnectionState.Closed Then cn.Close()
            Return True
        Catch sqlError As Exception
            If cn.State <> ConnectionState.Closed Then cn.Close()
            ' Unlike the read methods, this reports the full exception text from ToString rather
            ' than only Message.
            iErr = sqlError.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Empties the whole table regardless of sub-agent. It uses the same open, execute and close
    ''' sequence as _DeleteAll.
    ''' </summary>
    Function _TruncateAll(ByRef iErr As String) As Boolean
        Dim sStringaSql As String
        sStringaSql = " Truncate Table ZonaAgenti_AnnoNuovo "
        Dim cn As New System.Data.SqlClient.SqlConnection
        Try
            Dim sDatasource As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            cn.ConnectionString = sDatasource
            Try
                If cn.State = ConnectionState.Closed Then cn.Open()
            Catch
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlCommand = cn.CreateCommand
            cmd.CommandText = sStringaSql
            cmd.Connection = cn
            cmd.ExecuteNonQuery()
            If cn.State <> ConnectionState.Closed Then cn.Close()
            Return True
        Catch sqlError As Exception
            If cn.State <> ConnectionState.Closed Then cn.Close()
            iErr = sqlError.ToString
            Return False
        End Try
    End Function

End Class
End Namespace
