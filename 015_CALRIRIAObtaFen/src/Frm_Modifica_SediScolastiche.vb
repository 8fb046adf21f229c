' Edits one school site record chosen by code, and shows an empty insert form when no code is
' given. The constructor loads the local record for the global social year and sets the two flags
' _xAlnerel and _xUsoInterno from the record's member field. Shown loads the municipality and
' province caches, then fills the controls from the record. On Save from the toolbar, the controls
' are copied back and saved locally; when _xAlnerel is set, the same values are also sent to the
' remote record. Option Compare Text makes string comparisons here case-insensitive, including the
' member-to-agency match.
Option Compare Text
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.ET_Database4
Imports<xmlns:ns=" CODICE AREA PCS">
Imports CALRIRIA.DATABASE.Mapping.ET_Database4.Helper
Imports CALRIRIA.DATABASE.Mapping.OVH
Imports CALRIRIA.STRUTTURE.XmlConfig
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.UTILITY
Imports CALRIRIA.COSTANTI
Imports System.Windows.Forms

Public Class Frm_Modifica_SediScolastiche

    ''' <summary>
    ''' An empty or blank code means insert mode; any other value means edit mode. The constructor,
    ''' Shown and the toolbar handler each branch on its trimmed length.
    ''' </summary>
    Private _CodSede As String = ""
    ''' <summary>
    ''' Starts as a blank record. The constructor replaces it with the loaded one only in edit mode.
    ''' </summary>
    Private _cSediScolastiche As CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche = New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche
    ''' <summary>
    ''' Filled and sent only in Modifica's remote branch.
    ''' </summary>
    Private _cSediScolasticheremote As CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.SediScolastiche = New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.SediScolastiche

    ''' <summary>
    ''' The defaults (False, True) are also what every path except an agency match leaves in place.
    ''' </summary>
    Private _xAlnerel As Boolean = False
    Private _xUsoInterno As Boolean = True

    ''' <summary>
    ''' The caller reads this after the form closes. It is True only after a successful save, and
    ''' Exit sets it to False.
    ''' </summary>
    Public _Esito As Boolean = False

    Public Sub New(ByVal iCodSede As String)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        _CodSede = iCodSede

        Me.BringToFront()

        Select Case _CodSede.Trim.Length
            Case Is <> 0
                Me.Labelinfo.Text = "MODIFICA SEDE SCOLASTICA : " & _CodSede
                ' The load reports problems through Errori._GenericError rather than a return
                ' value, and the constructor goes on to read xSocio regardless.
                _cSediScolastiche = New DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche(_CodSede, XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)
                ' A blank member field keeps the default flags and leaves before the agency
                ' comparison. The label text has already been set above.
                Select Case _cSediScolastiche.xSocio.Trim.Length
                    Case Is <> 0
                    Case Else
                        _xAlnerel = False
                        _xUsoInterno = True
                        Exit Sub
                End Select

                ' Both sides are trimmed first. With Option Compare Text, " 123 " matches an
                ' agency id of 123, so _xAlnerel becomes True and _xUsoInterno becomes False.
                If _cSediScolastiche.xSocio.Trim = InfoAzienda._DatiAziendali.Idagenzia.ToString.Trim Then
                    _xAlnerel = True
                    _xUsoInterno = False
                Else
                    _xAlnerel = False
                    _xUsoInterno = True
                End If
            Case Else
                Me.Labelinfo.Text = "INSERIMENTO SEDE SCOLASTICA "
                _xAlnerel = False
                _xUsoInterno = True
        End Select

    End Sub

    Private Sub Frm_Modifica_SediScolastiche_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Me.WindowState = FormWindowState.Maximized
        Me.Text = Labelinfo.Text

        ' The caches are loaded only when missing or empty, because PopolaDati resolves IdComune
        ' and IdProvincia through them.
        If (InfoDataTable.DATI.Comuni._DTComuni Is Nothing OrElse InfoDataTable.DATI.Comuni._DTComuni.Rows.Count = 0) Then
            CARICAMENTODATI.Comuni.CaricaComuni()
        End If

        If (InfoDataTable.DATI.Province._DtProvince Is Nothing OrElse InfoDataTable.DATI.Province._DtProvince.Rows.Count = 0) Then
            CARICAMENTODATI.Province.CaricaProvince()
        End If

        ' The code and name are locked in edit mode. Modifica never copies them back, so any edit
        ' to them would not be saved.
        If (_CodSede.Trim.Length > 0) Then
            Me.txtCodSede.Enabled = False
            Me.TxtnomeSede.Enabled = False
            PopolaDati()
            Me.TxtIndirizzo.Focus()
        Else
            Me.txtCodSede.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The controls are only filled when a code was given. Setting a checkbox raises its
    ''' CheckedChanged handler only if the value differs from the current one, which recolours its
    ''' text.
    ''' </summary>
    Private Sub PopolaDati()

        Me.txtCodSede.Text = _cSediScolastiche.CodSede
        Me.TxtnomeSede.Text = _cSediScolastiche.NomeSede
        Me.TxtIndirizzo.Text = _cSediScolastiche.Indirizzo
        Me.txtCap.Text = _cSediScolastiche.Cap

        Me.TxtComune.Text = CARICAMENTODATI.Comuni.GetComune(_cSediScolastiche.IdComune)
        Me.TxtProvincia.Text = CARICAMENTODATI.Province.GetTargaProvincia(_cSediScolastiche.IdProvincia)

        Me.txtTelefono1.Text = _cSediScolastiche.Telefono
        Me.txtTelefono2.Text = _cSediScolastiche.Telefono2
        Me.txtFax.Text = _cSediScolastiche.Fax

        Me.Txt_EmailIst.Text = _cSediScolastiche.EmailIstituzionale
        Me.Txt_Email.Text = _cSediScolastiche.Email
        Me.TxtSitoInternet.Text = _cSediScolastiche.Sito
        Me.Txt_Preside.Text = _cSediScolastiche.Preside
        Me.txtVicePreside.Text = _cSediScolastiche.VicePreside
        Me.TxtBibbliotecario.Text = _cSediScolastiche.Bibliotecario

        Me.CK_SEGGIO.Checked = _cSediScolastiche.SeggioElettorale
        Me.Ck_sabatoChiuso.Checked = _cSediScolastiche.SabatoChiuso
        Me.ck_ScuolaStatale.Checked = _cSediScolastiche.ScuolaStatale
        Me.ck_foglioScuola.Checked = _cSediScolastiche.FoglioScuola

        Me.TxtMattinoDalle.Text = _cSediScolastiche.OraMattinoInizio
        Me.txtMattinoAlle.Text = _cSediScolastiche.OraMattinofine
        Me.TxtMattinoDalle_INTERVALLO.Text = _cSediScolastiche.OraMattinoIntInizio
        Me.txtMattinoAlle_intervallo.Text = _cSediScolastiche.OraMattinoIntFine

        Me.TxtSantoPatrono.Text = _cSediScolastiche.SantoPatrono

        Me.txtPomeriggioDalle.Text = _cSediScolastiche.OraPomeriggioInizio
        Me.txtPomeeriggioAlle.Text = _cSediScolastiche.OraPomeriggioFine
        Me.txtPomeriggioDalle_Intervallo.Text = _cSediScolastiche.OraPomeriggioIntInizio
        Me.txtPomeeriggioAlle_Intervallo.Text = _cSediScolastiche.OraPomeriggioIntFine

        Me.txtnoteStampa.Text = _cSediScolastiche.NoteAStampa
        Me.TxtnoteIntarne.Text = _cSediScolastiche.NoteInterne

        ' These labels show the flags the constructor decided. The user cannot change them on this
        ' form.
        If _xAlnerel = True Then
            Me.LABEL_PER_ALNEREL.Text = "(*) PER ALNEREL (SI)"
            Me.LABEL_PER_ALNEREL.ForeColor = Color.DarkGreen
        Else
            Me.LABEL_PER_ALNEREL.Text = "(*) PER ALNEREL (NO)"
            Me.LABEL_PER_ALNEREL.ForeColor = Color.Red
        End If

        If _xUsoInterno = True Then
            Me.LABEL_PER_USOINTERNO.Text = "(*) PER USO INTERNO (SI)"
            Me.LABEL_PER_USOINTERNO.ForeColor = Color.DarkGreen
        Else
            Me.LABEL_PER_USOINTERNO.Text = "(*) PER USO INTERNO (NO)"
            Me.LABEL_PER_USOINTERNO.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when the local save fails. In that case the error has already been shown
    ''' and the form stays open. A remote failure is shown but still returns True.
    ''' </summary>
    Private Function Modifica() As Boolean
        Me._cSediScolastiche.Indirizzo = TxtIndirizzo.Text
        Me._cSediScolastiche.Cap = txtCap.Text

        CARICAMENTODATI.Comuni.GetComune(_cSediScolastiche.IdComune)
        CARICAMENTODATI.Province.GetTargaProvincia(_cSediScolastiche.IdProvincia)

        Me._cSediScolastiche.Telefono = txtTelefono1.Text
        Me._cSediScolastiche.Telefono2 = txtTelefono2.Text
        Me._cSediScolastiche.Fax = txtFax.Text

        Me._cSediScolastiche.EmailIstituzionale = Txt_EmailIst.Text
        Me._cSediScolastiche.Email = Txt_Email.Text
        Me._cSediScolastiche.Sito = TxtSitoInternet.Text

        Me._cSediScolastiche.Preside = Txt_Preside.Text
        Me._cSediScolastiche.VicePreside = txtVicePreside.Text
        Me._cSediScolastiche.Bibliotecario = TxtBibbliotecario.Text

        Me._cSediScolastiche.SeggioElettorale = CK_SEGGIO.Checked
        Me._cSediScolastiche.SabatoChiuso = Ck_sabatoChiuso.Checked
        Me._cSediScolastiche.FoglioScuola = ck_foglioScuola.Checked

        Me._cSediScolastiche.XAlunni = _xAlnerel
        Me._cSediScolastiche.xUsoInterno = _xUsoInterno

        Me._cSediScolastiche.SantoPatrono = TxtSantoPatrono.Text

        Me._cSediScolastiche.ScuolaStatale = ck_ScuolaStatale.Checked
        Me._cSediScolastiche.OraMattinoInizio = TxtMattinoDalle.Text
        Me._cSediScolastiche.OraMattinofine = txtMattinoAlle.Text
        Me._cSediScolastiche.OraMattinoIntInizio = TxtMattinoDalle_INTERVALLO.Text
        Me._cSediScolastiche.OraMattinoIntFine = txtMattinoAlle_intervallo.Text

        Me._cSediScolastiche.OraPomeriggioInizio = txtPomeriggioDalle.Text
        Me._cSediScolastiche.OraPomeriggioFine = txtPomeeriggioAlle.Text
        Me._cSediScolastiche.OraPomeriggioIntInizio = txtPomeriggioDalle_Intervallo.Text
        Me._cSediScolastiche.OraPomeriggioIntFine = txtPomeeriggioAlle_Intervallo.Text

        Me._cSediScolastiche.NoteAStampa = txtnoteStampa.Text
        Me._cSediScolastiche.NoteInterne = TxtnoteIntarne.Text

        ' The error is cleared so that a message shown after a failed save comes from this call,
        ' not from an earlier one.
        Errori._GenericError = ""
        ' The record is passed to its own _ModificaRiga method, and the outcome is read from the
        ' Boolean result.
        If Me._cSediScolastiche._ModificaRiga(_cSediScolastiche, Errori._GenericError) = False Then
            MessageBox.Show(Errori._GenericError)
            Return False
        Else
            ' The constructor always sets these two flags as opposites, so in practice this test
            ' follows _xAlnerel alone.
            If Me._xAlnerel = True AndAlso Me._xUsoInterno = False Then
                'MODIFICA ANCHE SERVER REMOTO OVH
                Me._cSediScolasticheremote.CodSede = Me._cSediScolastiche.CodSede
                Me._cSediScolasticheremote.NomeSede = Me._cSediScolastiche.NomeSede
                Me._cSediScolasticheremote.Indirizzo = Me._cSediScolastiche.Indirizzo
                Me._cSediScolasticheremote.Cap = Me._cSediScolastiche.Cap

                Me._cSediScolasticheremote.Telefono = Me._cSediScolastiche.Telefono
                Me._cSediScolasticheremote.Telefono2 = Me._cSediScolastiche.Telefono2
                Me._cSediScolasticheremote.Fax = Me._cSediScolastiche.Fax

                Me._cSediScolasticheremote.EmailIstituzionale = Me._cSediScolastiche.EmailIstituzionale
                Me._cSediScolasticheremote.Email = Me._cSediScolastiche.Email
                Me._cSediScolasticheremote.Sito = Me._cSediScolastiche.Sito

                Me._cSediScolasticheremote.NoteAStampa = Me._cSediScolastiche.NoteAStampa

                Me._cSediScolasticheremote.Preside = Me._cSediScolastiche.Preside
                Me._cSediScolasticheremote.VicePreside = Me._cSediScolastiche.VicePreside
                Me._cSediScolasticheremote.Bibliotecario = Me._cSediScolastiche.Bibliotecario

                ' The remote record uses different encodings: SeggioElettorale becomes "S" or "N",
                ' while SabatoChiuso and FoglioScuola become 1 or 0.
                Me._cSediScolasticheremote.SeggioElettorale = IIf(Me._cSediScolastiche.SeggioElettorale = True, "S", "N")
                Me._cSediScolasticheremote.SabatoChiuso = IIf(Me._cSediScolastiche.SabatoChiuso = True, 1, 0)
                Me._cSediScolasticheremote.FoglioScuola = IIf(Me._cSediScolastiche.FoglioScuola = True, 1, 0)

                Me._cSediScolasticheremote.SantoPatrono = Me._cSediScolastiche.SantoPatrono

                ' The times are read from the text boxes, not from the record. They hold the same
                ' values that were just copied into it above.
                Me._cSediScolasticheremote.OraMattinoInizio = Me.TxtMattinoDalle.Text
                Me._cSediScolasticheremote.OraMattinoFine = Me.txtMattinoAlle.Text
                Me._cSediScolasticheremote.OraMattinoIntInizio = Me.TxtMattinoDalle_INTERVALLO.Text
                Me._cSediScolasticheremote.OraMattinoIntFine = Me.txtMattinoAlle_intervallo.Text

                Me._cSediScolasticheremote.OraPomeriggioInizio = Me.txtPomeriggioDalle.Text
                Me._cSediScolasticheremote.OraPomeriggioFine = Me.txtPomeeriggioAlle.Text
                Me._cSediScolasticheremote.OraPomeriggioIntInizio = Me.txtPomeriggioDalle_Intervallo.Text
                Me._cSediScolasticheremote.OraPomeriggioIntFine = Me.txtPomeeriggioAlle_Intervallo.Text


                ' This clearing is required. The remote call's return value is ignored, and
                ' success is judged only by whether the error string is still empty afterwards.
                Errori._GenericError = ""
                ' The call also receives the global social year and the user's remote-test flag,
                ' which are passed on unchanged.
                Me._cSediScolasticheremote._UpdateRow(Me._cSediScolasticheremote, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                If Not String.IsNullOrEmpty(Errori._GenericError) Then
                    MessageBox.Show(Errori._GenericError)
                End If
            Else
                ' A record without the agency match is saved locally only, and the remote record
                ' is not touched.
                Return True
            End If

        End If

        ' This is reached only after the local save has succeeded. A remote error is shown
        ' above; the local save stands, so the caller still reloads its list.
        Return True

    End Function

    ''' <summary>
    ''' Toolbar commands arrive here as Eventi values. Only Exit and Save are handled.
    ''' </summary>
    Private Sub utoolBar_RequestCommand(ByVal sender As Object, ByVal sCommand As COSTANTI.Interfacce.ToolBar.Eventi, ByVal e As System.EventArgs) Handles utoolBar.RequestCommand
        Select Case sCommand
            Case COSTANTI.Interfacce.ToolBar.Eventi.Esci
                Me._Esito = False
                Me.Close()
            Case COSTANTI.Interfacce.ToolBar.Eventi.Salva
                ' Save is acted on only in edit mode. With an empty code, no branch matches, so
                ' nothing is saved and the form stays open.
                Select Case _CodSede.Trim.Length
                    Case Is <> 0

                        ' Modifica has already shown its error, so returning here keeps the form
                        ' open with the user's input intact.
                        If Me.Modifica = False Then Exit Sub
                        ' _Esito is set before closing so that the caller sees True once the form
                        ' has gone.
                        Me._Esito = True
                        Me.Close()
                        Me.Dispose()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Green marks a checked option and red an unchecked one. The next three handlers follow the
    ''' same rule.
    ''' </summary>
    Private Sub CK_SEGGIO_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CK_SEGGIO.CheckedChanged
        If Me.CK_SEGGIO.Checked = True Then
            Me.CK_SEGGIO.TextColor = Color.DarkGreen
        Else
            Me.CK_SEGGIO.TextColor = Color.Red
        End If
    End Sub

    Private Sub Ck_sabatoChiuso_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Ck_sabatoChiuso.CheckedChanged
        If Me.Ck_sabatoChiuso.Checked = True Then
            Me.Ck_sabatoChiuso.TextColor = Color.DarkGreen
        Else
            Me.Ck_sabatoChiuso.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_ScuolaStatale_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ck_ScuolaStatale.CheckedChanged
        If Me.ck_ScuolaStatale.Checked = True Then
            Me.ck_ScuolaStatale.TextColor = Color.DarkGreen
        Else
            Me.ck_ScuolaStatale.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_foglioScuola_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ck_foglioScuola.CheckedChanged
        If Me.ck_foglioScuola.Checked = True Then
            Me.ck_foglioScuola.TextColor = Color.DarkGreen
        Else
            Me.ck_foglioScuola.TextColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' The field's custom button clears it. The next two handlers do the same for the CAP and
    ''' patron saint fields.
    ''' </summary>
    Private Sub TxtIndirizzo_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtIndirizzo.ButtonCustomClick
        Me.TxtIndirizzo.Text = ""
    End Sub

    Private Sub txtCap_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtCap.ButtonCustomClick
        Me.txtCap.Text = ""
    End Sub

    Private Sub TxtSantoPatrono_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtSantoPatrono.ButtonCustomClick
        Me.TxtSantoPatrono.Text = ""
    End Sub
End Class
