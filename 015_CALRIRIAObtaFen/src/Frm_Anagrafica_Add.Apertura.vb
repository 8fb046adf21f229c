' Opens the docente data-entry form and fills it for either a new record or an existing one. Each
' constructor picks insert mode (blank docente code) or modify mode and sets the title and whether
' the school code is editable. The Shown handler loads the lookup data, pre-selects the school,
' and, in modify mode, calls CaricaDati, which fills the fields, the timetable
' (CaricaOrarioDocente) and the school map. ValidaComboPresidenza then works out the ALNEREL and
' internal-use flags behind the two status labels. _inLoading stays True until Shown ends, and
' with silent save Shown runs Modifica and closes the form itself.
Option Compare Text

Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.STRUTTURE

Partial Public Class Frm_Anagrafica_Add
    Inherits DevComponents.DotNetBar.OfficeForm

    Private WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Private WithEvents ButtonDel_TutteLeClassi As DevComponents.DotNetBar.ButtonX

    Friend _Esito As Boolean = False

    ''' <summary>
    ''' True from construction until the end of Shown. The only exception is a short window around
    ''' the school assignment in Shown.
    ''' </summary>
    Private _inLoading As Boolean = True
    Private _idComuneSelezionato As Integer = -1
    Private _idProvinciaSelezionato As Integer = -1
    ''' <summary>
    ''' A blank or whitespace-only docente code means insert mode everywhere in this form. A
    ''' non-blank code means modify mode, and CaricaDati loads that record.
    ''' </summary>
    Private _CodiceDocente As String = ""
    Private _CodiceFiscale As String = ""
    Private _CodiceSede As String = ""
    ''' <summary>
    ''' Set only by ValidaComboPresidenza and read afterwards by Shown and CaricaDati to pick each
    ''' label's text and colour. Both start False, so the labels read NO until a school matches.
    ''' </summary>
    Private _xAlnerel As Boolean = False
    Private _xUsoInterno As Boolean = False
    Private _IdxSocio As String = ""
    ''' <summary>
    ''' Used for the map schema in each constructor and, in CaricaDati, for querying the map rows by
    ''' codice fiscale.
    ''' </summary>
    Private _cMappaDocente As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
    Private _cMappaDocenteLOCALE As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA_LOCALE
    Private _CMappaDocenteClassi As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI
    Private _CMappaDocenteClassiLOCALE As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI_LOCALE
    Private _cMaapaDocenteRemoto As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPA
    Private fModifiedGrigliaDocenti As Boolean = False

    ''' <summary>
    ''' Holds "modifica" or "inserimento", set by the constructors from the same test that picks the
    ''' title.
    ''' </summary>
    Private DescrizioneTipoOperazione As String = ""
    ''' <summary>
    ''' When True, Shown saves through Modifica and closes the form without waiting for the user.
    ''' </summary>
    Private _FlagSalvataggioSilente As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first because the steps after it touch designer-created
    ''' controls and DtMappaDocente. A code of "   " trims to length 0, so it opens in insert mode
    ''' with Ck_Donna preselected.
    ''' </summary>
    Public Sub New(ByVal iCodiceDocente As String, ByVal iCodiceFiscale As String, ByVal iCodSede As String, ByVal IflagSalvataggiosilente As Boolean, ByVal iFlagBloccaControllo As Boolean)

        ' QUESTA CHIAMATA È RICHIESTA DALLA PROGETTAZIONE.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Errori._GenericError = ""
        ' Errori._GenericError is cleared just before, so it starts empty for this call.
        _cMappaDocente._GetSchema(DtMappaDocente, Errori._GenericError)

        _CodiceDocente = iCodiceDocente
        _CodiceFiscale = iCodiceFiscale
        _CodiceSede = iCodSede
        _FlagSalvataggioSilente = IflagSalvataggiosilente
        Dim SottoTitolo As String = ""

        If _CodiceDocente.Trim.Length > 0 Then

            SottoTitolo = "M O D I F I C A"
            DescrizioneTipoOperazione = "modifica"
            txtCodMeccanografico.ReadOnly = True

        Else

            SottoTitolo = "I N S E R I M E N T O"
            DescrizioneTipoOperazione = "inserimento"
            txtCodMeccanografico.ReadOnly = False
            Ck_Donna.Checked = True
        End If

        Me.Text = SottoTitolo & " - D O C E N T E"


    End Sub
    ''' <summary>
    ''' Always insert mode. _CodiceSede stays empty, so Shown leaves the school code editable and
    ''' focuses it.
    ''' </summary>
    Public Sub New()

        ' QUESTA CHIAMATA È RICHIESTA DALLA PROGETTAZIONE.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        Errori._GenericError = ""
        _cMappaDocente._GetSchema(DtMappaDocente, Errori._GenericError)

        _CodiceDocente = ""
        _FlagSalvataggioSilente = False


        Dim SottoTitolo As String = ""


        SottoTitolo = "I N S E R I M E N T O"
        DescrizioneTipoOperazione = "inserimento"
        txtCodMeccanografico.ReadOnly = False
        Ck_Donna.Checked = True

        Me.Text = SottoTitolo & " - D O C E N T E"


    End Sub
    ''' <summary>
    ''' Same mode choice as the five-argument constructor, but silent save is always off.
    ''' </summary>
    Public Sub New(ByVal iCodiceDocente As String, ByVal iCodiceSede As String)
        ' QUESTA CHIAMATA È RICHIESTA DALLA PROGETTAZIONE.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Errori._GenericError = ""
        _cMappaDocente._GetSchema(DtMappaDocente, Errori._GenericError)

        _CodiceDocente = iCodiceDocente
        _CodiceSede = iCodiceSede
        _FlagSalvataggioSilente = False
        Dim SottoTitolo As String = ""

        If _CodiceDocente.Trim.Length > 0 Then

            SottoTitolo = "M O D I F I C A"
            DescrizioneTipoOperazione = "modifica"
            txtCodMeccanografico.ReadOnly = True

        Else

            SottoTitolo = "I N S E R I M E N T O"
            DescrizioneTipoOperazione = "inserimento"
            txtCodMeccanografico.ReadOnly = False
            Ck_Donna.Checked = True
        End If

        Me.Text = SottoTitolo & " - D O C E N T E"
    End Sub
    ''' <summary>
    ''' The order matters: lookups and grids are filled first, then the school is preselected, then
    ''' the record is loaded, and only then are the flags evaluated and the labels set.
    ''' </summary>
    Private Sub Frm_Anagrafica_Add_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim xFlagReaload As Boolean = True


        ' The wait form is shown only if it is not already up, and it is closed before any silent
        ' save runs.
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()

        ' When the shared docenti table already exists, it is reloaded with an empty argument
        ' before the autocomplete data is built from it.
        If InfoDataTable.DATI.Docenti._DtDocenti IsNot Nothing Then
            CALRIRIA.CARICAMENTODATI.Docenti.CaricaTuttiiDocenti("")
        End If
        ' Loads the shared table itself when it is not loaded yet.
        CaricaDatiAutocompletamentoDocenti()
        CaricaDatiAutocompletamentoTitoloDocenti()
        CaricaDatiGruppoMaterie()
        PopolaSLECattedre()
        CaricaPresidenze()
        PopolaSLEpresidenze()
        ' Index 0 is the entry that remains when CaricaDati finds none of the six day names.
        Me.ComboGiornoLibero.SelectedIndex = 0
        SLE_Cattedra.Text = ""

        ' Builds the class table and gives it to the mapping grid before any record is loaded.
        CARICAMENTODATI.Docenti.CostruisciDataTableClassi(DtClassiDocente)
        IGridMappa.FillWithData(DtClassiDocente, True)

        ' A given school code fills the code box and the presidenza lookup, then locks both so the
        ' school cannot be changed.
        If _CodiceSede.Trim.Length > 0 Then

            Me.txtCodMeccanografico.Text = _CodiceSede
            ' _inLoading is False only for this single EditValue assignment, so code that checks
            ' it treats this change as happening outside loading. It goes back to True right
            ' after.
            _inLoading = False
            SLE_Presidenza.EditValue = _CodiceSede
            _inLoading = True
            Me.txtCodMeccanografico.ReadOnly = True
            Me.SLE_Presidenza.Enabled = False

        Else
            Me.txtCodMeccanografico.ReadOnly = False
        End If

        ' Focus goes to the title combo in modify mode, to the surname with a preset school, and
        ' otherwise to the school code.
        If _CodiceDocente.Trim.Length > 0 Then

            ComboTitoloDocenti.Focus()

        Else

            If _CodiceSede.Trim.Length > 0 Then
                Txtcognome.Focus()
            Else
                txtCodMeccanografico.Focus()
            End If

        End If

        If _CodiceDocente.Trim.Length > 0 Then


            CaricaDati()

            Me.ComboTitoloDocenti.SelectedValue = _cDocente.Titolo
        End If

        ' The ALNEREL and internal-use flags are worked out only when a school code is present.
        ' Otherwise both stay False and both labels show NO.
        If Me.txtCodMeccanografico.Text.Trim.Length > 0 Then
            ' In modify mode CaricaDati has already run this, so it runs a second time here. In
            ' insert mode this is the only call, and it also adds the school to the map grid.
            ValidaComboPresidenza()

        End If

        Select Case _xAlnerel

            Case False
                LABEL_PER_ALNEREL.Text = "(*) PER ALNEREL (NO)"
                LABEL_PER_ALNEREL.ForeColor = Color.Red
            ' xFlagReaload is always True, so this Case is the True branch. Together with Case
            ' False, every value of _xAlnerel sets the label.
            Case xFlagReaload
                LABEL_PER_ALNEREL.Text = "(*) PER ALNEREL (SI)"
                LABEL_PER_ALNEREL.ForeColor = Color.DarkGreen


        End Select

        Select Case _xUsoInterno

            Case False
                Label_UsoEsclusivo.Text = "(*) USI INTERNO (NO)"
                Label_UsoEsclusivo.ForeColor = Color.Red
            Case xFlagReaload
                Label_UsoEsclusivo.Text = "(*) USO INTERNO (SI)"
                Label_UsoEsclusivo.ForeColor = Color.DarkGreen


        End Select

        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If

        ' Modifica saves whatever the form holds at this point, which in modify mode is what
        ' CaricaDati loaded.
        If _FlagSalvataggioSilente Then

            Me.Enabled = True
            Modifica()
            Me.Close()
            Me.Dispose()


        End If

        ' Loading ends only here, after all the programmatic control changes above.
        _inLoading = False


    End Sub
    ''' <summary>
    ''' Matches the typed school code against the shared sede view and, on a single match, sets
    ''' EditValue, the ALNEREL and internal-use flags, and (in insert mode) the first map row.
    ''' </summary>
    Private Sub ValidaComboPresidenza()
        ' The row is read before EditValue is reassigned below, so it is the row of the presidenza
        ' selected at the time of the call.
        Dim xDrSede As DataRow = CALRIRIA.UTILITY.CLASSI.DEVEXPRESS.UtilityDEVExpress.GetLookUpDataRow(SLE_Presidenza)
        _IdxSocio = ""
        ' The filter is cleared before the new one is applied, so an old filter on the shared view
        ' does not linger.
        InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.RowFilter = ""
        ' Single quotes are doubled for the RowFilter literal; for example O'X becomes
        ' codsede='O''X'.
        InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.RowFilter = " codsede='" & txtCodMeccanografico.Text.Replace("'", "''") & "'"
        ' The flags and the school map change only when exactly one sede matches. With zero or
        ' duplicate matches, _xAlnerel and _xUsoInterno keep their previous values.
        If InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche.Count = 1 Then
            Me.SLE_Presidenza.EditValue = InfoDataTable.DATI.SediScolatistiche._DwSediScolastiche(0)("codsede")
            If Me.txtCodMeccanografico.Text.Trim.Length > 0 Then
                ' A null or empty EditValue counts as internal use without ALNEREL.
                If SLE_Presidenza.EditValue Is Nothing OrElse String.IsNullOrEmpty(CStr(SLE_Presidenza.EditValue)) Then

                    _xAlnerel = False
                    _xUsoInterno = True

                Else
                    Dim xSocio As String = xDrSede("xSocio").ToString.Trim

                    ' An empty xSocio, or one that differs from the agency id, marks the school as
                    ' internal use only. Only a match with InfoAzienda Idagenzia sets the ALNEREL
                    ' flag.
                    Select Case xSocio.Trim.Length
                        Case 0

                            _xAlnerel = False
                            _xUsoInterno = True
                            Exit Select


                        Case Else
                            ' Option Compare Text makes this comparison case-insensitive, so
                            ' "ab12" matches "AB12".
                            If xSocio = InfoAzienda._DatiAziendali.Idagenzia.ToString.Trim Then

                                _xAlnerel = True
                                _xUsoInterno = False

                            Else

                                _xAlnerel = False
                                _xUsoInterno = True


                            End If

                    End Select


                End If
            End If

            ' Only in insert mode is the matched school added as a map row and the institutes grid
            ' rebound. In modify mode the map comes from the database in CaricaDati.
            If _CodiceDocente.Trim.Length = 0 Then

                InserisciRigaMappaScuola(True, CStr(SLE_Presidenza.EditValue), xDrSede("NomeSede").ToString, "", "")
                BindGrigliaIstituti()

            End If


        End If
    End Sub
    ''' <summary>
    ''' Blanks every timetable box: seven slots for each of the six days.
    ''' </summary>
    Private Sub SvuotaGiornoLibero()
        Me.Txtlun1.Text = ""
        Me.Txtlun2.Text = ""
        Me.Txtlun2.Text = ""
        Me.Txtlun3.Text = ""
        Me.Txtlun4.Text = ""
        Me.Txtlun5.Text = ""
        Me.Txtlun6.Text = ""
        Me.Txtlun7.Text = ""
        Me.Txtmar1.Text = ""
        Me.Txtmar2.Text = ""
        Me.Txtmar3.Text = ""
        Me.Txtmar4.Text = ""
        Me.Txtmar5.Text = ""
        Me.Txtmar6.Text = ""
        Me.Txtmar7.Text = ""
        Me.Txtmer1.Text = ""
        Me.Txtmer2.Text = ""
        Me.Txtmer3.Text = ""
        Me.Txtmer4.Text = ""
        Me.Txtmer5.Text = ""
        Me.Txtmer6.Text = ""
        Me.Txtmer7.Text = ""
        Me.txtGio1.Text = ""
        Me.txtGio2.Text = ""
        Me.txtGio3.Text = ""
        Me.txtGio4.Text = ""
        Me.txtGio5.Text = ""
        Me.txtGio6.Text = ""
        Me.txtGio7.Text = ""
        Me.txtVen1.Text = ""
        Me.txtVen2.Text = ""
        Me.txtVen3.Text = ""
        Me.txtVen4.Text = ""
        Me.txtVen5.Text = ""
        Me.txtVen6.Text = ""
        Me.txtVen7.Text = ""
        Me.txtSab1.Text = ""
        Me.txtSab2.Text = ""
        Me.txtSab3.Text = ""
        Me.txtSab4.Text = ""
        Me.txtSab5.Text = ""
        Me.txtSab6.Text = ""
        Me.txtSab7.Text = ""
    End Sub
    ''' <summary>
    ''' Builds the record from _CodiceDocente, copies its fields into the controls, then loads the
    ''' timetable, the map and the flags in that order.
    ''' </summary>
    Private Sub CaricaDati()
        Dim xFlagReaload As Boolean = True
        _cDocente = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE(_CodiceDocente, Errori._GenericError)

        Me.Txtcognome.Text = _cDocente.Cognome
        Me.txtNome.Text = _cDocente.Nome
        Me.Text_Denominazione.Text = _cDocente.Denominazione
        Me.ComboTitoloDocenti.SelectedValue = _cDocente.Titolo
        Me.Text_Cap.Text = _cDocente.Cap
        Me.Text_CodiceFiscale.Text = _cDocente.CodFis
        Me.Text_Comune.Text = _cDocente.Comune
        Me.Text_Provincia.Text = _cDocente.Prov
        Me.Text_iNDIRIZZO.Text = _cDocente.Indirizzo
        Me.TxtTelefono1.Text = _cDocente.Telefono1
        Me.TxtTelefono2.Text = _cDocente.Telefono2
        Me.Text_TipoTelefono1.Text = _cDocente.TipoTelefono1
        Me.Text_TipoTelefono2.Text = _cDocente.TipoTelefono2
        Me.Text_Email.Text = _cDocente.Email
        Me.Text_Note.Text = _cDocente.Note

        ' Sesso is trimmed and upper-cased, so " f" selects Ck_Donna. Any other value leaves both
        ' sex options as they were.
        Select Case _cDocente.Sesso.ToString.ToUpper.Trim
            Case "F"
                Ck_Donna.Checked = True
            Case "M"
                Me.ck_uomo.Checked = True
        End Select
        ' The school code comes from the constructor argument, not from the loaded record.
        Me.txtCodMeccanografico.Text = _CodiceSede
        Me.SLE_Presidenza.EditValue = _CodiceSede
        Me.SLE_Cattedra.EditValue = _cDocente.CodiceGruppoMaterie

        ' Under Option Compare Text "lunedi" also matches "LUNEDI". A value that is none of the
        ' six names leaves the index Shown set to 0.
        Select Case _cDocente.GiornoLibero
            Case "LUNEDI"
                Me.ComboGiornoLibero.SelectedIndex = 1
            Case "MARTEDI"
                Me.ComboGiornoLibero.SelectedIndex = 2
            Case "MERCOLEDI"
                Me.ComboGiornoLibero.SelectedIndex = 3
            Case "GIOVEDI"
                Me.ComboGiornoLibero.SelectedIndex = 4
            Case "VENERDI"
                Me.ComboGiornoLibero.SelectedIndex = 5
            Case "SABATO"
                Me.ComboGiornoLibero.SelectedIndex = 6

        End Select

        CaricaOrarioDocente()

        ' The map is queried only when the table is empty. The view keeps the distinct
        ' CodSede_Scuole/Istituto pairs, so two class rows for the same school collapse into one
        ' row.
        If DtMappaDocente Is Nothing OrElse DtMappaDocente.Rows.Count = 0 Then
            _cMappaDocente.codfis_docenti = _cDocente.CodFis
            DtMappaDocente = _cMappaDocente._GetRecord(_cMappaDocente, False, Errori._GenericError)
            DwMappaDocente = DtMappaDocente.AsDataView.ToTable(True, "CodSede_Scuole", "Istituto").AsDataView
        End If

        BindGrigliaIstituti()

        BindMappaClassi()

        ' Must run before the two Select Case blocks below, because it sets the flags they read.
        ValidaComboPresidenza()

        Select Case _xAlnerel

            Case False
                LABEL_PER_ALNEREL.Text = "(*) PER ALNEREL (NO)"
                LABEL_PER_ALNEREL.ForeColor = Color.Red
            Case xFlagReaload
                LABEL_PER_ALNEREL.Text = "(*) PER ALNEREL (SI)"
                LABEL_PER_ALNEREL.ForeColor = Color.DarkGreen


        End Select

        Select Case _xUsoInterno

            Case False
                Label_UsoEsclusivo.Text = "(*) USO INTERNO (NO)"
                Label_UsoEsclusivo.ForeColor = Color.Red
            Case xFlagReaload
                Label_UsoEsclusivo.Text = "(*) USO INTERNO (SI)"
                Label_UsoEsclusivo.ForeColor = Color.DarkGreen


        End Select

        ' Uses the Denominazione just loaded into the text box, so the three labels name the
        ' record being edited.
        Label_InfoOrePlessi.Text = "Inserire Informazioni Professionali per <b>" & Me.Text_Denominazione.Text & "</b>. Salva per Confermare i Dati "
        Label_InfoCattedra.Text = "Inserire Informazioni Professionali per <b>" & Me.Text_Denominazione.Text & "</b>. Cliccare Su Salva per Confermare i Dati "
        Label_infoDAtianagrafici.Text = "Inserire Informazioni Professionali per <b>" & Me.Text_Denominazione.Text & "</b>. Cliccare Su Salva per Confermare i Dati "



    End Sub
    ''' <summary>
    ''' Reads the stored timetable by codice fiscale into the 42 day/slot boxes. It needs _cDocente
    ''' to be loaded first.
    ''' </summary>
    Private Sub CaricaOrarioDocente()
        Dim lunOrario As String()
        Dim marOrario As String()
        Dim merOrario As String()
        Dim gioOrario As String()
        Dim venOrario As String()
        Dim sabOrario As String()

        _cDocenteOrario = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEORARIO
        _cDocenteOrario.CodFis = _cDocente.CodFis
        Errori._GenericError = ""
        Dim DtOrario As DataTable = _cDocenteOrario._GetRecord(_cDocenteOrario, False, Errori._GenericError)

        ' With no timetable row, every box keeps its current text.
        If DtOrario Is Nothing OrElse DtOrario.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Each day column is split on '@' and slots 0 to 6 are read. For example, "8@9@@@@@"
        ' gives seven slots, five of them empty.
        ' With fewer separators, or an empty column, the missing slots are left empty. Only
        ' the first returned row is used.
        lunOrario = DtOrario.Rows(0).Item("LUN").ToString.Split("@"c)
        marOrario = DtOrario.Rows(0).Item("MAR").ToString.Split("@"c)
        merOrario = DtOrario.Rows(0).Item("MER").ToString.Split("@"c)
        gioOrario = DtOrario.Rows(0).Item("GIO").ToString.Split("@"c)
        venOrario = DtOrario.Rows(0).Item("VEN").ToString.Split("@"c)
        sabOrario = DtOrario.Rows(0).Item("SAB").ToString.Split("@"c)
        If lunOrario.Length < 7 Then ReDim Preserve lunOrario(6)
        If marOrario.Length < 7 Then ReDim Preserve marOrario(6)
        If merOrario.Length < 7 Then ReDim Preserve merOrario(6)
        If gioOrario.Length < 7 Then ReDim Preserve gioOrario(6)
        If venOrario.Length < 7 Then ReDim Preserve venOrario(6)
        If sabOrario.Length < 7 Then ReDim Preserve sabOrario(6)

        ' Parts after the seventh are ignored; for example, "1@2@3@4@5@6@7@8" fills the boxes with
        ' 1 to 7.
        Me.Txtlun1.Text = lunOrario(0)
        Me.Txtlun2.Text = lunOrario(1)
        Me.Txtlun3.Text = lunOrario(2)
        Me.Txtlun4.Text = lunOrario(3)
        Me.Txtlun5.Text = lunOrario(4)
        Me.Txtlun6.Text = lunOrario(5)
        Me.Txtlun7.Text = lunOrario(6)
        Me.Txtmar1.Text = marOrario(0)
        Me.Txtmar2.Text = marOrario(1)
        Me.Txtmar3.Text = marOrario(2)
        Me.Txtmar4.Text = marOrario(3)
        Me.Txtmar5.Text = marOrario(4)
        Me.Txtmar6.Text = marOrario(5)
        Me.Txtmar7.Text = marOrario(6)
        Me.Txtmer1.Text = merOrario(0)
        Me.Txtmer2.Text = merOrario(1)
        Me.Txtmer3.Text = merOrario(2)
        Me.Txtmer4.Text = merOrario(3)
        Me.Txtmer5.Text = merOrario(4)
        Me.Txtmer6.Text = merOrario(5)
        Me.Txtmer7.Text = merOrario(6)
        Me.txtGio1.Text = gioOrario(0)
        Me.txtGio2.Text = gioOrario(1)
        Me.txtGio3.Text = gioOrario(2)
        Me.txtGio4.Text = gioOrario(3)
        Me.txtGio5.Text = gioOrario(4)
        Me.txtGio6.Text = gioOrario(5)
        Me.txtGio7.Text = gioOrario(6)
        Me.txtVen1.Text = venOrario(0)
        Me.txtVen2.Text = venOrario(1)
        Me.txtVen3.Text = venOrario(2)
        Me.txtVen4.Text = venOrario(3)
        Me.txtVen5.Text = venOrario(4)
        Me.txtVen6.Text = venOrario(5)
        Me.txtVen7.Text = venOrario(6)
        Me.txtSab1.Text = sabOrario(0)
        Me.txtSab2.Text = sabOrario(1)
        Me.txtSab3.Text = sabOrario(2)
        Me.txtSab4.Text = sabOrario(3)
        Me.txtSab5.Text = sabOrario(4)
        Me.txtSab6.Text = sabOrario(5)
        Me.txtSab7.Text = sabOrario(6)

    End Sub
End Class
