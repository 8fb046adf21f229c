' Rolls a database over to a new year on a background worker: it backs up the current database to
' a file, restores that file as a clone named for the current year, then empties or drops the
' listed tables. Shown starts the worker; DoWork runs the three steps in order and stops at the
' first failure by setting e.Cancel and storing the error text in m_sResult. ProgressChanged turns
' the reported step codes into status text. RunWorkerCompleted turns the outcome into Esito and
' closes the form, so the caller reads Esito, Result and NomeLogicoDatabase only after ShowDialog
' returns.
Imports System.IO
Public Class FrmNuovoAnno
    '------------------------------------------------------------
    Private m_bEsito As Boolean = False
    Private m_sResult As String
    ''' <summary>
    ''' Folder for the backup file. It is joined to the file name with no separator, so it needs a
    ''' trailing backslash.
    ''' </summary>
    Private _PathBackup As String = String.Empty
    ''' <summary>
    ''' True unless DoWork set e.Cancel, which happens when the backup, restore or table-clearing
    ''' step returns False, or DoWork threw an exception.
    ''' </summary>
    Public ReadOnly Property Esito() As Boolean
        Get
            Return m_bEsito
        End Get
    End Property
    ''' <summary>
    ''' Empty after success. Otherwise it holds the error text of the step that stopped the work. It
    ''' is written before the form closes and read only after the form has closed.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Return m_sResult
        End Get
    End Property
    '------------------------------------------------------------
    Private m_SqlManage As SqlManage
    Private m_DataDelete As String = String.Empty
    ''' <summary>
    ''' Tables to clear after the clone is restored; Nothing or an empty array means none.
    ''' </summary>
    Private ArrayTabelleDaCancellare As String()
    ''' <summary>
    ''' Set by RunRestoreCloneDati to the logical name of the data file read from the backup; empty
    ''' if the work stopped before that step.
    ''' </summary>
    Public NomeLogicoDatabase As String = ""
    '------------------------------------------------------------

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub
    ''' <summary>
    ''' Constructor used by callers; the designer constructor above leaves the connection, folder
    ''' and table list unset.
    ''' </summary>
    Public Sub New(objSqlManage As SqlManage, iPathBackup As String, iArrayTabellaDaCancellare As String())

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        m_SqlManage = objSqlManage

        ArrayTabelleDaCancellare = iArrayTabellaDaCancellare
        _PathBackup = iPathBackup


    End Sub

    Private Sub FormNuovoAnno_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub FormNuovoAnno_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Starting the worker in Shown rather than Load lets the form appear before the long-running
    ''' steps begin.
    ''' </summary>
    Private Sub FormNuovoAnno_Shown(sender As Object, e As EventArgs) Handles Me.Shown


        'come prima cosa posiziono il form sopra gli altri
        Me.Focus()

        BackgroundWorkerMain.RunWorkerAsync()


    End Sub

    ''' <summary>
    ''' Runs on a worker thread: it touches no controls and reports its step through ReportProgress
    ''' instead.
    ''' </summary>
    Private Sub BackgroundWorkerMain_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerMain.DoWork


        Dim iErr As String = String.Empty
        Dim iFileBackup As String = String.Empty

        BackgroundWorkerMain.ReportProgress(0)
        'preliminarmente eseguo il backup de database
        If Not RunBackupDAti(iFileBackup, _PathBackup, iErr) Then
            e.Cancel = True
            m_sResult = iErr
            Exit Sub
        End If
        BackgroundWorkerMain.ReportProgress(1)
        'poi lo faccio ripristinare con il nuovo nome clone
        If Not RunRestoreCloneDati(iFileBackup, iErr) Then
            e.Cancel = True
            m_sResult = iErr
            Exit Sub
        End If

        ' Steps 2 to 4 only change the status label; no work runs between these reports.
        BackgroundWorkerMain.ReportProgress(2)

        BackgroundWorkerMain.ReportProgress(3)
        BackgroundWorkerMain.ReportProgress(4)

        If Not RunClearTabelle(iErr) Then
            e.Cancel = True
            m_sResult = iErr
            Exit Sub
        End If


        ' Cleared on success so Result is empty for the caller.
        m_sResult = ""
    End Sub

    Private Sub BackgroundWorkerMain_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerMain.ProgressChanged
        ' Progress values are step codes 0 to 4, not percentages, and any other value leaves the
        ' label unchanged; Refresh repaints the label at once.
        Select Case e.ProgressPercentage
            Case 0
                lblStato.Text = "Procedura di backup Dati in corso...attendere prego"
                lblStato.Refresh()
            Case 1
                lblStato.Text = "Procedura di ripristino copia clone Dati in corso....attendere prego"
                lblStato.Refresh()
            Case 2
                lblStato.Text = "Procedura di inizializzazione database Configurazione in corso..."
                lblStato.Refresh()
            Case 3
                lblStato.Text = "Procedura di ripristino copia clone Configurazione in corso..."
                lblStato.Refresh()
            Case 4
                lblStato.Text = "Procedura di inizializzazione database Configurazione in corso..."
                lblStato.Refresh()
        End Select

    End Sub

    Private Sub BackgroundWorkerMain_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerMain.RunWorkerCompleted
        Dim bEsito As Boolean = True
        ' Cancelled reflects e.Cancel set in DoWork, where m_sResult already holds the error; an
        ' exception thrown in DoWork arrives as e.Error and its message becomes the result.
        If (e.Cancelled) Then
            bEsito = False
        ElseIf e.Error IsNot Nothing Then
            bEsito = False
            m_sResult = e.Error.Message
        End If
        m_bEsito = bEsito
        ' Closing the form ends ShowDialog in the caller.
        Me.Close()
    End Sub

    Private Function RunBackupDAti(ByRef sFileBackup As String, iPathBackup As String, ByRef sErr As String) As Boolean
        '-----------------------------------------------------------
        Dim sSource As String = iPathBackup

        Dim sBackupFileName As String = String.Empty
        '-----------------------------------------------------------
        If Not Directory.Exists(sSource) Then
            Directory.CreateDirectory(sSource)
            ' Access control lists exist on Windows only.
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
            Dim di As System.Security.AccessControl.DirectorySecurity = System.IO.Directory.GetAccessControl(sSource)
            Dim sid As New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.WorldSid, Nothing)
            di.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(sid, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow))
            System.IO.Directory.SetAccessControl(sSource, di)
            End If
        End If

        '-----------------------------------------------------------
        sBackupFileName = sSource & "BCK_" & m_SqlManage.Database & "_" & Date.Now.ToString("ddMMyyyy_HHmmss") & ".bak"

        '-----------------------------------------------------------
        Dim sSql As String = "BACKUP DATABASE [" & m_SqlManage.Database & "] "
        sSql &= "TO DISK = '" & sBackupFileName.Replace("'", "''") & "' "
        sSql &= "WITH NOFORMAT, NOINIT, " & _
                " NAME = N'" & m_SqlManage.Database & "-Full Database Backup', "
        sSql &= "SKIP, NOREWIND, NOUNLOAD, " & _
               " STATS = 10, CHECKSUM "

        Dim objDs As New DataSet
        If Not m_SqlManage.ExecQuery(sSql, objDs, "BackupQuery", Date.Now.Year - 1, sErr) Then
            Return False
        End If

        ' Set only after a successful backup; on failure sFileBackup keeps the value it was
        ' passed.
        sFileBackup = sBackupFileName
        sErr = ""
        Return True

    End Function

    ''' <summary>
    ''' Reads row 0 of RESTORE FILELISTONLY as the data file and row 1 as the log file. A missing
    ''' row leaves the DataRow Nothing, and the read in the next Try fails into its catch, which
    ''' sets the error text and returns False.
    ''' </summary>
    Private Function GetRestoreDetails(sFileBackup As String, ByRef sLogicalNameDb As String, ByRef sPhysicalNameDb As String, _
                                       ByRef sLogicalNameLog As String, ByRef sPhysicalNameLog As String, ByRef sErr As String) As Boolean

        Dim sSql As String = "RESTORE FILELISTONLY "
        sSql &= "FROM DISK = '" & sFileBackup.Replace("'", "''") & "' "

        Dim objDs As New DataSet
        If Not m_SqlManage.ExecQuery(sSql, objDs, "GetRestoreDetails", Date.Now.Year - 1, sErr) Then
            Return False
        End If


        Dim objDbRow As DataRow
        Try
            objDbRow = objDs.Tables("GetRestoreDetails").Rows(0)
        Catch ex As Exception
        End Try


        sLogicalNameDb = ""
        Try
            sLogicalNameDb = objDbRow.Item("LogicalName").ToString
        Catch ex As Exception
            sErr = "Errore durante il tentatico di lettura del LogicalName Db"
            Return False
        End Try

        sPhysicalNameDb = ""
        Try
            sPhysicalNameDb = objDbRow.Item("PhysicalName").ToString
        Catch ex As Exception
            sErr = "Errore durante il tentatico di lettura del PhysicalName Db"
            Return False
        End Try


        Dim objLogRow As DataRow

        Try

            objLogRow = objDs.Tables("GetRestoreDetails").Rows(1)

        Catch ex As Exception

        End Try


        sLogicalNameLog = ""
        Try
            sLogicalNameLog = objLogRow.Item("LogicalName").ToString
        Catch ex As Exception
            sErr = "Errore durante il tentatico di lettura del LogicalName Log"
            Return False
        End Try

        sPhysicalNameLog = ""
        Try
            sPhysicalNameLog = objLogRow.Item("PhysicalName").ToString
        Catch ex As Exception
            sErr = "Errore durante il tentatico di lettura del PhysicalName Log"
            Return False
        End Try

        sErr = ""
        Return True


    End Function
    ''' <summary>
    ''' Restores the backup as a clone database named for the current year, moving the data and log
    ''' files to new paths built from the old ones.
    ''' </summary>
    Public Function RunRestoreCloneDati(ByVal sFileBackup As String, ByRef sErr As String) As Boolean
        Dim objDs As New DataSet
        If String.IsNullOrEmpty(sFileBackup) Then
            sErr = "Nessun file di backup specificato. Impossibile procedere con il restore."
            Return False
        End If

        Dim sLogicalNameDb As String = String.Empty
        Dim sPhysicalNameDb As String = String.Empty
        Dim sLogicalNameLog As String = String.Empty
        Dim sPhysicalNameLog As String = String.Empty

        If Not GetRestoreDetails(sFileBackup, sLogicalNameDb, sPhysicalNameDb, sLogicalNameLog, sPhysicalNameLog, sErr) Then
            Return False
        End If

        'ora posso inpostare il nome del clone di Dati che verrà ripristinato
        Dim sYear As String = Date.Now.Year.ToString("0000")

        ' Uses the part of the current name before the first underscore: "Dati_2023" and "Dati"
        ' both give "Dati_2024" when the year is 2024.
        Dim CloneDbName As String = m_SqlManage.Database.Split("_"c)(0) & "_" & sYear
        ' Every occurrence of the previous year in the path is replaced: "D:\SQL\Dati_2023.mdf"
        ' becomes "D:\SQL\Dati_2024.mdf". A path without that year gets the clone database's name
        ' in the same folder.
        Dim sCloneMdfName As String = sPhysicalNameDb.Replace((CInt(sYear) - 1).ToString, sYear)
        If sCloneMdfName = sPhysicalNameDb Then sCloneMdfName = Path.Combine(Path.GetDirectoryName(sPhysicalNameDb), CloneDbName & ".mdf")
        ' Only checks that "mdf" appears anywhere in the lowercased path before appending the
        ' extension; the log path below follows the same rules, with "_log.ldf" as its fallback
        ' name.
        If Not sCloneMdfName.ToLower.Contains("mdf") Then sCloneMdfName &= ".mdf"
        Dim sCloneLdfName As String = sPhysicalNameLog.Replace((CInt(sYear) - 1).ToString, sYear)
        If sCloneLdfName = sPhysicalNameLog Then sCloneLdfName = Path.Combine(Path.GetDirectoryName(sPhysicalNameLog), CloneDbName & "_log.ldf")
        If Not sCloneLdfName.ToLower.Contains("ldf") Then sCloneLdfName &= ".ldf"
        ' Read by the caller after the form closes.
        NomeLogicoDatabase = sLogicalNameDb


        ' Doubling ] and ' escapes the identifier and the string literals for T-SQL.
        Dim sSql As String = "RESTORE DATABASE [" & CloneDbName.Replace("]", "]]") & "] "
        sSql &= "FROM DISK = '" & sFileBackup.Replace("'", "''") & "' "
        sSql &= "WITH MOVE '" & sLogicalNameDb.Replace("'", "''") & "' TO '" & sCloneMdfName.Replace("'", "''") & "', "
        sSql &= "MOVE '" & sLogicalNameLog.Replace("'", "''") & "' TO '" & sCloneLdfName.Replace("'", "''") & "' "

        sErr = ""
        If Not m_SqlManage.ExecQuery(sSql, objDs, "RestoreCloneQuery", Date.Now.Year - 1, sErr) Then
            Return False
        End If


        sErr = ""
        Return True
    End Function

    Private Function RunClearTabelle(ByRef sErr As String) As Boolean

        ' Nothing and an empty array both return True without running any statement.
        If ArrayTabelleDaCancellare Is Nothing Then
            Return True
        End If
        If ArrayTabelleDaCancellare.Length = 0 Then
            Return True
        End If


        For i = 0 To ArrayTabelleDaCancellare.Length - 1

            ' Each entry is emptied with DELETE, its name bracket-escaped.
            Dim sSql As String = "DELETE FROM [" & ArrayTabelleDaCancellare(i).Replace("]", "]]") & "]"
            '***************************************************** DA SCPRITARE PER CODICE PERSONALIZZATO ********************************
            '*********************************************************************************************************************************
            Select Case ArrayTabelleDaCancellare(i).ToUpper

                ' For this table, matched case-insensitively, the statement becomes DROP TABLE
                ' instead of DELETE.
                Case "1_ADOZIONI"
                    sSql = " DROP TABLE [1_ADOZIONI]"
            End Select

            '*********************************************************************************************************************************

            Dim objDs As New DataSet
            ' The return value is not checked and sErr is cleared right after, so the loop
            ' continues past a failing statement and the function returns True once the list has
            ' been processed.
            m_SqlManage.ExecQuery(sSql, objDs, "Delete_" & ArrayTabelleDaCancellare(i) & "_Query", Date.Now.Year, sErr)
            sErr = ""


            ' This table, matched case-insensitively, skips the identity reseed; every other entry
            ' is reseeded after clearing.
            Select Case ArrayTabelleDaCancellare(i).ToUpper
                Case "LAV_SEMILAVORATI"
                    Continue For
            End Select

            'resetto indice
            sSql = "DBCC CHECKIDENT ([" & ArrayTabelleDaCancellare(i).Replace("]", "]]") & "], RESEED, 0)"
            m_SqlManage.ExecQuery(sSql, objDs, "CHECKIDENT_" & ArrayTabelleDaCancellare(i) & "_Query", Date.Now.Year, sErr)

        Next

        Return True

    End Function

End Class
