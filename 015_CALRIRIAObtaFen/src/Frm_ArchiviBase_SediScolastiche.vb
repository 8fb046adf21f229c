' Runs the school-sites archive screen: a main grid of sites loaded from a shared cached table, a
' collapsible side panel whose tabs show the selected site's branch sites or teachers, and
' toolbar-driven edits and printouts. Selecting a site row, or switching tab, runs SelezionaRiga,
' which stores the site code in _CodiceSedeSelezionatao and binds the grid on the visible tab. The
' teacher-grid commands depend on that stored code and on the current grid selections. When they
' succeed, the add, edit, unlink and send paths reload the shared teacher cache and reselect a
' row, so the side grid shows the change. The three print routines build a DataSet of site,
' school, teacher and specialization tables for the preview form. The _InLoading flag keeps the
' selection and resize handlers idle until the form has been shown.
Option Compare Text
Imports CALRIRIA.ObtaFen.Errori
Imports DevComponents.DotNetBar
Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.COSTANTI.Interfacce

Public Class Frm_ArchiviBase_SediScolastiche
    ''' <summary>
    ''' True from construction until the end of the Shown handler. While it is set, SelezionaRiga
    ''' and Panel_AltriDati_ExpandedChanged return at once, so events raised during
    ''' InitializeComponent or the first data load do nothing.
    ''' </summary>
    Private _InLoading As Boolean = True
    ''' <summary>
    ''' Site code of the last row handled by SelezionaRiga, or empty when no usable row was found.
    ''' The teacher grid's Nuovo command refuses to run while it is blank, and both teacher dialogs
    ''' receive it as the site.
    ''' </summary>
    Private _CodiceSedeSelezionatao As String = ""
    ''' <summary>
    ''' Width in pixels that the side panel takes from the main grid. Expanding or collapsing the
    ''' panel shifts the grid width by this value minus 30.
    ''' </summary>
    Dim _xlarghezzaPanel As Integer = 900
    Private cProvince As New DATABASE.Mapping.DATI.TBL.TBL_Province
    Private cComuni As New DATABASE.Mapping.DATI.TBL.TBL_COMUNI
    Private cPresidenze As New DATABASE.Mapping.DATI.TBL.TBL_Scuole
    Private cDocenteMappa As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
    Private iDtComuni As DataTable
    Private iDtPresidenze As New DataTable("PRESIDENZE")
    Private iDwPresidenze As DataView
    ''' <summary>
    ''' Filled by BindMappa: a copy of one school's grouped adoption rows with NumAlunni added, and
    ''' a view over that copy.
    ''' </summary>
    Private iDtMappaScuola As DataTable
    Private iDwMappaScuola As DataView
    Private iDtPlessiScuola As DataTable
    Private iDWPlessiScuola As DataView
    ''' <summary>
    ''' View over the adopted-book list of the last school passed to PreBindElencoLibri.
    ''' </summary>
    Private iDwAdozioniLibri As DataView
    ''' <summary>
    ''' Province id of the selected site row, -1 until a row with a non-empty IDProvincia is
    ''' handled. SelezionaRiga keeps the previous value when the cell is empty.
    ''' </summary>
    Private iIdProvinciaSelezionata As Integer = -1
    Private iTipoScuolaSelezionato As String = ""
    Private ICodiceSedeSelezioato As String = ""
    Private _FlagClickProvinceSvuotato As Boolean = False
    Private _FlagClickComuneSvuotatot As Boolean = False
    ''' <summary>
    ''' Sets _InLoading before InitializeComponent, so handlers fired while the designer builds the
    ''' controls are ignored. Also clears the shared error text.
    ''' </summary>
    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        _InLoading = True
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Errori._GenericError = ""

    End Sub
    Private Sub Frm_Adozioni_Visualizza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Tells the toolbar which screen it serves, before any data is loaded in the Shown
        ' handler.
        uToolBar.SetInterfaccia = TipoTabelle.Gestione.SediScolastiche
    End Sub
    Private Sub Frm_Adozioni_Visualizza_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Data loads in Shown rather than Load, so the window is already on screen. The splash
        ' form is closed both in CaricaDatiGriglia and here, and each close first checks that the
        ' splash is visible.
        CaricaDatiGriglia()
        Me.WindowState = FormWindowState.Maximized
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        ' The counter reads as filtered count "su" total count; for example, " Record 12 su 40"
        ' when the grid's filter shows 12 of 40 rows.
        uToolBar.SetRisultatoRecord = " Record " & Me.ucgriglia.GetRecordCountFilter.ToString & " su " & Me.ucgriglia.GetRecordCountTabella.ToString
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        ' Cleared last: only from this point do row selection and panel resizing react.
        _InLoading = False
    End Sub
    Private Sub CaricaDatiGriglia()
        Dim IdGriglia As Integer = 1
        Dim iErrore As String = ""
        ' Reloads the shared sites table through the loading module. An error text returned in
        ' iErrore is shown, but the routine goes on with whatever the shared table holds.
        CALRIRIA.CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(iErrore)
        If iErrore.Trim.Length > 0 Then MessageBox.Show(iErrore)
        Dim idtSedi As DataTable = CALRIRIA.STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche
        ' With the only-with-teachers box ticked, a filtered copy is built through a separate
        ' DataView and ToTable, so the shared cached table itself stays unfiltered. For example, a
        ' site with CONTA_DOC_TOT = 0 is dropped from the copy only.
        If CK_SOLO_DOCENTI.Checked Then
            Dim vw As DataView = idtSedi.AsDataView
            vw.RowFilter = "CONTA_DOC_TOT>0"
            idtSedi = vw.ToTable
        End If
        ' Grid id 1 and the SediScolastiche table type are passed to the grid control together
        ' with the table.
        Me.ucgriglia.SetDataTable(IdGriglia, idtSedi, TipoTabelle.Gestione.SediScolastiche)
        System.Threading.Thread.Sleep(50)
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub
#Region "Funzioni"
    ''' <summary>
    ''' Opens the edit dialog modally for one site code. The whole grid is reloaded only when the
    ''' dialog reports success through _Esito; the function then returns True, and returns False on
    ''' cancel.
    ''' </summary>
    Private Function ModificaRiga(ByVal iCodSede As String)
        Dim frm As New Frm_Modifica_SediScolastiche(iCodSede)
        frm.ShowDialog(Me)
        If Not frm._Esito Then Return False
        CaricaDatiGriglia()

        Return True
    End Function
    Private Sub BindMappa(ByVal iCodiceScuola As String, ByVal iIstituto As String)
        ' Each RowFilter on the shared adoption and school-map views is cleared and then set to
        ' one school code, so those shared views stay filtered to this school after the call.
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.RowFilter = ""
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.RowFilter = " CodScuola='" & iCodiceScuola & "'"
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.MappaScuola._DwMappaScuola.RowFilter = ""
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.MappaScuola._DwMappaScuola.RowFilter = " CodScuola='" & iCodiceScuola & "'"
        ' The filtered grouped adoptions are copied into a new table, so the NumAlunni column
        ' added next is never added to the shared source.
        iDtMappaScuola = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.ToTable
        AggiungiColonna_GrigliaMappa(iDtMappaScuola)
        Dim i As Integer = 0
        ' Rows are paired by position: the i-th row of the filtered map view supplies Alunni for
        ' the i-th row of the copied adoption table. The loop therefore relies on the copy having
        ' at least as many rows as the map view.
        For i = 0 To CALRIRIA.STRUTTURE.InfoDataTable.DATI.MappaScuola._DwMappaScuola.Count - 1
            iDtMappaScuola.Rows(i).Item("NumAlunni") = CALRIRIA.STRUTTURE.InfoDataTable.DATI.MappaScuola._DwMappaScuola(i).Item("Alunni")
        Next

        iDwMappaScuola = iDtMappaScuola.AsDataView
    End Sub
    Private Sub BindPlessi(ByVal iCodiceSede As String, ByVal indiceGriglia As Integer)
        '//1 Carica la lista dei Plessi associata allo istituto.
        Me.UGrigliaPlessi.SetIdentificatoreRiferimento = iCodiceSede
        Me.UGrigliaPlessi.SetInterfaccia(indiceGriglia) = TipoTabelle.Gestione.Plessi
    End Sub
    ''' <summary>
    ''' The offline banner counts every teacher with isOVHUpdated=0 and xAlnerel=1 across all
    ''' schools, not only the selected one.
    ''' </summary>
    Private Sub BindDocenti(ByVal iCodiceScuola As String, ByVal iindiceGriglia As Integer)
        ' Same order as BindPlessi: the reference code is set first, then the interface call runs
        ' with the index forwarded from SelezionaRiga.
        Me.uGrigliaDocenti.SetIdentificatoreRiferimento = iCodiceScuola
        Me.uGrigliaDocenti.SetInterfaccia(iindiceGriglia) = TipoTabelle.Gestione.Docenti
        Dim iDocente As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Errori._GenericError = ""
        ' Count(*) comes back as a one-row, one-column table, and its single cell drives the
        ' banner.
        Dim dt As DataTable = iDocente._GetParametrico(" Count(*) ", " isOVHUpdated=0 and xAlnerel=1", "", "", Errori._GenericError)
        ' A count of zero hides and blanks the banner. Any other count, for example 3, shows "CI
        ' SONO 3 DOCENTI INSERITI OFF LINE" plus a click prompt; clicking the banner runs
        ' Label_ALARM_Click.
        If dt.Rows(0).Item(0) = 0 Then
            Label_ALARM.Visible = False
            Label_ALARM.Text = ""
        Else
            Label_ALARM.Visible = True
            Label_ALARM.Text = "CI SONO " & dt.Rows(0).Item(0) & " DOCENTI INSERITI OFF LINE<br/>" & "CLICCA SUL BANNER PER AVVIARE L'ARCHIVIAZIONE SUL SERVER REMOTO"
        End If
        ' DoEvents lets the banner and the grid repaint before the caller continues.
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Private Sub PreBindElencoLibri(ByVal iCodiceScuola As String)
        Errori._GenericError = ""
        ' Loads the selected school's adopted-book list with the flag set to False, and keeps only
        ' a view over it in iDwAdozioniLibri.
        Dim iDtLibri As DataTable = InfoAdozioni._cAdozioni._GetElencoLibriAdozioniByCodScuola(iCodiceScuola, False, "", Errori._GenericError)
        iDwAdozioniLibri = iDtLibri.AsDataView
    End Sub
    Private Sub AggiungiColonna_GrigliaMappa(ByRef idt As DataTable)
        ' NumAlunni is typed as String, so BindMappa stores the Alunni values as text.
        idt.Columns.Add("NumAlunni", Type.GetType("System.String"))
    End Sub
#End Region
#Region "Griglia"
    ''' <summary>
    ''' Handles the main sites grid. Change refreshes the toolbar count, Modifica and a cell double
    ''' click open the edit dialog, DblClick re-runs SelezionaRiga with index -1, and Nuovo does
    ''' nothing.
    ''' </summary>
    Private Sub ucgriglia_RequestCommand(sender As Object, sCommand As GrigliaTemplate.Eventi, e As EventArgs) Handles ucgriglia.RequestCommand
        Dim iCodSede As String
        Select Case sCommand
            Case GrigliaTemplate.Eventi.Change
                '//Codice per cambiare dinamicamente il numero dei record.
                Me.uToolBar.SetRisultatoRecord = Me.ucgriglia.GetRecordCountFilter.ToString & " su " & Me.ucgriglia.GetRecordCountTabella.ToString
            Case GrigliaTemplate.Eventi.Modifica, GrigliaTemplate.Eventi.CellDoubleClick
                iCodSede = Me.ucgriglia.GetRigaSelezionata.Cells("codsede").Value.ToString
                ModificaRiga(iCodSede)
            Case GrigliaTemplate.Eventi.Nuovo
            Case GrigliaTemplate.Eventi.DblClick
                ' Index -1 means no particular teacher row is requested when the side grid is
                ' rebound.
                SelezionaRiga(-1)
        End Select
    End Sub
    ''' <summary>
    ''' Handles the side teacher grid. Every branch works either on the site stored in
    ''' _CodiceSedeSelezionatao or on the main grid's selection.
    ''' </summary>
    Private Sub uGrigliaDocenti_RequestCommand(sender As Object, sCommand As GrigliaTemplate.Eventi, e As EventArgs) Handles uGrigliaDocenti.RequestCommand
        Select Case sCommand
            Case GrigliaTemplate.Eventi.Nuovo
                ' A blank stored site code means SelezionaRiga has found no usable site row, so
                ' there is no site to attach a new teacher to.
                If _CodiceSedeSelezionatao.Trim.Length = 0 Then
                    CalririaMessageBox.ShowInformazione("Attenzione", "Nessuna Riga Selezionata")
                    Exit Sub
                End If

                '//Inserisci nuovo docente
                Dim indiceRiga As Integer = -1
                ' The current teacher row index is captured before the dialog opens. With no
                ' selected row, the access throws, the catch swallows it, and the index stays -1.
                Try
                    indiceRiga = Me.uGrigliaDocenti.GetRigaSelezionata.Index
                Catch ex As Exception
                End Try
                ' An empty first argument opens the dialog for a new teacher, attached to the
                ' stored site.
                Dim frm As New Frm_Anagrafica_Add("", _CodiceSedeSelezionatao)

                frm.ShowDialog(Me)
                If Not frm._Esito Then Exit Sub
                ' The timer interval change and the full teacher reload, sorted by DataMod and
                ' then DataIns descending, run only after the dialog has confirmed a save.
                My.Forms.MdiForm.TimercontrolliRemoti.Interval = 999000
                CALRIRIA.CARICAMENTODATI.Docenti.CaricaTuttiiDocenti(" DataMod desc ,DataIns  desc")
                ' Indexes 0 and -1 both fall through to SelezionaRiga(0); only a positive captured
                ' index is passed on. For example, row 4 rebinds with 4.
                If indiceRiga > 0 Then
                    SelezionaRiga(indiceRiga)
                Else
                    SelezionaRiga(0)
                End If
                ' After rebinding, the grid moves to its first row, whatever index was passed
                ' above.
                Me.uGrigliaDocenti.VaiPrimaRiga()
            Case GrigliaTemplate.Eventi.Modifica
                ' Unlike Nuovo, editing needs a selected teacher row. Its Codice cell and its
                ' index are read before the dialog, so the same position can be rebound
                ' afterwards.
                If uGrigliaDocenti.GetRigaSelezionata Is Nothing Then
                    CalririaMessageBox.ShowInformazione("Attenzione", "Nessuna Riga <b>Docente</b> Selezionata")
                    Exit Sub
                End If
                Dim Codice As String = uGrigliaDocenti.GetRigaSelezionata.Cells("Codice").Value
                Dim indice As Integer = uGrigliaDocenti.GetRigaSelezionata.Index
                Dim frm As New Frm_Anagrafica_Add(Codice, _CodiceSedeSelezionatao)
                frm.ShowDialog(Me)
                If Not frm._Esito Then Exit Sub
                My.Forms.MdiForm.TimercontrolliRemoti.Interval = 999000
                CALRIRIA.CARICAMENTODATI.Docenti.CaricaTuttiiDocenti(" DataMod desc ,DataIns  desc")
                ' Rebinds with the edited row's index, with no VaiPrimaRiga call afterwards.
                SelezionaRiga(indice)
            Case GrigliaTemplate.Eventi.SganciaMappaAdozione
                SganciaMappaScuola()
            Case GrigliaTemplate.Eventi.InviaOnLine
                InviaDocentiOVH()
            Case GrigliaTemplate.Eventi.Change
                ' The teacher counter uses the total table count, not the filtered count.
                Me.Label_NUMERO_DOCENTI.Text = "NUMERO DOCENTI : " & Me.uGrigliaDocenti.GetRecordCountTabella

        End Select
    End Sub
    ''' <summary>
    ''' Unlinks the selected teachers from the site selected in the main grid, after the user
    ''' confirms. It deletes their local map, class-map and local-copy rows, removes the teacher
    ''' record and timetable once nothing else references them, and repeats the deletions on the
    ''' remote tables for qualifying schools. Returns False when a selection is missing or the user
    ''' answers No, and True after the teacher cache is reloaded.
    ''' </summary>
    Private Function SganciaMappaScuola() As Boolean
        ' Both grids need a selection: the main grid supplies the site, and the teacher grid
        ' supplies the teachers to unlink.
        If ucgriglia.GetRigheSelezionate Is Nothing OrElse ucgriglia.GetRigheSelezionate.Count = 0 Then
            CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare una istituto Da Sedi Scolastiche")
            Return False
        End If
        If Me.uGrigliaDocenti.GetRigheSelezionate Is Nothing OrElse Me.uGrigliaDocenti.GetRigheSelezionate.Count = 0 Then
            CalririaMessageBox.ShowInformazione("Attenzione", "Nessuna Riga <b>Docente</b> Selezionata")
            Return False
        End If
        ' The confirmation names how many teachers are selected and the Presidenza of the first
        ' one. Answering No stops before anything is deleted.
        If CalririaMessageBox.ShowDomanda("Sicuro", "Sicuro di voler Sganciare  <b>" & Me.uGrigliaDocenti.GetRigheSelezionate.Count & "</b> Docenti " &
                                       " Per l'Istituto <b>" & Me.uGrigliaDocenti.GetRigheSelezionate(0).Cells("Presidenza").Value & "</b>?<br/>" &
                                       "L'operazione non sarà ripristinabile") = DialogResult.No Then Return False
        ' Index of the first selected teacher, kept so the grid can be rebound at the same
        ' position at the end.
        Dim indiceRecord As Integer = Me.uGrigliaDocenti.GetRigheSelezionate(0).Index

        Dim CodiceSede As String = ucgriglia.GetRigheSelezionate(0).Cells("Codsede").Value.ToString
        ' The site record is loaded once, for the current working year. Its xAlnerel and xSocio
        ' values decide the remote deletions for every teacher in the loop.
        Dim cScuola As New DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche(CodiceSede, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)
        ' Each selected teacher row is processed in turn, using its codice and CodFis cells.
        For i As Integer = 0 To Me.uGrigliaDocenti.GetRigheSelezionate.Count - 1
            Dim CodiceDocenti As String = Me.uGrigliaDocenti.GetRigheSelezionate(i).Cells("codice").Value.ToString
            Dim CodiceFiscaleDocente As String = Me.uGrigliaDocenti.GetRigheSelezionate(i).Cells("CodFis").Value.ToString
            Dim cDocenteMappa As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
            Dim cDocenteClasseMappa As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI
            Dim cDocenteMappaLocale As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA_LOCALE
            Dim cDocenteClasseMappaLocale As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI_LOCALE
            Dim cDocente As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
            Dim jCancellaSoloDocente As Boolean = False
            Dim iCancellaMappa As Boolean = False
            Dim iXAlnerel As Boolean = cScuola.xAlnerel
            Dim iXsocio As String = cScuola.xSocio

            Errori._GenericError = ""

            ' The four map deletions run for every teacher and this site, keyed by code plus
            ' fiscal code or by fiscal code alone. Their errors go to the shared error text, which
            ' is not checked between calls.
            cDocenteMappa._Cancella_ByCodiceDocenteCodScuola(CodiceDocenti, CodiceFiscaleDocente, CodiceSede, Errori._GenericError)
            cDocenteClasseMappa._Cancella_ByCodiceFiscale_E_codScuola(CodiceFiscaleDocente, CodiceSede, Errori._GenericError)
            cDocenteMappaLocale._Cancella_ByCodiceFiscaleCodScuola(CodiceFiscaleDocente, CodiceSede, Errori._GenericError)
            cDocenteClasseMappaLocale._Cancella_ByCodiceFiscale_E_codScuola(CodiceFiscaleDocente, CodiceSede, Errori._GenericError)
            ' A fresh mapper with only Codice_Docenti set looks for any map rows this teacher
            ' still has at any site. Finding none means the teacher is no longer linked anywhere.
            cDocenteMappa = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
            cDocenteMappa.Codice_Docenti = CodiceDocenti
            Dim DtMappaDOcente As DataTable = cDocenteMappa._GetRecord(cDocenteMappa, False, Errori._GenericError)
            If DtMappaDOcente.Rows.Count = 0 Then
                iCancellaMappa = True
                ' With no map rows left, the teacher record for this site is deleted. A query by
                ' Codice then checks whether any teacher record remains; if none does, the
                ' timetable is deleted by fiscal code and jCancellaSoloDocente is set.
                cDocente._Cancella_ByCodiceDocenteeCodSede(CodiceDocenti, CodiceSede, Errori._GenericError)
                cDocente = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
                cDocente.Codice = CodiceDocenti
                Dim dtDOcente As DataTable = cDocente._GetRecordSoloDocenti(cDocente, False, "", Errori._GenericError)
                If dtDOcente.Rows.Count = 0 Then
                    jCancellaSoloDocente = True
                    Dim CDocenteOrario As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEORARIO
                    CDocenteOrario._Cancella_ByCodFisDocente(CodiceFiscaleDocente, Errori._GenericError)
                End If
            End If
            ' The remote copies are touched only when the school is flagged xAlnerel and its xSocio
            ' equals this agency's id. The remote teacher is deleted only when the local map
            ' emptied, and the remote timetable only when the local teacher record is gone too.
            If iXAlnerel Then
                If iXsocio.Trim.Length > 0 Then
                    ' xSocio is trimmed and converted with CDbl before it is compared with the
                    ' agency id; for example, " 17 " matches an Idagenzia of 17.
                    If CDbl(iXsocio.Trim) = InfoAzienda._DatiAziendali.Idagenzia Then
                        Dim cOvhDocenteMappa As New OVH.GALTADEX.TBL.TBL_DOCENTEMAPPA
                        Dim cOvhDocenteMAppaClassi As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPACLASSI
                        ' The remote calls take the working year and
                        ' InfoUtente.FlagConnessioneRemotaTest along with the fiscal code and the
                        ' site code.
                        cOvhDocenteMappa._Cancella_ByCodiceFiscale_E_CodSede(CodiceFiscaleDocente, CodiceSede, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                        cOvhDocenteMAppaClassi._Cancella_ByCodiceFiscaleECodScuola(CodiceFiscaleDocente, CodiceSede, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                        If iCancellaMappa Then
                            ' The shared error text is cleared only here, before the remote
                            ' teacher deletion, so any earlier message is discarded at this point.
                            Errori._GenericError = ""
                            Dim cOvhDocente As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE
                            cOvhDocente._Cancella_ByCodiceFiscale(CodiceFiscaleDocente, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                        End If
                        If jCancellaSoloDocente Then
                            Dim cOvhDocenteOrario As New OVH.GALTADEX.TBL.TBL_DOCENTEORARIO
                            cOvhDocenteOrario._Cancella_ByCodFisDocente(CodiceFiscaleDocente, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                        End If

                    End If
                End If
            End If
        Next
        ' The cached teacher table is set to Nothing and then reloaded with an empty sort, whereas
        ' the other paths reload with DataMod and DataIns descending.
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti = Nothing
        Call CARICAMENTODATI.Docenti.CaricaTuttiiDocenti("")
        ' Rebinding with the saved site code and index refreshes the teacher tab directly, without
        ' going through SelezionaRiga.
        Me.BindDocenti(CodiceSede, indiceRecord)
        Return True
    End Function
    Private Function InviaDocentiOVH()
        ' Sending is refused when the working year is earlier than the year of the system clock,
        ' with the message naming that working year.
        If CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale < Now.Year Then
            MessageBox.Show("Operazione non possibile da archivio storico " & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale)
            Return False
        End If
        ' The site comes from the first selected main-grid row, not from _CodiceSedeSelezionatao.
        Dim CodiceSedeSelezionata As String = ucgriglia.GetRigheSelezionate(0).Cells("codsede").Value.ToString
        For i As Integer = 0 To Me.uGrigliaDocenti.GetRigheSelezionate.Count - 1
            Dim CodiceDocenti As String = Me.uGrigliaDocenti.GetRigheSelezionate(i).Cells("codice").Value.ToString
            Dim CodiceFiscaleDocente As String = Me.uGrigliaDocenti.GetRigheSelezionate(i).Cells("CodFis").Value.ToString
            ' Opens one modal dialog per selected teacher, with the code, fiscal code, site and
            ' both trailing flags set to True. The dialogs appear one after another in selection
            ' order.
            Dim frm As New Frm_Anagrafica_Add(CodiceDocenti, CodiceFiscaleDocente, CodiceSedeSelezionata, True, True)
            frm.ShowDialog(Me)
        Next
        ' The reload and the reselection happen once, after all dialogs, whatever each dialog
        ' returned.
        My.Forms.MdiForm.TimercontrolliRemoti.Interval = 999000
        CALRIRIA.CARICAMENTODATI.Docenti.CaricaTuttiiDocenti(" DataMod desc ,DataIns  desc")
        SelezionaRiga(0)
        Me.uGrigliaDocenti.VaiPrimaRiga()
        Return True
    End Function
    ''' <summary>
    ''' Central selection handler: it reads the selected main-grid row, binds the tab that is
    ''' showing, and stores the site code. It returns at once while loading, and indiceGriglia is
    ''' only passed on to the bind routines.
    ''' </summary>
    Private Sub SelezionaRiga(ByVal indiceGriglia As Integer)
        If _InLoading Then Exit Sub
        ' The wait form opened here is closed on every exit path below, each close first checking
        ' that it is visible.
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        Dim iCodiceSede As String = ""
        Dim strIDProvincia As String = ""
        Try
            ' Any exception while reading the cells, such as having no selected row, is swallowed
            ' and leaves iCodiceSede empty. Binding is then skipped and the stored code becomes
            ' empty.
            iCodiceSede = ucgriglia.GetRigaSelezionata.Cells("CodSede").Value.ToString
            If String.IsNullOrEmpty(iCodiceSede) Then
                If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
                Exit Sub
            End If
            strIDProvincia = ucgriglia.GetRigaSelezionata.Cells("IDProvincia").Value.ToString
            ' IDProvincia is converted with CInt only when its text is non-empty, so an empty cell
            ' keeps the previous iIdProvinciaSelezionata.
            If Not String.IsNullOrEmpty(strIDProvincia) Then iIdProvinciaSelezionata = CInt(ucgriglia.GetRigaSelezionata.Cells("IDProvincia").Value)
        Catch ex As Exception
            ' i record all'interno della griglia non sono cambiati
        End Try
        If iCodiceSede.Trim.Length > 0 Then
            ' Tab index 0 binds the branch sites and index 1 binds the teachers. Any other tab
            ' binds nothing, but the site code is still stored.
            Select Case Tab_AltriDAti.SelectedTabIndex
                Case 0
                    BindPlessi(iCodiceSede, indiceGriglia)
                Case 1
                    BindDocenti(iCodiceSede, indiceGriglia)
            End Select
        End If
        ' The code is stored even when empty; that is how the teacher Nuovo command learns that no
        ' site is selected.
        Me._CodiceSedeSelezionatao = iCodiceSede
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub
    Private Sub SelezionaRigaDocentePerCodice(ByVal iCodice As String)
    End Sub

    ''' <summary>
    ''' Builds the print DataSet for one site and opens the preview modally under iTipoStampa. It
    ''' holds SedeScolastica from the site record, Scuole with per-class counts, Docenti with a
    ''' legend number for each experimentation/specialization pair, and DettaglioSpecializzazioni.
    ''' </summary>
    Private Sub Stampa(iCodiceSede As String, iTipoStampa As String)
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        Dim dsStampa As New DataSet
        Dim dtPlessi As DataTable
        Dim dtScuole As DataTable
        Dim dtDocentiMadre As DataTable
        Dim dtDettaglioSpec As DataTable
        Dim cSedeScuola As New DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche
        Dim cScuola As New DATABASE.Mapping.DATI.TBL.TBL_Scuole
        Dim cMappa As New DATABASE.Mapping.DATI.TBL.TBL_MappaScuola
        Dim cDocenti As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Dim cTipoSperimentazione As New DATABASE.Mapping.DATI.TBL.TBL_COMBINAZIONI_TIPO_SPRSPE
        cSedeScuola.CodSede = iCodiceSede
        ' The site record is fetched for the current working year. Four text columns are added for
        ' the report header fields.
        dtPlessi = cSedeScuola._GetRecord(cSedeScuola, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, "", "", Errori._GenericError)
        dtPlessi.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        dtPlessi.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        dtPlessi.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        dtPlessi.Columns.Add("LegendaPedice", Type.GetType("System.String"))
        Dim iHasCodiceDescrizioneSperimentazione As New Hashtable
        Dim strLegendaPadice As String = ""
        dtPlessi.TableName = "SedeScolastica"
        WaitManager.SetWaitFormDescription("Caricamento Dettaglio Scuola ")
        '//////////////////////////////////////////////////////////////////////////////////
        '// Carica Tab Scuola
        '//////////////////////////////////////////////////////////////////////////////////
        cScuola.CodSede = iCodiceSede
        ' Every school under the site is loaded by CodSede. Ten Int32 columns, C1 to C5 and A1 to
        ' A5, receive class counts and pupil sums for classes 1 to 5.
        dtScuole = cScuola._GetRecord(cScuola, False, "", Errori._GenericError)
        dtScuole.Columns.Add("C1", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C2", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C3", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C4", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C5", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A1", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A2", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A3", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A4", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A5", Type.GetType("System.Int32"))
        ' Each query returns one aggregate row: C counts map rows with that class number and A
        ' sums Alunni. For a class with no rows, COUNT gives 0 while SUM gives NULL; for example,
        ' C3 = 0 and A3 = DBNull.
        Dim _Colonne As String = "COUNT(MappaScuola.Classe) AS C,SUM(MappaScuola.Alunni) A"
        For i As Integer = 0 To dtScuole.Rows.Count - 1
            ' Single quotes in the school code are doubled before the code is embedded in the SQL
            ' text; for example, O'X becomes O''X.
            Dim iCodSc As String = CStr(dtScuole.Rows(i).Item("CodScuola")).Replace("'", "''")
            Dim strWhere As String = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=1"
            Dim dt As DataTable = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C1") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A1") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=2"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C2") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A2") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=3"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C3") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A3") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=4"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C4") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A4") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=5"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C5") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A5") = dt.Rows(0).Item("A")
            ' The progress text shows the school's position; for example, "Caricamento Dettaglio
            ' Scuola 2 Di 5".
            WaitManager.SetWaitFormDescription("Caricamento Dettaglio Scuola " & (i + 1) & " Di " & dtScuole.Rows.Count)
        Next
        dtScuole.TableName = "Scuole"
        '//////////////////////////////////////////////////////////////////////////////////
        '// Carica tab Docenti
        '//////////////////////////////////////////////////////////////////////////////////
        Errori._GenericError = ""
        WaitManager.SetWaitFormDescription("Caricamento Docenti")
        ' Loads the site's teachers joined to the class map and subjects, sorted by sort,
        ' Denominazione, Classe and Sezione. A result of Nothing counts as failure: the wait form
        ' is closed, the shared error text is shown, and the routine exits.
        dtDocentiMadre = cDocenti._GetRecordConMappaClassieMaterie_FoglioScuola(cDocenti, iCodiceSede, "", True, "sort,Denominazione,Classe,Sezione", Errori._GenericError)
        If dtDocentiMadre Is Nothing Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            MessageBox.Show("Errore (GetRecordConMappaClassieMaterie_FoglioScuola):" & Errori._GenericError, "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' APICE will hold, for each teacher row, the legend number of its
        ' experimentation/specialization pair.
        dtDocentiMadre.Columns.Add("APICE", Type.GetType("System.Int32"))
        Dim vw As DataView = dtDocentiMadre.AsDataView
        ' Takes the distinct pairs of the two codes. Each pair's position plus one becomes its
        ' legend number; for example, the third distinct pair is number 3.
        Dim iCodicSperimentazione As DataTable = vw.ToTable(True, "CodiceSperim_Mappa", "CodiceSpecializ_Mappa")
        iCodicSperimentazione.Columns.Add("Numero", Type.GetType("System.Int32"))
        ' Collects the quoted code combinations that the detail query looks up.
        Dim strInSperim As String = ""
        WaitManager.SetWaitFormDescription("Caricamento Legenda ")
        For i As Integer = 0 To iCodicSperimentazione.Rows.Count - 1
            Try
                Dim CodiceSperimentazione As String = ""
                Dim CodiceSpecializazzione As String = ""
                Dim ChiaveCodice As String = ""
                ' An empty or blank code is replaced by ".".
                If String.IsNullOrEmpty(iCodicSperimentazione.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim) Then
                    CodiceSperimentazione = "."
                Else
                    CodiceSperimentazione = iCodicSperimentazione.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim
                End If
                If String.IsNullOrEmpty(iCodicSperimentazione.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                    CodiceSpecializazzione = "."
                Else
                    CodiceSpecializazzione = iCodicSperimentazione.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim
                End If
                ChiaveCodice = CodiceSperimentazione.Trim & "|" & CodiceSpecializazzione.Trim
                ChiaveCodice = ChiaveCodice.Trim
                ' Blank parts become "." so the key is never empty and the two blank positions
                ' stay distinct: "" + "AB" gives ".|AB", and both blank gives ".|.". Keys that
                ' collide after trimming make Hashtable.Add throw; the catch skips that pair, so
                ' its codes get no legend entry and the numbers keep a gap.
                iHasCodiceDescrizioneSperimentazione.Add(ChiaveCodice, i + 1)
                ' Dots are stripped for display. Sperim "X" with a blank Specializ gives "X ".
                ' With both codes blank the result is " ", which trims to empty and becomes
                ' "[Vuoto]". Dots inside real codes are removed as well.
                Dim _Descrizione As String = IIf(CodiceSperimentazione.Trim.Length > 0, CodiceSperimentazione.Trim.Replace(".", "").Trim & " ", "") & IIf(CodiceSpecializazzione.ToString.Length > 0, CodiceSpecializazzione.ToString.Trim.Replace(".", "").Trim, "").ToString.Trim
                If _Descrizione.Trim.Length = 0 Then
                    _Descrizione = "[Vuoto]"
                End If
                ' The legend is markup text, for example "<b>1</b>=X ;<b>2</b>=[Vuoto];", and it
                ' is later copied onto every SedeScolastica row.
                strLegendaPadice &= "<b>" & i + 1 & "</b>=" & _Descrizione & ";"
                ' Both concatenation orders of each pair are added as quoted SQL literals with
                ' quotes doubled, so a combination stored either way matches. For example, the
                ' pair X and "." adds ".X" and "X.".
                strInSperim &= "'" & CodiceSpecializazzione.Replace("'", "''") & CodiceSperimentazione.Replace("'", "''") & "',"
                strInSperim &= "'" & CodiceSperimentazione.Replace("'", "''") & CodiceSpecializazzione.Replace("'", "''") & "',"
            Catch ex As Exception
            End Try
        Next
        Errori._GenericError = ""
        ' Drops the trailing comma, leaving a list such as '.X','X.' for the detail query.
        If strInSperim.Trim.Length > 0 And strInSperim.EndsWith(",") Then strInSperim = strInSperim.Substring(0, strInSperim.Trim.Length - 1)
        dtDettaglioSpec = cTipoSperimentazione._GetRecord_DettaglioCodiceDescrizione(strInSperim, Errori._GenericError)
        dtPlessi.TableName = "SedeScolastica"
        WaitManager.SetWaitFormDescription("Caricamento Sedi Scolastiche ")
        ' Each site row gets the program version, the school-year label and the same legend text.
        For i As Integer = 0 To dtPlessi.Rows.Count - 1
            dtPlessi.Rows(i).Item("VersioneProgramma") = InfoUtente.Version
            ' A DarkGreen back color on the selected site row picks the year pair that starts at
            ' the working year; otherwise the pair ends at it. For a working year Y, the label is
            ' "Y/Y+1" or "Y-1/Y", because + and - bind tighter than &.
            If Me.ucgriglia.GetRigaSelezionata.CellStyle.BackColor = Color.DarkGreen Then
                dtPlessi.Rows(i).Item("AnnoScolastico") = CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale & "/" & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1
            Else
                dtPlessi.Rows(i).Item("AnnoScolastico") = CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 1 & "/" & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale
            End If
            dtPlessi.Rows(i).Item("LegendaPedice") = strLegendaPadice
        Next
        ' A second pass gives each teacher row the legend number of its own pair, building the key
        ' the same way as the first loop.
        For i As Integer = 0 To dtDocentiMadre.Rows.Count - 1
            Dim CodiceSperimentazione As String = ""
            Dim CodiceSpecializazzione As String = ""
            Dim ChiaveCodice As String = ""
            If String.IsNullOrEmpty(dtDocentiMadre.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim) Then
                CodiceSperimentazione = "."
            Else
                CodiceSperimentazione = dtDocentiMadre.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim
            End If
            If String.IsNullOrEmpty(dtDocentiMadre.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                CodiceSpecializazzione = "."
            Else
                CodiceSpecializazzione = dtDocentiMadre.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim
            End If
            ChiaveCodice = CodiceSperimentazione.Trim & "|" & CodiceSpecializazzione.Trim
            ChiaveCodice = ChiaveCodice.Trim
            ' A key missing from the hashtable yields Nothing, whose ToString throws; the catch
            ' then leaves APICE as DBNull for that row.
            Try
                dtDocentiMadre.Rows(i).Item("APICE") = CInt(iHasCodiceDescrizioneSperimentazione(ChiaveCodice).ToString)
            Catch ex As Exception
                Dim _err = ex.ToString
            End Try
        Next
        dtDocentiMadre.TableName = "Docenti"

        dtDettaglioSpec.TableName = "DettaglioSpecializzazioni"
        ' The table names set above are the names that the report and the relation refer to.
        dsStampa.Tables.Add(dtPlessi)
        dsStampa.Tables.Add(dtScuole)
        dsStampa.Tables.Add(dtDocentiMadre)
        dsStampa.Tables.Add(dtDettaglioSpec)
        WaitManager.SetWaitFormDescription("Preparazione Foglio Stampa ")
        Select Case iTipoStampa
            Case "StampaSediScolasticheFoglioScuola"
                ' Only this print type gets the relation from SedeScolastica.CodSede to
                ' Docenti.CodSede_Scuole. ADO.NET also creates a unique constraint and a
                ' foreign-key constraint by default, so every teacher's CodSede_Scuole has to
                ' appear among the site rows.
                dsStampa.Relations.Add("CodSede_DOCENTI", dsStampa.Tables("SedeScolastica").Columns("CodSede"), dsStampa.Tables("Docenti").Columns("CodSede_Scuole"))
        End Select
        WaitManager.SetWaitFormDescription("Caricamento della Stampa In Corso")
        ' The preview form receives the print type and the DataSet. The wait form is closed before
        ' the modal preview appears, and the preview is disposed once it closes.
        Dim _Frm As New FrmAntePrimaStampe(iTipoStampa, False, "", Nothing, dsStampa, False, False, "", "")
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        _Frm.ShowDialog(Me)
        _Frm.Dispose()
    End Sub
    ''' <summary>
    ''' Prepares the same data as Stampa, plus a SIGLA_MAT subject abbreviation for each teacher row
    ''' and numbered slot columns for slots 1 to 3. The preview always opens under the fixed _Nuova
    ''' report name, and the relation is added only when iTipoStampa carries that same name.
    ''' </summary>
    Private Sub Stampa_Nuova(iCodiceSede As String, iTipoStampa As String)
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        Dim dsStampa As New DataSet
        Dim dtPlessi As DataTable
        Dim dtScuole As DataTable
        Dim dtDocentiMadre As DataTable
        Dim dtDettaglioSpec As DataTable
        Dim cSedeScuola As New DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche
        Dim cScuola As New DATABASE.Mapping.DATI.TBL.TBL_Scuole
        Dim cMappa As New DATABASE.Mapping.DATI.TBL.TBL_MappaScuola
        Dim cDocenti As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Dim cTipoSperimentazione As New DATABASE.Mapping.DATI.TBL.TBL_COMBINAZIONI_TIPO_SPRSPE
        Dim cMaterie As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MATERIESIDI
        ' The whole subject table is loaded once, and its view is re-filtered for each teacher row
        ' below.
        Dim dtMateria As DataTable = cMaterie._GetRecord(cMaterie, False, Errori._GenericError)
        Dim vwMateria As DataView = dtMateria.AsDataView
        cSedeScuola.CodSede = iCodiceSede
        dtPlessi = cSedeScuola._GetRecord(cSedeScuola, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, "", "", Errori._GenericError)
        dtPlessi.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        dtPlessi.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        dtPlessi.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        dtPlessi.Columns.Add("LegendaPedice", Type.GetType("System.String"))
        Dim iHasCodiceDescrizioneSperimentazione As New Hashtable
        Dim strLegendaPadice As String = ""
        dtPlessi.TableName = "SedeScolastica"
        WaitManager.SetWaitFormDescription("Caricamento Dettaglio Scuola ")
        '//////////////////////////////////////////////////////////////////////////////////
        '// Carica Tab Scuola
        '//////////////////////////////////////////////////////////////////////////////////
        cScuola.CodSede = iCodiceSede
        dtScuole = cScuola._GetRecord(cScuola, False, "", Errori._GenericError)
        dtScuole.Columns.Add("C1", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C2", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C3", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C4", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C5", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A1", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A2", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A3", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A4", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A5", Type.GetType("System.Int32"))
        ' The same five per-class aggregate queries as in Stampa, with the same DBNull sum for an
        ' empty class.
        Dim _Colonne As String = "COUNT(MappaScuola.Classe) AS C,SUM(MappaScuola.Alunni) A"
        For i As Integer = 0 To dtScuole.Rows.Count - 1
            Dim iCodSc As String = CStr(dtScuole.Rows(i).Item("CodScuola")).Replace("'", "''")
            Dim strWhere As String = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=1"
            Dim dt As DataTable = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C1") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A1") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=2"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C2") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A2") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=3"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C3") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A3") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=4"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C4") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A4") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=5"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C5") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A5") = dt.Rows(0).Item("A")
            WaitManager.SetWaitFormDescription("Caricamento Dettaglio Scuola " & (i + 1) & " Di " & dtScuole.Rows.Count)
        Next
        dtScuole.TableName = "Scuole"
        '//////////////////////////////////////////////////////////////////////////////////
        '// Carica tab Docenti
        '//////////////////////////////////////////////////////////////////////////////////
        Errori._GenericError = ""
        WaitManager.SetWaitFormDescription("Caricamento Docenti")
        ' The same teacher query and the same failure exit as in Stampa.
        dtDocentiMadre = cDocenti._GetRecordConMappaClassieMaterie_FoglioScuola(cDocenti, iCodiceSede, "", True, "sort,Denominazione,Classe,Sezione", Errori._GenericError)
        If dtDocentiMadre Is Nothing Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            MessageBox.Show("Errore (GetRecordConMappaClassieMaterie_FoglioScuola):" & Errori._GenericError, "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        dtDocentiMadre.Columns.Add("APICE", Type.GetType("System.Int32"))
        dtDocentiMadre.Columns.Add("SIGLA_MAT", Type.GetType("System.String"))
        For ii = 1 To 3
            dtDocentiMadre.Columns.Add("Classe_" & ii.ToString, GetType(Int32))
            dtDocentiMadre.Columns.Add("Apice_" & ii.ToString, GetType(Int32))
            dtDocentiMadre.Columns.Add("Sezione_" & ii.ToString, GetType(String))
            dtDocentiMadre.Columns.Add("Sigla_Mat_" & ii.ToString, GetType(String))
        Next
        Dim vw As DataView = dtDocentiMadre.AsDataView
        ' Distinct code pairs, numbered by position as in Stampa.
        Dim iCodicSperimentazione As DataTable = vw.ToTable(True, "CodiceSperim_Mappa", "CodiceSpecializ_Mappa")
        iCodicSperimentazione.Columns.Add("Numero", Type.GetType("System.Int32"))
        Dim strInSperim As String = ""
        WaitManager.SetWaitFormDescription("Caricamento Legenda ")
        For i As Integer = 0 To iCodicSperimentazione.Rows.Count - 1
            Try
                Dim CodiceSperimentazione As String = ""
                Dim CodiceSpecializazzione As String = ""
                Dim ChiaveCodice As String = ""
                If String.IsNullOrEmpty(iCodicSperimentazione.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim) Then
                    CodiceSperimentazione = "."
                Else
                    CodiceSperimentazione = iCodicSperimentazione.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim
                End If
                If String.IsNullOrEmpty(iCodicSperimentazione.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                    CodiceSpecializazzione = "."
                Else
                    CodiceSpecializazzione = iCodicSperimentazione.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim
                End If
                ' Here the key joins the two parts with no separator; for example, "X" and "."
                ' give "X.", and the second pass builds keys the same way. The pairs "A"+"BC" and
                ' "AB"+"C" both give "ABC": the second Add throws, the catch skips that pair's
                ' legend entry, and rows of both pairs get the first pair's number.
                ChiaveCodice = CodiceSperimentazione.Trim & CodiceSpecializazzione.Trim
                ChiaveCodice = ChiaveCodice.Trim
                iHasCodiceDescrizioneSperimentazione.Add(ChiaveCodice, i + 1)
                Dim _Descrizione As String = IIf(CodiceSperimentazione.Trim.Length > 0, CodiceSperimentazione.Trim.Replace(".", "").Trim & " ", "") & IIf(CodiceSpecializazzione.ToString.Length > 0, CodiceSpecializazzione.ToString.Trim.Replace(".", "").Trim, "").ToString.Trim
                If _Descrizione.Trim.Length = 0 Then
                    _Descrizione = "[Vuoto]"
                End If
                strLegendaPadice &= "<b>" & i + 1 & "</b>=" & _Descrizione & ";"
                strInSperim &= "'" & CodiceSpecializazzione.Replace("'", "''") & CodiceSperimentazione.Replace("'", "''") & "',"
                strInSperim &= "'" & CodiceSperimentazione.Replace("'", "''") & CodiceSpecializazzione.Replace("'", "''") & "',"
            Catch ex As Exception
            End Try
        Next
        Errori._GenericError = ""
        If strInSperim.Trim.Length > 0 And strInSperim.EndsWith(",") Then strInSperim = strInSperim.Substring(0, strInSperim.Trim.Length - 1)
        dtDettaglioSpec = cTipoSperimentazione._GetRecord_DettaglioCodiceDescrizione(strInSperim, Errori._GenericError)
        dtPlessi.TableName = "SedeScolastica"
        WaitManager.SetWaitFormDescription("Caricamento Sedi Scolastiche ")
        For i As Integer = 0 To dtPlessi.Rows.Count - 1
            dtPlessi.Rows(i).Item("VersioneProgramma") = InfoUtente.Version
            If Me.ucgriglia.GetRigaSelezionata.CellStyle.BackColor = Color.DarkGreen Then
                dtPlessi.Rows(i).Item("AnnoScolastico") = CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale & "/" & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1
            Else
                dtPlessi.Rows(i).Item("AnnoScolastico") = CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 1 & "/" & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale
            End If
            dtPlessi.Rows(i).Item("LegendaPedice") = strLegendaPadice
        Next
        For i As Integer = 0 To dtDocentiMadre.Rows.Count - 1
            ' A subject abbreviation is set only for rows whose CONTROLLO is "S" in any case; all
            ' other rows get an empty string.
            If dtDocentiMadre.Rows(i).Item("CONTROLLO").ToString.Trim.ToUpper = "S" Then
                ' The subject view is filtered by exact description, with single quotes doubled.
                vwMateria.RowFilter = "DescrizioneMateriaSidi='" & dtDocentiMadre.Rows(i).Item("Disciplina").ToString.Trim.Replace("'", "''") & "'"
                If vwMateria.Count > 0 Then
                    ' A blank SIGLADISC falls back to the discipline text cut to its first 10
                    ' characters; for example, "EDUCAZIONE FISICA" becomes "EDUCAZIONE". When no
                    ' subject row matches, SIGLA_MAT stays DBNull.
                    If vwMateria.Item(0).Item("SIGLADISC").ToString.Trim.Length = 0 Then
                        If dtDocentiMadre.Rows(i).Item("Disciplina").ToString.Trim.Length > 10 Then
                            dtDocentiMadre.Rows(i).Item("SIGLA_MAT") = dtDocentiMadre.Rows(i).Item("Disciplina").ToString.Trim.Substring(0, 10)
                        Else
                            dtDocentiMadre.Rows(i).Item("SIGLA_MAT") = dtDocentiMadre.Rows(i).Item("Disciplina").ToString.Trim
                        End If
                    Else
                        dtDocentiMadre.Rows(i).Item("SIGLA_MAT") = vwMateria.Item(0).Item("SIGLADISC")
                    End If
                End If
            Else
                dtDocentiMadre.Rows(i).Item("SIGLA_MAT") = ""
            End If

            Dim CodiceSperimentazione As String = ""
            Dim CodiceSpecializazzione As String = ""
            Dim ChiaveCodice As String = ""
            If String.IsNullOrEmpty(dtDocentiMadre.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim) Then
                CodiceSperimentazione = "."
            Else
                CodiceSperimentazione = dtDocentiMadre.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim
            End If
            If String.IsNullOrEmpty(dtDocentiMadre.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                CodiceSpecializazzione = "."
            Else
                CodiceSpecializazzione = dtDocentiMadre.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim
            End If
            ChiaveCodice = CodiceSperimentazione.Trim & CodiceSpecializazzione.Trim
            ChiaveCodice = ChiaveCodice.Trim
            Try
                dtDocentiMadre.Rows(i).Item("APICE") = CInt(iHasCodiceDescrizioneSperimentazione(ChiaveCodice).ToString)
            Catch ex As Exception
                Dim _err = ex.ToString
            End Try
        Next
        dtDocentiMadre.TableName = "Docenti"

        dtDettaglioSpec.TableName = "DettaglioSpecializzazioni"
        dsStampa.Tables.Add(dtPlessi)
        dsStampa.Tables.Add(dtScuole)
        dsStampa.Tables.Add(dtDocentiMadre)
        dsStampa.Tables.Add(dtDettaglioSpec)
        WaitManager.SetWaitFormDescription("Preparazione Foglio Stampa ")
        Select Case iTipoStampa
            Case "StampaSediScolasticheFoglioScuola_Nuova"
                dsStampa.Relations.Add("CodSede_DOCENTI", dsStampa.Tables("SedeScolastica").Columns("CodSede"), dsStampa.Tables("Docenti").Columns("CodSede_Scuole"))
        End Select
        WaitManager.SetWaitFormDescription("Caricamento della Stampa In Corso")
        ' The report name is fixed here, while the relation above is added only when iTipoStampa
        ' matches it.
        Dim _Frm As New FrmAntePrimaStampe("StampaSediScolasticheFoglioScuola_Nuova", False, "", Nothing, dsStampa, False, False, "", "")
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        _Frm.ShowDialog(Me)
        _Frm.Dispose()
    End Sub
    ''' <summary>
    ''' Prepares the same tables as Stampa_Nuova, then packs each teacher's rows into lines of up to
    ''' three class slots in a new table, dtMassimoTre. That table replaces the flat teacher table
    ''' in the DataSet, and the preview opens under the fixed V2 report name.
    ''' </summary>
    Private Sub Stampa_Nuova_V2(iCodiceSede As String, iTipoStampa As String)
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        Dim dsStampa As New DataSet
        Dim dtPlessi As DataTable
        Dim dtScuole As DataTable
        Dim dtDocentiMadre As DataTable
        Dim dtDettaglioSpec As DataTable
        Dim cSedeScuola As New DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche
        Dim cScuola As New DATABASE.Mapping.DATI.TBL.TBL_Scuole
        Dim cMappa As New DATABASE.Mapping.DATI.TBL.TBL_MappaScuola
        Dim cDocenti As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Dim cTipoSperimentazione As New DATABASE.Mapping.DATI.TBL.TBL_COMBINAZIONI_TIPO_SPRSPE
        Dim cMaterie As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MATERIESIDI
        ' The subject lookup table is loaded once for the SIGLA_MAT pass further down.
        Dim dtMateria As DataTable = cMaterie._GetRecord(cMaterie, False, Errori._GenericError)
        Dim vwMateria As DataView = dtMateria.AsDataView
        cSedeScuola.CodSede = iCodiceSede
        dtPlessi = cSedeScuola._GetRecord(cSedeScuola, CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, "", "", Errori._GenericError)
        dtPlessi.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        dtPlessi.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        dtPlessi.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        dtPlessi.Columns.Add("LegendaPedice", Type.GetType("System.String"))
        Dim iHasCodiceDescrizioneSperimentazione As New Hashtable
        Dim strLegendaPadice As String = ""
        dtPlessi.TableName = "SedeScolastica"
        WaitManager.SetWaitFormDescription("Caricamento Dettaglio Scuola ")
        '//////////////////////////////////////////////////////////////////////////////////
        '// Carica Tab Scuola
        '//////////////////////////////////////////////////////////////////////////////////
        cScuola.CodSede = iCodiceSede
        dtScuole = cScuola._GetRecord(cScuola, False, "", Errori._GenericError)
        dtScuole.Columns.Add("C1", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C2", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C3", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C4", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C5", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A1", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A2", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A3", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A4", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A5", Type.GetType("System.Int32"))
        Dim _Colonne As String = "COUNT(MappaScuola.Classe) AS C,SUM(MappaScuola.Alunni) A"
        ' The same per-class count and pupil-sum queries as the other two print routines.
        For i As Integer = 0 To dtScuole.Rows.Count - 1
            Dim iCodSc As String = CStr(dtScuole.Rows(i).Item("CodScuola")).Replace("'", "''")
            Dim strWhere As String = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=1"
            Dim dt As DataTable = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C1") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A1") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=2"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C2") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A2") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=3"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C3") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A3") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=4"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C4") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A4") = dt.Rows(0).Item("A")
            strWhere = " CodScuola='" & iCodSc & "' And MappaScuola.Classe=5"
            dt = cMappa._GetParametrico(_Colonne, strWhere, "", "", Errori._GenericError)
            dtScuole.Rows(i).Item("C5") = dt.Rows(0).Item("C")
            dtScuole.Rows(i).Item("A5") = dt.Rows(0).Item("A")
            WaitManager.SetWaitFormDescription("Caricamento Dettaglio Scuola " & (i + 1) & " Di " & dtScuole.Rows.Count)
        Next
        dtScuole.TableName = "Scuole"
        '//////////////////////////////////////////////////////////////////////////////////
        '// Carica tab Docenti
        '//////////////////////////////////////////////////////////////////////////////////
        Errori._GenericError = ""
        WaitManager.SetWaitFormDescription("Caricamento Docenti")
        dtDocentiMadre = cDocenti._GetRecordConMappaClassieMaterie_FoglioScuola(cDocenti, iCodiceSede, "", True, "sort,Denominazione,Classe,Sezione", Errori._GenericError)
        If dtDocentiMadre Is Nothing Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            MessageBox.Show("Errore (GetRecordConMappaClassieMaterie_FoglioScuola):" & Errori._GenericError, "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        dtDocentiMadre.Columns.Add("APICE", Type.GetType("System.Int32"))
        dtDocentiMadre.Columns.Add("SIGLA_MAT", Type.GetType("System.String"))
        Dim vw As DataView = dtDocentiMadre.AsDataView
        Dim iCodicSperimentazione As DataTable = vw.ToTable(True, "CodiceSperim_Mappa", "CodiceSpecializ_Mappa")
        iCodicSperimentazione.Columns.Add("Numero", Type.GetType("System.Int32"))
        Dim strInSperim As String = ""
        WaitManager.SetWaitFormDescription("Caricamento Legenda ")
        For i As Integer = 0 To iCodicSperimentazione.Rows.Count - 1
            Try
                Dim CodiceSperimentazione As String = ""
                Dim CodiceSpecializazzione As String = ""
                Dim ChiaveCodice As String = ""
                If String.IsNullOrEmpty(iCodicSperimentazione.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim) Then
                    CodiceSperimentazione = "."
                Else
                    CodiceSperimentazione = iCodicSperimentazione.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim
                End If
                If String.IsNullOrEmpty(iCodicSperimentazione.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                    CodiceSpecializazzione = "."
                Else
                    CodiceSpecializazzione = iCodicSperimentazione.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim
                End If
                ' The key has no separator, as in Stampa_Nuova, and the second pass builds the
                ' same form.
                ChiaveCodice = CodiceSperimentazione.Trim & CodiceSpecializazzione.Trim
                ChiaveCodice = ChiaveCodice.Trim
                iHasCodiceDescrizioneSperimentazione.Add(ChiaveCodice, i + 1)
                Dim _Descrizione As String = IIf(CodiceSperimentazione.Trim.Length > 0, CodiceSperimentazione.Trim.Replace(".", "").Trim & " ", "") & IIf(CodiceSpecializazzione.ToString.Length > 0, CodiceSpecializazzione.ToString.Trim.Replace(".", "").Trim, "").ToString.Trim
                If _Descrizione.Trim.Length = 0 Then
                    _Descrizione = "[Vuoto]"
                End If
                strLegendaPadice &= "<b>" & i + 1 & "</b>=" & _Descrizione & ";"
                strInSperim &= "'" & CodiceSpecializazzione.Replace("'", "''") & CodiceSperimentazione.Replace("'", "''") & "',"
                strInSperim &= "'" & CodiceSperimentazione.Replace("'", "''") & CodiceSpecializazzione.Replace("'", "''") & "',"
            Catch ex As Exception
            End Try
        Next
        Errori._GenericError = ""
        If strInSperim.Trim.Length > 0 And strInSperim.EndsWith(",") Then strInSperim = strInSperim.Substring(0, strInSperim.Trim.Length - 1)
        dtDettaglioSpec = cTipoSperimentazione._GetRecord_DettaglioCodiceDescrizione(strInSperim, Errori._GenericError)
        dtPlessi.TableName = "SedeScolastica"
        WaitManager.SetWaitFormDescription("Caricamento Sedi Scolastiche ")
        For i As Integer = 0 To dtPlessi.Rows.Count - 1
            dtPlessi.Rows(i).Item("VersioneProgramma") = InfoUtente.Version
            If Me.ucgriglia.GetRigaSelezionata.CellStyle.BackColor = Color.DarkGreen Then
                dtPlessi.Rows(i).Item("AnnoScolastico") = CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale & "/" & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1
            Else
                dtPlessi.Rows(i).Item("AnnoScolastico") = CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 1 & "/" & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale
            End If
            dtPlessi.Rows(i).Item("LegendaPedice") = strLegendaPadice
        Next
        For i As Integer = 0 To dtDocentiMadre.Rows.Count - 1
            ' The same abbreviation rule as Stampa_Nuova: SIGLADISC, or else up to 10 characters
            ' of Disciplina, and only for rows whose CONTROLLO is "S".
            If dtDocentiMadre.Rows(i).Item("CONTROLLO").ToString.Trim.ToUpper = "S" Then
                vwMateria.RowFilter = "DescrizioneMateriaSidi='" & dtDocentiMadre.Rows(i).Item("Disciplina").ToString.Trim.Replace("'", "''") & "'"
                If vwMateria.Count > 0 Then
                    If vwMateria.Item(0).Item("SIGLADISC").ToString.Trim.Length = 0 Then
                        If dtDocentiMadre.Rows(i).Item("Disciplina").ToString.Trim.Length > 10 Then
                            dtDocentiMadre.Rows(i).Item("SIGLA_MAT") = dtDocentiMadre.Rows(i).Item("Disciplina").ToString.Trim.Substring(0, 10)
                        Else
                            dtDocentiMadre.Rows(i).Item("SIGLA_MAT") = dtDocentiMadre.Rows(i).Item("Disciplina").ToString.Trim
                        End If
                    Else
                        dtDocentiMadre.Rows(i).Item("SIGLA_MAT") = vwMateria.Item(0).Item("SIGLADISC")
                    End If
                End If
            Else
                dtDocentiMadre.Rows(i).Item("SIGLA_MAT") = ""
            End If

            Dim CodiceSperimentazione As String = ""
            Dim CodiceSpecializazzione As String = ""
            Dim ChiaveCodice As String = ""
            If String.IsNullOrEmpty(dtDocentiMadre.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim) Then
                CodiceSperimentazione = "."
            Else
                CodiceSperimentazione = dtDocentiMadre.Rows(i).Item("CodiceSperim_Mappa").ToString.Trim
            End If
            If String.IsNullOrEmpty(dtDocentiMadre.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim) Then
                CodiceSpecializazzione = "."
            Else
                CodiceSpecializazzione = dtDocentiMadre.Rows(i).Item("CodiceSpecializ_Mappa").ToString.Trim
            End If
            ChiaveCodice = CodiceSperimentazione.Trim & CodiceSpecializazzione.Trim
            ChiaveCodice = ChiaveCodice.Trim
            Try
                dtDocentiMadre.Rows(i).Item("APICE") = CInt(iHasCodiceDescrizioneSperimentazione(ChiaveCodice).ToString)
            Catch ex As Exception
                Dim _err = ex.ToString
            End Try
        Next
        ' Clone copies the columns and constraints without any rows. The slot columns are then
        ' added to both tables, so the column-copy loop below finds every source column in the
        ' target.
        Dim dtMassimoTre As DataTable = dtDocentiMadre.Clone
        For ii = 1 To 3
            dtMassimoTre.Columns.Add("Classe_" & ii.ToString, GetType(Int32))
            dtMassimoTre.Columns.Add("Apice_" & ii.ToString, GetType(Int32))
            dtMassimoTre.Columns.Add("Sezione_" & ii.ToString, GetType(String))
            dtMassimoTre.Columns.Add("Sigla_Mat_" & ii.ToString, GetType(String))
            dtDocentiMadre.Columns.Add("Classe_" & ii.ToString, GetType(Int32))
            dtDocentiMadre.Columns.Add("Apice_" & ii.ToString, GetType(Int32))
            dtDocentiMadre.Columns.Add("Sezione_" & ii.ToString, GetType(String))
            dtDocentiMadre.Columns.Add("Sigla_Mat_" & ii.ToString, GetType(String))
        Next
        ' Rows are grouped by Codice, read as String through Field(Of String); each group keeps
        ' the order of the sorted source.
        Dim groups = dtDocentiMadre.AsEnumerable.GroupBy(Function(r) r.Field(Of String)("Codice"))
        For Each group In groups
            Dim rows = group.ToList
            ' Each output row takes up to three consecutive rows of one teacher. For example, 7
            ' rows produce output rows for i = 0, 3 and 6, and the last one has only slot 1
            ' filled, with slots 2 and 3 left DBNull.
            For i As Integer = 0 To rows.Count - 1 Step 3
                Dim nr As DataRow = dtMassimoTre.NewRow()
                ' Copio Info *NON Variabili*
                For Each col As DataColumn In dtDocentiMadre.Columns
                    ' Every column is copied from the group's first row, whatever i is, so the
                    ' shared fields, Classe and Sezione included, always come from that first row.
                    ' The slot columns copied here are still DBNull and are filled below.
                    nr(col.ColumnName) = rows(0).Item(col.ColumnName)
                Next
                nr.Item("Classe_1") = rows(i).Item("Classe")
                ' Apice and Sigla_Mat resolve to the APICE and SIGLA_MAT columns, because a
                ' DataTable column lookup ignores case when the name is unique.
                nr.Item("Apice_1") = rows(i).Item("Apice")
                nr.Item("Sezione_1") = rows(i).Item("Sezione")
                nr.Item("Sigla_Mat_1") = rows(i).Item("Sigla_Mat")
                If i + 1 < rows.Count Then
                    nr.Item("Classe_2") = rows(i + 1).Item("Classe")
                    nr.Item("Apice_2") = rows(i + 1).Item("Apice")
                    nr.Item("Sezione_2") = rows(i + 1).Item("Sezione")
                    nr.Item("Sigla_Mat_2") = rows(i + 1).Item("Sigla_Mat")
                End If
                If i + 2 < rows.Count Then
                    nr.Item("Classe_3") = rows(i + 2).Item("Classe")
                    nr.Item("Apice_3") = rows(i + 2).Item("Apice")
                    nr.Item("Sezione_3") = rows(i + 2).Item("Sezione")
                    nr.Item("Sigla_Mat_3") = rows(i + 2).Item("Sigla_Mat")
                End If
                dtMassimoTre.Rows.Add(nr)
            Next
        Next
        ' The packed table takes the name Docenti, so the relation and the report bind to it
        ' instead of to dtDocentiMadre.
        dtMassimoTre.TableName = "Docenti"
        dtDettaglioSpec.TableName = "DettaglioSpecializzazioni"
        dsStampa.Tables.Add(dtPlessi)
        dsStampa.Tables.Add(dtScuole)
        dsStampa.Tables.Add(dtMassimoTre)
        dsStampa.Tables.Add(dtDettaglioSpec)
        WaitManager.SetWaitFormDescription("Preparazione Foglio Stampa ")
        Select Case iTipoStampa
            Case "StampaSediScolasticheFoglioScuola_Nuova_V2"
                ' The relation is the same as in Stampa. The toolbar handler sets iTipoStampa to
                ' this name before calling, so on that path the relation is added.
                dsStampa.Relations.Add("CodSede_DOCENTI", dsStampa.Tables("SedeScolastica").Columns("CodSede"), dsStampa.Tables("Docenti").Columns("CodSede_Scuole"))
        End Select
        WaitManager.SetWaitFormDescription("Caricamento della Stampa In Corso")
        Dim _Frm As New FrmAntePrimaStampe("StampaSediScolasticheFoglioScuola_Nuova_V2", False, "", Nothing, dsStampa, False, False, "", "")
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        _Frm.ShowDialog(Me)
        _Frm.Dispose()
    End Sub
#End Region

    ''' <summary>
    ''' The numeric keypad plus key expands the side panel and minus collapses it;
    ''' Panel_AltriDati_ExpandedChanged then resizes the grid.
    ''' </summary>
    Private Sub Frm_ArchiviBase_SediScolastiche_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Add
                Me.panel_Atridati.Expanded = True
            Case Keys.Subtract
                Me.panel_Atridati.Expanded = False
        End Select
    End Sub

    Private Sub Label_ALARM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_ALARM.Click
        Try
            ' Sends every teacher flagged as offline. A failed ping, or a ping that throws, stops
            ' with the no-connection alarm. A working year earlier than the clock's year stops
            ' with the historical-archive message.
            If My.Computer.Network.Ping(OVHServer.IndirizzoPing) = False Then
                CalririaMessageBox.ShowAllarme("Attenzione", "Operazione Non possibile ... <b>ASSENZA DI CONNESSIONE</b>")
                Exit Sub
            End If
        Catch ex As Exception
            CalririaMessageBox.ShowAllarme("Attenzione", "Operazione Non possibile ... <b>ASSENZA DI CONNESSIONE</b>")
            Exit Sub
        End Try
        If CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale < Now.Year Then
            MessageBox.Show("Operazione non possibile da archivio storico " & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale)
            Exit Sub
        End If
        Dim cDocente As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        ' Selects Codice and CodSede_Scuole of all teachers with isOVHUpdated=0 and xAlnerel=1,
        ' the same filter the banner counts; only column 0, Codice, is used.
        Dim dt As DataTable = cDocente._GetParametrico(" Codice,CodSede_Scuole ", " isOVHUpdated=0 and xAlnerel=1", "", "", Errori._GenericError)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim CodiceDocente As String = dt.Rows(i).Item(0)
            Dim cDocenteMappa As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
            cDocenteMappa.Codice_Docenti = CodiceDocente
            ' Each teacher's map rows give the sites it is linked to. One send dialog opens per
            ' site, with an empty fiscal code and both trailing flags set to True.
            Dim dtmappa As DataTable = cDocenteMappa._GetRecord(cDocenteMappa, False, Errori._GenericError)
            For j As Integer = 0 To dtmappa.Rows.Count - 1
                Dim CodiceSede As String = dtmappa.Rows(j).Item("CodSede_Scuole").ToString
                Dim frm As New Frm_Anagrafica_Add(CodiceDocente, "", CodiceSede, True, True)
                frm.ShowDialog(Me)
            Next
        Next
        ' The reload and the reselection run once, after all dialogs, as in InviaDocentiOVH.
        My.Forms.MdiForm.TimercontrolliRemoti.Interval = 999000
        CALRIRIA.CARICAMENTODATI.Docenti.CaricaTuttiiDocenti(" DataMod desc ,DataIns  desc")
        SelezionaRiga(0)
        Me.uGrigliaDocenti.VaiPrimaRiga()
    End Sub
    ''' <summary>
    ''' Handles the toolbar; Tutti, Nuovo, Cancella and any other value do nothing. Under Option
    ''' Compare Text, the string Select Case branches below compare print types without regard to
    ''' case.
    ''' </summary>
    Private Sub uToolBar_RequestCommand(sender As Object, sCommand As COSTANTI.Interfacce.ToolBar.Eventi, e As EventArgs) Handles uToolBar.RequestCommand
        Select Case sCommand
            Case COSTANTI.Interfacce.ToolBar.Eventi.Tutti
            Case COSTANTI.Interfacce.ToolBar.Eventi.Esci, COSTANTI.Interfacce.ToolBar.Eventi.chiudi
                Me.Close()
                Me.Dispose()
            Case COSTANTI.Interfacce.ToolBar.Eventi.MinimizzaTutto

                Me.WindowState = FormWindowState.Minimized
            Case COSTANTI.Interfacce.ToolBar.Eventi.Nuovo
            Case COSTANTI.Interfacce.ToolBar.Eventi.Modifica
                ' Unlike the grid's own Modifica event, this path checks for a selected row before
                ' reading codsede.
                If ucgriglia.GetRigaSelezionata Is Nothing Then
                    CalririaMessageBox.ShowInformazione("Attenzione", "Selezionare riga da modificare")
                    Exit Sub
                End If
                Dim iCodSede As String = ucgriglia.GetRigaSelezionata.Cells("codsede").Value.ToString
                ModificaRiga(iCodSede)
            Case COSTANTI.Interfacce.ToolBar.Eventi.Cancella
            Case COSTANTI.Interfacce.ToolBar.Eventi.Stampe
                ' Reads the sender's Tag late-bound as a DataRowView carrying tipoStampa, Azione
                ' and NomeReport. Only the STAMPA action is handled.
                Dim tag As DataRowView = sender.tag
                Dim iTipoStampa As String = tag("tipoStampa").ToString
                Dim iAzioneStampa As String = tag("Azione").ToString
                Dim iNomeReportStampa As String = tag("NomeReport").ToString
                Select Case iAzioneStampa.ToUpper.Trim
                    Case "STAMPA"
                        ' Every STAMPA print needs a selected site row, including the site-list
                        ' print, which does not use the code.
                        If Me.ucgriglia.GetRigaSelezionata Is Nothing Then
                            CalririaMessageBox.ShowInformazione("Attenzione", "Selezionare riga da Stampare")
                            Exit Sub
                        End If
                        Dim iCodSede As String = ucgriglia.GetRigaSelezionata.Cells("codsede").Value.ToString
                        Select Case iTipoStampa
                            Case "StampaSediScolasticheElencoSedi"
                                Dim frm As New Frm_Stampe_NonPervenute("SEDISCOLASTICHE")
                                frm.ShowDialog(Me)
                            Case "StampaSediScolasticheFoglioScuola"
                                ' The school sheet picks its routine by working year. Below 2024
                                ' it runs Stampa with the original print type; otherwise the type
                                ' is renamed to the V2 name and Stampa_Nuova_V2 runs, and that
                                ' rename is what makes the V2 relation get added.
                                If CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale < 2024 Then
                                    Stampa(iCodSede, iTipoStampa)
                                Else
                                    iTipoStampa = "StampaSediScolasticheFoglioScuola_Nuova_V2"
                                    Stampa_Nuova_V2(iCodSede, iTipoStampa)
                                End If
                            Case "StampaSediScolasticheFoglioScuola_Copertina"
                                ' The cover variant always goes through Stampa, and its print type
                                ' matches no relation case there, so its DataSet has no relation.
                                Stampa(iCodSede, iTipoStampa)
                        End Select
                End Select
            Case Else
        End Select
    End Sub
    Private Sub STC_AltriDati_SelectedTabChanged(sender As Object, e As SuperTabStripSelectedTabChangedEventArgs) Handles Tab_AltriDAti.SelectedTabChanged
        ' Switching tabs re-runs SelezionaRiga, so the newly visible tab is bound for the current
        ' site row; while loading, it returns at once.
        SelezionaRiga(-1)
    End Sub
    Private Sub Panel_AltriDati_ExpandedChanged(sender As Object, e As ExpandedChangeEventArgs) Handles panel_Atridati.ExpandedChanged
        If _InLoading Then Exit Sub
        Dim iSize As New Size
        ' Expanding narrows the grid by _xlarghezzaPanel - 30 and collapsing widens it by the same
        ' amount. With 900, a 1500-pixel grid becomes 630 and then returns to 1500.
        If panel_Atridati.Expanded Then
            iSize.Height = ucgriglia.Height
            iSize.Width = ucgriglia.Width - _xlarghezzaPanel + 30
            ucgriglia.Size = iSize
        Else
            iSize.Height = ucgriglia.Height
            iSize.Width = ucgriglia.Width + _xlarghezzaPanel - 30
            ucgriglia.Size = iSize
        End If
        ' The panel keeps its own width and takes the grid's height.
        iSize.Width = panel_Atridati.Width
        iSize.Height = ucgriglia.Height
        panel_Atridati.Size = iSize
    End Sub
    Private Sub CK_SOLO_DOCENTI_CheckedChanged(sender As Object, e As EventArgs) Handles CK_SOLO_DOCENTI.CheckedChanged
        ' Green marks the filter as on and red as off, on both the checkbox text and the info
        ' label's top border. DoEvents repaints them before the grid reload, which applies the
        ' CONTA_DOC_TOT filter in CaricaDatiGriglia.
        If CK_SOLO_DOCENTI.Checked Then
            CK_SOLO_DOCENTI.ForeColor = Color.DarkGreen
            Labelinfo.BackgroundStyle.BorderTopColor = Color.DarkGreen

        Else
            CK_SOLO_DOCENTI.ForeColor = Color.Red
            Labelinfo.BackgroundStyle.BorderTopColor = Color.Red
        End If
        System.Windows.Forms.Application.DoEvents()
        CaricaDatiGriglia()

    End Sub
End Class
