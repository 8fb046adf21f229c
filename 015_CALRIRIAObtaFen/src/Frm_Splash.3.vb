Option Compare Text

Imports System.Security.Principal
Imports System.IO
Imports System.Security.AccessControl
Imports System.Threading
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.COSTANTI.Interfacce
Imports DevExpress.XtraSplashScreen
Imports CALRIRIA.CARICAMENTODATI
Imports DATI = CALRIRIA.DATABASE.Mapping.DATI
Imports Messaggi = CALRIRIA.UTILITY.MESSAGE

Partial Public Class Frm_Splash
    Inherits SplashScreen

    ''' <summary>
    ''' Runs the whole sign-in sequence on the UI thread. It fixes the social year, checks the
    ''' database, takes a first backup, creates a missing year database and runs year-specific
    ''' syncs. It then tidies tables and log files, checks the licence, authenticates the user and
    ''' fills the caches before closing the splash. It returns True only after every stage, at the
    ''' very end. Validation failures, rejected credentials and cancels return False, and several
    ''' licence branches end the process with End. fVerificaCampi is True when the user filled the
    ''' fields and False when the current year is used without typed credentials.
    ''' </summary>
    Private Function ChiamaAccesso(fVerificaCampi As Boolean) As Boolean

        ' The year must be stored globally before anything else, because the connection string
        ' built below reads it. If the text box is empty, the previous global value stays. CInt
        ' throws on non-numeric text, since nothing guards it here.
        If Not fVerificaCampi Then
            XmlConfig.ConnectionString.AnnoSocialeGlobale = Now.Year
        Else
            If Text_AnnoSociale.Text.Trim.Length > 0 Then XmlConfig.ConnectionString.AnnoSocialeGlobale = CInt(Text_AnnoSociale.Text)
        End If

        ' Clears any earlier error before validation runs again. DoEvents is needed after each UI
        ' change because the method runs synchronously and would otherwise freeze the form with
        ' stale text.
        labelErrorAccesso.Visible = False
        Application.DoEvents()
        If fVerificaCampi Then
            ' The year box is checked here as well as VerificaCampi. Exit Function leaves the
            ' result at its default of False, so callers see the same outcome as a rejected login.
            If Not VerificaCampi() OrElse Text_AnnoSociale.Text.Trim.Length = 0 Then
                labelErrorAccesso.Text = "Campi Mancanti"
                labelErrorAccesso.Visible = True

                Application.DoEvents()
                Exit Function
            End If
        End If

        labelnfoAccesso.Text = " Carica Dati Aziendali ..."
        labelnfoAccesso.Visible = True
        Application.DoEvents()

        ' Each stage below moves the bar forward by one or two steps. Near the end it is set to
        ' the absolute values 97 and 99, so the exact number of increments along any branch does
        ' not matter.
        Progress_Login.Position = 0
        Progress_Login.Visible = True
        Application.DoEvents()

        With Progress_Login
            .Position += 1
            Application.DoEvents()
        End With

        ' Rebuilds the connection string from the global year set above. Doing it earlier would
        ' point at the wrong year's database.
        ReadWriteUtility.StringaConnessione.InizializzaStringaConnessione(True)
        ' Errori._GenericError is a shared buffer that is handed to nearly every call below. It is
        ' cleared before a call so that any text found afterwards belongs to that call and not to
        ' an earlier one.
        Errori._GenericError = ""
        DATABASE.PublicVariabili.Connessione.Test(ConnectionToDB, False, True, Errori._GenericError)

        Dim DB As String = ""
        ' The database name comes from replacing the literal token "xxxx" in
        ' ServerInformation.NomeDB with the year. For example, a template of "Dati_xxxx" and the
        ' year 2024 give "Dati_2024". String.Replace is ordinal and not affected by Option Compare
        ' Text, so the token must be lowercase.
        If Not fVerificaCampi Then
            DB = ServerInformation.NomeDB.Replace("xxxx", Now.Year.ToString.Trim)
        Else
            DB = ServerInformation.NomeDB.Replace("xxxx", Text_AnnoSociale.Text)
        End If
        ' These credentials are used only to open the backup connection further down.
        Dim User As String = "sa"
        Dim Password As String = "<DB_PASSWORD>"

        Errori._GenericError = ""
        Dim countDir As String = ModuloDirectory.BackupDirectory
        ' A backup is forced only when the backup folder is missing or holds no files at its top
        ' level. In practice this means the first start, or any start after the folder was
        ' emptied. Files in subfolders do not count, because GetFiles does not recurse.
        Dim isEmpty As Boolean = If(Not Directory.Exists(countDir) OrElse Directory.GetFiles(countDir).Count = 0, True, False)

        If isEmpty Then


            MessageBox.Show("Attenzione  verrà effettuato un Backup degli archivi. L'operazione potrebbe impiegare diversi minuti", "Backup", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' CreateDirectory does nothing if the folder already exists, so this is safe both when
            ' the folder was missing and when it was empty.
            System.IO.Directory.CreateDirectory(countDir)
            ' Folder rights are Windows's: elsewhere reading them is not supported and the folder
            ' keeps the rights it has.
            Try
                Dim dSecurity00 As DirectorySecurity = System.IO.Directory.GetAccessControl(countDir)
                Dim everyone As SecurityIdentifier = New SecurityIdentifier(WellKnownSidType.WorldSid, Nothing)
                Dim authUsers As SecurityIdentifier = New SecurityIdentifier(WellKnownSidType.AuthenticatedUserSid, Nothing)

                ' Both rules are appended to the folder's existing ACL, so any current entries
                ' stay in place. SetAccessControl then writes the combined list back to disk.
                dSecurity00.AddAccessRule(New FileSystemAccessRule(everyone, FileSystemRights.FullControl, AccessControlType.Allow))
                dSecurity00.AddAccessRule(New FileSystemAccessRule(authUsers, FileSystemRights.FullControl, AccessControlType.Allow))
                System.IO.Directory.SetAccessControl(countDir, dSecurity00)
            Catch ex As PlatformNotSupportedException
            End Try

            Dim fbkpObject As New BACKUP.Backup
            ' The server address is built as server\instance, for example "SRV01" and "SQLEXPRESS"
            ' give "SRV01\SQLEXPRESS".
            Dim fSourceConn As String = ServerInformation.NomeServer & "\" & ServerInformation.NomeInstanza
            Dim BackupConnesso As Boolean = fbkpObject.Connect(fSourceConn, DB, User, Password, Errori._GenericError)
            If Not BackupConnesso Then

                ' A failed connection removes the folder this start just created or found empty.
                ' Since it is empty, the non-recursive delete can remove it, and the next start
                ' sees it missing and tries the backup again.
                Directory.Delete(countDir)
            End If
            Dim fDestinazione As String = ModuloDirectory.BackupDirectory
            ' The error is cleared only after a successful connect, so a failed Connect keeps its
            ' message for the warning below. OrElse skips EseguiBackup when there is no
            ' connection.
            If BackupConnesso Then Errori._GenericError = ""
            If Not BackupConnesso OrElse Not fbkpObject.EseguiBackup(fDestinazione, Errori._GenericError) Then
                MessageBox.Show("Backup non eseguito." & vbCrLf & Errori._GenericError, "Backup", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else

                Errori._GenericError = ""
                Dim NomelogicoDB As String = DATI.TBL.DATILOGICI.GetnomeLogicoDB(DB, Errori._GenericError)
                ' Any closing bracket in the logical name is doubled, as T-SQL requires inside a [
                ' ] quoted identifier, so a name such as a]b becomes [a]]b]. The target percentage
                ' 0 asks SQL Server to shrink as far as possible.
                Dim ComandoSql As String = "DBCC SHRINKDATABASE ([" & NomelogicoDB.Replace("]", "]]") & "], 0)"
                Dim Ej As New DATABASE.Query.Application.EseguiComando
                Errori._GenericError = ""
                Ej.EseguiScript(ComandoSql, Errori._GenericError)

                labelnfoAccesso.Text = " Backup CompLetato inizio Download script ..."

                Application.DoEvents()

                ' After a successful backup, scripts are downloaded and then CercaFileSQL(True)
                ' runs. This same pair is repeated below each time the connection is moved to
                ' another year.
                ScaricaScript()
                CercaFileSQL(True)
                MessageBox.Show("Procedura completata con successo!!!", "Backup", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        End If

        Dim DatabaseDaCreare As String = ""

        ' The new-year path runs only when the year's database is missing. Answering No restores
        ' the progress bar and labels and returns False without creating anything.
        If Not DATABASE.Mapping.Application.CHECKDB.CheckExistDB(ConnectionToDB.StringaDati, DB, Errori._GenericError) Then
            If (New FrmMessageBox("CREAZIONE BASE DI DATI ANNO SOCIALE " & Text_AnnoSociale.Text, "ATTENZIONE !!!<br/>Database per l'anno sociale <b>" & Text_AnnoSociale.Text & "</b> inesistente.<br/>L'operazione di creazione del nuovo anno sociale richiedera  <b>qualche minuto</b><br/><b>ATTENDERE  IL COMPLETAMENTO DELL'OPERAZIONE SENZA SPEGNERE IL PC!!!</b><br/>CONTINUARE?", "QUESTION_BOX_YESNO").ShowDialog(Me) = Windows.Forms.DialogResult.No) Then
                MessageBox.Show("Operazione annullata dall'utente", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Progress_Login.Position = 0

                Progress_Login.Visible = False
                labelnfoAccesso.Visible = False
                Application.DoEvents()
                Return False
            End If

            With Progress_Login
                .Position += 1
            End With


            labelnfoAccesso.Text = " Inizializzazioni Script in Corso..."
            Application.DoEvents()



            ' This holds the previous year's name, for example 2025 in the year box gives NomeDB
            ' with "xxxx" replaced by 2024. It is passed to ChiamaPassaggioAnno together with the
            ' new year's name.
            DatabaseDaCreare = ServerInformation.NomeDB.Replace("xxxx", Convert.ToInt32(CStr(Text_AnnoSociale.Text)) - 1)


            ' The global year and connection string are switched to the previous year only for the
            ' CercaFileSQL(False) call. They are switched back before the year change, so
            ' ChiamaPassaggioAnno and later steps work on the entered year again. For example,
            ' 2025 becomes 2024 and then 2025.
            Dim AnnoPrec As Integer = Convert.ToInt32(CStr(Text_AnnoSociale.Text)) - 1
            Text_AnnoSociale.Text = AnnoPrec
            XmlConfig.ConnectionString.AnnoSocialeGlobale = Convert.ToInt32(CStr(Text_AnnoSociale.Text))
            ReadWriteUtility.StringaConnessione.InizializzaStringaConnessione(True)
            CercaFileSQL(False)
            Text_AnnoSociale.Text = (AnnoPrec + 1).ToString
            XmlConfig.ConnectionString.AnnoSocialeGlobale = Convert.ToInt32(CStr(Text_AnnoSociale.Text))
            ReadWriteUtility.StringaConnessione.InizializzaStringaConnessione(True)
            Progress_Login.Position = 0
            Progress_Login.Visible = False

            labelnfoAccesso.Visible = False
            Application.DoEvents()

            ' Receives the new year's database name first and the previous year's name second,
            ' with the progress bar and label already hidden.
            ChiamaPassaggioAnno(DB, DatabaseDaCreare)

            Application.DoEvents()

            ' Scripts are downloaded again after the year change, now against the newly set year.
            ScaricaScript()


        End If

        ' The 2023-only sync is guarded by the file travasoZonario2022_2023, which is written at
        ' the end of a complete sync. While that file is missing, every start with 2023 repeats
        ' the check.
        If Text_AnnoSociale.Text = "2023" Then
            If Not System.IO.File.Exists(travasoZonario2022_2023) Then
                labelnfoAccesso.Text = " Check Sincronizzazione Dati ..."
                Progress_Login.Position += 1
                Application.DoEvents()

                ' The 2023 connection string is kept here so it can be restored after the
                ' temporary switch to 2022.
                Dim FullSource As String = ConnectionToDB.StringaDati
                ' The 2022 connection and database name come from plain text replacement of "2023"
                ' with "2022". Every occurrence in the string is replaced.
                Dim dconn2022 As String = ConnectionToDB.StringaDati.Replace("2023", "2022")
                Dim dDB2022 As String = DB.Replace("2023", "2022")
                If DATABASE.Mapping.Application.CHECKDB.CheckExistDB(dconn2022, dDB2022, Errori._GenericError) Then
                    labelnfoAccesso.Text = " Necessario Sincronizzazione Dati Zonario..."
                    Progress_Login.Position += 1
                    Application.DoEvents()

                    Dim PrecAnnoSocialeDB As String = dDB2022

                    Dim AnnoPrec As Integer = Convert.ToInt32(CStr(Text_AnnoSociale.Text)) - 1
                    ' Moves the global year and connection to 2022 and tests it, so the two reads
                    ' that follow come from the 2022 database.
                    XmlConfig.ConnectionString.AnnoSocialeGlobale = AnnoPrec
                    ReadWriteUtility.StringaConnessione.InizializzaStringaConnessione(True)
                    DATABASE.PublicVariabili.Connessione.Test(ConnectionToDB, False, True, Errori._GenericError)

                    ScaricaScript()
                    CercaFileSQL(True)

                    If Not System.IO.File.Exists(travasoZonario2022_2023) Then

                        labelnfoAccesso.Text = "  Sincronizzazione Dati Zonario"
                        Progress_Login.Position += 1
                        Application.DoEvents()
                        'SINCRONIZZA PER AVERE PRONTO LO ZONARIO 2023_2024
                        Dim Zonario As New DATI.TBL.TBL_ZonaAgenti
                        ' The zone rows are read while connected to 2022 and kept in zonarioDT.
                        ' New instances are then created and used for the writes once the
                        ' connection is back on 2023.
                        Dim zonarioDT As DataTable = Zonario._GetRecord(Zonario, False, "", Errori._GenericError)
                        Dim SubAgenteZonario = New DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE

                        Dim dtSubAgente As DataTable = SubAgenteZonario._GetRecord(SubAgenteZonario, "", False, Errori._GenericError)
                        Zonario = New DATI.TBL.TBL_ZonaAgenti
                        SubAgenteZonario = New DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE

                        ' Restores the 2023 connection string saved above and rebuilds it for the
                        ' entered year before the target tables are touched.
                        ConnectionToDB.StringaDati = FullSource
                        XmlConfig.ConnectionString.AnnoSocialeGlobale = Convert.ToInt32(CStr(Text_AnnoSociale.Text))
                        ReadWriteUtility.StringaConnessione.InizializzaStringaConnessione(True)
                        DATABASE.PublicVariabili.Connessione.Test(ConnectionToDB, False, True, Errori._GenericError)
                        ScaricaScript()
                        CercaFileSQL(True)

                        ' The 2023 zone table is emptied and then bulk-filled from the rows read
                        ' out of 2022. The sub-agent table is emptied and refilled through
                        ' _InsertoFrom2022 without any rows passed from here.
                        Zonario._Truncate(Errori._GenericError)
                        Zonario._InsertMassivo(zonarioDT, Errori._GenericError)
                        labelnfoAccesso.Text = "  Sincronizzazione Dati Zonario ."
                        Progress_Login.Position += 1
                        Application.DoEvents()


                        SubAgenteZonario._Truncate(Errori._GenericError)
                        Errori._GenericError = ""
                        SubAgenteZonario._InsertoFrom2022(Errori._GenericError)
                        labelnfoAccesso.Text = "  Sincronizzazione Dati Zonario ."
                        Progress_Login.Position += 1
                        Application.DoEvents()
                        ' The marker file is written only after both tables are refilled, so an
                        ' exception anywhere above leaves it missing and the sync runs again on
                        ' the next start. Its content is just the current date in ddMMyyyy form.
                        IO.File.WriteAllText(travasoZonario2022_2023, Date.Now.ToString("ddMMyyyy"))
                    End If

                    ' This runs whether or not the sync above ran. It puts the connection back on
                    ' the entered year and applies the scripts before asking the user to sign in
                    ' again.
                    ConnectionToDB.StringaDati = FullSource
                    XmlConfig.ConnectionString.AnnoSocialeGlobale = Convert.ToInt32(CStr(Text_AnnoSociale.Text))
                    ReadWriteUtility.StringaConnessione.InizializzaStringaConnessione(True)

                    ScaricaScript()
                    CercaFileSQL(True)

                    Dim Fmsg As New FrmMessageBox("SINCRONIZZAZIONE TERMINATA PER L'ANNO SOCIALE " & Text_AnnoSociale.Text, "<br/>E' necessario rieffettuare l'accesso al programma", "INFORMATION_BOX")
                    Fmsg.ShowDialog(Me)
                    ' Calls the exit button's handler directly with a new EventArgs, as though the
                    ' user had clicked it.
                    cmdEsci_Click(cmdEsci, New EventArgs)

                End If


            Else
                ' When the marker already exists, only an empty 2023 zone table is refilled,
                ' through _InsertoFrom2022. A table that has rows is left as it is.
                Dim Zonario As New DATI.TBL.TBL_ZonaAgenti
                Dim zonarioDT As DataTable = Zonario._GetRecord(Zonario, False, "", Errori._GenericError)
                If zonarioDT.Rows.Count = 0 Then


                    labelnfoAccesso.Text = " Necessario Sincronizzazione Dati Zonario."
                    Progress_Login.Position += 1
                    Application.DoEvents()
                    Zonario._Truncate(Errori._GenericError)
                    Errori._GenericError = ""
                    Zonario._InsertoFrom2022(Errori._GenericError)
                    labelnfoAccesso.Text = "  Sincronizzazione Dati Zonario ."
                    Progress_Login.Position += 1
                    Application.DoEvents()
                End If

            End If


        End If
        ' If the year text is not a number, the conversion fails silently and AnnoCorr stays -1.
        ' That value skips the schema check below.
        Dim AnnoCorr As Integer = -1
        Try
            AnnoCorr = Convert.ToInt32(Text_AnnoSociale.Text)

        Catch ex As Exception

        End Try
        ' The schema check runs only for years 1 to 2024. A Nothing result from the parametric
        ' query on TBL_Report_A_SOSTITUZIONE counts as a database that needs updating.
        If (AnnoCorr > 0 And AnnoCorr < 2025) Then

            CercaFileSQL(True)

            Dim paramTest As New DATI.TBL.TBL_Report_A_SOSTITUZIONE
            Errori._GenericError = ""
            Dim dttest As DataTable = paramTest._GetParametrico(" * ", "1=1", "", "", Errori._GenericError)
            If dttest Is Nothing Then
                Dim Fmsg As New FrmMessageBox("SYNCRO NECESSARIA PER LA BASE DI DATI ANNO SOCIALE " & Text_AnnoSociale.Text, "ATTENZIONE !!!<br/>Database per l'anno sociale <b>" & Text_AnnoSociale.Text & "</b> deve essere sincronzzato.<br/>Necessario lanciare la procedura di Auto Aggiornamento. <br/>Al Termine dell'Operazione il software verrà rilanciato in automatico.", "INFORMATION_BOX")
                Fmsg.ShowDialog(Me)
                Dim File As New ReadWriteUtility.MyFile
                Try
                    ' After a half-second pause, CalririaFTP.Aggiornamento is passed to
                    ' MyFile.ApriFile. Any failure there is ignored, and End stops the application
                    ' either way.
                    System.Threading.Thread.Sleep(500)
                    File.ApriFile(CalririaFTP.Aggiornamento)
                Catch ex As Exception

                End Try
                End
            End If
        End If


        Progress_Login.Position += 1
        Application.DoEvents()

        ' Runs only when the year is 2025, calling _Delete4Giugno on the protocol table with the
        ' error buffer cleared first.
        If Text_AnnoSociale.Text = "2025" Then

            Errori._GenericError = ""
            Dim Giug As New DATI.TBL.TBL_Protocollo

            Giug._Delete4Giugno(Errori._GenericError)

        End If

        Progress_Login.Position += 1
        Application.DoEvents()

        ' Every table named in the "name" column of the swap list is dropped one at a time. The
        ' error is reset for each so that one failed drop does not show up as the next one's
        ' error.
        Dim dtDatabaseTemp As DataTable = DATABASE.Mapping.Application.CHECKDB.GetListTabelleSwap(ConnectionToDB.StringaDati, Errori._GenericError)
        If dtDatabaseTemp IsNot Nothing AndAlso dtDatabaseTemp.Rows.Count > 0 Then

            For i = 0 To dtDatabaseTemp.Rows.Count - 1
                Dim dbtemp As String = dtDatabaseTemp.Rows(i)("name")
                Errori._GenericError = ""
                DATABASE.Query.Application.Dbbind.DropTable_SWP(dbtemp, Errori._GenericError)
            Next
        End If

        'Ripristino Nomi logici dei database ed attach

        Dim dtDatabaseLogic As DataTable = DATABASE.Mapping.Application.CHECKDB.GetRecordLogicalname(ConnectionToDB.StringaDati, Text_AnnoSociale.Text.ToString, Errori._GenericError)
        If dtDatabaseLogic IsNot Nothing AndAlso dtDatabaseLogic.Rows.Count > 0 Then

            Dim DimensioneRows As Integer = 0
            Dim dimensioneLog As Integer = 0
            Dim PercorsoFileLog As String = ""
            Dim PercorsoFileDati As String = ""
            ' Each file row is classed by its TypeofFile after trimming and uppercasing, with LOG
            ' and ROWS being SQL Server's file type names. If several rows share a type, the last
            ' one's size and path win.
            For i = 0 To dtDatabaseLogic.Rows.Count - 1
                Select Case dtDatabaseLogic.Rows(i)("TypeofFile").ToString.Trim.ToUpper
                    Case "LOG"
                        dimensioneLog = dtDatabaseLogic.Rows(i)("size")
                        PercorsoFileLog = dtDatabaseLogic.Rows(i)("PhysicalName")
                    Case "ROWS"
                        DimensioneRows = dtDatabaseLogic.Rows(i)("size")
                        PercorsoFileDati = dtDatabaseLogic.Rows(i)("PhysicalName")

                End Select

            Next
            ' Offers compaction only when the log is larger than the data file and both sizes are
            ' positive. For example, a log of 5000 against data of 2000 prompts the user, while a
            ' data size of 0 never does.
            If dimensioneLog > DimensioneRows And DimensioneRows > 0 AndAlso dimensioneLog > 0 Then
                Dim Msgb As New FrmMessageBox("Attenzione", "<b>ATTENZIONE</b><br/>il File Di log ha dimensioni Piu Grandi del File dei dati... Si desidera lanciare la procedura di Compattazione ?", "QUESTION_BOX_YESNO")
                If Msgb.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then

                    ' Rebuilds the log file's folder by joining every path part except the last,
                    ' each followed by a backslash. For example, D:\Data\db_log.ldf gives
                    ' D:\Data\.
                    Dim PercorsoSost As String() = PercorsoFileLog.Split("\")
                    Dim Percorso As String = ""
                    For riga1 = 0 To PercorsoSost.Length - 2
                        Percorso = Percorso & PercorsoSost(riga1) & "\"
                    Next
                    ' The test file path replaces a fixed substring of the log path. If that
                    ' substring is absent, the path would equal the log file itself, so
                    ' testScrittura.txt in the same folder is used instead.
                    Dim PercorsoScrittura As String = PercorsoFileLog.Replace("Galtadex", "testScrittura")
                    If PercorsoScrittura = PercorsoFileLog Then PercorsoScrittura = Percorso & "testScrittura.txt"
                    Dim TESTOK As Boolean = False
                    ' Loops until a file can be created in the folder or the user declines to
                    ' retry. Only a successful write sets TESTOK, so a refusal leaves it False and
                    ' skips the detach.
                    While Not TESTOK
                        Try
                            Using MyFile As StreamWriter = System.IO.File.CreateText(PercorsoScrittura)
                                Dim _TestoDaScrivere As String = "OK"

                                ' Creating the file and writing a single empty line is enough to
                                ' prove write access.
                                MyFile.WriteLine()
                                TESTOK = True
                            End Using


                        Catch ex As Exception
                            Dim Fmsg As New FrmMessageBox("Attenzione", "<b>ATTENZIONE</b><br/>E' Necessari dare i permessi di scrittura. Chiudendo questa maschera verranno chiesti dei permessi.<br/>Cliccare su <b>Continua</b>", "INFORMATION_BOX")
                            Fmsg.ShowDialog(Me)
                            ' Passes the folder to Process.Start so the user can change its
                            ' permissions before retrying.
                            Process.Start(Percorso)
                            TESTOK = False
                            If MessageBox.Show("Riprovare la verifica dei permessi di scrittura?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit While
                        End Try
                    End While

                    ' The log file is deleted only after write access was proved and SetDE_Attach
                    ' returned True. The database is then re-attached from its data file alone. If
                    ' the log file still exists after the delete, the user is asked to grant
                    ' permissions instead.
                    If TESTOK AndAlso DATABASE.Mapping.Application.CHECKDB.SetDE_Attach(ConnectionToDB.StringaDati, DB, Errori._GenericError) Then
                        System.IO.File.Delete(PercorsoFileLog)
                        If Not System.IO.File.Exists(PercorsoFileLog) Then
                            PercorsoFileDati = PercorsoFileDati.Replace(DB, DB)
                            DATABASE.Mapping.Application.CHECKDB.SetAttach(ConnectionToDB.StringaDati, DB, PercorsoFileDati, Errori._GenericError)
                        Else
                            MessageBox.Show("Necessario Fornire i permessi alla Cartella Data ", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If

                    End If

                End If

            End If

        End If


        Progress_Login.Position += 1
        Application.DoEvents()

        ' The remaining scripts are applied and per-login state is reset before the licence data
        ' is loaded.
        CercaFileSQL(True)
        Errori._GenericError = ""
        Dim ConnessioneCorretta As Boolean = False
        Dim Host As String = System.Net.Dns.GetHostName
        Dim DTAgenzia As DataTable = Nothing
        Dim DTestLic As DataTable = Nothing
        ' The licence record is built for the typed year, or for the current year when no fields
        ' were used.
        If fVerificaCampi Then
            InfoAzienda._DatiAziendali = New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(Text_AnnoSociale.Text.ToString)
        Else
            InfoAzienda._DatiAziendali = New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(Now.Year.ToString.Trim)
        End If
        ' "XXXX" in AnnoSociale marks a missing licence row for the year. The comparison ignores
        ' case because of Option Compare Text.
        If InfoAzienda._DatiAziendali.AnnoSociale = "XXXX" Then
            ' A missing row is built from the previous year's row, for example 2024 for 2025. Its
            ' year is set to the new one and both licence codes are blanked before it is inserted.
            InfoAzienda._DatiAziendali = New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(CStr(Convert.ToInt32(Text_AnnoSociale.Text.ToString) - 1))
            InfoAzienda._DatiAziendali.AnnoSociale = Text_AnnoSociale.Text
            InfoAzienda._DatiAziendali.CodiceComunicato = ""
            InfoAzienda._DatiAziendali.CodiceKey = ""

            InfoAzienda._DatiAziendali._inserisciriga(InfoAzienda._DatiAziendali, Errori._GenericError)
            ' After telling the user no licence is active, the registration form opens modally.
            ' The splash is then closed and End terminates the process, so the Return that follows
            ' is never reached.
            Messaggi.FLAYOUTMESSAGE.Mostra(Me, "Scheda di Registrazione", "Non risulta nessuna Licenza Attiva per l'anno " & Text_AnnoSociale.Text, Messaggio.Tipo.Informazione)
            Dim fmr As New Frm_registrazione("", "", False)
            fmr.ShowDialog(Me)
            Try
                GestoreForm.Forms.Finestra.ChiudiFormNonMDI("Frm_Splash")
            Catch ex As Exception

            End Try
            Me.Close()
            Me.Dispose()
            End
            Return False
        End If


        ' For this one agency id the login fields are overwritten with fixed values before the
        ' checks below read them.
        If InfoAzienda._DatiAziendali.Idagenzia = 1590 Then
            txt_login.Text = "admin"
            txt_Password.Text = "admin"
        End If

        ' Years before 2023 use only the local login table. This check runs even when
        ' fVerificaCampi is False, so the typed fields still matter for those years.
        If XmlConfig.ConnectionString.AnnoSocialeGlobale < 2023 Then
            cLogin.Login = txt_login.Text
            cLogin.Password = txt_Password.Text
            DTAgenzia = cLogin._GetRecord(cLogin, "", False, Errori._GenericError)
            ' Login and password are compared after trimming and uppercasing, so " mario " matches
            ' "MARIO". A missing or empty result is rejected the same way as a wrong value.
            If DTAgenzia Is Nothing OrElse DTAgenzia.Rows.Count = 0 OrElse
                (Not DTAgenzia.Rows(0)("login").ToString.Trim.ToUpper = txt_login.Text.Trim.ToUpper) OrElse
                (Not DTAgenzia.Rows(0)("Password").ToString.Trim.ToUpper = txt_Password.Text.Trim.ToUpper) Then
                labelErrorAccesso.Text = "Dati inseriti non validi"
                labelErrorAccesso.Visible = True

                txt_login.Text = ""
                txt_Password.Text = ""
                txt_login.Focus()

                Progress_Login.Position = 0
                Progress_Login.Visible = False
                labelnfoAccesso.Visible = False
                Application.DoEvents()
                Return False
            End If
        Else
            'Gestione della nuova Autenticazione 2023-2024

            If fVerificaCampi Then
                ' The remote lookup for 2023 and later uses the login and agency id and passes the
                ' global year instead of a filter string.
                cLoginRemoto.Login = txt_login.Text
                cLoginRemoto.Idagenzia = InfoAzienda._DatiAziendali.Idagenzia
                DTAgenzia = cLoginRemoto._GetRecord(cLoginRemoto, XmlConfig.ConnectionString.AnnoSocialeGlobale, False, Errori._GenericError)
                ' If the remote lookup finds nothing, the login is looked up in the local
                ' sub-agent table. A local match does not sign the user in: it opens the
                ' password-change page with the agency email prefilled and returns False, so the
                ' user must set a new password first.
                If (DTAgenzia Is Nothing OrElse DTAgenzia.Rows.Count = 0) Then
                    cLogin = New DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE
                    cLogin.Login = txt_login.Text
                    DTAgenzia = cLogin._GetRecord(cLogin, "", False, Errori._GenericError)
                    If (DTAgenzia Is Nothing OrElse DTAgenzia.Rows.Count = 0) Then


                        labelErrorAccesso.Text = "Dati inseriti non validi"
                        labelErrorAccesso.Visible = True

                        txt_login.Text = ""
                        txt_Password.Text = ""
                        txt_login.Focus()

                        Progress_Login.Position = 0

                        Progress_Login.Visible = False
                        labelnfoAccesso.Visible = False
                        Application.DoEvents()
                        Return False
                    End If
                    Main_Frame.SelectedPage = Page_CambiaPWD
                    txt_EmailRecupero_Cambia.Text = InfoAzienda._DatiAziendali.Email
                    txt_Nuova_Password.Focus()
                    Return False
                End If

                If DTAgenzia Is Nothing OrElse DTAgenzia.Rows.Count = 0 Then
                    labelErrorAccesso.Text = "Dati inseriti non validi"
                    labelErrorAccesso.Visible = True

                    txt_login.Text = ""
                    txt_Password.Text = ""
                    txt_login.Focus()

                    Progress_Login.Position = 0

                    Progress_Login.Visible = False
                    labelnfoAccesso.Visible = False
                    Application.DoEvents()
                    If Errori._GenericError.Trim.Length > 0 Then
                        If Errori._GenericError.Trim.ToUpper.Contains("IL NOME DI COLONNA") Then
                            MessageBox.Show("Attenzione." & vbCrLf & "Necessario aggiornare lo schema del Database." & vbCrLf & "Al Termine dell'Operazione il software verrà rilanciato in automatico.", "Attenzione!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Dim File As New ReadWriteUtility.MyFile
                            Try
                                System.Threading.Thread.Sleep(500)
                                File.ApriFile(CalririaFTP.Aggiornamento)
                            Catch ex As Exception

                            End Try
                            End
                        Else
                            MessageBox.Show(Errori._GenericError)
                        End If
                    End If
                    Errori._GenericError = ""
                    Application.DoEvents()
                    Return False
                End If

                ' The password is checked against the row returned by the remote lookup, again
                ' trimmed and compared without regard to case.
                If (Not DTAgenzia.Rows(0)("login").ToString.Trim.ToUpper = txt_login.Text.Trim.ToUpper) OrElse
                    (Not DTAgenzia.Rows(0)("Password").ToString.Trim.ToUpper = txt_Password.Text.Trim.ToUpper) Then

                    labelErrorAccesso.Text = "Dati inseriti non validi"
                    labelErrorAccesso.Visible = True

                    txt_login.Text = ""
                    txt_Password.Text = ""
                    txt_login.Focus()

                    Progress_Login.Position = 0

                    Progress_Login.Visible = False
                    labelnfoAccesso.Visible = False
                    Application.DoEvents()
                    Return False
                End If

                ' isDeleted is checked for blank text first, because a null value turns into an
                ' empty string and cannot be compared with True. A row marked True blocks the
                ' login as a historical agent.
                If DTAgenzia.Rows(0)("isDeleted").ToString.Trim.Length > 0 AndAlso DTAgenzia.Rows(0)("isDeleted") = True Then
                    labelErrorAccesso.Text = "Agente Storicizzato "
                    labelErrorAccesso.Visible = True

                    txt_login.Text = ""
                    txt_Password.Text = ""
                    txt_Password.Focus()

                    Progress_Login.Position = 0
                    Progress_Login.Visible = False
                    labelnfoAccesso.Visible = False
                    Application.DoEvents()
                    Return False
                End If


                ' The session user is filled from the matched row, and the role text comes from
                ' TipoSubAgente: False means administrator and True means sub-agent.
                Utente.UtenteConnesso.Denominazione = DTAgenzia.Rows(0)("cognome") & " " & DTAgenzia.Rows(0)("nome")

                Utente.UtenteConnesso.IdLogin = DTAgenzia.Rows(0)("id")
                Utente.UtenteConnesso.isSubAgente = DTAgenzia.Rows(0)("TipoSubAgente")
                Utente.UtenteConnesso.Mail = DTAgenzia.Rows(0)("Email").ToString

                With Progress_Login
                    .Position += 1
                    Application.DoEvents()
                End With

                Select Case Utente.UtenteConnesso.isSubAgente
                    Case False
                        Utente.UtenteConnesso.Ruolo = "Amministratore"
                    Case True
                        Utente.UtenteConnesso.Ruolo = "Sub. Agente"

                End Select

                Errori._GenericError = ""
                ' Records the login for the authenticated id after clearing the error buffer.
                cLogin._Modifica_LogIN(Utente.UtenteConnesso.IdLogin, Errori._GenericError)
                With Progress_Login
                    .Position += 1
                    Application.DoEvents()
                End With
            Else
                ' Without typed fields, for 2023 and later, the session signs in as administrator
                ' with IdLogin 1 using the agency's own name and email.
                Utente.UtenteConnesso.Denominazione = InfoAzienda._DatiAziendali.RagSoc
                Utente.UtenteConnesso.IdLogin = 1
                Utente.UtenteConnesso.isSubAgente = False
                Utente.UtenteConnesso.Mail = InfoAzienda._DatiAziendali.Email
                Utente.UtenteConnesso.Ruolo = "Amministratore"

            End If


        End If

        ' The DNS host name is stored on the session user. Below it is matched against
        ' ConfigurazionePC1 to tie a licence row to this machine.
        Utente.UtenteConnesso.NomePc = Host
        Dim ccodice As String = ""
        Dim ckey As String = ""
        ' A negative agency id means no registered agency. The registration form opens and the
        ' process ends.
        If InfoAzienda._DatiAziendali.Idagenzia < 0 Then
            Dim fmr As New Frm_registrazione("", "", False)
            fmr.ShowDialog(Me)
            Try
                GestoreForm.Forms.Finestra.ChiudiFormNonMDI("Frm_Splash")
            Catch ex As Exception

            End Try
            Me.Close()
            Me.Dispose()
            End
            Return False
        Else

            Try
                ' A successful ping of the configured address loads the licence rows and resets
                ' the persisted offline-access counter to 0. A failed ping, or any exception here,
                ' increments that counter and saves it instead, and an exception is also shown to
                ' the user.
                If My.Computer.Network.Ping(OVHServer.IndirizzoPing) Then
                    ConnessioneCorretta = True

                    Dim licenze As New DATABASE.Mapping.OVH.ServiziEditoriali.LicenzeSblocchi
                    If fVerificaCampi Then
                        DTestLic = licenze._GerRecord(Now.Year, Convert.ToInt32(Text_AnnoSociale.Text), InfoAzienda._DatiAziendali.Idagenzia, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                        InfoAzienda._DatiAziendali.AccessiNoConnesso = 0
                        InfoAzienda._DatiAziendali._ModificaAccessonointernet(0, Convert.ToInt32(Text_AnnoSociale.Text), Errori._GenericError)
                    Else

                        DTestLic = licenze._GerRecord(Now.Year, Now.Year, InfoAzienda._DatiAziendali.Idagenzia, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                        InfoAzienda._DatiAziendali.AccessiNoConnesso = 0
                        InfoAzienda._DatiAziendali._ModificaAccessonointernet(0, Now.Year, Errori._GenericError)

                    End If

                Else
                    InfoAzienda._DatiAziendali.AccessiNoConnesso += 1
                    If fVerificaCampi Then
                        InfoAzienda._DatiAziendali._ModificaAccessonointernet(InfoAzienda._DatiAziendali.AccessiNoConnesso, Convert.ToInt32(Text_AnnoSociale.Text), Errori._GenericError)
                    Else
                        InfoAzienda._DatiAziendali._ModificaAccessonointernet(InfoAzienda._DatiAziendali.AccessiNoConnesso, Now.Year, Errori._GenericError)
                    End If

                    ConnessioneCorretta = False
                End If
            Catch ex As Exception
                InfoAzienda._DatiAziendali.AccessiNoConnesso += 1
                If fVerificaCampi Then
                    InfoAzienda._DatiAziendali._ModificaAccessonointernet(InfoAzienda._DatiAziendali.AccessiNoConnesso, Convert.ToInt32(Text_AnnoSociale.Text), Errori._GenericError)
                Else
                    InfoAzienda._DatiAziendali._ModificaAccessonointernet(InfoAzienda._DatiAziendali.AccessiNoConnesso, Now.Year, Errori._GenericError)
                End If

                ConnessioneCorretta = False
                MessageBox.Show(ex.ToString)
            End Try

            ' Offline starts are tolerated while the counter stays below 20 and no licence rows
            ' were loaded. The counter is incremented before this test, so with a counter that
            ' starts at 0 the 1st to 19th offline starts in a row pass and the 20th falls through
            ' to the licence check.
            If Not ConnessioneCorretta AndAlso InfoAzienda._DatiAziendali.AccessiNoConnesso < 20 AndAlso DTestLic Is Nothing Then
                If InfoAzienda._DatiAziendali.CodiceComunicato.Trim.Length > 0 And InfoAzienda._DatiAziendali.CodiceKey.Trim.Length > 0 Then

                End If
            Else
                ' Missing licence rows, or an empty row set on any host other than the one named
                ' here, show the no-licence message, open registration and end the process. The
                ' host comparison ignores case because of Option Compare Text.
                If DTestLic Is Nothing OrElse (DTestLic.Rows.Count = 0 AndAlso Not Host = "CALRIRIA3_") Then
                    Messaggi.FLAYOUTMESSAGE.Mostra(Me, "<b><colore='blue'>Attenzione</b>", "Non risulta nessuna Licenza Attiva per l'anno <b>" & InfoAzienda._DatiAziendali.AnnoSociale & "</b>", Messaggio.Tipo.Errore)
                    Dim fmr As New Frm_registrazione("", "", False)
                    fmr.ShowDialog(Me)
                    Try
                        GestoreForm.Forms.Finestra.ChiudiFormNonMDI("Frm_Splash")
                    Catch ex As Exception

                    End Try
                    Me.Close()
                    Me.Dispose()
                    End
                    Return False

                End If

                Dim PresenteConNodo As Boolean = False

                ' A single licence row is taken as it is. With several rows, PresenteConNodo is
                ' set and a row is chosen by the stored CodiceComunicato when one exists, or
                ' otherwise by the stored CodiceKey. Rows with a blank CodiceComunicato are
                ' skipped in this search.
                If DTestLic IsNot Nothing AndAlso DTestLic.Rows.Count = 1 Then
                    PresenteConNodo = False
                    ccodice = DTestLic.Rows(0)("Codicecomunicato").ToString.Trim
                    ckey = DTestLic.Rows(0)("codiceKey").ToString.Trim

                Else
                    PresenteConNodo = True
                    For i = 0 To DTestLic.Rows.Count - 1

                        If DTestLic.Rows(i)("CodiceComunicato").ToString.Trim.Length > 0 Then

                            If InfoAzienda._DatiAziendali.CodiceComunicato.Trim.Length > 0 Then
                                If InfoAzienda._DatiAziendali.CodiceComunicato.Trim = DTestLic.Rows(i)("CodiceComunicato").ToString.Trim Then
                                    ccodice = DTestLic.Rows(i)("CodiceComunicato").ToString.Trim
                                    ckey = DTestLic.Rows(i)("codiceKey").ToString.Trim
                                    Exit For

                                End If
                            Else
                                If InfoAzienda._DatiAziendali.CodiceKey.Trim = DTestLic.Rows(i)("codiceKey").ToString.Trim Then
                                    ccodice = DTestLic.Rows(i)("CodiceComunicato").ToString.Trim
                                    ckey = DTestLic.Rows(i)("codiceKey").ToString.Trim
                                    ' When a match was found by key, the stored key is written
                                    ' back unchanged and the row's CodiceComunicato is saved for
                                    ' the year, so the next start matches by code.
                                    InfoAzienda._DatiAziendali._ModificaCodiceKey(InfoAzienda._DatiAziendali.CodiceKey, InfoAzienda._DatiAziendali.AnnoSociale, Errori._GenericError)
                                    Errori._GenericError = ""
                                    InfoAzienda._DatiAziendali._ModificaCodiceComunicato(ccodice, InfoAzienda._DatiAziendali.AnnoSociale, Errori._GenericError)
                                    Exit For

                                End If
                            End If
                        End If
                    Next
                    ' If neither code matched, the row whose ConfigurazionePC1 equals this
                    ' machine's name is used, and its codes are saved as above.
                    If (ccodice.Trim.Length = 0 AndAlso ckey.Trim.Length = 0) Then
                        For i = 0 To DTestLic.Rows.Count - 1
                            If Utente.UtenteConnesso.NomePc.Trim.ToUpper = DTestLic.Rows(i)("ConfigurazionePC1").ToString.Trim.ToUpper Then
                                'SINCRONIZZA CODICE KEY CON RICHIESTA
                                ccodice = DTestLic.Rows(i)("CodiceComunicato").ToString.Trim
                                ckey = DTestLic.Rows(i)("codiceKey").ToString.Trim
                                InfoAzienda._DatiAziendali._ModificaCodiceKey(InfoAzienda._DatiAziendali.CodiceKey, InfoAzienda._DatiAziendali.AnnoSociale, Errori._GenericError)
                                Errori._GenericError = ""
                                InfoAzienda._DatiAziendali._ModificaCodiceComunicato(ccodice, InfoAzienda._DatiAziendali.AnnoSociale, Errori._GenericError)
                                Exit For

                            End If
                        Next
                    End If
                End If


                ' With no key resolved, and except on the named host, registration opens with the
                ' code found, the first row's notes and PresenteConNodo, and the process then
                ' ends.
                If ckey.Trim.Length = 0 AndAlso Not Host = "DEVPC-01.example" Then
                    Dim notehost As String = DTestLic.Rows(0)("notes").ToString.Trim
                    Dim fslezionehost As New Frm_registrazione(ccodice, notehost, PresenteConNodo)
                    fslezionehost.ShowDialog(Me)
                    Try
                        GestoreForm.Forms.Finestra.ChiudiFormNonMDI("Frm_Splash")
                    Catch ex As Exception

                    End Try
                    Me.Close()
                    Me.Dispose()
                    End
                    Return False
                End If
            End If
            ' When the agency has no stored key yet, the resolved key is adopted only if a licence
            ' row lists this host, and it is saved for the year.
            If InfoAzienda._DatiAziendali.CodiceKey.Trim.Length = 0 Then
                If Not DTestLic Is Nothing Then
                    For i1 = 0 To DTestLic.Rows.Count - 1
                        If Host.Trim.ToUpper = DTestLic.Rows(i1)("ConfigurazionePC1").ToString.Trim.ToUpper Then
                            'SINCRONIZZA CODICE KEY CON RICHIESTA
                            InfoAzienda._DatiAziendali.CodiceKey = ckey
                            Errori._GenericError = ""
                            InfoAzienda._DatiAziendali._ModificaCodiceKey(InfoAzienda._DatiAziendali.CodiceKey, InfoAzienda._DatiAziendali.AnnoSociale, Errori._GenericError)
                            If Errori._GenericError.Trim.Length > 0 Then MessageBox.Show(Errori._GenericError)
                            Exit For
                        End If
                    Next
                End If

                ' If the key is still empty, registration opens and the splash closes. This branch
                ' returns False without calling End.
                If InfoAzienda._DatiAziendali.CodiceKey.Trim.Length = 0 AndAlso Not Host = "DEVPC-01.example" Then
                    Dim notehost As String = DTestLic.Rows(0)("notes").ToString.Trim
                    Dim fslezionehost As New Frm_registrazione(ccodice, notehost, False)
                    fslezionehost.ShowDialog(Me)
                    Try
                        GestoreForm.Forms.Finestra.ChiudiFormNonMDI("Frm_Splash")
                    Catch ex As Exception

                    End Try
                    Me.Close()
                    Me.Dispose()
                    Return False
                End If
            Else
                Dim RisultatoTest As Boolean = False

                ' The key is accepted without comparison when offline with fewer than 4 recorded
                ' offline starts, or on the named host. For example, offline with a counter of 2
                ' passes, while online, where the counter was reset to 0, the key and host must
                ' match a licence row, ignoring case.
                If Not (ConnessioneCorretta OrElse InfoAzienda._DatiAziendali.AccessiNoConnesso >= 4) OrElse Host = "CALRIRIA3" Then
                    RisultatoTest = True
                Else
                    For i1 = 0 To DTestLic.Rows.Count - 1
                        If InfoAzienda._DatiAziendali.CodiceKey.Trim.ToUpper = DTestLic.Rows(i1)("CodiceKey").ToString.Trim.ToUpper AndAlso Host.Trim.ToUpper = DTestLic.Rows(i1)("ConfigurazionePC1").ToString.Trim.ToUpper Then
                            RisultatoTest = True
                            Exit For
                        End If
                    Next

                    If Not RisultatoTest Then
                        ' A mismatched key shows the licence error, opens registration with its
                        ' flag set to True, closes the splash and returns False.
                        Messaggi.FLAYOUTMESSAGE.Mostra(Me, "<b><color='blue'>Attenzione</b></color>", "Il Suo codice Licenza Per l'anno <b>" & InfoAzienda._DatiAziendali.AnnoSociale & "</b> per la Macchina <b>" & Host & "</b> Risulta Essere diverso da quello da noi fornito." & vbCrLf & "Contattare la <b><i>Segreteria nazionale ALNEREL</i></b>", Messaggio.Tipo.Errore)
                        Dim Ag As New DATABASE.Mapping.CMS.APP.AgenziaLicenzataria
                        Errori._GenericError = ""
                        Dim fmr As New Frm_registrazione("", "", True)
                        fmr.ShowDialog(Me)
                        Try
                            GestoreForm.Forms.Finestra.ChiudiFormNonMDI("Frm_Splash")
                        Catch ex As Exception

                        End Try
                        Me.Close()
                        Me.Dispose()
                        Return False

                    End If
                End If

            End If

        End If


        ' Agency id and province are copied to the global Azienda before the data loads that
        ' follow.
        Azienda.IdAgenzia = InfoAzienda._DatiAziendali.Idagenzia
        Azienda.Provincia = InfoAzienda._DatiAziendali.Provincia
        With Progress_Login
            .Position += 1
            Application.DoEvents()
        End With

        Dim ListaModuliEspressione As List(Of ENTITA.LIC.MODULI_AGENZIA_LICENZIATARIA)
        ' Licensed modules are loaded only when the ping succeeded. Offline, the session gets an
        ' empty list, never Nothing.
        If ConnessioneCorretta Then


            labelnfoAccesso.Text = " Caricamento Dati Enasarco..."
            Application.DoEvents()

            ControllaEnasarco()

            Dim modip As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.CNF.ModuliAgenzia
            Dim dtModuliAgenzia As DataTable = modip._GetModuli(InfoAzienda._DatiAziendali.Idagenzia, XmlConfig.ConnectionString.AnnoSocialeGlobale, False, Errori._GenericError)
            If dtModuliAgenzia IsNot Nothing Then
                ListaModuliEspressione = New List(Of ENTITA.LIC.MODULI_AGENZIA_LICENZIATARIA)
                For i = 0 To dtModuliAgenzia.Rows.Count - 1

                    Dim ModuloAgenzia As New CALRIRIA.ENTITA.LIC.MODULI_AGENZIA_LICENZIATARIA
                    ModuloAgenzia.idAgenzia = InfoAzienda._DatiAziendali.Idagenzia
                    ModuloAgenzia.Area = dtModuliAgenzia.Rows(i)("Area").ToString
                    ModuloAgenzia.Attivazione = Convert.ToBoolean(dtModuliAgenzia.Rows(i)("Attivazione"))
                    ModuloAgenzia.CodiceModulo = dtModuliAgenzia.Rows(i)("CodiceModulo").ToString
                    ' SortIndex falls back to 0 when the value cannot be assigned, such as a null
                    ' in the database. Attivazione, by contrast, is converted with no fallback.
                    Try
                        ModuloAgenzia.SortIndex = dtModuliAgenzia.Rows(i)("SortIndex")
                    Catch ex As Exception
                        ModuloAgenzia.SortIndex = 0
                    End Try

                    ListaModuliEspressione.Add(ModuloAgenzia)
                Next
                Utente.UtenteConnesso.Moduli = ListaModuliEspressione
            Else
                Utente.UtenteConnesso.Moduli = New List(Of ENTITA.LIC.MODULI_AGENZIA_LICENZIATARIA)
            End If
        Else
            Utente.UtenteConnesso.Moduli = New List(Of ENTITA.LIC.MODULI_AGENZIA_LICENZIATARIA)
        End If

        ' When Parametri_Provvigioni lacks the Possesso column, the table goes through
        ' _Droptabella and then _CreateTabella, so its existing rows are not carried over by this
        ' code.
        If Not DATABASE.Mapping.Application.CHECKDB.CheckExistColonna(ConnectionToDB.StringaDati, DB, "Possesso", "Parametri_Provvigioni", Errori._GenericError) Then

            Dim Parametri_Provvigioni As New DATI.TBL.TBL_Parametri_Provvigioni
            Parametri_Provvigioni._Droptabella(Errori._GenericError)
            With Progress_Login
                .Position += 1
                Application.DoEvents()
            End With

            Errori._GenericError = ""

            Parametri_Provvigioni._CreateTabella(Errori._GenericError)

            With Progress_Login
                .Position += 1
            End With

        End If

        'Caricamento Dati

        Select Case Utente.UtenteConnesso.isSubAgente

            ' Administrators load the province data and sub-agents load their zone. The zone load
            ' relies on the role set during authentication above.
            Case False

                With Progress_Login
                    .Position += 1
                End With

                labelnfoAccesso.Text = " Caricamento Province..."
                Application.DoEvents()

                InizializzaAgenzieProvince()


            Case True
                With Progress_Login
                    .Position += 1
                End With


                labelnfoAccesso.Text = " Caricamento Zonario Agente..."

                With Progress_Login
                    .Position += 1
                    Application.DoEvents()
                End With
                InizializzaZonaAgenti()

        End Select

        With Progress_Login
            .Position += 1
        End With

        labelnfoAccesso.Text = " Caricamento Itestazioni..."
        Application.DoEvents()
        Azienda.IntestazioneStampa.Cap = InfoAzienda._DatiAziendali.Cap
        Azienda.IntestazioneStampa.Citta = InfoAzienda._DatiAziendali.Citta
        Azienda.IntestazioneStampa.Email = InfoAzienda._DatiAziendali.Email
        Azienda.IntestazioneStampa.Indirizzo = InfoAzienda._DatiAziendali.Indirizzo
        Azienda.IntestazioneStampa.Piva = InfoAzienda._DatiAziendali.Part_iva
        Azienda.IntestazioneStampa.Provincia = InfoAzienda._DatiAziendali.Provincia
        Azienda.IntestazioneStampa.RagioneSociale = InfoAzienda._DatiAziendali.RagSoc
        Azienda.IntestazioneStampa.Tel = InfoAzienda._DatiAziendali.TelUff1
        Azienda.IntestazioneStampa.Versione = InfoUtente.Version
        Azienda.IntestazioneStampa.DataVersione = InfoUtente.DataVersione

        ' The sub-agent's name is printed in report headers only for sub-agents. Administrators
        ' get an empty string.
        If Utente.UtenteConnesso.isSubAgente Then
            Azienda.IntestazioneStampa.SubAgente = Utente.UtenteConnesso.Denominazione
        Else
            Azienda.IntestazioneStampa.SubAgente = ""
        End If


        Try

            ' Leftover CSV files in the temporary Import folder are deleted before the folder
            ' itself. The folder delete is not recursive, so any other file left inside makes it
            ' throw, and that error is shown to the user.
            If Directory.Exists(ModuloDirectory.PathFileTemp & "Import\") Then
                Dim ftmp As String() = Directory.GetFiles(ModuloDirectory.PathFileTemp & "Import", "*.csv")
                If ftmp.Length > 0 Then
                    For i = 0 To ftmp.Length - 1
                        System.IO.File.Delete(ftmp(i))
                    Next
                End If


                Directory.Delete(ModuloDirectory.PathFileTemp & "import\")

            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


        With Progress_Login
            .Position += 2
        End With

        ' The cache loads below run one after another on the UI thread. Each label change is
        ' followed by DoEvents so the text appears before the blocking call starts.
        labelnfoAccesso.Text = " Carica Mappe (1/2)..."
        Application.DoEvents()

        InizializzaAdozioniRaggruppate()

        With Progress_Login
            .Position += 2
        End With

        labelnfoAccesso.Text = " Carica Mappe (2/2)...."
        Application.DoEvents()

        InizializzaTuttaMappaScuola()

        With Progress_Login
            .Position += 2
        End With

        labelnfoAccesso.Text = " Carica Tipo Scuola ..."
        Application.DoEvents()

        InizializzaTipoScuola()

        With Progress_Login
            .Position += 1
        End With

        labelnfoAccesso.Text = " Carica Specializzazioni ..."
        Application.DoEvents()

        InizializzaCombinazioniSpecializzaioni()


        With Progress_Login
            .Position += 2
        End With

        labelnfoAccesso.Text = " Carica Parametri Stampe ..."
        Application.DoEvents()
        Errori._GenericError = ""
        ' Only this stage's error is shown to the user. The statistics load that follows is not
        ' checked.
        Adozioni.CaricaAdozioniStampeLibri(InfoAzienda._DatiAziendali, Errori._GenericError)

        If Errori._GenericError.Trim.Length > 0 Then MessageBox.Show(Errori._GenericError)

        With Progress_Login
            .Position += 2
        End With

        labelnfoAccesso.Text = " Carica Parametri Stampe ...."
        Application.DoEvents()
        Errori._GenericError = ""
        Adozioni.CaricaAdozioniStampesStatistiche()

        With Progress_Login
            .Position += 2
        End With

        labelnfoAccesso.Text = " Carica Parametri Stampe ...Terminato"
        Application.DoEvents()


        With Progress_Login
            .Position += 1
        End With

        labelnfoAccesso.Text = " Carica Isbn Digitali ...."
        Application.DoEvents()
        Errori._GenericError = ""
        IsbnDigitali.CaricaTuttiISBN()

        With Progress_Login
            .Position += 2
        End With

        labelnfoAccesso.Text = " Carica Isbn Digitali ....Terminato"
        Application.DoEvents()


        With Progress_Login
            .Position += 1
        End With

        labelnfoAccesso.Text = " Carica Settaggi griglie ..."
        Application.DoEvents()
        ' Grid templates and then toolbar settings are loaded, both after the role and licence
        ' data above are in place.
        CaricaTemplateGriglia()

        With Progress_Login
            .Position += 1
        End With

        labelnfoAccesso.Text = " Carica Settaggi toolBar..."
        Application.DoEvents()

        CaricaToolBar()

        With Progress_Login
            .Position += 1
        End With

        labelnfoAccesso.Text = " Controllo Allineamento dati ..."
        Application.DoEvents()

        Dim DocenteMappaClassi As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI
        ' The grid and distributor checks run only after a successful ping.
        If ConnessioneCorretta Then
            With Progress_Login
                .Position += 1
            End With

            labelnfoAccesso.Text = " Controllo Aggiornamento Griglie Amministrazione"
            Application.DoEvents()

            ControlloGriglie()

            With Progress_Login
                .Position += 1
            End With

            labelnfoAccesso.Text = " Controllo Aggiornamento Zonario Agenti"
            Application.DoEvents()


            labelnfoAccesso.Text = " Controllo Distributori/Promotori"
            Application.DoEvents()
            ControlloDistributoriPromotori()

            With Progress_Login
                .Position += 1
                Application.DoEvents()
            End With
        End If

        Errori._GenericError = ""
        ' The class map is realigned through the stored procedure when its first CodSede_Scuole
        ' value is missing or blank, or when the query returns nothing at all.
        Dim dtAllineamento As DataTable = DocenteMappaClassi._GetParametrico(" Top 1 CodSede_Scuole", "1=1", "", "", Errori._GenericError)
        If dtAllineamento Is Nothing OrElse dtAllineamento.Rows.Count = 0 OrElse dtAllineamento.Rows(0).Item(0).ToString.Trim.Length = 0 Then
            labelnfoAccesso.Text = " Controllo Allineamento dati MAPPA CLASSI ..."

            With Progress_Login
                .Position += 1
                Application.DoEvents()
            End With
            Errori._GenericError = ""
            DocenteMappaClassi._EseguiStoreProcedure(Errori._GenericError)

            With Progress_Login
                .Position += 1
                Application.DoEvents()
            End With
        End If


        ' The service flag is on only when the switch is on and the ping succeeded.
        If Me.Switch_SyncroGaltadex.IsOn Then
            InfoAzienda._ServizioOvhAttivo = ConnessioneCorretta
        Else
            InfoAzienda._ServizioOvhAttivo = False
        End If


        Progress_Login.Position = 97
        Application.DoEvents()
        ' Without typed fields, CSV files in the Import folder are deleted once more, but the
        ' folder itself is kept here.
        If Not fVerificaCampi Then
            If Directory.Exists(ModuloDirectory.PathFileTemp & "import\") Then
                Dim Filetemp As String() = Directory.GetFiles(ModuloDirectory.PathFileTemp & "Import", "*.csv")
                If Not Filetemp Is Nothing AndAlso Filetemp.Length > 0 Then
                    For i = 0 To Filetemp.Length - 1
                        System.IO.File.Delete(Filetemp(i))
                    Next
                End If
            End If
        End If

        Progress_Login.Position = 99
        Application.DoEvents()
        ' Returning True after Dispose still works because the method keeps running after the form
        ' is released. True is reached only when every stage above has finished.
        Me.Close()
        Me.Dispose()

        Return True

    End Function
End Class
