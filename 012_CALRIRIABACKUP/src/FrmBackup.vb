Imports System.Windows.Forms
Imports System.Data
Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.IO
Imports System
Imports Ionic.Zip
''' <summary>
''' Classe per l'esecuzisione del backup
''' </summary>
''' <remarks>Questa classe esegue sia la procedura di backup che la successiva compressione del file generato
''' </remarks>
Public Class FrmBackup
#Region "Objects"

  ''' <summary>
  ''' Esito del backup
  ''' </summary>
  Private m_bEsito As Boolean = False
  ''' <summary>
  ''' Risultato del backup
  ''' </summary>
  Private m_sResult As String

  ''' <summary>
  ''' Classe per la gestione delle connessioni SqlServer
  ''' </summary>
  Private m_SqlManage As SqlManage

  ''' <summary>
	''' Nome FileBackup
	''' </summary>
  Private sFileBackup As String = String.Empty
  ''' <summary>
  ''' Path per il salvataggio del file di backup
  ''' </summary>
  Private sPathBackup As String = ""

#End Region

#Region "Properties"

  ''' <summary>
  ''' Restituisce se le procedure sono andate a buon fine
  ''' </summary>
  ''' <remarks>True se le procedure sono andate a buon fine false in caso di errore
  ''' </remarks>
  Public ReadOnly Property Esito() As Boolean
    Get
      Return m_bEsito
    End Get
  End Property

  ''' <summary>
  ''' Restituisce la descrizione di eventuali errori
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  Public ReadOnly Property Result() As String
    Get
      Return m_sResult
    End Get
  End Property
#End Region

#Region "Constructor"
  Public Sub New(ByVal iPathBackup As String)

    ' Aggiungere qui il codice di costruzione.
    InitializeComponent()

    ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
    sPathBackup = iPathBackup

  End Sub

  ''' <summary>
  ''' Only this overload sets m_SqlManage, which RunBackup uses.
  ''' </summary>
  Public Sub New(ByVal iPathBackup As String, ByVal objSqlManage As SqlManage)

    ' Aggiungere qui il codice di costruzione.
    InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        m_SqlManage = objSqlManage
    sPathBackup = iPathBackup
  End Sub

#End Region

#Region "Form Events"

  ''' <summary>
  ''' Caricamento della maschera
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks>
  ''' </remarks>
  Private Sub FormBackup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

  End Sub

  ''' <summary>
  ''' Chiusura della maschera
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks>
  ''' </remarks>
  Private Sub FormBackup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

  End Sub

  ''' <summary>
  ''' Mostra la form e avvia la backupProcess in background
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks>
  ''' </remarks>
  Private Sub FormBackup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

            Me.Focus()

    ' The work starts in Shown so the window is visible before the backup begins.
    Me.BackgroundWorkerMain.RunWorkerAsync()

  End Sub

  ''' <summary>
  ''' Avvia il processo di backup e di compressione in thread separato
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks>
  ''' </remarks>
  Private Sub BackgroundWorkerMain_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerMain.DoWork

    Dim sErr As String = String.Empty

    ' The values passed to ReportProgress are stage codes matched in ProgressChanged, not
    ' percentages.
    Me.BackgroundWorkerMain.ReportProgress(0)

    If Not RunBackup(sFileBackup, sErr) Then
      ' Setting Cancel makes e.Cancelled true in RunWorkerCompleted, which is how a failed backup
      ' reaches Esito.
      e.Cancel = True
      m_sResult = sErr
    Else
      Me.BackgroundWorkerMain.ReportProgress(1)
      Using zip As ZipFile = New ZipFile()
        zip.AddFile(sFileBackup)
        ' Replace changes every ".bak" in the full path, including one in a folder name.
        Dim fileZip As String = sFileBackup.Replace(".bak", ".zip")
        zip.Save(fileZip)
      End Using
    End If

  End Sub

  ''' <summary>
  ''' Aggiorna la progressBar ed il messaggio di testo che descrive lo stato del processo in esecuzione
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks>
  ''' </remarks>
  Private Sub BackgroundWorkerMain_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorkerMain.ProgressChanged

    Select Case e.ProgressPercentage

      Case 0
        Me.lblStato.Text = "Procedura di backup in corso..."
        Me.lblStato.Refresh()

      Case 1
        Me.lblStato.Text = "Compressione del file in corso..."
        Me.lblStato.Refresh()

    End Select

  End Sub

  ''' <summary>
  ''' Completa il processo in esecuzione e chiude la form 
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks>
  ''' </remarks>
  Private Sub BackgroundWorkerMain_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerMain.RunWorkerCompleted
    Dim bEsito As Boolean = True

    If e.Cancelled Then bEsito = False
    If e.Error IsNot Nothing Then
      bEsito = False
      m_sResult = e.Error.Message
    End If

    Me.m_bEsito = bEsito

    ' Esito is set before closing, so the caller can read it once the form has closed.
    Me.Close()

  End Sub

#End Region

#Region "Methods"

  ''' <summary>
  ''' Esegue il backup del database e restituisce il file
  ''' </summary>
  ''' <param name="sFileBackup"></param>
  ''' <param name="sErr"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function RunBackup(ByRef sFileBackup As String, ByRef sErr As String) As Boolean
    Dim sPath As String = Me.sPathBackup
    Dim sFile As String = String.Empty

    ' When the folder is missing it is created here; an existing folder is used as it is.
    If Not Directory.Exists(sPath) Then
      Directory.CreateDirectory(sPath)
      ' Access control lists exist on Windows only.
      If Environment.OSVersion.Platform = PlatformID.Win32NT Then
      Dim _Security As DirectorySecurity = Directory.GetAccessControl(sPath)
      Dim _Account As New System.Security.Principal.SecurityIdentifier(
      System.Security.Principal.WellKnownSidType.WorldSid, Nothing)
      _Security.AddAccessRule(New FileSystemAccessRule(_Account,
      FileSystemRights.FullControl,
      AccessControlType.Allow))
      Directory.SetAccessControl(sPath, _Security)
      End If
    End If

    ' The name is appended straight to sPathBackup, so the path must end with a directory
    ' separator. The stamp has the form ddMMyyyy_HHmmss, so a file name looks like
    ' BCK_Sales_ddMMyyyy_HHmmss.bak.
    sFile = sPath & "BCK_" & Me.m_SqlManage.Database & "_" & DateTime.Now.ToString("ddMMyyyy_HHmmss") & ".bak"

    ' A closing bracket is doubled so the database name stays inside the bracketed identifier.
    Dim sQuery As String = "BACKUP DATABASE [" & If(Me.m_SqlManage.Database, "").Replace("]", "]]") & "] "
    ' Single quotes are doubled so the file path stays inside the string literal.
    sQuery += "TO DISK = '" & sFile.Replace("'", "''") & "' "
    sQuery += "WITH NOFORMAT, NOINIT,  NAME = N'" & If(Me.m_SqlManage.Database, "").Replace("'", "''") & "-Full Database Backup', "
    ' STATS = 10 makes the server report progress every ten percent. CHECKSUM makes it verify page
    ' checksums while writing.
    sQuery += "SKIP, NOREWIND, NOUNLOAD,  STATS = 10, CHECKSUM "

    Dim dsTable As New System.Data.DataSet

    If Not Me.m_SqlManage.ExecQuery(sQuery, dsTable, "BackupQuery", (System.DateTime.Now.Year - 1), sErr) Then
      Return False
    Else
      ' sFileBackup is set only on success, so it stays empty when the backup fails.
      sFileBackup = sFile
      sErr = ""
      Return True
    End If
  End Function

#End Region

End Class
