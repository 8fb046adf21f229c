Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Query.Application

Namespace Query.DATI.TBL
Public Class Parametri_Provvigioni
    ''' <summary>
    ''' Each numeric field of iClasse adds an equality filter only when it is above zero. Zero
    ''' therefore means no filter, and a stored zero cannot be searched for. TipoFiltro, Scelta,
    ''' Classe and Note are never filtered, and Note comes back as an empty string when NULL.
    ''' </summary>
    Public Function GetRecord(iClasse As Mapping.DATI.TBL.TBL_Parametri_Provvigioni, iFlagLike As Boolean, iOrderBy As String, ByRef iErr As String) As DataTable
        Dim _sqlQuery As String = "SELECT  " &
            " IdAgente , TipoFiltro , Prog , Scelta , Classe , Azione , Abbattimento" &
            " , Possesso        , ProvvigioneEE , ProvvigioneMM , ProvvigioneSU , Defiscalizzazione" &
            " , Trattenuta        , TipoTrattenuta , isnull(Note,'') Note   " &
            " FROM Parametri_Provvigioni " &
            " WHERE 1=1"
        ' Example: IdAgente=12 and Prog=3, with all else zero, produce "WHERE 1=1 And IdAgente=12
        ' And Prog=3".
        _sqlQuery += IIf(iClasse.IdAgente > 0, " And IdAgente=" & iClasse.IdAgente, "")
        _sqlQuery += IIf(iClasse.Azione > 0, " And Azione=" & iClasse.Azione, "")
        _sqlQuery += IIf(iClasse.Prog > 0, " And Prog=" & iClasse.Prog, "")
        _sqlQuery += IIf(iClasse.Abbattimento > 0, " And Abbattimento=" & iClasse.Abbattimento, "")
        ' Possesso is a bit column in the table built by _CreateTabella, so this filter can only
        ' select rows where Possesso is 1.
        _sqlQuery += IIf(iClasse.Possesso > 0, " And Possesso=" & iClasse.Possesso, "")
        ' The commission columns are decimal(6,2), so a filter matches only when the value equals
        ' the stored two-decimal figure exactly.
        _sqlQuery += IIf(iClasse.ProvvigioneEE > 0, " And ProvvigioneEE=" & iClasse.ProvvigioneEE, "")
        _sqlQuery += IIf(iClasse.ProvvigioneMM > 0, " And ProvvigioneMM=" & iClasse.ProvvigioneMM, "")
        _sqlQuery += IIf(iClasse.ProvvigioneSU > 0, " And ProvvigioneSU=" & iClasse.ProvvigioneSU, "")
        _sqlQuery += IIf(iClasse.Defiscalizzazione > 0, " And Defiscalizzazione=" & iClasse.Defiscalizzazione, "")
        _sqlQuery += IIf(iClasse.Trattenuta > 0, " And Trattenuta=" & iClasse.Trattenuta, "")
        _sqlQuery += IIf(iClasse.TipoTrattenuta > 0, " And TipoTrattenuta=" & iClasse.TipoTrattenuta, "")

        ' The ORDER BY text is appended unchanged and must name columns of this table.
        If iOrderBy.Trim.Length > 0 Then
            _sqlQuery += " Order By " & iOrderBy
        End If
        Try
            ' On an exception the method returns Nothing, and iErr holds only the message.
            Return Dbbind.PopolaDATI(_sqlQuery, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Drops the whole table together with its data. If the table does not exist, SQL Server raises
    ''' an error, which ends up in iErr with a False result.
    ''' </summary>
    Public Function _DropTabella(ByRef iErr As String) As Boolean
        Dim _sqlQuery As String = " Drop Table  Parametri_Provvigioni "
        Dim conn As New SqlClient.SqlConnection
        Try
            Dim stringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = stringaConnessione
            Try
                ' An open failure returns False with a fixed message before any command runs. So a
                ' False result does not prove the DROP was attempted.
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = _sqlQuery
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            ' The connection is closed on both the success and the error path, so each call opens
            ' and releases its own connection.
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Creates the table with the same columns GetRecord reads. SQL Server rejects CREATE TABLE
    ''' when the table already exists, so _DropTabella must run first when rebuilding. The
    ''' decimal(6,2) columns hold values up to 9999.99, and Note is limited to 50 characters.
    ''' </summary>
    Public Function _CreateTabella(ByRef iErr As String) As Boolean
        Dim _sqlQuery As String = "CREATE TABLE [dbo].[Parametri_Provvigioni]( " & vbCrLf &
            vbTab & "[IdAgente] [int] NULL, " & vbCrLf &
            vbTab & "[TipoFiltro] [nvarchar](1) NULL, " & vbCrLf &
            vbTab & "[Prog] [int] NULL, " & vbCrLf &
            vbTab & "[Scelta] [nvarchar](100) NULL, " & vbCrLf &
            vbTab & "[Classe] [nvarchar](1) NULL, " & vbCrLf &
            vbTab & "[Azione] [int] NULL, " & vbCrLf &
            vbTab & "[Abbattimento] [decimal](6, 2) NULL, " & vbCrLf &
            vbTab & "[Possesso] [bit] NULL, " & vbCrLf &
            vbTab & "[ProvvigioneEE] [decimal](6, 2) NULL, " & vbCrLf &
            vbTab & "[ProvvigioneMM] [decimal](6, 2) NULL, " & vbCrLf &
            vbTab & "[ProvvigioneSU] [decimal](6, 2) NULL, " & vbCrLf &
            vbTab & "[Defiscalizzazione] [smallint] NULL, " & vbCrLf &
            vbTab & "[Trattenuta] [smallint] NULL, " & vbCrLf &
            vbTab & "[TipoTrattenuta] [smallint] NULL, " & vbCrLf &
            vbTab & "[Note] [varchar](50) NULL " & vbCrLf &
            ") ON [PRIMARY] "

        Dim conn As New SqlClient.SqlConnection
        Try
            Dim stringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = stringaConnessione
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = _sqlQuery
            cmd.Connection = conn
            ' The DDL runs as one statement. Success returns True; any server error closes the
            ' connection and returns False with the full exception text.
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes every row for the given agent id. Unlike GetRecord, a zero or negative id is not
    ''' treated as "no filter" and simply matches rows with that IdAgente. True is returned even
    ''' when no row is removed.
    ''' </summary>
    Public Function _DeleteRowBy_IdAgenzia(idAgenzia As Int32, ByRef iErr As String) As Boolean
        Dim _sqlQuery As String = " Delete From Parametri_Provvigioni  Where IdAgente =" & idAgenzia
        Dim conn As New SqlClient.SqlConnection
        Try
            Dim stringaConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            conn.ConnectionString = stringaConnessione
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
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
