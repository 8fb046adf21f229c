' Handles the main window's menu and ribbon commands. Most handlers open a form, either as a
' maximized MDI child or as a modal dialog. The rest run maintenance work: copying the agent zone
' table into next year's table, backing up and shrinking the database, backing up before a data
' recovery, downloading remote archives, starting the assistance tools, and showing the dashboard
' and the adoption update alert. Long operations set _StopWorker and turn off TimercontrolliRemoti
' first, then restore both on each exit path, and the remote-check worker's completion handler
' restores them too. _GenericError is a shared error string that is cleared before a data call and
' tested after it. Option Compare Text makes the string comparisons in this file case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevComponents.DotNetBar.Layout
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraBars
Imports System.Threading
Imports CALRIRIA.COSTANTI.APPLICAZIONE
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.BackupRestore
Imports CALRIRIA.Utility
Imports CALRIRIA.ObtaFen.ReadWriteUtility
Imports CALRIRIA.ObtaFen.ModuloConnessioni
Imports CALRIRIA.COSTANTI.Stampe
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.UTILITY.MESSAGE
Imports System.Net.Sockets
Imports CALRIRIA.BACKUP
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class MdiForm
    Inherits DevComponents.DotNetBar.RibbonForm
    'DEFINIZIONI PAnel Allarm()
    'Allarm adozioni
#Region "COMPONENTI DI SISTEMA"
#Region "EVENTI COMPONENTI"
    ''' <summary>
    ''' Runs when the background remote check finishes. It hides the alert, message and progress
    ''' controls, then turns the timer back on and clears _StopWorker so the next remote check can
    ''' start.
    ''' </summary>
    Private Sub WorkerCheckremoto_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles WorkerCheckremoto.RunWorkerCompleted
        Label_messaggio.Visible = False
        PAlert.Visible = False
        ProgressBar_Caricamento.Visible = False
        PanelAlarm.Expanded = False
        PanelAlarm.Visible = False
        TimercontrolliRemoti.Enabled = True
        _StopWorker = False
    End Sub
    Private Sub BI_AGENZIE_Click(sender As Object, e As EventArgs) Handles BI_AGENZIE.Click
        ' Each click builds a new FrmArchivioBase for the chosen TipoMaschera value with no
        ' open-form check, so repeated clicks open extra windows.
        Dim frmAG As New FrmArchivioBase(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Agenzie)
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub BI_EDITORI_Click(sender As Object, e As EventArgs) Handles BI_EDITORI.Click
        Dim frmAG As New FrmArchivioBase(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Editori)
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub BI_DOCENTI_Click(sender As Object, e As EventArgs) Handles BI_DOCENTI.Click
        ' While _DocentiAggiorna is set elsewhere by a teacher update in progress, the teacher
        ' register cannot be opened. This stops the form from showing or editing data that is
        ' still changing.
        If _DocentiAggiorna = True Then
            MessageBox.Show("Aggiornamento Docenti in corso", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim frmAG As New Frm_Anagrafica_Docenti
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub BI_Anag_SubAgenti_Click(sender As Object, e As EventArgs) Handles BI_Anag_SubAgenti.Click


        ' Two menu items, this one and bi_Anagrafica_SubAgente, open the same sub-agent register
        ' form.
        Dim frmAG As New Frm_Anagrafica_SubAgenti
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub

    Private Sub bi_Anagrafica_SubAgente_Click(sender As Object, e As EventArgs) Handles bi_Anagrafica_SubAgente.Click

        Dim frmAG As New Frm_Anagrafica_SubAgenti
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub Bi_sub_Agente_Click(sender As Object, e As EventArgs) Handles Bi_sub_Agente.Click
        ' Opens the sub-agent zone assignment for the current year. The next handler opens the
        ' next-year version, which the populate command below overwrites.
        Dim frmAG As New Frm_SubAgente_Zonario_v2
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub

    Private Sub BI_SUBAGENTE_AnnoSuccessivo_Click(sender As Object, e As EventArgs) Handles BI_SUBAGENTE_AnnoSuccessivo.Click
        Dim frmAG As New Frm_SubAgente_Zonario_AnnoSuc
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub

    Private Sub BI_SUBAGENTE_PopolaAnnosuccessivo_Click(sender As Object, e As EventArgs) Handles BI_SUBAGENTE_PopolaAnnosuccessivo.Click


        ' Copies every row of TBL_ZonaAgenti into TBL_ZonaAgenti_AnnoNuovo, replacing whatever the
        ' next-year table held. The user confirms first, then any open next-year assignment form
        ' is closed, then the data is read, the target is truncated and the rows are
        ' bulk-inserted.
        Dim _msgT As String = "IMPORTAZIONE ZONARIO USO PROPAGANDA ANNO NUOVO"
        ' The + binds before the &, so the year is incremented before it is joined into the text.
        ' A global year of 2024 produces a message naming 2025.
        Dim _msg As String = "Attenzione quest'operazione cancella gli eventuali abbinamenti dell'anno " & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1 & ". <br/> Continuare? "

        Dim _msgS As String = "Attenzione"
        If (CalririaMessageBox.ShowDomanda(_msgT, _msg)) = Windows.Forms.DialogResult.No Then Exit Sub
        ' If the next-year assignment form is reported open, the user must agree to close it
        ' before its table is overwritten. Answering No leaves both tables untouched.
        If CALRIRIA.ObtaFen.GestoreForm.Forms.Finestra.VerificaFormAperto("Frm_SubAgente_Zonario_AnnoSuc", False, True) = True Then
            _msg = "E' necessario chiudere la maschera Associa Sub Agente " & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1 & "<br/> Continuare?"
            If (CalririaMessageBox.ShowDomanda(_msgS, _msg)) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                CALRIRIA.ObtaFen.GestoreForm.Forms.Finestra.ChiudiForm(Me, "Frm_SubAgente_Zonario_AnnoSuc")
            End If

        End If

        Dim _tblB As New DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti_AnnoNuovo
        Dim _TBL As New DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti
        _GenericError = ""
        ' The source table is read before anything is deleted. A read error therefore aborts while
        ' the next-year table still holds its old rows.
        Dim _dt As DataTable = _TBL._GetRecord(_TBL, False, "", _GenericError)
        If _GenericError <> "" Then
            MessageBox.Show(_GenericError, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The truncate always runs before the insert, and the insert runs only when the truncate
        ' left _GenericError empty. An insert error is reported after the truncate has already
        ' emptied the target.
        _tblB._Truncate(_GenericError)
        If _GenericError = "" Then _tblB._InsertMassivo(_dt, _GenericError)
        If _GenericError <> "" Then
            MessageBox.Show(_GenericError, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        CalririaMessageBox.ShowInformazione("OK", "Operazione Terminata con successo !!")

    End Sub
    Private Sub Bi_Azioni_Provvigioni_Click(sender As Object, e As EventArgs) Handles Bi_Azioni_Provvigioni.Click
        Dim frmAG As New Frm_SubAgente_PannelloProvvigioni
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub Bi_Azioni_Provvigioni_stampe_Click(sender As Object, e As EventArgs) Handles Bi_Azioni_Provvigioni_stampe.Click
        ' The commission print form takes two empty strings and runs modally, so the main window
        ' waits until it closes.
        Dim frmAG As New Frm_Stampe_Provvigioni_SubAgenti("", "")
        frmAG.ShowDialog(Me)
    End Sub
    Private Sub BI_ado_VisualizzaAdozioni_Click(sender As Object, e As EventArgs) Handles BI_ado_VisualizzaAdozioni.Click
        ' Delegates to LanciaVisualizzaAdozioni, which is defined in another part of this class.
        LanciaVisualizzaAdozioni()
    End Sub

    'ADOZIONI V2 ..STAT 
    Private Sub BI_ado_VisualizzaAdozioni_V2_Click(sender As Object, e As EventArgs) Handles BI_ado_VisualizzaAdozioni_V2.Click
        Dim frmAG As New Frm_Adozioni_VisualizzaSTAT
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    'AGGIORNAMENTO ADOZIONI
    Private Sub BI_ado_Sincronizza_Click(sender As Object, e As EventArgs) Handles BI_ado_Sincronizza.Click
        LanciaSincronizzaAdozioni()
    End Sub

    Private Sub BI_SOCI_Click(sender As Object, e As EventArgs) Handles BI_SOCI.Click
        Dim frmAG As New FrmArchivioBase(CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.Soci)
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub BI_ARCBASE_SEDISCOLATICHE_Click(sender As Object, e As EventArgs) Handles BI_ARCBASE_SEDISCOLATICHE.Click
        ' Either update flag blocks the school sites register. Sites and teachers are both in use
        ' there, so a running update of either one prevents opening it.
        If _SediScolasticheAggiorna = True Then
            MessageBox.Show("Aggiornamento Sedi scolastiche in corso", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If _DocentiAggiorna = True Then
            MessageBox.Show("Aggiornamento docenti in corso", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' When VerificaFormAperto reports the sites form as already open, the handler returns
        ' without creating a second instance.
        If CALRIRIA.ObtaFen.GestoreForm.Forms.Finestra.VerificaFormAperto("Frm_ArchiviBase_SediScolastiche", False, False) = True Then Exit Sub

        Dim frmAG As New Frm_ArchiviBase_SediScolastiche
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub

    Private Sub BI_ARCBASE_plessi_Click(sender As Object, e As EventArgs)
        Dim frmAG As New FrmPlessi
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub BI_Prenotazioni_Lista_Click(sender As Object, e As EventArgs) Handles BI_Prenotazioni_Lista.Click
        Dim frmAG As New CALRIRIA.ORDINI.FORM.FRM_LISTA_PRENOTAZIONI
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub BI_Ordini_Lista_Click(sender As Object, e As EventArgs) Handles BI_Ordini_Lista.Click
        Dim frm As New CALRIRIA.ORDINI.FORM.FRM_LISTA_ORDINI
        frm.MdiParent = Me
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub
    Private Sub BI_ARCBASE_LibriDiTesto_Click(sender As Object, e As EventArgs) Handles BI_ARCBASE_LibriDiTesto.Click
        Dim frmAG As New FrmLibri
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    'MAGAZZINO
    Private Sub BI_MAGAZZINO_AnagrafeMagazzino_Click(sender As Object, e As EventArgs) Handles BI_MAGAZZINO_AnagrafeMagazzino.Click

    End Sub
    Private Sub BI_MAGAZZINO_CategoriaArticoli_Click(sender As Object, e As EventArgs) Handles BI_MAGAZZINO_CategoriaArticoli.Click
        Dim frmAG As New FRM_MAG_CATEGORIE_ARTICOLI
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub BI_MAGAZZINO_ElencoDocumeenti_Click(sender As Object, e As EventArgs) Handles BI_MAGAZZINO_ElencoDocumeenti.Click
        Dim frmAG As New Frm_MAG_MOVIMENTI
        frmAG.MdiParent = Me
        frmAG.WindowState = FormWindowState.Maximized
        frmAG.Show()
    End Sub
    Private Sub BI_MAGAZZINO_carico_Click(sender As Object, e As EventArgs) Handles BI_MAGAZZINO_carico.Click
        ' An id of -1 with TipoOperazione.NUOVO opens the stock-load form for a new document. The
        ' form is disposed once its modal session ends.
        Dim FRMC As New Frm_MAG_CARICO(-1, CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.NUOVO)
        FRMC.ShowDialog(Me)
        FRMC.Dispose()
    End Sub
    Private Sub BI_MAGAZZINO_Scarico_Click(sender As Object, e As EventArgs) Handles BI_MAGAZZINO_Scarico.Click
        ' Opens the unload form in the same new-document mode as the load form, modally.
        Dim FRMS As New FRM_MAG_SCARICO(-1, CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.NUOVO)
        FRMS.ShowDialog(Me)

    End Sub

    'STAMPE GESTIONALI
    Private Sub BI_Stampe_Pervenute_E_Non_Click(sender As Object, e As EventArgs) Handles BI_Stampe_Pervenute_E_Non.Click
        ' The "MDI" argument is passed to the form's constructor. Unlike most children, this form
        ' opens in Normal size rather than maximized.
        Dim frmStp As New Frm_Stampe_NonPervenute("MDI")

        frmStp.MdiParent = Me
        frmStp.WindowState = FormWindowState.Normal
        frmStp.Show()
    End Sub
    Private Sub BI_Stampe_Statiche_Adozionali_Click(sender As Object, e As EventArgs) Handles BI_Stampe_Statiche_Adozionali.Click

        LanciaStampaEStatistiche_New()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)

        LanciaStampaEStatistiche_New()

    End Sub
    Private Sub BI_Stampe_Statiche_MAMM_Click(sender As Object, e As EventArgs) Handles BI_Stampe_Statiche_MAMM.Click
        Dim frmStp As New Frm_S_tampeStatistiche_MAMM
        frmStp.MdiParent = Me
        frmStp.WindowState = FormWindowState.Normal
        frmStp.Show()
    End Sub
    Private Sub BI_Stampe_FogliScuola_Click(sender As Object, e As EventArgs) Handles BI_Stampe_FogliScuola.Click
        Dim frmStp As New Frm_Stampe_Fogli_Scuole
        frmStp.MdiParent = Me
        frmStp.WindowState = FormWindowState.Normal
        frmStp.Show()
    End Sub
    'STRUTTURE
    Private Sub BI_Stru_SchedaAziendale_Click(sender As Object, e As EventArgs) Handles BI_Stru_SchedaAziendale.Click

        ' The company sheet opens only when the stored social year, compared as text, equals the
        ' current calendar year. For example, "2023" during 2024 shows the warning and returns.
        If (InfoAzienda._DatiAziendali.AnnoSociale = Now.Year.ToString) Then

            Dim f As Frm_registrazione
            f = New Frm_registrazione(InfoAzienda._DatiAziendali.CodiceComunicato, "", False)
            f.ShowDialog(Me)
        Else
            CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "<b><color='red'>Attenzione</b></color>", "Non è consentito aprire la SCHEDA AZIENDALI per gli anni storicizzati", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.attenzione)

            Exit Sub
        End If


    End Sub
    Private Sub BI_Stru_Backup_Click(sender As Object, e As EventArgs) Handles BI_Stru_Backup.Click

        ' The backup can take minutes, so the user confirms first. Answering No returns before any
        ' state is changed.
        If MessageBox.Show("Attenzione L'operazione potrebbe impiegare diversi minuti" & vbCrLf & "Continuare? ", "Backup ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        ' Remote checks are suspended for the whole backup. Every exit below, both the connection
        ' failure and the normal end, clears _StopWorker and turns the timer back on.
        _StopWorker = True
        TimercontrolliRemoti.Enabled = False
        Dim _Messaggio As String = String.Empty
        Dim _oBak As New BACKUP.Backup


        ' The server is written as NomeServer\NomeInstanza. In the database name, the literal
        ' "xxxx" is replaced by the social year, so a name pattern of DBxxxx with year 2024
        ' becomes DB2024.
        Dim _Server As String = CALRIRIA.ObtaFen.ModuloConnessioni.ServerInformation.NomeServer & "\" & CALRIRIA.ObtaFen.ModuloConnessioni.ServerInformation.NomeInstanza
        Dim _DatabaseName As String = CALRIRIA.ObtaFen.ModuloConnessioni.ServerInformation.NomeDB.Replace("xxxx", CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale)


        Dim _User As String = "sa"
        Dim _Password As String = "<DB_PASSWORD>"


        ' Connect returns False and puts the reason in _Messaggio. On failure the worker state is
        ' restored before returning.
        If _oBak.Connect(_Server, _DatabaseName, _User, _Password, _Messaggio) = False Then
            MessageBox.Show(_Messaggio, "Connessione", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _StopWorker = False
            TimercontrolliRemoti.Enabled = True
            Exit Sub
        End If

        Dim DirectoryDestBakup As String = ""

        ' If the folder dialog is cancelled, the backup goes to ModuloDirectory.BackupDirectory. A
        ' chosen path gets a trailing backslash so it can be used as a directory prefix.
        Dim _DialoResult As DialogResult = FolderToSave.ShowDialog(Me)
        If _DialoResult <> DialogResult.OK Then
            DirectoryDestBakup = ModuloDirectory.BackupDirectory
        Else
            DirectoryDestBakup = FolderToSave.SelectedPath & "\"
        End If


        If _oBak.EseguiBackup(DirectoryDestBakup, _Messaggio) = False Then
            MessageBox.Show(_Messaggio, "Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            _GenericError = ""
            ' After a successful backup, the database's logical name is looked up and shrunk with
            ' a target free space of 0 percent. Any ] in the name is doubled so it stays valid
            ' inside the bracketed identifier, for example a]b becomes [a]]b].
            Dim _NomeLogico As String = DATABASE.Mapping.DATI.TBL.DATILOGICI.GetnomeLogicoDB(_DatabaseName, _GenericError)
            Dim strQuery As String = "DBCC SHRINKDATABASE ([" & _NomeLogico.Replace("]", "]]") & "], 0)"

            Dim _OCom As New DATABASE.Query.Application.EseguiComando
            _GenericError = ""
            ' The error string from EseguiScript is not checked. The success message therefore
            ' appears whenever the backup itself succeeded, whatever the shrink's result.
            _OCom.EseguiScript(strQuery, _GenericError)


            MessageBox.Show("Procedura completata con successo!!!", "Backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        _StopWorker = False
        TimercontrolliRemoti.Enabled = True


    End Sub
    Private Sub Brn_Scarica_Archivi_Click(sender As Object, e As EventArgs) Handles Brn_Scarica_Archivi.Click

        'SOSPENDI IL DIALOG BOX
        TimercontrolliRemoti.Enabled = False
        ' The timer and the worker stay stopped while the three remote updates run, so a remote
        ' check cannot overlap them.
        _StopWorker = True


        Dim AnnoSociale = CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale


        ' Before June of the current calendar year, the previous social year is used. A year of
        ' 2024 becomes 2023 in March but stays 2024 in September. A global year other than the
        ' current calendar year is never changed.
        If AnnoSociale = Now.Date.Year Then
            If Now.Month < 6 Then
                AnnoSociale = AnnoSociale - 1
            End If

        End If


        ' The three updates run in a fixed order: subjects, school sites, then teachers. Each
        ' error is appended to _Errori and the next update still runs, so one message can gather
        ' several failures.
        Dim _Errori As String = ""
        _GenericError = ""
        cCheckSediScolasticheRemote._UpdateByIdAngenzia_MaterieMinisteriali(InfoAzienda._DatiAziendali.Idagenzia, AnnoSociale, InfoUtente.FlagConnessioneRemotaTest, False, _GenericError)
        _Errori &= _GenericError
        _GenericError = ""
        cCheckSediScolasticheRemote._UpdateByIdAngenzia_SediScolastiche(InfoAzienda._DatiAziendali.Idagenzia, AnnoSociale, InfoUtente.FlagConnessioneRemotaTest, False, _GenericError)
        _Errori &= _GenericError
        _GenericError = ""
        cCheckSediScolasticheRemote._UpdateByIdAngenzia_Docenti(InfoAzienda._DatiAziendali.Idagenzia, AnnoSociale, InfoUtente.FlagConnessioneRemotaTest, False, _GenericError)
        _Errori &= _GenericError

        ' The interval is set to 5000 ms before the timer is re-enabled, so the next remote check
        ' fires about five seconds after this operation.
        TimercontrolliRemoti.Interval = 5000
        TimercontrolliRemoti.Enabled = True

        _StopWorker = False
        ' Any collected error is shown as a warning in place of the success message. The timer and
        ' the flag are already restored by this point.
        If _Errori <> "" Then
            CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "<b><color='red'>Attenzione</b></color>", _Errori, CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.attenzione)
            Exit Sub
        End If
        CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "OK", "OPERAZIONE INVIATA CON SUCCESSO...ATTENDERE QUALCHE ISTANTE", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.informazione)

    End Sub
    Private Sub Brn_Settaggi_RecuperaDati_Click(sender As Object, e As EventArgs) Handles Brn_Settaggi_RecuperaDati.Click

        ' Runs the same connection and backup steps as the backup command, and the data recovery
        ' is allowed only after that backup succeeds.
        _StopWorker = True
        TimercontrolliRemoti.Enabled = False
        Dim _Messaggio As String = String.Empty
        Dim _oBak As New BACKUP.Backup


        Dim _Server As String = CALRIRIA.ObtaFen.ModuloConnessioni.ServerInformation.NomeServer & "\" & CALRIRIA.ObtaFen.ModuloConnessioni.ServerInformation.NomeInstanza
        Dim _DatabaseName As String = CALRIRIA.ObtaFen.ModuloConnessioni.ServerInformation.NomeDB.Replace("xxxx", CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale)


        Dim _User As String = "sa"
        Dim _Password As String = "<DB_PASSWORD>"


        If _oBak.Connect(_Server, _DatabaseName, _User, _Password, _Messaggio) = False Then
            MessageBox.Show(_Messaggio, "Connessione", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _StopWorker = False
            TimercontrolliRemoti.Enabled = True
            Exit Sub
        End If

        Dim DirectoryDestBakup As String = ""

        Dim _DialoResult As DialogResult = FolderToSave.ShowDialog(Me)
        If _DialoResult <> DialogResult.OK Then
            DirectoryDestBakup = ModuloDirectory.BackupDirectory
        Else
            DirectoryDestBakup = FolderToSave.SelectedPath & "\"
        End If

        ' A failed backup restores the flag and the timer and then reaches the end of the method,
        ' so the recovery forms are never shown.
        If _oBak.EseguiBackup(DirectoryDestBakup, _Messaggio) = False Then
            MessageBox.Show(_Messaggio, "Backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
            _StopWorker = False
            TimercontrolliRemoti.Enabled = True
        Else
            MessageBox.Show("Procedura di Backup completata  con successo!!!", "Backup", MessageBoxButtons.OK, MessageBoxIcon.Information)


            '----------------------------------------------------------------------------------------
            Dim Frm As New Frm_Strumenti_SuperAdmin
            Frm.ShowDialog(Me)

            ' The admin form must report _ESITO as True for the recovery to go ahead. Any other
            ' result restores the worker state and returns.
            If Frm._ESITO = False Then
                _StopWorker = False
                TimercontrolliRemoti.Enabled = True
                Exit Sub
            End If

            '----------------------------------------------------------------------------------------


            Dim _Frm2 As New frm_Recupero_Dati
            ' The stop flag and the timer are restored after the recovery form closes.
            _Frm2.ShowDialog(Me)


            _StopWorker = False
            TimercontrolliRemoti.Enabled = True
        End If


    End Sub

#End Region

    Private Sub Brn_Assistenza_CalriRia_Click(sender As Object, e As EventArgs) Handles Brn_Assistenza_CalriRia.Click
        ' Every running process whose upper-cased name starts with the prefix is killed, and the
        ' code waits for each one to exit. Exceptions are swallowed, for example when a process
        ' has already ended or cannot be accessed, so the loop always finishes.
        Dim processList() As Process = Process.GetProcesses
        For Each proceso As Process In processList
            If proceso.ProcessName.ToUpper.StartsWith("TEAMV") Then
                Try
                    proceso.Kill()
                    proceso.WaitForExit()
                Catch exx As Exception
                End Try
            End If
        Next
        Dim O As New MyFile
        Try
            ' Assistenza_Calriria is opened through MyFile.ApriFile after the old instances have
            ' been stopped. A failure to open it is silently ignored.
            O.ApriFile(Assistenza_Calriria)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Brn_Assistenza_SE_Click(sender As Object, e As EventArgs) Handles Brn_Assistenza_SE.Click
        ' Same steps as the other assistance command, with a different process prefix and file.
        ' Running copies are closed before Assistenza_SE is opened.
        Dim processList() As Process = Process.GetProcesses
        For Each proceso As Process In processList
            If proceso.ProcessName.ToUpper.StartsWith("SUPREMO") Then
                Try
                    proceso.Kill()
                    proceso.WaitForExit()
                Catch exx As Exception
                End Try
            End If
        Next
        Dim O As New MyFile
        Try
            O.ApriFile(Assistenza_SE)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BI_DASHBOARD_Click(sender As Object, e As EventArgs) Handles BI_DASHBOARD.Click
        ' Each click toggles the dashboard's visibility. Its data is refreshed only when the panel
        ' is being shown, and DoEvents lets it repaint before the handler continues.
        PanelDashBoard.Visible = Not PanelDashBoard.Visible

        If PanelDashBoard.Visible Then
            AggiornaDash()
            System.Windows.Forms.Application.DoEvents()
        Else
        End If

        ' The panel is left expanded either way, so the next time it is shown it does not appear
        ' collapsed.
        If (Not PanelDashBoard.Expanded) Then
            PanelDashBoard.Expanded = True
        End If



    End Sub
    Private Sub Label_alarmAdozioni_Click(sender As Object, e As EventArgs) Handles Label_alarmAdozioni.Click
        ' The alert timer is stopped while the alert is handled. Its interval of 99999 ms, about
        ' 100 seconds, is kept when the timer is re-enabled at the end, unless something else
        ' changes it.
        TimerAdozioni.Enabled = False
        TimerAdozioni.Interval = 99999
        PAllamAdozioni.Visible = False
        Label_alarmAdozioni.Visible = False
        System.Windows.Forms.Application.DoEvents()
        ' When a books update is flagged, every update flag is set to True, which turns the books
        ' request into a full refresh of all adoption data.
        If CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri = True Then

            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProvince = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaComuni = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaTipoSprSpe = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSediScolastiche = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaScuole = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaEditori = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMaterie = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaDisciplineAie = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAdozioni = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProtocollo = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenziaAlnerel = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenzieProvince = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAlnerel = True
            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAgenzie = True
        End If

        Dim GestAlert As DevComponents.DotNetBar.Balloon
        ' The alert receives the agency id, each update flag in a fixed order and a final True, so
        ' the order of the flags must match the constructor of FrmProcessoAdozioni.
        GestAlert = New FrmProcessoAdozioni(InfoAzienda._DatiAziendali.Idagenzia.ToString,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProvince,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaComuni,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaTipoSprSpe,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSediScolastiche,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaScuole,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaEditori,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMaterie,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri,
                                             CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaDisciplineAie,
                                             CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAdozioni,
                                            CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProtocollo,
                                             CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenziaAlnerel,
                                             CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenzieProvince,
                                             CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAlnerel,
                                             CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAgenzie,
                                              True)
        ' Places the alert in the bottom-right corner of the working area of the screen holding
        ' this form. A 1920x1040 area with a 400x200 alert puts it at (1520, 840).
        Dim workingRectangle As Rectangle = Screen.GetWorkingArea(Me)
        GestAlert.Location = New Point(workingRectangle.Right - GestAlert.Width, workingRectangle.Bottom - GestAlert.Height)
        ' AutoClose is False, so the alert stays on screen until it is closed instead of
        ' disappearing after a timeout.
        GestAlert.AutoClose = False
        GestAlert.AutoCloseTimeOut = 1000
        GestAlert.AlertAnimation = DevComponents.DotNetBar.eAlertAnimation.BottomToTop
        GestAlert.AlertAnimationDuration = 500
        GestAlert.Show(False)
        TimerAdozioni.Enabled = True
    End Sub

#End Region

End Class
