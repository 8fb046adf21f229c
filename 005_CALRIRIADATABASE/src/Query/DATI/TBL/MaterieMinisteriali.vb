Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL
Public Class MaterieMinisteriali
    ''' <summary>
    ''' Rows whose DESCRI is '*' are always excluded. COD and DESCRI filter only when they are
    ''' non-blank after trimming, with single quotes doubled. DISTINCT removes repeated rows of the
    ''' five selected columns.
    ''' </summary>
    Public Function GetRecord(iClasse As Mapping.DATI.TBL.TBL_MaterieMinisteriali, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim _sqlQuery As String = "SELECT " &
            " DISTINCT [DATA],[COD],[DESCRI],[CONTROLLO],[Sort] " &
            " FROM TBL_MaterieMinisteriali " &
            " WHERE DESCRI<>'*'"
        ' IIf evaluates both branches, so Trim and Replace run even for an empty value. These
        ' lines sit before the Try, so an error here reaches the caller instead of iErr.
        _sqlQuery += IIf(iClasse.COD.ToString.Trim.Length > 0, " And COD='" & iClasse.COD.Trim.Replace("'", "''") & "'", "")
        _sqlQuery += IIf(iClasse.DESCRI.ToString.Trim.Length > 0, " And DESCRI='" & iClasse.DESCRI.Trim.Replace("'", "''") & "'", "")
        If iOrderBy.Trim.Length > 0 Then
            _sqlQuery += " Order By " & iOrderBy
        End If
        Try
            Return Dbbind.PopolaDATI(_sqlQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Removes every row of Tbl_MaterieMinisteriali with no condition and returns True whatever the
    ''' row count, including zero.
    ''' </summary>
    Public Function _DeleteAll(ByRef iErr As String) As Boolean
        Dim _sqlQuery As String = " Delete From Tbl_MaterieMinisteriali "
        Dim conn As New SqlClient.SqlConnection
        Try
            Dim stringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = stringaConnessione
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                ' A connection that cannot be opened yields a fixed message and False. Later
                ' failures put the full exception text, stack trace included, into iErr.
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = _sqlQuery
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
End Class
End Namespace
