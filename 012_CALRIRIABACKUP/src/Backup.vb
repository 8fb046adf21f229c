''' <summary>
''' Wraps a SqlManage connection and runs backup, year-rollover and restore operations through it.
''' Connect must succeed first, because every other operation uses the same m_SqlManage instance.
''' EseguiBackup and EseguiPassaggioAnno pass that connection to a modal progress form, wait for it
''' to close, and copy back its outcome and error text. RunRestoreDati works without a form:
''' GetRestoreDetails reads the file names stored in the backup, then a RESTORE statement recreates
''' them as a clone database named for the current year.
''' </summary>
Public Class Backup
    '------------------------------------------------------------
    Private m_SqlManage As New SqlManage
    Private m_sServer As String = String.Empty
    Private m_sDatabase As String = String.Empty
    Private m_sUsername As String = String.Empty
    Private m_sPassword As String = String.Empty
    ''' <summary>
    ''' Filled only by EseguiPassaggioAnno, from the form's NomeLogicoDatabase after it closes;
    ''' stays empty until then.
    ''' </summary>
    Public nomeLogicoDabase As String = ""

    ''' <summary>Kind of update; the main program imports its name.</summary>
    Public Class TipoAggiornamento
    End Class

    '------------------------------------------------------------
    Public ReadOnly Property IsConnect() As Boolean
        Get
            Return m_SqlManage.IsConnect
        End Get
    End Property
    '------------------------------------------------------------
    Public Sub New()

    End Sub
    '------------------------------------------------------------
    Public Function Connect(sServer As String, sDatabase As String, sUsername As String, sPassword As String, ByRef sErr As String) As Boolean

        ' The credentials are stored first; on failure SqlManage.Connect fills sErr and the method
        ' returns False.
        m_sServer = sServer
        m_sDatabase = sDatabase
        m_sUsername = sUsername
        m_sPassword = sPassword
        If m_SqlManage Is Nothing Then
            m_SqlManage = New SqlManage
        End If

        If Not m_SqlManage.Connect(m_sServer, _
                                   m_sDatabase, _
                                   m_sUsername, _
                                   m_sPassword, sErr) Then
            Return False
        End If

        Return True

    End Function
    '------------------------------------------------------------
    Public Function EseguiBackup(ByVal pathBackup As String, ByRef sErr As String) As Boolean
        Dim bEsito As Boolean = False
        'Apro la form di progressione del backup

        Dim frmBack As New FrmBackup(pathBackup, m_SqlManage)
        ' ShowDialog blocks until the form closes, so Esito and Result are read only after the
        ' work has finished; Dispose is needed because a form shown with ShowDialog is not
        ' disposed when it closes.
        frmBack.ShowDialog()

        bEsito = frmBack.Esito
        sErr = frmBack.Result
        frmBack.Dispose()

        Return bEsito

    End Function
    Public Function EseguiPassaggioAnno(ByRef sErr As String, iPathBackup As String, iarrayTabelleDelete As String()) As Boolean
        Dim bEsito As Boolean = False
        Dim frmBack As New FrmNuovoAnno(m_SqlManage, iPathBackup, iarrayTabelleDelete)
        ' Same modal pattern as EseguiBackup; the logical name is copied out before Dispose.
        frmBack.ShowDialog()

        bEsito = frmBack.Esito
        sErr = frmBack.Result
        nomeLogicoDabase = frmBack.NomeLogicoDatabase
        frmBack.Dispose()

        Return bEsito

    End Function
    '------------------------------------------------------------

    Public Function RunRestoreDati(ByVal sFileBackup As String, ByRef sErr As String) As Boolean
        Dim objDs As New DataSet
        ' Null and empty paths stop here with an error, before any query runs.
        If String.IsNullOrEmpty(sFileBackup) Then
            sErr = "Nessun file di backup specificato. Impossibile procedere con il restore."
            Return False
        End If

        Dim sLogicalNameDb As String = String.Empty
        Dim sPhysicalNameDb As String = String.Empty
        Dim sLogicalNameLog As String = String.Empty
        Dim sPhysicalNameLog As String = String.Empty

        ' The logical names read from the backup are required by the MOVE clauses below.
        If Not GetRestoreDetails(sFileBackup, sLogicalNameDb, sPhysicalNameDb, sLogicalNameLog, sPhysicalNameLog, sErr) Then
            Return False
        End If

        'ora posso inpostare il nome del clone di Dati che verrà ripristinato
        Dim sYear As String = Date.Now.Year.ToString("0000")

        ' The part of the current database name before the first underscore, plus the current
        ' year: "Magazzino_2023" and "Magazzino" both give "Magazzino_2024" when the year is 2024.
        Dim CloneDbName As String = m_SqlManage.Database.Split("_"c)(0) & "_" & sYear
        ' The previous year in the path becomes the current one; a path without it is rebuilt from
        ' the clone name, so "E:\Sql\Magazzino.mdf" becomes "E:\Sql\Magazzino_2024.mdf" and the
        ' log "Magazzino_2024_log.ldf".
        Dim sCloneMdfName As String = sPhysicalNameDb.Replace((CInt(sYear) - 1).ToString, sYear)
        If sCloneMdfName = sPhysicalNameDb Then sCloneMdfName = IO.Path.Combine(IO.Path.GetDirectoryName(sPhysicalNameDb), CloneDbName & ".mdf")
        If Not sCloneMdfName.ToLower.Contains("mdf") Then sCloneMdfName &= ".mdf"
        Dim sCloneLdfName As String = sPhysicalNameLog.Replace((CInt(sYear) - 1).ToString, sYear)
        If sCloneLdfName = sPhysicalNameLog Then sCloneLdfName = IO.Path.Combine(IO.Path.GetDirectoryName(sPhysicalNameLog), CloneDbName & "_log.ldf")
        If Not sCloneLdfName.ToLower.Contains("ldf") Then sCloneLdfName &= ".ldf"


        ' Doubling ] escapes the bracketed clone name and doubling ' escapes every path and
        ' logical name as a T-SQL string literal.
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

    Private Function GetRestoreDetails(sFileBackup As String, ByRef sLogicalNameDb As String, ByRef sPhysicalNameDb As String, _
                                       ByRef sLogicalNameLog As String, ByRef sPhysicalNameLog As String, ByRef sErr As String) As Boolean

        ' RESTORE FILELISTONLY lists the files stored in the backup without restoring anything,
        ' one row per file.
        Dim sSql As String = "RESTORE FILELISTONLY "
        sSql &= "FROM DISK = '" & sFileBackup.Replace("'", "''") & "' "

        Dim objDs As New DataSet
        If Not m_SqlManage.ExecQuery(sSql, objDs, "GetRestoreDetails", Date.Now.Year - 1, sErr) Then
            Return False
        End If


        Dim objDbRow As DataRow
        Try
            ' A missing table or row is swallowed here; objDbRow then stays Nothing and the read
            ' in the next Try fails into its catch, which sets the error text.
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

            ' Row 1 is taken as the log file; with fewer than two rows the log name read below
            ' fails and is reported.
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

End Class
