Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL
Imports CALRIRIA.DATABASE.Query.Application
Imports System.Data.SqlClient

Namespace Query.GALTADEX_OVH.GALTADEX.TBL
''' <summary>
''' Builds SQL text for GALTADEX_Tbl_AnagraficaSubAgente. Reads go through Dbbind.PopolaOVH, while
''' deletes open their own SqlConnection from Dbbind.GetStringaConnessioneOVH. Every method picks
''' its database from the social year and test flag. Errors are reported through the ByRef error
''' string rather than thrown.
''' </summary>
Public Class AnagraficaSubAgenti
    Sub New()
    End Sub
    ''' <summary>
    ''' Each filter is optional: Idagenzia and id apply only when greater than 0, Email and Login
    ''' only when not blank. "WHERE 1=1" lets every filter begin with AND. For example, Idagenzia 5,
    ''' id 0, Email "a'b" and Login "" give "... WHERE 1=1 AND Idagenzia=5 AND Email='a''b'". With
    ''' no filter set, the whole table is returned.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim sql As String = "SELECT [Cognome],[Nome],[DataNasc],[Indirizzo],[Cap],[IdComune] 
       ,[IdProvincia],[Telefono],[Cellulare],[CodFisc],[PIva]
       ,[Email],[Annullato],[TipoSubAgente],[Login],[Password]
       ,[AttivaScadenzaPwd],[DataScadenzaPwd],[isDeleted],[NumTessera]
       ,[id],[Idagenzia] 
  FROM GALTADEX_Tbl_AnagraficaSubAgente " & _
                                " WHERE 1=1"
        sql += IIf(iClasse.Idagenzia > 0, " AND Idagenzia=" & iClasse.Idagenzia, "")
        sql += IIf(iClasse.id > 0, " AND id=" & iClasse.id, "")
        ' Trim is called on Email and Login, so both must be non-Nothing. Single quotes are
        ' doubled so the value stays inside the SQL string literal.
        sql += IIf(iClasse.Email.Trim.Length > 0, " AND Email='" & iClasse.Email.Replace("'", "''") & "'", "")
        sql += IIf(iClasse.Login.Trim.Length > 0, " AND Login='" & iClasse.Login.Replace("'", "''") & "'", "")
        ' Any exception from PopolaOVH turns into a Nothing result with the message in iErr.
        Try
            GetRecord = Dbbind.PopolaOVH(sql, iAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetRecord = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Uses the same optional filters as GetRecord. The select list also adds a constant isLoggato
    ''' of 0 and sets DataLogin and DataLogOut to the server's current time. These columns sit
    ''' between DataScadenzaPwd and isDeleted.
    ''' </summary>
    Public Function GetRecordFormatLocale(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim sql As String = "SELECT [Cognome],[Nome],[DataNasc],[Indirizzo],[Cap],[IdComune] 
       ,[IdProvincia],[Telefono],[Cellulare],[CodFisc],[PIva]
       ,[Email],[Annullato],[TipoSubAgente],[Login],[Password]
       ,[AttivaScadenzaPwd],[DataScadenzaPwd],0 isLoggato, getdate() DataLogin, Getdate() DataLogOut,[isDeleted],[NumTessera]
       ,[id],[Idagenzia] 
  FROM GALTADEX_Tbl_AnagraficaSubAgente " & _
                                " WHERE 1=1"
        sql += IIf(iClasse.Idagenzia > 0, " AND Idagenzia=" & iClasse.Idagenzia, "")
        sql += IIf(iClasse.id > 0, " AND id=" & iClasse.id, "")
        sql += IIf(iClasse.Email.Trim.Length > 0, " AND Email='" & iClasse.Email.Replace("'", "''") & "'", "")
        sql += IIf(iClasse.Login.Trim.Length > 0, " AND Login='" & iClasse.Login.Replace("'", "''") & "'", "")
        Try
            GetRecordFormatLocale = Dbbind.PopolaOVH(sql, iAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetRecordFormatLocale = Nothing
        End Try
    End Function
    ''' <summary>
    ''' iCampi, iWhere, iGroupBy and iOrderBy are copied into the SQL verbatim. WHERE is always
    ''' emitted, so iWhere must hold a condition; "1=1" selects every row. For example, iCampi
    ''' "COUNT(*)", iWhere "Idagenzia=3" and a blank group and order give "SELECT COUNT(*) FROM
    ''' GALTADEX_Tbl_AnagraficaSubAgente WHERE Idagenzia=3".
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef err As String) As DataTable
        Dim sql As String = " SELECT " & iCampi & "  " & _
                            " FROM  GALTADEX_Tbl_AnagraficaSubAgente " & _
                            " WHERE " & iWhere
        ' GROUP BY is appended before ORDER BY, the order SQL requires. Each clause is added only
        ' when its text is not blank.
        If iGroupBy.Trim.Length > 0 Then sql += " Group By " & iGroupBy
        If iOrderBy.Trim.Length > 0 Then sql += " Order By " & iOrderBy
        Try
            GetParametrico = Dbbind.PopolaOVH(sql, iAnnoSociale, iFlagTest, err)
        Catch ex As Exception
            err = ex.Message.ToString
            GetParametrico = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Deletes the rows that match both the agency and the login, with quotes in the login doubled.
    ''' The result is True whenever the command runs, even if no row matched, because the count from
    ''' ExecuteNonQuery is not checked.
    ''' </summary>
    Public Function _DeleteRowByIdAgenziaELogin(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
        Dim sql As String = " Delete From GALTADEX_Tbl_AnagraficaSubAgente " & _
                            " Where Idagenzia = " & iClasse.Idagenzia & _
                            "   And Login  = '" & iClasse.Login.Replace("'", "''") & "'"
        ' Declared outside the Try so the Catch can still close the connection.
        Dim conn As SqlClient.SqlConnection
        Try
            Dim cString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            conn = New SqlClient.SqlConnection
            conn.ConnectionString = cString
            Try
                ' A failure to open gets its own fixed message and returns False. This keeps it
                ' apart from failures of the DELETE itself, which report the full ex.ToString.
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = sql
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            ' The IsNot Nothing check covers exceptions thrown before conn is assigned, such as
            ' one from building the connection string.
            If conn IsNot Nothing AndAlso conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function 'Usato per cancellare un utente
    ''' <summary>
    ''' Both values are numeric and are concatenated without quotes, so Idagenzia 4 and id 17 give
    ''' "Where Idagenzia = 4 And id = 17".
    ''' </summary>
    Public Function _DeleteRowByIdAgenziaESubAgente(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
        Dim sql As String = " Delete From GALTADEX_Tbl_AnagraficaSubAgente " & _
                            " Where Idagenzia = " & iClasse.Idagenzia & _
                            "   And id  = " & iClasse.id
        Dim conn As SqlClient.SqlConnection
        Try
            Dim cString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            conn = New SqlClient.SqlConnection
            conn.ConnectionString = cString
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = sql
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn IsNot Nothing AndAlso conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function 'Usato per cancellare un utente
    ''' <summary>
    ''' Removes every sub-agent of the agency. An Idagenzia of 0 still runs, as "Where Idagenzia =
    ''' 0".
    ''' </summary>
    Public Function _DeleteRowByIdAgenzia(ByVal iClasse As TBL_ANAGRAFICA_SUBAGENTE, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
        Dim sql As String = " Delete From GALTADEX_Tbl_AnagraficaSubAgente " & _
                            " Where Idagenzia = " & iClasse.Idagenzia
        Dim conn As SqlClient.SqlConnection
        Try
            Dim cString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            conn = New SqlClient.SqlConnection
            conn.ConnectionString = cString
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = sql
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn IsNot Nothing AndAlso conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
End Class
''' <summary>
''' Applies the same read, parametric-read and delete pattern to GALTADEX_Tbl_Parametri_Provvigioni,
''' keyed by agency and IdAgente.
''' </summary>
Public Class Parametri_Provvigioni
    Sub New()
    End Sub
    ''' <summary>
    ''' Idagenzia and IdAgente each filter only when greater than 0. With both at 0, every
    ''' commission parameter row is returned.
    ''' </summary>
    Public Function GetRecord(ByVal iClasse As TBL_PARAMETRI_PROVVIGIONI, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As DataTable
        Dim sql As String = " SELECT [IdAgente],[TipoFiltro],[Prog],[Scelta],[Classe],[Azione] 
       ,[Abbattimento],[Possesso],[ProvvigioneEE],[ProvvigioneMM] 
       ,[ProvvigioneSU],[Defiscalizzazione],[Trattenuta] 
       ,[TipoTrattenuta],[Note],[Idagenzia],[Datains] 
   FROM [dbo].[GALTADEX_Tbl_Parametri_Provvigioni] 
 WHERE 1=1"
        sql += IIf(iClasse.Idagenzia > 0, " AND Idagenzia=" & iClasse.Idagenzia, "")
        sql += IIf(iClasse.IdAgente > 0, " AND IdAgente=" & iClasse.IdAgente, "")
        Try
            GetRecord = Dbbind.PopolaOVH(sql, iAnnoSociale, iFlagTest, iErr)
        Catch ex As Exception
            iErr = ex.Message.ToString
            GetRecord = Nothing
        End Try
    End Function
    ''' <summary>
    ''' The text arguments are used verbatim, as in the sub-agent GetParametrico. iWhere must be a
    ''' valid condition because WHERE is always written.
    ''' </summary>
    Public Function GetParametrico(ByVal iCampi As String, ByVal iWhere As String, ByVal iGroupBy As String, ByVal iOrderBy As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef err As String) As DataTable
        Dim sql As String = " SELECT " & iCampi & "  " & _
                            " FROM  GALTADEX_Tbl_Parametri_Provvigioni " & _
                            " WHERE " & iWhere
        If iGroupBy.Trim.Length > 0 Then sql += " Group By " & iGroupBy
        If iOrderBy.Trim.Length > 0 Then sql += " Order By " & iOrderBy
        Try
            GetParametrico = Dbbind.PopolaOVH(sql, iAnnoSociale, iFlagTest, err)
        Catch ex As Exception
            err = ex.Message.ToString
            GetParametrico = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Deletes the parameter rows of one agent within one agency. Returns True whenever the command
    ''' runs, and False with a message in iErr on connection or command failure.
    ''' </summary>
    Public Function _DeleteRowByIdAgenziaESubAgente(ByVal iClasse As TBL_PARAMETRI_PROVVIGIONI, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
        Dim sql As String = " Delete From GALTADEX_Tbl_Parametri_Provvigioni " & _
                            " Where Idagenzia = " & iClasse.Idagenzia & _
                            "   And IdAgente = " & iClasse.IdAgente
        Dim conn As SqlClient.SqlConnection
        Try
            Dim cString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            conn = New SqlClient.SqlConnection
            conn.ConnectionString = cString
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = sql
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn IsNot Nothing AndAlso conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes every commission parameter row of the agency. The connection handling and error
    ''' reporting match the other delete methods.
    ''' </summary>
    Public Function _DeleteRowByIdAgenzia(ByVal iClasse As TBL_PARAMETRI_PROVVIGIONI, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef iErr As String) As Boolean
        Dim sql As String = " Delete From GALTADEX_Tbl_Parametri_Provvigioni " & _
                            " Where Idagenzia = " & iClasse.Idagenzia
        Dim conn As SqlClient.SqlConnection
        Try
            Dim cString As String = Dbbind.GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, iErr)
            conn = New SqlClient.SqlConnection
            conn.ConnectionString = cString
            Try
                If conn.State = ConnectionState.Closed Then conn.Open()
            Catch ex As Exception
                iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Dim cmd As SqlClient.SqlCommand = conn.CreateCommand
            cmd.CommandText = sql
            cmd.Connection = conn
            cmd.ExecuteNonQuery()
            If conn.State <> ConnectionState.Closed Then conn.Close()
            Return True
        Catch ex As Exception
            If conn IsNot Nothing AndAlso conn.State <> ConnectionState.Closed Then conn.Close()
            iErr = ex.ToString
            Return False
        End Try
    End Function
End Class
End Namespace
