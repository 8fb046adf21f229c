' Loads the licence holder's company data for the current social year into a registration form and
' decides how much of it stays editable. On Shown it binds the remote agency list to the
' SLE_Agenzia lookup when the server is reachable. It then fills the fields from either the
' previous-year or the current-year AgenziaLicenzataria record, reads unlock rows and members for
' the chosen agency, and finally enables or locks the commands. The global
' InfoAzienda._DatiAziendali, txtCodAgenzia and _FlagMacchinaAggiutiva link these steps, so their
' order matters. Option Compare Text makes the string comparisons below case-insensitive.
Option Compare Text

Imports CALRIRIA.ENTITA
Imports CALRIRIA.DATABASE
Imports CALRIRIA.STRUTTURE
Imports System.Net
Imports CALRIRIA.CARICAMENTODATI
Imports DevComponents.DotNetBar
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.UTILITY
Imports CALRIRIA.ORDINI
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports CALRIRIA.STAMPE
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient


Partial Public Class Frm_registrazione
    Inherits DevComponents.DotNetBar.OfficeForm

    'DESCIRZIONE : SEZIONE DI DEFINIZIONE DATI AZIENDALE 
    'PARTE DI DEFINIZIONE DEL SETTING DI CONFIGURAZIONE

    Private WithEvents ck_Accesso_CON_LOGIN As DevExpress.XtraEditors.CheckEdit
    Private WithEvents Ck_Accesso_SEnzalogin As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Empty means no communicated code: the code label then shows asterisks, and the row commands
    ''' get enabled on Shown.
    ''' </summary>
    Private _CodiceComunicato As String = ""
    Private _noteRemote As String = ""
    ''' <summary>
    ''' Starts from the constructor argument, but Shown also sets it when any unlock row exists;
    ''' when True it makes Shown call Bloccacontrolli.
    ''' </summary>
    Private _FlagMacchinaAggiutiva As Boolean = False

    '*** OGGETTI 
    Dim cAgenzieAlnerel As New DATABASE.Mapping.OVH.ServiziEditoriali.AgenzieAlnerel
    Dim cSociAgenzia As New DATABASE.Mapping.OVH.ServiziEditoriali.SocioAgenzia
    Dim cAgenziaProvincia As New DATABASE.Mapping.OVH.ServiziEditoriali.AgenzieProvince
    Dim cLicenzeSblocchi As New DATABASE.Mapping.OVH.ServiziEditoriali.LicenzeSblocchi
    ''' <summary>
    ''' Built when the form instance is created, for the year before the global social year; for
    ''' example, a global year of 2025 passes "2024".
    ''' </summary>
    Dim DatiAziendaliAnnoPrecendente As New DATABASE.Mapping.CMS.APP.AgenziaLicenzataria((XmlConfig.ConnectionString.AnnoSocialeGlobale - 1).ToString())

    Public Sub New(ByVal icodicecomunicato As String, ByVal inote As String, ByVal iFlagMacchinaAggiuntiva As Boolean)
        InitializeComponent()
        _CodiceComunicato = icodicecomunicato
        _noteRemote = inote
        _FlagMacchinaAggiutiva = iFlagMacchinaAggiuntiva
    End Sub

    Private Sub Frm_registrazione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Runs the whole load sequence: remote agency list, host and OS labels, choice of source
    ''' record, unlock checks, member count, then command enabling and locking, with the wait form
    ''' closed in Finally.
    ''' </summary>
    Private Sub Frm_registrazione_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.WindowState = FormWindowState.Maximized
        If OVHServer.Raggiungibile() Then
            PopolaAgenzieRemote()

            ' The list is fetched a second time here. DwAgenziaAlnerel is a view over this new
            ' table, while SLE_Agenzia stays bound to the table loaded in PopolaAgenzieRemote.
            DtAgenzieAlnerel = cAgenzieAlnerel._GetAgenzieAlnerel(Now.Year, InfoUtente.FlagConnessioneRemotaTest, _GenericError)
            DwAgenziaAlnerel = DtAgenzieAlnerel.AsDataView
        Else
            Me.cmdDelRiga.Enabled = False
            MessageBox.Show("Rete Internet Assente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ' The Finally below closes this wait form even if a later step throws, such as CInt on a
        ' non-numeric agency code.
        If Not (WaitManager.IsSplashFormVisible) Then WaitManager.ShowWaitForm()
        Try
        Try

            Me.Text = "GESTIONE LICENZE SOCIO ANNO " + XmlConfig.ConnectionString.AnnoSocialeGlobale.ToString
            Me.Label_hostname.Text = Dns.GetHostName() ' return the host computer name
            Dim InfoComputer As New Microsoft.VisualBasic.Devices.ComputerInfo

            ' OS name lookup has its own Try so a failure only replaces the label text and does
            ' not abort the load.
            Try
                Me.Label_SO.Text = InfoComputer.OSFullName
            Catch ex As Exception
                Me.Label_SO.Text = " Sistema Operativo non identificato"
            End Try       ' mostra SO installato sul macchina
            If _CodiceComunicato.Trim.Length > 0 Then
                Me.LABEL_CODICEcOMUNCATO.Text = _CodiceComunicato

            Else
                Me.LABEL_CODICEcOMUNCATO.Text = "****************"
            End If
            Me.TxtFax.Size = Me.txtTel1.Size
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        Dim cLicenseSblocchi As New DATABASE.Mapping.OVH.ServiziEditoriali.LicenzeSblocchi()

        'SE NON C'è CODICE COMUNICATO E GIA ESISTE UN ANNO PRECEDETNE FAI LA REVISIONE DA ANNOPRECENDENTE - > PER ATTESTARE LE LICENZE STAMPABILI
        If _CodiceComunicato.Trim.Length = 0 AndAlso DatiAziendaliAnnoPrecendente.Idagenzia > 0 Then
            InfoAzienda._DatiAziendali = New DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(XmlConfig.ConnectionString.AnnoSocialeGlobale)

            ' A negative id means no current-year record, so the previous year's data fills the
            ' form. Its unlock lookup uses AnnoSociale + 1 (2024 becomes 2025), the year being set
            ' up.
            If InfoAzienda._DatiAziendali.Idagenzia < 0 Then
                'SE IL NUOVO DATI AZIENDALE NON ESISTE SPENGI IL SISTEMA MA PRIMA DATI AZIENDALI SI AGGIORNA DA ANNOPRECEDENTE
                Dim xx As DataTable = cLicenseSblocchi._GerRecord(Now.Year, CInt(DatiAziendaliAnnoPrecendente.AnnoSociale + 1), DatiAziendaliAnnoPrecendente.Idagenzia, InfoUtente.FlagConnessioneRemotaTest, _GenericError)

                ' Also sets txtCodAgenzia and SLE_Agenzia, which every later step in Shown reads.
                CaricaAnagraficaAnnoPrecedente()
                ' Any unlock row for the agency turns on the flag, and Bloccacontrolli runs near
                ' the end of Shown.
                If xx.Rows.Count > 0 Then _FlagMacchinaAggiutiva = True
                CK_GestioneAgenti.Checked = False

            Else
                CaricaAnagraficaAnnoCorrente()
                Dim xx As DataTable = cLicenseSblocchi._GerRecord(Now.Year, CInt(InfoAzienda._DatiAziendali.AnnoSociale), InfoAzienda._DatiAziendali.Idagenzia, InfoUtente.FlagConnessioneRemotaTest, _GenericError)

                If xx.Rows.Count > 0 Then _FlagMacchinaAggiutiva = True
                ' Any non-zero GestioneAgenti value checks the box, not only 1.
                If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then CK_GestioneAgenti.Checked = False Else CK_GestioneAgenti.Checked = True

            End If

        Else
            'CARICA ID AZIENDA DA ANNO CORRENTE ANNO CORRENTE
            CaricaAnagraficaAnnoCorrente()
            ' Reached when a code was passed or no previous-year agency exists;
            ' CaricaAnagraficaAnnoCorrente has just rebuilt InfoAzienda._DatiAziendali, so the
            ' lookup uses fresh values.
            Dim xx As DataTable = cLicenseSblocchi._GerRecord(Now.Year, CInt(InfoAzienda._DatiAziendali.AnnoSociale), InfoAzienda._DatiAziendali.Idagenzia, InfoUtente.FlagConnessioneRemotaTest, _GenericError)

            If xx.Rows.Count > 0 Then _FlagMacchinaAggiutiva = True
            ' A negative id means no current-year record, so agent management is left off whatever
            ' GestioneAgenti holds.
            If InfoAzienda._DatiAziendali.Idagenzia < 0 Then
                CK_GestioneAgenti.Checked = False

            Else
                Select InfoAzienda._DatiAziendali.GestioneAgenti
                    Case 0
                        CK_GestioneAgenti.Checked = False
                    Case Else
                        CK_GestioneAgenti.Checked = True
                End Select

            End If
        End If

        ' Runs only when the lookup shows an agency after the record's Idagenzia was assigned as
        ' its EditValue.
        If Me.SLE_Agenzia.Text.Trim.Length > 0 Then
            ' The filter is built from the code text, e.g. "idAgenziaAlnerel=245"; a match
            ' overwrites the PEC and SDI just loaded from the local record with the remote values.
            DwAgenziaAlnerel.RowFilter = "idAgenziaAlnerel=" + txtCodAgenzia.Text
            If DwAgenziaAlnerel.Count > 0 Then
                Me.TxtEmailPec.Text = DwAgenziaAlnerel.Item(0).Item("EmailPec").ToString
                Me.TxtSDI.Text = DwAgenziaAlnerel.Item(0).Item("CODICESDI").ToString
            End If
            ' Unlock rows for the global social year; any row puts the data fields into read-only
            ' mode.
            Dim dtsblocchi As DataTable = cLicenzeSblocchi._GerRecord(Now.Year, XmlConfig.ConnectionString.AnnoSocialeGlobale, CInt(Me.txtCodAgenzia.Text), InfoUtente.FlagConnessioneRemotaTest, _GenericError)
            'qui va condiziona se esiste nella versione blocco per il contollo sulla scuola aggiuntiva
            If Not dtsblocchi Is Nothing Then
                If dtsblocchi.Rows.Count > 0 Then

                    Me.MettiDatiFormInLettura()
                End If
            End If


        End If


        ' CInt needs txtCodAgenzia to hold a number, which one of the two Carica methods set
        ' earlier.
        DtsociAlnerel = cSociAgenzia._getSociByAgenzia(CInt(Me.txtCodAgenzia.Text), XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, _GenericError)
        Me.TxtNumSoci.Text = DtsociAlnerel.Rows.Count
        ' The member-count button is shown only when at least one member exists.
        If Me.TxtNumSoci.Text.Trim = "0" Then
            Me.TxtNumSoci.ButtonCustom.Visible = False
        Else
            Me.TxtNumSoci.ButtonCustom.Visible = True
        End If

        CaricaDatiAgenziaSelezionata()

        ' Enabling happens before Bloccacontrolli so that a locked licence disables these commands
        ' again.
        If _CodiceComunicato.Trim.Length = 0 Then
            Me.cmdAddRiga.Enabled = True
            Me.cmdDelRiga.Enabled = True
            Me.CmdDelTuttaTabella.Enabled = True

        End If

        If _FlagMacchinaAggiutiva = True Then Bloccacontrolli()
        ' Compared as text against the code filled in earlier; this runs last, so it overrides any
        ' enabling above.
        If Me.txtCodAgenzia.Text = "1590" Then
            Me.CmdSalvaEdEsci.Enabled = False
            Me.CmdSalvaEstampa.Enabled = False
            Me.cmdAddRiga.Enabled = False
        End If
        Finally
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        End Try
        SLE_Agenzia.Focus()
        ' Cleared only after the whole load, including the Finally, has finished.
        _inLoading = False
    End Sub

    ''' <summary>
    ''' Locks row editing and the licence panel and makes the agency lookup read-only; Shown calls
    ''' it after its own enabling so the lock wins.
    ''' </summary>
    Private Sub Bloccacontrolli()
        Me.cmdAddRiga.Enabled = False
        Me.cmdDelRiga.Enabled = False
        Me.CmdDelTuttaTabella.Enabled = False
        Me.dgvEditori.ReadOnly = True
        Me.grPanel_DatiLicenza.Enabled = False
        Me.SLE_Agenzia.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Copies the previous-year record into the form; the notes come from the constructor argument
    ''' rather than the record.
    ''' </summary>
    Private Sub CaricaAnagraficaAnnoPrecedente()
        Me.lblTitoloDatiLicenza.Text = "DATI LICENZA : <b>" + DatiAziendaliAnnoPrecendente.RagSoc + "</b> - P.IVA :<b>" + DatiAziendaliAnnoPrecendente.Part_iva + "</b>"
        Me.txtTel1.Text = DatiAziendaliAnnoPrecendente.TelUff1
        Me.txtTel2.Text = DatiAziendaliAnnoPrecendente.TelUff2
        Me.TxtFax.Text = DatiAziendaliAnnoPrecendente.TelFax
        Me.TxtIndirizzo.Text = DatiAziendaliAnnoPrecendente.Indirizzo
        Me.TxtComune.Text = DatiAziendaliAnnoPrecendente.Citta
        Me.TxtCap.Text = DatiAziendaliAnnoPrecendente.Cap
        Me.txtProv.Text = DatiAziendaliAnnoPrecendente.Provincia
        Me.txtEmail.Text = DatiAziendaliAnnoPrecendente.Email
        Me.TxtSito.Text = DatiAziendaliAnnoPrecendente.Sito
        Me.TXTNOTE.Text = _noteRemote
        Me.TxtEmailPec.Text = DatiAziendaliAnnoPrecendente.EmailPec
        Me.TxtSDI.Text = DatiAziendaliAnnoPrecendente.CodiceSdi
        ' Both the code box and the lookup value take the agency id; the lookup matches it against
        ' IdAgenziaAlnerel in the bound list.
        Me.txtCodAgenzia.Text = DatiAziendaliAnnoPrecendente.Idagenzia
        SLE_Agenzia.EditValue = DatiAziendaliAnnoPrecendente.Idagenzia
        ' The flag is raised only around the access checkbox updates; the text and lookup
        ' assignments above run with it unchanged.
        _inLoading = True
        ' Matching is case-insensitive under Option Compare Text; any other TipoAccesso leaves
        ' both checkboxes as they were.
        Select Case DatiAziendaliAnnoPrecendente.TipoAccesso
            Case "CON_LOGIN"
                Me.ck_Accesso_CON_LOGIN.Checked = True
                Me.ck_Accesso_CON_LOGIN.ForeColor = Color.DarkGreen
                Me.Ck_Accesso_SEnzalogin.Checked = False
                Me.Ck_Accesso_SEnzalogin.ForeColor = Color.Red

            Case "SENZA_LOGIN"
                Me.ck_Accesso_CON_LOGIN.Checked = False
                Me.ck_Accesso_CON_LOGIN.ForeColor = Color.Red
                Me.Ck_Accesso_SEnzalogin.Checked = True
                Me.Ck_Accesso_SEnzalogin.ForeColor = Color.DarkGreen
        End Select
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Same mapping as the previous-year loader, but it rebuilds the global
    ''' InfoAzienda._DatiAziendali for the current social year first, so every call reads the record
    ''' again.
    ''' </summary>
    Private Sub CaricaAnagraficaAnnoCorrente()
        InfoAzienda._DatiAziendali = New CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria(XmlConfig.ConnectionString.AnnoSocialeGlobale)
        Me.lblTitoloDatiLicenza.Text = "DATI LICENZA : <b>" + InfoAzienda._DatiAziendali.RagSoc + "</b> - P.IVA :<b>" + InfoAzienda._DatiAziendali.Part_iva + "</b>"
        Me.txtTel1.Text = InfoAzienda._DatiAziendali.TelUff1
        Me.txtTel2.Text = InfoAzienda._DatiAziendali.TelUff2
        Me.TxtFax.Text = InfoAzienda._DatiAziendali.TelFax
        Me.TxtIndirizzo.Text = InfoAzienda._DatiAziendali.Indirizzo
        Me.TxtComune.Text = InfoAzienda._DatiAziendali.Citta
        Me.TxtCap.Text = InfoAzienda._DatiAziendali.Cap
        Me.txtProv.Text = InfoAzienda._DatiAziendali.Provincia
        Me.txtEmail.Text = InfoAzienda._DatiAziendali.Email
        Me.TxtSito.Text = InfoAzienda._DatiAziendali.Sito
        Me.TXTNOTE.Text = _noteRemote
        Me.TxtEmailPec.Text = InfoAzienda._DatiAziendali.EmailPec
        Me.TxtSDI.Text = InfoAzienda._DatiAziendali.CodiceSdi
        Me.txtCodAgenzia.Text = InfoAzienda._DatiAziendali.Idagenzia
        SLE_Agenzia.EditValue = InfoAzienda._DatiAziendali.Idagenzia
        _inLoading = True
        Select Case InfoAzienda._DatiAziendali.TipoAccesso
            Case "CON_LOGIN"
                Me.ck_Accesso_CON_LOGIN.Checked = True
                Me.ck_Accesso_CON_LOGIN.ForeColor = Color.DarkGreen
                Me.Ck_Accesso_SEnzalogin.Checked = False
                Me.Ck_Accesso_SEnzalogin.ForeColor = Color.Red

            Case "SENZA_LOGIN"
                Me.ck_Accesso_CON_LOGIN.Checked = False
                Me.ck_Accesso_CON_LOGIN.ForeColor = Color.Red
                Me.Ck_Accesso_SEnzalogin.Checked = True
                Me.Ck_Accesso_SEnzalogin.ForeColor = Color.DarkGreen
        End Select
        _inLoading = False
    End Sub


    ''' <summary>
    ''' Loads the remote agency list and binds it to the lookup; IdAgenziaAlnerel is the stored
    ''' value, and RagSoc is the text shown.
    ''' </summary>
    Private Sub PopolaAgenzieRemote()

        ' The year passed is the calendar year from Now, not the global social year used elsewhere
        ' in the form.
        DtAgenzieAlnerel = cAgenzieAlnerel._GetAgenzieAlnerel(Now.Year, InfoUtente.FlagConnessioneRemotaTest, _GenericError)

        If DtAgenzieAlnerel Is Nothing Then

        End If

        SLE_Agenzia.Properties.PopupView.Columns.Clear() ' obbligatorio per nn duplicare le colonne ad ogni evento di appertura 
        SLE_Agenzia.Properties.ValueMember = "IdAgenziaAlnerel"
        SLE_Agenzia.Properties.DisplayMember = "RagSoc"

        ' With auto-population off, the popup shows only the three columns added below, in
        ' VisibleIndex order 1 to 3.
        SLE_Agenzia.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        SLE_Agenzia.Properties.DataSource = DtAgenzieAlnerel


        Dim colRagSoc As DevExpress.XtraGrid.Columns.GridColumn = SLE_Agenzia.Properties.PopupView.Columns.AddField("RagSoc")
        colRagSoc.Caption = "Ragione Sociale"
        colRagSoc.VisibleIndex = 1
        ' Each column is sized to its content right after it is added.
        Me.SLE_Agenzia.Properties.PopupView.CalcColumnBestWidth(colRagSoc)

        Dim Colcomune As DevExpress.XtraGrid.Columns.GridColumn = SLE_Agenzia.Properties.PopupView.Columns.AddField("comune")
        Colcomune.Caption = "Comune"
        Colcomune.VisibleIndex = 2
        Me.SLE_Agenzia.Properties.PopupView.CalcColumnBestWidth(Colcomune)

        Dim Colprov As DevExpress.XtraGrid.Columns.GridColumn = SLE_Agenzia.Properties.PopupView.Columns.AddField("Provincia")
        Colprov.Caption = "Prov"
        Colprov.VisibleIndex = 3
        Me.SLE_Agenzia.Properties.PopupView.CalcColumnBestWidth(Colprov)

    End Sub


End Class
