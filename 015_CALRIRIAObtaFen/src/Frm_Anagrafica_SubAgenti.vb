' Lists the agency's sub-agents in a grid and lets the user add, edit, delete, archive or restore
' them, then pushes the changes to a remote server. CaricaTuttiiSubAgenti fills the shared
' DATI.AgenzieSubAgenti data, and ConnettiGriglia binds the grid to it and applies the column
' layout from XML configuration. Every action that changes data follows the same order: first
' clear the cached table, then reload, then rebind the grid, and only then send to the remote
' server behind the wait form. Errors travel through the shared Errori._GenericError, which is
' cleared before each call and checked after it. Option Compare Text makes string "=" comparisons
' in this file case-insensitive, including the "STORICIZZA" tag test and the administrator surname
' checks.
Option Compare Text

Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.InfoDataTable
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.UTILITY.MESSAGE
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL

Public Class Frm_Anagrafica_SubAgenti
    ''' <summary>
    ''' Starts True so that SelectionChanged events raised while the grid is first filled are
    ''' ignored. The Shown handler sets it to False only after binding is finished.
    ''' </summary>
    Private _inLoading As Boolean = True
    Private _LocationYAperto As Integer = 137
    Private _LocationYChiuso As Integer = 100

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' The manual sync button is made visible only when the configured year is 2023 or later
        ' and the agency id is one of these two values. Otherwise it keeps its designer setting.
        If XmlConfig.ConnectionString.AnnoSocialeGlobale >= 2023 AndAlso (InfoAzienda._DatiAziendali.Idagenzia = 825 OrElse InfoAzienda._DatiAziendali.Idagenzia = 829) Then
            TSincronizza.Visible = True
            Application.DoEvents()
        End If
    End Sub

#Region "FORM EVENTS"

    ''' <summary>
    ''' Closes any wait form still open so only one is showing, loads the data and binds the grid.
    ''' It then clears _inLoading so later selection changes update the toolbar. ConnettiGriglia
    ''' calls the loader again itself.
    ''' </summary>
    Private Sub Frm_Anagrafica_Docenti_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()
        WaitForm.ShowWaitForm()
        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)
        ConnettiGriglia()
        _inLoading = False
        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()
    End Sub
#End Region
#Region "FUNZIONI PER I DATI"
    ''' <summary>
    ''' Rebinds the grid to the shared _DwSubAgenti data and shows only the columns listed in the
    ''' grid's XML configuration. It then applies short-date formatting and colours each row by its
    ''' isDeleted flag. Every data action calls this after reloading, as does the column-settings
    ''' menu.
    ''' </summary>
    Private Sub ConnettiGriglia()

        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)

        Me.dgvSubAgenti.FillWithData(DATI.AgenzieSubAgenti._DwSubAgenti)

        ModuleListoOF._ListCampiSubAgente.Clear()
        ' The column list is kept in shared module state and is then passed to SettaCampiVisibili,
        ' which decides which grid columns show.
        ModuleListoOF._ListCampiSubAgente = XmlFile.Config.ListaCampi.GetListCampi(ModuleFileGrid.GrigliaSubAgenti2)

        GestoreForm.Griglie.SettaCampiVisibili(Me.dgvSubAgenti, ModuleListoOF._ListCampiSubAgente)

        ' "{0:d}" is the current culture's short date pattern. It is set only on date columns that
        ' the configuration has left visible.
        If dgvSubAgenti.Cols("DataNasc").Visible Then
            Me.dgvSubAgenti.Cols("DataNasc").CellStyle.FormatString = "{0:d}"
        End If

        If Me.dgvSubAgenti.Cols("DataScadenzaPwd").Visible Then
            Me.dgvSubAgenti.Cols("DataScadenzaPwd").CellStyle.FormatString = "{0:d}"
        End If

        ' Archived rows (isDeleted True) are painted LightCoral and all other rows LightGreen, so
        ' restoring a sub-agent turns its row green after the next rebind.
        For x As Integer = 0 To Me.dgvSubAgenti.Rows.Count - 1
            If dgvSubAgenti.Rows(x).Cells("isDeleted").Value = True Then
                dgvSubAgenti.Rows(x).CellStyle.BackColor = Color.LightCoral
            Else
                dgvSubAgenti.Rows(x).CellStyle.BackColor = Color.LightGreen
            End If
        Next

    End Sub

#End Region
#Region "CHIAMATE DI INTERFACCIA PER OPERAZIONI SUI DATI"
    ''' <summary>
    ''' Opens the editor for the selected sub-agent. Only when the editor reports success does it
    ''' reload, rebind and send the data to the remote server.
    ''' </summary>
    Private Sub ChiamaModifica()
        Dim IdSubAgenteSelezionato As Integer
        Dim CognomeSelezionato As String
        Dim indicesel As Integer

        If Me.dgvSubAgenti.SelectedRows.Count = 0 Then
            CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", "E' necessario selezionare la riga che si intende modificare")
            Exit Sub
        End If

        ' This only warns and does not exit, so the edit goes on with the first selected row.
        If Me.dgvSubAgenti.SelectedRows.Count > 1 Then
            CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", "E' possibile selezionare una riga per volta per l'operazione di modifica ")
        End If

        indicesel = dgvSubAgenti.SelectedRows(0).Index

        IdSubAgenteSelezionato = CInt(dgvSubAgenti.SelectedRows(0).Cells("id").Value)
        CognomeSelezionato = dgvSubAgenti.SelectedRows(0).Cells("Cognome").Value.ToString

        ' Blocks editing by surname: " amministratore " matches too, because of Trim and the
        ' case-insensitive comparison.
        If CognomeSelezionato.Trim.ToUpper = "AMMINISTRATORE" Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "L'utente Amministratore non è <b>MODIFICABILE</b>", Interfacce.Messaggio.Tipo.Warning)
            Exit Sub
        End If

        Dim Modifica As New Frm_Anagrafica_SubAgente_Add(IdSubAgenteSelezionato)
        Modifica.ShowDialog()

        ' If the editor closed without a successful result, nothing is reloaded or sent.
        If Modifica._Esito = False Then
            Exit Sub
        End If

        '' forzo al ricaricamento della tabella
        DATI.AgenzieSubAgenti._DtSubAgenti = Nothing
        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)

        '''' rinfrescamento della griglia
        ConnettiGriglia()

        ' Any wait form still open is closed first so a single one shows, and its text is set
        ' after it appears.
        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()
        WaitForm.ShowWaitForm()

        ' Cleared so that the shared error reflects only this remote send.
        Errori._GenericError = ""
        WaitForm.SetWaitFormDescription("invio Dati Server Remoto in Corso")
        CLASSI.REMOTO.AnagraficaSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()

    End Sub

    Private Sub ChiamaInserimento()
        ' The editor gets -1 here instead of a selected id as in ChiamaModifica.
        Dim Insert As New Frm_Anagrafica_SubAgente_Add(-1)
        Insert.ShowDialog()

        ' If the editor closed without a successful result, the grid and the remote server are
        ' left untouched.
        If Insert._Esito = False Then
            Exit Sub
        End If

        '' forzo al ricaricamento della tabella
        DATI.AgenzieSubAgenti._DtSubAgenti = Nothing
        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)

        '''' rinfrescamento della griglia
        ConnettiGriglia()


        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()
        WaitForm.ShowWaitForm()

        Errori._GenericError = ""
        WaitForm.SetWaitFormDescription("invio Dati Server Remoto in Corso")
        CLASSI.REMOTO.AnagraficaSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Deletes the selected sub-agent after two administrator checks and a confirmation. Zone
    ''' assignments are removed first, and the record itself is deleted only if that step succeeded.
    ''' </summary>
    Private Sub ChiamaCancellazione()
        Dim IdSubAgenteSelezionato As Integer

        If Me.dgvSubAgenti.SelectedRows.Count = 0 Then
            CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare una Riga Da Cancellare")
            Exit Sub
        End If

        ' A row with TipoSubAgente 0 is refused whatever its surname, and the surname check below
        ' covers rows typed otherwise.
        If dgvSubAgenti.SelectedRows(0).Cells("TipoSubAgente").Value = 0 Then
            CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", "<b>NON</b> è possibile CANCELLARE l'utente Amministratore")
            Exit Sub
        End If

        Dim CognomeSelezionato As String

        CognomeSelezionato = dgvSubAgenti.SelectedRows(0).Cells("Cognome").Value.ToString
        If CognomeSelezionato.Trim.ToUpper = "AMMINISTRATORE" Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "L'utente Amministratore non è <b>CANCELLABILE</b>", Interfacce.Messaggio.Tipo.Warning)
            Exit Sub
        End If

        ' Only an explicit No stops here; any other dialog result goes on to the deletion. The
        ' message uses <b> and <br/> markup for the message box.
        If CALRIRIA.ObtaFen.CalririaMessageBox.ShowDomanda("Sicuro", "Sicuro di voler Cancellare il Sub Agente <b>" & dgvSubAgenti.SelectedRows(0).Cells("Cognome").Value & " " & dgvSubAgenti.SelectedRows(0).Cells("nome").Value & "</b>?<br/>" & "L'operazione non sarà ripristinabile") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        '' CANCELLAZIONE
        IdSubAgenteSelezionato = CInt(dgvSubAgenti.SelectedRows(0).Cells("id").Value)

        ' Reset so that the check before _Cancella sees only the zone deletion's outcome.
        Errori._GenericError = ""
        ' The sub-agent's zone goes with him, as when he is archived, so its schools can be assigned again.
        InfoAgenzia._cZonaAgenti._DeleteAll_ByIdSubAgente(IdSubAgenteSelezionato, Errori._GenericError)
        ' If the zone removal set an error, the record deletion is skipped, so a failure there
        ' leaves the sub-agent in place.
        If Errori._GenericError = "" Then InfoAgenti._cAnagraficaSubAgenti._Cancella(New TBL_ANAGRAFICA_SUBAGENTE With {.Id = IdSubAgenteSelezionato}, Errori._GenericError)
        ' An error from either step is shown, and the method leaves before the reload and remote
        ' send.
        If Errori._GenericError <> "" Then
            CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", Errori._GenericError)
            Exit Sub
        End If

        '' forzo al ricaricamento della tabella
        DATI.AgenzieSubAgenti._DtSubAgenti = Nothing
        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)

        '''' rinfrescamento della griglia
        ConnettiGriglia()


        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()
        WaitForm.ShowWaitForm()

        Errori._GenericError = ""
        WaitForm.SetWaitFormDescription("invio Dati Server Remoto in Corso")
        CLASSI.REMOTO.AnagraficaSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Archives or restores the selected sub-agent depending on the TStoricizza tag set by
    ''' SelezionaRiga. For example, for a row with isDeleted True the tag is "RIPRISTINA", so
    ''' Storico is False, the prompt says "Ripristinare", no zone warning is added and the zones
    ''' stay untouched.
    ''' </summary>
    Private Sub ChiamaStoricizzazione()
        Dim Storico As Boolean = True
        Dim IdSubAgenteSelezionato As Integer

        If Me.dgvSubAgenti.SelectedRows.Count = 0 Then
            CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", "Necessario Selezionare una Riga Da Storicizzare")
            Exit Sub
        End If

        If dgvSubAgenti.SelectedRows(0).Cells("TipoSubAgente").Value = 0 Then
            CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", "<b>NON</b> è possibile STORICIZZARE l'utente Amministratore")
            Exit Sub
        End If

        Dim CognomeSelezionato As String
        CognomeSelezionato = dgvSubAgenti.SelectedRows(0).Cells("Cognome").Value.ToString

        If CognomeSelezionato.Trim.ToUpper = "AMMINISTRATORE" Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "L'utente Amministratore non è <b>STORICIZZABILE</b>", Interfacce.Messaggio.Tipo.Warning)
            Exit Sub
        End If

        ' Relies on SelezionaRiga having set the tag for the current selection. Any value other
        ' than "STORICIZZA" counts as a restore.
        Storico = CBool(IIf(TStoricizza.Tag.ToString = "STORICIZZA", True, False))
        Dim TestoZonario As String = " Con questa Operazione anche Lo Zonario Dell'Agente <b>Verra Eliminato!!!</b>"
        If Storico = False Then
            TestoZonario = ""
        End If

        If CALRIRIA.ObtaFen.CalririaMessageBox.ShowDomanda("Sicuro", "Sicuro di voler " & IIf(TStoricizza.Tag.ToString = "STORICIZZA", "Storicizzare", "Ripristinare") & " il Sub Agente <b>" & dgvSubAgenti.SelectedRows(0).Cells("Cognome").Value & " " & dgvSubAgenti.SelectedRows(0).Cells("nome").Value & "</b>?<br/>" & TestoZonario) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        IdSubAgenteSelezionato = CInt(dgvSubAgenti.SelectedRows(0).Cells("id").Value)

        Errori._GenericError = ""
        ' The archive flag is changed first, and if this fails the method leaves before touching
        ' zones or reloading.
        InfoAgenti._cAnagraficaSubAgenti._storicizzaRipristina(IdSubAgenteSelezionato, Storico, Errori._GenericError)
        If Errori._GenericError <> "" Then
            CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", Errori._GenericError)
            Exit Sub
        End If


        ' Zones are removed only when archiving. A later restore does not bring them back.
        If Storico Then
            ' devo verificare se sono già abbinati a delle agenzie Anche lo zonario
            InfoAgenzia._cZonaAgenti._DeleteAll_ByIdSubAgente(IdSubAgenteSelezionato, Errori._GenericError)
            If Errori._GenericError <> "" Then
                CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", Errori._GenericError)
            End If
        End If

        ' Cleared after the zone error, if any, has been shown, so it does not carry into the
        ' reload and remote send.
        Errori._GenericError = ""

        ' '' forzo al ricaricamento della tabella
        DATI.AgenzieSubAgenti._DtSubAgenti = Nothing
        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)

        '''' rinfrescamento della griglia
        ConnettiGriglia()


        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()
        WaitForm.ShowWaitForm()

        Errori._GenericError = ""
        WaitForm.SetWaitFormDescription("invio Dati Server Remoto in Corso")
        CLASSI.REMOTO.AnagraficaSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()

    End Sub
#End Region
#Region "SELEZIONE RIGA"

    ''' <summary>
    ''' Returns -1 while loading or when nothing is selected. With Codice 0 it returns the selected
    ''' row's id and switches the archive button between Storicizza and Ripristina according to
    ''' isDeleted. A non-zero Codice is returned as it is, and the toolbar is left alone.
    ''' </summary>
    Private Function SelezionaRiga(ByVal IndiceSelezionato As Integer, Optional ByVal Codice As Integer = 0) As Integer
        If _inLoading Then Return -1

        Dim CodSel As Integer = 0

        If Codice = 0 Then
            If dgvSubAgenti.SelectedRows.Count = 0 Then
                Return -1
            Else
                ' IndiceSelezionato is ByVal, so overwriting it here does not reach the caller.
                IndiceSelezionato = dgvSubAgenti.SelectedRows(0).Index
                CodSel = 0
                CodSel = CInt(dgvSubAgenti.SelectedRows(0).Cells("id").Value)
                If dgvSubAgenti.SelectedRows(0).Cells("isDeleted").Value = True Then
                    TStoricizza.Text = "Ripristina"
                    TStoricizza.Tag = "RIPRISTINA"
                    TStoricizza.ForeColor = Color.DarkGreen
                Else
                    TStoricizza.Text = "Storicizza"
                    TStoricizza.Tag = "STORICIZZA"
                    TStoricizza.ForeColor = Color.Red
                End If
            End If
        Else
            CodSel = Codice
        End If

        ' A positive id clears the shared error text left by earlier operations.
        If CodSel > 0 Then
            Errori._GenericError = ""
        End If


        Return CodSel
    End Function


#End Region
#Region "GESTIONE BARRA STRUMENTI"
    Private Sub Tminimizza_Click(sender As Object, e As EventArgs) Handles Tminimizza.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub TPrimo_Click(sender As Object, e As EventArgs) Handles TPrimo.Click
        If dgvSubAgenti.Rows.Count = 0 Then Exit Sub
        ' Every navigation button clears the whole selection first, so only the target row is
        ' selected. The actions read SelectedRows(0).
        dgvSubAgenti.PerformAction(EvteRio.Windows.iGridLib.iGActions.DeselectAllRows)
        Me.dgvSubAgenti.CurRow = Me.dgvSubAgenti.Rows(0)
        dgvSubAgenti.Rows(0).Selected = True
    End Sub

    ''' <summary>
    ''' Deselects first, then moves to the previous row. From the first row it selects the first
    ''' row again.
    ''' </summary>
    Private Sub TPrec_Click(sender As Object, e As EventArgs) Handles TPrec.Click
        If dgvSubAgenti.Rows.Count = 0 Then Exit Sub
        dgvSubAgenti.PerformAction(EvteRio.Windows.iGridLib.iGActions.DeselectAllRows)
        ' With no current cell, the first row is selected instead of stepping back.
        If (dgvSubAgenti.CurCell Is Nothing) Then
            Me.dgvSubAgenti.CurRow = Me.dgvSubAgenti.Rows(0)
            dgvSubAgenti.Rows(0).Selected = True
            Exit Sub
        End If

        ' Math.Max holds the target at row 0: from index 0, ies is 1 and row 0 is selected again,
        ' while from index 5 row 4 is selected. Exceptions are swallowed.
        Dim ies As Integer = Math.Max(dgvSubAgenti.CurRow.Index, 1)
        Try
            Me.dgvSubAgenti.CurRow = dgvSubAgenti.Rows(ies - 1)
            dgvSubAgenti.Rows(ies - 1).Selected = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as TPrec. From the last row it selects the last row again.
    ''' </summary>
    Private Sub TSucc_Click(sender As Object, e As EventArgs) Handles TSucc.Click
        If dgvSubAgenti.Rows.Count = 0 Then Exit Sub
        dgvSubAgenti.PerformAction(EvteRio.Windows.iGridLib.iGActions.DeselectAllRows)

        If (dgvSubAgenti.CurRow Is Nothing) Then
            Me.dgvSubAgenti.CurRow = Me.dgvSubAgenti.Rows(0)
            dgvSubAgenti.Rows(0).Selected = True
            Exit Sub
        End If

        ' Math.Min holds the target at the last row: with 10 rows, index 9 gives ies 8 and row 9
        ' again, and index 3 gives row 4. With one row, ies is -1 and row 0 is selected.
        Dim ies As Integer = Math.Min(dgvSubAgenti.CurRow.Index, dgvSubAgenti.Rows.Count - 2)
        Try
            Me.dgvSubAgenti.CurRow = dgvSubAgenti.Rows(ies + 1)
            dgvSubAgenti.Rows(ies + 1).Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TUltimo_Click(sender As Object, e As EventArgs) Handles TUltimo.Click
        If dgvSubAgenti.Rows.Count = 0 Then Exit Sub
        dgvSubAgenti.PerformAction(EvteRio.Windows.iGridLib.iGActions.DeselectAllRows)
        ' The last index is Count - 1, and the Exit above guarantees at least one row.
        Dim ilast As Integer = dgvSubAgenti.Rows.Count - 1
        Me.dgvSubAgenti.CurRow = Me.dgvSubAgenti.Rows(ilast)
        dgvSubAgenti.Rows(ilast).Selected = True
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

    Private Sub TStoricizza_Click(sender As Object, e As EventArgs) Handles TStoricizza.Click
        ChiamaStoricizzazione()
        Me._inLoading = False
    End Sub
    ''' <summary>
    ''' Runs three remote sends in turn (sub-agents, commissions, zones), each with the shared error
    ''' cleared first. The errors are gathered and shown once, after the wait form closes.
    ''' </summary>
    Private Sub TSincronizza_Click(sender As Object, e As EventArgs) Handles TSincronizza.Click
        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()
        WaitForm.ShowWaitForm()

        Errori._GenericError = ""
        WaitForm.SetWaitFormDescription("invio Dati Server Remoto in Corso")
        CLASSI.REMOTO.AnagraficaSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        ' The first send's result is saved before the shared variable is reused.
        Dim ErroriInvio As String = Errori._GenericError
        Errori._GenericError = ""
        CLASSI.REMOTO.ProvvigioniSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        ' Later errors are appended after a <br/>. If only the zone send fails, the message is
        ' "<br/>" followed by that error.
        If Errori._GenericError <> "" Then ErroriInvio &= "<br/>" & Errori._GenericError
        Errori._GenericError = ""
        CLASSI.REMOTO.ZonarioSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        If Errori._GenericError <> "" Then ErroriInvio &= "<br/>" & Errori._GenericError
        If WaitForm.IsSplashFormVisible Then WaitForm.CloseWaitForm()
        If ErroriInvio <> "" Then
            CALRIRIA.ObtaFen.CalririaMessageBox.ShowInformazione("Attenzione", ErroriInvio)
        End If
    End Sub

    Private Sub TEsci_Click(sender As Object, e As EventArgs) Handles TEsci.Click
        Me.Close()
    End Sub


#End Region
#Region "GRIGLA"

    ''' <summary>
    ''' Only a click that the event reports as column index -1 goes on; any other column index
    ''' exits. With rows present it toggles: no selection or a partial one selects all, and a full
    ''' selection clears it.
    ''' </summary>
    Private Sub dgvSubAgenti_ColHdrClick(sender As Object, e As EvteRio.Windows.iGridLib.iGColHdrClickEventArgs) Handles dgvSubAgenti.ColHdrClick
        Dim ci As Integer = e.ColIndex

        Select Case ci
            Case -1
                GoTo UsualProcessing

        End Select
        Exit Sub

UsualProcessing:
        If Me.dgvSubAgenti.Rows.Count > 0 Then
            'Click sull'header
            If Me.dgvSubAgenti.SelectedRows.Count = 0 Then
                ' Va selezionata tutta la griglia
                Me.dgvSubAgenti.PerformAction(EvteRio.Windows.iGridLib.iGActions.SelectAllRows)
                Exit Sub
            End If
            If Me.dgvSubAgenti.SelectedRows.Count = Me.dgvSubAgenti.Rows.Count Then
                ' Va deselezionata tutta la griglia
                Me.dgvSubAgenti.PerformAction(EvteRio.Windows.iGridLib.iGActions.DeselectAllRows)
            Else
                ' Va selezionata tutta la griglia
                Me.dgvSubAgenti.PerformAction(EvteRio.Windows.iGridLib.iGActions.SelectAllRows)
            End If
        End If
    End Sub

    Private Sub dgvSubAgenti_SelectionChanged(sender As Object, e As EventArgs) Handles dgvSubAgenti.SelectionChanged
        ' Ignored until the Shown handler has finished loading. After that, each selection change
        ' refreshes the archive button through SelezionaRiga.
        If Me._inLoading Then Exit Sub

        SelezionaRiga(-1)

    End Sub

    Private Sub dgvSubAgenti_DoubleClick(sender As Object, e As EventArgs) Handles dgvSubAgenti.DoubleClick
        ChiamaModifica()
    End Sub

#End Region

#Region "MENU CONTESTUALE"
    ''' <summary>
    ''' The settings dialog is given the same grid file key that ConnettiGriglia reads. The grid is
    ''' rebound afterwards whatever the dialog's result, so changes appear.
    ''' </summary>
    Private Sub Tx_AggiugiEliminaColonne_Click(sender As Object, e As EventArgs) Handles Tx_AggiugiEliminaColonne.Click
        Dim frm As New FrmSettingColonneGrid()
        frm._CaptionForm = "Modifica Campi da visualizzare SUB AGENTI"
        frm._XmlFile = ModuleFileGrid.GrigliaSubAgenti2

        frm.ShowDialog()

        '''' rinfrescamento della griglia
        ConnettiGriglia()
    End Sub

    ''' <summary>
    ''' The context menu items run the same routines as the matching toolbar buttons.
    ''' </summary>
    Private Sub Tx_NuovaRiga_Click(sender As Object, e As EventArgs) Handles Tx_NuovaRiga.Click
        ChiamaInserimento()
    End Sub

    Private Sub TX_Modifica_Click(sender As Object, e As EventArgs) Handles TX_Modifica.Click
        ChiamaModifica()
    End Sub


#End Region


End Class
