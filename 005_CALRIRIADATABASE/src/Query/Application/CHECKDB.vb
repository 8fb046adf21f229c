' Checks and manages databases on a SQL Server instance: it tests whether a database, table or
' column exists, lists database files and SWP_ tables, and switches a database to single-user,
' detaches it or attaches it. Query methods set the shared PublicVariabili StringaDati connection
' string to the caller's connection, run the SQL through Dbbind.PopolaDATI, and put the saved
' value back on both the normal and the exception path. Command methods open their own
' SqlConnection, run one statement and close the connection in Finally. EseguiDE_ATTACH calls
' Esegui_ChiudiConnessioni before it detaches.
Imports System

Namespace Query.Application
Public Class CHECKDB

    ''' <summary>
    ''' Returns the sysdatabases rows that match IDbName, so an empty table means there is no such
    ''' database. Both forms of the name match: [Archivio] matches through the '[' + name + ']'
    ''' comparison with the trimmed text, and Archivio matches through the plain comparison. On an
    ''' exception, iErrore gets the message and Nothing is returned.
    ''' </summary>
    Public Function GetExistDB(ByVal istrConnection As String,
                                ByVal IDbName As String,
                                ByRef iErrore As String) As DataTable

        Dim strSQL As String = "SELECT name   FROM master.dbo.sysdatabases   WHERE ('[' + name + ']' ='" & Replace(IDbName.Trim, "'", "''") & "'    OR name ='" & Replace(IDbName, "'", "''") & "')"

        Dim StrConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
        Try
            ' The test ignores case but String.Replace does not, so the name must appear with the
            ' exact casing of IDbName: Initial Catalog=Archivio with IDbName Archivio becomes
            ' Initial Catalog=master. A connection string that contains master anywhere is left
            ' unchanged.
            If Not istrConnection.ToLower.Contains("master") Then
                istrConnection = istrConnection.Replace(IDbName, "master")
            End If
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = istrConnection
            Dim ris = Dbbind.PopolaDATI(strSQL, iErrore)
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            Return ris
        Catch ex As Exception
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            iErrore = ex.Message
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists the logical name, physical path, size and type of every file of the databases whose
    ''' name ends with ianno. Only quotes are doubled, so % or _ in ianno still act as LIKE
    ''' wildcards. sys.master_files covers the whole server, so the connection is used without the
    ''' master rewrite. iErrore is cleared first and is not set when an exception makes the method
    ''' return Nothing.
    ''' </summary>
    Public Function GetDbLogical(ByVal istrConnection As String,
                                ByVal ianno As String,
                                ByRef iErrore As String) As DataTable

        Dim strSQL As String = "SELECT d.name DatabaseName, f.name LogicalName,            f.physical_name AS PhysicalName, f.size,           f.type_desc TypeofFile      FROM sys.master_files f          INNER JOIN sys.databases d ON d.database_id = f.database_id    where  d.name Like '%" & Replace(ianno, "'", "''") & "'"

        Dim StrConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
        Try
            iErrore = ""
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = istrConnection
            Dim ris = Dbbind.PopolaDATI(strSQL, iErrore)
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            Return ris
        Catch ex As Exception
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Detaches IDbName and returns True when sp_detach_db completes. Switching the database to
    ''' single-user first drops the other sessions, because a detach fails while the database is in
    ''' use. The Boolean from that call is not checked, so the detach is attempted either way.
    ''' iErrore gets a message only when the connection cannot be opened; other failures just return
    ''' False.
    ''' </summary>
    Public Function EseguiDE_ATTACH(ByVal istrConnection As String,
                                       ByVal IDbName As String,
                                       ByRef iErrore As String) As Boolean

        Esegui_ChiudiConnessioni(istrConnection, IDbName, iErrore)

        Dim ConLog As New SqlClient.SqlConnection
        Dim StrSql As String
        ' The 'true' argument is skipchecks, so statistics are not updated before the detach.
        StrSql = "EXEC master.dbo.sp_detach_db '" & Replace(IDbName, "'", "''") & "', 'true' "

        Try
            If Not istrConnection.ToLower.Contains("master") Then
                istrConnection = istrConnection.Replace(IDbName, "master")
            End If
            ConLog.ConnectionString = istrConnection
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErrore = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                Return False
            End Try

            Dim CmdTest As SqlClient.SqlCommand = ConLog.CreateCommand()
            CmdTest.CommandText = StrSql
            CmdTest.Connection = ConLog
            CmdTest.ExecuteNonQuery()
            If ConLog.State = ConnectionState.Open Then ConLog.Close()
            Return True

        Catch ex As Exception
            Return False
        Finally
            If ConLog.State = ConnectionState.Open Then ConLog.Close()
        End Try
    End Function

    ''' <summary>
    ''' Sets IDbName to SINGLE_USER WITH ROLLBACK IMMEDIATE, which rolls back the open transactions
    ''' of other sessions and disconnects them at once; the database stays single-user afterwards.
    ''' QuotaNomeDb brackets the name because ALTER DATABASE takes an identifier, not a string
    ''' literal.
    ''' </summary>
    Public Function Esegui_ChiudiConnessioni(ByVal istrConnection As String,
                                        ByVal IDbName As String,
                                        ByRef iErrore As String) As Boolean

        Dim ConLog As New SqlClient.SqlConnection
        Dim StrSql As String
        StrSql = "ALTER DATABASE " & QuotaNomeDb(IDbName) & " SET SINGLE_USER WITH ROLLBACK IMMEDIATE"

        Try
            If Not istrConnection.ToLower.Contains("master") Then
                istrConnection = istrConnection.Replace(IDbName, "master")
            End If
            ConLog.ConnectionString = istrConnection
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErrore = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                Return False
            End Try

            Dim CmdTest As SqlClient.SqlCommand = ConLog.CreateCommand()
            CmdTest.CommandText = StrSql
            CmdTest.Connection = ConLog
            CmdTest.ExecuteNonQuery()
            If ConLog.State = ConnectionState.Open Then ConLog.Close()
            Return True

        Catch ex As Exception
            Return False
        Finally
            If ConLog.State = ConnectionState.Open Then ConLog.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the name as a bracketed identifier with any inner ] doubled. A name that is already
    ''' bracketed is unwrapped first so it is not quoted twice: My]Db and [My]]Db] both give
    ''' [My]]Db], and Nothing or a blank name gives [].
    ''' </summary>
    Private Shared Function QuotaNomeDb(ByVal iNome As String) As String
        Dim nome As String = If(iNome, "").Trim
        If nome.Length >= 2 AndAlso nome.StartsWith("[") AndAlso nome.EndsWith("]") Then
            nome = nome.Substring(1, nome.Length - 2).Replace("]]", "]")
        End If
        Return "[" & nome.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Attaches the file at iPathName as database IDbName by passing that single path to
    ''' sp_attach_db; connection handling and iErrore work as in EseguiDE_ATTACH.
    ''' </summary>
    Public Function Esegui_ATTACH(ByVal istrConnection As String,
                                       ByVal IDbName As String,
                                        ByVal iPathName As String,
                                       ByRef iErrore As String) As Boolean

        Dim ConLog As New SqlClient.SqlConnection
        Dim StrSql As String
        StrSql = "EXEC master.dbo.sp_attach_db  '" & Replace(IDbName, "'", "''") & "', '" & Replace(iPathName, "'", "''") & "' "

        Try
            If Not istrConnection.ToLower.Contains("master") Then
                istrConnection = istrConnection.Replace(IDbName, "master")
            End If
            ConLog.ConnectionString = istrConnection
            Try
                If ConLog.State = ConnectionState.Closed Then
                    ConLog.Open()
                End If
            Catch
                iErrore = "Attenzione !!!" & vbCrLf _
                        & " Non risulta esserci connessione con il Server" & vbCrLf _
                        & "Impossibile continuare "
                Return False
            End Try

            Dim CmdTest As SqlClient.SqlCommand = ConLog.CreateCommand()
            CmdTest.CommandText = StrSql
            CmdTest.Connection = ConLog
            CmdTest.ExecuteNonQuery()
            If ConLog.State = ConnectionState.Open Then ConLog.Close()
            Return True

        Catch ex As Exception
            Return False
        Finally
            If ConLog.State = ConnectionState.Open Then ConLog.Close()
        End Try
    End Function

    ''' <summary>
    ''' A non-empty result means that table NomeTabella in IDbName has column NomeColonna. The
    ''' three-part name lets the query read IDbName while connected to master. NomeTabella is
    ''' trimmed, NomeColonna is compared as given, and an exception returns Nothing without setting
    ''' iErrore here.
    ''' </summary>
    Public Function GetExistColonna(ByVal istrConnection As String,
                                   ByVal IDbName As String,
                                   ByVal NomeColonna As String,
                                   ByVal NomeTabella As String,
                                   ByRef iErrore As String) As DataTable

        Dim strSQL As String = "select *       from " & QuotaNomeDb(IDbName) & ".INFORMATION_SCHEMA.columns       where table_name = '" & Replace(NomeTabella.Trim, "'", "''") & "'        and COLUMN_NAME = '" & Replace(NomeColonna, "'", "''") & "'"

        Dim StrConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
        Try
            If Not istrConnection.ToLower.Contains("master") Then
                istrConnection = istrConnection.Replace(IDbName, "master")
            End If
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = istrConnection
            Dim ris = Dbbind.PopolaDATI(strSQL, iErrore)
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            Return ris
        Catch ex As Exception
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same check for tables: a non-empty result means a dbo table named NomeTabella exists, with
    ''' TABLE_CATALOG compared against IDbName exactly as passed.
    ''' </summary>
    Public Function GetExistTabella(ByVal istrConnection As String,
                                  ByVal IDbName As String,
                                  ByVal NomeTabella As String,
                                  ByRef iErrore As String) As DataTable

        Dim strSQL As String = "select *       from " & QuotaNomeDb(IDbName) & ".INFORMATION_SCHEMA.TABLES        where TABLE_SCHEMA = 'dbo'       And TABLE_CATALOG='" & Replace(IDbName, "'", "''") & "'       and TABLE_NAME = '" & Replace(NomeTabella, "'", "''") & "'"

        Dim StrConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
        Try
            If Not istrConnection.ToLower.Contains("master") Then
                istrConnection = istrConnection.Replace(IDbName, "master")
            End If
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = istrConnection
            Dim ris = Dbbind.PopolaDATI(strSQL, iErrore)
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            Return ris
        Catch ex As Exception
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lists user tables (type U) whose names are SWP followed by at least one more character,
    ''' since _ is a LIKE wildcard. SYSOBJECTS is per database, so the list comes from whichever
    ''' database istrConnection points to, with no master rewrite.
    ''' </summary>
    Public Function GetListaTabelleSWP(ByVal istrConnection As String,
                              ByRef iErrore As String) As DataTable

        Dim strSQL As String = "select Name       from SYSOBJECTS       where Type = 'U'       And NAME LIKE 'SWP_%'"

        Dim StrConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
        Try
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = istrConnection
            Dim ris = Dbbind.PopolaDATI(strSQL, iErrore)
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            Return ris
        Catch ex As Exception
            PublicVariabili.Connessione._StringheDiConnessione.StringaDati = StrConnessione
            Return Nothing
        End Try
    End Function

End Class

End Namespace
