Option Compare Text

Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.DATABASE.Mapping.OVH
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.COSTANTI.TipiDati.Autcompletamento.GaltadexServer
Imports CALRIRIA.COSTANTI.TipiDati.Autcompletamento


''' <summary>
''' A Windows form that creates or edits one sub-agent record. The constructor argument picks the
''' mode: a positive id means edit, anything else means insert. When the form is shown it loads
''' autocomplete sources for surname, name and town, and in edit mode it fills the controls from the
''' stored record. CmdSalva_Click supplies a default login and password, validates with
''' VerificaDati, then calls Modifica or Inserisci, each of which builds a record object from the
''' controls. The chosen town and province ids are kept in two fields set by CaricaDati and
''' Text_Comune_Validated and read when saving, and _Esito reports whether a save succeeded.
''' </summary>
Public Class Frm_Anagrafica_SubAgente_Add
    ''' <summary>
    ''' Public result flag: it becomes True only after CmdSalva_Click completes a save, and it is
    ''' set False when the form is closed through cmdEsci.
    ''' </summary>
    Public _Esito As Boolean = False
    ''' <summary>
    ''' Record object being worked on. CaricaDati, the duplicate-login check in VerificaDati,
    ''' Inserisci and Modifica each replace it with a new instance, so no state carries over between
    ''' those steps through this field.
    ''' </summary>
    Dim _cSubAgente As TBL.TBL_ANAGRAFICA_SUBAGENTE
    ''' <summary>
    ''' Id counter used only by Inserisci to assign the id of a new sub-agent.
    ''' </summary>
    Dim _cProgressivi As CNF.CNF_Progressivi
    ''' <summary>
    ''' Stays -1 with the parameterless constructor. A positive value switches the constructor,
    ''' Shown and CmdSalva_Click to edit mode.
    ''' </summary>
    Dim _idSubagente As Integer = -1

    ''' <summary>
    ''' Both ids are -1 when no town has been matched, and they are written unchanged into IdComune
    ''' and IdProvincia on save.
    ''' </summary>
    Dim _idComuneSelezionato As Integer = -1
    Dim _idProvinciaSelezionato As Integer = -1

    ''' <summary>
    ''' Set True by Text_Comune_Validated while it writes the province and postcode boxes, so any
    ''' Validated event raised meanwhile returns at once.
    ''' </summary>
    Dim _inLoading As Boolean = False

    Dim DescrizioneTipoOperazione As String = ""


    ''' <summary>
    ''' View over the province list, built in CaricaDAtiAutoCompletamentoComuni during Shown.
    ''' Text_Comune_Validated filters it, so that handler relies on Shown having run first.
    ''' </summary>
    Dim DwProvince As DataView

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()


    End Sub
    ''' <summary>
    ''' A positive id means edit: the login box becomes read-only and its clear button is hidden, so
    ''' the login of an existing record cannot be changed here. The same title is shown in the
    ''' window caption and in the header label.
    ''' </summary>
    Public Sub New(ByVal iidSubAgente As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        _idSubagente = iidSubAgente
        Dim Titolo As String = ""
        If _idSubagente > 0 Then
            Titolo = "M O D I F I C A"
            DescrizioneTipoOperazione = "modifica"

            txt_User.ButtonCustom.Visible = False
            txt_User.ReadOnly = True

        Else
            Titolo = "I N S E R I M E N T O"
            DescrizioneTipoOperazione = "inserimento"
        End If

        Me.Text = Titolo & " - S U B   A G E N T E"
        Label_Titolo.Text = Me.Text

    End Sub
    ''' <summary>
    ''' Loading runs after the form is visible, under a wait form that is opened only if one is not
    ''' already showing. In insert mode the historicized checkbox is disabled, because Inserisci
    ''' always saves new records as not deleted.
    ''' </summary>
    Private Sub Frm_Anagrafica_SubAgente_Add_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Not WaitManager.IsSplashFormVisible Then Me.WaitManager.ShowWaitForm()

        WaitManager.SetWaitFormDescription("Caricamento Dati in corso")
        CaricaDatiAutocompletamentoSubAgenti()
        CaricaDAtiAutoCompletamentoComuni()

        _inLoading = False
        If _idSubagente > 0 Then
            CaricaDati()

        Else
            Me.CK_UTENTE_STORICIZZATO.Enabled = False

        End If
        If WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
        Me.Txt_cognome.Focus()
    End Sub
    ''' <summary>
    ''' Surname and name boxes both draw their suggestions from the shared sub-agent table.
    ''' </summary>
    Private Sub CaricaDatiAutocompletamentoSubAgenti()
        ObtaFen.Autcompletamemto.SubAgenti.GetAutcompletamentoCognome(STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti, Txt_cognome)
        ObtaFen.Autcompletamemto.SubAgenti.GetAutcompletamentoNome(STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti, txt_Nome)

    End Sub

    Private Sub CaricaDAtiAutoCompletamentoComuni()

        ' CARICAMENTO AUTOCOMPLETAMENTO DEI COMUNI 
        ObtaFen.Autcompletamemto.Comuni.GetAutcompletamento(Text_Comune, COSTANTI.TipiDati.Autcompletamento.ObtaFen.Comuni.Tipo.Denominazione)

        ' The province table is loaded only when it is missing or empty. AsDataView creates a
        ' separate view, so filters set on DwProvince do not affect other views of the table.
        If STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing OrElse STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0 Then
            CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
        End If

        DwProvince = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.AsDataView()

    End Sub

    ''' <summary>
    ''' Reloads the record by id; load errors go into Errori._GenericError and are not shown here.
    ''' </summary>
    Private Sub CaricaDati()

        _cSubAgente = New DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE(_idSubagente, Errori._GenericError)

        Txt_cognome.Text = _cSubAgente.Cognome
        txt_Nome.Text = _cSubAgente.Nome

        TxtTelefono1.Text = _cSubAgente.Telefono
        TxtTelefono2.Text = _cSubAgente.Cellulare
        dDatanascita.Value = _cSubAgente.DataNasc
        Text_iNDIRIZZO.Text = _cSubAgente.Indirizzo

        Text_Cap.Text = _cSubAgente.Cap

        Text_Email.Text = _cSubAgente.Email

        txt_User.Text = _cSubAgente.Login
        txt_Password.Text = _cSubAgente.Password
        txt_CodFis.Text = _cSubAgente.CodFis
        txt_ParitaIva.Text = _cSubAgente.PIva

        If _cSubAgente.IdComune > 0 Then

            ' The shared town view is filtered by id, for example " idComune=5" for IdComune 5.
            ' The town name and both ids are filled only on exactly one match; otherwise the town
            ' stays blank and the ids stay -1.
            STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = ""


            STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = " idComune=" & _cSubAgente.IdComune

            If STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.Count = 1 Then
                Text_Comune.Text = STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni(0)("COmune")
                _idComuneSelezionato = STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni(0)("idcomune")
                _idProvinciaSelezionato = STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni(0)("idProvincia")

                Text_Comune.Focus()
            End If

        End If


        ' Password expiry is on when the flag equals 1. The stored expiry date is loaded only in
        ' that case, and the picker stays disabled otherwise.
        If _cSubAgente.AttivaScadenzaPwd = 1 Then
            cK_ATTIVA_SCADENZA_PASSWORD.Checked = True
            cK_ATTIVA_SCADENZA_PASSWORD.TextColor = Drawing.Color.DarkGreen
            Me.ddataScadenzaPwd.Enabled = True
            ddataScadenzaPwd.Value = _cSubAgente.DataScadenzaPwd
        Else
            cK_ATTIVA_SCADENZA_PASSWORD.Checked = False
            cK_ATTIVA_SCADENZA_PASSWORD.TextColor = Drawing.Color.Red
            Me.ddataScadenzaPwd.Enabled = False
        End If

        If _cSubAgente.isDeleted Then
            CK_UTENTE_STORICIZZATO.Checked = True
            CK_UTENTE_STORICIZZATO.TextColor = Drawing.Color.Red
        Else
            CK_UTENTE_STORICIZZATO.Checked = False
            CK_UTENTE_STORICIZZATO.TextColor = Drawing.Color.DarkGreen
        End If

        ' A year of 2001 or earlier counts as never set, so a default date with year 1 shows
        ' "----". The <b> tags are markup for the label.
        If _cSubAgente.DataLogOut.Year > 2001 Then
            Label_DataLogout.Text = "Ultima Data Log-Out: <b>" & _cSubAgente.DataLogOut & "</b>"
        Else

            Label_DataLogout.Text = "Ultima Data Log-Out: ----"
        End If
        If _cSubAgente.DataLogin.Year > 2001 Then
            Label_DataLogin.Text = "Ultima Data Log-In: <b>" & _cSubAgente.DataLogin & "</b>"
        Else
            Label_DataLogin.Text = "Ultima Data Log-In: ----"
        End If
        If _cSubAgente.isLoggato Then
            Label_UtenteLoggato.Text = "Utente Loggato :<b>SI</b>"
        Else
            Label_UtenteLoggato.Text = "Utente Loggato :<b>NO</b>"
        End If
        ' Records saved by Inserisci get type 1, so this lock on the historicized flag and the
        ' login applies only to records stored with type 0.
        If _cSubAgente.TipoSubAgente = 0 Then
            Me.CK_UTENTE_STORICIZZATO.Enabled = False
            Me.txt_User.Enabled = False
        End If

        ' With no stored card number (zero or negative) and a non-empty tax code, the number is
        ' fetched from the service for display only and is not written back to the record here. A
        ' returned "0" is shown as "---".
        If _cSubAgente.NumTessera = 0 OrElse _cSubAgente.NumTessera < 0 Then

            If _cSubAgente.CodFis.Trim.Length > 0 AndAlso (_cSubAgente.NumTessera = 0 OrElse _cSubAgente.NumTessera < 0) Then

                WaitManager.SetWaitFormDescription("Caricamento Dati  in Corso  Reperimento Num Tessera")
                Dim SocioService As New SocioAlnerel
                Errori._GenericError = ""
                Me.lbl_NUMTESSERA.Text = SocioService._getNumeroTessera(_cSubAgente.CodFis, XmlConfig.ConnectionString.AnnoSocialeGlobale, False, Errori._GenericError)

                If lbl_NUMTESSERA.Text = "0" Then
                    lbl_NUMTESSERA.Text = "---"
                End If

            Else
                Me.lbl_NUMTESSERA.Text = "---"
            End If

        Else
            Me.lbl_NUMTESSERA.Text = _cSubAgente.NumTessera
        End If


        ' Clearing the filter leaves the shared town view showing every row for its other users.
        STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = ""
    End Sub
    ''' <summary>
    ''' Checks do not stop at the first failure: each one appends an HTML paragraph to iErrore, and
    ''' the function returns False if any check failed. For example, an empty surname and an empty
    ''' password produce two &lt;p&gt; entries.
    ''' </summary>
    Private Function VerificaDati(ByRef iErrore As String) As Boolean

        VerificaDati = True
        If Txt_cognome.Text.Trim.Length = 0 Then
            iErrore = iErrore + "<p>Cognome Obbligatorio</p>"
            VerificaDati = False

        End If
        If txt_Nome.Text.Trim.Length = 0 Then
            iErrore = iErrore + "<p>Nome Obbligatorio</p>"
            VerificaDati = False

        End If


        If txt_Password.Text.Trim.Length = 0 Then
            iErrore = iErrore + "<p>Password Obbligatorio</p>"
            VerificaDati = False

        End If

        If txt_User.Text.Trim.Length = 0 Then
            iErrore = iErrore + "<p>Nome Utente Obbligatorio</p>"
            VerificaDati = False

        End If

        ' Login uniqueness is checked only for new records and only when the required fields
        ' passed. A blank record with just Login set serves as the query template for _GetRecord,
        ' and any row returned means the login is already taken.
        If VerificaDati AndAlso _idSubagente < 0 Then
            Dim DtUserVerifica As DataTable
            _cSubAgente = New TBL.TBL_ANAGRAFICA_SUBAGENTE()
            _cSubAgente.Login = txt_User.Text

            DtUserVerifica = _cSubAgente._GetRecord(_cSubAgente, "", True, Errori._GenericError)

            If Not DtUserVerifica.Rows Is Nothing AndAlso DtUserVerifica.Rows.Count > 0 Then
                iErrore = iErrore + "<p>Il Nome Utente esiste già</p>"
                VerificaDati = False
            End If

        End If

        ' An enabled expiry whose date has a year before 2000 counts as an expiry with no date.
        If Me.cK_ATTIVA_SCADENZA_PASSWORD.Checked Then
            If Me.ddataScadenzaPwd.Value.Year < 2000 Then
                'data scadenza non valorizzata
                iErrore = iErrore + "<p>Si è abilitata la scadenza Password senza indicare una Data scadenza</p>"
                VerificaDati = False

            End If

        End If


    End Function
    ''' <summary>
    ''' When the stored counter is 0, it is first seeded with the table's highest id. The counter is
    ''' then reloaded, because the first instance still holds the old value. Example: counter 0 and
    ''' max id 12 give a counter of 12, the new id 13, and a stored counter raised afterwards.
    ''' </summary>
    Private Function Inserisci() As Boolean
        Inserisci = False
        _cProgressivi = New CNF.CNF_Progressivi("ANAGRAFICASUBAGENTE", Errori._GenericError)
        _cSubAgente = New TBL.TBL_ANAGRAFICA_SUBAGENTE()

        ' Carichiamo il progressivo massimo inserito
        Dim MaxId As Integer

        ' ++++ CONTROLLA PROGRESSIVO OR NULL 
        'controlliamo se il progressivo della ditta specifica è valido per la creazione dellid
        If _cProgressivi.UltimoProgressivo = 0 Then
            MaxId = _cSubAgente._getMaxId(Errori._GenericError)
            _cProgressivi._ModificaProgressivo("ANAGRAFICASUBAGENTE", MaxId, Errori._GenericError)
        End If
        '-------------------------------


        Errori._GenericError = ""
        _cSubAgente = New TBL.TBL_ANAGRAFICA_SUBAGENTE()
        _cProgressivi = New CNF.CNF_Progressivi("ANAGRAFICASUBAGENTE", Errori._GenericError)
        ' Aumentiamo il Progressivo della tabella relativa
        _cSubAgente.Id = _cProgressivi.UltimoProgressivo + 1
        _cProgressivi._AumentaProgressivo("ANAGRAFICASUBAGENTE", Errori._GenericError)


        _cSubAgente.Cognome = Txt_cognome.Text


        _cSubAgente.Nome = txt_Nome.Text

        _cSubAgente.Telefono = TxtTelefono1.Text
        _cSubAgente.Cellulare = TxtTelefono2.Text
        _cSubAgente.DataNasc = dDatanascita.Value
        _cSubAgente.Indirizzo = Text_iNDIRIZZO.Text
        _cSubAgente.Cap = Text_Cap.Text
        _cSubAgente.Email = Text_Email.Text

        _cSubAgente.Login = txt_User.Text
        _cSubAgente.Password = txt_Password.Text

        _cSubAgente.CodFis = txt_CodFis.Text
        _cSubAgente.PIva = txt_ParitaIva.Text

        _cSubAgente.IdComune = _idComuneSelezionato
        _cSubAgente.IdProvincia = _idProvinciaSelezionato

        If cK_ATTIVA_SCADENZA_PASSWORD.Checked Then
            _cSubAgente.AttivaScadenzaPwd = 1
            _cSubAgente.DataScadenzaPwd = ddataScadenzaPwd.Value
        Else
            _cSubAgente.AttivaScadenzaPwd = 0

        End If

        ' New records are always saved active and with type 1; the historicized checkbox is not
        ' read here.
        _cSubAgente.isDeleted = False
        _cSubAgente.TipoSubAgente = 1
        ' On a fresh record the card number is unset, so any non-empty tax code triggers a lookup
        ' for the global membership year.
        If _cSubAgente.CodFis.Trim.Length > 0 AndAlso (_cSubAgente.NumTessera = 0 OrElse _cSubAgente.NumTessera < 0) Then

            WaitManager.SetWaitFormDescription("Salvataggio in Corso (Inserimento) Reperimento Num Tessera")

            Dim SocioService As New SocioAlnerel
            Errori._GenericError = ""
            _cSubAgente.NumTessera = SocioService._getNumeroTessera(_cSubAgente.CodFis, XmlConfig.ConnectionString.AnnoSocialeGlobale, False, Errori._GenericError)


        End If

        ' The result comes from _inserisci. On failure CmdSalva_Click shows the text left in
        ' Errori._GenericError.
        Return _cSubAgente._inserisci(_cSubAgente, Errori._GenericError)

    End Function
    ''' <summary>
    ''' The stored record is reloaded first, so fields this form does not edit (card number, type,
    ''' login dates) keep their saved values before the controls overwrite the rest.
    ''' </summary>
    Private Function Modifica() As Boolean
        Modifica = False

        Errori._GenericError = ""
        _cSubAgente = New TBL.TBL_ANAGRAFICA_SUBAGENTE(_idSubagente, Errori._GenericError)


        _cSubAgente.Cognome = Txt_cognome.Text
        _cSubAgente.Nome = txt_Nome.Text

        _cSubAgente.Telefono = TxtTelefono1.Text
        _cSubAgente.Cellulare = TxtTelefono2.Text
        _cSubAgente.DataNasc = dDatanascita.Value
        _cSubAgente.Indirizzo = Text_iNDIRIZZO.Text
        _cSubAgente.Cap = Text_Cap.Text
        _cSubAgente.Email = Text_Email.Text

        _cSubAgente.Login = txt_User.Text
        _cSubAgente.Password = txt_Password.Text

        _cSubAgente.CodFis = txt_CodFis.Text
        _cSubAgente.PIva = txt_ParitaIva.Text

        _cSubAgente.IdComune = _idComuneSelezionato
        _cSubAgente.IdProvincia = _idProvinciaSelezionato
        If cK_ATTIVA_SCADENZA_PASSWORD.Checked Then
            _cSubAgente.AttivaScadenzaPwd = 1
            _cSubAgente.DataScadenzaPwd = ddataScadenzaPwd.Value
        Else
            _cSubAgente.AttivaScadenzaPwd = 0

        End If

        If CK_UTENTE_STORICIZZATO.Checked Then
            _cSubAgente.isDeleted = True


        Else
            _cSubAgente.isDeleted = False

        End If

        ' The service is queried only when the stored card number is zero or negative, so a number
        ' already saved is kept.
        If _cSubAgente.CodFis.Trim.Length > 0 AndAlso (_cSubAgente.NumTessera = 0 OrElse _cSubAgente.NumTessera < 0) Then

            WaitManager.SetWaitFormDescription("Salvataggio in Corso (Modifica) Reperimento Num Tessera")
            Dim SocioService As New SocioAlnerel

            Errori._GenericError = ""
            _cSubAgente.NumTessera = SocioService._getNumeroTessera(_cSubAgente.CodFis, XmlConfig.ConnectionString.AnnoSocialeGlobale, False, Errori._GenericError)


        End If

        Return _cSubAgente._Modifica(_cSubAgente, Errori._GenericError)
    End Function

    ''' <summary>
    ''' Finds the typed town by exact name, doubling quotes for the filter syntax (D'Aria becomes
    ''' D''Aria), and the first match wins. Province and postcode are filled only when their boxes
    ''' are empty, so values the user typed are kept. Empty text clears both ids, and no match sets
    ''' both to -1.
    ''' </summary>
    Private Sub Text_Comune_Validated(sender As Object, e As EventArgs) Handles Text_Comune.Validated
        If _inLoading Then
            Exit Sub
        End If
        If Text_Comune.Text.Trim.Length = 0 Then
            _idProvinciaSelezionato = -1
            _idComuneSelezionato = -1
            Exit Sub
        End If
        STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = ""

        STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = " Comune ='" & Text_Comune.Text.Trim.Replace("'", "''") & "'"
        _inLoading = True
        If STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.Count > 0 Then

            _idComuneSelezionato = STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni(0)("IDComune")
            DwProvince.RowFilter = ""
            ' The province id comes from the town row. If that province is not in the list, the
            ' province id becomes -1 while the town id stays set.
            DwProvince.RowFilter = "idProvincia=" & STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni(0)("IdProvincia")

            If DwProvince.Count > 0 Then
                If Text_Provincia.Text.Trim.Length = 0 Then
                    Text_Provincia.Text = DwProvince(0)("Provincia")
                End If

                _idProvinciaSelezionato = STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni(0)("IdProvincia")
            Else
                _idProvinciaSelezionato = -1
            End If
            If Me.Text_Cap.Text.Trim.Length = 0 Then
                Text_Cap.Text = STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni(0)("CAP")

            End If
        Else
            _idProvinciaSelezionato = -1
            _idComuneSelezionato = -1


        End If
        ' Filter is reset so the shared town view is left unfiltered for its other users.
        STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.RowFilter = ""
        _inLoading = False

    End Sub

    ''' <summary>
    ''' Red marks a historicized user; only the colour changes here, and Modifica reads the checked
    ''' state when saving.
    ''' </summary>
    Private Sub CK_UTENTE_STORICIZZATO_CheckedChanged(sender As Object, e As EventArgs) Handles CK_UTENTE_STORICIZZATO.CheckedChanged

        If CK_UTENTE_STORICIZZATO.Checked Then
            CK_UTENTE_STORICIZZATO.TextColor = Drawing.Color.Red
        Else
            CK_UTENTE_STORICIZZATO.TextColor = Drawing.Color.Green
        End If

    End Sub

    ''' <summary>
    ''' The expiry date picker is editable only while expiry is enabled; Inserisci and Modifica
    ''' ignore the date when the box is unchecked.
    ''' </summary>
    Private Sub cK_ATTIVA_SCADENZA_PASSWORD_CheckedChanged(sender As Object, e As EventArgs) Handles cK_ATTIVA_SCADENZA_PASSWORD.CheckedChanged
        If cK_ATTIVA_SCADENZA_PASSWORD.Checked Then
            Me.ddataScadenzaPwd.Enabled = True
            cK_ATTIVA_SCADENZA_PASSWORD.TextColor = Drawing.Color.Green


        Else
            Me.ddataScadenzaPwd.Enabled = False
            cK_ATTIVA_SCADENZA_PASSWORD.TextColor = Drawing.Color.Red


        End If
    End Sub

    ''' <summary>
    ''' Before validation an empty password takes the name and an empty login takes the surname, so
    ''' those two checks fail only when the source field is empty too. DoEvents lets the wait form
    ''' repaint. Validation errors appear as HTML in CalririaMessageBox, and save errors appear as
    ''' Errori._GenericError. Only success sets _Esito, then closes and disposes the form.
    ''' </summary>
    Private Sub CmdSalva_Click(sender As Object, e As EventArgs) Handles CmdSalva.Click
        Dim Errore As String = ""
        If Not WaitManager.IsSplashFormVisible Then Me.WaitManager.ShowWaitForm()


        WaitManager.SetWaitFormDescription("Salvataggio in Corso")

        If String.IsNullOrEmpty(txt_Password.Text) Then
            txt_Password.Text = txt_Nome.Text
        End If
        If String.IsNullOrEmpty(txt_User.Text) Then
            txt_User.Text = Txt_cognome.Text
        End If
        Application.DoEvents()
        If Not VerificaDati(Errore) Then
            If WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()


            CalririaMessageBox.ShowAllarme("Attenzione", Errore)
            Exit Sub
        End If

        If _idSubagente > 0 Then

            'Modifica

            WaitManager.SetWaitFormDescription("Salvataggio in Corso (Modifica)")
            If Not Modifica() Then
                If WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()

                MessageBox.Show(Errori._GenericError)
                Exit Sub

            End If
        Else
            WaitManager.SetWaitFormDescription("Salvataggio in Corso (Inserimento)")

            If Not Inserisci() Then


                If WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()

                MessageBox.Show(Errori._GenericError)
                Exit Sub

            End If
        End If
        If WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()

        CalririaMessageBox.ShowInformazione("OK", "Operazione conclusa con successo")
        _Esito = True
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        _Esito = False
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Clear button of the login box, hidden in edit mode by the constructor.
    ''' </summary>
    Private Sub txt_User_ButtonCustomClick(sender As Object, e As EventArgs) Handles txt_User.ButtonCustomClick
        txt_User.Text = ""
    End Sub

    Private Sub txt_Password_ButtonCustomClick(sender As Object, e As EventArgs) Handles txt_Password.ButtonCustomClick
        txt_Password.Text = ""
    End Sub

    ''' <summary>
    ''' In insert mode an empty login copies the surname. The surname AMMINISTRATORE, in any letter
    ''' case, is rejected: the surname and login are cleared and focus returns to the surname box.
    ''' </summary>
    Private Sub Txt_cognome_Leave(sender As Object, e As EventArgs) Handles Txt_cognome.Leave
        If _idSubagente < 0 Then
            If String.IsNullOrEmpty(txt_User.Text) Then
                txt_User.Text = Txt_cognome.Text
            End If
        End If

        If Txt_cognome.Text.Trim.ToUpper = "AMMINISTRATORE" Then
            CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "Attenzione", " Non è possibile inserire come Cognome la parola Chiave <b>AMMINISTRATORE</b>", COSTANTI.Interfacce.Messaggio.Tipo.Informazione)
            Txt_cognome.Text = ""
            txt_User.Text = ""
            Txt_cognome.Focus()

        End If

    End Sub

    Private Sub txt_User_Leave(sender As Object, e As EventArgs) Handles txt_User.Leave

        ' This is only a warning: the login text is left as typed.
        If Me.txt_User.Text.Trim.ToUpper = "ADMIN" Then

            CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "Attenzione", " Non è possibile inserire come Nome Utente  la parola Chiave ADMIN", COSTANTI.Interfacce.Messaggio.Tipo.Informazione)

        End If
    End Sub

    ''' <summary>
    ''' In insert mode an empty password copies the name, matching the default applied again in
    ''' CmdSalva_Click.
    ''' </summary>
    Private Sub txt_Nome_Leave(sender As Object, e As EventArgs) Handles txt_Nome.Leave
        If _idSubagente < 0 Then
            If String.IsNullOrEmpty(txt_Password.Text) Then
                txt_Password.Text = txt_Nome.Text
            End If
        End If

    End Sub


End Class
