' Runs the startup sequence of the main MDI window: a modal splash dialog first, then the status
' fields, the ribbon items each user module allows, and the periodic check for adoption data
' waiting on the remote service. The shared static flags in CALRIRIA.STRUTTURE.Worker.Adozioni
' link the steps. RunProceduraAutentificazione clears them, ControllaAdozioni raises them from the
' remote situation table, and NotificaAdozioni turns them into alert text. _StopWorkerAdozioni and
' the two timers decide when a remote check may start. Option Compare Text makes the string Select
' Case on module codes case-insensitive, so "p.1" would match "P.1".
Option Compare Text

Imports System.Threading

Imports CALRIRIA.UTILITY
Imports System.IO
Imports DevComponents.DotNetBar
Imports DevComponents.Instrumentation
Imports System.Data.OleDb
Imports CALRIRIA.GRIGLIA
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports DevComponents.Editors
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.CARICAMENTODATI
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.ENTITA
Imports System.Runtime.Remoting
Imports CALRIRIA.DATABASE
Imports System.Threading.Thread
Imports DevExpress.XtraCharts
Imports DevExpress.XtraBars
Partial Public Class MdiForm
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' Applies the connected user's module list to the ribbon. Each listed code copies its
    ''' Attivazione to the matching tab, bar or button; codes not listed are ignored. Codes A and W
    ''' and their sub-codes change Enabled, while P and its sub-codes change Visible. If the list
    ''' exists but is empty, only Tab_Ordini is touched.
    ''' </summary>
    Private Sub ControllaMenu()
        ' With no module list at all, every ribbon item keeps its designer state.
        If CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli Is Nothing Then
            Exit Sub
        End If
        ' Sub-agents get no changes here; their restrictions are applied in
        ' RunProceduraAutentificazione.
        If CALRIRIA.STRUTTURE.Utente.UtenteConnesso.isSubAgente Then Exit Sub
        If CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli.Count > 0 Then
            For x As Integer = 0 To CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli.Count - 1
                ' Order in the list matters because several codes write the same control. A later
                ' entry overwrites what an earlier one set.
                Select Case CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).CodiceModulo
                    Case "A"
                        Tab_archiviBase.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                        Ribon_ArchiviBase.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    Case "A.1"
                        BI_AGENZIE.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    Case "A.7"
                        BI_Anag_SubAgenti.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    Case "A.4"
                        BI_DOCENTI.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    Case "A.3"
                        BI_EDITORI.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    Case "A.6"
                        BI_ARCBASE_LibriDiTesto.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    Case "A.5"
                        BI_ARCBASE_SEDISCOLATICHE.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    Case "A.2"
                        BI_SOCI.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    ' P drives the whole orders tab and the bookings bar. P.1 and P.2 can force
                    ' the bar back on afterwards, but never off.
                    Case "P"
                        'RIBBONBAR Prenotazioni
                        Tab_Ordini.Visible = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                        Ribbon_Bar_Prenotazioni.Visible = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    Case "P.1"
                        BI_Prenotazioni_Lista.Visible = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                        If BI_Prenotazioni_Lista.Visible Then
                            ' Worked case: the list P (off), then P.1 (on), leaves the bar
                            ' visible. The list P.1 (on), then P (off), leaves it hidden, because
                            ' P is processed last.
                            Ribbon_Bar_Prenotazioni.Visible = True
                        End If
                    Case "P.2"
                        BI_Ordini_Lista.Visible = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                        If BI_Ordini_Lista.Visible Then
                            Ribbon_Bar_Prenotazioni.Visible = True
                        End If
                    Case "W"
                        Tab_Strumenti.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                        Ribbon_Strumenti.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                    Case "W.4"
                        Brn_Scarica_Archivi.Enabled = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Moduli(x).Attivazione
                End Select
            Next
        Else
            'Verifica se Marchio GALTADEX
            If CALRIRIA.STRUTTURE.InfoAzienda.Azienda.IdAgenzia = 825 Then
                ' When the module list is empty, only company 825 gets the orders tab. Every other
                ' company has it hidden.
                Tab_Ordini.Visible = True
            Else
                Tab_Ordini.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Full startup after the form loads. The order of calls matters. The modal login has to close
    ''' before the status fields read user and company data. The update check then starts, all sync
    ''' flags are cleared, the service switch picks the timers, and finally either the first sync or
    ''' the adoption view is opened.
    ''' </summary>
    Private Sub RunProceduraAutentificazione()
        PanelAlarm.Visible = False
        Autentificazione()
        Call LeggiInfoAzienda()
        Call ControllaAggiornamenti()
        Label_SYNCROGIADA.Visible = True
        Sw_SYNCROGaltadex.Visible = True
        RControlMain.SelectedRibbonTabItem = Tab_archiviBase
        ' + binds tighter than &, so the year is incremented before concatenation. With a year of
        ' 2023 the caption reads "Associa Sub Agente 2024".
        BI_SUBAGENTE_AnnoSuccessivo.Text = "Associa Sub Agente " & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1
        Bi_Azioni_annoSuccessivo.Text = "Prove Zonario " & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1
        ' Clears every sync flag so this session starts with nothing pending. ControllaAdozioni
        ' only ever raises these flags, so stale values would otherwise produce notifications.
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProvince = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaComuni = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaTipoSprSpe = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSediScolastiche = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaScuole = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaEditori = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMaterie = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaDisciplineAie = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAdozioni = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProtocollo = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenziaAlnerel = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenzieProvince = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAlnerel = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAgenzie = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.FlagProcessoInEsecuzione = False
        ' Service active: _StopWorkerAdozioni is cleared so the ControllaAdozioni guard lets this
        ' one immediate check through. TimerAdozioni then takes over the later checks, while the
        ' remote-control timer stays off.
        If InfoAzienda._ServizioOvhAttivo Then
            Label_SYNCROGIADA.ForeColor = Drawing.Color.Navy
            Sw_SYNCROGaltadex.Value = True
            _StopWorker = True
            _StopWorkerAdozioni = False
            TimercontrolliRemoti.Enabled = False
            Call ControllaAdozioni()
            TimerAdozioni.Enabled = True
        Else
            ' Service off: both stop flags are raised and both timers are disabled, so no remote
            ' work starts. The connection indicator shows offline using image 1.
            Label_SYNCROGIADA.ForeColor = Drawing.Color.Red
            Sw_SYNCROGaltadex.Value = False
            TimercontrolliRemoti.Enabled = False
            TimerAdozioni.Enabled = False
            _StopWorker = True
            _StopWorkerAdozioni = True
            OVHServer.Connession = False
            TConnessione.Image = ImgConnessione.Images(1)
            TConnessione.Text = "OFF- LINE"
            TConnessione.ForeColor = Drawing.Color.Red
        End If
        TGestioneAgenti.Text = "Gest. Agenti :"
        ' A value of 0 means agents are managed per school. Any other value is shown as per brand.
        If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
            TGestioneAgenti.Text &= " x Scuola"
            TGestioneAgenti.ForeColor = Drawing.Color.Green
        Else
            TGestioneAgenti.Text &= " x Marchio"
            TGestioneAgenti.ForeColor = Drawing.Color.Blue
        End If
        ' Switches ribbon tabs with a short sleep and DoEvents between them, so queued window
        ' messages run and each tab is painted before the next change. The sub-agent visibility
        ' changes happen while Tab_SubAgenti is selected.
        RControlMain.SelectedRibbonTabItem = Tab_Adozioni
        Sleep(100)
        Application.DoEvents()
        'controllo utente Sub Agente
        RControlMain.SelectedRibbonTabItem = Tab_SubAgenti
        ' Sub-agents lose the agent-management buttons, the yearly roll-over actions and the
        ' school sheet printout. Everyone else gets them explicitly shown.
        If CALRIRIA.STRUTTURE.Utente.UtenteConnesso.isSubAgente Then
            Bi_sub_Agente.Visible = False
            Bi_Azioni_Provvigioni.Visible = False
            BI_Anag_SubAgenti.Visible = False
            BI_SUBAGENTE_PopolaAnnosuccessivo.Visible = False
            Bi_Azioni_annoSuccessivo.Visible = False
            Panel_SubAgente_Azioni.Visible = False
            BI_Stampe_FogliScuola.Visible = False
        Else
            Bi_sub_Agente.Visible = True
            BI_Anag_SubAgenti.Visible = True
            Bi_Azioni_Provvigioni.Visible = True
            BI_SUBAGENTE_PopolaAnnosuccessivo.Visible = True
            Bi_Azioni_annoSuccessivo.Visible = True
            Panel_SubAgente_Azioni.Visible = True
            BI_Stampe_FogliScuola.Visible = True
        End If
        Sleep(80)
        Application.DoEvents()
        RControlMain.SelectedRibbonTabItem = Tab_Adozioni
        ' The primaInstallazione file marks that startup has already run once. On the first run,
        ' the full sync is launched if the service is active, and the adoption view is not opened.
        ' The marker is written in either case, so every later start goes straight to
        ' LanciaVisualizzaAdozioni.
        If Not System.IO.File.Exists(primaInstallazione) Then
            If InfoAzienda._ServizioOvhAttivo Then
                Call LanciaSincronizzaAdozioni()
            End If
            System.IO.File.WriteAllText(primaInstallazione, System.DateTime.Now.ToString("ddMMyyyy"))
        Else
            Call LanciaVisualizzaAdozioni()
        End If
        ' Clears the loading flag only after every startup step above has finished.
        _inLoading = False
    End Sub


    ''' <summary>
    ''' Resets IdLogin to -1 before the splash dialog opens. ShowDialog blocks until the splash
    ''' closes, so the ribbon only becomes visible afterwards.
    ''' </summary>
    Private Sub Autentificazione()
        CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin = -1

        Dim myfrm As New Frm_Splash
        myfrm.ShowDialog(Me)

        RControlMain.Visible = True

    End Sub
    ''' <summary>
    ''' Copies session details into the status bar. The database name holds the literal "xxxx",
    ''' which is replaced with the social year; for example "DBxxxx" with year 2023 shows as
    ''' "DB2023".
    ''' </summary>
    Private Sub LeggiInfoAzienda()

        TUtente.Text = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Denominazione
        TRuolo.Text = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Ruolo
        TServer.Text = ModuloConnessioni.ServerInformation.NomeServer & "\" & ModuloConnessioni.ServerInformation.NomeInstanza
        TDataBase.Text = ModuloConnessioni.ServerInformation.NomeDB.Replace("xxxx", STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale)
        TAnnoSociale.Text = STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale.ToString.Trim
        TSocio.Text = InfoAzienda._DatiAziendali.RagSoc & " - Ag." & InfoAzienda._DatiAziendali.Idagenzia

    End Sub


    ''' <summary>
    ''' Counts article rows with COUNT(*). If the count is zero, it asks the user before opening the
    ''' initialisation form modally. A No answer leaves the archive empty and returns.
    ''' </summary>
    Private Sub ControllaEsistenzaArticoli()
        Dim A As New DATABASE.Mapping.DATI.MAG.MAG_ARTICOLI
        Dim Dt_Articoli = A._GetParametrico(" COunt(*)", "1=1", "", Errori._GenericError)
        If Dt_Articoli.Rows(0)(0) = 0 Then
            If MessageBox.Show("Attenzione è necessario inizializzare l'archivio degli articoli." & vbCrLf & "L'operazione potrebbe richiedere qualche minuto" & vbCrLf & "PROCEDERE", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
            Dim FRm As New Frm_Strumenti_Inizializza_Articoli
            FRm.ShowDialog(Me)
        End If

    End Sub
    ''' <summary>
    ''' Stops the remote-control timer, then starts the background check. RunWorkerAsync raises
    ''' InvalidOperationException when the worker is already busy. The empty Catch turns a repeated
    ''' call into a no-op, with the timer still disabled.
    ''' </summary>
    Private Sub ControllaAggiornamenti()

        TimercontrolliRemoti.Enabled = False

        Try
            WorkerCheckremoto.RunWorkerAsync()
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Opening the adoption view is refused while the school-site or teacher update flag is set.
    ''' Otherwise each call creates a new maximised MDI child on the Adozioni tab.
    ''' </summary>
    Private Sub LanciaVisualizzaAdozioni()


        If _SediScolasticheAggiorna Then
            MessageBox.Show("Aggiornamento Sedi scolastiche in corso", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If _DocentiAggiorna Then
            MessageBox.Show("Aggiornamento docenti in corso", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        RControlMain.SelectedRibbonTabItem = Tab_Adozioni
        Dim Frm_Visualizza As New Frm_Adozioni_Visualizza
        Frm_Visualizza.MdiParent = Me
        Frm_Visualizza.WindowState = FormWindowState.Maximized
        Frm_Visualizza.Show()

    End Sub
    ''' <summary>
    ''' Opens the sync balloon for the current agency with every boolean argument set to True. The
    ''' adoption timer is stopped and the pending-alarm panel is hidden while this happens.
    ''' </summary>
    Private Sub LanciaSincronizzaAdozioni()

        ' The timer is re-enabled at the end with this long interval of 99999 ms, about 100
        ' seconds.
        TimerAdozioni.Interval = 99999
        TimerAdozioni.Enabled = False
        PAllamAdozioni.Visible = False
        Label_alarmAdozioni.Visible = False
        Application.DoEvents()
        ' Restores the main window to normal size before the balloon is positioned.
        WindowState = FormWindowState.Normal
        Dim FrmSincronizza As Balloon = New FrmProcessoAdozioni(InfoAzienda._DatiAziendali.Idagenzia.ToString(), True, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True)
        Dim screenRectangle As Drawing.Rectangle = Screen.GetWorkingArea(Me)
        ' Anchors the balloon to the bottom-right corner of the working area. For an area whose
        ' right edge is 1920 and bottom is 1040, a 300x200 balloon lands at (1620, 840).
        FrmSincronizza.Location = New System.Drawing.Point(screenRectangle.Right - FrmSincronizza.Width, screenRectangle.Bottom - FrmSincronizza.Height)
        FrmSincronizza.AutoClose = False
        FrmSincronizza.AutoCloseTimeOut = 1000
        FrmSincronizza.AlertAnimation = eAlertAnimation.BottomToTop
        FrmSincronizza.AlertAnimationDuration = 500
        ' Marks a sync as running before the balloon is shown.
        CALRIRIA.STRUTTURE.Worker.Adozioni.FlagProcessoInEsecuzione = True
        FrmSincronizza.Show(False)
        TimerAdozioni.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the statistics and printing form as a maximised MDI child. Each call creates a new
    ''' instance.
    ''' </summary>
    Private Sub LanciaStampaEStatistiche()

        Dim Frm_Visualizza As New Frm_StampeStatiche_Adozionali
        Frm_Visualizza.MdiParent = Me
        Frm_Visualizza.WindowState = FormWindowState.Maximized
        Frm_Visualizza.Show()

    End Sub
    ''' <summary>
    ''' Same as LanciaStampaEStatistiche, but opens the _NEW variant of the statistics form.
    ''' </summary>
    Private Sub LanciaStampaEStatistiche_New()

        Dim Frm_Visualizza As New Frm_StampeStatiche_Adozionali_NEW
        Frm_Visualizza.MdiParent = Me
        Frm_Visualizza.WindowState = FormWindowState.Maximized
        Frm_Visualizza.Show()

    End Sub
    ''' <summary>
    ''' Asks the remote service which data sets changed for this agency and raises the matching
    ''' shared flags. Flags are only ever set here, never cleared, so the result is the union of
    ''' every row and every earlier call.
    ''' </summary>
    Private Sub ControllaAdozioni()
        'verifica utilizzo Servizi OVH
        If InfoAzienda._ServizioOvhAttivo = False Then
            Exit Sub
        End If
        'verifica variabile stop per lanciare il timer una volta al volta
        If _StopWorkerAdozioni Then
            Exit Sub
        End If
        _StopWorkerAdozioni = True
        Errori._GenericError = ""
        Dim CONNETTOR = New CALRIRIA.ObtaFen.WsAdozioni.Service()

        Try
            ' A thrown exception from the connection test ends the check with no flags changed.
            ' Errors reported only through _GenericError do not stop it.
            CONNETTOR.TEST_Connection(CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)
        Catch ex As System.Exception
            Exit Sub
        End Try
        ' A Nothing or empty table leaves all flags as they were. Worked case: row 1 has
        ' AggiornaLibri set and row 2 has AggiornaComuni set; after the loop both flags and
        ' FlagChiamaNotifica are True.
        Dim DT_situazione = CONNETTOR.GetSituazioneCNF_Adozioni(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        If DT_situazione IsNot Nothing AndAlso DT_situazione.Rows.Count > 0 Then
            For Indice As Integer = 0 To DT_situazione.Rows.Count - 1
                If DT_situazione.Rows(Indice)("AggiornaProvince") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProvince = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProvince = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaComuni") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaComuni = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaComuni = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaTipoSprSpe") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaTipoSprSpe = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaTipoSprSpe = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaSediScolastiche") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSediScolastiche = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSediScolastiche = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaScuole") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaScuole = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaScuole = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaMappaScuola") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaEditori") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaEditori = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaEditori = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaMaterie") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMaterie = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMaterie = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaDisciplineAie") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaDisciplineAie = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaDisciplineAie = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaLibri") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaAdozioni") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAdozioni = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAdozioni = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaProtocollo") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProtocollo = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProtocollo = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaAgenziaAlnerel") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenziaAlnerel = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenziaAlnerel = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaAgenzieProvince") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenzieProvince = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenzieProvince = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                ' Assigned directly without the False check used elsewhere. The end state is the
                ' same, since the flag is only ever set to True here.
                If DT_situazione.Rows(Indice)("AggiornaSocioAlnerel") = True Then
                    CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAlnerel = True
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
                If DT_situazione.Rows(Indice)("AggiornaSocioAgenzie") = True Then
                    If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAgenzie = False Then
                        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAgenzie = True
                    End If
                    CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = True
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Disables the adoption timer, then starts the background worker. If the worker is still busy,
    ''' the exception is swallowed and the timer stays off.
    ''' </summary>
    Private Sub ControllaAdozioniWorker()
        TimerAdozioni.Enabled = False
        Try
            WorkerAdozioni.RunWorkerAsync()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the alert text from the shared sync flags in a fixed order, then shows the alarm
    ''' panel. Some labels differ from the flag names: AggiornaAgenziaAlnerel shows as "Agenzie" and
    ''' AggiornaAgenzieProvince as "Mandati". Because the pieces carry their own spaces,
    ''' AggiornaLibri plus AggiornaAdozioni gives " Libri  Adozioni ". With no flag set, the panel
    ''' still appears with an empty label.
    ''' </summary>
    Private Sub NotificaAdozioni()
        Dim Msg As String = ""
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProvince Then
            Msg &= " Province"
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaComuni Then
            Msg &= " Comuni"
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaTipoSprSpe Then
            Msg &= " Specializzazioni "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSediScolastiche Then
            Msg &= " Sedi Scolastiche "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaScuole Then
            Msg &= " Scuole "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola Then
            Msg &= " Mappa Scuola"
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaEditori Then
            Msg &= " Editori "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMaterie Then
            Msg &= " Materie "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri Then
            Msg &= " Libri "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaDisciplineAie Then
            Msg &= " Discipline "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAdozioni Then
            Msg &= " Adozioni "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProtocollo Then

            Msg &= " Protocollo "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenziaAlnerel Then
            Msg &= " Agenzie "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenzieProvince Then
            Msg &= " Mandati "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAlnerel Then
            Msg &= " Soci "
        End If
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAgenzie Then
            Msg &= " Soci Agenzie "
        End If
        PAllamAdozioni.Visible = True
        Label_alarmAdozioni.Text = Msg
        Label_alarmAdozioni.Visible = True
        ' Lets pending messages run so the panel and label repaint at once, even if the caller
        ' keeps the UI thread busy afterwards.
        Application.DoEvents()

    End Sub

End Class
