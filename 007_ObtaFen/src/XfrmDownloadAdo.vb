Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.Net
Imports System.ComponentModel
Imports DevExpress.XtraSplashScreen
Imports Ionic.Zip
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Downloads numbered zip files of adoption data over HTTP, unpacks the Access database in each
''' one, and copies its tables into the SQL Server database inside one transaction. A licence-table
''' counter picks the next file number. Determina_NomeFile builds the name, the WebClient completion
''' callback calls Importa_Adozioni, and that method runs ExtractFile, Importa, Adegua_Scuole, the
''' optional Esegui_Stampa report and the counter update. The batch button instead loops
''' synchronously over every number between the local and remote counters. NomeFileZip is state
''' shared by name building, download, extraction and cleanup, so each step must finish before the
''' name changes.
''' </summary>
Public Class XfrmDownloadAdo
    ''' <summary>
    ''' Name of the zip being handled, and also its local file name under PercorsoImport.
    ''' Determina_NomeFile, Determina_File or the batch loop set it; the download, ExtractFile and
    ''' the delete steps in Importa_Adozioni then read it.
    ''' </summary>
    Private NomeFileZip As String
    Private HttpServizi As String
    ''' <summary>
    ''' Host taken from the ALNEREL= line. In this class it only counts in the Load check that at
    ''' least one of the two hosts is set.
    ''' </summary>
    Private HttpAlnerel As String
    ''' <summary>
    ''' Set by DownloadFileCallback2: True when the asynchronous download reports cancellation,
    ''' False after a successful one.
    ''' </summary>
    Private operationCanceled As Boolean
    Private DownloadFile As Boolean
    ''' <summary>
    ''' Stampa_ScuolePervenute fills it from the dialog, and Esegui_Stampa uses it only when
    ''' TipoStampa is not 0.
    ''' </summary>
    Private deviceName As String  ' variabile per la stampante di rete selezionataa da Form
    ''' <summary>
    ''' Comes from the dialog's numCopie text through implicit conversion and is passed as the copy
    ''' count to PrintToPrinter.
    ''' </summary>
    Private NumCopieStampa As Integer   'variabile che contiene il numero di copie da stamapre
    ''' <summary>
    ''' Last imported file number and the number available remotely. Aggiorna_Situazione_Download
    ''' refreshes both, and their difference is what the labels show as still to import.
    ''' </summary>
    Dim ContatoreAttuale As Long = 0
    Dim ContatoreRemoto As Long = 0

    Private Delegate Sub ZipProgress(ByVal e As ExtractProgressEventArgs)

    ''' <summary>
    ''' Starts a single asynchronous download as attempt 1, which asks the user to confirm first.
    ''' DownloadFileCallback2 resets the wait cursor set here when the transfer ends.
    ''' </summary>
    Private Sub btnScarica_Click(sender As Object, e As EventArgs) Handles btnScarica.Click
        Me.Cursor = Cursors.WaitCursor
        Scarica_Adozioni(1, HttpServizi)
    End Sub
    ''' <summary>
    ''' Builds the next file name from the licence row for the current AnnoSociale. It takes
    ''' ContImport plus one (1 when NULL) padded to four digits, NumUtente padded to five, then
    ''' part_iva. Example: ContImport 41, NumUtente 7 and part_iva P give 0042_00007_P.zip. If
    ''' several rows match, the last one read wins. If none match, NomeFileZip keeps its previous
    ''' value and True is still returned. Any exception shows the licence message and returns False,
    ''' which stops Scarica_Adozioni before downloading.
    ''' </summary>
    Private Function Determina_NomeFile() As Boolean
        Dim rsUtente As SqlDataReader
        Dim cmd As New SqlCommand
        Dim ConnLicenza As New SqlConnection(GetConnectionStringLicenzaSql())
        Dim ContImport As Long
        Try
            ConnLicenza.Open()
            cmd.CommandText = "Select * From AgenziaLicenzataria where AnnoSociale=@AnnoSociale"
            cmd.Parameters.AddWithValue("@AnnoSociale", AnnoSociale.ToString)
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnLicenza
            rsUtente = cmd.ExecuteReader()
            Do While rsUtente.Read
                If Not IsDBNull(rsUtente!ContImport) Then
                    ContImport = rsUtente!ContImport + 1
                Else
                    ContImport = 1
                End If
                ' PadLeft only adds zeros up to the given width. It never truncates, so a counter
                ' of 10000 or more keeps all five digits.
                NomeFileZip = ContImport.ToString.PadLeft(4, "0")
                NomeFileZip = NomeFileZip & "_" & rsUtente!NumUtente.ToString.PadLeft(5, "0")
                NomeFileZip = NomeFileZip & "_" & rsUtente!part_iva.ToString & ".zip"
            Loop
            rsUtente.Close()
            ConnLicenza.Close()
            Return True
        Catch ex As Exception
            ' The reader is Nothing if Open or ExecuteReader failed, hence the test before closing
            ' it.
            If rsUtente IsNot Nothing AndAlso rsUtente.IsClosed = False Then rsUtente.Close()
            ConnLicenza.Close()
            MsgBox("Dati di licenza incompatibili.Impossibile aggiornare adozioni", MsgBoxStyle.Critical, "Messaggio...")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Advances the stored ContImport by one for the current AnnoSociale, treating NULL as 0, so
    ''' the next Determina_NomeFile call names the following file. The shown code calls it only from
    ''' the success branch of Importa_Adozioni, so a failed import leaves the counter alone and the
    ''' same number is fetched again. Errors are shown in a message box and not rethrown.
    ''' </summary>
    Private Sub Aggiorna_Contatore_Import()
        Dim cmd As New SqlCommand
        Dim ConnLicenza As New SqlConnection(GetConnectionStringLicenzaSql())
        Try
            ConnLicenza.Open()
            cmd.CommandText = "Update AgenziaLicenzataria Set ContImport=isNull(ContImport,0)+1 Where AnnoSociale=@AnnoSociale"
            cmd.Parameters.AddWithValue("@AnnoSociale", AnnoSociale.ToString)
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnLicenza
            cmd.ExecuteNonQuery()
            ConnLicenza.Close()
        Catch ex As Exception
            ConnLicenza.Close()
            MsgBox("Errore in fase di aggiornamento contatore esport", MsgBoxStyle.Critical, "Messaggio...")
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the shared child-form count in step. It is decremented on every close except one
    ''' caused by the MDI parent itself closing.
    ''' </summary>
    Private Sub XfrmDownloadAdo_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub XfrmDownloadAdo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form, and the closing handler above then adjusts the child count.
        If e.KeyChar = Chr(Keys.Escape) Then Me.Close()
    End Sub

    ''' <summary>
    ''' Places the form in the top-left corner, requires AdoDownload.Ini next to the executable,
    ''' reads the hosts and then shows the counters. A missing ini closes the form before anything
    ''' else runs. An ini with both hosts blank only warns, leaving the form open with an empty host
    ''' in the title.
    ''' </summary>
    Private Sub XfrmDownloadAdo_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Top = 0
        Me.Left = 0
        'Verifico se è stato creato il file con i siti per il settaggio dello scarica adozioni
        If File.Exists(Application.StartupPath & "\AdoDownload.Ini") = False Then
            MsgBox("Manca file configurazione siti di download.Contattare assistenza", MsgBoxStyle.Critical, "Messaggio...")
            Me.Close()
            Exit Sub
        End If
        Leggi_Siti_Download()
        ' Trim of Nothing gives an empty string in VB, so a host whose line is absent from the
        ' file counts as blank here. And evaluates both sides, which is harmless for these two
        ' string tests.
        If Trim(HttpServizi) = "" And Trim(HttpAlnerel) = "" Then
            MsgBox("File configurazione download non valido.Contattare assistenza", MsgBoxStyle.Critical, "Messaggio...")
        End If
        Me.Text = "Scarica Adozioni (" & HttpServizi & ")"
        Aggiorna_Situazione_Download()
    End Sub

    ''' <summary>
    ''' Reads the local and remote counters and shows both with their difference. Example: 40
    ''' locally and 43 remotely shows 3 files still to import. Importa_Adozioni calls it again after
    ''' each successful import, so the labels follow the incremented counter.
    ''' </summary>
    Private Sub Aggiorna_Situazione_Download()
        ContatoreAttuale = Determina_ProgContatoreDownload()
        ContatoreRemoto = Determina_ProgContatoreRemoto()
        lblContAttuale.Text = ContatoreAttuale
        lblContRemoto.Text = ContatoreRemoto
        lblDaImp.Text = ContatoreRemoto - ContatoreAttuale
    End Sub

    ''' <summary>
    ''' Reads the ini line by line. Any line whose upper-cased text contains SERVIZI= or ALNEREL=
    ''' sets the matching host to the text from character 9 on, which drops the 8-character key when
    ''' the key starts the line: SERVIZI=abc yields abc. A later matching line overwrites an earlier
    ''' one. A read error is shown and leaves the hosts as they were.
    ''' </summary>
    Private Sub Leggi_Siti_Download()
        Try

            Using tr As StreamReader = New StreamReader(Application.StartupPath & "\AdoDownload.Ini")
                Do
                    Dim line As String
                    line = tr.ReadLine
                    If InStr(UCase(line), "SERVIZI=") <> 0 Then
                        HttpServizi = Mid(line, 9)
                    End If
                    If InStr(UCase(line), "ALNEREL=") <> 0 Then
                        HttpAlnerel = Mid(line, 9)
                    End If
                    ' At end of file ReadLine returns Nothing. InStr finds no match in Nothing, so
                    ' both tests above pass harmlessly before the loop exits here.
                    If line Is Nothing Then Exit Do
                Loop
                tr.Close()
            End Using
        Catch E As Exception
            MsgBox(E.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try
    End Sub

    Private Sub Scarica_Adozioni(Tentativo As Integer, NomeSito As String)
        Me.Text = "Scarica Adozioni (" & NomeSito & ")"
        If Tentativo = 1 Then
            If MsgBox("Verificare che la connessione ad internet sia attiva: proseguire con la procedura ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Attenzione...") = vbNo Then Exit Sub
        End If

        If Determina_NomeFile() Then
            'Effettuo il download del nome file
            lblNomeFile.Text = "Sto scaricando il file: " & NomeFileZip
            Try
                DownLoadFileInBackground2("http://" & NomeSito & "/" & AnnoSociale.ToString & "/" & NomeFileZip, PercorsoImport & NomeFileZip)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Updates the new-files indicator on the main form before closing. When the remote connection
    ''' flag is off, both counters stay 0, the difference is 0 and the indicator is cleared.
    ''' Otherwise a positive difference, say 43 - 40 = 3, sets the icon and a tooltip announcing 3
    ''' files to download.
    ''' </summary>
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Dim LastProgDownload As Long
        Dim LastProgRemoto As Long
        If ConnessioneRemotaAttiva Then
            LastProgDownload = Determina_ProgContatoreDownload()
            LastProgRemoto = Determina_ProgContatoreRemoto()
        End If
        If LastProgRemoto - LastProgDownload > 0 Then
            frmInizio.newAdozioni.Image = My.Resources.new1
            frmInizio.ToolTip1.ToolTipTitle = "Sincronizzazione Adozioni"
            frmInizio.ToolTip1.SetToolTip(frmInizio.StatusStrip1, "Attenzione!" & Chr(13) & Chr(10) & "Esistono n° " & LastProgRemoto - LastProgDownload & " file adozioni da scaricare." & Chr(13) & Chr(10) & "Doppio click sull'immagine new per eseguire il download.")
        Else
            frmInizio.newAdozioni.Image = Nothing
            frmInizio.newAdozioni.ToolTipText = ""
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Imports the zip that is already on disk. Flag 0 comes from the single-download callback and
    ''' Flag 1 from the batch loop. On success it deletes the zip and mdb, prunes schools, may show
    ''' the received-schools report, marks protocol rows exported unless automatic printing is
    ''' ticked, advances the counter and refreshes the labels. On failure it only deletes the two
    ''' files, so the counter is unchanged.
    ''' </summary>
    Private Sub Importa_Adozioni(Flag As Integer)
        Dim NomeFileMdb As String = "Adozioni.mdb"
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor and pending label changes paint before the blocking
        ' extraction starts.
        System.Windows.Forms.Application.DoEvents()
        'Estraggo il file zip che contiene il file adozioni.mdb
        Try
            ' Stops here when the zip is absent, which is what follows a failed synchronous
            ' download in the batch loop.
            If Not File.Exists(PercorsoImport & NomeFileZip) Then
                MsgBox("Attenzione!File Adozioni Inesistente." & Chr(13) & Chr(10) & "Impossibile continuare.", MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            End If
            ' The old mdb is deleted first so that, if the zip lacks one, Importa fails to open it
            ' instead of importing stale data from an earlier file.
            If File.Exists(PercorsoImport & NomeFileMdb) Then File.Delete(PercorsoImport & NomeFileMdb)
            ' ExtractFile writes the entries into PercorsoImport, which is where Importa then
            ' opens Adozioni.mdb. An invalid entry or a corrupt zip ends up in the Catch below,
            ' with no import.
            ExtractFile()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        If Importa() = True Then
            lblNomeFile.Text = ""
            lblMessaggio.Text = ""
            lblMessaggio.Refresh()
            'Cancello file zip e file mdb
            If File.Exists(PercorsoImport & NomeFileZip) Then File.Delete(PercorsoImport & NomeFileZip)
            If File.Exists(PercorsoImport & NomeFileMdb) Then File.Delete(PercorsoImport & NomeFileMdb)
            'Adeguo le scuole alle agenzie
            Adegua_Scuole()
            'Stampare le scuole protocollate, stampare solo se la procedura è partita 
            If Flag = 0 Then
                ' Flag 0 (single download) always gets a success message and the offer to view the
                ' report.
                MsgBox("Importazione effettuata con successo.", MsgBoxStyle.Information, "Messaggio...")
                If MsgBox("Vuoi visualizzare l'anagrafica delle scuole pervenute in questo file?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Messaggio...") = vbYes Then
                    Stampa_ScuolePervenute()
                End If
            Else
                ' Flag 1 (batch) asks per file only when automatic printing is off. With it on,
                ' Scarica_Tutti_File_Adozioni asks once after every file has been processed.
                If chkStampaAutomatica.Checked = False Then
                    If MsgBox("Vuoi visualizzare l'anagrafica delle scuole pervenute in questo file?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Messaggio...") = vbYes Then
                        Stampa_ScuolePervenute()
                    End If
                End If
            End If
            ' Importa inserts this file's protocol rows with Esportato=0, and the report selects
            ' Esportato=0. Setting them to 1 here, after any report, keeps them out of the next
            ' one. With automatic printing ticked they stay at 0, so the batch's single report
            ' covers all files; Scarica_Tutti_File_Adozioni then marks them.
            If chkStampaAutomatica.Checked = False Then
                Aggiorna_Protocollo()
            End If
            ' The counter moves only on this success path, after the data is committed and the
            ' schools have been pruned.
            Aggiorna_Contatore_Import()
            lblMessaggio.Text = ""
            lblMessaggio.Refresh()
            ImpostaprgBar(100)
            Aggiorna_Situazione_Download()
        Else
            lblMessaggio.Text = ""
            lblMessaggio.Refresh()
            'Cancello file zip e file mdb
            If File.Exists(PercorsoImport & NomeFileZip) Then File.Delete(PercorsoImport & NomeFileZip)
            If File.Exists(PercorsoImport & NomeFileMdb) Then File.Delete(PercorsoImport & NomeFileMdb)
        End If
    End Sub
    ''' <summary>
    ''' Copies each table of Adozioni.mdb into SQL Server inside one SqlTransaction. It reads with
    ''' an OleDb reader and writes with a single reused SqlCommand whose text is rebuilt for every
    ''' row. Commit happens only after every table and the final clean-up updates have run. Any
    ''' exception rolls everything back, closes both connections, shows the last statement built
    ''' together with the error and returns False.
    ''' </summary>
    Private Function Importa() As Boolean
        Dim stringSql As String = ""
        Dim PathFileAccess As String
        Dim cmd As New OleDbCommand
        Dim cmdSql As New SqlCommand
        Dim rsTmp As OleDbDataReader
        Dim Tras As SqlTransaction

        'Stabilisco path e nome file mdb
        PathFileAccess = PercorsoImport & "Adozioni.mdb"

        Dim ConnAccess As New OleDbConnection(GetConnectionStringMdb(PathFileAccess))
        Dim ConnSQL As New SqlConnection(GetConnectionString)
        Dim ContaFile As Long = 0
        Dim myData As DateTime

        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        ' The wait form is shown for the whole import. It is closed on both the success path and
        ' the error path.
        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
        ' The function name serves as the result variable. It starts True and is set False only in
        ' the Catch block.
        Importa = True
        Try
            'Apro connessione Sql in master
            ConnSQL.Open()
            'Apro connessione Access
            ConnAccess.Open()

            'Apro transazione
            Tras = ConnSQL.BeginTransaction()

            ' Runs first, inside the transaction: every protocol row already present is marked
            ' exported. After the Protocollo loop below, the only rows with Esportato=0 are this
            ' file's, which is what Stampa_ScuolePervenute selects.
            cmdSql.CommandText = "Update Protocollo Set Esportato=1"
            cmdSql.CommandType = CommandType.Text
            cmdSql.Connection = ConnSQL
            cmdSql.Transaction = Tras
            ' CommandTimeout 0 means no time limit. It is set again on each use because the same
            ' command object is reused for every statement.
            cmdSql.CommandTimeout = 0
            cmdSql.ExecuteNonQuery()

            'Importo le scuole
            StoImportando(1)
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnAccess
            ' The row count is passed to ImpostaprgBar. The loop below steps once per distinct
            ' code, so its step count can be lower than this figure when codes repeat.
            cmd.CommandText = "SELECT Count(*) FROM Scuole"
            ContaFile = cmd.ExecuteScalar
            ImpostaprgBar(ContaFile)
            Me.Refresh()
            ' Schools are replaced per code rather than by emptying the table. Each distinct
            ' CodScuola in the file has its Scuole and MappaScuola rows deleted, so schools absent
            ' from the file keep their data.
            cmd.CommandText = "Select Distinct CodScuola From Scuole"
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnAccess
            rsTmp = cmd.ExecuteReader()
            Me.Refresh()
            Do While rsTmp.Read
                frmInizio.stsProgressBar.PerformStep()
                stringSql = "Delete From Scuole Where CodScuola =@CodScuola;"
                cmdSql.CommandText = stringSql
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = ConnSQL
                cmdSql.CommandTimeout = 0
                cmdSql.Transaction = Tras
                ' Parameters are cleared before adding @CodScuola because cmdSql is reused. The
                ' MappaScuola delete below depends on this parameter still being attached.
                cmdSql.Parameters.Clear()
                cmdSql.Parameters.AddWithValue("@CodScuola", rsTmp("CodScuola").ToString)
                cmdSql.ExecuteNonQuery()

                ' Reuses the @CodScuola value added for the Scuole delete, so no parameter is
                ' added here.
                stringSql = "Delete From MappaScuola Where CodScuola =@CodScuola;"
                cmdSql.CommandText = stringSql
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = ConnSQL
                cmdSql.CommandTimeout = 0
                cmdSql.Transaction = Tras
                cmdSql.ExecuteNonQuery()
            Loop
            ' Cleared so the concatenated INSERT statements that follow run with no leftover
            ' parameter.
            cmdSql.Parameters.Clear()
            rsTmp.Close()
            ImpostaprgBar(ContaFile)
            Me.Refresh()

            ' Second pass over Scuole inserts every row. Text fields are trimmed and passed
            ' through ScriviTesto before being quoted, while IdComune, IdProvincia and IdRegione
            ' are concatenated as read.
            cmd.CommandText = "SELECT [CodScuola], [ExCodice], [NomeScuola], [Indirizzo], [Frazione], [Cap], [IdComune], [IdProvincia], [IdRegione], [Telefono], [Telefono2], [Fax], [Email], [Sito], [SeVar], [DataVariazione], [CodSede], [TipoIstituto], [Distretto] FROM Scuole"
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnAccess
            rsTmp = cmd.ExecuteReader()
            Do While rsTmp.Read
                frmInizio.stsProgressBar.PerformStep()
                stringSql = "Insert dbo.Scuole([CodScuola], [ExCodice], [NomeScuola], [Indirizzo], [Frazione], [Cap], [IdComune], [IdProvincia], [IdRegione], "
                stringSql = stringSql & " [Telefono], [Telefono2], [Fax], [Email], [Sito], [SeVar], [DataVariazione], [CodSede], [TipoIstituto], [Distretto])"
                stringSql = stringSql & " Values("
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodScuola").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("ExCodice").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("NomeScuola").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Indirizzo").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Frazione").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Cap").ToString.Trim) & "',"

                stringSql += "'" & rsTmp("IdComune") & "',"
                stringSql += "'" & rsTmp("IdProvincia") & "',"
                stringSql += "'" & rsTmp("IdRegione") & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Telefono").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Telefono2").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Fax").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Email").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Sito").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("SeVar").ToString.Trim) & "',"
                ' IsDate rather than IsDBNull is used here: any value that is not a date, NULL
                ' included, is written as SQL NULL.
                If IsDate(rsTmp("DataVariazione")) Then
                    myData = CDate(rsTmp("DataVariazione"))
                    ' The format gives year, month and day with no separators and escapes the
                    ' colons, so the literal uses ':' whatever time separator the current culture
                    ' has. SQL Server reads this unseparated date form the same way under any
                    ' language or DATEFORMAT setting.
                    stringSql = stringSql & "'" & ScriviTesto(myData.ToString("yyyyMMdd HH\:mm\:ss")) & "',"
                Else
                    stringSql += "Null,"
                End If
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodSede").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("TipoIstituto").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Distretto").ToString.Trim) & "')"
                cmdSql.CommandText = stringSql
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = ConnSQL
                cmdSql.CommandTimeout = 0
                cmdSql.Transaction = Tras
                cmdSql.ExecuteNonQuery()
            Loop
            rsTmp.Close()

            'Importo la mappascuole
            StoImportando(2)
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnAccess
            ' MappaScuola rows were already deleted per school in the first Scuole pass, so this
            ' section only inserts.
            cmd.CommandText = "SELECT Count(*) FROM MappaScuola"
            ContaFile = cmd.ExecuteScalar
            ImpostaprgBar(ContaFile)
            Me.Refresh()
            cmd.CommandText = "Select IdMappaScuola, CodScuola, TipoScuola, CodSpr, CodSpe, Sezione, Classe, Alunni, Suffisso, Licei, Classico, TipoInserimento, NumDelibera, DataDelibera, CausaleSforamento, TestoMotivo, FlagTetto, TettoSpesa, Spesa, AlunniNonVedenti, AlunniIpovedenti, AlunniDislessici, Cod_Tet, NProt, DataProt FROM MappaScuola"
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnAccess
            rsTmp = cmd.ExecuteReader()
            Do While rsTmp.Read
                frmInizio.stsProgressBar.PerformStep()
                stringSql = "Insert dbo.MappaScuola(IdMappaScuola, CodScuola, TipoScuola, CodSpr, CodSpe, Sezione, Classe, Alunni,"
                stringSql = stringSql & " Suffisso, Licei, Classico, TipoInserimento, NumDelibera, DataDelibera, CausaleSforamento, "
                stringSql = stringSql & " TestoMotivo, FlagTetto, TettoSpesa, Spesa, AlunniNonVedenti, AlunniIpovedenti, AlunniDislessici, Cod_Tet, NProt, DataProt)"
                stringSql = stringSql & " Values("
                ' IdMappaScuola is written from the file's value, so the rows keep their source
                ' identifiers.
                stringSql += "'" & rsTmp("IdMappaScuola") & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodScuola").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("TipoScuola").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodSpr").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodSpe").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Sezione").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Classe").ToString.Trim) & "',"
                stringSql += "'" & rsTmp("Alunni") & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Suffisso").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Licei").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Classico").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("TipoInserimento").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("NumDelibera").ToString.Trim) & "',"
                ' Same IsDate rule as DataVariazione: anything that is not a date becomes NULL.
                ' The formatted date is quoted directly, without ScriviTesto.
                If IsDate(rsTmp("DataDelibera")) Then
                    myData = CDate(rsTmp("DataDelibera"))
                    stringSql = stringSql & "'" & myData.ToString("yyyyMMdd HH\:mm\:ss") & "',"
                Else
                    stringSql += "Null,"
                End If
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Causalesforamento").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("TestoMotivo").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("FlagTetto").ToString.Trim) & "',"
                ' TettoSpesa and Spesa go through ScriviDecimale, and the pupil counts below go
                ' through ScriviNumero. Every result is still wrapped in quotes.
                stringSql += "'" & ScriviDecimale(rsTmp("TettoSpesa").ToString) & "',"
                stringSql += "'" & ScriviDecimale(rsTmp("Spesa").ToString) & "',"
                stringSql += "'" & ScriviNumero(rsTmp("AlunniNonVedenti").ToString) & "',"
                stringSql += "'" & ScriviNumero(rsTmp("AlunniIpoVedenti").ToString) & "',"
                stringSql += "'" & ScriviNumero(rsTmp("AlunniDislessici").ToString) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("Cod_tet").ToString.Trim) & "',"
                stringSql = stringSql & "'" & ScriviTesto(rsTmp("NProt").ToString.Trim) & "',"
                ' DataProt is the last value, so both branches close the VALUES list with ')'.
                If IsDate(rsTmp("DataProt")) Then
                    myData = CDate(rsTmp("DataProt"))
                    stringSql = stringSql & "'" & myData.ToString("yyyyMMdd HH\:mm\:ss") & "')"
                Else
                    stringSql += "Null)"
                End If
                cmdSql.CommandText = stringSql
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = ConnSQL
                cmdSql.CommandTimeout = 0
                cmdSql.Transaction = Tras
                cmdSql.ExecuteNonQuery()
            Loop
            rsTmp.Close()

            'Importo la tabella libri
            StoImportando(4)
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnAccess
            ' Libri is not merged per code. Elimina_Dati_Tabella empties the whole table inside
            ' the transaction before the insert loop.
            cmd.CommandText = "SELECT Count(*) FROM Libri"
            ContaFile = cmd.ExecuteScalar
            ImpostaprgBar(ContaFile)
            Me.Refresh()
            Elimina_Dati_Tabella(Tras, "Libri", ConnSQL)
            stringSql = "SELECT [DATA], [UTENTE], [ANN], [CDPAR], [CODAGG], [AUTORE], [DEPAR], [CODMAT], [CODED], [CODROM], [CODLIB], [CODOPE], [VOL], [VOLB], "
            stringSql = stringSql & " [CODDIS], [CODBAR], [PREZZO], [EURO], [VARIATO], [DATPRE], [CONTROLLO], [TIPSCU], [CL1], [CL2], [CL3], [CL4], [CL5], [TIPSCU1], "
            stringSql = stringSql & " [TIPSCU2], [TIPSCU3], [PAGINE], [PAGINE1], [NOVITA], [SCONTO], [TIPLIB], [ALIVA], [ESAURITO], [NOTAC], [SCORTA], [RIORDI], [UBICAZ], [ESPORT], [CodISBN] "
            stringSql = stringSql & " FROM Libri"
            cmd.CommandText = stringSql
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnAccess
            rsTmp = cmd.ExecuteReader()
            Do While rsTmp.Read
                frmInizio.stsProgressBar.PerformStep()
                stringSql = "Insert dbo.Libri ([DATA], [UTENTE], [ANN], [CDPAR], [CODAGG], [AUTORE], [DEPAR], [CODMAT], [CODED], [CODROM], [CODLIB], [CODOPE], [VOL], [VOLB], "
                stringSql = stringSql & " [CODDIS], [CODBAR], [PREZZO], [EURO], [VARIATO], [DATPRE], [CONTROLLO], [TIPSCU], [CL1], [CL2], [CL3], [CL4], [CL5], [TIPSCU1], "
                stringSql = stringSql & " [TIPSCU2], [TIPSCU3], [PAGINE], [PAGINE1], [NOVITA], [SCONTO], [TIPLIB], [ALIVA], [ESAURITO], [NOTAC], [SCORTA], [RIORDI], [UBICAZ], [ESPORT], [CodISBN]) "
                stringSql = stringSql & " Values("
                ' Libri checks IsDBNull instead of IsDate. A non-NULL Data that CDate cannot
                ' convert raises an exception, which rolls back the whole import.
                If Not IsDBNull(rsTmp("Data")) Then
                    myData = CDate(rsTmp("Data"))
                    stringSql = stringSql & "'" & myData.ToString("yyyyMMdd HH\:mm\:ss") & "',"
                Else
                    stringSql = stringSql & "Null,"
                End If
                If Not IsDBNull(rsTmp("Utente")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Utente").ToString.Trim) & "',"
                Else
                    stringSql = stringSql & "'',"
                End If
                If Not IsDBNull(rsTmp("Ann")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Ann").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                ' A NULL number defaults to an unquoted 0 and a NULL text field to ''. A present
                ' CdPar is concatenated without quotes or ScriviNumero.
                If Not IsDBNull(rsTmp("CdPar")) Then
                    stringSql += (rsTmp("CdPar") & ",")
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("CodAgg")) Then
                    stringSql += ScriviNumero(rsTmp("CodAgg")) & ","
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("Autore")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Autore").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("Depar")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Depar").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("CodMat")) Then
                    stringSql = stringSql & ScriviNumero(rsTmp("CodMat")) & ","
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("codEd")) Then
                    stringSql = stringSql & ScriviNumero(rsTmp("codEd")) & ","
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("codRom")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("codRom").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("CodLib")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodLib").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("CodOpe")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodOpe").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("Vol")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Vol").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("Volb")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("VolB").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("codDis")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("coddis").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("codBar")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("codbar").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                ' prezzo and euro are quoted after ScriviDecimale when present, and fall back to
                ' an unquoted 0 when NULL.
                If Not IsDBNull(rsTmp("prezzo")) Then
                    stringSql += "'" & ScriviDecimale(rsTmp("prezzo")) & "',"
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("euro")) Then
                    stringSql += "'" & ScriviDecimale(rsTmp("euro")) & "',"
                Else
                    stringSql += "0,"
                End If

                If Not IsDBNull(rsTmp("variato")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("variato").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                ' Aggiunti i campi DATPRE e NOTAC
                If Not IsDBNull(rsTmp("datpre")) Then
                    myData = CDate(rsTmp("datpre"))
                    stringSql = stringSql & "'" & myData.ToString("yyyyMMdd HH\:mm\:ss") & "',"
                Else
                    stringSql += "Null,"
                End If
                If Not IsDBNull(rsTmp("controllo")) Then
                    ' controllo goes to ScriviTesto without ToString.Trim, so any surrounding
                    ' spaces are kept.
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("controllo")) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("tipscu")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("tipscu").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("cl1")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("cl1").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("cl2")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("cl2").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("cl3")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("cl3").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("cl4")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("cl4").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("cl5")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("cl5").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("tipscu1")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("tipscu1").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("tipscu2")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("tipscu2").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("tipscu3")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("tipscu3").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                ' pagine, scorta and riordi use ScriviNumero inside quotes when present and an
                ' unquoted 0 when NULL, while pagine1 is treated as text.
                If Not IsDBNull(rsTmp("pagine")) Then
                    stringSql = stringSql & "'" & ScriviNumero(rsTmp("pagine")) & "',"
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("pagine1")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("pagine1").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("novita")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("novita").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                ' sconto follows the same rule as prezzo: quoted ScriviDecimale output, or 0 for
                ' NULL.
                If Not IsDBNull(rsTmp("sconto")) Then
                    stringSql += "'" & ScriviDecimale(rsTmp("sconto")) & "',"
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("tiplib")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("tiplib").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("aliva")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("aliva").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("esaurito")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("esaurito").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("notac")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("notac").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("scorta")) Then
                    stringSql = stringSql & "'" & ScriviNumero(rsTmp("scorta")) & "',"
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("riordi")) Then
                    stringSql = stringSql & "'" & ScriviNumero(rsTmp("riordi")) & "',"
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("ubicaz")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("ubicaz").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("esport")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("esport").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("codisbn")) Then
                    ' codisbn is the last column, so its branches close the VALUES list.
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("codISBN").ToString.Trim) & "')"
                Else
                    stringSql += "'')"
                End If
                ' Each row runs as its own statement on the transaction. Nothing is batched, so a
                ' large Libri table means one round trip per book.
                cmdSql.CommandText = stringSql
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = ConnSQL
                cmdSql.CommandTimeout = 0
                cmdSql.Transaction = Tras
                cmdSql.ExecuteNonQuery()
            Loop
            rsTmp.Close()

            'Importo la tabella adozioni
            StoImportando(5)
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnAccess
            ' COUNT(CodScuola) counts the non-NULL codes over all rows. DISTINCT applies to the
            ' single result row, not to the codes, so the figure is the number of adoption rows
            ' that have a code.
            cmd.CommandText = "Select Distinct count(CodScuola) From Adozioni"
            ContaFile = cmd.ExecuteScalar
            ImpostaprgBar(ContaFile)
            ' As with schools, adoptions and protocol rows are replaced per school. Every code
            ' present in the file's Adozioni first loses its existing Adozioni and Protocollo
            ' rows.
            cmd.CommandText = "Select Distinct CodScuola From Adozioni"
            rsTmp = cmd.ExecuteReader()
            Me.Refresh()
            Do While rsTmp.Read
                frmInizio.stsProgressBar.PerformStep()
                stringSql = "Delete From Adozioni Where Adozioni.CodScuola =@CodScuola"
                cmdSql.CommandText = stringSql
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = ConnSQL
                cmdSql.CommandTimeout = 0
                cmdSql.Transaction = Tras
                cmdSql.Parameters.Clear()
                cmdSql.Parameters.AddWithValue("@CodScuola", rsTmp("CodScuola").ToString)
                cmdSql.ExecuteNonQuery()

                ' Protocol rows of these schools are removed here. The Protocollo section further
                ' down inserts the file's rows with Esportato=0.
                stringSql = "Delete From Protocollo Where Protocollo.CodScuola=@CodScuola"
                cmdSql.CommandText = stringSql
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = ConnSQL
                cmdSql.CommandTimeout = 0
                cmdSql.Transaction = Tras
                cmdSql.ExecuteNonQuery()
            Loop
            cmdSql.Parameters.Clear()
            rsTmp.Close()
            ImpostaprgBar(ContaFile)
            stringSql = "Select [IdAdozioni], [CodTipoScuola], [CodScuola], [Classe], [Sezione], [CodSperimentazione], [CodSpecializzazione], [Combinazione], [CodISBN], "
            stringSql += "[CodMateria], [CodEditore], [NuovaAdozione], [Consigliato], [DaAcquistare], [Disciplina], [CodProdotto], [AnnoAdo], [Tipologia], [CodTet] From Adozioni"
            cmd.CommandText = stringSql
            rsTmp = cmd.ExecuteReader()
            Me.Refresh()
            Do While rsTmp.Read
                frmInizio.stsProgressBar.PerformStep()
                stringSql = "Insert dbo.Adozioni ([IdAdozioni], [CodTipoScuola], [CodScuola], [Classe], [Sezione], [CodSperimentazione], [CodSpecializzazione], [Combinazione], [CodISBN],  "
                stringSql = stringSql & "[CodMateria], [CodEditore], [NuovaAdozione], [Consigliato], [DaAcquistare], [Disciplina], [CodProdotto], [AnnoAdo], [Tipologia], [CodTet],[PossessoAgenti])"
                stringSql = stringSql & " Values("
                stringSql += "'" & rsTmp("IdAdozioni") & "',"
                If Not IsDBNull(rsTmp("CodTipoScuola")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodTipoScuola").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("CodScuola")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodScuola").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("Classe")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Classe").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("Sezione")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Sezione").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("CodSperimentazione")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodSperimentazione").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("CodSpecializzazione")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodSpecializzazione").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("Combinazione")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Combinazione").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("codISBN")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("codISBN").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("codMateria")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodMateria").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("codEditore")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodEditore").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("NuovaAdozione")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("NuovaAdozione").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("Consigliato")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Consigliato").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("DaAcquistare")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("DaAcquistare").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("Disciplina")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Disciplina").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("codProdotto")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("codProdotto").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                ' annoAdo is quoted after ScriviNumero, or an unquoted 0 when NULL.
                If Not IsDBNull(rsTmp("annoAdo")) Then
                    stringSql = stringSql & "'" & ScriviNumero(rsTmp("annoAdo")) & "',"
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("Tipologia")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("Tipologia")) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("CodTet")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodTet").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                'A partire dalla versione 1.0.7.6 abbimao aggiunto il flag possessoagenti
                'alla tabella adozioni
                If Not IsDBNull(rsTmp("DaAcquistare")) Then
                    ' PossessoAgenti follows DaAcquistare: a trimmed 'N' gives 'N', 'S' gives 'S',
                    ' and anything else or NULL gives ''. The comparison is case-sensitive, so 's'
                    ' also gives ''.
                    If rsTmp("DaAcquistare").ToString.Trim = "N" Then
                        stringSql += "'N')"
                    ElseIf rsTmp("DaAcquistare").ToString.Trim = "S" Then
                        stringSql += "'S')"
                    Else
                        stringSql += "'')"
                    End If
                Else
                    stringSql += "'')"
                End If
                cmdSql.CommandText = stringSql
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = ConnSQL
                cmdSql.CommandTimeout = 0
                cmdSql.Transaction = Tras
                cmdSql.ExecuteNonQuery()
            Loop
            rsTmp.Close()


            ' Protocol rows are inserted, not merged. The per-school delete above has already
            ' cleared the rows of the schools found in Adozioni.
            StoImportando(6)
            'Importo la tabella protocollo
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnAccess
            cmd.CommandText = "SELECT Count(*) FROM Protocollo"
            ContaFile = cmd.ExecuteScalar
            ImpostaprgBar(ContaFile)
            stringSql = "SELECT NumProtocollo,DataProtocollo,CodScuola,DataEsportazione FROM Protocollo"
            cmd.CommandText = stringSql
            rsTmp = cmd.ExecuteReader()
            ImpostaprgBar(ContaFile)
            Me.Refresh()
            Do While rsTmp.Read
                frmInizio.stsProgressBar.PerformStep()
                stringSql = "Insert dbo.Protocollo (NumProtocollo,DataProtocollo,CodScuola,DataEsportazione,Esportato,Stampato) "
                stringSql = stringSql & " Values("
                If Not IsDBNull(rsTmp("NumProtocollo")) Then
                    ' NumProtocollo, DataProtocollo and DataEsportazione are concatenated in their
                    ' default string form without ScriviTesto. The dates therefore follow the
                    ' current culture's format, not the fixed yyyyMMdd form used for other tables.
                    stringSql = stringSql & "'" & rsTmp("NumProtocollo") & "',"
                Else
                    stringSql += "0,"
                End If
                If Not IsDBNull(rsTmp("DataProtocollo")) Then
                    stringSql = stringSql & "'" & rsTmp("DataProtocollo") & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("CodScuola")) Then
                    stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodScuola").ToString.Trim) & "',"
                Else
                    stringSql += "'',"
                End If
                If Not IsDBNull(rsTmp("DataEsportazione")) Then
                    stringSql = stringSql & "'" & rsTmp("DataEsportazione") & "',"
                Else
                    stringSql += "null,"
                End If
                ' Esportato=0 marks these rows as new for the report, and Stampato starts at 0.
                stringSql += "0,0)"
                cmdSql.CommandText = stringSql
                cmdSql.CommandType = CommandType.Text
                cmdSql.Connection = ConnSQL
                cmdSql.CommandTimeout = 0
                cmdSql.Transaction = Tras
                cmdSql.ExecuteNonQuery()
            Loop
            rsTmp.Close()

            ' The tables from here on are optional. tbExistsAccess lets a file that lacks one
            ' still import, and the SQL copy of that table is left untouched. A table that is
            ' present is emptied with Elimina_Dati_Tabella and reloaded in full.
            If tbExistsAccess(ConnAccess, "CombinazioniTipoSprSpe") Then
                StoImportando(7)
                'Importo la tabella combinazioni scuola
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM CombinazioniTipoSprSpe"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "CombinazioniTipoSprSpe", ConnSQL)
                stringSql = "SELECT CodTipoSc, CodSpr, CodSpe, Descrizione FROM CombinazioniTipoSprSpe"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.CombinazioniTipoSprSpe (CodTipoSc, CodSpr, CodSpe, Descrizione) "
                    stringSql = stringSql & " Values("
                    If Not IsDBNull(rsTmp("CodTipoSc")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodTipoSc").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("CodSpr")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodSpr").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("CodSpe")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodSpe").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Descrizione")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Descrizione").ToString.Trim) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            ' Editori is replaced entirely. Every column, codes included, is written as trimmed,
            ' quoted text, or '' when NULL.
            If tbExistsAccess(ConnAccess, "Editori") Then
                StoImportando(8)
                'Importo la tabella editori
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM Editori"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "Editori", ConnSQL)
                stringSql = "SELECT [CODED], [CODAGG], [SIGLA], [EDITORE], [EDITOREAIE], [INDI], [CAP], [COMUNE], [PRO], [GESTITO], [CODEDALT], [DISTRIB], [RAGGEDI], [TEL], [TEL2], [FAX], [INTERNET], [EMAIL] FROM Editori"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.Editori([CODED], [CODAGG], [SIGLA], [EDITORE], [EDITOREAIE], [INDI], [CAP], [COMUNE], [PRO], [GESTITO], [CODEDALT], [DISTRIB], [RAGGEDI], [TEL], [TEL2], [FAX], [INTERNET], [EMAIL]) "
                    stringSql = stringSql & " Values("
                    ' CodEd and CodAgg are numbers in the Libri section but are written here as
                    ' quoted text through ScriviTesto.
                    If Not IsDBNull(rsTmp("CodEd")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodEd").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("CodAgg")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodAgg").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Sigla")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Sigla").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Editore")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Editore").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("EditoreAie")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("EditoreAie").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Indi")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Indi").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("cap")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Cap").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Comune")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Comune").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Pro")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Pro").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Gestito")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Gestito").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("CodeDalt")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodeDAlt").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Distrib")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Distrib").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("RaggEdi")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("RaggEdi").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Tel")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Tel").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Tel2")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Tel2").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Fax")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Fax").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Internet")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Internet").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Email")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Email").ToString.Trim) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Discipline aie
            If tbExistsAccess(ConnAccess, "DisciplineAie") Then
                ' The label text for this step comes from the entry for 9 in StoImportando's
                ' Select Case.
                StoImportando(9)
                'Importo la tabella DisciplineAie
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM DisciplineAie"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "DisciplineAie", ConnSQL)
                stringSql = "Select [Descrizione] FROM DisciplineAie"
                cmd.CommandText = stringSql
                cmdSql.CommandTimeout = 0
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.DisciplineAie(Descrizione) "
                    stringSql = stringSql & " Values("
                    If Not IsDBNull(rsTmp("Descrizione")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Descrizione").ToString.Trim) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Importo la tabella Comuni
            If tbExistsAccess(ConnAccess, "Comuni") Then
                ' IdComune and IdProvincia are quoted as read, or an unquoted 0 when NULL. The
                ' other columns go through ScriviTesto.
                StoImportando(14)
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM Comuni"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "Comuni", ConnSQL)
                stringSql = "SELECT [IDComune], [IDProvincia], [Comune], [CodiceComuneDiNascita], [CAP] FROM Comuni"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.Comuni([IDComune], [IDProvincia], [Comune], [CodiceComuneDiNascita], [CAP]) "
                    stringSql = stringSql & " Values("
                    If Not IsDBNull(rsTmp("IdComune")) Then
                        stringSql = stringSql & "'" & rsTmp("IdComune") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdProvincia")) Then
                        stringSql = stringSql & "'" & rsTmp("IdProvincia") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("Comune")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Comune").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("CodiceComuneDiNascita")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodiceComuneDiNascita").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Cap")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Cap").ToString.Trim) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Importo la tabella Province
            If tbExistsAccess(ConnAccess, "Province") Then
                ' Province, like Comuni, is fully reloaded. The school report later joins Scuole
                ' to both tables by their ids.
                StoImportando(15)
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM Province"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "Province", ConnSQL)
                stringSql = "SELECT [IDProvincia], [IDRegione], [Provincia], [NomeProvincia], [CapoluogoProvincia] FROM Province"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.Province([IDProvincia], [IDRegione], [Provincia], [NomeProvincia], [CapoluogoProvincia]) "
                    stringSql = stringSql & " Values("
                    If Not IsDBNull(rsTmp("IdProvincia")) Then
                        stringSql = stringSql & "'" & rsTmp("IdProvincia") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdRegione")) Then
                        stringSql = stringSql & "'" & rsTmp("IdRegione") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("Provincia")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Provincia").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("NomeProvincia")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("NomeProvincia").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("CapoluogoProvincia")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CapoluogoProvincia").ToString.Trim) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Materie
            If tbExistsAccess(ConnAccess, "Materie") Then
                StoImportando(16)
                'Importo la tabella Materie
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM Materie"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "Materie", ConnSQL)
                stringSql = "SELECT [ANN], [COD], [CODAGG], [SIGLA], [PRIORITA], [CODMATERIA], [DESCRI] FROM Materie"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.Materie([ANN], [COD], [CODAGG], [SIGLA], [PRIORITA], [CODMATERIA], [DESCRI]) "
                    stringSql = stringSql & " Values("
                    ' Every Materie column, Priorita included, is written as trimmed text, or ''
                    ' when NULL.
                    If Not IsDBNull(rsTmp("Ann")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Ann").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Cod")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Cod").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("codAgg")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("codAgg").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Sigla")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Sigla").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Priorita")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Priorita").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("codMateria")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("codMateria").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Descri")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Descri").ToString.Trim) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Anagrafica sforamenti
            If tbExistsAccess(ConnAccess, "Anagrafica_Sforamenti") Then
                StoImportando(18)
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM Anagrafica_Sforamenti"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "Anagrafica_Sforamenti", ConnSQL)
                stringSql = "SELECT [CauSfo], [Descrizione] FROM Anagrafica_sforamenti"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.Anagrafica_sforamenti([CauSfo], [Descrizione]) "
                    stringSql = stringSql & " Values("
                    ' Anagrafica_Sforamenti is reloaded whole with just the cause code and its
                    ' description.
                    If Not IsDBNull(rsTmp("CauSfo")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CauSfo").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Descrizione")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Descrizione").ToString.Trim) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Importo la tabella TmpSostituzione
            If tbExistsAccess(ConnAccess, "tmpSostituzione") Then
                ' StoImportando has no case for 22, so the label for this step shows only its
                ' prefix text.
                StoImportando(22)
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM tmpSostituzione"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "tmpSostituzione", ConnSQL)
                stringSql = "SELECT [CodScuola], [NewIsbn], [TotLibriPrima], [TotLibriDopo] FROM tmpSostituzione"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.tmpSostituzione([CodScuola], [NewIsbn], [TotLibriPrima], [TotLibriDopo]) "
                    stringSql = stringSql & " Values("
                    If Not IsDBNull(rsTmp("CodScuola")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodScuola").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    ' NewIsbn and the two totals pass through ScriviTesto without Trim, so any
                    ' spaces in the file are kept.
                    If Not IsDBNull(rsTmp("NewISBN")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("NewIsbn").ToString) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("TotLibriPrima")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("TotLibriPrima").ToString) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("TotLibriDopo")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("TotLibriDopo").ToString) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Inizio con le tabelle modificate alla versione 2
            If tbExistsAccess(ConnAccess, "AgenzieAlnerel") Then
                ' The source is read with SELECT *, but the INSERT names its 31 columns and reads
                ' each one by name. Extra source columns are ignored, while a missing one raises
                ' an exception and rolls the import back.
                StoImportando(10)
                'Importo la tabella AgenzieAlnerel
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM AgenzieAlnerel"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "AgenzieAlnerel", ConnSQL)
                stringSql = "SELECT * FROM AgenzieAlnerel"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.AgenzieAlnerel([IdAgenziaAlnerel], [IdSezione], [Data], [DisPro], [Codice], [CodAgg], [CodCli], "
                    stringSql = stringSql & "[RagSoc], [Indirizzo], [Cap], [IdComune], [IdProvincia], [IdRegione], [Piva], [Telefono], [Telefono2], [Fax], [Email], [Sito], [Note], [Flag_dg], [FlagSta], [Adoz], [ggAper], [OraAper], [Memo1], [MemoPro], [Esport], [Controllo], [ContEsport], [FlagDistretti]) "
                    stringSql = stringSql & " Values("
                    If Not IsDBNull(rsTmp("IdAgenziaAlnerel")) Then
                        stringSql = stringSql & "'" & rsTmp("IdAgenziaAlnerel") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdSezione")) Then
                        stringSql = stringSql & "'" & rsTmp("IdSezione") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    ' Data uses the same unseparated date format as the other tables, or NULL.
                    If Not IsDBNull(rsTmp("Data")) Then
                        myData = CDate(rsTmp("Data"))
                        stringSql = stringSql & "'" & myData.ToString("yyyyMMdd HH\:mm\:ss") & "',"
                    Else
                        stringSql += "Null,"
                    End If
                    If Not IsDBNull(rsTmp("DisPro")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("DisPro").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Codice")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Codice").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    ' CodAgg, Adoz and ContEsport are written as quoted text when present but fall
                    ' back to an unquoted 0 when NULL.
                    If Not IsDBNull(rsTmp("CodAgg")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodAgg").ToString.Trim) & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("CodCli")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodCli").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("RagSoc")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("RagSoc").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Indirizzo")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Indirizzo").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Cap")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Cap").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("IdComune")) Then
                        stringSql = stringSql & "'" & rsTmp("IdComune") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdProvincia")) Then
                        stringSql = stringSql & "'" & rsTmp("IdProvincia") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdRegione")) Then
                        stringSql = stringSql & "'" & rsTmp("IdRegione") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("Piva")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Piva").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Telefono")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Telefono").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Telefono2")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Telefono2").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("fax")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Fax").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("email")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Email").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("sito")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Sito").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("note")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Note").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("flag_dg")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Flag_dg").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("flagsta")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("FlagSta").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Adoz")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Adoz").ToString.Trim) & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("ggAper")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("ggAper").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("OraAper")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("OraAper").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Memo1")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Memo1").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("MemoPro")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("MemoPro").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Esport")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Esport").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Controllo")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Controllo").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("ContEsport")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("ContEsport").ToString.Trim) & "',"
                    Else
                        stringSql += "0,"
                    End If
                    ' FlagDistretti is the last column, so its branches close the VALUES list,
                    ' with an unquoted 0 for NULL.
                    If Not IsDBNull(rsTmp("FlagDistretti")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("FlagDistretti").ToString.Trim) & "')"
                    Else
                        stringSql += "0)"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            ' These rows feed Adegua_Scuole, which sums ScuoleSU, ScuoleMM and ScuoleEE per
            ' province for the current agency once this import has committed.
            If tbExistsAccess(ConnAccess, "AgenzieProvince") Then
                StoImportando(11)
                'Importo la tabella AgenziaProvince
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM AgenzieProvince"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "AgenzieProvince", ConnSQL)
                stringSql = "SELECT * FROM AgenzieProvince"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.AgenzieProvince([IdAgenzia], [IdProvincia], [ScuoleSU], [ScuoleMM], [ScuoleEE], [CodEd]) "
                    stringSql = stringSql & " Values("
                    If Not IsDBNull(rsTmp("IdAgenzia")) Then
                        stringSql = stringSql & "'" & rsTmp("IdAgenzia") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdProvincia")) Then
                        stringSql = stringSql & "'" & rsTmp("IdProvincia") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("ScuoleSU")) Then
                        stringSql = stringSql & "'" & rsTmp("ScuoleSU") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("ScuoleMM")) Then
                        stringSql = stringSql & "'" & rsTmp("ScuoleMM") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("ScuoleEE")) Then
                        stringSql = stringSql & "'" & rsTmp("ScuoleEE") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("CodEd")) Then
                        stringSql = stringSql & "'" & rsTmp("CodEd") & "')"
                    Else
                        stringSql += "0)"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Importo la tabella AgenziaDistretti
            If tbExistsAccess(ConnAccess, "AgenzieDistretti") Then
                ' The thirty district columns Dist001 to Dist030 are each copied as trimmed text,
                ' or '' when NULL, after the two id columns.
                StoImportando(20)
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM AgenzieDistretti"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "AgenzieDistretti", ConnSQL)
                stringSql = "SELECT * FROM AgenzieDistretti"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.AgenzieDistretti([IdAgenzia], [IdProvincia], [Dist001], [Dist002], [Dist003], [Dist004], [Dist005], "
                    stringSql = stringSql & "[Dist006], [Dist007], [Dist008], [Dist009], [Dist010], [Dist011], [Dist012], [Dist013], [Dist014], [Dist015], "
                    stringSql = stringSql & "[Dist016], [Dist017], [Dist018], [Dist019], [Dist020], [Dist021], [Dist022], [Dist023], [Dist024], [Dist025], "
                    stringSql = stringSql & "[Dist026], [Dist027], [Dist028], [Dist029], [Dist030]) "
                    stringSql = stringSql & " Values("
                    If Not IsDBNull(rsTmp("IdAgenzia")) Then
                        stringSql = stringSql & "'" & rsTmp("IdAgenzia") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdProvincia")) Then
                        stringSql = stringSql & "'" & rsTmp("IdProvincia") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("Dist001")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist001").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist002")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist002").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist003")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist003").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist004")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist004").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist005")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist005").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist006")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist006").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist007")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist007").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist008")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist008").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist009")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist009").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist010")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist010").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist011")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist011").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist012")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist012").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist013")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist013").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist014")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist014").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist015")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist015").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist016")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist016").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist017")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist017").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist018")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist018").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist019")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist019").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist020")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist020").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist021")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist021").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist022")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist022").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist023")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist023").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist024")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist024").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist025")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist025").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist026")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist026").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist027")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist027").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist028")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist028").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist029")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist029").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Dist030")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Dist030").ToString.Trim) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Adesso importo le tabelle socioAlnerel e socioAgenzie
            If tbExistsAccess(ConnAccess, "SocioAlnerel") Then
                StoImportando(12)
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM SocioAlnerel"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "SocioAlnerel", ConnSQL)
                stringSql = "SELECT * FROM SocioAlnerel"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.SocioAlnerel([idSocio], [IdAgenziaAlnerel], [IdSezione], [NumTessera], [Cognome], [Nome], [DataNasc], "
                    stringSql += "[Sesso], [IdComuneNasc], [IdProvinciaNasc], [CodFisc], [IdCaricaSezione],[IdCaricaNazionale], [Email], [ContEsport]) "
                    stringSql = stringSql & " Values("
                    ' In this table the numeric ids are concatenated without quotes, and NULL
                    ' becomes 0.
                    If Not IsDBNull(rsTmp("IdSocio")) Then
                        stringSql = stringSql & rsTmp("IdSocio") & ","
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdAgenziaAlnerel")) Then
                        stringSql = stringSql & rsTmp("IdAgenziaAlnerel") & ","
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdSezione")) Then
                        stringSql = stringSql & rsTmp("IdSezione") & ","
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("NumTessera")) Then
                        stringSql = stringSql & rsTmp("NumTessera") & ","
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("Cognome")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Cognome").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("Nome")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Nome").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    ' DataNasc follows the same date rule as the other tables: formatted, or NULL
                    ' when missing.
                    If Not IsDBNull(rsTmp("DataNasc")) Then
                        myData = CDate(rsTmp("DataNasc"))
                        stringSql = stringSql & "'" & myData.ToString("yyyyMMdd HH\:mm\:ss") & "',"
                    Else
                        stringSql += "Null,"
                    End If
                    If Not IsDBNull(rsTmp("Sesso")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Sesso").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("IdComuneNasc")) Then
                        stringSql = stringSql & rsTmp("IdComuneNasc") & ","
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdProvinciaNasc")) Then
                        stringSql = stringSql & rsTmp("IdProvinciaNasc") & ","
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("CodFisc")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodFisc").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("IdCaricaSezione")) Then
                        stringSql = stringSql & rsTmp("IdCaricaSezione") & ","
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdCaricaNazionale")) Then
                        stringSql = stringSql & rsTmp("IdCaricaNazionale") & ","
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("Email")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("Email").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    ' ContEsport is unquoted and closes the VALUES list.
                    If Not IsDBNull(rsTmp("ContEsport")) Then
                        stringSql = stringSql & rsTmp("ContEsport") & ")"
                    Else
                        stringSql += "0)"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Importo la tabella Socio Agenzie
            If tbExistsAccess(ConnAccess, "SocioAgenzie") Then
                StoImportando(13)
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM SocioAgenzie"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "SocioAgenzie", ConnSQL)
                stringSql = "SELECT * FROM SocioAgenzie"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.SocioAgenzie([IdSocio], [IdAgenzia], [IdQualifica]) "
                    stringSql = stringSql & " Values("
                    ' The three ids are quoted as read, with an unquoted 0 for NULL.
                    If Not IsDBNull(rsTmp("IdSocio")) Then
                        stringSql = stringSql & "'" & rsTmp("IdSocio") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdAgenzia")) Then
                        stringSql = stringSql & "'" & rsTmp("IdAgenzia") & "',"
                    Else
                        stringSql += "0,"
                    End If
                    If Not IsDBNull(rsTmp("IdQualifica")) Then
                        stringSql = stringSql & "'" & rsTmp("IdQualifica") & "')"
                    Else
                        stringSql += "0)"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            'Importo la tabella TipiScuola
            If tbExistsAccess(ConnAccess, "TipiScuola") Then
                StoImportando(21)
                cmd.CommandType = CommandType.Text
                cmd.Connection = ConnAccess
                cmd.CommandText = "SELECT Count(*) FROM TipiScuola"
                ContaFile = cmd.ExecuteScalar
                ImpostaprgBar(ContaFile)
                Elimina_Dati_Tabella(Tras, "TipiScuola", ConnSQL)
                stringSql = "SELECT * FROM TipiScuola"
                cmd.CommandText = stringSql
                rsTmp = cmd.ExecuteReader()
                ImpostaprgBar(ContaFile)
                Me.Refresh()
                Do While rsTmp.Read
                    frmInizio.stsProgressBar.PerformStep()
                    stringSql = "Insert dbo.TipiScuola([CodTipoSc], [DescTipoScuola], [ElencoTipiScuola], [OrdTipiScu]) "
                    stringSql = stringSql & " Values("
                    ' All four TipiScuola columns, OrdTipiScu included, are written as trimmed
                    ' text.
                    If Not IsDBNull(rsTmp("CodTipoSc")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("CodTipoSc").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("DescTipoScuola")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("DescTipoScuola").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("ElencoTipiScuola")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("ElencoTipiScuola").ToString.Trim) & "',"
                    Else
                        stringSql += "'',"
                    End If
                    If Not IsDBNull(rsTmp("OrdTipiScu")) Then
                        stringSql = stringSql & "'" & ScriviTesto(rsTmp("OrdTipiScu").ToString.Trim) & "')"
                    Else
                        stringSql += "'')"
                    End If
                    cmdSql.CommandText = stringSql
                    cmdSql.CommandType = CommandType.Text
                    cmdSql.Connection = ConnSQL
                    cmdSql.CommandTimeout = 0
                    cmdSql.Transaction = Tras
                    cmdSql.ExecuteNonQuery()
                Loop
                rsTmp.Close()
            End If

            ' Clean-up after all the loads: an empty or NULL CodSpe or CodSpr in
            ' CombinazioniTipoSprSpe becomes '.'. It runs even when the file carried no such
            ' table, so it also touches rows already there.
            cmdSql.CommandText = "UPDATE CombinazioniTipoSprSpe Set CodSpe='.' where isnull(CodSpe,'')='';"
            cmdSql.CommandType = CommandType.Text
            cmdSql.Connection = ConnSQL
            cmdSql.CommandTimeout = 0
            cmdSql.Transaction = Tras
            cmdSql.ExecuteNonQuery()
            cmdSql.CommandText = "UPDATE CombinazioniTipoSprSpe Set CodSpr='.' where isnull(CodSpr,'')='';"
            cmdSql.CommandType = CommandType.Text
            cmdSql.Connection = ConnSQL
            cmdSql.CommandTimeout = 0
            cmdSql.Transaction = Tras
            cmdSql.ExecuteNonQuery()

            ' Commit comes after every table has loaded, so the database gets either the whole
            ' file or none of it. The Adegua_Scuole deletions that follow run outside this
            ' transaction.
            Tras.Commit()
            ConnAccess.Close()
            ConnSQL.Close()

            SplashScreenManager.CloseForm(False)
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            SplashScreenManager.CloseForm(False)
            ' Tras is still Nothing when the failure happened while opening a connection, before
            ' BeginTransaction.
            If Tras IsNot Nothing Then Tras.Rollback()
            ConnAccess.Close()
            ConnSQL.Close()
            Importa = False
            ' stringSql holds the last statement built. The message therefore shows the row being
            ' inserted, or an earlier statement when the error came from the Access side.
            MsgBox("Attenzione!Errore in fase di importazione." & stringSql & vbCrLf & ex.Message & vbCrLf, MsgBoxStyle.Critical, "Attenzione...")
        End Try
        Return Importa
    End Function
    ''' <summary>
    ''' Empties a whole table on the given connection inside the given transaction, so the deletion
    ''' is undone if the import later rolls back. The table name goes straight into the statement
    ''' text, and every caller shown passes a fixed name.
    ''' </summary>
    Private Sub Elimina_Dati_Tabella(nomeTransazione As SqlTransaction, nomeTabella As String, nomeConnessione As SqlConnection)
        Dim cmdClr As New SqlCommand()
        cmdClr.CommandText = "Delete From " & nomeTabella
        cmdClr.CommandType = CommandType.Text
        cmdClr.Connection = nomeConnessione
        cmdClr.Transaction = nomeTransazione
        cmdClr.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Maps a step number to the label text shown while that table loads. It repaints the label at
    ''' once, because the import runs on the UI thread without yielding. A number with no case
    ''' leaves the name empty.
    ''' </summary>
    Private Sub StoImportando(Flag As Integer)
        Dim NomeTabella As String = ""

        Select Case Flag
            Case 1
                NomeTabella = "Tabella Scuole"
            Case 2
                NomeTabella = "Tabella Mappa Scuole"

            Case 3
                NomeTabella = "Tabella Testata Scuole"
            Case 4
                NomeTabella = "Tabella Libri"
            Case 5
                NomeTabella = "Tabella Adozioni"
            Case 6
                NomeTabella = "Tabella Protocollo"
            Case 7
                NomeTabella = "Tabella Specializzazioni/Sperimentazioni"
            Case 8
                NomeTabella = "Tabella Editori"
            Case 9
                NomeTabella = "Tabella Agenzie"
            Case 10
                NomeTabella = "Tabella Agenzie Provincie"
            Case 11
                NomeTabella = "Tabella Socio "
            Case 12
                NomeTabella = "Tabella Socio Agenzie"
            Case 13
                NomeTabella = "Tabella Socio Distretti"
            Case 14
                NomeTabella = "Tabella Comuni"
            Case 15
                NomeTabella = "Tabella Province"
            Case 16
                NomeTabella = "Tabella Materie"
            Case 18
                NomeTabella = "Tabella Anagrafica Sforamenti"
            Case 19
                NomeTabella = "Tabella Tipologie Opera"
            Case 20
                NomeTabella = "Tabella Agenzie Distretti"
            Case 21
                NomeTabella = "Tabella Tipi Scuola"
        End Select
        lblMessaggio.Text = "Importazione della " & NomeTabella
        lblMessaggio.Refresh()
    End Sub

    ''' <summary>
    ''' Lists protocol rows with Esportato=0, joined to their school, municipality and province: the
    ''' schools received in the files imported since the rows were last marked. The printer dialog
    ''' decides what happens. OK prints to the chosen printer with the chosen copies, No does
    ''' nothing, and any other result opens a preview. The view name carries the user id so
    ''' Esegui_Stampa can point the report's tables at it.
    ''' </summary>
    Private Sub Stampa_ScuolePervenute()

        Dim Qry As String = ""
        Dim fTestata As New frmSceltaStampante
        Dim retval As Integer

        Qry = "SELECT Protocollo.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Cap, Comuni.Comune, Province.Provincia, Protocollo.NumProtocollo"
        Qry = Qry & " FROM ((Scuole INNER JOIN Protocollo ON Scuole.CodScuola = Protocollo.CodScuola) LEFT JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) LEFT JOIN Province ON Scuole.IdProvincia = Province.IDProvincia"
        Qry = Qry & " Where Esportato=0"

        retval = fTestata.ShowDialog()  'Richiamo la form di selezione da stampare con i vari dati necessari
        If retval = Windows.Forms.DialogResult.OK Then
            deviceName = fTestata.cmbStampanti.SelectedItem.ToString
            NumCopieStampa = fTestata.numCopie.Text
            Esegui_Stampa("rptScuoleProtocollate.rpt", "qryScuoleProtocollate_" & Utente.idUtente, Qry, 1)
        ElseIf retval = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            Esegui_Stampa("rptScuoleProtocollate.rpt", "qryScuoleProtocollate_" & Utente.idUtente, Qry, 0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the current zip from PercorsoImport and extracts every entry there, overwriting
    ''' existing files. PercorsoInCartella checks each entry before extraction. An entry that would
    ''' land outside the folder stops the loop with an IOException, and entries already extracted
    ''' stay on disk. Exceptions are rethrown so Importa_Adozioni can report them.
    ''' </summary>
    Private Sub ExtractFile()
        Dim ZipFileName As String = PercorsoImport & "\" & NomeFileZip
        Dim TargetDirectory As String = PercorsoImport
        Try
            Using zip As ZipFile = ZipFile.Read(ZipFileName)
                Dim e As ZipEntry
                For Each e In zip
                    If Not PercorsoInCartella(TargetDirectory, e.FileName) Then
                        Throw New IOException("Voce non valida nel file zip: " & e.FileName)
                    End If
                    e.Extract(TargetDirectory, ExtractExistingFileAction.OverwriteSilently)
                Next
            End Using

        Catch exc1 As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Resolves the entry against the folder and accepts it only if the full path still starts with
    ''' the folder. The folder gets a trailing separator first, so C:\Import does not also accept
    ''' C:\ImportOld. Example: entry ..\x.mdb in C:\Import resolves to C:\x.mdb and fails, while
    ''' sub\x.mdb gives C:\Import\sub\x.mdb and passes. An empty folder means the current directory.
    ''' </summary>
    Private Shared Function PercorsoInCartella(cartella As String, nomeVoce As String) As Boolean
        Dim baseFull As String = Path.GetFullPath(If(String.IsNullOrEmpty(cartella), ".", cartella))
        If Not baseFull.EndsWith(Path.DirectorySeparatorChar.ToString) Then baseFull &= Path.DirectorySeparatorChar.ToString
        Dim destinazione As String = Path.GetFullPath(Path.Combine(baseFull, nomeVoce))
        Return destinazione.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Marks every protocol row as exported on its own connection, outside any transaction, so the
    ''' rows of the last imported file drop out of the next report. Exceptions are not caught here.
    ''' </summary>
    Private Sub Aggiorna_Protocollo()
        Dim cmd As New SqlCommand
        Dim ConnSQL As New SqlConnection(GetConnectionString)
        ConnSQL.Open()
        cmd.CommandText = "Update Protocollo Set Esportato=1"
        cmd.CommandType = CommandType.Text
        cmd.Connection = ConnSQL
        cmd.ExecuteNonQuery()
        ConnSQL.Close()
    End Sub

    ''' <summary>
    ''' CreateView receives the query and the view name and fills NumRecord; with zero rows the
    ''' method stops with a message. Otherwise it loads the report file from PercorsoReport, fills
    ''' three formulas and points every report table at the year database. TipoStampa 0 then
    ''' previews; any other value prints.
    ''' </summary>
    Private Sub Esegui_Stampa(NomeReport As String, qryNome As String, qrySelect As String, TipoStampa As Integer)
        'Controllo se la tabella esiste già
        Dim report As New ReportDocument
        Dim table As CrystalDecisions.CrystalReports.Engine.Table
        Dim tableLogonInfo As New TableLogOnInfo
        Dim tables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim ReportPath As String = ""
        Dim NumRecord As Long

        CreateView(qrySelect, qryNome, NumRecord)
        If NumRecord = 0 Then
            MsgBox("Attenzione! Nessun dato trovato per i filtri selezionati", MsgBoxStyle.Information, "Messaggio...")
            Exit Sub
        End If
        ReportPath = PercorsoReport & "\" & NomeReport
        Try
            report.Load(ReportPath)    'Carico il report
            ' Formula texts are Crystal string literals, hence the single quotes around them.
            ' Apici is applied to the company name before it is quoted.
            report.DataDefinition.FormulaFields("Versione").Text = "'Rel. " & Application.ProductVersion & "'"
            report.DataDefinition.FormulaFields("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"
            report.DataDefinition.FormulaFields("Titolo").Text = "'Lista scuole protocollate anno " & AnnoSociale & "'"

            'Stabilisco le proprietà delle tabelle da collegare
            Dim crConnInfo As CrystalDecisions.Shared.ConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo
            With crConnInfo
                .ServerName = Serverdb
                ' The year database is Nomedb followed by an underscore and AnnoSociale.
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With
            tables = report.Database.Tables
            For Each table In tables
                tableLogonInfo = table.LogOnInfo
                tableLogonInfo.ConnectionInfo = crConnInfo
                table.ApplyLogOnInfo(tableLogonInfo)
                ' Each table location becomes database.dbo.name, where name is the part after the
                ' last dot with _0 replaced by _ and the user id. Example: qryScuoleProtocollate_0
                ' for user 5 becomes qryScuoleProtocollate_5, matching the view name passed by
                ' Stampa_ScuolePervenute.
                table.Location = crConnInfo.DatabaseName & ".dbo." & Replace(table.Location.Substring(table.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next

            If TipoStampa = 0 Then
                frmPreview.rptViewer.ReportSource = report
                frmPreview.rptViewer.Show()
                frmPreview.ShowDialog()
            Else
                'Setto le proprietà della stampante e stampo il report
                report.PrintOptions.PrinterName = deviceName
                report.PrintOptions.PaperSize = PaperSize.PaperA4
                ' Prints the requested copies on A4, uncollated. Crystal reads a start and end
                ' page of 0 as all pages.
                report.PrintToPrinter(NumCopieStampa, False, 0, 0)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        End Try
    End Sub

    ''' <summary>
    ''' Starts an asynchronous download with a new WebClient on every call and returns immediately.
    ''' The two Shared callbacks handle progress and completion. When started from the UI thread,
    ''' WebClient raises those events back on that thread, which is what lets the callbacks touch
    ''' form controls.
    ''' </summary>
    Public Shared Sub DownLoadFileInBackground2(ByVal address As String, ByVal file As String)
        Dim myWebClient As New WebClient
        AddHandler myWebClient.DownloadFileCompleted, AddressOf DownloadFileCallback2
        AddHandler myWebClient.DownloadProgressChanged, AddressOf DownloadProgressCallback
        Dim myUri As New Uri(address)
        myWebClient.DownloadFileAsync(myUri, file)
    End Sub

    Private Shared Sub DownloadProgressCallback(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs)
        ' The percentage goes to the main form's status bar. TotalBytesToReceive is -1 when the
        ' server sends no content length.
        frmInizio.stsProgressBar.Value = e.ProgressPercentage
        XfrmDownloadAdo.lblMessaggio.Text = "Byte ricevuti " & e.BytesReceived & " su " & e.TotalBytesToReceive
    End Sub

    ''' <summary>
    ''' Ends the single-download path and first resets the cursor. Cancellation sets
    ''' operationCanceled. Any error clears the labels and reports that no file was found. Success
    ''' starts Importa_Adozioni(0). Because the method is Shared, it reaches the form through the
    ''' default instance XfrmDownloadAdo.
    ''' </summary>
    Private Shared Sub DownloadFileCallback2(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        XfrmDownloadAdo.Cursor = Cursors.Default
        If e.Cancelled = True Then
            MsgBox("Download file cancellato.", MsgBoxStyle.Information, "Messaggio...")
            XfrmDownloadAdo.operationCanceled = True
        ElseIf Not (e.Error Is Nothing) Then
            XfrmDownloadAdo.lblNomeFile.Text = ""
            XfrmDownloadAdo.lblMessaggio.Text = ""
            MsgBox("Nessun file adozioni trovato.", MsgBoxStyle.Information, "Messaggio...")
        Else
            XfrmDownloadAdo.lblMessaggio.Text = String.Format("File ADOZIONI scaricato con successo.")
            XfrmDownloadAdo.lblNomeFile.Text = ""
            XfrmDownloadAdo.operationCanceled = False
            XfrmDownloadAdo.Importa_Adozioni(0)
        End If
    End Sub

    ''' <summary>
    ''' Blocking download used by the batch loop. A WebException, such as a missing remote file, is
    ''' shown and swallowed, so the caller goes on and Importa_Adozioni then reports the absent zip.
    ''' Other exceptions propagate to the caller.
    ''' </summary>
    Public Shared Sub DownLoadFileTotale(ByVal address As String, ByVal file As String)
        Dim webClient As New System.Net.WebClient
        Dim myUri As Uri = New Uri(address)
        Try
            webClient.DownloadFile(myUri, file)
        Catch ex As System.Net.WebException
            MsgBox("Errore: " & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try
        webClient.Dispose()
    End Sub

    Private Sub btnScaricaAll_Click(sender As Object, e As EventArgs) Handles btnScaricaAll.Click
        ' Downloads and imports every pending file in sequence from the SERVIZI host.
        Scarica_Tutti_File_Adozioni(1, HttpServizi)
    End Sub
    ''' <summary>
    ''' Requires a live internet connection, then loops from the shown local counter plus one up to
    ''' the shown remote counter. Each name is built from Agenzia.IdAgenzia and Agenzia.Piva,
    ''' downloaded synchronously and imported with Flag 1. Example: labels 40 and 43 fetch 0041,
    ''' 0042 and 0043; if the remote figure is not higher, the loop does nothing. With automatic
    ''' printing ticked, one report offer and one protocol update follow the loop.
    ''' </summary>
    Private Sub Scarica_Tutti_File_Adozioni(Tentativo As Integer, NomeSito As String)
        Dim Indice As Integer
        Me.Text = "Scarica Adozioni (" & NomeSito & ")"
        If Not Win32Wrapper.ConnessioneInternet() Then
            MsgBox("Attenzione! Connessione internet non presente. Verificare.", MsgBoxStyle.Critical, "Attenzione...")
            Exit Sub
        End If
        ' Val reads the label text, so the bounds come from the last Aggiorna_Situazione_Download.
        ' Later label refreshes inside the loop do not change these bounds.
        Dim MaxFile As Integer = Val(lblContAttuale.Text) + 1
        Dim MinFile As Integer = Val(lblContRemoto.Text)
        For Indice = MaxFile To MinFile
            NomeFileZip = Indice.ToString.PadLeft(4, "0")
            NomeFileZip = NomeFileZip & "_" & Agenzia.IdAgenzia.ToString.PadLeft(5, "0")
            NomeFileZip = NomeFileZip & "_" & Agenzia.Piva.ToString & ".zip"
            lblNomeFile.Text = "Sto scaricando il file: " & NomeFileZip
            Me.Refresh()
            Try
                SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
                DownLoadFileTotale("http://" & NomeSito & "/" & AnnoSociale.ToString & "/" & NomeFileZip, PercorsoImport & NomeFileZip)
                lblNomeFile.Text = ""
                ' The wait form is closed before Importa_Adozioni, which shows its own wait form
                ' inside Importa.
                SplashScreenManager.CloseForm(False)
                Importa_Adozioni(1)
            Catch ex As Exception
                SplashScreenManager.CloseForm(False)
                MsgBox(ex.Message)
            End Try
        Next Indice
        If chkStampaAutomatica.Checked Then
            If MsgBox("Vuoi visualizzare l'anagrafica delle scuole pervenute?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Messaggio...") = vbYes Then
                Stampa_ScuolePervenute()
            End If
            Aggiorna_Protocollo()
        End If
    End Sub

    ''' <summary>
    ''' Same licence lookup as Determina_NomeFile, but the file number comes from Indice: Indice 42
    ''' with NumUtente 7 and part_iva P gives 0042_00007_P.zip. Errors only show the licence
    ''' message, and there is no return value to test.
    ''' </summary>
    Private Sub Determina_File(Indice As Long)
        Dim rsUtente As SqlDataReader
        Dim cmd As New SqlCommand
        Dim ConnLicenza As New SqlConnection(GetConnectionStringLicenzaSql())
        Dim ContImport As Long
        Try
            ConnLicenza.Open()
            cmd.CommandText = "Select * From AgenziaLicenzataria where AnnoSociale=@AnnoSociale"
            cmd.Parameters.AddWithValue("@AnnoSociale", AnnoSociale.ToString)
            cmd.CommandType = CommandType.Text
            cmd.Connection = ConnLicenza
            rsUtente = cmd.ExecuteReader()
            Do While rsUtente.Read
                If Not IsDBNull(rsUtente!ContImport) Then
                    ContImport = rsUtente!ContImport + 1
                Else
                    ContImport = 1
                End If
                NomeFileZip = Indice.ToString.PadLeft(4, "0")
                NomeFileZip = NomeFileZip & "_" & rsUtente!NumUtente.ToString.PadLeft(5, "0")
                NomeFileZip = NomeFileZip & "_" & rsUtente!part_iva.ToString & ".zip"
            Loop
            rsUtente.Close()
            ConnLicenza.Close()
        Catch ex As Exception
            If rsUtente IsNot Nothing AndAlso rsUtente.IsClosed = False Then rsUtente.Close()
            ConnLicenza.Close()
            MsgBox("Dati di licenza incompatibili.Impossibile aggiornare adozioni", MsgBoxStyle.Critical, "Messaggio...")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes schools that fall outside the agency's licences. For each province of the current
    ''' agency it sums ScuoleSU, ScuoleMM and ScuoleEE. A sum of 0 or less removes that province's
    ''' schools of the matching kind: TipoIstituto 1E or EE, 1M or MM, or any other type for SU.
    ''' Schools whose CodScuola has CT as characters 3 and 4 are then removed. It runs after the
    ''' import commit, and errors only show a message.
    ''' </summary>
    Private Sub Adegua_Scuole()
        Dim cmd As SqlCommand, cmd2 As SqlCommand
        Dim rs As SqlDataReader
        Dim ConSql As New SqlConnection(GetConnectionString)
        ' A second connection runs the deletes while the reader keeps the first one busy, because
        ' a SqlConnection without MARS cannot run another command while a reader is open on it.
        Dim ConSql2 As New SqlConnection(GetConnectionString)
        Dim strSql As String = ""
        Dim LicSu As Boolean = False
        Dim LicEe As Boolean = False, LicMm As Boolean = False
        cmd = New SqlCommand
        cmd2 = New SqlCommand

        Dim myString As String
        myString = "SELECT AgenzieProvince.IdAgenzia,AgenzieProvince.IdProvincia,sum(convert(int,AgenzieProvince.ScuoleSU)) AS SU,sum(convert(int,AgenzieProvince.ScuoleMM)) AS MM,sum(convert(int,AgenzieProvince.ScuoleEE)) AS EE"
        myString &= " From AgenzieProvince"
        ' Agenzia.IdAgenzia is concatenated into the query, and the grouping yields one row per
        ' province for that agency.
        myString &= " Where AgenzieProvince.IdAgenzia=" & Agenzia.IdAgenzia
        myString &= " GROUP BY AgenzieProvince.IdAgenzia,AgenzieProvince.IdProvincia"

        Try
            ConSql.Open()
            ConSql2.Open()
            'Leggo i dati dalla tabella
            cmd.CommandType = CommandType.Text
            cmd.CommandText = myString
            cmd.CommandTimeout = 120
            cmd.Connection = ConSql
            rs = cmd.ExecuteReader()
            If rs.HasRows Then
                Do While rs.Read()
                    If rs!EE > 0 Then
                        LicEe = True
                    Else
                        LicEe = False
                    End If
                    If rs!MM > 0 Then
                        LicMm = True
                    Else
                        LicMm = False
                    End If
                    If rs!SU > 0 Then
                        LicSu = True
                    Else
                        LicSu = False
                    End If
                    ' strSql is rebuilt for each province, and every clause ends with ' or ' so
                    ' clauses can be chained.
                    strSql = ""
                    'Verifico le scuole di tipo E elementare
                    If Not LicEe Then
                        strSql = " (IdProvincia=" & rs!idprovincia & "  And TipoIstituto in ('1E','EE')) or "
                    End If
                    'Verifico scuole di tipo M media
                    If Not LicMm Then
                        strSql = strSql & " (IdProvincia=" & rs!idprovincia & "  And TipoIstituto in ('1M','MM')) or "
                    End If
                    If Not LicSu Then
                        strSql = strSql & " (IdProvincia=" & rs!idprovincia & "  And TipoIstituto not in ('1M','MM','1E','EE')) or "
                    End If
                    ' Mid drops the last four characters, the trailing ' or '. Example: province
                    ' 12 with EE=0, MM=3, SU=0 yields (IdProvincia=12 And TipoIstituto in
                    ' ('1E','EE')) or (IdProvincia=12 And TipoIstituto not in (...)). That deletes
                    ' elementary and other schools but keeps the middle ones.
                    If strSql.Trim <> "" Then
                        'Elimino le scuole che non devono essere presenti
                        'scuole che non rientrano tra le licenze della sezione
                        cmd2.CommandText = "Delete from Scuole Where " & Mid(strSql, 1, Len(strSql) - 4)
                        cmd2.Connection = ConSql2
                        cmd2.CommandType = CommandType.Text
                        cmd2.ExecuteNonQuery()
                    End If
                Loop
                ' The reader is closed only when it had rows. The final delete uses the other
                ' connection, so it runs in either case.
                rs.Close()
            End If
            'Elimino le scuole con codice provinciale "CT"
            cmd2.CommandText = "Delete from Scuole Where substring(CodScuola,3,2)='CT'"
            ' SQL SUBSTRING counts from 1, so this test reads characters 3 and 4 of CodScuola.
            cmd2.Connection = ConSql2
            cmd2.CommandType = CommandType.Text
            cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Attenzione!Errore in adeguamento scuole.", MsgBoxStyle.Critical, "Messaggio...")
        Finally
            ' Both connections are closed in Finally, whatever happened. Each is checked by state
            ' because either Open may have failed.
            If ConSql.State = ConnectionState.Open Then ConSql.Close()
            If ConSql2.State = ConnectionState.Open Then ConSql2.Close()
        End Try
    End Sub
End Class
