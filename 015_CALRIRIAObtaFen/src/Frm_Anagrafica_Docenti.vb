' Runs the teacher registry window: a main grid of teachers, bound through ConnettiGriglia, and a
' second grid, DgvIstituti, listing the schools mapped to the selected teacher. Toolbar and grid
' commands route into insert, edit, delete, unlink and book-reservation routines; all but insert
' read the first selected teacher row. Deletions and unlinks remove local mapping, class, teacher
' and schedule rows, and repeat the removal on the remote GALTADEX tables when the school belongs
' to this agency. After a change, the shared cached table _DtDocenti is set to Nothing before the
' grid is rebound, and the _inLoading flag keeps selection logic idle until the Shown handler has
' finished. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports DevExpress.XtraSplashScreen
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.DATABASE
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.UTILITY
Imports CALRIRIA.UTILITY.MESSAGE
Imports EvteRio
Imports EvteRio.Windows


Public Class Frm_Anagrafica_Docenti
    ''' <summary>
    ''' True until the Shown handler finishes; while it is set, SelezionaRiga returns "-1" and tab
    ''' changes are ignored, so events raised during the first bind do nothing.
    ''' </summary>
    Private _inLoading As Boolean = True
    Private _LocationYAperto As Integer = 137
    Private _LocationYChiuso As Integer = 100

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Binds the teacher grid once the form is visible, inside a wait form that is opened only if
    ''' none is already showing and closed afterwards; only then is _inLoading cleared.
    ''' </summary>
    Private Sub Frm_Anagrafica_Docenti_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If

        ConnettiGriglia()

        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If

        _inLoading = False
    End Sub


    ''' <summary>
    ''' Fills the school grid for one teacher code and reapplies the user's visible-column list. The
    ''' list is re-read from the GrigliaDocentiistituti configuration on every call, so changes
    ''' saved by the column-settings dialog show on the next load. An empty result disables the
    ''' unlink button; this method never re-enables it, only SelezionaRiga does.
    ''' </summary>
    Private Sub CaricaMappaDocente(iDocente As String)
        Dim Dt As DataTable = CARICAMENTODATI.Docenti.MappaScuolaDocente(iDocente)

        DgvIstituti.FillWithData(Dt)

        ModuleListoOF._ListCampiIstitutiDocenti.Clear()
        ' The shared list in ModuleListoOF is replaced, not merged, so code that reads it later
        ' sees only the latest configuration.
        ModuleListoOF._ListCampiIstitutiDocenti = ObtaFen.XmlFile.Config.ListaCampi.GetListCampi(ModuleFileGrid.GrigliaDocentiistituti)
        ObtaFen.GestoreForm.Griglie.SettaCampiVisibili(DgvIstituti, ModuleListoOF._ListCampiIstitutiDocenti)
        If Dt.Rows.Count = 0 Then
            If TSgancia.Enabled = True Then
                TSgancia.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the teacher grid through SetInterfaccia with the ANAGRAFICA_DOCENTI mask, passing
    ''' this form; each refresh of the teacher grid in this form goes through here.
    ''' </summary>
    Private Sub ConnettiGriglia()
        uGrigliaDocenti.SetInterfaccia(COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.ANAGRAFICA_DOCENTI, "", False, False, False, Me)
    End Sub

    ''' <summary>
    ''' Opens the book-reservation dialog modally for the fiscal code of the first selected teacher;
    ''' extra selected rows are ignored, and the dialog is disposed once it closes.
    ''' </summary>
    Private Sub PrenotaLibri()
        Dim indexrow() As Integer = uGrigliaDocenti.GetSelectedRows

        If indexrow.Length = 0 Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "E' Necessario Selezionare almeno un Docente", COSTANTI.Interfacce.Messaggio.Tipo.OK)
            Exit Sub
        End If

        Dim iCodiceDocente As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Codice").ToString
        Dim iCodFis As String = uGrigliaDocenti.GetCellValue(indexrow(0), "CodFis").ToString
        Dim FormPrenotaLibri As New ORDINI.FORM.FRM_ADD_PRENOTAZIONE("", iCodFis)
        FormPrenotaLibri.ShowDialog(Me)
        FormPrenotaLibri.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for one teacher at one school, keyed by the Codice and CodSede_Scuole
    ''' of the selected row.
    ''' </summary>
    Private Sub ChiamaModifica()
        Dim indexrow() = uGrigliaDocenti.GetSelectedRows

        If indexrow.Length = 0 Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "E' Necessario Selezionare almeno un Docente", COSTANTI.Interfacce.Messaggio.Tipo.OK)
            Exit Sub
        End If

        ' The school grid is loaded for the first selected teacher before the multi-selection
        ' check, so it refreshes even when the edit is then refused.
        CaricaMappaDocente(uGrigliaDocenti.GetCellValue(indexrow(0), "Codice").ToString)

        If indexrow.Length > 1 Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "E' possibile selezionare una riga per volta per l'operazione di modifica ", COSTANTI.Interfacce.Messaggio.Tipo.OK)
            Exit Sub
        End If


        Dim Codice As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Codice").ToString
        Dim CodSede As String = uGrigliaDocenti.GetCellValue(indexrow(0), "CodSede_Scuole").ToString

        Dim Form As New Frm_Anagrafica_Add(Codice, CodSede)
        Form.ShowDialog()
        ' On a confirmed save, the MdiForm's TimercontrolliRemoti interval is set to 9990000, the
        ' cached teacher table is dropped and the grid is rebound under a wait form. Unlike
        ' ChiamaInserimento, this path does not call CaricaTuttiiDocenti first.
        If Form._Esito = True Then
            My.Forms.MdiForm.TimercontrolliRemoti.Interval = 9990000
            STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti = Nothing

            If Not WaitManager.IsSplashFormVisible Then
                WaitManager.ShowWaitForm()
            End If
            ConnettiGriglia()
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If

        End If
        Form.Dispose()


    End Sub

    ''' <summary>
    ''' Opens the add dialog with no key. On success, it drops the cached table, reloads every
    ''' teacher with CaricaTuttiiDocenti("") and rebinds without a wait form; the dialog is disposed
    ''' either way.
    ''' </summary>
    Private Sub ChiamaInserimento()
        Dim Form As New Frm_Anagrafica_Add()
        Form.ShowDialog()
        If Form._Esito = True Then
            My.Forms.MdiForm.TimercontrolliRemoti.Interval = 9990000
            STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti = Nothing

            CARICAMENTODATI.Docenti.CaricaTuttiiDocenti("")
            ConnettiGriglia()
        End If
        Form.Dispose()
    End Sub


    ''' <summary>
    ''' Removes one teacher-school link locally and, for partner-association schools, remotely. An
    ''' empty school code stops before anything is deleted. Schedules are deleted by fiscal code
    ''' only when the teacher record itself is dropped.
    ''' </summary>
    Private Sub CancellaDocenteConSede(iCodiceDocente As String, iCodiceFiscale As String, iCodSede As String)
        ' The check runs before any object is built, so a row without a school code leaves every
        ' table untouched.
        If String.IsNullOrEmpty(iCodSede) = True Then
            System.Windows.Forms.MessageBox.Show("Codice Sede non Ben selezionato", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim cDocentemappe As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
        Dim cDocenteClassi As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI
        Dim cDocenteOrario As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEORARIO

        Dim cDocente As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        ' The school is read for the global social year; its xAlnerel flag and xSocio code decide
        ' the remote step at the end.
        Dim SedeScolastica As New DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche(iCodSede, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)
        Dim ISAlnerel As Boolean = SedeScolastica.xAlnerel
        Dim CodiceSocio As String = SedeScolastica.xSocio

        ' Clearing the shared error text here discards any message from the school lookup, so the
        ' deletions start from an empty error.
        Errori._GenericError = ""

        '<<<<<<<< ----------------  strutture_locali-------------------<<<<<<<<<<<<<<<<<
        cDocentemappe._Cancella_ByCodiceDocenteCodScuola(iCodiceDocente, iCodiceFiscale, iCodSede, Errori._GenericError)
        ' Mapping rows for this teacher and school, then class rows by fiscal code and school, are
        ' removed before anything is counted, so the counts below reflect only the teacher's
        ' remaining schools.
        cDocenteClassi._Cancella_ByCodiceFiscale_E_codScuola(iCodiceFiscale, iCodSede, Errori._GenericError)

        cDocente.Codice = iCodiceDocente
        ' TotDocenti holds the teacher records with this code; it is captured before the teacher
        ' record can be deleted, and the remote branch reuses it.
        Dim TotDocenti As DataTable = cDocente._GetRecordSoloDocenti(cDocente, False, "", Errori._GenericError)
        ' Map rows left for the code mean the teacher still works at another school.
        cDocentemappe = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
        cDocentemappe.Codice_Docenti = iCodiceDocente
        Dim xDtDocentiMappa As DataTable = cDocentemappe._GetRecord(cDocentemappe, False, Errori._GenericError)

        ' Example: a teacher mapped to schools A and B and removed from A still has B's map rows,
        ' so the record and schedule survive; a teacher mapped only to A, with one record, loses
        ' both.
        Dim xcount As Integer = TotDocenti.Rows.Count
        ' The teacher record itself is dropped only when exactly one record exists for this code
        ' and no other school keeps him.
        If xcount = 1 AndAlso xDtDocentiMappa.Rows.Count = 0 Then
            'Il Professore che si sta cancellando , non è piu nella mappa scuole locale , quindi lo si deve cancellare dalle strutture locali
            Dim esito As Boolean = cDocente._Cancella_ByCodiceDocente(iCodiceDocente, Errori._GenericError)
            ' Schedule rows are removed by fiscal code rather than by teacher code.
            cDocenteOrario._Cancella_ByCodFisDocente(iCodiceFiscale, Errori._GenericError)

        End If

        ' Remote removal runs only when the school is flagged xAlnerel and its trimmed xSocio,
        ' converted with CDbl, equals this agency's Idagenzia; the length check keeps an empty
        ' code away from CDbl.
        If ISAlnerel Then
            If CodiceSocio.Trim.Length > 0 Then
                If CDbl(CodiceSocio.Trim) = InfoAzienda._DatiAziendali.Idagenzia Then

                    Dim cDocMappe As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPA
                    Dim cDocClasse As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPACLASSI
                    Dim cDocenteOrarioRemoto As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO
                    Dim cDocenteRemoto As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE

                    ' Remote mapping and class rows are removed for the current calendar year,
                    ' with the user's remote-test flag, whatever the teacher's count.
                    cDocMappe._Cancella_ByCodiceFiscale_E_CodSede(iCodiceFiscale, iCodSede, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                    cDocClasse._Cancella_ByCodiceFiscaleECodScuola(iCodiceFiscale, iCodSede, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)


                    ' xcount2 reads the same table as xcount, so the remote teacher and schedule
                    ' are deleted exactly when the local ones were.
                    Dim xcount2 As Integer = TotDocenti.Rows.Count
                    If xcount2 = 1 AndAlso xDtDocentiMappa.Rows.Count = 0 Then
                        Dim esito As Boolean = cDocenteRemoto._Cancella_ByCodiceFiscale(iCodiceFiscale, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                        cDocenteOrarioRemoto._Cancella_ByCodFisDocente(iCodiceFiscale, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)

                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the first selected teacher from the school on that row after a confirmation that
    ''' names the teacher and institute; extra selected rows are ignored.
    ''' </summary>
    Private Sub ChiamaCancellazione()
        Dim indexrow = uGrigliaDocenti.GetSelectedRows

        If indexrow.Length = 0 Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "E' Necessario Selezionare almeno un Docente Da CAncellare", COSTANTI.Interfacce.Messaggio.Tipo.OK)
            Exit Sub
        End If

        Dim Codice As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Codice").ToString
        Dim CodFis As String = uGrigliaDocenti.GetCellValue(indexrow(0), "CodFis").ToString
        Dim Denominazione As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Denominazione").ToString
        Dim Presidenza As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Presidenza").ToString
        Dim CodSede As String = uGrigliaDocenti.GetCellValue(indexrow(0), "CodSede_Scuole").ToString

        If CalririaMessageBox.ShowDomanda("Sicuro", "Sicuro di voler Cancellare il docente <b>" & Denominazione & " Per l'Istituto " & Presidenza & "</b>?<br/>L'operazione non sarà ripristinabile") = DialogResult.No Then Exit Sub


        Dim cDocentemappe As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA

        Dim cDocente As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE(Codice, Errori._GenericError)
        cDocentemappe.Codice_Docenti = Codice

        ' All deletion work is delegated; afterwards, the cached table is dropped and the grid
        ' rebound, without CaricaTuttiiDocenti or a wait form.
        CancellaDocenteConSede(Codice, CodFis, CodSede)

        STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti = Nothing
        ConnettiGriglia()
    End Sub

    ''' <summary>
    ''' Unlinks the selected teacher from one school. Returns False when a guard or the confirmation
    ''' stops it, and True after the grids are refreshed. The school unlinked is CodSede_Scuole from
    ''' the teacher grid's first selected row; a selected DgvIstituti row is required, but its
    ''' values are not read.
    ''' </summary>
    Private Function SganciaMappaScuola() As Boolean

        If DgvIstituti.SelectedRows.Count = 0 Then
            CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare una Riga Da Mappa Scuola Da Sganciare")
            Return False
        End If

        Dim indexrow() = uGrigliaDocenti.GetSelectedRows

        If indexrow.Length = 0 Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "E' Necessario Selezionare almeno un Docente Da CAncellare", COSTANTI.Interfacce.Messaggio.Tipo.OK)
            Return False
        End If

        Dim Codice As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Codice").ToString
        Dim CodFis As String = uGrigliaDocenti.GetCellValue(indexrow(0), "CodFis").ToString
        Dim Denominazione As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Denominazione").ToString
        Dim Presidenza As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Presidenza").ToString
        Dim CodSede As String = uGrigliaDocenti.GetCellValue(indexrow(0), "CodSede_Scuole").ToString


        If CalririaMessageBox.ShowDomanda("Sicuro", "Sicuro di voler Sganciare il docente <b>" & Denominazione & " Per l'Istituto " & Presidenza & "</b>?<br/>L'operazione non sarà ripristinabile") = DialogResult.No Then
            Return False
        End If

        Dim cDocentemappe As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
        Dim cDocenteClassi As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI
        Dim cDocenteMappalocale As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA_LOCALE
        Dim cDocenteClassilocale As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI_LOCALE

        Dim cDocente As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Dim EliminatoDocentemappa As Boolean = False
        Dim EliminatodaStruttureLocali As Boolean = False
        Dim SedeScolastica As New DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche(CodSede, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)
        Dim ISAlnerel As Boolean = SedeScolastica.xAlnerel
        Dim CodiceSocio As String = SedeScolastica.xSocio

        Errori._GenericError = ""

        ' Unlike CancellaDocenteConSede, the _LOCALE mapping and class tables are also cleared for
        ' this fiscal code and school.
        cDocentemappe._Cancella_ByCodiceDocenteCodScuola(Codice, CodFis, CodSede, Errori._GenericError)
        cDocenteClassi._Cancella_ByCodiceFiscale_E_codScuola(CodFis, CodSede, Errori._GenericError)
        cDocenteMappalocale._Cancella_ByCodiceFiscaleCodScuola(CodFis, CodSede, Errori._GenericError)
        cDocenteClassilocale._Cancella_ByCodiceFiscale_E_codScuola(CodFis, CodSede, Errori._GenericError)

        '<<<<<<<< ----------------  strutture_locali-------------------<<<<<<<<<<<<<<<<<

        cDocentemappe = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
        cDocentemappe.Codice_Docenti = Codice

        ' Remaining mapping rows for the code decide whether the teacher record goes; with rows
        ' left, only the links are removed.
        Dim xDtDocentiMappa = cDocentemappe._GetRecord(cDocentemappe, False, Errori._GenericError)
        If xDtDocentiMappa.Rows.Count = 0 Then
            ' qeusto docente non è stato assegnato residualmente ad altri istituti , se ne puo fare a meno per tale utente 
            EliminatodaStruttureLocali = True

            ' Here the record for this code and school is deleted first and the total is counted
            ' afterwards, so schedules go only when zero records remain. Example: a teacher with
            ' records for two schools and no map rows left loses the one for CodSede; the other
            ' survives, so the schedule is kept.
            cDocente._Cancella_ByCodiceDocenteeCodSede(Codice, CodSede, Errori._GenericError)


            cDocente = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
            cDocente.Codice = Codice

            Dim TotDocenti As DataTable = cDocente._GetRecordSoloDocenti(cDocente, False, "", Errori._GenericError)
            If TotDocenti.Rows.Count = 0 Then
                EliminatoDocentemappa = True
                Dim cDocOrari As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEORARIO
                cDocOrari._Cancella_ByCodFisDocente(CodFis, Errori._GenericError)
            End If

        End If

        ' Remote deletions run only when the school is flagged xAlnerel and its xSocio equals this
        ' agency's Idagenzia. CDbl throws on a non-numeric xSocio. Remote calls are keyed by
        ' Now.Year, not by AnnoSocialeGlobale.
        If ISAlnerel Then
            If CodiceSocio.Trim.Length > 0 Then
                If CDbl(CodiceSocio.Trim) = InfoAzienda._DatiAziendali.Idagenzia Then

                    Dim cDocMappe As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPA
                    Dim cDocClasse As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPACLASSI
                    cDocMappe._Cancella_ByCodiceFiscale_E_CodSede(CodFis, CodSede, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                    cDocClasse._Cancella_ByCodiceFiscaleECodScuola(CodFis, CodSede, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)

                    ' The remote teacher is deleted whenever the local map became empty, even if
                    ' other local teacher records remain; the remote schedule follows only when
                    ' none remain.
                    If EliminatodaStruttureLocali = True Then
                        Errori._GenericError = ""

                        Dim cDocenteRemoto As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE
                        cDocenteRemoto._Cancella_ByCodiceFiscale(CodFis, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                    End If

                    If EliminatoDocentemappa = True Then
                        Dim CDocenteOrario As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO
                        CDocenteOrario._Cancella_ByCodFisDocente(CodFis, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                    End If

                End If
            End If
        End If


        ' SelezionaRiga receives the teacher code, so it skips the grid read and reloads the
        ' school grid for that teacher before the main grid is rebuilt.
        Dim IndiceRiga As Integer = -1

        SelezionaRiga(IndiceRiga, Codice)

        STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti = Nothing
        CARICAMENTODATI.Docenti.CaricaTuttiiDocenti("")
        ConnettiGriglia()
        Return True
    End Function

    ''' <summary>
    ''' Returns the teacher code whose school grid it loaded. While loading, or with no selected
    ''' row, it returns "-1". Without a Codice, it reads the first selected teacher row, updates the
    ''' label, enables TSgancia and shows the xAlnerel state, but leaves the code empty, so the
    ''' school grid is not reloaded and an empty string is returned. With a Codice, it only reloads
    ''' the school grid for that code.
    ''' </summary>
    Private Function SelezionaRiga(IndiceSelezionato As Integer, Optional Codice As String = "") As String
        If _inLoading = True Then Return CStr(-1)

        Dim CodiceDocenteSelezionato As String = ""

        If Codice.Trim.Length = 0 Then
            Dim indexrow() = uGrigliaDocenti.GetSelectedRows

            If indexrow.Length = 0 Then
                Return CStr(-1)
            End If
            IndiceSelezionato = indexrow(0)
            CodiceDocenteSelezionato = ""

            Dim iCodiceDocente As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Codice").ToString
            Dim CodFis As String = uGrigliaDocenti.GetCellValue(indexrow(0), "CodFis").ToString
            Dim Denominazione As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Denominazione").ToString
            Dim Presidenza As String = uGrigliaDocenti.GetCellValue(indexrow(0), "Presidenza").ToString
            Dim CodSede As String = uGrigliaDocenti.GetCellValue(indexrow(0), "CodSede_Scuole").ToString
            Dim xAlnerel = uGrigliaDocenti.GetCellValue(indexrow(0), "xAlnerel").ToString

            Label_Docente_SELEZIONATO.Text = "Docente Selezionato : " & Denominazione
            Label_Docente_SELEZIONATO.ForeColor = Color.Navy
            TSgancia.Enabled = True

            ' The cell text is uppercased and compared with "TRUE", so a Boolean cell reading True
            ' shows SI in green; any other text shows NO in red.
            Select Case xAlnerel.ToUpper
                Case "TRUE"
                    LabelXUsoAnrpe.Text = "(*) PER ALNEREL (SI)"
                    LabelXUsoAnrpe.ForeColor = Color.DarkGreen
                Case Else
                    LabelXUsoAnrpe.Text = "(*) PER ALNEREL (NO)"
                    LabelXUsoAnrpe.ForeColor = Color.Red
            End Select
        Else
            CodiceDocenteSelezionato = Codice
        End If

        If CodiceDocenteSelezionato.Trim.Length > 0 Then
            Errori._GenericError = ""
            CaricaMappaDocente(CodiceDocenteSelezionato)
        End If

        Return CodiceDocenteSelezionato
    End Function

#Region "-------------------SELEZIONE DATI---------------------"
    Private Sub Tminimizza_Click(sender As Object, e As EventArgs) Handles Tminimizza.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Tadd_Click(sender As Object, e As EventArgs) Handles Tadd.Click
        ChiamaInserimento()
    End Sub

    Private Sub TModifica_Click(sender As Object, e As EventArgs) Handles TModifica.Click
        ChiamaModifica()
    End Sub

    Private Sub TCancella_Click(sender As Object, e As EventArgs) Handles TCancella.Click
        ChiamaCancellazione()
    End Sub

    Private Sub TSgancia_Click(sender As Object, e As EventArgs) Handles TSgancia.Click
        SganciaMappaScuola()
    End Sub

    ''' <summary>
    ''' Reloads all teachers and rebinds the grid under a wait form, which is opened only if none is
    ''' already showing.
    ''' </summary>
    Private Sub TSincronizza_Click(sender As Object, e As EventArgs) Handles TSincronizza.Click
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If
        CARICAMENTODATI.Docenti.CaricaTuttiiDocenti("")
        ConnettiGriglia()

        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
    End Sub

    Private Sub TEsci_Click(sender As Object, e As EventArgs) Handles TEsci.Click
        Me.Close()
    End Sub

#End Region

    Private Sub DgvClienti_SelectionChanged(sender As Object, e As EventArgs)
        If _inLoading = True Then Exit Sub
    End Sub

    Private Sub DgvClienti_DoubleClick(sender As Object, e As EventArgs)
        ChiamaModifica()
    End Sub

    ''' <summary>
    ''' A row double-click in the teacher grid opens the edit dialog; other commands are ignored.
    ''' </summary>
    Private Sub uGrigliaDocenti_RequestCommand(sender As Object, sCommand As COSTANTI.Interfacce.XtraGrid.Eventi, e As EventArgs) Handles uGrigliaDocenti.RequestCommand
        Select Case sCommand
            Case COSTANTI.Interfacce.XtraGrid.Eventi.DoppioClickRiga
                ChiamaModifica()
        End Select
    End Sub
    ''' <summary>
    ''' The grid's context toolbar raises Prenota_Libri to start a book reservation for the selected
    ''' teacher.
    ''' </summary>
    Private Sub uGrigliaDocenti_RequestCommandTxDestro(sender As Object, sCommand As COSTANTI.Interfacce.ToolBar.Eventi, e As EventArgs) Handles uGrigliaDocenti.RequestCommandTxDestro
        Select Case sCommand
            Case COSTANTI.Interfacce.ToolBar.Eventi.Prenota_Libri
                Me.PrenotaLibri()

        End Select
    End Sub

    ''' <summary>
    ''' Only the second tab opens the column-settings dialog for the school grid. A teacher must be
    ''' selected because, once the dialog closes, the school grid is reloaded for that teacher and
    ''' CaricaMappaDocente re-reads the saved column list.
    ''' </summary>
    Private Sub Tx_AggiugiEliminaColonne_Click(sender As Object, e As EventArgs) Handles Tx_AggiugiEliminaColonne.Click
        Dim Form As New FrmSettingColonneGrid
        Select Case TAB_Control.SelectedTabIndex
            Case 0

            Case 1
                Dim indexrow() = uGrigliaDocenti.GetSelectedRows

                If indexrow.Length = 0 Then
                    System.Windows.Forms.MessageBox.Show(Me, "Attenzione. " & vbNewLine & "E' Necessario Selezionare almeno un Docente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Form._CaptionForm = "Modifica Campi da visualizzare ISTITUTI DOCENTI"
                Form._XmlFile = ModuleFileGrid.GrigliaDocentiistituti
                Form.ShowDialog()

                CaricaMappaDocente(uGrigliaDocenti.GetCellValue(indexrow(0), "Codice").ToString)
        End Select
    End Sub

    Private Sub Tx_NuovaRiga_Click(sender As Object, e As EventArgs) Handles Tx_NuovaRiga.Click
        ChiamaInserimento()
    End Sub

    Private Sub TX_Modifica_Click(sender As Object, e As EventArgs) Handles TX_Modifica.Click
        ChiamaModifica()
    End Sub

    ''' <summary>
    ''' Switching to the first tab disables the unlink button. Switching to the second refreshes the
    ''' selected-teacher labels through SelezionaRiga, which re-enables the button when a teacher is
    ''' selected but does not reload the school grid on this path.
    ''' </summary>
    Private Sub TAB_Control_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles TAB_Control.SelectedTabChanged
        If _inLoading = True Then Exit Sub
        Select Case TAB_Control.SelectedTabIndex
            Case 0
                TSgancia.Enabled = False
            Case 1
                Dim IndiceRiga As Integer = -1

                SelezionaRiga(IndiceRiga)
        End Select
    End Sub
End Class
