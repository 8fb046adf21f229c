Option Compare Text

Imports DevExpress.XtraEditors.Controls
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.ObtaFen.ReadWriteUtility

Imports CALRIRIA.DATABASE.Mapping.DATI.CNF
Imports System.Net
Imports DevExpress.Utils
Imports DevExpress.Utils.Animation
Imports DevExpress.XtraEditors
Imports CALRIRIA.CARICAMENTODATI.CNF
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.UTILITY.CRIPTOGRAFIA
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL
Imports CALRIRIA.UTILITY.MAIL
Imports CALRIRIA.UTILITY.MESSAGE
Partial Public Class Frm_Splash
    Inherits DevExpress.XtraSplashScreen.SplashScreen

    ''' <summary>
    ''' Settings SmtpHost and SmtpPort (appSettings of the program's .config): the mail server that
    ''' InvioMail sends through.
    ''' </summary>
    Friend Shared SmtpHost As String = If(System.Configuration.ConfigurationManager.AppSettings("SmtpHost"), "smtp.posta.example")
    ''' <summary>
    ''' CInt raises an exception when the SmtpPort setting is not numeric, and since this is a
    ''' shared initializer that failure surfaces when the class is first used; a missing key falls
    ''' back to the literal port instead.
    ''' </summary>
    Friend Shared SmtpPort As Integer = CInt(If(System.Configuration.ConfigurationManager.AppSettings("SmtpPort"), "25"))

#Region "FUNZIONI PRIVATE"
    ''' <summary>
    ''' Sincroinzza le date delle tabelle dell'agenzia
    ''' Dalle tabelle G_ del sito
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SincronizzaTemplateGrigliaAmministratore(ByVal iDtgriglieRemoto As DataTable)

        ' Any exception in the loop or in the reload calls is caught below, so a failure part-way
        ' leaves earlier inserts and updates in place and skips the cache reload.
        Try
            ' An empty or missing remote table is treated as nothing to sync, and the local caches
            ' are not reloaded either.
            If iDtgriglieRemoto Is Nothing OrElse iDtgriglieRemoto.Rows.Count = 0 Then Exit Sub
            Dim cConfig As New CNF_TemplateGriglia()
            _GenericError = ""
            ' All local templates are read once before the loop; rows inserted during the loop are
            ' written to the database and are not added to Dt.
            Dim Dt As DataTable = cConfig._GetRecord(cConfig, _GenericError)
            'Verifica Se esiste lo schema Seottore sennò lo aggiunge
            For r As Integer = 0 To iDtgriglieRemoto.Rows.Count - 1
                ' A fresh view per remote row is filtered to the local template with the same
                ' TipoFlusso and SubTipoFlusso pair, the two columns used as the matching key.
                Dim dvTemp As DataView = Dt.AsDataView()
                dvTemp.RowFilter = ""
                ' Single quotes in the remote values are doubled so they stay literal inside the
                ' RowFilter expression, e.g. a flow type O'X becomes 'O''X'.
                dvTemp.RowFilter = " TipoFlusso='" & iDtgriglieRemoto.Rows(r).Item("TipoFlusso").ToString().Trim().Replace("'", "''") & "' ANd SubTipoFlusso='" & iDtgriglieRemoto.Rows(r).Item("SUBTIPOFLUSSO").ToString().Trim.Replace("'", "''") & "'"
                ' No local match means the remote template is new to this installation, so it is
                ' inserted with the remote id.
                If dvTemp Is Nothing OrElse dvTemp.Count = 0 Then
                    'Aggiunge il template
                    _GenericError = ""
                    Dim cTemplate As New CNF_TemplateGriglia()
                    Dim Dtitems As DataTable = Nothing
                    _GenericError = ""
                    ' _GetSchema fills Dtitems with an empty table shaped like the local template
                    ' table, so NewRow gets the right columns.
                    cTemplate._GetSchema(Dtitems, _GenericError)
                    Dim NuovaRow As DataRow = Dtitems.NewRow
                    ' The local id is taken from the remote IdTemplateGriglia, so a template keeps
                    ' the same id on both sides and the update branch can later load it by that
                    ' id.
                    NuovaRow.Item("id") = iDtgriglieRemoto.Rows(r).Item("IdTemplateGriglia").ToString()
                    NuovaRow.Item("TipoFLusso") = iDtgriglieRemoto.Rows(r).Item("TipoFLusso").ToString()
                    NuovaRow.Item("SUBTIPOFLUSSO") = iDtgriglieRemoto.Rows(r).Item("SUBTIPOFLUSSO").ToString()
                    NuovaRow.Item("PARAMETRIGRIGLIA") = iDtgriglieRemoto.Rows(r).Item("ParametriGriglia").ToString()
                    NuovaRow.Item("PARAMETRITEXTGRIGLIA") = iDtgriglieRemoto.Rows(r).Item("ParametriTextGriglia").ToString()
                    NuovaRow.Item("Versione") = iDtgriglieRemoto.Rows(r).Item("Versione").ToString()
                    Dtitems.Rows.Add(NuovaRow)
                    _GenericError = ""
                    ' Each missing template is inserted on its own call, one row per call, even
                    ' though the method name suggests a batch insert.
                    cTemplate._InsertMassivo(Dtitems, _GenericError)
                Else
                    'Confronta le versioni
                    If dvTemp(0).Item("Versione").ToString() <> iDtgriglieRemoto.Rows(r).Item("Versione").ToString() Then
                        'Aggiorna
                        _GenericError = ""
                        ' The existing local record is loaded by the id of the first matching view
                        ' row before its fields are changed.
                        Dim cTemplate As New CNF_TemplateGriglia(dvTemp(0).Item("id"), _GenericError)
                        cTemplate.ParametriGriglia = iDtgriglieRemoto.Rows(r).Item("ParametriGriglia").ToString()
                        cTemplate.ParametriTextGriglia = iDtgriglieRemoto.Rows(r).Item("ParametriTextGriglia").ToString()
                        ' Only the two parameter fields and the version are copied; the flow type
                        ' and subtype stay as stored, since they were the match key.
                        cTemplate.Versione = iDtgriglieRemoto.Rows(r).Item("Versione").ToString()

                        _GenericError = ""
                        cTemplate._Modifica(cTemplate, _GenericError)

                    End If
                End If
            Next

            ' After syncing, the per-user template cache for the connected login and the general
            ' template cache are reloaded so the updated rows take effect; Utente.UtenteConnesso
            ' must already be set when this runs.
            TemplateGriglia_Utenti.CaricaTemplateGriglia(Utente.UtenteConnesso.IdLogin)
            TemplateGriglia.CaricaTemplateGriglia()

        Catch ex As Exception
            ' The exception text is kept in _GenericError for callers and also shown to the user
            ' in an error box.
            _GenericError = ex.Message
            FLAYOUTMESSAGE.Mostra(Me, "ATTENZIONE", ex.Message, Messaggio.Tipo.Errore)
        End Try
    End Sub
    ''' <summary>
    ''' Invio MAil
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InvioMail(ByVal iTipo As String, ByVal iMailTo As String, ByVal iMessaggioErrore As String, ByVal iHost As String, ByVal iParametro As String)
        ' A fixed default recipient is used only when iMailTo is Nothing or empty.
        Dim ToMail As String = "segreteria@ente.example"

        If Not String.IsNullOrEmpty(iMailTo) Then
            ToMail = iMailTo
        End If
        ' A whitespace-only iMailTo replaces the default and then stops here: with "  " as input,
        ' ToMail is "  ", its trimmed length is 0, and no mail is sent.
        If ToMail.Trim.Length = 0 Then Exit Sub

        ' The SMTP settings combine the shared host and port read from configuration with a fixed
        ' sender and display name; the user name and password are read from appSettings on each
        ' call, with built-in fallbacks when the keys are absent.
        Dim SMTPConfig As New STRUTTURE.Mail.SMTPConfig
        With SMTPConfig
            .IndirizzoSDI = ToMail
            .SmtpHost = SmtpHost
            .SmtpMittentePredefinito = "assistenza@posta.example"
            .SmtpPassword = If(System.Configuration.ConfigurationManager.AppSettings("SmtpPassword"), "<SMTP_PASSWORD>")
            .SmtpPort = SmtpPort
            .DisplayName = "Assistenza Galtadex"
            .SmtpTimeOut = 0
            .SmtpUserName = If(System.Configuration.ConfigurationManager.AppSettings("SmtpUserName"), "assistenza@posta.example")
        End With

        'Invio email
        Dim Corpomessaggio As String = ""
        Dim Oggetto As String = ""
        Dim Mittente As String = ""
        ' Mittente stays empty and is passed as-is to the send call below.
        Dim mailservice As INVIO.InvioMail
        ' Under Option Compare Text the Select Case match ignores case, so "recuperopwd" selects
        ' the same branch; an unknown iTipo leaves subject and body empty, and only the signature
        ' is sent.
        Select Case iTipo
            Case "CAMBIOPWD"
                Oggetto = "G.I.Ad.A. : Password Cambiata "

                ' This body and the next one read InfoAzienda._DatiAziendali, so that object must
                ' be set before InvioMail is called with these types; cmdInviaRecuperoPassword
                ' makes sure of this before it calls.
                Corpomessaggio = "<p>Buongiorno <br/>" &
                                    "oggi (Orario Client Galtadex ) " & DateTime.Now.ToString("dd/MM/yyyy HH:mm") & "<br/>" &
                                    " L'agenzia  :" & InfoAzienda._DatiAziendali.RagSoc & "<br/>" &
                                    " Id Agenzia : " & InfoAzienda._DatiAziendali.Idagenzia & "<br/>" &
                                    " Host       : " & iHost & "<br/>" &
                                    " Ha Cambiato L'accesso a <b>G.I.Ad.A.</b>" &
                                    "</p>"
            Case "RECUPEROPWD"
                Oggetto = "G.I.Ad.A. : Richiesta Recupero Password"

                ' iHost is shown as the client host, and iParametro is written into the body as
                ' the password text.
                Corpomessaggio = "<p>Buongiorno <br/>" &
                                    "oggi (Orario Client Galtadex ) " & DateTime.Now.ToString("dd/MM/yyyy HH:mm") & "<br/>" &
                                    " L'agenzia  :" & InfoAzienda._DatiAziendali.RagSoc & "<br/>" &
                                    " Id Agenzia : " & InfoAzienda._DatiAziendali.Idagenzia & "<br/>" &
                                    " Host       : " & iHost & "<br/>" &
                                    " Ha Richiesto Il Recupero Password  per l'accesso a <b>G.I.Ad.A.</b><br/>" &
                                    " La Password è : " & iParametro & "<br/>" &
                                    " Se non è stato Lei a richiedere la Password Contatti la <b>Ufficio Assistenza</b> <br/>" &
                                    "</p>"
            Case "ERRORE"
                Oggetto = "Errore servizio VALVAFEN ACQUISIZIONE DITTA ESEMPIO CORPO A"

                ' Only the ERRORE type uses iMessaggioErrore; its text is concatenated into the
                ' HTML body without escaping.
                Corpomessaggio = "<p>Buongiorno <br/>" &
                                    "oggi (Orario Server) " & DateTime.Now.ToString("dd/MM/yyyy HH:mm") & " Il servizio <b>VALVAFEN ACQUISIZIONE DITTA ESEMPIO</b> è andato in errore: " &
                                    "</p>" &
                                     "<br/>" &
                                      "<p>" & "----------------DETTAGLIO ERRORE--------------------" & "<br/>" &
                                    iMessaggioErrore &
                                      "</p>"

        End Select
        'Firma del Messaggio
        Corpomessaggio = Corpomessaggio & "<br/> <h6 style='text-align: Left;'>E.D.E. - Ente di Esempio<br />" &
"sede legale: &nbsp; &nbsp; &nbsp;via Esempio, 1 - 00100 - Città - presidenza@ente.example<br />" &
"sede operativa: via Prova, 2 - 00200 - Città - segreteria@ente.example<br />" &
"Tel. 0000 000 000 - Fax 0000 000 001<br />" &
"Sito internet: www.ente.example - Posta Elettronica Certificata: pec@ente.example</h6>" &
                            " <h6 style='text-align: Left;'>Network Confidentiality Notice<br />" &
"Il presente messaggio, e ogni eventuale documento a questo allegato, potrebbe contenere informazioni da considerarsi strettamente riservate ad esclusivo utilizzo del destinatario in indirizzo, il quale &egrave; l'unico autorizzato ad usarlo, copiarlo e, sotto la propria responsabilit&agrave;, diffonderlo. Chiunque ricevesse questo messaggio per errore o comunque lo leggesse senza esserne legittimato &egrave; avvertito che trattenerlo, copiarlo, divulgarlo, distribuirlo a persone diverse dal destinatario &egrave; severamente proibito ed &egrave; pregato di darne notizia immediatamente al mittente oltre che cancellare il messaggio e i suoi eventuali allegati dal proprio sistema.<br />" &
"Le opinioni espresse nel messaggio sono quelle proprie del mittente, se non diversamente e specificatamente dichiarato dal mittente stesso.</h6> " &
                            "<h6 style='text-align: Left;'>This message, and any attached file transmitted with it, contains information that may be confidential or privileged for the sole use of the intended recipient who only may use, copy and, under his responsibility, further disseminate it. If you are not the intended recipient of this e-mail or read it without entitlement be advised that keeping, copying, disseminating or distributing this message to persons other than the intended recipient is strictly forbidden. You are to notify immediately to the sender and to delete this message and any file attached from your system.<br />" &
"Any views expressed in this message are those of the individual sender, except where the sender specifically states otherwise.<br />" &
 ChrW(&HF050) & " Rispetta l'ambiente: se non &egrave; necessario, non stampare questa mail.</h6> "

        ' InvioMail returns no result, so callers learn of failure only through an exception
        ' raised by the send.
        mailservice = New INVIO.InvioMail(SMTPConfig)
        ' The sender checked here is the fixed value set above, so whenever execution reaches this
        ' point the mail is sent with an empty first argument and an empty Mittente.
        If SMTPConfig.SmtpMittentePredefinito.Trim.Length > 0 Then
            mailservice.SEND_MailNotifica("", Oggetto, Corpomessaggio, Mittente)
        End If
    End Sub

#End Region
#Region "EVENTI"
    ''' <summary>
    ''' Accede all'applicazione e, se l'accesso riesce, cancella i file csv temporanei di importazione.
    ''' </summary>
    Private Sub cmdLogIN_Click(sender As Object, e As EventArgs) Handles cmdLogIN.Click
        ' The temporary CSV import files are deleted only after a successful login; the Enter key
        ' in the password box repeats this same sequence, so the two places must be kept in step.
        If ChiamaAccesso(True) Then

            ' The directory check uses "import\" and the listing uses "Import", which resolve to
            ' the same folder on a case-insensitive Windows file system.
            If IO.Directory.Exists(ModuloDirectory.PathFileTemp & "import\") Then
                Dim files As String() = System.IO.Directory.GetFiles(ModuloDirectory.PathFileTemp & "Import", "*.csv")

                If files IsNot Nothing AndAlso files.Length > 0 Then
                    For gg As Integer = 0 To files.Length - 1
                        ' Files are deleted one at a time with no handling, so a locked file
                        ' raises an exception that ends the loop and leaves the rest in place.
                        IO.File.Delete(files(gg))
                    Next
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Esce dall'applicazione passandosi dalla splash screen.
    ''' </summary>
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click, Cmd_Esci_InviaDati.Click

        Try
            ' Resetting the shared error text is wrapped so that any failure cannot block the
            ' exit.
            Errori._GenericError = ""
        Catch ex As Exception

        End Try

        Try
            'CHIUDE FINESTRA PRECEDENTE
            CALRIRIA.ObtaFen.GestoreForm.Forms.Finestra.ChiudiFormNonMDI("Frm_Splash")
            'CHIUDE FINESTRA PRECEDENTE
        Catch ex As Exception

        End Try

        ' Close and Dispose run before End, which stops the whole process at once; this handler
        ' serves both exit buttons.
        Me.Close()
        Me.Dispose()
        End

    End Sub
    Private Sub Link_recuperaPWD_Click(sender As Object, e As EventArgs) Handles Link_recuperaPWD.Click
        ' Opening the recovery page clears the login and password boxes so no credentials stay in
        ' view.
        Main_Frame.SelectedPage = Page_RecuperaPwd

        Text_EmailRecuperaPassword.Text = ""
        txt_Password.Text = ""
        txt_login.Text = ""

        Text_EmailRecuperaPassword.Focus()
    End Sub

    Private Sub Link_recuperaPWD_OpenLink(sender As Object, e As OpenLinkEventArgs) Handles Link_recuperaPWD.OpenLink

    End Sub

    Private Sub Switch_SyncroGaltadex_Toggled(sender As Object, e As EventArgs) Handles Switch_SyncroGaltadex.Toggled
        ' The switch text turns green when on and red when off, so the colour always shows the
        ' current state.
        If Switch_SyncroGaltadex.IsOn Then
            Switch_SyncroGaltadex.ForeColor = Color.DarkGreen
        Else
            Switch_SyncroGaltadex.ForeColor = Color.Red
        End If
    End Sub

    Private Sub Label_Assistenza_Click(sender As Object, e As EventArgs) Handles Label_Assistenza.Click, Label_Assistenza_pg2.Click
        'Se il processo supremo è su lo Chiude
        For Each Processo In Process.GetProcesses
            ' The match ignores case through ToUpper; each matching process is killed and waited
            ' on, and any failure, such as access denied or a process already gone, is ignored.
            If Processo.ProcessName.ToUpper.StartsWith("SUPREMO") Then
                Try
                    Processo.Kill()
                    Processo.WaitForExit()
                Catch ex As Exception
                End Try
            End If
        Next
        'Apre Assistenza Remot a. 
        Dim iFIleSup As New ReadWriteUtility.MyFile
        Try
            ' The remote assistance file is opened only after the earlier instances have been
            ' closed; if the open fails, nothing is shown to the user.
            iFIleSup.ApriFile(ModuloFile.Assistenza_SE)
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Text_AnnoSociale_KeyDown(sender As Object, e As KeyEventArgs) Handles Text_AnnoSociale.KeyDown
        Select Case e.KeyCode
            ' Enter and Tab move the focus along the login chain from the year box to the login
            ' box, then the password box, then the login button.
            Case Keys.Enter, Keys.Tab
                Me.txt_login.Focus()
        End Select
    End Sub
    Private Sub txt_login_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_login.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter

                txt_Password.Focus()


        End Select
    End Sub
    Private Sub txt_Password_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Password.KeyDown
        Select Case e.KeyCode
            ' Return in the password box logs in exactly as cmdLogIN_Click does, including the
            ' deletion of the CSV files afterwards.
            Case Keys.Return
                If ChiamaAccesso(True) Then

                    If IO.Directory.Exists(ModuloDirectory.PathFileTemp & "import\") Then
                        Dim files As String() = System.IO.Directory.GetFiles(ModuloDirectory.PathFileTemp & "Import", "*.csv")

                        If files IsNot Nothing AndAlso files.Length > 0 Then
                            For gg As Integer = 0 To files.Length - 1
                                IO.File.Delete(files(gg))
                            Next
                        End If
                    End If

                End If
            Case Keys.Tab
                Me.cmdLogIN.Focus()

        End Select
    End Sub
    Private Sub txt_Password_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles txt_Password.PreviewKeyDown
        Select Case e.KeyCode
            ' Tab is normally consumed as a navigation key before KeyDown fires, so it is also
            ' handled here in the preview to be sure the focus reaches the login button.
            Case Keys.Tab
                Me.cmdLogIN.Focus()


        End Select
    End Sub
    Private Sub txt_Nuova_Password_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Nuova_Password.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter
                txt_Conferma_password.Focus()


        End Select
    End Sub
    Private Sub txt_Nuova_Password_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txt_Nuova_Password.ButtonClick
        Dim button As EditorButton = e.Button
        Dim Errore As String = ""

        ' Only buttons with a Tag are handled; a button without a Tag does nothing.
        If button.Tag Is Nothing Then Exit Sub

        Select Case button.Tag.ToString
            Case "PWD"
                ' The eye button flips masking: if the box is shown in clear it becomes masked
                ' with '*', otherwise the mask character is cleared and the text is shown.
                If Not txt_Nuova_Password.Properties.UseSystemPasswordChar Then
                    txt_Nuova_Password.Properties.PasswordChar = "*"
                    txt_Nuova_Password.Properties.UseSystemPasswordChar = True
                Else
                    txt_Nuova_Password.Properties.PasswordChar = Nothing
                    txt_Nuova_Password.Properties.UseSystemPasswordChar = False
                End If
            Case "DEL"

        End Select
    End Sub
    Private Sub txt_Conferma_password_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_Conferma_password.KeyDown
        Select Case e.KeyCode
            ' The change form focus order is new password, confirmation, recovery email, email
            ' confirmation, and Tab from the last box cycles back to the new password.
            Case Keys.Tab, Keys.Enter
                txt_EmailRecupero_Cambia.Focus()


        End Select
    End Sub
    Private Sub txt_Conferma_password_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txt_Conferma_password.ButtonClick
        Dim button As EditorButton = e.Button
        Dim Errore As String = ""
        If button.Tag Is Nothing Then Exit Sub
        Select Case button.Tag.ToString
            Case "PWD"
                ' Same masking toggle as the new password box, applied to the confirmation box.
                If Not txt_Conferma_password.Properties.UseSystemPasswordChar Then
                    txt_Conferma_password.Properties.PasswordChar = "*"
                    txt_Conferma_password.Properties.UseSystemPasswordChar = True
                Else
                    txt_Conferma_password.Properties.PasswordChar = Nothing
                    txt_Conferma_password.Properties.UseSystemPasswordChar = False
                End If
            Case "DEL"

        End Select
    End Sub
    Private Sub txt_EmailRecupero_Cambia_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_EmailRecupero_Cambia.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab, Keys.Enter

                txt_EmailRecupero_Conferma.Focus()


        End Select
    End Sub
    Private Sub txt_EmailRecupero_Conferma_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_EmailRecupero_Conferma.KeyDown
        Select Case e.KeyCode
            Case Keys.Tab

                txt_Nuova_Password.Focus()

            ' Enter in the last box sends the change just as Cmd_InviaCambiaPassword does; on
            ' failure the message shown is whatever _GenericError holds after the call.
            Case Keys.Enter
                _GenericError = ""
                If InviaDatiCambioLogin(_GenericError) Then
                    FLAYOUTMESSAGE.Mostra(Me, "INVIO DATI", "Invio Dati Effettuato Con successo", Messaggio.Tipo.Informazione)
                    Me.label_TitoloLogin.Visible = True
                    Me.GrNomeUtente.Visible = True
                    Me.grPassword.Visible = True
                    Me.cmdLogIN.Visible = True
                    Me.cmdEsci.Visible = True
                    ' DoEvents lets the login controls made visible above repaint before the page
                    ' switch.
                    System.Windows.Forms.Application.DoEvents()
                    Main_Frame.SelectedPage = Page_Accesso
                    txt_login.Text = ""
                    txt_Password.Text = ""
                    txt_login.Focus()
                Else
                    FLAYOUTMESSAGE.Mostra(Me, "ATTENZIONE", _GenericError, Messaggio.Tipo.Errore)
                End If
        End Select
    End Sub
    Private Sub Cmd_InviaCambiaPassword_Click(sender As Object, e As EventArgs) Handles Cmd_InviaCambiaPassword.Click

        ' The error text is cleared first, so an old message cannot be shown when
        ' InviaDatiCambioLogin fails without setting one.
        _GenericError = ""
        If InviaDatiCambioLogin(_GenericError) Then
            FLAYOUTMESSAGE.Mostra(Me, "INVIO DATI", "Invio Dati Effettuato Con successo", Messaggio.Tipo.Informazione)
            Me.label_TitoloLogin.Visible = True
            Me.GrNomeUtente.Visible = True
            Me.grPassword.Visible = True
            Me.cmdLogIN.Visible = True
            Me.cmdEsci.Visible = True
            System.Windows.Forms.Application.DoEvents()
            Main_Frame.SelectedPage = Page_Accesso
            txt_login.Text = ""
            txt_Password.Text = ""
            txt_login.Focus()
        Else
            FLAYOUTMESSAGE.Mostra(Me, "ATTENZIONE", _GenericError, Messaggio.Tipo.Errore)
        End If

    End Sub
    Private Sub cmd_EsciRecuperoPassword_Click(sender As Object, e As EventArgs) Handles cmd_EsciRecuperoPassword.Click
        ' Leaving recovery restores the login controls and page but keeps the typed login text,
        ' unlike the paths after a successful change.
        Me.label_TitoloLogin.Visible = True
        Me.GrNomeUtente.Visible = True
        Me.grPassword.Visible = True
        Me.cmdLogIN.Visible = True
        Me.cmdEsci.Visible = True
        System.Windows.Forms.Application.DoEvents()
        Main_Frame.SelectedPage = Page_Accesso
        txt_login.Focus()
    End Sub


    Private Sub cmdInviaRecuperoPassword_Click(sender As Object, e As EventArgs) Handles cmdInviaRecuperoPassword.Click

        ' The address checks are loose: the text must be non-empty and contain a dot and an at
        ' sign, in that order of checks, so "name@host" fails at the dot check.
        If String.IsNullOrEmpty(Text_EmailRecuperaPassword.Text) Then

            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Necessario inserire un indirizzo Email", Messaggio.Tipo.Warning)
            Text_EmailRecuperaPassword.Text = ""
            Text_EmailRecuperaPassword.Focus()
            Exit Sub
        End If
        If Text_EmailRecuperaPassword.Text.Contains(".") = False Then

            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Indirizzo Email non valido", Messaggio.Tipo.Warning)
            Text_EmailRecuperaPassword.Text = ""
            Text_EmailRecuperaPassword.Focus()
            Exit Sub
        End If
        If Text_EmailRecuperaPassword.Text.Contains("@") = False Then

            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Indirizzo Email non valido", Messaggio.Tipo.Warning)
            Text_EmailRecuperaPassword.Text = ""
            Text_EmailRecuperaPassword.Focus()
            Exit Sub
        End If
        ' The shared cLoginRemoto is replaced by a fresh record used only as a filter on email and
        ' agency id.
        cLoginRemoto = New TBL_ANAGRAFICA_SUBAGENTE()
        cLoginRemoto.Email = Text_EmailRecuperaPassword.Text
        ' If company data is not loaded yet, the connection string is set up and the data is
        ' loaded for the year typed in Text_AnnoSociale; the agency id below and the mail body
        ' both depend on it.
        If InfoAzienda._DatiAziendali Is Nothing Then
            StringaConnessione.InizializzaStringaConnessione(True)
            InfoAzienda._DatiAziendali = New DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(Text_AnnoSociale.Text.ToString)

        End If
        cLoginRemoto.Idagenzia = InfoAzienda._DatiAziendali.Idagenzia
        _GenericError = ""
        ' The lookup runs against the global year connection; any error text returned stops the
        ' recovery before the row count is checked.
        Dim Dt As DataTable = cLoginRemoto._GetRecord(cLoginRemoto, XmlConfig.ConnectionString.AnnoSocialeGlobale, False, _GenericError)
        If Not String.IsNullOrEmpty(_GenericError) Then
            FLAYOUTMESSAGE.Mostra(Me, "ATTENZIONE", _GenericError, Messaggio.Tipo.Errore)
            Exit Sub
        End If
        If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Non esiste nessuna utennza registrata all'indirizzo mail fornito", Messaggio.Tipo.Warning)
            Text_EmailRecuperaPassword.Text = ""
            Text_EmailRecuperaPassword.Focus()
            Exit Sub
        End If
        ' Despite its name, hostIp holds the local machine name returned by Dns.GetHostName.
        Dim hostIp As String = Dns.GetHostName

        ' The mail goes to the typed address with the Password column of the first matching row;
        ' _GenericError is empty here because of the check above, and the RECUPEROPWD body does
        ' not use it.
        InvioMail("RECUPEROPWD", Text_EmailRecuperaPassword.Text, _GenericError, hostIp, Dt.Rows(0).Item("Password"))
        ' The confirmation appears whenever InvioMail returns without throwing, since it reports
        ' no delivery status.
        FLAYOUTMESSAGE.Mostra(Me, "Recupero Password", "Le è stata inviata una mail con la sua Attuale Password. Se l'email non dovesse arrivare in pochi minuti controllare nello Spam o Ripetere l'operazione", Messaggio.Tipo.Informazione)
        Me.label_TitoloLogin.Visible = True
        Me.GrNomeUtente.Visible = True
        Me.grPassword.Visible = True
        Me.cmdLogIN.Visible = True
        Me.cmdEsci.Visible = True
        System.Windows.Forms.Application.DoEvents()
        ' The recovery page is left for the login page, with the login controls made visible again
        ' first.
        Main_Frame.SelectedPage = Page_Accesso

    End Sub


#End Region


End Class
