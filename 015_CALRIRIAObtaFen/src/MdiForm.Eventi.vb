' Handles the main window's events: the school-adoption update alarm and its toast, the
' remote-synchronisation switch, two timers and some menu commands. Clicking the alarm sets the
' shared STRUTTURE.Worker.Adozioni flags, raises FlagProcessoInEsecuzione and opens a progress
' toast. TimerAdozioni then calls ControllaAdozioniWorker on each tick, but only while that flag
' is down. The sync switch sets InfoAzienda._ServizioOvhAttivo, _StopWorker and
' OVHServer.Connession together and starts or stops TimercontrolliRemoti, whose ticks call
' ControllaAggiornamenti.
Imports DevComponents.DotNetBar
Imports CALRIRIA.COSTANTI


Partial Public Class MdiForm
    Inherits DevComponents.DotNetBar.RibbonForm

    Private Sub PAllamAdozioni_Click(sender As Object, e As EventArgs) Handles PAllamAdozioni.Click
        ' Stops the adoption timer and sets a 99999 ms (about 100 s) interval for its next run.
        ' DoEvents then repaints the hidden alarm before the slower work below.
        TimerAdozioni.Interval = 99999
        TimerAdozioni.Enabled = False
        PAllamAdozioni.Visible = False
        Label_alarmAdozioni.Visible = False
        Application.DoEvents()

        ' A pending book update widens the job to a full refresh by setting every update flag,
        ' including AggiornaLibri itself.
        If STRUTTURE.Worker.Adozioni.AggiornaLibri Then
            STRUTTURE.Worker.Adozioni.AggiornaProvince = True
            STRUTTURE.Worker.Adozioni.AggiornaComuni = True
            STRUTTURE.Worker.Adozioni.AggiornaTipoSprSpe = True
            STRUTTURE.Worker.Adozioni.AggiornaSediScolastiche = True
            STRUTTURE.Worker.Adozioni.AggiornaScuole = True
            STRUTTURE.Worker.Adozioni.AggiornaMappaScuola = True
            STRUTTURE.Worker.Adozioni.AggiornaEditori = True
            STRUTTURE.Worker.Adozioni.AggiornaMaterie = True
            STRUTTURE.Worker.Adozioni.AggiornaLibri = True
            STRUTTURE.Worker.Adozioni.AggiornaDisciplineAie = True
            STRUTTURE.Worker.Adozioni.AggiornaAdozioni = True
            STRUTTURE.Worker.Adozioni.AggiornaProtocollo = True
            STRUTTURE.Worker.Adozioni.AggiornaAgenziaAlnerel = True
            STRUTTURE.Worker.Adozioni.AggiornaAgenzieProvince = True
            STRUTTURE.Worker.Adozioni.AggiornaSocioAlnerel = True
            STRUTTURE.Worker.Adozioni.AggiornaSocioAgenzie = True
        End If

        ' The toast receives the agency id and the sixteen flags in the order set above, followed
        ' by a trailing True.
        Dim ToastNot As New FrmProcessoAdozioni(InfoAzienda._DatiAziendali.Idagenzia.ToString(), _
                                                STRUTTURE.Worker.Adozioni.AggiornaProvince, _
                                                STRUTTURE.Worker.Adozioni.AggiornaComuni, _
                                                STRUTTURE.Worker.Adozioni.AggiornaTipoSprSpe, _
                                                STRUTTURE.Worker.Adozioni.AggiornaSediScolastiche, _
                                                STRUTTURE.Worker.Adozioni.AggiornaScuole, _
                                                STRUTTURE.Worker.Adozioni.AggiornaMappaScuola, _
                                                STRUTTURE.Worker.Adozioni.AggiornaEditori, _
                                                STRUTTURE.Worker.Adozioni.AggiornaMaterie, _
                                                STRUTTURE.Worker.Adozioni.AggiornaLibri, _
                                                STRUTTURE.Worker.Adozioni.AggiornaDisciplineAie, _
                                                STRUTTURE.Worker.Adozioni.AggiornaAdozioni, _
                                                STRUTTURE.Worker.Adozioni.AggiornaProtocollo, _
                                                STRUTTURE.Worker.Adozioni.AggiornaAgenziaAlnerel, _
                                                STRUTTURE.Worker.Adozioni.AggiornaAgenzieProvince, _
                                                STRUTTURE.Worker.Adozioni.AggiornaSocioAlnerel, _
                                                STRUTTURE.Worker.Adozioni.AggiornaSocioAgenzie, _
                                                True)

        ' Anchors the toast to the bottom-right corner of the working area of the screen that
        ' holds this window. With AutoClose False, it stays open until it is dismissed.
        Dim r As Rectangle = Screen.GetWorkingArea(Me)
        ToastNot.Location = New Point(r.Right - ToastNot.Width, r.Bottom - ToastNot.Height)
        ToastNot.AutoClose = False
        ToastNot.AutoCloseTimeOut = 1000
        ToastNot.AlertAnimation = eAlertAnimation.BottomToTop
        ToastNot.AlertAnimationDuration = 500

        ' The flag goes up before the timer is re-enabled, so TimerAdozioni_Tick skips
        ' ControllaAdozioniWorker while this process runs.
        STRUTTURE.Worker.Adozioni.FlagProcessoInEsecuzione = True
        ToastNot.Show(False)
        TimerAdozioni.Enabled = True
    End Sub

    Private Sub Sw_SYNCROGaltadex_ValueChanged(sender As Object, e As EventArgs) Handles Sw_SYNCROGaltadex.ValueChanged
        ' Ignores changes made while the form is loading, so setting the switch at load time has
        ' no side effects.
        If _inLoading Then Return

        If Sw_SYNCROGaltadex.Value = False Then
            Label_SYNCROGIADA.ForeColor = Color.Red
            InfoAzienda._ServizioOvhAttivo = False
            TimercontrolliRemoti.Enabled = False
            _StopWorker = True
            OVHServer.Connession = False

            TConnessione.Image = ImgConnessione.Images(1)
            TConnessione.Text = "OFF- LINE"
            TConnessione.ForeColor = Color.Red
            Exit Sub
        End If

        ' Turning the switch on needs the server to be reachable. If it is not, the switch is set
        ' back to False, which re-enters this handler through its off branch and sets the offline
        ' state.
        If OVHServer.Raggiungibile() = False Then
            CalririaMessageBox.ShowAllarme("Attenzione", "Operazione Non possibile ... <b>ASSENZA DI CONNESSIONE o SERVER NON RAGGIUNGIBILE</b>")
            Sw_SYNCROGaltadex.Value = False
            Exit Sub
        End If

        Label_SYNCROGIADA.ForeColor = Color.Navy
        InfoAzienda._ServizioOvhAttivo = True
        TimercontrolliRemoti.Enabled = True
        _StopWorker = False
        OVHServer.Connession = True

        TConnessione.Image = ImgConnessione.Images(1)
        TConnessione.Text = "ON- LINE"
        TConnessione.ForeColor = Color.Navy

    End Sub


    Private Sub TimercontrolliRemoti_Tick(sender As Object, e As EventArgs) Handles TimercontrolliRemoti.Tick
        ControllaAggiornamenti()
    End Sub

    Private Sub TimerAdozioni_Tick(sender As Object, e As EventArgs) Handles TimerAdozioni.Tick
        ' Skips the check while an adoption process is marked as running, so two runs cannot
        ' overlap.
        If Not STRUTTURE.Worker.Adozioni.FlagProcessoInEsecuzione Then
            ControllaAdozioniWorker()
        End If
    End Sub

    Private Sub ButtonItem2_Click(sender As Object, e As EventArgs) Handles ButtonItem2.Click
        ' Using disposes the manual-processing form once its modal dialog closes.
        Using FAZM As New FrmProcessoAdozioni_MAN
            FAZM.ShowDialog(Me)
        End Using

    End Sub

    Private Sub Tab_Stampe_Click(sender As Object, e As EventArgs) Handles Tab_Stampe.Click
    End Sub

    Private Sub TUtente_Click(sender As Object, e As EventArgs) Handles TUtente.Click
        ' Menus are checked after authentication so they reflect its outcome.
        RunProceduraAutentificazione()
        ControllaMenu()
    End Sub
End Class
