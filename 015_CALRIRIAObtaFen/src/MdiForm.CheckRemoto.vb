' Keeps the main window's local archives in step with a remote service, and shows dashboard
' figures and sync progress. A background worker pings a host and asks the remote side which of
' four datasets are flagged for refresh: agency mandates per province, school sites, teachers and
' ministerial subjects. For each flagged dataset it fetches remote rows, replaces the matching
' local rows, marks the remote flag as done and reloads the in-memory lists. The worker reports
' numbered steps, and the progress handler maps them to status texts in an alarm panel. Shared
' fields such as _StopWorker, the ...Aggiorna flags and the timer interval link the worker, the
' progress handler and the next scheduled run, while a second worker runs the adoption check and
' re-enables its own timer.
Imports CALRIRIA.BACKUP
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.DATABASE
Imports CALRIRIA.ENTITA
Imports CALRIRIA.ObtaFen.GestoreForm
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.Province
Imports CALRIRIA.STRUTTURE.Worker
Imports CALRIRIA.STRUTTURE.XmlConfig
Imports CALRIRIA.STAMPE

Partial Public Class MdiForm
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' Fills the dashboard labels with the number of received schools and presidencies, their
    ''' totals and the share received as a percentage rounded to two decimals.
    ''' </summary>
    Private Sub AggiornaDash()

        Dim TotaleScuole As Integer
        Dim PercScuole As Integer
        Dim TotalePresidenze As Integer
        Dim PercPresidenze As Integer
        ' TotaleScuole is the base of the percentage; PercScuole, despite its name, is the count
        ' used as the numerator.
        TotaleScuole = (New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole)._GetTotaleScuolePervenute(Errori._GenericError)
        PercScuole = (New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole)._GetPercentualeScuolePervenute(Errori._GenericError)
        Dim DPERC As Double = 0
        ' The guard keeps a zero total from being divided by, so the label then shows 0.00.
        ' Example: 40 received out of 160 gives 40 * 100 / 160 = 25, shown as "25.00", because the
        ' "N" format uses the culture's default two decimals.
        If TotaleScuole > 0 Then
            DPERC = Math.Round((PercScuole * 100) / TotaleScuole, 2)
        End If
        label_totScuoleNUM.Text = TotaleScuole.ToString("N0")
        label_totScuolePervenuteNUM.Text = PercScuole.ToString("N0")
        label_PercentualiScuoleNUM.Text = DPERC.ToString("N")
        ' The same computation is repeated for presidencies, and its results go to the plessi
        ' labels.
        TotalePresidenze = (New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole)._GetTotalePresidenzePervenute(Errori._GenericError)
        PercPresidenze = (New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole)._GetPercentualePresidenzePervenute(Errori._GenericError)

        Dim DPERCPres As Double = 0
        If TotalePresidenze > 0 Then
            DPERCPres = Math.Round((PercPresidenze * 100) / TotalePresidenze, 2)
        End If
        label_totPlessiNUM.Text = TotalePresidenze.ToString("N0")
        label_totPlessiPervenuteNUM.Text = PercPresidenze.ToString("N0")
        label_PercentualiPlessiNUM.Text = DPERCPres.ToString("N")
    End Sub

    ''' <summary>
    ''' Runs the adoption check on the worker thread, away from the UI.
    ''' </summary>
    Private Sub WorkerAdozioni_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles WorkerAdozioni.DoWork
        ControllaAdozioni()
    End Sub
    ''' <summary>
    ''' Clears the stop flag and raises the adoption notice only when one was requested and no other
    ''' process is running. It then re-enables TimerAdozioni so that the next check can be
    ''' scheduled.
    ''' </summary>
    Private Sub WorkerAdozioni_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles WorkerAdozioni.RunWorkerCompleted
        _StopWorkerAdozioni = False
        If FlagChiamaNotifica = True Then
            If FlagProcessoInEsecuzione = False Then
                NotificaAdozioni()
            End If

        End If
        TimerAdozioni.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It decides which remote datasets need importing and rewrites the
    ''' local tables in a fixed order: mandates, then school sites, then teachers, then ministerial
    ''' subjects. Every change to a control goes through Invoke.
    ''' </summary>
    Private Sub WorkerCheckremoto_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles WorkerCheckremoto.DoWork

        ' The whole sync runs only when the service flag is on; otherwise the handler does
        ' nothing.
        If InfoAzienda._ServizioOvhAttivo Then

            ' _StopWorker stays True while a run is in progress, and a run that finds it True
            ' leaves at once, so two syncs do not overlap.
            If _StopWorker = True Then
                Exit Sub
            End If


            ' If either of these controls is disabled, the run is abandoned and the guard is
            ' cleared, which leaves the retry to a later tick.
            If BI_DOCENTI.Enabled = False OrElse Brn_Scarica_Archivi.Enabled = False Then
                Me.WorkerCheckremoto.CancelAsync()
                _StopWorker = False
                Exit Sub
            End If
            _StopWorker = True
            Dim ForzaScuole As Boolean = False
            Dim ForzaDocenti As Boolean = False
            Dim ForzaMandati As Boolean = False
            Dim ForzaMaterieMinisteriali As Boolean = False

            Try
                ' The ping result decides the connection indicator. The image, text and colour are
                ' set through Invoke because this code is not on the UI thread.
                If My.Computer.Network.Ping(IndirizzoPing) Then
                    Connession = True
                    Me.Invoke(New MethodInvoker(Sub()
                                                    TConnessione.Image = ImgConnessione.Images(0)
                                                    TConnessione.Text = "ON- LINE"
                                                    TConnessione.ForeColor = Color.Green
                                                End Sub))
                Else
                    Connession = False
                    Me.Invoke(New MethodInvoker(Sub()
                                                    TConnessione.Image = ImgConnessione.Images(1)
                                                    TConnessione.Text = "OFF- LINE"
                                                    TConnessione.ForeColor = Color.Red
                                                End Sub))
                    ' When the host does not answer, the guard is cleared and the run stops before
                    ' any remote query is made.
                    _StopWorker = False
                    Exit Sub
                End If

            Catch ex As Exception
                Connession = False
                Me.Invoke(New MethodInvoker(Sub()
                                                TConnessione.Image = ImgConnessione.Images(1)
                                                TConnessione.Text = "OFF- LINE"
                                                TConnessione.ForeColor = Color.Red
                                            End Sub))
                _StopWorker = False
                Me.WorkerCheckremoto.CancelAsync()
                Exit Sub
            End Try

            ' Every remote query below is scoped to the agency and to this global social-year id.
            Dim IdAnnoSoc As Integer = ConnectionString.AnnoSocialeGlobale


            'esistono avanzamenti
            Errori._GenericError = ""
            ' Each check returns whether the remote side flags that dataset for this agency and
            ' year. The error holder is cleared before each call, so any message it holds comes
            ' from the latest call.
            ForzaMandati = cCheckSediScolasticheRemote._GetRecordCountTabelleMandatiByidAgenzia(_DatiAziendali.Idagenzia, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
            Errori._GenericError = ""
            ForzaScuole = cCheckSediScolasticheRemote._GetRecordCountSediScolasticheByidAgenzia(_DatiAziendali.Idagenzia, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
            Errori._GenericError = ""
            ForzaDocenti = cCheckSediScolasticheRemote._GetRecordCountDocentiByidAgenzia(_DatiAziendali.Idagenzia, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
            ForzaMaterieMinisteriali = cCheckSediScolasticheRemote._GetRecordCountTabelleMiniesterialiByidAgenzia(_DatiAziendali.Idagenzia, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)


            ' When there is nothing to refresh, the interval becomes 100000 ms (100 s) and the run
            ' ends. No progress has been reported yet, so the alarm panel stays hidden.
            If Not ForzaScuole AndAlso Not ForzaDocenti AndAlso Not ForzaMandati AndAlso Not ForzaMaterieMinisteriali Then
                _StopWorker = False
                TimercontrolliRemoti.Interval = 100000
                Exit Sub
            End If

            ' The first progress report is what makes the progress handler reveal the alarm panel.
            Me.WorkerCheckremoto.ReportProgress(0)
            ' Builds a comma-separated list of province ids for the remote queries. For example,
            ' ids 12 and 15 give "12,15," and the trailing comma is then cut to leave "12,15".
            ' With no provinces the string stays empty.
            Dim ProvinceString As String = ""
            If IsNothing(ModuleProvince.ElencoProvince_Scuole) = False Then
                For n As Integer = 0 To ModuleProvince.ElencoProvince_Scuole.Count - 1
                    ProvinceString = ProvinceString & ModuleProvince.ElencoProvince_Scuole(n).IdProvincia & ","
                Next
                If ProvinceString.Contains(",") Then
                    ProvinceString = ProvinceString.Substring(0, ProvinceString.Length - 1)
                End If
            End If

            Dim MBX As CALRIRIA.ObtaFen.FrmMessageBox = Nothing
            If ForzaMandati = True Then
                ' If the print form is open, the user is asked on the UI thread. Answering No
                ' postpones the whole run by setting the interval to 999000 ms and skips every
                ' later dataset, while Yes closes the form before the tables are rewritten.
                If GestoreForm.Forms.Finestra.VerificaFormAperto("Frm_StampeStatiche_Adozionali", False, True) Then
                    'chiedo all'utente se posso chiudere la maschera
                    MBX = New FrmMessageBox("Attenzione", "E' necessario aggiornare i mandati per Provincia, per poterlo fare è necessario chiudere la Maschera <br/>Si intende Chiudere La maschera ?", "QUESTION_BOX_YESNO")
                    If CType(Me.Invoke(New Func(Of System.Windows.Forms.DialogResult)(Function() MBX.ShowDialog(Me))), System.Windows.Forms.DialogResult) = System.Windows.Forms.DialogResult.No Then
                        TimercontrolliRemoti.Interval = 999000
                        Exit Sub
                    Else
                        Me.Invoke(New MethodInvoker(Sub() GestoreForm.Forms.Finestra.ChiudiForm(Me, "Frm_StampeStatiche_Adozionali")))

                    End If


                End If
                ' While _MandatiAggiorna is set, the progress handler shows the in-progress text
                ' for steps 2 to 10.
                _MandatiAggiorna = True
                Me.WorkerCheckremoto.ReportProgress(1)
                Dim dtGetResultMandati As DataTable = cGetAgenzieProvinceRemota._GetRecordTipoScuola(_DatiAziendali.Idagenzia, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                Me.WorkerCheckremoto.ReportProgress(2)
                ' The agency's local rows are deleted and bulk inserted only when the remote fetch
                ' returned rows, so an empty or failed fetch leaves the local data unchanged.
                If dtGetResultMandati IsNot Nothing AndAlso dtGetResultMandati.Rows.Count > 0 Then
                    Errori._GenericError = ""
                    Me.WorkerCheckremoto.ReportProgress(3)
                    Call cGetAgenzieProvince._CancellaTutte(_DatiAziendali.Idagenzia, Errori._GenericError)
                    Me.WorkerCheckremoto.ReportProgress(4)
                    Call cGetAgenzieProvince._InsertMassivo(dtGetResultMandati, Errori._GenericError)
                    Me.WorkerCheckremoto.ReportProgress(5)
                End If
                Me.WorkerCheckremoto.ReportProgress(6)

                ' The remote flag is updated, with True passed, after the local write, whether or
                ' not any rows arrived.
                Call cCheckSediScolasticheRemote._UpdateByIdAngenzia_Mandati(_DatiAziendali.Idagenzia, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, True, Errori._GenericError)
                Me.WorkerCheckremoto.ReportProgress(7)
                ' The in-memory agency and province lists are reloaded so that they reflect the
                ' new mandates.
                Call CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
                Me.WorkerCheckremoto.ReportProgress(8)
                Call CARICAMENTODATI.AgenzieProvince.CaricaAgenziaProvinceCompleto()
                Me.WorkerCheckremoto.ReportProgress(9)
                ' The province string is rebuilt after the reload, so the school and teacher
                ' fetches below use the list as it stands now.
                ProvinceString = ""
                If IsNothing(ModuleProvince.ElencoProvince_Scuole) = False Then
                    For n As Integer = 0 To ModuleProvince.ElencoProvince_Scuole.Count - 1
                        ProvinceString = ProvinceString & ModuleProvince.ElencoProvince_Scuole(n).IdProvincia & ","
                    Next
                    If ProvinceString.Contains(",") Then
                        ProvinceString = ProvinceString.Substring(0, ProvinceString.Length - 1)
                    End If
                End If
                Me.WorkerCheckremoto.ReportProgress(10)
                _MandatiAggiorna = False
            End If
            ' School sites follow the same pattern as mandates: ask about the open form, fetch,
            ' replace locally, then mark the remote flag.
            If ForzaScuole = True Then
                Me.WorkerCheckremoto.ReportProgress(11)
                If GestoreForm.Forms.Finestra.VerificaFormAperto("Frm_ArchiviBase_SediScolastiche", False, True) Then
                    'chiedo all'utente se posso chiudere la maschera
                    MBX = New FrmMessageBox("Attenzione", "E' necessario aggiornare le sedi scolastiche, per poterlo fare è necessario chiudere la Maschera <br/>Si intende Chiudere La maschera ?", "QUESTION_BOX_YESNO")
                    If CType(Me.Invoke(New Func(Of System.Windows.Forms.DialogResult)(Function() MBX.ShowDialog(Me))), System.Windows.Forms.DialogResult) = System.Windows.Forms.DialogResult.No Then
                        TimercontrolliRemoti.Interval = 999000
                        Exit Sub
                    Else
                        Me.Invoke(New MethodInvoker(Sub() GestoreForm.Forms.Finestra.ChiudiForm(Me, "Frm_ArchiviBase_SediScolastiche")))

                    End If
                End If
                _SediScolasticheAggiorna = True
                Errori._GenericError = ""
                ' Remote school sites are fetched for the provinces in the list and the current
                ' social year.
                Dim dtResultSediScolastiche As DataTable = cGetSediScolasticheRemote._GetRecordToImportByIdProvinciaIN(ProvinceString, IdAnnoSoc, True, InfoUtente.FlagConnessioneRemotaTest, "", Errori._GenericError)
                Dim dtResultCodSedeToDelete As DataTable = Nothing
                ' The distinct codsede values of the fetched rows are the keys of the local rows
                ' to delete. Local sites with codes absent from the fetch are therefore kept.
                If dtResultSediScolastiche IsNot Nothing Then dtResultCodSedeToDelete = dtResultSediScolastiche.AsDataView.ToTable(True, "codsede")
                Me.WorkerCheckremoto.ReportProgress(12)
                If dtResultSediScolastiche IsNot Nothing AndAlso dtResultSediScolastiche.Rows.Count > 0 Then
                    Errori._GenericError = ""
                    Me.WorkerCheckremoto.ReportProgress(13)
                    ' Deleting before inserting keeps a refreshed code from appearing twice in the
                    ' local table.
                    Call cGetSediScolasticheLocali._DeleteBy_ByCodiciRemoti_conTabellaSWP(dtResultCodSedeToDelete, Errori._GenericError)
                    Me.WorkerCheckremoto.ReportProgress(14)
                    Errori._GenericError = ""
                    Call cGetSediScolasticheLocali._InsertMassivo(dtResultSediScolastiche, Errori._GenericError)

                    Me.WorkerCheckremoto.ReportProgress(15)
                End If
                Me.WorkerCheckremoto.ReportProgress(16)
                Errori._GenericError = ""
                Call cCheckSediScolasticheRemote._UpdateByIdAngenzia_SediScolastiche(_DatiAziendali.Idagenzia, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, True, Errori._GenericError)

                Me.WorkerCheckremoto.ReportProgress(17)

                Errori._GenericError = ""
                ' After the import, the local table is scanned for duplicate codes. Two
                ' duplicates, for example, give a header containing "(2 Doppioni )" followed by
                ' one CodSede per line, and the message stays empty when there are none.
                Dim ElencoDoppioniSediScolastiche As DataTable = cGetSediScolasticheLocali._GetRecordDoppioni(Errori._GenericError)
                Me.WorkerCheckremoto.ReportProgress(18)
                _MessaggioDoppioniSediScolastiche = ""
                If ElencoDoppioniSediScolastiche.Rows.Count > 0 Then
                    Me.WorkerCheckremoto.ReportProgress(19)
                    _MessaggioDoppioniSediScolastiche = "Si sono rilevati i seguenti codici Doppioni in sedi Scolastiche (" & ElencoDoppioniSediScolastiche.Rows.Count & " Doppioni ) :" & vbNewLine
                    For i As Integer = 0 To ElencoDoppioniSediScolastiche.Rows.Count - 1
                        _MessaggioDoppioniSediScolastiche &= ElencoDoppioniSediScolastiche.Rows(i)("CodSede") & vbNewLine
                    Next

                End If
                Me.WorkerCheckremoto.ReportProgress(20)
                _SediScolasticheAggiorna = False
            End If
            ' The teacher block asks about the school-sites form and also about the teacher
            ' registry form, and a No to either one postpones the run.
            If ForzaDocenti Then

                Me.WorkerCheckremoto.ReportProgress(21)
                If GestoreForm.Forms.Finestra.VerificaFormAperto("Frm_ArchiviBase_SediScolastiche", False, True) Then
                    'chiedo all'utente se posso chiudere la maschera
                    MBX = New FrmMessageBox("Attenzione", "E' necessario aggiornari i Docenti, per poterlo fare è necessario chiudere la Maschera <br/>Si intende Chiudere La maschera ?", "QUESTION_BOX_YESNO")
                    If CType(Me.Invoke(New Func(Of System.Windows.Forms.DialogResult)(Function() MBX.ShowDialog(Me))), System.Windows.Forms.DialogResult) = System.Windows.Forms.DialogResult.No Then
                        TimercontrolliRemoti.Interval = 999000
                        Exit Sub
                    Else
                        Me.Invoke(New MethodInvoker(Sub() GestoreForm.Forms.Finestra.ChiudiForm(Me, "Frm_ArchiviBase_SediScolastiche")))

                    End If
                End If
                Me.WorkerCheckremoto.ReportProgress(22)

                If GestoreForm.Forms.Finestra.VerificaFormAperto("Frm_Anagrafica_Docenti", False, True) Then
                    'chiedo all'utente se posso chiudere la maschera
                    If CType(Me.Invoke(New Func(Of DialogResult)(Function() CalririaMessageBox.ShowDomanda("Attenzione", "E' necessario aggiornari i Docenti, per poterlo fare è necessario chiudere la Maschera <br/>Si intende Chiudere La maschera ?"))), DialogResult) = DialogResult.No Then
                        TimercontrolliRemoti.Interval = 999000
                        Exit Sub
                    Else
                        Me.Invoke(New MethodInvoker(Sub() GestoreForm.Forms.Finestra.ChiudiForm(Me, "Frm_Anagrafica_Docenti")))
                        ' Closing the teacher form also resets the interval to 100000 ms.
                        TimercontrolliRemoti.Interval = 100000
                    End If
                End If
                _DocentiAggiorna = True
                Me.WorkerCheckremoto.ReportProgress(23)
                ' Caricamento Dati - Blocco Docenti
                Dim dtResultDocenti As DataTable = Nothing
                Dim dtResultCodfis As DataTable = Nothing
                Errori._GenericError = ""
                ' Remote teachers are fetched for the province list, and their fiscal codes key
                ' every teacher sub-table below.
                dtResultDocenti = cGetDocentiRemote._GetRecordImportbyIdProv_IN(ProvinceString, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                Me.WorkerCheckremoto.ReportProgress(24)
                ' If the fetch returned Nothing, this conversion throws. The exception is
                ' swallowed and dtResultCodfis stays Nothing, and the later calls receive it in
                ' that state.
                Try
                    dtResultCodfis = dtResultDocenti.AsDataView.ToTable(True, "codfis")
                Catch ex As Exception

                End Try
                If dtResultDocenti IsNot Nothing AndAlso dtResultDocenti.Rows.Count > 0 Then
                    Me.WorkerCheckremoto.ReportProgress(25)
                    ' Map rows are fetched by the distinct fiscal codes. The local map rows for
                    ' the provinces that carry the usage flag are replaced only when the fetch
                    ' returned rows.
                    Dim dtResultDocentiMappa As DataTable = cGetDocentiMappaRemoti._GetRecordByCodiceDocenteIN_TBLSWP(dtResultCodfis, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                    If dtResultDocentiMappa IsNot Nothing AndAlso dtResultDocentiMappa.Rows.Count > 0 Then
                        Me.WorkerCheckremoto.ReportProgress(26)
                        Errori._GenericError = ""
                        Call cGetDocentiMappaLocali._Cancella_ByProvinciaIn_AndUsoAlnerel(ProvinceString, Errori._GenericError)
                        Me.WorkerCheckremoto.ReportProgress(27)
                        Errori._GenericError = ""
                        Call cGetDocentiMappaLocali._InsertMassivo(dtResultDocentiMappa, Errori._GenericError)
                        Me.WorkerCheckremoto.ReportProgress(28)
                    End If
                    Me.WorkerCheckremoto.ReportProgress(29)
                    Errori._GenericError = ""
                    ' The class map is handled the same way: fetched by fiscal code, then deleted
                    ' by province and usage flag and bulk inserted only when rows came back.
                    Dim dtResultDocentiMappaClasse As DataTable = cGetDocentiClassiMappaRemoti._GetRecordByCodiceDocenteIN_TBLSWP(dtResultCodfis, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                    Me.WorkerCheckremoto.ReportProgress(30)
                    If dtResultDocentiMappaClasse IsNot Nothing AndAlso dtResultDocentiMappaClasse.Rows.Count > 0 Then
                        Me.WorkerCheckremoto.ReportProgress(31)
                        Errori._GenericError = ""
                        Call cGetDocentiClassiMappaLocali._Cancella_ByProvinciaIn_AndUsoAlnerel(ProvinceString, Errori._GenericError)
                        Me.WorkerCheckremoto.ReportProgress(32)
                        Errori._GenericError = ""

                        Call cGetDocentiClassiMappaLocali._InsertMassivo(dtResultDocentiMappaClasse, Errori._GenericError)

                        Me.WorkerCheckremoto.ReportProgress(33)
                    End If
                    Me.WorkerCheckremoto.ReportProgress(34)

                    Errori._GenericError = ""
                    ' Local teachers that carry the usage flag are deleted and all fetched
                    ' teachers are inserted. If the insert leaves error text, a second attempt
                    ' deletes by province list and inserts again.
                    Call cGetDocentiLocali._Cancella_ByUsoAlnerel(Errori._GenericError)
                    Errori._GenericError = ""
                    Me.WorkerCheckremoto.ReportProgress(35)
                    Call cGetDocentiLocali._InsertMassivo(dtResultDocenti, Errori._GenericError)
                    If Errori._GenericError.Trim.Length > 0 Then
                        Errori._GenericError = ""
                        Call cGetDocentiLocali._Cancella_ByCodicedProvincia_IN(ProvinceString, Errori._GenericError)
                        Call cGetDocentiLocali._InsertMassivo(dtResultDocenti, Errori._GenericError)
                    End If

                    Me.WorkerCheckremoto.ReportProgress(36)

                End If
                ' The schedule step sits outside the teachers-found block, so it runs even when no
                ' teachers were fetched, keyed by whatever dtResultCodfis holds.
                Me.WorkerCheckremoto.ReportProgress(41)

                Errori._GenericError = ""
                Dim dtResultDocentiOrai As DataTable = cGetDocentiOrariRemoti._GetRecordByCodiceDocenteIN_TBLSWP(dtResultCodfis, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                Me.WorkerCheckremoto.ReportProgress(42)
                If dtResultDocentiOrai IsNot Nothing AndAlso dtResultDocentiOrai.Rows.Count > 0 Then
                    Me.WorkerCheckremoto.ReportProgress(43)
                    Errori._GenericError = ""
                    ' Schedules are deleted by fiscal code and then reinserted, so only those
                    ' teachers' hours are replaced.
                    Call cGetDocentiOrariLocali._Cancella_ByCodFisDocenteIN_TBLSWP(dtResultCodfis, Errori._GenericError)
                    Me.WorkerCheckremoto.ReportProgress(44)
                    Errori._GenericError = ""
                    Call cGetDocentiOrariLocali._InsertMassivo(dtResultDocentiOrai, Errori._GenericError)
                    Me.WorkerCheckremoto.ReportProgress(45)
                End If
                Dim dtResultMaterieSidi As DataTable
                Errori._GenericError = ""
                ' SIDI subjects are not filtered by province, and the whole local table is
                ' replaced whenever the remote side returns rows.
                dtResultMaterieSidi = cGetDocentiMaterieSidiRemoti._GetRecord(cGetDocentiMaterieSidiRemoti, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                If dtResultMaterieSidi IsNot Nothing AndAlso dtResultMaterieSidi.Rows.Count > 0 Then
                    Errori._GenericError = ""
                    Call cGetDocentiMaterieSidiLocale._Cancella_ALL(Errori._GenericError)
                    Call cGetDocentiMaterieSidiLocale._InsertMassivo(dtResultMaterieSidi, Errori._GenericError)

                End If

                Me.WorkerCheckremoto.ReportProgress(57)
                Errori._GenericError = ""

                ' The remote teacher flag is marked as done, and afterwards every teacher is
                ' reloaded into memory with an empty filter.
                Call cCheckSediScolasticheRemote._UpdateByIdAngenzia_Docenti(_DatiAziendali.Idagenzia, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, True, Errori._GenericError)
                Me.WorkerCheckremoto.ReportProgress(59)
                Errori._GenericError = ""
                Me.WorkerCheckremoto.ReportProgress(60)
                Call CARICAMENTODATI.Docenti.CaricaTuttiiDocenti("")
                _DocentiAggiorna = False
            End If
            If ForzaMaterieMinisteriali = True Then
                Me.WorkerCheckremoto.ReportProgress(61)
                ' In this block the local table is emptied and filled again only when the remote
                ' fetch returned rows.
                Me.WorkerCheckremoto.ReportProgress(62)
                Errori._GenericError = ""
                Dim dtResultMaterieMiniesteriali As DataTable = cGetMaterieMinisteriliRemote._GetRecordToImport(cGetMaterieMinisteriliRemote, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, True, Errori._GenericError)
                Me.WorkerCheckremoto.ReportProgress(63)
                If dtResultMaterieMiniesteriali IsNot Nothing AndAlso dtResultMaterieMiniesteriali.Rows.Count > 0 Then
                    Call cGetMaterieMinisteriliLocali._DeleteAll(Errori._GenericError)
                    Call cGetMaterieMinisteriliLocali._InsertMassivo(dtResultMaterieMiniesteriali, Errori._GenericError)
                End If

                Me.WorkerCheckremoto.ReportProgress(64)
                ' The remote flag is marked as done even when the fetch returned no rows.
                Call cCheckSediScolasticheRemote._UpdateByIdAngenzia_MaterieMinisteriali(_DatiAziendali.Idagenzia, IdAnnoSoc, InfoUtente.FlagConnessioneRemotaTest, True, Errori._GenericError)
                Me.WorkerCheckremoto.ReportProgress(65)
                _MaterieMinisterialiAggiorna = False
            End If


            ' This point is reached only when at least one dataset was refreshed. If not all four
            ' were, an interval below 100000 grows by 10000: 60000 becomes 70000, 95000 becomes
            ' 105000, and 100000 stays as it is.
            If ForzaScuole = False OrElse ForzaDocenti = False OrElse ForzaMandati = False OrElse
                                          ForzaMaterieMinisteriali = False Then
                If TimercontrolliRemoti.Interval < 100000 Then TimercontrolliRemoti.Interval += 10000
            End If
            ' Step 99 matches no branch in the progress handler, so only the bar and its
            ' percentage text change.
            Me.WorkerCheckremoto.ReportProgress(99)
            _StopWorker = False
        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread, because the worker delivers its reports through ProgressChanged, so
    ''' controls are set directly here.
    ''' </summary>
    Private Sub WorkerCheckremoto_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles WorkerCheckremoto.ProgressChanged
        ' The first report of a run reveals the panel, its label and both bars, and expands the
        ' panel if it is collapsed.
        If Me.PanelAlarm.Visible = False Then
            Me.PanelAlarm.Visible = True

            Me.Label_messaggio.Visible = True
            Me.PAlert.Visible = True
            Me.ProgressBar_Caricamento.Visible = True
            Me.ProgressBar_stato.Visible = True
            If Me.PanelAlarm.Expanded = False Then Me.PanelAlarm.Expanded = True
        End If

        ' The bar value is the step number itself, so values up to 99 must fit inside the bar's
        ' range.
        Me.ProgressBar_stato.Value = e.ProgressPercentage
        Me.ProgressBar_stato.Text = "Completamento Operazione " & e.ProgressPercentage & "%"
        ' Cases are tested in order and the first match wins, so the "Is <" branches catch only
        ' the values that earlier exact cases missed. For example, 26 and 27 get the map text,
        ' while 28 skips "Is < 28" and the 29/30 branch and lands in "Is < 35" with the class-map
        ' text.
        Select Case e.ProgressPercentage
            Case 0
                Me.Label_messaggio.Text = " Preparazione Elenco Province ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati Elenco Province In Corso.... "
            Case 1
                Me.Label_messaggio.Text = " Aggiornamento Mandato necessario ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Mandati Dati In Corso .... "
            ' Steps 2 to 10 update the texts only while _MandatiAggiorna is set; otherwise the
            ' previous texts stay.
            Case Is < 11
                If _MandatiAggiorna = True Then
                    Me.Label_messaggio.Text = " Aggiornamento Mandato In Corso ..."
                    Me.ProgressBar_Caricamento.Text = " Caricamento Mandati Dati In Corso.... "
                End If
            Case 11
                Me.Label_messaggio.Text = " Aggiornamento Sedi Scolastiche Necessario ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati  Sedi Scolastiche In Corso.... "
            Case Is < 21
                Me.Label_messaggio.Text = " Aggiornamento Sedi Scolastiche In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati Sedi Scolastiche  In Corso.... "
            Case 21
                Me.Label_messaggio.Text = " Aggiornamento Docenti Necessario ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati  Docenti In Corso.... "

            Case 22, 23, 24
                Me.Label_messaggio.Text = " Aggiornamento Docenti In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati  Docenti In Corso.... "

            Case 25
                Me.Label_messaggio.Text = " Aggiornamento Docenti (Mappa) In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati Docenti (MAPPA) In Corso.... "
            Case Is < 28
                Me.Label_messaggio.Text = " Aggiornamento Docenti (Mappa) In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Aggiornamento Dati Docenti (MAPPA) In Corso.... "
            Case 29, 30
                Me.Label_messaggio.Text = " Aggiornamento Docenti (Mappa Classi) In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati Docenti (MAPPA CLASSI) In Corso.... "
            Case Is < 35
                Me.Label_messaggio.Text = " Aggiornamento Docenti (Mappa Classi) In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Aggiornamento Dati Docenti (MAPPA CLASSI) In Corso.... "
            Case 35
                Me.Label_messaggio.Text = " Aggiornamento Docenti In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Aggiornamento Dati  Docenti (ANAGRAFICA) In Corso.... "

            ' Step 36 lands here, after the teacher registry insert, and shows the same registry
            ' text as step 35.
            Case Is < 37
                Me.Label_messaggio.Text = " Aggiornamento Docenti In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Aggiornamento Dati  Docenti (ANAGRAFICA) In Corso.... "

            Case Is < 41
                Me.Label_messaggio.Text = " Aggiornamento Docenti (Mappa) In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati Docenti (MAPPA) In Corso.... "


            Case 41
                Me.Label_messaggio.Text = " Aggiornamento Docenti (Orari) In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati Docenti (ORARI) In Corso.... "
            ' Steps 42 to 45 fall here while the schedules are fetched and rewritten.
            Case Is < 47
                Me.Label_messaggio.Text = " Aggiornamento Docenti (Orari) In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati Docenti (ORARI) In Corso.... "
            Case 47
                Me.Label_messaggio.Text = " Aggiornamento Docenti (consolidamento) In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati Docenti (consolidamento) In Corso.... "
            Case 48
                Me.Label_messaggio.Text = " Aggiornamento Docenti (consolidamento) In Corso ..."
                Me.ProgressBar_Caricamento.Text = " Caricamento Dati Docenti (Memoria) In Corso.... "


            ' Steps 57, 59 and 60 of the teacher block match no branch, so during those steps the
            ' labels keep their last texts and only the bar moves.
            Case 61
                Me.Label_messaggio.Text = " Aggiornamento Materie Ministeriali In Corso ..."
                Me.ProgressBar_Caricamento.Text = " CaricamentoMaterie Ministeriali In Corso.... "
            Case 62
                Me.Label_messaggio.Text = " Aggiornamento Materie Ministeriali In Corso ..."
                Me.ProgressBar_Caricamento.Text = " CaricamentoMaterie Ministeriali (Prelievo Dati) In Corso.... "
            Case 63
                Me.Label_messaggio.Text = " Aggiornamento Materie Ministeriali In Corso ..."
                Me.ProgressBar_Caricamento.Text = " CaricamentoMaterie Ministeriali (Prelievo Dati) In Corso.... "
            Case 64
                Me.Label_messaggio.Text = " Aggiornamento Materie Ministeriali In Corso ..."
                Me.ProgressBar_Caricamento.Text = " CaricamentoMaterie Ministeriali (Prelievo Dati) In Corso.... "
            Case 65
                Me.Label_messaggio.Text = " Aggiornamento Materie Ministeriali In Corso ..."
                Me.ProgressBar_Caricamento.Text = " CaricamentoMaterie Ministeriali (Chiusura Dati) In Corso.... "


        End Select
    End Sub

End Class
