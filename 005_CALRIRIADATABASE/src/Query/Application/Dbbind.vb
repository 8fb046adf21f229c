' Wraps the program's SQL Server access in shared functions that each open their own
' SqlConnection, run one operation and close it. The operations are filling a DataTable from a
' query, bulk-loading rows from a DataTable or a server-side file, truncating or dropping tables,
' and reading a table's column layout. Local work uses connection strings held in PublicVariabili.
' The remote variants build a connection string from ServerOVH and a catalog picked by year and
' test flag, and fall back to a default catalog when CheckExistDB reports the yearly one missing.
' Each TRUNCATE, DROP, BULK INSERT and schema query builds its table name through
' NomeTabellaQuotato on the same open connection.
Imports System.Data.SqlClient
Imports System
Imports System.Data
Namespace Query.Application

    ''' <summary>
    ''' All members are Shared and the only state kept is ServerOVH, so each call stands alone and
    ''' callers get no connection back.
    ''' </summary>
    Public Class Dbbind

        ''' <summary>
        ''' The remote server (instance and port). The program's setting ServerOVH (appSettings in its
        ''' .config) points it elsewhere.
        ''' </summary>
        Public Shared ServerOVH As String = If(System.Configuration.ConfigurationManager.AppSettings("ServerOVH"), "203.0.113.10\SQL2008,15227")

        ''' <summary>
        ''' Runs a query against the StringaDati connection string and returns the rows in a table
        ''' named "Generic". On success Err is set to an empty string. On any exception the result
        ''' is Nothing and Err holds the exception's full ToString text, stack trace included.
        ''' </summary>
        Public Shared Function PopolaDATI(ByVal _query As String, ByRef Err As String) As DataTable
            Dim _Connessione As SqlConnection = New SqlConnection()

            Try
                Dim _peg_StringheConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                _Connessione.ConnectionString = _peg_StringheConnessione

                ' If Open fails here, only Err is set and execution goes on. Fill below opens a
                ' still-closed connection by itself, so the failure surfaces again there and the
                ' outer Catch replaces Err.
                Try
                    If (_Connessione.State = ConnectionState.Closed) Then
                        _Connessione.Open()
                    End If
                Catch ex As Exception
                    Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "

                Finally

                End Try

                Dim comm As SqlCommand = _Connessione.CreateCommand()
                comm.CommandTimeout = 0

                Dim da As New SqlDataAdapter(_query, _Connessione)
                Dim scb As New SqlCommandBuilder(da)
                Dim dt As New DataTable("Generic")
                dt.AcceptChanges()
                ' The selecting command may run for up to 4800 seconds, that is 80 minutes,
                ' instead of the 30-second default.
                da.SelectCommand.CommandTimeout = 4800

                ' Fill leaves the connection open because it was already open when called; the
                ' Finally below closes it on both the success and the error path.
                da.Fill(dt)
                Err = ""
                Return dt
            Catch ex As Exception
                Err = ex.ToString
                Return Nothing
            Finally
                _Connessione.Close()
            End Try
        End Function


        ''' <summary>
        ''' Same query-to-table flow as PopolaDATI but on the StringaDati_Storico connection string,
        ''' with the default 30-second command timeout. Exceptions from Fill are not caught here and
        ''' reach the caller, and Err is left untouched when the query succeeds.
        ''' </summary>
        Public Shared Function PopolaDATI_Storico(ByVal _query As String, ByRef Err As String) As DataTable

            Dim _peg_StringheConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati_Storico
            Dim _Connessione As SqlConnection = New SqlConnection()
            _Connessione.ConnectionString = _peg_StringheConnessione

            Try
                If (_Connessione.State = ConnectionState.Closed) Then
                    _Connessione.Open()
                End If
            Catch ex As Exception
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "

            Finally

            End Try

            Dim comm As SqlCommand = _Connessione.CreateCommand()

            Dim da As New SqlDataAdapter(_query, _Connessione)
            Dim scb As New SqlCommandBuilder(da)
            Dim dt As New DataTable("Generic")
            dt.AcceptChanges()

            ' Fill opens a closed connection by itself, so a failed Open above is retried here
            ' and, if it fails again, throws to the caller.
            da.Fill(dt)

            _Connessione.Close()

            Return dt

        End Function

        ''' <summary>
        ''' Same flow as PopolaDATI_Storico against the StringaLicenze connection string. Only a
        ''' failed Open is turned into an Err message, while query errors propagate as exceptions.
        ''' </summary>
        Public Shared Function PopolaCMS(ByVal _query As String, ByRef Err As String) As DataTable

            Dim _peg_StringheConnessione As String = CType(PublicVariabili.Connessione._StringheDiConnessione.StringaLicenze, String)
            Dim _Connessione As SqlConnection = New SqlConnection()
            _Connessione.ConnectionString = _peg_StringheConnessione

            Try
                If (_Connessione.State = ConnectionState.Closed) Then
                    _Connessione.Open()
                End If
            Catch ex As Exception
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "

            Finally

            End Try

            Dim comm As SqlCommand = _Connessione.CreateCommand()

            Dim da As New SqlDataAdapter(_query, _Connessione)
            Dim scb As New SqlCommandBuilder(da)
            Dim dt As New DataTable("Generic")
            dt.AcceptChanges()

            da.Fill(dt)

            _Connessione.Close()

            Return dt

        End Function


        ''' <summary>
        ''' Picks the remote catalog by year. A year before the current one maps to "GaltadexServer"
        ''' plus the year, e.g. 2019 gives GaltadexServer2019, or GaltadexServer2019_Test with itest. The
        ''' current or a later year maps to dbServiziEditoriali.
        ''' </summary>
        Public Shared Function GetStringaConnessioneOVH(ByVal iAnnoSociale As Integer, ByVal itest As Boolean, ByRef err As String) As String

            ' The existence check runs only for past years; a current or later year uses its
            ' catalog unchecked. Example: with itest True and a past year whose _Test catalog
            ' CheckExistDB reports missing, the fallback is the plain default catalog, without the
            ' _Test suffix.
            Dim keyConnectionNameOVH As String = "dbServiziEditoriali"
            If iAnnoSociale < Now.Year Then
                keyConnectionNameOVH = "GaltadexServer" & iAnnoSociale
            End If
            ' The suffix is appended after the year choice, so it applies to both the yearly and
            ' the default catalog.
            If itest Then
                keyConnectionNameOVH = keyConnectionNameOVH & "_Test"
            End If
            Dim strConnectionOVH As String = "Data Source=" & ServerOVH & ";Initial Catalog=" & keyConnectionNameOVH & ";User Id=sa;Password=<password>;"
            If iAnnoSociale < Now.Year Then
                ' CheckExistDB receives the connection string to the yearly catalog together with
                ' its name, and err is passed ByRef so whatever it writes reaches the caller. When
                ' it returns False, the string is rebuilt on the default catalog.
                If CALRIRIA.DATABASE.Mapping.Application.CHECKDB.CheckExistDB(strConnectionOVH, keyConnectionNameOVH, err) = False Then
                    keyConnectionNameOVH = "dbServiziEditoriali"
                    strConnectionOVH = "Data Source=" & ServerOVH & ";Initial Catalog= " & keyConnectionNameOVH & ";User Id=sa;Password=<password>;"
                End If
            End If
            Return strConnectionOVH
        End Function
        ''' <summary>
        ''' Repeats the catalog choice of GetStringaConnessioneOVH inline, then fills a table from
        ''' the query. A failed Open returns Nothing with a message naming the remote server; errors
        ''' from Fill reach the caller as exceptions.
        ''' </summary>
        Public Shared Function PopolaOVH(ByVal _query As String, ByVal iAnnoSociale As Integer, ByVal itest As Boolean, ByRef Err As String) As DataTable

            Dim keyConnectionNameOVH As String = "dbServiziEditoriali"
            If iAnnoSociale < Now.Year Then
                keyConnectionNameOVH = "GaltadexServer" & iAnnoSociale
            End If
            If itest Then
                keyConnectionNameOVH = keyConnectionNameOVH & "_Test"
            End If
            Dim strConnectionOVH As String = "Data Source=" & ServerOVH & ";Initial Catalog=" & keyConnectionNameOVH & ";User Id=sa;Password=<password>;"
            If iAnnoSociale < Now.Year Then
                If CALRIRIA.DATABASE.Mapping.Application.CHECKDB.CheckExistDB(strConnectionOVH, keyConnectionNameOVH, Err) = False Then
                    keyConnectionNameOVH = "dbServiziEditoriali"
                    strConnectionOVH = "Data Source=" & ServerOVH & ";Initial Catalog=" & keyConnectionNameOVH & ";User Id=sa;Password=<password>;"
                End If
            End If


            Dim _peg_StringheConnessione As String = strConnectionOVH
            Dim _Connessione As SqlConnection = New SqlConnection()
            _Connessione.ConnectionString = _peg_StringheConnessione

            Try
                If (_Connessione.State = ConnectionState.Closed) Then
                    _Connessione.Open()
                End If
            Catch ex As Exception
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server Remoto" & vbCrLf & "Impossibile continuare "
                Return Nothing
            Finally

            End Try

            Dim comm As SqlCommand = _Connessione.CreateCommand()

            Dim da As New SqlDataAdapter(_query, _Connessione)
            Dim scb As New SqlCommandBuilder(da)
            Dim dt As New DataTable("Generic")
            dt.AcceptChanges()

            da.Fill(dt)

            _Connessione.Close()

            Return dt

        End Function
        ''' <summary>
        ''' Bulk-copies every row of iDataTable into ItableName on the remote catalog chosen by
        ''' GetStringaConnessioneOVH. It returns a Boolean boxed as Object: True on success, or
        ''' False with Err set. SqlBulkCopy opens and closes its own connection from the string, so
        ''' no SqlConnection is created here.
        ''' </summary>
        Public Shared Function InsertMassivoOVH(ByVal iDataTable As DataTable, ByVal ItableName As String, ByVal iAnnoSociale As Integer, ByVal iFlagTest As Boolean, ByRef Err As String) As Object
            Try
                Dim _peg_StringheConnessione As String = GetStringaConnessioneOVH(iAnnoSociale, iFlagTest, Err)


                ' FireTriggers makes the destination table's insert triggers run, which
                ' SqlBulkCopy skips by default. With no ColumnMappings, source columns map to
                ' destination columns by ordinal position, so iDataTable's column order must match
                ' the table.
                Dim _bulkInsert As New SqlBulkCopy(_peg_StringheConnessione, SqlBulkCopyOptions.FireTriggers)
                _bulkInsert.DestinationTableName = ItableName
                _bulkInsert.BulkCopyTimeout = 0
                ' Rows go to the server in batches of 1000, and a timeout of 0 removes the time
                ' limit. With no internal transaction, batches already sent are not rolled back if
                ' a later one fails.
                _bulkInsert.BatchSize = 1000
                Try
                    _bulkInsert.WriteToServer(iDataTable)
                    _bulkInsert.Close()
                Catch ex As Exception
                    _bulkInsert.Close()
                    ' Here Err gets only the message. The outer Catch, reached for example by an
                    ' unusable connection string, stores the full ToString text instead.
                    Err = ex.Message
                    Return False
                End Try
                Return True
            Catch ex As Exception
                Err = ex.ToString
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Bulk-copies iDataTable into iTableName over the StringaDati connection opened here. With
        ''' default options, triggers are not fired and columns map by ordinal. Err is cleared on
        ''' success, while a failed Open, a failed copy or any other exception returns False.
        ''' </summary>
        Public Shared Function InsertMassivo(ByVal iDataTable As DataTable, ByVal iTableName As String, ByRef Err As String) As Boolean


            Dim _Connessione As SqlConnection = New SqlConnection()

            Try
                Dim _peg_StringheConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                _Connessione.ConnectionString = _peg_StringheConnessione

                Try
                    If (_Connessione.State = ConnectionState.Closed) Then
                        _Connessione.Open()
                    End If

                Catch ex As Exception
                    Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim _bulkInsert As New SqlBulkCopy(_Connessione)
                _bulkInsert.DestinationTableName = iTableName
                _bulkInsert.BulkCopyTimeout = 0
                ' Rows are sent ten at a time, so 1,000 rows take 100 batches; timeout 0 removes
                ' the time limit.
                _bulkInsert.BatchSize = 10
                Try
                    _bulkInsert.WriteToServer(iDataTable)
                    _bulkInsert.Close()
                Catch ex As Exception
                    _bulkInsert.Close()
                    ' The connection is closed here because the Return below skips the close that
                    ' follows the Try block.
                    If _Connessione.State <> ConnectionState.Closed Then _Connessione.Close()
                    Err = ex.Message
                    Return False
                End Try
                If _Connessione.State <> ConnectionState.Closed Then
                    _Connessione.Close()
                End If
                Err = ""
                Return True
            Catch ex As Exception
                If _Connessione.State <> ConnectionState.Closed Then
                    _Connessione.Close()
                End If
                Err = ex.ToString
                Return False
            End Try
        End Function



        ''' <summary>
        ''' Runs a server-side BULK INSERT from iNomeFile into iTableName. The path is read by the
        ''' SQL Server service, not by this process, so it must be reachable from the server.
        ''' Returns True on success; on failure Err holds the exception text, except that a failed
        ''' Open gets the fixed no-connection message.
        ''' </summary>
        Public Shared Function InsertMassivoByFile(ByVal iNomeFile As String, ByVal iTableName As String, ByVal CarattereTerminatore As String, ByRef Err As String) As Boolean
            Dim _Connessione As SqlConnection = New SqlConnection()
            Dim _peg_StringheConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
            _Connessione.ConnectionString = _peg_StringheConnessione

            Try
                If (_Connessione.State = ConnectionState.Closed) Then
                    _Connessione.Open()
                End If

            Catch ex As Exception
                Err = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                Return False
            End Try
            Try
                Dim objCMDimportModelliCertificazione As SqlCommand = _Connessione.CreateCommand
                ' Resolving the name first means an unknown table throws ArgumentException from
                ' NomeTabellaQuotato, which the Catch below turns into False with Err set.
                Dim nomeTabella As String = NomeTabellaQuotato(_Connessione, iTableName)
                ' Single quotes are doubled so the path stays inside the N'...' literal; for
                ' example, a'b.txt becomes a''b.txt.
                Dim nomeFile As String = iNomeFile.Replace("'", "''")
                ' A terminator of "@" selects native-format data files instead of a field
                ' terminator. Any other value is trimmed and quote-doubled, so " ; " becomes
                ' FIELDTERMINATOR = ';'. Because Trim strips whitespace, a terminator made only of
                ' spaces or tabs ends up empty. TABLOCK takes a table-level lock for the load.
                If CarattereTerminatore = "@" Then
                    objCMDimportModelliCertificazione.CommandText = "BULK INSERT " & nomeTabella & " FROM N'" & nomeFile & "' WITH (DATAFILETYPE  = 'native',TABLOCK)"
                Else
                    objCMDimportModelliCertificazione.CommandText = "BULK INSERT " & nomeTabella & " FROM N'" & nomeFile & "' WITH (FIELDTERMINATOR = '" & CarattereTerminatore.Trim.Replace("'", "''") & "',TABLOCK)"
                End If

                objCMDimportModelliCertificazione.Connection = _Connessione
                objCMDimportModelliCertificazione.ExecuteNonQuery()

                If _Connessione.State <> ConnectionState.Closed Then
                    _Connessione.Close()
                End If

                Return True

            Catch ex As Exception
                If _Connessione.State <> ConnectionState.Closed Then
                    _Connessione.Close()
                End If

                Err = ex.ToString
                Return False
            Finally
                If _Connessione.State <> ConnectionState.Closed Then
                    _Connessione.Close()
                End If
            End Try

        End Function


        ''' <summary>
        ''' Empties the named table on the StringaDati connection with TRUNCATE TABLE after
        ''' resolving the name through NomeTabellaQuotato. Returns True on success; a missing table,
        ''' a failed Open or a server error returns False with iErr set.
        ''' </summary>
        Public Shared Function TruncateTable(ByVal inomeTabella As String, ByRef iErr As String) As Boolean
            Dim str As String = " Truncate table  "
            Dim _Connessione As SqlConnection = New SqlConnection()
            Try
                Dim _peg_StringheConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                _Connessione.ConnectionString = _peg_StringheConnessione

                Try
                    If (_Connessione.State = ConnectionState.Closed) Then
                        _Connessione.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim _Com As SqlClient.SqlCommand = _Connessione.CreateCommand
                _Com.CommandText = str & NomeTabellaQuotato(_Connessione, inomeTabella)
                _Com.Connection = _Connessione
                _Com.ExecuteNonQuery()

                If (_Connessione.State <> ConnectionState.Closed) Then
                    _Connessione.Close()
                End If
                Return True
            Catch ex As Exception
                If _Connessione.State <> ConnectionState.Closed Then _Connessione.Close()
                iErr = ex.ToString
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Drops a table on the StringaDati connection, but only names beginning with SWP_ pass the
        ''' guard, which returns False without touching iErr. The check is on the raw,
        ''' case-sensitive argument, so "dbo.SWP_A" or "swp_A" is refused even though
        ''' NomeTabellaQuotato could resolve it.
        ''' </summary>
        Public Shared Function DropTable_SWP(ByVal inomeTabella As String, ByRef iErr As String) As Boolean
            If Not inomeTabella.StartsWith("SWP_") Then
                Return False
            End If
            Dim str As String = " Drop table  "
            Dim _Connessione As SqlConnection = New SqlConnection()
            Try

                Dim _peg_StringheConnessione As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati
                _Connessione.ConnectionString = _peg_StringheConnessione

                Try
                    If (_Connessione.State = ConnectionState.Closed) Then
                        _Connessione.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim _Com As SqlClient.SqlCommand = _Connessione.CreateCommand
                _Com.CommandText = str & NomeTabellaQuotato(_Connessione, inomeTabella)
                _Com.Connection = _Connessione
                _Com.ExecuteNonQuery()

                If (_Connessione.State <> ConnectionState.Closed) Then
                    _Connessione.Close()
                End If
                Return True
            Catch ex As Exception
                If _Connessione.State <> ConnectionState.Closed Then _Connessione.Close()
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Remote counterpart of DropTable_SWP with the same SWP_ guard. The catalog follows iAnno
        ''' as in GetStringaConnessioneOVH, but there is no test flag, so no _Test suffix is ever
        ''' added.
        ''' </summary>
        Public Shared Function DropTable_SWP_OVH(ByVal inomeTabella As String, ByVal iAnno As Integer, ByRef iErr As String) As Boolean
            If Not inomeTabella.StartsWith("SWP_") Then
                Return False
            End If
            Dim str As String = " Drop table  "

            Dim keyConnectionNameOVH As String = "dbServiziEditoriali"
            If iAnno < Now.Year Then
                keyConnectionNameOVH = "GaltadexServer" & iAnno
            End If
            Dim strConnectionOVH As String = "Data Source=" & ServerOVH & ";Initial Catalog=" & keyConnectionNameOVH & ";User Id=sa;Password=<password>;"
            If iAnno < Now.Year Then
                ' When CheckExistDB returns False, the drop targets the default catalog instead,
                ' so a table of the same name there is the one dropped.
                If CALRIRIA.DATABASE.Mapping.Application.CHECKDB.CheckExistDB(strConnectionOVH, keyConnectionNameOVH, iErr) = False Then
                    keyConnectionNameOVH = "dbServiziEditoriali"
                    strConnectionOVH = "Data Source=" & ServerOVH & ";Initial Catalog=" & keyConnectionNameOVH & ";User Id=sa;Password=<password>;"
                End If
            End If
            Dim _Connessione As SqlConnection = New SqlConnection()
            Try
                Dim _peg_StringheConnessione As String = strConnectionOVH
                _Connessione.ConnectionString = _peg_StringheConnessione

                Try
                    If (_Connessione.State = ConnectionState.Closed) Then
                        _Connessione.Open()
                    End If
                Catch ex As Exception
                    iErr = "Attenzione !!!" & vbCrLf & " Non risulta esserci connessione con il Server" & vbCrLf & "Impossibile continuare "
                    Return False
                End Try

                Dim _Com As SqlClient.SqlCommand = _Connessione.CreateCommand
                _Com.CommandText = str & NomeTabellaQuotato(_Connessione, inomeTabella)
                _Com.Connection = _Connessione
                _Com.ExecuteNonQuery()

                If (_Connessione.State <> ConnectionState.Closed) Then
                    _Connessione.Close()
                End If
                Return True
            Catch ex As Exception
                If _Connessione.State <> ConnectionState.Closed Then _Connessione.Close()
                iErr = ex.ToString
                Return False
            End Try

        End Function
        ''' <summary>
        ''' Returns an empty DataTable whose columns copy the names and order of iTabella's columns
        ''' on the remote catalog, with .NET types mapped from their SQL types, so rows added to it
        ''' line up by ordinal with the table. There is no CheckExistDB fallback here, so a missing
        ''' yearly catalog makes Open throw. iErrore is not written; errors come out as exceptions.
        ''' </summary>
        Public Shared Function GetSchemaSQL_OVH(ByVal iTabella As String, ByVal iAnnoSociale As Integer, ByVal itest As Boolean, ByRef iErrore As String) As DataTable
            Dim dtSchema As DataTable = Nothing

            Dim keyConnectionNameOVH As String = "dbServiziEditoriali"
            If iAnnoSociale < Now.Year Then
                keyConnectionNameOVH = "GaltadexServer" & iAnnoSociale
            End If
            If itest Then
                keyConnectionNameOVH = keyConnectionNameOVH & "_Test"
            End If
            Dim strConnectionOVH As String = "Data Source=" & ServerOVH & ";Initial Catalog=" & keyConnectionNameOVH & ";User Id=sa;Password=<password>;"

            Dim _Connessione As SqlConnection = New SqlConnection()
            _Connessione.ConnectionString = strConnectionOVH

            Using dbConn As SqlConnection = New SqlConnection(strConnectionOVH)

                dbConn.Open()
                ' WHERE 1=2 is never true, so the statement returns no rows. With SchemaOnly the
                ' reader returns only column metadata, one GetSchemaTable row per column in table
                ' order.
                Dim sql As String = "Select * from " & NomeTabellaQuotato(dbConn, iTabella) & " Where 1=2"

                Using dbComm As SqlCommand = New SqlCommand(sql, dbConn)

                    Using dbRead As SqlDataReader = dbComm.ExecuteReader(CommandBehavior.SchemaOnly)

                        dtSchema = dbRead.GetSchemaTable()

                    End Using

                End Using

            End Using

            Dim res As New DataTable("schema")

            For Each row As DataRow In dtSchema.Rows

                Dim dbType As String = row.Item("DataTypeName").ToString

                ' Each schema row's DataTypeName picks the column type. Types such as date,
                ' uniqueidentifier or varbinary fall to Case Else and become String columns.
                ' numeric maps to Single, while decimal, money, real and float map to Double.
                Select Case row.Item("DataTypeName").ToString

                    Case "char", "varchar", "nchar", "nvarchar", "text", "ntext"
                        ' The key "columnname" finds the schema's ColumnName column because
                        ' DataRow name lookup falls back to a case-insensitive match.
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.String))

                    Case "bit"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Boolean))

                    Case "int"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Int32))

                    Case "tinyint"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Byte))

                    Case "bigint"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Int64))

                    Case "smallint"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Int16))

                    Case "datetime", "smalldatetime"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.DateTime))

                    Case "numeric"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Single))

                    Case "real", "money", "decimal", "float"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Double))

                    Case Else
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.String))
                End Select

            Next

            Return res

        End Function
        ''' <summary>
        ''' Local counterpart of GetSchemaSQL_OVH, building the same kind of empty typed table from
        ''' the StringaDati connection string, with errors raised as exceptions.
        ''' </summary>
        Public Shared Function GetSchemaSQL(ByVal iTabella As String, ByVal iAnnoSociale As Integer, ByRef iErrore As String) As DataTable
            Dim dtSchema As DataTable = Nothing

            Dim keyConnectionName As String = "dbObtaFen_" & iAnnoSociale
            Dim strConnection As String = PublicVariabili.Connessione._StringheDiConnessione.StringaDati

            Dim _Connessione As SqlConnection = New SqlConnection()
            _Connessione.ConnectionString = strConnection

            Using dbConn As SqlConnection = New SqlConnection(strConnection)

                dbConn.Open()
                Dim sql As String = "Select * from " & NomeTabellaQuotato(dbConn, iTabella) & " Where 1=2"

                Using dbComm As SqlCommand = New SqlCommand(sql, dbConn)

                    Using dbRead As SqlDataReader = dbComm.ExecuteReader(CommandBehavior.SchemaOnly)

                        dtSchema = dbRead.GetSchemaTable()

                    End Using

                End Using

            End Using

            Dim res As New DataTable("schema")

            ' Same type mapping as in GetSchemaSQL_OVH; a change to one has to be made in the
            ' other for both to return matching column types.
            For Each row As DataRow In dtSchema.Rows

                Dim dbType As String = row.Item("DataTypeName").ToString

                Select Case row.Item("DataTypeName").ToString

                    Case "char", "varchar", "nchar", "nvarchar", "text", "ntext"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.String))

                    Case "bit"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Boolean))

                    Case "int"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Int32))

                    Case "tinyint"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Byte))

                    Case "bigint"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Int64))

                    Case "smallint"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Int16))

                    Case "datetime", "smalldatetime"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.DateTime))

                    Case "numeric"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Single))

                    Case "real", "money", "decimal", "float"
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.Double))

                    Case Else
                        res.Columns.Add(row.Item("columnname").ToString, GetType(System.String))
                End Select

            Next

            Return res

        End Function

        ''' <summary>
        ''' Turns a possibly partial name into a fully bracket-quoted three-part name, resolved on
        ''' the given open connection. For example, "dbo.Clienti" on catalog Dati gives
        ''' "[Dati].[dbo].[Clienti]". PARSENAME picks the database part or defaults to the current
        ''' database, and OBJECT_ID resolves the object. The name goes in as a parameter, so the
        ''' text callers splice into their SQL comes from an existing object's quoted name rather
        ''' than from the raw argument.
        ''' </summary>
        Private Shared Function NomeTabellaQuotato(ByVal iConnessione As SqlConnection, ByVal iNomeTabella As String) As String
            Dim sql As String = "SELECT QUOTENAME(DB_NAME(d.id)) + '.' + QUOTENAME(OBJECT_SCHEMA_NAME(o.id, d.id)) + '.' + QUOTENAME(OBJECT_NAME(o.id, d.id)) " &
                                "FROM (SELECT DB_ID(ISNULL(PARSENAME(@nome, 3), DB_NAME())) AS id) d CROSS JOIN (SELECT OBJECT_ID(@nome) AS id) o"
            Using cmd As SqlCommand = New SqlCommand(sql, iConnessione)
                cmd.Parameters.Add("@nome", SqlDbType.NVarChar, 776).Value = iNomeTabella
                Dim res As Object = cmd.ExecuteScalar()
                ' If the object does not exist, OBJECT_ID gives NULL and the concatenated
                ' expression becomes NULL, read back as DBNull. The ArgumentException then stops
                ' the caller before any statement using the name runs.
                If res Is Nothing OrElse res Is DBNull.Value Then
                    Throw New ArgumentException("Tabella non trovata: " & iNomeTabella)
                End If
                Return CStr(res)
            End Using
        End Function

    End Class

End Namespace
