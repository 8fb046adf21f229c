Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraSplashScreen
Imports System.Data.SqlClient
Imports System.IO


''' <summary>
''' Acts as the main MDI ribbon window of the application. On load it builds the title from the
''' social year and assembly version, and hides or disables ribbon items by user type and demo flag.
''' It also compares the local and remote import counters to flag pending adoption downloads, then
''' brings the yearly database up to the running program version through Adegua_Archivi. Ribbon
''' buttons open child windows through ShowNewForm, which parents them here and keeps the shared
''' child counter, or show modal dialogs directly. Adegua_Archivi runs ordered, version-gated steps
''' that may replay SQL scripts line by line through ImportaLineaDati and prune schools through
''' Adegua_Scuole.
''' </summary>
Public Class frmInizio

    ''' <summary>
    ''' Import counter read from the licence database in Load. It keeps its default 0 when no remote
    ''' connection is active, so the pending difference computed in Load is 0 as well.
    ''' </summary>
    Private ContAttuale As Long
    ''' <summary>
    ''' Counter read from the remote side in Load. Its positive difference from ContAttuale is the
    ''' number of adoption files reported in the status-bar tooltip.
    ''' </summary>
    Private ContRemoto As Long


    ''' <summary>
    ''' Makes ChildForm an MDI child of this form and shows it on top. If a child with the same Name
    ''' is already open, m_ChildFormNumber is lowered here and raised again below, so the net change
    ''' is zero. With no match, the counter grows by one.
    ''' </summary>
    Private Sub ShowNewForm(ByVal ChildForm As Form)
        ' Mostra una nuova istanza del figlio.
        Dim ChildF As Form

        ' Only the first child with a matching Name matters, since the loop stops there; several
        ' matches still lower the counter just once.
        For Each ChildF In Me.MdiChildren
            If ChildF.Name = ChildForm.Name Then
                m_ChildFormNumber = m_ChildFormNumber - 1   ' decrementa il contatore, così come verrà reincrementato più giù
                Exit For
            End If
        Next
        ' The form is shown whether or not it was already open; one that is already a child is
        ' just brought to the front again.
        ChildForm.MdiParent = Me
        m_ChildFormNumber = m_ChildFormNumber + 1
        ChildForm.Show()
        ChildForm.BringToFront()
    End Sub


    ''' <summary>
    ''' Refreshes the server and operator labels every time the window gains focus, so changes made
    ''' in other forms appear on return. The operator label is left as it is while no operator name
    ''' is set.
    ''' </summary>
    Private Sub frmInizio_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        stsServer.Text = " " & Serverdb
        If Not Utente.NomeOperatore Is Nothing Then
            stsUtente.Text = " " & Utente.NomeOperatore
        End If

    End Sub
    Private Sub frmInizio_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Hides the tray icon before closing so it does not linger in the notification area after
        ' the window is gone.
        Notify.Visible = False
    End Sub
    Private Sub frmInizio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Steps run in this order: title and status bar, permission gating, download check, then
    ''' Adegua_Archivi last, so the database upgrade runs once per load of this form.
    ''' </summary>
    Private Sub frmInizio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Gestione Integrata ADozioni ALNEREL " & AnnoSociale & String.Format(" Rel.{0}", My.Application.Info.Version.ToString())
        stsPrg.Text = "Agenzia Licenziataria: " & Agenzia.Ragionesociale

        ' TipoProgramma 0 marks the server installation and any other value is labelled client;
        ' the server-only actions further down test the same flag.
        If TipoProgramma = 0 Then
            Me.Text = Me.Text & " (Versione Server)"
        Else
            Me.Text = Me.Text & " (Versione Client)"

        End If
        ' With no identified user (idUtente 0) the form closes and End stops the whole process at
        ' once, so nothing after this line runs.
        If Utente.idUtente = 0 Then
            Me.Close()
            End
        Else
            ' User type 1 loses the adoption, print and tools ribbons plus the listed operation,
            ' print and change buttons, while the other master-data buttons stay enabled.
            If Utente.TipoUtente = 1 Then
                btnAnagSubAgenti.Enabled = False
                AdoRibbon.Visible = False
                StampeRibbon.Visible = False
                StrumentiRibbon.Visible = False


                btnImportAnnoPrecedente.Enabled = False
                btnAssociaAgente.Enabled = False
                btnSostituisciAgente.Enabled = False
                btnPossesso.Enabled = False
                btnStampaElenco.Enabled = False
                btnWeb.Enabled = False
                btnAdo.Enabled = False

                btnStampaStatistiche.Enabled = False
                btnCambiMedie.Enabled = False
                btnCambiSup.Enabled = False
                btnPannelloProv.Enabled = False
            Else
                ' For other user types, demo mode 2 hides the adoption, print, tools and help
                ' ribbons and disables most master-data and operation buttons. Any other demo
                ' value leaves the ribbon whole.
                If bDemo = 2 Then
                    If Utente.TipoUtente = 1 Then
                        btnAnagSubAgenti.Enabled = False
                        btnPannelloProv.Enabled = False
                        btnPossesso.Enabled = False
                    End If
                    AdoRibbon.Visible = False
                    StampeRibbon.Visible = False
                    StrumentiRibbon.Visible = False
                    HelpRibbon.Visible = False

                    btnWeb.Enabled = False
                    btnAdo.Enabled = False
                    btnAgenzie.Enabled = False
                    btnSoci.Enabled = False
                    btnEditori.Enabled = False
                    btnSedi.Enabled = False
                    btnPlessi.Enabled = False
                    btnLibri.Enabled = False
                    btnStampaStatistiche.Enabled = False
                    btnCambiMedie.Enabled = False
                    btnCambiSup.Enabled = False

                    btnImportAnnoPrecedente.Enabled = False
                    btnAssociaAgente.Enabled = False
                    btnSostituisciAgente.Enabled = False
                    btnStampaElenco.Enabled = False
                Else

                End If

            End If
        End If


        ' Counters are read only with an active remote connection; otherwise both fields stay 0
        ' and no pending-download icon appears.
        If ConnessioneRemotaAttiva Then
            ContAttuale = Determina_ProgContatoreDownload()
            ContRemoto = Determina_ProgContatoreRemoto()
        End If
        ' Example: local counter 9 and remote 12 give 3, so the new icon is shown and the tooltip
        ' reports 3 files. A zero or negative difference clears the icon instead.
        If (ContRemoto - ContAttuale) > 0 Then
            newAdozioni.Image = My.Resources.new1
            ToolTip1.ToolTipTitle = "Sincronizzazione Adozioni"
            ToolTip1.SetToolTip(StatusStrip1, "Attenzione!" & vbCrLf & "Esistono n° " & (ContRemoto - ContAttuale) & " file adozioni da scaricare." & vbCrLf & "Doppio click sull'immagine new per eseguire il download.")
        Else
            newAdozioni.Image = Nothing
            newAdozioni.ToolTipText = ""

        End If

        '--aggiornamento archivi--------
        Adegua_Archivi()
        '--------------------------------
    End Sub
    ''' <summary>
    ''' Loads the named report from PercorsoReport and points every table at the current year's
    ''' database with the shared credentials. It then previews the report when FlagStampa is 0, or
    ''' prints it on a printer chosen in a dialog. Any error is shown in a message box, and the
    ''' report is closed and disposed in every case.
    ''' </summary>
    Private Sub Esegui_Stampa(ByVal FlagStampa As Integer, ByVal NomeReport As String)
        Dim rep As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim myConInfo As CrystalDecisions.Shared.ConnectionInfo


        Dim PrintD As New PrintDialog
        Dim rutaReportes As String = PercorsoReport & "\" & NomeReport

        Dim Tabella As CrystalDecisions.CrystalReports.Engine.Table
        Dim infoTabella As CrystalDecisions.Shared.TableLogOnInfo
        Dim mtable As CrystalDecisions.CrystalReports.Engine.Tables

        Try
            rep.Load(rutaReportes)

            myConInfo = New CrystalDecisions.Shared.ConnectionInfo
            With myConInfo
                .ServerName = Serverdb
                ' The database name carries the year suffix; for example, Nomedb "Arc" with
                ' AnnoSociale 2015 gives "Arc_2015".
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With

            mtable = rep.Database.Tables
            For Each Tabella In mtable
                infoTabella = Tabella.LogOnInfo
                infoTabella.ConnectionInfo = myConInfo
                Tabella.ApplyLogOnInfo(infoTabella)
                ' Keeps only the table name after the last dot and replaces "_0" with the user id,
                ' so the report reads the tables suffixed for the current user. For example,
                ' "x.dbo.Tab_0" with idUtente 7 becomes "Arc_2015.dbo.Tab_7". Every "_0" in the
                ' name is replaced, not only a trailing one.
                Tabella.Location = myConInfo.DatabaseName & ".dbo." & Replace(Tabella.Location.Substring(Tabella.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next


            If FlagStampa = 0 Then
                frmPreview.rptViewer.ReportSource = rep
                frmPreview.rptViewer.Show()
                ' The preview is modal, so the Finally block does not close the report until the
                ' preview window is dismissed.
                frmPreview.ShowDialog()

            Else
                ' Cancelling the dialog prints nothing. Paper is fixed to A4 portrait, the copy
                ' count comes from the dialog, and the 0,0 page range prints all pages uncollated.
                If PrintD.ShowDialog = Windows.Forms.DialogResult.OK Then
                    rep.PrintOptions.PrinterName = PrintD.PrinterSettings.PrinterName
                    rep.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                    rep.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                    rep.PrintToPrinter(CInt(PrintD.PrinterSettings.Copies), False, 0, 0)

                End If

            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            rep.Close()
            rep.Dispose()
        End Try
        '------------------------------------------


    End Sub

    ''' <summary>
    ''' Server-only entry to the licence window, guarded by a challenge. A random number from 1 to
    ''' 29900 is shown, and the entry is accepted when the two add up to 30000; for example, a shown
    ''' 12345 needs 17655. A non-numeric entry becomes 0 through Val and is therefore rejected.
    ''' </summary>
    Private Sub btnDatiLicenza_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDatiLicenza.ItemClick
        Dim password1, password2 As Integer
        If TipoProgramma = 0 Then
            Randomize()
            password1 = Int(29900 * Rnd() + 1)
            password2 = Val(InputBox("Digitare password : " & password1, "Visualizza/Modifica Licenza", 0))


            If password1 + Val(password2) = 30000 Then
                ShowNewForm(xfrmVisualizzaLicenza)
            Else
                MsgBox("Attenzione.Codice non valido riprovare", MsgBoxStyle.Critical, "Messaggio...")
            End If
        Else
            MsgBox("Attenzione! Programma eseguibile solo su postazione server", MsgBoxStyle.Critical, "Messaggio...")
        End If
    End Sub

    Private Sub btnInfo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnInfo.ItemClick
        ' Information and configuration open as modal dialogs rather than MDI children, so the
        ' main window is blocked until they close.
        xfrmInformazioni.ShowDialog()
    End Sub

    Private Sub btnAdo_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAdo.ItemClick
        ShowNewForm(xfrmAdozioni)
    End Sub

    Private Sub btnConfig_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnConfig.ItemClick
        xfrmIniFile.ShowDialog()
    End Sub

    Private Sub btnWeb_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnWeb.ItemClick
        ' The adoption download runs only on the server installation (TipoProgramma 0), and
        ' clients get a message instead. The status-bar icon handler below applies the same rule.
        If TipoProgramma = 0 Then
            ShowNewForm(xfrmDownloadAdo)
        Else
            MsgBox("Attenzione! Programma eseguibile solo su postazione server", MsgBoxStyle.Critical, "Messaggio...")
        End If
    End Sub

    Private Sub btnStampaStatistiche_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaStatistiche.ItemClick
        ShowNewForm(xfrmStatistiche)
    End Sub

    Private Sub btnAnagSubAgenti_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAnagSubAgenti.ItemClick
        ShowNewForm(xfrmSubAgenti)
    End Sub

    Private Sub btnCambiMedie_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCambiMedie.ItemClick
        ShowNewForm(xfrmCambi)
    End Sub

    ''' <summary>
    ''' Runs after the window first appears. For user types other than 1, it recomputes both
    ''' counters into local variables that hide the fields of the same name, and it does not test
    ''' ConnessioneRemotaAttiva. When the remote counter is ahead, it offers to open the download
    ''' window; answering No leaves everything unchanged.
    ''' </summary>
    Private Sub frmInizio_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim cmd As SqlCommand
        Dim conn As SqlConnection


        If Utente.TipoUtente = 1 Then
        Else
            conn = New SqlConnection(GetRemoteConnectionString)
            cmd = New SqlCommand
            Dim ContAttuale As Long = Determina_ProgContatoreDownload()
            Dim ContRemoto As Long = Determina_ProgContatoreRemoto()
            If (ContRemoto > ContAttuale) Then
                If MsgBox("Attenzione!Esistono adozioni da scaricare.Procedo con il download?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Messaggio...") = MsgBoxResult.No Then
                    Exit Sub
                Else
                    ShowNewForm(xfrmDownloadAdo)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns ContImport from the AgenziaLicenzataria row for the current AnnoSociale in the
    ''' licence database. With several rows, the last one read wins. A NULL value, no matching row
    ''' or any error gives 0, and the reader and connection are closed on both paths.
    ''' </summary>
    Private Function Determina_ProgContatoreDownload() As Long
        Dim cmd As New SqlCommand
        Dim conn As New SqlConnection(GetConnectionStringLicenzaSql)
        Dim rec As SqlDataReader = Nothing
        Dim MaxCont As Long

        MaxCont = 0
        Try

            conn.Open()
            cmd.CommandText = "Select * From AgenziaLicenzataria Where AnnoSociale=@AnnoSociale"
            cmd.Parameters.AddWithValue("@AnnoSociale", AnnoSociale)
            cmd.CommandType = CommandType.Text
            cmd.Connection = conn
            rec = cmd.ExecuteReader
            Do While rec.Read
                If Not IsDBNull(rec("ContImport")) Then
                    MaxCont = rec("ContImport")

                Else
                    MaxCont = 0
                End If
            Loop
            rec.Close()
            conn.Close()
            Return MaxCont
        Catch ex As Exception
            If rec IsNot Nothing AndAlso Not rec.IsClosed Then
                rec.Close()
            End If
            conn.Close()
            Return 0
        End Try

    End Function

    Private Sub frmInizio_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Minimizing hides the window from the taskbar and shows the tray icon with a one-second
        ' balloon naming the program and year. Notify_DoubleClick below is the way back.
        If Me.WindowState = FormWindowState.Minimized Then
            Notify.Visible = True
            Notify.Text = "ObtaFen " & AnnoSociale
            Notify.ShowBalloonTip(1000, "ObtaFen " & AnnoSociale, " ", ToolTipIcon.Info)
            Me.Hide()

        End If
    End Sub

    ''' <summary>
    ''' Restores the hidden window maximized. The tray icon stays visible until FormClosing hides
    ''' it.
    ''' </summary>
    Private Sub Notify_DoubleClick(sender As Object, e As EventArgs) Handles Notify.DoubleClick
        Me.Show()
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub btnEditori_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEditori.ItemClick
        ShowNewForm(xfrmEditori)
    End Sub
    Private Sub btnAssociaAgente_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAssociaAgente.ItemClick
        ShowNewForm(xfrmAssociazioneAgenteScuola)
    End Sub
    Private Sub btnStatAgente_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStatAgente.ItemClick
        ShowNewForm(xfrmStatisticaxAgenti)
    End Sub
    Private Sub btnStampaInizio_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaInizio.ItemClick
        ShowNewForm(xfrmIniziCiclo)
    End Sub
    Private Sub btnStampaElenco_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaElenco.ItemClick
        ShowNewForm(xfrmScuolenonAssegnate)
    End Sub
    Private Sub btnSostituisciAgente_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSostituisciAgente.ItemClick
        ShowNewForm(xfrmSostituzioneAgente)
    End Sub
    Private Sub btnPossesso_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPossesso.ItemClick
        ShowNewForm(xfrmPossesso)
    End Sub
    Private Sub BtnEsci_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnEsci.ItemClick
        ' Quits the whole application, not just this window; FormClosing still runs for open
        ' forms, so the tray icon is hidden.
        Application.Exit()
    End Sub
    Private Sub btnPannelloProv_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPannelloProv.ItemClick
        'usata com stampe provvigioni
        ShowNewForm(xfrmStampaProvvigioni)
    End Sub
    Private Sub btnCambiSup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCambiSup.ItemClick

        ShowNewForm(xfrmCambiSuperiori)
    End Sub

    ''' <summary>
    ''' Acts only with an active remote connection and an available update. It then launches
    ''' DownloadAgg.exe from the program folder and exits at once, leaving the update to that
    ''' process. A missing updater only shows a message, and the program keeps running.
    ''' </summary>
    Private Sub btnAggProcedura_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAggProcedura.ItemClick

        'verifica abilitazione connessione
        If ConnessioneRemotaAttiva Then
            If Ctrl_Aggiornamenti_Procedura() = True Then
                '------------------------
                If IO.File.Exists(IO.Path.Combine(Application.StartupPath, "DownloadAgg.exe")) Then
                    Shell(IO.Path.Combine(Application.StartupPath, "DownloadAgg.exe"), AppWinStyle.NormalFocus)
                    Application.Exit()
                Else
                    MsgBox("Attenzione! Programma aggiornamento mancante.Ripetere l'installazione o contattare l'assistenza.", MsgBoxStyle.Information, "Messaggio...")
                End If

            Else
                MsgBox("Attenzione! Non è presente nessun aggiornamento della procedura.", MsgBoxStyle.Information, "Messaggio...")
            End If
        Else
            MsgBox("Attenzione!Impossibile connettersi al server ALNEREL.Controllare la connessione ad Internet e riprovare.", MsgBoxStyle.Information, "Messaggio...")
        End If

    End Sub

    Private Sub btnSoci_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSoci.ItemClick
        ShowNewForm(xfrmSoci)
    End Sub

    Private Sub btnSedi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSedi.ItemClick
        ShowNewForm(xfrmSediScolastiche)
    End Sub

    Private Sub btnPlessi_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPlessi.ItemClick
        ShowNewForm(xfrmScuole)
    End Sub

    Private Sub btnLibri_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLibri.ItemClick
        ShowNewForm(xfrmLibri)
    End Sub

    Private Sub btnImporta_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImporta.ItemClick
        ShowNewForm(xfrmImpZonaAP)
    End Sub

    Private Sub btnAgenzie_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAgenzie.ItemClick
        ShowNewForm(xfrmAgenzie)
    End Sub

    Private Sub btnStampaAnag_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnStampaAnag.ItemClick
        ShowNewForm(xfrmListaAnagrafiche)
    End Sub

    Private Sub btnstampaScuole_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnstampaScuole.ItemClick
        ShowNewForm(xfrmListaScuolePervenute)
    End Sub

    ''' <summary>
    ''' Double-clicking the new-adoptions icon in the status bar opens the download window, on the
    ''' server installation only.
    ''' </summary>
    Private Sub newAdozioni_DoubleClick(sender As Object, e As EventArgs) Handles newAdozioni.DoubleClick
        If TipoProgramma = 0 Then
            ShowNewForm(xfrmDownloadAdo)
        Else
            MsgBox("Attenzione! Programma eseguibile solo su postazione server", MsgBoxStyle.Critical, "Messaggio...")
        End If
    End Sub
    ''' <summary>
    ''' Executes a SQL script one line at a time on its own connection; each non-blank line is a
    ''' separate command, so a statement must fit on one line. A failing line is skipped silently
    ''' and reading continues until ReadLine returns Nothing at end of file. A missing file makes
    ''' the StreamReader throw, which passes to the caller after the Finally closes the connection.
    ''' </summary>
    Private Sub ImportaLineaDati(ByVal nomeFile As String)
        Dim rigaIniziale As Long = 0
        Dim conn As New SqlConnection(GetConnectionString)
        Dim cmd As New SqlCommand

        conn.Open()
        Try
        Using mysr As New StreamReader(nomeFile)
            Dim Sqlstr As String
            Do
                Sqlstr = mysr.ReadLine
                Try
                    rigaIniziale = rigaIniziale + 1
                    ' Relies on the wait form opened by the caller. Any exception here lands in
                    ' the inner Catch before ExecuteNonQuery, so that line would not be executed.
                    SplashScreenManager.Default.SetWaitFormDescription("Import linea " & rigaIniziale.ToString & " in corso...")
                    System.Threading.Thread.Sleep(1)

                    ' The command is reused for every line, with each statement allowed up to 300
                    ' seconds.
                    cmd.CommandTimeout = 300
                    cmd.CommandType = CommandType.Text
                    cmd.Connection = conn

                    cmd.CommandText = Sqlstr
                    If Not Sqlstr Is Nothing Then
                        If Sqlstr.Trim <> "" Then
                            cmd.ExecuteNonQuery()

                        End If
                    End If
                Catch ex As Exception

                End Try
            Loop Until Sqlstr Is Nothing
            mysr.Close()
        End Using
        Finally
            conn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Writes the given version into VersionePrg of every row of Versione through a parameter.
    ''' Errors show a message and are not rethrown.
    ''' </summary>
    Private Sub AggiornaVersionePrg(ByVal Versione As String)
        Dim strSql As String
        Dim cmd As SqlCommand
        Dim conn As SqlConnection

        strSql = "Update Versione set VersionePrg=@Versione"

        conn = New SqlConnection(GetConnectionString())
        cmd = New SqlCommand

        Try
            conn.Open()
            cmd.CommandTimeout = 300
            cmd.CommandType = CommandType.Text
            cmd.Connection = conn
            cmd.CommandText = strSql
            cmd.Parameters.AddWithValue("@Versione", Versione)
            cmd.ExecuteNonQuery()
            conn.Close()

        Catch ex As Exception
            MsgBox("Errore in fase di aggiornamento versione" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try

    End Sub
    ''' <summary>
    ''' Returns the file's whole text, or "" when the file does not exist or cannot be read (after
    ''' showing the error). ReadToEnd consumes the stream in one pass, so the loop body runs at most
    ''' once; an empty file leaves testo unset and returns Nothing.
    ''' </summary>
    Private Function LeggiScript(ByVal nomeScript As Object) As String

        Dim testo As String
        Dim nScript As String = nomeScript

        If Not IO.File.Exists(nScript) Then
            Return ""
        End If

        Try
            Dim MyFile As New IO.StreamReader(nScript)
            Do While MyFile.Peek >= 0
                testo = MyFile.ReadToEnd
            Loop
            MyFile.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
            Return ""
        End Try
        Return testo

    End Function
    ''' <summary>
    ''' Brings the yearly database up to the program version. It reads the stored version and runs
    ''' an unconditional data patch. It then applies, in ascending order, each step whose threshold
    ''' lies above the stored version and at or below the program version, and finally writes the
    ''' program version back.
    ''' </summary>
    Private Sub Adegua_Archivi()

        Dim conn As New SqlConnection(GetConnectionString)
        Dim cmd As New SqlCommand
        Dim strSql As String
        Dim VersioneArchivio As String = ""
        Dim VersionePrgr As String = Replace(Application.ProductVersion, ".", "")

        strSql = "Select VersionePrg From Versione"
        'esegue un comando senza parametri
        Try
            conn.Open()
            cmd.Connection = conn
            cmd.CommandType = CommandType.Text
            cmd.CommandText = strSql
            ' A read error is ignored and leaves VersioneArchivio empty. That skips every
            ' versioned step below, while the patch still runs.
            VersioneArchivio = cmd.ExecuteScalar
        Catch ex As Exception

        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If


        End Try


        'ESEGUE PATCH A PORTA
        Try
            SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
            SplashScreenManager.Default.SetWaitFormDescription("Aggiornamento archivio in corso...")
            System.Threading.Thread.Sleep(25)
            conn.Open()

            ' Runs on every start regardless of the stored version, turning 'UNDEF' and empty
            ' codes into '.'. A failure only closes the wait form.
            strSql = "Update MappaScuola Set CodSpr='.' Where CodSpr='UNDEF'"
            EseguiComandoSql(conn, strSql)
            strSql = "Update MappaScuola Set CodSpe='.' Where CodSpe='UNDEF'"
            EseguiComandoSql(conn, strSql)
            strSql = "Update CombinazioniTipoSprSpe Set CodSpr='.' Where isnull(CodSpr,'')=''"
            EseguiComandoSql(conn, strSql)
            strSql = "Update CombinazioniTipoSprSpe Set CodSpe='.' Where isnull(CodSpe,'')=''"
            EseguiComandoSql(conn, strSql)


            SplashScreenManager.CloseForm(False)
        Catch ex As Exception
            SplashScreenManager.CloseForm(False)
        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If


        End Try

        ' With an empty stored version there are no steps and no final write. Otherwise the stored
        ' value must be numeric text for CLng.
        If String.IsNullOrEmpty(VersioneArchivio) Then
            Exit Sub
        End If
        ' When the archive is already at or above the program version, nothing more runs and the
        ' stored version is left untouched.
        If CLng(VersioneArchivio) >= CLng(VersionePrgr) Then
            Exit Sub

        End If

        ' Each step runs only when the archive is below its threshold and the program has reached
        ' it. On success the step stores its own version and updates VersioneArchivio, so the next
        ' comparison sees it. For example, stored 1120 with program 1530 runs 1130, 1160, 1210,
        ' 1500 (year 2015 only) and 1530 in turn.
        If CLng(VersioneArchivio) < 1110 And CLng(VersionePrgr) >= 1110 Then
            Try
                SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
                SplashScreenManager.Default.SetWaitFormDescription("Adeguamento archivi in corso...")
                System.Threading.Thread.Sleep(25)
                conn.Open()
                ' Removes schools whose code has 'AA' in characters 3 and 4; SQL substring counts
                ' from 1.
                strSql = "Delete From Scuole Where substring(CodScuola,3,2)='AA'"
                EseguiComandoSql(conn, strSql)

                strSql = "Alter Table Parametri_Provvigioni Add Possesso bit null,Provvigione Decimal(6,2) null,Defiscalizzazione smallint null,Trattenuta smallint null,TipoTrattenuta smallint null"
                EseguiComandoSql(conn, strSql)
                strSql = "Update Parametri_Provvigioni Set Possesso=0,Provvigione=0,Defiscalizzazione=0,Trattenuta=0,TipoTrattenuta=0"
                EseguiComandoSql(conn, strSql)

                strSql = "Update Versione Set VersionePrg='1110'"
                EseguiComandoSql(conn, strSql)
                VersioneArchivio = "1110"
                SplashScreenManager.CloseForm(False)
                MsgBox("Adeguamento archivi eseguito con successo.", MsgBoxStyle.Information, "Messaggio...")
            Catch ex As Exception
                SplashScreenManager.CloseForm(False)
                MsgBox("Errore in fase di adeguamento archivi" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
                ' A failed step ends the whole upgrade and leaves the stored version at the last
                ' completed step, so the next start retries from this one.
                Exit Sub
            Finally
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If


            End Try
        End If

        If CLng(VersioneArchivio) < 1120 And CLng(VersionePrgr) >= 1120 Then
            Try
                SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
                SplashScreenManager.Default.SetWaitFormDescription("Adeguamento archivi in corso...")
                System.Threading.Thread.Sleep(25)
                conn.Open()

                SplashScreenManager.Default.SetWaitFormDescription("Aggiornamento archivio scuole in corso...")
                System.Threading.Thread.Sleep(25)
                ' Replays the script from PercorsoTmp first, then Adegua_Scuole removes schools of
                ' types the agency does not manage.
                ImportaLineaDati(PercorsoTmp & "aggScuole.sql")
                Adegua_Scuole()

                strSql = "Update Versione Set VersionePrg='1120'"
                EseguiComandoSql(conn, strSql)
                VersioneArchivio = "1120"
                SplashScreenManager.CloseForm(False)
                MsgBox("Adeguamento archivi eseguito con successo.", MsgBoxStyle.Information, "Messaggio...")
            Catch ex As Exception
                SplashScreenManager.CloseForm(False)
                MsgBox("Errore in fase di adeguamento archivi" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            Finally
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If


            End Try
        End If

        If CLng(VersioneArchivio) < 1130 And CLng(VersionePrgr) >= 1130 Then
            Try
                SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
                SplashScreenManager.Default.SetWaitFormDescription("Adeguamento archivi in corso...")
                System.Threading.Thread.Sleep(25)
                conn.Open()
                strSql = "Alter Table Parametri_Provvigioni Add Possesso bit null,Provvigione Decimal(6,2) null,Defiscalizzazione smallint null,Trattenuta smallint null,TipoTrattenuta smallint null"
                EseguiComandoSql(conn, strSql)
                strSql = "Update Parametri_Provvigioni Set Possesso=0,Provvigione=0,Defiscalizzazione=0,Trattenuta=0,TipoTrattenuta=0"
                EseguiComandoSql(conn, strSql)

                strSql = "Update Versione Set VersionePrg='1130'"
                EseguiComandoSql(conn, strSql)
                VersioneArchivio = "1130"
                SplashScreenManager.CloseForm(False)
                MsgBox("Adeguamento archivi eseguito con successo.", MsgBoxStyle.Information, "Messaggio...")
            Catch ex As Exception
                SplashScreenManager.CloseForm(False)
                MsgBox("Errore in fase di adeguamento archivi" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            Finally
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If


            End Try
        End If

        If CLng(VersioneArchivio) < 1160 And CLng(VersionePrgr) >= 1160 Then
            Try
                SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
                SplashScreenManager.Default.SetWaitFormDescription("Adeguamento archivi in corso...")
                System.Threading.Thread.Sleep(25)
                conn.Open()
                strSql = "Alter Table Parametri_Provvigioni Add ProvvigioneEE Decimal(6,2) null,ProvvigioneMM Decimal(6,2) null,ProvvigioneSU Decimal(6,2) null"
                EseguiComandoSql(conn, strSql)
                ' Copies the single rate into the three new columns before the drop below; in the
                ' reverse order the values would be lost.
                strSql = "Update Parametri_Provvigioni Set ProvvigioneEE=Provvigione,ProvvigioneMM=Provvigione,ProvvigioneSU=Provvigione"
                EseguiComandoSql(conn, strSql)
                strSql = "Alter Table Parametri_Provvigioni Drop Column Provvigione"
                EseguiComandoSql(conn, strSql)


                strSql = "Update Versione Set VersionePrg='1160'"
                EseguiComandoSql(conn, strSql)
                VersioneArchivio = "1160"
                SplashScreenManager.CloseForm(False)
                MsgBox("Adeguamento archivi eseguito con successo.", MsgBoxStyle.Information, "Messaggio...")
            Catch ex As Exception
                SplashScreenManager.CloseForm(False)
                MsgBox("Errore in fase di adeguamento archivi" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            Finally
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If


            End Try
        End If

        If CLng(VersioneArchivio) < 1210 And CLng(VersionePrgr) >= 1210 Then
            Try
                SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
                SplashScreenManager.Default.SetWaitFormDescription("Adeguamento archivi in corso...")
                System.Threading.Thread.Sleep(25)
                conn.Open()


                ' Keeps only the schools that still appear in Mappascuola.
                strSql = "Delete From Scuole Where CodScuola Not In (Select CodScuola From Mappascuola)"
                EseguiComandoSql(conn, strSql)

                strSql = "Update Versione Set VersionePrg='1210'"
                EseguiComandoSql(conn, strSql)
                VersioneArchivio = "1210"
                SplashScreenManager.CloseForm(False)
                MsgBox("Adeguamento archivi eseguito con successo.", MsgBoxStyle.Information, "Messaggio...")
            Catch ex As Exception
                SplashScreenManager.CloseForm(False)
                MsgBox("Errore in fase di adeguamento archivi" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            Finally
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If


            End Try
        End If

        ' This step also requires AnnoSociale 2015. For other years it is skipped, while the 1530
        ' step below, which replays the same two scripts, can still run.
        If CLng(VersioneArchivio) < 1500 And CLng(VersionePrgr) >= 1500 And AnnoSociale = 2015 Then
            Try
                SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
                SplashScreenManager.Default.SetWaitFormDescription("Adeguamento archivi in corso...")
                System.Threading.Thread.Sleep(25)
                conn.Open()

                SplashScreenManager.Default.SetWaitFormDescription("Aggiornamento archivio scuole in corso...")
                System.Threading.Thread.Sleep(25)
                ImportaLineaDati(PercorsoTmp & "scriptdati_Scuole1.Table.sql")
                ImportaLineaDati(PercorsoTmp & "scriptdati_Scuole2.Table.sql")


                strSql = "Update Versione Set VersionePrg='1500'"
                EseguiComandoSql(conn, strSql)
                VersioneArchivio = "1500"
                SplashScreenManager.CloseForm(False)
                MsgBox("Adeguamento archivi eseguito con successo.", MsgBoxStyle.Information, "Messaggio...")
            Catch ex As Exception
                SplashScreenManager.CloseForm(False)
                MsgBox("Errore in fase di adeguamento archivi" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            Finally
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If


            End Try
        End If

        If CLng(VersioneArchivio) < 1530 And CLng(VersionePrgr) >= 1530 Then
            Try
                SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
                SplashScreenManager.Default.SetWaitFormDescription("Adeguamento archivi in corso...")
                System.Threading.Thread.Sleep(25)
                conn.Open()

                SplashScreenManager.Default.SetWaitFormDescription("Aggiornamento archivio scuole in corso...")
                System.Threading.Thread.Sleep(25)
                ImportaLineaDati(PercorsoTmp & "scriptdati_Scuole1.Table.sql")
                ImportaLineaDati(PercorsoTmp & "scriptdati_Scuole2.Table.sql")

                ' This 'CT' filter applies to SediScolastiche, whereas Adegua_Scuole applies the
                ' same filter to Scuole.
                strSql = "Delete From SediScolastiche Where substring(CodScuola,3,2)='CT'"
                EseguiComandoSql(conn, strSql)


                strSql = "Update Versione Set VersionePrg='1530'"
                EseguiComandoSql(conn, strSql)
                VersioneArchivio = "1530"
                SplashScreenManager.CloseForm(False)
                MsgBox("Adeguamento archivi eseguito con successo.", MsgBoxStyle.Information, "Messaggio...")
            Catch ex As Exception
                SplashScreenManager.CloseForm(False)
                MsgBox("Errore in fase di adeguamento archivi" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            Finally
                If conn.State = ConnectionState.Open Then
                    conn.Close()
                End If


            End Try
        End If

        '-----------------------------------
        Try

            ' Stores the program version after all steps, so a program newer than the last
            ' threshold still records its own version. Errors here are ignored.
            conn.Open()
            strSql = "Update Versione Set VersionePrg='" & VersionePrgr & "'"
            EseguiComandoSql(conn, strSql)
        Catch ex As Exception

        Finally
            If conn.State = ConnectionState.Open Then
                conn.Close()
            End If


        End Try


    End Sub
    'cancella scuole fantasma
    Private Sub Adegua_Scuole()

        ' Deletes schools in the agency's provinces whose institute type the agency does not
        ' manage, then every school with 'CT' in characters 3 and 4 of the code. Two connections
        ' are used because a connection with an open reader cannot run another command unless MARS
        ' is enabled.
        Dim connMappaScuola As New SqlConnection(GetConnectionString)
        Dim connScuole As New SqlConnection(GetConnectionString)
        Dim cmdMappaScuole As New SqlCommand
        Dim cmdScuole As New SqlCommand

        Dim rec As SqlDataReader
        Dim strSql As String
        Dim Istituto As String = ""
        Dim Ele As Boolean = False, Med As Boolean = False, Sup As Boolean = False


        '
        'indica tipo istituto gestito dall'agente
        '
        strSql = "SELECT AgenzieProvince.IdAgenzia,AgenzieProvince.IdProvincia,sum(convert(int,AgenzieProvince.ScuoleSU)) AS SU,sum(convert(int,AgenzieProvince.ScuoleMM)) AS MM,sum(convert(int,AgenzieProvince.ScuoleEE)) AS EE"
        ' Returns one row per province of the agency with each flag summed as int, so a province
        ' counts as managing a type if any of its rows has that flag set.
        strSql = strSql & " From AgenzieProvince"
        strSql = strSql & " Where AgenzieProvince.IdAgenzia=@IdAgenzia"
        strSql = strSql & " GROUP BY AgenzieProvince.IdAgenzia,AgenzieProvince.IdProvincia"

        Try

            connMappaScuola.Open()
            connScuole.Open()

            cmdMappaScuole.CommandType = CommandType.Text
            cmdMappaScuole.CommandText = strSql
            cmdMappaScuole.Parameters.AddWithValue("@IdAgenzia", Agenzia.IdAgenzia)

            cmdMappaScuole.CommandTimeout = 120
            cmdMappaScuole.Connection = connMappaScuola

            rec = cmdMappaScuole.ExecuteReader
            If rec.HasRows Then

                Do While rec.Read
                    If rec("EE") > 0 Then
                        Ele = True
                    Else
                        Ele = False
                    End If

                    If rec("MM") > 0 Then
                        Med = True
                    Else
                        Med = False
                    End If

                    If rec("SU") > 0 Then
                        Sup = True
                    Else
                        Sup = False
                    End If


                    ' Builds one OR group per unmanaged type, each ending in " or ". With only
                    ' elementary unmanaged there is one group; when every type is managed, nothing
                    ' is deleted for that province.
                    Istituto = ""
                    If Ele = False Then
                        Istituto = Istituto & " (IdProvincia=@IdProvincia  And TipoIstituto in ('1E','EE')) or "
                    End If
                    If Med = False Then
                        Istituto = Istituto & " (IdProvincia=@IdProvincia  And TipoIstituto in ('1M','MM')) or "
                    End If
                    If Sup = False Then
                        Istituto = Istituto & " (IdProvincia=@IdProvincia  And TipoIstituto not in ('1M','MM','1E','EE')) or "
                    End If
                    If Istituto.Trim <> "" Then
                        ' Mid drops the last 4 characters, the trailing " or ", leaving a valid
                        ' WHERE clause. @IdProvincia is cleared and re-added for each province
                        ' because the same command is reused.
                        cmdScuole.CommandText = "Delete from Scuole Where " & Mid(Istituto, 1, Len(Istituto) - 4)
                        cmdScuole.Parameters.Clear()
                        cmdScuole.Parameters.AddWithValue("@IdProvincia", rec("idprovincia"))
                        cmdScuole.Connection = connScuole
                        cmdScuole.CommandType = CommandType.Text
                        cmdScuole.ExecuteNonQuery()
                    End If
                Loop
                rec.Close()

            End If


            cmdScuole.CommandText = "Delete from Scuole Where substring(CodScuola,3,2)='CT'"
            cmdScuole.Parameters.Clear()
            cmdScuole.Connection = connScuole
            cmdScuole.CommandType = CommandType.Text
            cmdScuole.ExecuteNonQuery()


        Catch myerror As System.Exception
            ' Any error shows a generic message and is not rethrown, so the calling 1120 step
            ' still records its version afterwards.
            MsgBox("Attenzione!Errore in adeguamento scuole.", MsgBoxStyle.Critical, "Messaggio...")

        Finally
            ' Both connections are closed here whatever happened above.
            If connMappaScuola.State = ConnectionState.Open Then
                connMappaScuola.Close()
            End If
            If connScuole.State = ConnectionState.Open Then
                connScuole.Close()
            End If
        End Try


    End Sub

    Private Sub PictureEdit1_DoubleClick(sender As Object, e As EventArgs)
        ' Opens the web site in the default browser through the shell.
        Process.Start("http://www.alnerel.it")
    End Sub
End Class
