' Creates on SQL Server a shared license database and a per-year database, then runs SQL script
' files from the application folder to build and fill their tables, while a list box and a
' progress bar show each step. Loading the form starts a timer whose first tick runs Aggiornadb
' once. That method reads the server's data folder into PercorsoSql, creates the license database
' only if it cannot already be opened, then creates the year database, and in each folder runs the
' "script_" files before the "scriptdati_" files. Script text comes from LeggiScript and file
' lists come from CreareListaFileScript. A failed database creation ends the program, while a
' failed table script only shows a message and the run goes on.
Imports System.IO
Imports System.Data.SqlClient

Public Class XfrmCreaDb
    ''' <summary>
    ''' Folder of the server's data files, ending with a backslash. ImpostaPercorso fills it, and
    ''' CreaDb and CreaDbLicenze read it to place the .mdf and .ldf files. It stays Nothing until
    ''' ImpostaPercorso succeeds.
    ''' </summary>
    Private PercorsoSql As String

    ''' <summary>
    ''' Only prepares the screen and starts Timer1. The real work waits for the first tick, so the
    ''' form can appear with its message before the long, blocking database calls begin.
    ''' </summary>
    Private Sub frmCreaDb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.lbl.Text = "Creazione Database ObtaFen per l'anno " & AnnoSociale
        Me.lstOperazioni.Items.Add("Attendere prego.... ")
        ' Refresh repaints at once, because the UI thread stays busy until the whole run ends and
        ' normal painting would not happen in between.
        Me.lstOperazioni.Refresh()
        Me.Timer1.Start()
    End Sub


    ''' <summary>
    ''' Runs one script file against the year database opened through GetConnectionString, after
    ''' replacing %Anno% with AnnoSociale. It serves both the "script_" and the "scriptdati_" lists.
    ''' An empty or unreadable file is skipped with no log line and no progress step. An execution
    ''' error shows a message and returns normally, so the caller's loop goes on with the next file.
    ''' </summary>
    Private Sub CreaTabella(ByVal nomeTabella As Object)
        Dim Script As String
        Dim lista() As String
        'Leggo lo script per creare la tabella
        Script = LeggiScript(nomeTabella)
        Dim Connessione As SqlConnection = New SqlConnection(GetConnectionString)
        Dim Comando As SqlCommand = New SqlCommand
        If Script = "" Then
        Else
            ' The path is split on backslashes and only the last piece, the file name, goes into
            ' the log; for "...\script\script_A.sql" the list shows "script_A.sql".
            lista = nomeTabella.ToString.Split("\")
            Me.lstOperazioni.Items.Add("Creazione della tabella " & lista(lista.Length - 1))
            Me.lstOperazioni.Refresh()
            Me.prgBar.PerformStep()
            Try
                Connessione.Open()
                Script = Replace(Script, "%Anno%", AnnoSociale)
                With Comando
                    ' The whole file goes to the server as a single command, so it must not rely
                    ' on GO batch separators, which only client tools understand.
                    .CommandTimeout = 300
                    .CommandType = CommandType.Text
                    .Connection = Connessione
                    .CommandText = Script
                    .ExecuteNonQuery()
                    Connessione.Close()
                End With
            Catch ex As Exception
                MsgBox("Errore in fase di creazione tabella: " & nomeTabella & vbNewLine & ex.Message,
                       MsgBoxStyle.Critical,
                       "Messaggio...")
            Finally
                ' Close runs here again after the Close inside the With block; closing an already
                ' closed SqlConnection does nothing.
                Connessione.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Follows the same steps as CreaTabella, but the connection comes from MasterConnectionString
    ''' and %Anno% is not replaced. The statements therefore run in the database that connection
    ''' opens, unless the script itself switches with USE.
    ''' </summary>
    Private Sub CreaTabellaLicenza(ByVal nomeTabella As Object)
        Dim Script As String
        Dim lista() As String
        'Leggo lo script per creare la tabella
        Script = LeggiScript(nomeTabella)
        Dim Connessione As SqlConnection = New SqlConnection(MasterConnectionString)
        Dim Comando As SqlCommand = New SqlCommand
        If Script = "" Then
        Else
            lista = nomeTabella.ToString.Split("\")
            Me.lstOperazioni.Items.Add("Creazione della tabella " & lista(lista.Length - 1))
            Me.lstOperazioni.Refresh()
            Me.prgBar.PerformStep()
            Try
                Connessione.Open()
                With Comando
                    .CommandTimeout = 300
                    .CommandType = CommandType.Text
                    .Connection = Connessione
                    .CommandText = Script
                    .ExecuteNonQuery()
                    Connessione.Close()
                End With
            Catch ex As Exception
                MsgBox("Errore in fase di creazione tabella: " & nomeTabella & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
            Finally
                Connessione.Close()
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Follows the same steps as CreaTabella, including the %Anno% replacement and the year
    ''' database connection, but logs the file as an import.
    ''' </summary>
    Private Sub Importadati(ByVal nomeFile As Object)
        Dim Script As String
        Dim lista() As String
        'Leggo lo script per creare la tabella
        Script = LeggiScript(nomeFile)
        Dim Connessione As SqlConnection = New SqlConnection(GetConnectionString)
        Dim Comando As SqlCommand = New SqlCommand
        If Script = "" Then
        Else
            lista = nomeFile.ToString.Split("\")
            Me.lstOperazioni.Items.Add("Importazione della tabella  " & lista(lista.Length - 1))
            Me.lstOperazioni.Refresh()
            Me.prgBar.PerformStep()
            Try
                Connessione.Open()
                Script = Replace(Script, "%Anno%", AnnoSociale)
                With Comando
                    .CommandTimeout = 300
                    .CommandType = CommandType.Text
                    .Connection = Connessione
                    .CommandText = Script
                    .ExecuteNonQuery()
                    Connessione.Close()
                End With
            Catch ex As Exception
                MsgBox("Errore in fase di creazione tabella: " & nomeFile & vbNewLine & ex.Message,
                       MsgBoxStyle.Critical, "Messaggio...")
            Finally
                Connessione.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Builds one T-SQL batch that creates the year database dbObtaFen_&lt;AnnoSociale&gt;, with
    ''' its files in PercorsoSql, and then sets its options one ALTER DATABASE at a time. It returns
    ''' True only if the whole batch executes without an exception. Any server error, for example a
    ''' database of that name already existing, shows a message and returns False, which makes
    ''' Aggiornadb end the program.
    ''' </summary>
    Private Function CreaDb() As Boolean
        Dim Connessione As SqlConnection = New SqlConnection(MasterConnectionString)
        Dim Comando As SqlCommand = New SqlCommand
        Dim Script As String = ""
        Dim Risultato As Boolean = False
        ' Starting from master keeps CREATE DATABASE independent of the connection's default
        ' database.
        Script = "USE [master];"


        Script += " CREATE DATABASE [dbObtaFen_%Anno%] ON  PRIMARY "
        Script += "( NAME = N'dbObtaFen_%Anno%_Data', FILENAME = N'%Percorso%\dbObtaFen_%Anno%.mdf' , SIZE = 199104KB , MAXSIZE = UNLIMITED, FILEGROWTH = 10%)"
        Script += " LOG ON "
        Script += "( NAME = N'dbObtaFen_%Anno%_Log', FILENAME = N'%Percorso%\dbObtaFen_%Anno%_1.ldf' , SIZE = 4835328KB , MAXSIZE = 2048GB , FILEGROWTH = 1024KB );"

        Script += "ALTER DATABASE [dbObtaFen_%Anno%] SET COMPATIBILITY_LEVEL = 100;"

        ' The full-text procedure is called only when the server reports full-text as installed,
        ' so the batch still runs on servers without it.
        Script += "IF (1 = FULLTEXTSERVICEPROPERTY('IsFullTextInstalled'))" _
        & "begin" _
        & " EXEC [dbObtaFen_%Anno%].[dbo].[sp_fulltext_database] @action = 'enable'" _
        & "End;"

        Script += "ALTER DATABASE [dbObtaFen_%Anno%] SET ANSI_NULL_DEFAULT OFF; " _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET ANSI_NULLS OFF;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET ANSI_PADDING OFF;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET ANSI_WARNINGS OFF; " _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET ARITHABORT OFF;"

        Script += "ALTER DATABASE [dbObtaFen_%Anno%] SET AUTO_CLOSE OFF; " _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET AUTO_CREATE_STATISTICS ON; " _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET AUTO_SHRINK OFF;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET AUTO_UPDATE_STATISTICS ON; "

        Script += "ALTER DATABASE [dbObtaFen_%Anno%] SET CURSOR_CLOSE_ON_COMMIT OFF; " _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET CURSOR_DEFAULT  GLOBAL; " _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET CONCAT_NULL_YIELDS_NULL OFF ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET NUMERIC_ROUNDABORT OFF ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET QUOTED_IDENTIFIER OFF ;"

        Script += "ALTER DATABASE [dbObtaFen_%Anno%] SET RECURSIVE_TRIGGERS OFF ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET  DISABLE_BROKER ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET AUTO_UPDATE_STATISTICS_ASYNC OFF ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET DATE_CORRELATION_OPTIMIZATION OFF ;"

        Script += "ALTER DATABASE [dbObtaFen_%Anno%] SET TRUSTWORTHY OFF ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET ALLOW_SNAPSHOT_ISOLATION OFF ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET PARAMETERIZATION SIMPLE ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET READ_COMMITTED_SNAPSHOT OFF ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET HONOR_BROKER_PRIORITY OFF ;"

        Script += "ALTER DATABASE [dbObtaFen_%Anno%] SET  READ_WRITE ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET RECOVERY FULL; " _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET  MULTI_USER ;"

        Script += "ALTER DATABASE [dbObtaFen_%Anno%] SET PAGE_VERIFY CHECKSUM  ;" _
            & "ALTER DATABASE [dbObtaFen_%Anno%] SET DB_CHAINING OFF ;"

        ' The search text includes the backslash because PercorsoSql already ends with one, so
        ' "%Percorso%\dbObtaFen_2024.mdf" becomes "C:\Data\dbObtaFen_2024.mdf". This
        ' replacement runs before the %Anno% one.
        Script = Replace(Script, "%Percorso%\", PercorsoSql)
        ' With AnnoSociale 2024, the database becomes dbObtaFen_2024, its data file
        ' dbObtaFen_2024.mdf and its log file dbObtaFen_2024_1.ldf.
        Script = Replace(Script, "%Anno%", AnnoSociale)
        Risultato = False
        Try
            Connessione.Open()
            With Comando
                .CommandType = CommandType.Text
                .CommandTimeout = 360
                .Connection = Connessione
                .CommandText = Script
                .ExecuteNonQuery()
                Risultato = True

            End With
        Catch ex As Exception
            MsgBox("Errore in fase di creazione db:" & ex.Message, MsgBoxStyle.Critical, "Attenzione...")

        Finally
            Connessione.Close()
        End Try
        Return Risultato

    End Function

    ''' <summary>
    ''' Creates the license database, whose name has no year part, then its tables and data from the
    ''' "script\dbLicenze" folder. If EsistedbLicenze can already open it, nothing is created and
    ''' True is returned, so later yearly runs reuse it. It returns False only if the creation batch
    ''' or the list building fails. Errors in single table scripts are reported by
    ''' CreaTabellaLicenza and do not change the result.
    ''' </summary>
    Private Function CreaDbLicenze() As Boolean
        Dim Script As String
        Dim Risultato As Boolean
        Dim lista As List(Of String)
        If EsistedbLicenze() = True Then
            Return True
        End If
        Dim Connessione As SqlConnection = New SqlConnection(MasterConnectionString)
        Dim Comando As SqlCommand = New SqlCommand

        Script = "USE [master];"

        Script += "CREATE DATABASE [dbObtaFenLicenza] ON  PRIMARY " _
            & " (NAME = N'dbObtaFenLicenza', " _
            & "FILENAME = N'%Percorso%\dbObtaFenLicenza.mdf' , SIZE = 9216KB , MAXSIZE = UNLIMITED, FILEGROWTH = 1024KB )"

        Script += " LOG ON " _
            & " (NAME = N'dbObtaFenLicenza_log', FILENAME = N'%Percorso%\dbObtaFenLicenza_log.ldf' , " _
            & "SIZE = 24384KB , MAXSIZE = 2048GB , FILEGROWTH = 10%);"


        Script += "ALTER DATABASE [dbObtaFenLicenza] SET COMPATIBILITY_LEVEL = 100;"

        Script += "IF (1 = FULLTEXTSERVICEPROPERTY('IsFullTextInstalled'))" _
        & "begin" _
        & " EXEC [dbObtaFenLicenza].[dbo].[sp_fulltext_database] @action = 'enable'" _
        & "End;"


        Script += "ALTER DATABASE [dbObtaFenLicenza] SET ANSI_NULL_DEFAULT OFF;" _
            & "ALTER DATABASE [dbObtaFenLicenza] SET ANSI_NULLS OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET ANSI_PADDING OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET ANSI_WARNINGS OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET ARITHABORT OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET AUTO_CLOSE OFF; "

        Script += "ALTER DATABASE [dbObtaFenLicenza] SET AUTO_CREATE_STATISTICS ON; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET AUTO_SHRINK OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET AUTO_UPDATE_STATISTICS ON; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET CURSOR_CLOSE_ON_COMMIT OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET CURSOR_DEFAULT  GLOBAL; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET CONCAT_NULL_YIELDS_NULL OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET NUMERIC_ROUNDABORT OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET QUOTED_IDENTIFIER OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET RECURSIVE_TRIGGERS OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET  DISABLE_BROKER; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET AUTO_UPDATE_STATISTICS_ASYNC OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET DATE_CORRELATION_OPTIMIZATION OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET TRUSTWORTHY OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET ALLOW_SNAPSHOT_ISOLATION OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET PARAMETERIZATION SIMPLE; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET READ_COMMITTED_SNAPSHOT OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET HONOR_BROKER_PRIORITY OFF; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET  READ_WRITE; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET RECOVERY FULL; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET  MULTI_USER; " _
            & "ALTER DATABASE [dbObtaFenLicenza] SET PAGE_VERIFY CHECKSUM;" _
            & "ALTER DATABASE [dbObtaFenLicenza] SET DB_CHAINING OFF; "


        Risultato = False
        If Script <> "" Then
            Try
                ' Only %Percorso% is replaced here, since none of these names contain a year.
                Script = Replace(Script, "%Percorso%\", PercorsoSql)
                Connessione.Open()
                With Comando
                    .CommandType = CommandType.Text
                    .CommandTimeout = 360
                    .Connection = Connessione
                    .CommandText = Script
                    .ExecuteNonQuery()
                End With
                ' The connection is closed before the table scripts run, because each
                ' CreaTabellaLicenza call opens its own connection.
                Connessione.Close()
                '###########################################################################
                'Creo ora struttura e importo eventuali dati
                '###########################################################################
                lista = New List(Of String)
                ' Table scripts ("script_") run first and data scripts ("scriptdati_") afterwards.
                ' Both go through CreaTabellaLicenza, so both run on the master connection.
                lista = CreareListaFileScript(Application.StartupPath & "\script\dbLicenze", "script_")
                With prgBar
                    .Minimum = 1
                    .Value = 1
                    .Step = 1
                    ' Each script that is read calls PerformStep once, moving the bar one unit up
                    ' from 1; with 5 files, Maximum is 4.
                    .Maximum = lista.Count - 1
                    For x As Integer = 0 To lista.Count - 1
                        CreaTabellaLicenza(lista.Item(x).ToString)
                    Next
                End With
                lista.Clear()
                lista = CreareListaFileScript(Application.StartupPath & "\script\dbLicenze", "scriptdati_")
                With prgBar
                    .Minimum = 1
                    .Value = 1
                    .Step = 1
                    .Maximum = lista.Count - 1
                    For x As Integer = 0 To lista.Count - 1
                        CreaTabellaLicenza(lista.Item(x).ToString)
                    Next
                End With
                Risultato = True
            Catch ex As Exception
                MsgBox("Errore in fase di creazione dbLicenze:" & ex.Message,
                        MsgBoxStyle.Critical, "Attenzione...")
            Finally
                Connessione.Close()
            End Try
        End If
        Return Risultato
    End Function
    ''' <summary>
    ''' Tells whether the license database already exists by trying to open the connection from
    ''' GetConnectionStringLicenzaSql. Success returns True and a SqlException returns False. Any
    ''' other exception type is not caught and goes up to the caller. Using disposes the connection
    ''' on both paths.
    ''' </summary>
    Private Function EsistedbLicenze() As Boolean
        Dim Stringa As String = GetConnectionStringLicenzaSql()
        Using Connessione As New SqlClient.SqlConnection
            Connessione.ConnectionString = Stringa
            Try
                Connessione.Open()
                Connessione.Close()
                Return True
            Catch ex As SqlClient.SqlException

                Return False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Finds the server's default data folder from the path of the master database's data file and
    ''' stores it in PercorsoSql, keeping the trailing backslash.
    ''' </summary>
    Private Sub ImpostaPercorso()
        Dim Connessione As SqlConnection = New SqlConnection(MasterConnectionString)
        Dim Comando As SqlCommand = New SqlCommand
        Dim Lettore As SqlDataReader
        Dim Script As String
        'Leggo il percorso default in caso non siano impostati percorsi
        Connessione.Open()
        ' sys.master_files lists the files of every database; the filter on the logical name
        ' 'master' picks the data file of master.
        Script = "SELECT [name],[physical_name] FROM [master].[sys].[master_files]" _
                & " where name=" & "'" & "master" & "'"
        With Comando
            .CommandType = CommandType.Text
            .Connection = Connessione
            .CommandText = Script
            Try
                'Recupero i percorsi dove sono ubicati i database
                Lettore = .ExecuteReader
                If Not Lettore.HasRows Then
                    MsgBox("Impossibile continuare! Errore in fase di creazione database. Contattare assistenza.", MsgBoxStyle.Critical, "Attenzione...")
                Else
                    Lettore.Read()
                    ' The folder is the physical path cut just before the first occurrence of the
                    ' logical name. For "C:\Data\master.mdf", InStr finds "master" at position 9,
                    ' so Mid keeps the first 8 characters, "C:\Data\". This needs the file name to
                    ' start with the logical name.
                    PercorsoSql = Mid(Lettore("physical_name"), 1, InStr(Lettore("physical_name"), Lettore("name")) - 1)
                    ' The reader and connection are closed only on this path; with no rows or an
                    ' exception, PercorsoSql keeps its previous value.
                    Lettore.Close()
                    Connessione.Close()
                End If
            Catch ex As Exception
                MsgBox("Attenzione:" & ex.Message, MsgBoxStyle.Critical, "Attenzione...")
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Returns the whole text of the file, or "" when the file is missing or cannot be read, and
    ''' callers treat "" as "skip this file". The Object argument is converted to a String path
    ''' here.
    ''' </summary>
    Private Function LeggiScript(ByVal nomeScript As Object) As String
        Dim NomeFile As String = nomeScript
        Dim Lettore As StreamReader
        If Not System.IO.File.Exists(NomeFile) Then
            Return ""
        Else
            Try
                Lettore = New StreamReader(NomeFile)
                ' ReadToEnd consumes everything, so the loop body runs at most once. For an empty
                ' file, Peek is -1, the body never runs and the function returns Nothing. VB's "="
                ' treats Nothing as equal to "", so callers skip an empty file just like a missing
                ' one.
                While Lettore.Peek >= 0
                    LeggiScript = Lettore.ReadToEnd
                End While
                Lettore.Close()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
                Return ""
            End Try
        End If

    End Function

    ''' <summary>
    ''' The timer is stopped first so the tick fires only once and Aggiornadb is not started again
    ''' while it is still running.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Aggiornadb()
    End Sub

    ''' <summary>
    ''' Drives the whole run in a fixed order. ImpostaPercorso must come first, because both
    ''' creation functions build file paths from PercorsoSql. The license database is handled before
    ''' the year database, and then every "script_" file runs before any "scriptdati_" file. At the
    ''' end it restores the cursor and closes the form.
    ''' </summary>
    Private Sub Aggiornadb()
        'Creo DB Licenza
        Call ImpostaPercorso() 'Imposto il percorso dove creerò i database
        Me.lstOperazioni.Items.Add("Creazione Database in corso...")
        Me.lstOperazioni.Refresh()

        'CREAZIONE DB SU SERVER
        If CreaDbLicenze() = False Then
            'errore creazione databse???
            End
        End If


        ' End stops the whole application at once, without returning to any caller; the same
        ' happens above when the license database fails.
        If CreaDb() = False Then
            'errore creazione databse???
            End
        End If

        Dim lista As List(Of String)
        'Creo tutte le tabelle
        lista = New List(Of String)
        ' GetFiles searches only the top level of "\script", so the files in its dbLicenze
        ' subfolder are not picked up here.
        lista = CreareListaFileScript(Application.StartupPath & "\script", "script_")

        With prgBar
            .Minimum = 1
            .Value = 1
            .Step = 1
            .Maximum = lista.Count - 1
            For x As Integer = 0 To lista.Count - 1
                CreaTabella(lista.Item(x).ToString)
            Next
        End With
        'Importo tutti i dati
        lista.Clear()
        lista = CreareListaFileScript(Application.StartupPath & "\script", "scriptdati_")

        With prgBar
            .Minimum = 1
            .Value = 1
            .Step = 1
            .Maximum = lista.Count - 1
            For x As Integer = 0 To lista.Count - 1
                ' Data files also go through CreaTabella, so they too get %Anno% replaced and run
                ' on the year database.
                CreaTabella(lista.Item(x).ToString)
            Next
        End With

        Me.Cursor = Cursors.Default
        Me.Close()
   End Sub

    ''' <summary>
    ''' Returns the full paths of the files in strPercorso whose names begin with strInizio, in the
    ''' order GetFiles yields them, with no sorting here. "scriptdati_x.sql" does not match the
    ''' prefix "script_", because its seventh character is "d" rather than "_". A missing folder
    ''' makes GetFiles throw, and that exception is not caught here.
    ''' </summary>
    Private Function CreareListaFileScript(ByVal strPercorso As String, ByVal strInizio As String) As List(Of String)
        Dim fileScript As New List(Of String)

        For Each fileName As String In My.Computer.FileSystem.GetFiles(strPercorso)
            ' Both sides are upper-cased, so the prefix match ignores case. Only the file name is
            ' compared, so the folder's separators do not matter.
            If UCase(IO.Path.GetFileName(fileName)).StartsWith(UCase(strInizio)) Then
                fileScript.Add(fileName)
            End If
        Next
        Return fileScript
    End Function


End Class
