' Provides a settings and backup utility form for SQL Server databases whose names begin with
' "dbgaltadex". Server, user, report folder and backup folder are kept in ObtaFen.Ini beside the
' executable. Leggi_File_Ini loads that file into the private fields, and the load handler then
' copies those fields into the text boxes. Scrivi_File_Ini writes the text boxes back to the file.
' Every connection goes to the Master catalog, built from the server and user plus the fixed
' password field. The backup tab lists the matching databases and backs up the checked ones into
' the chosen folder.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Public Class frmUtility

    ''' <summary>
    ''' The password is never written to or read from the ini file, so this value is used for every
    ''' connection string the form builds.
    ''' </summary>
    Public PasswordDB As String = "<db-password>"
    ''' <summary>
    ''' Serverdb and Userdb stay empty until Leggi_File_Ini finds the matching keys.
    ''' </summary>
    Private Serverdb As String = ""
    Private Userdb As String = ""
    Private PercorsoReport As String
    Private PercorsoBackup As String


    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Uses the values last read from the ini file, not the current text boxes, so edits count here
    ''' only after they are saved and read back.
    ''' </summary>
    Private Function MasterConnectionString() As String
        Return "Data Source=" & Serverdb & ";Initial Catalog=Master;User ID=" & Userdb & ";Password=" & PasswordDB
    End Function


    ''' <summary>
    ''' The file is written and then read back, so the connection test below checks exactly what was
    ''' saved.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Scrivi_File_Ini()
        Leggi_File_Ini()

        If MasterTestConnessione() = False Then
            MsgBox("Attenzione! Parametri connessione errati.", MsgBoxStyle.Critical, "Messaggio...")
        Else
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' On a SqlException it reports the error and returns False; the Using block disposes the
    ''' connection on either path.
    ''' </summary>
    Private Function MasterTestConnessione() As Boolean
        Dim ConnString As String = MasterConnectionString()


        Using conn As New SqlConnection
            conn.ConnectionString = ConnString
            Try
                conn.Open()
                Return True
            Catch myException As SqlException
                MsgBox("Attenzione! Server Sql Inesistente" & vbCrLf & myException.Message, MsgBoxStyle.Information, "Messaggio...")
                Return False
            End Try
        End Using

    End Function
    ''' <summary>
    ''' Overwrites the whole file on each save, one "Key=value" line per setting, in the order the
    ''' reader expects nothing of.
    ''' </summary>
    Private Sub Scrivi_File_Ini()

        Try
            Using objstreamwrite As New System.IO.StreamWriter(Application.StartupPath & "\ObtaFen.Ini")
                objstreamwrite.WriteLine("Server=" & txtNomeServer.Text)
                objstreamwrite.WriteLine("User=" & txtNomeUser.Text)
                objstreamwrite.WriteLine("Report=" & txtPercorsoReport.Text)
                objstreamwrite.WriteLine("Backup=" & txtPercorsoBackup.Text)

            End Using
            MsgBox("Salvataggio eseguito con successo", MsgBoxStyle.Information, "Messaggio...")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try

    End Sub

    ''' <summary>
    ''' Base64 of the ASCII bytes, so the text is reversible by Decripta; characters outside ASCII
    ''' become "?" before encoding.
    ''' </summary>
    Function Cripta(ByVal StringaOriginale As String)
        Return Convert.ToBase64String( _
          System.Text.Encoding.ASCII.GetBytes(StringaOriginale))
    End Function

    Function Decripta(ByVal StringaCriptata As String)
        Return System.Text.Encoding.ASCII.GetString( _
          Convert.FromBase64String(StringaCriptata))
    End Function

    ''' <summary>
    ''' Returns False at once when the file is absent, leaving the fields as they were.
    ''' </summary>
    Public Function Leggi_File_Ini() As Boolean

        If System.IO.File.Exists(Application.StartupPath & "\ObtaFen.Ini") = False Then
            Return False
        End If

        Try
            Using objstreamread As New System.IO.StreamReader(Application.StartupPath & "\ObtaFen.Ini")
                Do
                    Dim testo As String = ""
                    ' ReadLine returns Nothing at end of file; UCase turns that into an empty
                    ' string, so the key checks below all fail before the loop exits.
                    testo = objstreamread.ReadLine()

                    ' InStr finds the key anywhere in the line, case-insensitively through UCase,
                    ' but Mid assumes it is at the start.
                    If InStr(UCase(testo), "SERVER=", CompareMethod.Binary) <> 0 Then
                        ' Mid is 1-based: "Server=" has 7 characters, so position 8 starts the
                        ' value, e.g. "Server=SQL01" gives "SQL01".
                        Serverdb = Mid(testo, 8)
                    End If
                    If InStr(UCase(testo), "USER=", CompareMethod.Binary) <> 0 Then
                        ' "User=" has 5 characters, hence position 6.
                        Userdb = Mid(testo, 6)
                    End If
                    If InStr(UCase(testo), "REPORT=", CompareMethod.Binary) <> 0 Then
                        ' "Report=" and "Backup=" both have 7 characters, hence position 8.
                        PercorsoReport = Mid(testo, 8)
                    End If

                    If InStr(UCase(testo), "BACKUP=", CompareMethod.Binary) <> 0 Then
                        PercorsoBackup = Mid(testo, 8)
                    End If

                    If testo Is Nothing Then Exit Do
                Loop
                objstreamread.Close()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try
    End Function


    ''' <summary>
    ''' Missing keys leave the boxes empty, since the fields keep their initial values.
    ''' </summary>
    Private Sub frmUtility_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Leggi_File_Ini()

        txtNomeServer.Text = Serverdb
        txtNomeUser.Text = Userdb
        txtPercorsoReport.Text = PercorsoReport
        txtPercorsoBackup.Text = PercorsoBackup
    End Sub

    Private Sub btnFolderReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderReport.Click
        FolderBrowser.ShowDialog(Me)
        txtPercorsoReport.Text = FolderBrowser.SelectedPath
    End Sub

    Private Sub btnFolderBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderBackup.Click
        FolderBrowser.ShowDialog(Me)
        txtPercorsoBackup.Text = FolderBrowser.SelectedPath
    End Sub

    ''' <summary>
    ''' Fills the checked list on the backup tab; a name like "DbGaltadexNord" matches because its
    ''' first 10 characters, lowered, equal the prefix.
    ''' </summary>
    Private Function CaricaDbGaltadex()

        Dim Conn As New SqlConnection(MasterConnectionString())
        Dim Cmd As New SqlCommand
        Dim Rd As SqlDataReader

        ' Cleared first so that reopening the tab does not duplicate entries.
        lstBoxDb.Items.Clear()
        Try
            Conn.Open()

            ' The 10 is the length of the prefix 'dbgaltadex', compared in lower case.
            Cmd.CommandText = "select name from sys.databases where left(lower(name),10) ='dbgaltadex' order by name"
            Cmd.Connection = Conn
            Cmd.CommandType = CommandType.Text
            Rd = Cmd.ExecuteReader()
            If Not Rd.HasRows Then
                MsgBox("Nessun archivio presente.", MsgBoxStyle.Critical, "Messaggio...")
                Exit Function
            End If
            While Rd.Read()
                lstBoxDb.Items.Add(Rd("name").ToString())
            End While
            Rd.Close()
            Conn.Close()
            Rd = Nothing
            Conn = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Handles only the checked items, each with its own open and close of the same connection
    ''' object.
    ''' </summary>
    Private Sub btnOkBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOkBackup.Click
        Dim Conn As New SqlConnection(MasterConnectionString())
        Dim Cmd As New SqlCommand
        Dim stringQuery As String
        Dim DbName As String
        Dim DiskName As String

        If MsgBox("Eseguo backup degli archivi selezionati?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Messaggio...") = vbNo Then
            Exit Sub
        End If
        Try
            ' Shows the wait form for the whole loop; both the success and error paths close it.
            SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
            For i As Integer = 0 To lstBoxDb.Items.Count - 1
                If lstBoxDb.GetItemChecked(i) Then
                    DbName = lstBoxDb.Items(i).ToString
                    Conn.Open()

                    Cmd.CommandType = CommandType.Text
                    ' Doubling "]" keeps the name a single bracketed identifier. The 180-second
                    ' timeout allows for a slow shrink.
                    Cmd.CommandText = "DBCC SHRINKDATABASE ([" & DbName.Replace("]", "]]") & "])"
                    Cmd.CommandTimeout = 180
                    Cmd.Connection = Conn
                    Cmd.ExecuteNonQuery()

                    ' The file name is the database name plus today's date, e.g.
                    ' "D:\Bak\dbgaltadexNord_" followed by yyyy-MM-dd and ".Bak". An existing file
                    ' of that name is deleted first, so with NOINIT the new file holds a single
                    ' backup set.
                    If IO.File.Exists(txtPercorsoBackup.Text & "\" & DbName & "_" & Date.Now.ToString("yyyy-MM-dd") & ".Bak") = True Then
                        System.IO.File.Delete(txtPercorsoBackup.Text & "\" & DbName & "_" & Date.Now.ToString("yyyy-MM-dd") & ".Bak")
                    End If

                    Cmd.CommandType = CommandType.Text
                    DiskName = txtPercorsoBackup.Text & "\" & DbName & "_" & Date.Now.ToString("yyyy-MM-dd") & ".Bak"
                    stringQuery = "BACKUP DATABASE [" & DbName.Replace("]", "]]") & "]"
                    ' Single quotes in the path are doubled to keep the string literal intact.
                    stringQuery = stringQuery + " TO DISK = N'" & DiskName.Replace("'", "''") & "' "
                    stringQuery = stringQuery + " WITH NOFORMAT, NOINIT,  NAME = N'Completo Database Backup' , SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
                    Cmd.CommandText = stringQuery
                    Cmd.Connection = Conn
                    ' A timeout of 0 means no limit, since a backup can run longer than any fixed
                    ' timeout.
                    Cmd.CommandTimeout = 0
                    Cmd.ExecuteNonQuery()
                    Conn.Close()
                End If
            Next
            SplashScreenManager.CloseForm(False)
            MsgBox("Backup eseguito con successo", MsgBoxStyle.Information, "Messaggio...")
        Catch ex As Exception
            SplashScreenManager.CloseForm(False)
            MsgBox("Errore in fase di Backup." & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        Finally
            Conn.Close()
            Cmd = Nothing
            Conn = Nothing
        End Try

    End Sub

    Private Sub btnOKParametri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKParametri.Click
        Scrivi_File_Ini()
    End Sub

    Private Sub btnEsciParametri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsciParametri.Click
        Me.Close()
    End Sub

    Private Sub btnEsciBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsciBackup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 1 is the backup tab, so the database list is reloaded each time that tab is clicked.
    ''' </summary>
    Private Sub Tab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab.Click
        If Tab.SelectedIndex = 1 Then
            CaricaDbGaltadex()
        End If

    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        ' Built from the text boxes rather than the saved fields, so unsaved values can be tested
        ' before pressing save.
        Dim ConnString As String = "Data Source=" & txtNomeServer.Text & ";Initial Catalog=Master;User ID=" & txtNomeUser.Text & ";Password=" & PasswordDB
        Me.Cursor = Cursors.WaitCursor

        Using conn As New SqlConnection
            conn.ConnectionString = ConnString

            Try
                conn.Open()
                MsgBox("Connessione DB avvenuta.", MsgBoxStyle.Critical, "Messaggio...")

            Catch myException As SqlException
                MsgBox("Attenzione! Server Sql Inesistente" & vbCrLf & myException.Message, MsgBoxStyle.Information, "Messaggio...")
            Finally
                If conn.State = ConnectionState.Open Then conn.Close()
            End Try
            Me.Cursor = Cursors.Default
        End Using
    End Sub
End Class
