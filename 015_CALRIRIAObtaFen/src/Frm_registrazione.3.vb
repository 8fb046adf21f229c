' Handles an agency's licence registration on this form: loading the agency's province rows into
' the grid, locking the fields, and saving everything back. The save path starts in
' EffettuaSalvataggioGlobale. It replaces the agency's province rows on the server, can send a new
' licence code through InviaLicenzeSblocchi, and writes the local licence row through
' InserisciLicenzaLocale. It can also rebuild the school/sub-agent zone table and push the form's
' contact fields through AggiornaAnagraficaRemota. The steps share state held outside these
' methods: DtDAtiAgenziaCaricata, _CodiceComunicato, cAgenzieAlnerel, InfoAzienda._DatiAziendali
' and the Errori._GenericError text that every data call writes into.
Option Compare Text
Imports System.Data
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraSplashScreen.SplashScreenManager
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.ObtaFen.MyToken

Partial Public Class Frm_registrazione
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Puts the form in view-only mode by making every contact field read-only and hiding its side
    ''' button. TXTNOTE only becomes read-only, since no button is touched for it. The grid and its
    ''' add, delete, delete-all and reload commands are locked as well, so neither the agency nor
    ''' its rows can be changed afterwards.
    ''' </summary>
    Private Sub MettiDatiFormInLettura()
        txtTel1.ReadOnly = True
        txtTel1.ButtonCustom.Visible = False

        txtTel2.ReadOnly = True
        txtTel2.ButtonCustom.Visible = False

        TxtFax.ReadOnly = True
        TxtFax.ButtonCustom.Visible = False

        TxtIndirizzo.ReadOnly = True
        TxtIndirizzo.ButtonCustom.Visible = False

        TxtComune.ReadOnly = True
        TxtComune.ButtonCustom.Visible = False

        TxtCap.ReadOnly = True
        TxtCap.ButtonCustom.Visible = False

        txtProv.ReadOnly = True
        txtProv.ButtonCustom.Visible = False

        txtEmail.ReadOnly = True
        txtEmail.ButtonCustom.Visible = False

        TxtSito.ReadOnly = True
        TxtSito.ButtonCustom.Visible = False

        TXTNOTE.ReadOnly = True

        TxtEmailPec.ReadOnly = True
        TxtEmailPec.ButtonCustom.Visible = False

        TxtSDI.ReadOnly = True
        TxtSDI.ButtonCustom.Visible = False

        txtCodAgenzia.ReadOnly = True
        SLE_Agenzia.ReadOnly = True
        cmdDelRiga.Enabled = False
        CmdDelTuttaTabella.Enabled = False
        cmdAddRiga.Enabled = False
        CmdReload.Enabled = False
        dgvEditori.ReadOnly = True

    End Sub
    Private Sub AdattaForm()
        Dim wz_schermo As Size
        Dim wP As Point
        Dim wR As Rectangle


    End Sub
    ''' <summary>
    ''' Places and shows the agency search panel over the form. Only the AnagraficaAgenzie case sets
    ''' a position and size: the panel is aligned with the province-search label, spans the form
    ''' width minus 10 and its height minus 40, and its filter is cleared. For any other value the
    ''' point and size keep their default zero values.
    ''' </summary>
    Private Sub ApriRicercaSoggetti(iTipoRicerca As Global.CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione)
        Dim wp = New Point

        Dim wD = New Size

        Select Case iTipoRicerca
            Case Global.CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.AnagraficaEditori
            Case CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.AnagraficaAgenzie
                URicerche_AGENZIA.SetInterfaccia(DtsociAlnerel) = iTipoRicerca
                wp.X = Label_RicercaProvincia.Location.X
                wp.Y = 0
                wD.Width = Me.Width - 10
                wD.Height = Me.Height - 40
                URicerche_AGENZIA.SetFiltroricerca("")
        End Select

        URicerche_AGENZIA.Location = wp
        URicerche_AGENZIA.Size = wD
        Application.DoEvents()
        URicerche_AGENZIA.Visible = True
        ' The caret is moved to the end of any existing search text before focusing, so typing
        ' appends rather than replaces.
        URicerche_AGENZIA.txtRicerca.SelectionStart = URicerche_AGENZIA.txtRicerca.TextLength
        URicerche_AGENZIA.txtRicerca.Focus()
    End Sub
    ''' <summary>
    ''' Reloads the selected agency's province and school rows and shows them in the grid. These
    ''' rows are kept in DtDAtiAgenziaCaricata, which EffettuaSalvataggioGlobale later copies for
    ''' the server insert. CInt throws if the agency code box is empty or not numeric.
    ''' </summary>
    Private Sub CaricaDatiAgenziaSelezionata()


        DtDAtiAgenziaCaricata = cAgenziaProvincia._GetRecordTipoScuolaCompleto(CInt(txtCodAgenzia.Text), XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        dgvEditori.FillWithData(DtDAtiAgenziaCaricata, True)
        ' The row count is taken from the grid after filling, so 12 loaded rows give the caption
        ' "DATI AGENZIA (12 RECORD)".
        Label_DatiAgenzia.Text = "DATI AGENZIA ({{reccount}} RECORD)".Replace("{{reccount}}", dgvEditori.Rows.Count)
    End Sub

    ''' <summary>
    ''' Builds the local licence row in InfoAzienda._DatiAziendali from the form and replaces the
    ''' stored row for the current social year: it deletes the row for that year, then inserts it.
    ''' The result of the insert is returned.
    ''' </summary>
    Private Function InserisciLicenzaLocale() As Boolean
        ' A negative Idagenzia means no local licence has been loaded yet, so tax code, package,
        ' user number and VAT number are taken from the previous year's data and the second
        ' company-name line is blanked. Otherwise the current values are kept and only the company
        ' name is refreshed from the agency box.
        If InfoAzienda._DatiAziendali.Idagenzia < 0 Then
            With InfoAzienda._DatiAziendali
                .CodFiscale = DatiAziendaliAnnoPrecendente.CodFiscale
                .GestioneAgenti = DatiAziendaliAnnoPrecendente.GestioneAgenti
                .NumUtente = DatiAziendaliAnnoPrecendente.NumUtente
                .Pacchetto = DatiAziendaliAnnoPrecendente.Pacchetto
                .Part_iva = DatiAziendaliAnnoPrecendente.Part_iva.Trim
                .RagSoc = SLE_Agenzia.Text
                .RagSoc1 = ""

            End With

        Else
            With InfoAzienda._DatiAziendali
                .CodFiscale = InfoAzienda._DatiAziendali.CodFiscale
                .GestioneAgenti = InfoAzienda._DatiAziendali.GestioneAgenti
                .NumUtente = InfoAzienda._DatiAziendali.NumUtente
                .Pacchetto = InfoAzienda._DatiAziendali.Pacchetto
                .Part_iva = InfoAzienda._DatiAziendali.Part_iva.Trim
                .RagSoc = SLE_Agenzia.Text
            End With

        End If
        Errori._GenericError = ""
        InfoAzienda._DatiAziendali.AccessiNoConnesso = 0
        InfoAzienda._DatiAziendali.AnnoSociale = XmlConfig.ConnectionString.AnnoSocialeGlobale

        InfoAzienda._DatiAziendali.Cap = TxtCap.Text
        InfoAzienda._DatiAziendali.Citta = TxtComune.Text
        InfoAzienda._DatiAziendali.ContImport = 0
        InfoAzienda._DatiAziendali.ContImportTrend = 0
        InfoAzienda._DatiAziendali.CodiceKey = ""
        InfoAzienda._DatiAziendali.Email = txtEmail.Text
        ' The agency code is stored both as the agency id and as the user number, overriding the
        ' user number chosen above.
        InfoAzienda._DatiAziendali.Idagenzia = CInt(txtCodAgenzia.Text)
        InfoAzienda._DatiAziendali.NumUtente = CInt(txtCodAgenzia.Text)
        InfoAzienda._DatiAziendali.Indirizzo = TxtIndirizzo.Text
        InfoAzienda._DatiAziendali.Provincia = txtProv.Text.Trim
        InfoAzienda._DatiAziendali.Sito = TxtSito.Text
        InfoAzienda._DatiAziendali.TelFax = TxtFax.Text
        InfoAzienda._DatiAziendali.TelUff1 = txtTel1.Text
        InfoAzienda._DatiAziendali.TelUff2 = txtTel2.Text
        InfoAzienda._DatiAziendali.EmailPec = TxtEmailPec.Text
        InfoAzienda._DatiAziendali.CodiceSdi = TxtSDI.Text.Trim

        ' _CodiceComunicato is the licence code that EffettuaSalvataggioGlobale may have just
        ' generated and sent, so this method must run after that step.
        InfoAzienda._DatiAziendali.CodiceComunicato = _CodiceComunicato

        If CK_GestioneAgenti.Checked = False Then
            InfoAzienda._DatiAziendali.GestioneAgenti = 0
        Else
            InfoAzienda._DatiAziendali.GestioneAgenti = 1
        End If
        ' The access type is read from the Tag of whichever access checkbox is ticked, so both
        ' checkboxes need a Tag set or ToString will fail on Nothing.
        If ck_Accesso_CON_LOGIN.Checked = True Then
            InfoAzienda._DatiAziendali.TipoAccesso = ck_Accesso_CON_LOGIN.Tag.ToString
        Else
            InfoAzienda._DatiAziendali.TipoAccesso = Ck_Accesso_SEnzalogin.Tag.ToString
        End If
        InfoAzienda._DatiAziendali._CancellaRigaPerAnno(XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)

        Dim wRisultato = InfoAzienda._DatiAziendali._inserisciriga(InfoAzienda._DatiAziendali, Errori._GenericError)
        ' The access-type update is attempted only after a successful insert, and any exception
        ' from it is swallowed, so it never changes the returned result.
        If wRisultato = True Then
            Try
                InfoAzienda._DatiAziendali._ModificaTipoAccesso(InfoAzienda._DatiAziendali.TipoAccesso, CInt(InfoAzienda._DatiAziendali.AnnoSociale), Errori._GenericError)
            Catch ex As Exception
            End Try
        End If

        Return wRisultato
    End Function

    ''' <summary>
    ''' Fills the cLicenzeSblocchi record with the given licence code, this machine's host name, the
    ''' agency code, the notes and package "A", and inserts it on the server. On failure it shows
    ''' the error text and returns False. The record's year is the global social year, while the
    ''' insert is addressed with the calendar year.
    ''' </summary>
    Private Function InviaLicenzeSblocchi(ByVal iToken As String) As Boolean

        cLicenzeSblocchi.Anno = XmlConfig.ConnectionString.AnnoSocialeGlobale
        cLicenzeSblocchi.CodiceComunicato = iToken
        cLicenzeSblocchi.CodiceKey = ""
        cLicenzeSblocchi.ConfigurazionePC1 = Label_hostname.Text
        cLicenzeSblocchi.ConfigurazionePC2 = ""
        cLicenzeSblocchi.ConfigurazionePC3 = ""

        cLicenzeSblocchi.DataFat = Nothing
        cLicenzeSblocchi.DataLicenza = Now
        cLicenzeSblocchi.IdAnagrafica = CInt(txtCodAgenzia.Text)
        cLicenzeSblocchi.IdDistributore = 0
        cLicenzeSblocchi.ImpFat = 0
        cLicenzeSblocchi.Importo = 0
        cLicenzeSblocchi.Notes = TXTNOTE.Text
        cLicenzeSblocchi.NumFat = ""
        cLicenzeSblocchi.Pacchetto = "A"

        cLicenzeSblocchi.Rete = False


        Errori._GenericError = ""
        Dim wRis = cLicenzeSblocchi._inserisci(cLicenzeSblocchi, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        If wRis = False Then
            MessageBox.Show(Errori._GenericError)
            Return False
        End If
        Return True


    End Function
    ''' <summary>
    ''' Pushes the form's contact fields to the remote agency registry. It first loads the agency's
    ''' current record for the calendar year, then overwrites only address, CAP, phones, fax,
    ''' e-mails, site, notes and SDI code, leaving fields such as VAT number and comune id as
    ''' loaded. sErrore is set only when the update fails.
    ''' </summary>
    Private Function AggiornaAnagraficaRemota(ByRef sErrore As String) As Boolean
        cAgenzieAlnerel = New AgenzieAlnerel(CInt(txtCodAgenzia.Text), Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        cAgenzieAlnerel.Indirizzo = TxtIndirizzo.Text
        cAgenzieAlnerel.Cap = TxtCap.Text
        cAgenzieAlnerel.Telefono = txtTel1.Text
        cAgenzieAlnerel.Telefono2 = txtTel2.Text
        cAgenzieAlnerel.Fax = TxtFax.Text
        cAgenzieAlnerel.Email = txtEmail.Text
        cAgenzieAlnerel.Sito = TxtSito.Text
        cAgenzieAlnerel.Note = TXTNOTE.Text
        cAgenzieAlnerel.EmailPec = TxtEmailPec.Text
        cAgenzieAlnerel.CodiceSDI = TxtSDI.Text
        Errori._GenericError = ""
        Dim wRisultatoAgg As Boolean
        Try
            wRisultatoAgg = cAgenzieAlnerel._UpdateRow(cAgenzieAlnerel, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        Catch ex As Exception

            ' An exception is folded into the error text, with the exception's details placed
            ' before any message the update call had already written.
            Errori._GenericError = ex.ToString & vbCr + vbLf & Errori._GenericError
            wRisultatoAgg = False
        End Try
        If wRisultatoAgg = False Then sErrore = Errori._GenericError
        Return wRisultatoAgg
    End Function
    ''' <summary>
    ''' Works the other way from AggiornaAnagraficaRemota: it loads the agency's remote record into
    ''' the form's contact fields. It also resolves the comune and province names from their ids,
    ''' shows the VAT number in the licence title and stores it in the local licence data. It then
    ''' writes the record back with _UpdateRow.
    ''' </summary>
    Private Function AggiornaAnagraficaMaschera() As Boolean

        cAgenzieAlnerel = New AgenzieAlnerel(CInt(txtCodAgenzia.Text), Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        TxtIndirizzo.Text = cAgenzieAlnerel.Indirizzo
        TxtCap.Text = cAgenzieAlnerel.Cap
        txtTel1.Text = cAgenzieAlnerel.Telefono
        txtTel2.Text = cAgenzieAlnerel.Telefono2
        TxtFax.Text = cAgenzieAlnerel.Fax
        txtEmail.Text = cAgenzieAlnerel.Email
        TxtSito.Text = cAgenzieAlnerel.Sito
        TXTNOTE.Text = cAgenzieAlnerel.Note
        TxtEmailPec.Text = cAgenzieAlnerel.EmailPec
        TxtSDI.Text = cAgenzieAlnerel.CodiceSDI

        TxtCodComune.Text = cAgenzieAlnerel.IdComune
        Try
            If TxtCodComune.Text.Trim.Length > 0 Then
                ' The comuni table is loaded on first use only. The name is filled in only when
                ' the id filter matches exactly one row; a non-numeric id makes the filter throw,
                ' and the comune box is then cleared.
                If InfoDataTable.DATI.Comuni._DTComuni Is Nothing Then
                    CARICAMENTODATI.Comuni.CaricaComuni()
                End If
                InfoDataTable.DATI.Comuni._DwComuni.RowFilter = "idComune=" & TxtCodComune.Text
                If InfoDataTable.DATI.Comuni._DwComuni.Count = 1 Then
                    TxtComune.Text = InfoDataTable.DATI.Comuni._DwComuni(0)("Comune").ToString
                End If
            End If
        Catch ex As Exception
            TxtComune.Text = ""
        End Try
        Try
            ' An id of zero or less leaves the province box untouched. The lookup follows the same
            ' load-once, exactly-one-match and clear-on-exception rules as the comune lookup.
            If cAgenzieAlnerel.IdProvincia > 0 Then
                If InfoDataTable.DATI.Province._DtProvince Is Nothing Then
                    CARICAMENTODATI.Province.CaricaProvince()
                End If
                InfoDataTable.DATI.Province._DwProvince.RowFilter = "IdProvincia=" & CStr(cAgenzieAlnerel.IdProvincia)
                If InfoDataTable.DATI.Province._DwProvince.Count = 1 Then
                    txtProv.Text = InfoDataTable.DATI.Province._DwProvince(0)("Provincia").ToString
                End If
            End If
        Catch ex As Exception
            txtProv.Text = ""
        End Try
        Errori._GenericError = ""

        lblTitoloDatiLicenza.Text = "DATI LICENZA : <b>" & SLE_Agenzia.Text & "</b>" & " - P.IVA :<b>" & cAgenzieAlnerel.Piva & "</b>"
        InfoAzienda._DatiAziendali.Part_iva = cAgenzieAlnerel.Piva
        Dim wRisultato = cAgenzieAlnerel._UpdateRow(cAgenzieAlnerel, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        Return wRisultato
    End Function
    ''' <summary>
    ''' Save preconditions: an agency code must be present and the grid must hold at least one row.
    ''' Either failure informs the user and returns False; a missing agency also moves focus back to
    ''' the agency box.
    ''' </summary>
    Private Function controlloSalvataggio() As Boolean
        If txtCodAgenzia.Text.Trim.Length = 0 Then
            CalririaMessageBox.ShowInformazione("ATTENZIONE", "NON E' POSSIBILE EFFETTUARE IL SALVATAGGIO SE NON SI E' SELEZIONATA ALCUNA AGENZIA")
            SLE_Agenzia.Focus()
            Return False
        End If
        If dgvEditori.Rows.Count = 0 Then
            CalririaMessageBox.ShowInformazione("ATTENZIONE", "NON RISULTANO ESSERCI DATI DA SALVARE. GRIGLIA VUOTA")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs the whole save in order, refreshing the wait dialog's text before each step and
    ''' reopening it if it is not visible. It returns False only when sending a new licence code
    ''' fails; otherwise it ends with a success message and True. inviaDatiServerRemoto decides
    ''' whether the licence code and the remote registry steps run.
    ''' </summary>
    Private Function EffettuaSalvataggioGlobale(inviaDatiServerRemoto) As Boolean
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()

        WaitManager.SetWaitFormDescription(" .. Salvataggio in Corso .. ")
        Errori._GenericError = ""
        Dim DatiControllo As DataTable
        ' The existing licence record is read before anything is written, so the later remote
        ' registry update depends on how the server looked when the save started.
        DatiControllo = cLicenzeSblocchi._GerRecord(Now.Year, XmlConfig.ConnectionString.AnnoSocialeGlobale, CInt(txtCodAgenzia.Text), InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)

        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        WaitManager.SetWaitFormDescription("...PARCHEGGIO VECCHI DATI IN CORSO ...")
        ' The agency's previous province rows on the server are deleted here, and the rows from
        ' the grid's source table are bulk-inserted further down.
        cAgenziaProvincia.DeleteByIdAgenzia(CInt(txtCodAgenzia.Text), Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)


        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        WaitManager.SetWaitFormDescription("...INIZIO SELEZIONE NUOVI DATI IN CORSO ...")

        Dim dtInsert As DataTable
        dtInsert = DtDAtiAgenziaCaricata.Copy
        Dim ArrayColonneDaRimettere() As String
        Dim case_contacolonna As Integer = 0

        ' Every column whose upper-cased caption is not one of the six listed key and flag columns
        ' is queued for removal. For columns IdAgenzia, IdProvincia, Provincia, CodEd and
        ' ScuoleSU, only "PROVINCIA" is queued, and the four others are sent.
        For _colonna = 0 To dtInsert.Columns.Count - 1
            Dim inserisci As Boolean = True
            Dim wnumeColonne As String = dtInsert.Columns(_colonna).Caption.ToString.ToUpper.Trim

            Select Case wnumeColonne
                Case "IDAGENZIA", "IDPROVINCIA", "SCUOLESU", "SCUOLEMM", "SCUOLEEE", "CODED"
                    inserisci = False
                Case Else
                    inserisci = True
                    case_contacolonna += 1
                    Array.Resize(ArrayColonneDaRimettere, case_contacolonna)
                    ArrayColonneDaRimettere(case_contacolonna - 1) = wnumeColonne

            End Select

        Next
        For _index = 0 To ArrayColonneDaRimettere.Length - 1
            ' Columns are removed in a second loop because removing them inside the index loop
            ' above would shift the column positions being read.
            dtInsert.Columns.Remove(ArrayColonneDaRimettere(_index))
        Next

        Errori._GenericError = ""
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        WaitManager.SetWaitFormDescription("..INVIO DATI AGENZIA AL SERVER ...")
        cAgenziaProvincia._InsertMassivo(dtInsert, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        WaitManager.SetWaitFormDescription("..INIZIO SCRITTURA LICENZA LOCALE ...")
        If inviaDatiServerRemoto = True Then
            ' A new code is generated only when none is stored yet, so a later save reuses the
            ' code already sent.
            If _CodiceComunicato.Trim.Length = 0 Then
                Dim wToken As String = ""

                Dim wEsci As Boolean
                wEsci = False
                If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
                WaitManager.SetWaitFormDescription("...GENERAZIONE CODICE LICENZA ...")
                ' Random 12-character codes are drawn until _CheckCodiceComunicato returns False
                ' for the current year. The loop has no retry limit.
                While wEsci = False
                    wToken = GenerazioneToken.RandomString(12)
                    If Not cLicenzeSblocchi._CheckCodiceComunicato(Now.Year, wToken, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError) Then wEsci = True

                End While


                If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
                WaitManager.SetWaitFormDescription("...INVIO CODICE LICENZA ...")
                If Not InviaLicenzeSblocchi(wToken) Then
                    MessageBox.Show("Al momento sembrano esserci problemi di connessione con il Server remoto. Riprovare piu tardi", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
                    Return False
                End If
                ' The code is kept only after a successful send, so InserisciLicenzaLocale below
                ' stores a code that the server already holds.
                _CodiceComunicato = wToken

            End If

        End If
        ' wRigenera is set when the agents checkbox differs from the stored GestioneAgenti flag.
        ' It must be computed before InserisciLicenzaLocale, which overwrites that flag from the
        ' checkbox.
        Dim wRigenera As Boolean = False
        If CK_GestioneAgenti.Checked = False Then
            If InfoAzienda._DatiAziendali.GestioneAgenti = 1 Then
                wRigenera = True
            End If
        Else
            If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
                wRigenera = True
            End If
        End If
        InserisciLicenzaLocale()

        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        WaitManager.SetWaitFormDescription("...AGGIORNAMENTO DATI ANAGRAFICI SERVER  ...")
        If wRigenera Then
            Dim wTblZONA As New TBL_ZonaAgenti
            Dim dtElencoAgenti As DataTable
            dtElencoAgenti = wTblZONA._GetElencoCodMeccanografici_E_SubAgente(Errori._GenericError)
            Dim dtInsertZona As New DataTable("DtInsert")
            wTblZONA._GetSchema(dtInsertZona, Errori._GenericError)


            ' When agent management is being switched on, one zone row is built for each agent
            ' school and each matching agency-province row. The match uses the school's province
            ' and, for types MM, EE or SU, the corresponding Scuole flag. The zone table is
            ' emptied and refilled only when at least one row was built.
            If CK_GestioneAgenti.Checked Then
                'TIPOLOGIA DI ACCESSO PER SCUOLA
                Dim wScuola As New TBL_MappaScuola
                For wIndexAgente = 0 To dtElencoAgenti.Rows.Count - 1
                    Dim wCodmeccanografico = dtElencoAgenti.Rows(wIndexAgente).Item("codmeccanografico")
                    Errori._GenericError = ""

                    Dim dtInfo As DataTable = wScuola._GetProvinciaeTipoScuolaByCodice(wCodmeccanografico, Errori._GenericError)
                    If dtInfo.Rows.Count > 0 Then
                        Dim dwProv As DataView
                        dwProv = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView
                        dwProv.RowFilter = ""
                        Dim wFiltro = "IdProvincia=" & dtInfo.Rows(0).Item("IdProvincia")
                        If dtInfo.Rows(0).Item("TipoScuola").ToString.Trim = "MM" Then wFiltro &= " AND ScuoleMM=1"
                        If dtInfo.Rows(0).Item("TipoScuola").ToString.Trim = "EE" Then wFiltro &= " AND ScuoleEE=1"
                        If dtInfo.Rows(0).Item("TipoScuola").ToString.Trim = "SU" Then wFiltro &= " AND ScuoleSU=1"
                        dwProv.RowFilter = wFiltro
                        For _indexAgenzia = 0 To dwProv.Count - 1
                            Dim _dr = dtInsertZona.NewRow
                            _dr("codmeccanografico") = wCodmeccanografico
                            _dr("IdSubAgente") = dtElencoAgenti.Rows(wIndexAgente).Item("IdSubAgente")
                            _dr("CodEditore") = dwProv.Item(_indexAgenzia).Item("CodEd")
                            dtInsertZona.Rows.Add(_dr)
                        Next
                    End If
                Next
                If dtInsertZona.Rows.Count > 0 Then
                    wTblZONA._Truncate(Errori._GenericError)
                    wTblZONA._InsertMassivo(dtInsertZona, Errori._GenericError)
                End If
            Else
                ' When agent management is being switched off and zone rows exist, the user must
                ' confirm. The zone table is then emptied, and the rows read beforehand are copied
                ' into the emptied temporary table.
                Dim dtDirezioniDidattiche = wTblZONA._GetRecord(wTblZONA, False, "", Errori._GenericError)
                If Not dtDirezioniDidattiche Is Nothing Then
                    If dtDirezioniDidattiche.Rows.Count > 0 Then
                        Dim _result = CalririaMessageBox.ShowDomanda("Attenzione", "Attenzione quest'operazione azzera gli abbinamenti <b>SCUOLA - SUBAGENTE</b><br/>" &
                                                                  "Sei Sicuro di voler continuare?")
                        If _result = DialogResult.Yes Then
                            wTblZONA._Truncate(Errori._GenericError)
                            Dim wTblZonaTemp As New TBL_ZonaAgenti_temp
                            wTblZonaTemp._Truncate(Errori._GenericError)
                            wTblZonaTemp._InsertMassivo(dtDirezioniDidattiche, Errori._GenericError)

                        End If
                    End If

                End If
            End If
        End If

        Dim sErrore As String = ""

        ' The remote registry is updated only when the licence record read at the start existed as
        ' exactly one row. A failure here only shows its message and does not change the returned
        ' result.
        If inviaDatiServerRemoto = True Then
            If Not DatiControllo Is Nothing Then
                If DatiControllo.Rows.Count = 1 Then
                    Dim wIsRegistrato As Boolean
                    wIsRegistrato = AggiornaAnagraficaRemota(sErrore)
                    If wIsRegistrato = False Then
                        MessageBox.Show(sErrore)
                    End If
                End If
            End If
        End If

        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
        CalririaMessageBox.ShowInformazione("Operazione Terminata Con Successo", "Operazione Di Generazione Licenza Terminata con successo")

        Return True

    End Function


End Class
