' Runs the commands of the sub-agent commission panel: picking a sub-agent, adding and removing
' filter rows, resetting, copying conditions from another sub-agent, saving, printing and sending
' to the remote server. Filter rows live in five in-memory tables (disciplines, publishers, ISBN
' codes, provinces, school types). The search control's Insert command fills them through
' AggiungiRiga, and the delete buttons remove rows through CancellaRiga. SalvaPannello combines
' those tables with the shared rate and option controls into one table, deletes the sub-agent's
' stored rows and bulk-inserts the new ones, then reloads. Save and print both run SalvaPannello
' first and check _ErroreSalvataggio before going on; Option Compare Text makes the = string
' comparisons in this file ignore case.
Option Compare Text

Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports System.Windows.Forms.DataVisualization.Charting
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.CARICAMENTODATI
Imports EvteRio.Windows.iGridLib
Imports EvteRio.Windows
Partial Public Class Frm_SubAgente_PannelloProvvigioni
    Inherits OfficeForm

    ''' <summary>
    ''' InterrompiSalvataggio sets this flag, and each SalvaPannello run clears it at the start.
    ''' Because SalvaPannello returns nothing, callers read the flag right after it returns to
    ''' decide whether to go on printing or sending to the remote server.
    ''' </summary>
    Private _ErroreSalvataggio As Boolean = False

    ''' <summary>
    ''' This is the common exit for a failed save. It re-enables the five action buttons that
    ''' SalvaPannello disabled, closes the wait form if it is shown and displays the text passed in,
    ''' usually Errori._GenericError as filled by the failing data call.
    ''' </summary>
    Private Sub InterrompiSalvataggio(sErrore As String)
        _ErroreSalvataggio = True
        cmd_duplicaCondizioni.Enabled = True
        cmdEsci.Enabled = True
        cmdSalvaPannello.Enabled = True
        cmdAzzeraPannello.Enabled = True
        CmdStampElenco.Enabled = True
        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
        MessageBox.Show("Salvataggio pannello non riuscito" & vbCrLf & sErrore, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    ''' <summary>
    ''' Builds one table row per filter row across the discipline, publisher, ISBN, province and
    ''' school type lists. Every row carries the same rates and options. The rows are then written
    ''' for the sub-agent in txtCodSubAgenzia. The action buttons stay disabled until the save and
    ''' reload finish, or until the save stops on an error.
    ''' </summary>
    Private Sub SalvaPannello()

        ' The buttons are disabled first so a second save, print, reset or exit cannot start while
        ' this one runs. Every exit path re-enables them, either through InterrompiSalvataggio or
        ' at the end of the method.
        cmd_duplicaCondizioni.Enabled = False
        cmdEsci.Enabled = False
        cmdSalvaPannello.Enabled = False
        cmdAzzeraPannello.Enabled = False
        CmdStampElenco.Enabled = False

        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()

        Dim udt_Salvataggio As System.Data.DataTable = Nothing
        ' The error buffer and the failure flag are reset so that a message or flag left over from
        ' an earlier run cannot stop this one.
        Errori._GenericError = ""
        _ErroreSalvataggio = False

        ' The schema call fills the table by reference with the columns of the stored commission
        ' rows. If it leaves the table Nothing, the save stops before anything is deleted.
        _cParametriProvvigioni._GetSchema(udt_Salvataggio, Errori._GenericError)
        If udt_Salvataggio Is Nothing Then
            InterrompiSalvataggio(Errori._GenericError)
            Exit Sub
        End If

        Dim udr As System.Data.DataRow

        If iDtDiscipline.Rows.Count > 0 Then

            For ndx As Integer = 0 To iDtDiscipline.Rows.Count - 1

                udr = udt_Salvataggio.NewRow

                ' Columns are copied by position: schema column ndc is filled from filter column
                ' ndc only when both captions match, ignoring case and the spaces around the
                ' schema caption. The source is indexed by the same position, so each filter table
                ' needs at least as many columns as the schema. Example: "Scelta " against
                ' "SCELTA" matches and the value is copied, while "Classe" against "Note" at the
                ' same index leaves that cell unset.
                For ndc As Integer = 0 To udt_Salvataggio.Columns.Count - 1

                    If udt_Salvataggio.Columns(ndc).Caption.Trim.ToUpper = (iDtDiscipline.Columns(ndc).Caption.ToUpper) Then
                        udr(ndc) = iDtDiscipline(ndx)(ndc)

                    End If

                Next ndc

                ' After the copy, the agent id and the panel-wide rates and options overwrite
                ' whatever the filter row held, so every saved row carries the same values.
                ' Possesso is stored as the check box's Boolean, and the other three options are
                ' stored as 1 or 0.
                udr("IdAgente") = txtCodSubAgenzia.Text
                udr("ProvvigioneEE") = dProvEE.Value
                udr("ProvvigioneMM") = dProvMM.Value
                udr("ProvvigioneSU") = dProvSU.Value
                udr("Abbattimento") = d_Abbattimento.Value

                udr("Possesso") = CK_POSSESSO_MANUALE.Checked
                udr("Defiscalizzazione") = IIf(ck_defiscalizzazione.Checked, 1, 0)
                udr("Trattenuta") = IIf(ck_trattenuta.Checked, 1, 0)
                udr("TipoTrattenuta") = IIf(ck_monomandatario.Checked, 1, 0)
                udt_Salvataggio.Rows.Add(udr)
                ' The wait form is reopened only when it is not already visible, so repeated calls
                ' inside the loops do not stack windows.
                If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()


            Next ndx

        End If

        ' Publishers, ISBN codes, provinces and school types follow the same pattern as
        ' disciplines. The order of the five blocks sets the order in which rows enter the save
        ' table.
        If iDtEditori.Rows.Count > 0 Then

            For ndx As Integer = 0 To iDtEditori.Rows.Count - 1

                udr = udt_Salvataggio.NewRow

                For ndc As Integer = 0 To udt_Salvataggio.Columns.Count - 1

                    If udt_Salvataggio.Columns(ndc).Caption.Trim.ToUpper = (iDtEditori.Columns(ndc).Caption.ToUpper) Then
                        udr(ndc) = iDtEditori(ndx)(ndc)

                    End If

                Next ndc

                udr("IdAgente") = txtCodSubAgenzia.Text
                udr("ProvvigioneEE") = dProvEE.Value
                udr("ProvvigioneMM") = dProvMM.Value
                udr("ProvvigioneSU") = dProvSU.Value
                udr("Abbattimento") = d_Abbattimento.Value

                udr("Possesso") = CK_POSSESSO_MANUALE.Checked
                udr("Defiscalizzazione") = IIf(ck_defiscalizzazione.Checked, 1, 0)
                udr("Trattenuta") = IIf(ck_trattenuta.Checked, 1, 0)
                udr("TipoTrattenuta") = IIf(ck_monomandatario.Checked, 1, 0)

                udt_Salvataggio.Rows.Add(udr)
            Next ndx

        End If

        If iDtCodIsbn.Rows.Count > 0 Then

            For ndx As Integer = 0 To iDtCodIsbn.Rows.Count - 1

                udr = udt_Salvataggio.NewRow

                For ndc As Integer = 0 To udt_Salvataggio.Columns.Count - 1

                    If udt_Salvataggio.Columns(ndc).Caption.Trim.ToUpper = (iDtCodIsbn.Columns(ndc).Caption.ToUpper) Then
                        udr(ndc) = iDtCodIsbn(ndx)(ndc)

                    End If

                Next ndc

                udr("IdAgente") = txtCodSubAgenzia.Text
                udr("ProvvigioneEE") = dProvEE.Value
                udr("ProvvigioneMM") = dProvMM.Value
                udr("ProvvigioneSU") = dProvSU.Value
                udr("Abbattimento") = d_Abbattimento.Value

                udr("Possesso") = CK_POSSESSO_MANUALE.Checked
                udr("Defiscalizzazione") = IIf(ck_defiscalizzazione.Checked, 1, 0)
                udr("Trattenuta") = IIf(ck_trattenuta.Checked, 1, 0)
                udr("TipoTrattenuta") = IIf(ck_monomandatario.Checked, 1, 0)

                udt_Salvataggio.Rows.Add(udr)
            Next ndx

        End If

        If iDtProvince.Rows.Count > 0 Then

            For ndx As Integer = 0 To iDtProvince.Rows.Count - 1

                udr = udt_Salvataggio.NewRow

                For ndc As Integer = 0 To udt_Salvataggio.Columns.Count - 1

                    If udt_Salvataggio.Columns(ndc).Caption.Trim.ToUpper = (iDtProvince.Columns(ndc).Caption.ToUpper) Then
                        udr(ndc) = iDtProvince(ndx)(ndc)

                    End If

                Next ndc


                udr("IdAgente") = txtCodSubAgenzia.Text
                udr("ProvvigioneEE") = dProvEE.Value
                udr("ProvvigioneMM") = dProvMM.Value
                udr("ProvvigioneSU") = dProvSU.Value
                udr("Abbattimento") = d_Abbattimento.Value

                udr("Possesso") = CK_POSSESSO_MANUALE.Checked
                udr("Defiscalizzazione") = IIf(ck_defiscalizzazione.Checked, 1, 0)
                udr("Trattenuta") = IIf(ck_trattenuta.Checked, 1, 0)
                udr("TipoTrattenuta") = IIf(ck_monomandatario.Checked, 1, 0)

                udt_Salvataggio.Rows.Add(udr)
                If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()

            Next ndx

        End If

        If iDtTipoScuola.Rows.Count > 0 Then

            For ndx As Integer = 0 To iDtTipoScuola.Rows.Count - 1

                udr = udt_Salvataggio.NewRow

                For ndc As Integer = 0 To udt_Salvataggio.Columns.Count - 1

                    If udt_Salvataggio.Columns(ndc).Caption.Trim.ToUpper = (iDtTipoScuola.Columns(ndc).Caption.ToUpper) Then
                        udr(ndc) = iDtTipoScuola(ndx)(ndc)

                    End If

                Next ndc


                udr("IdAgente") = txtCodSubAgenzia.Text
                udr("ProvvigioneEE") = dProvEE.Value
                udr("ProvvigioneMM") = dProvMM.Value
                udr("ProvvigioneSU") = dProvSU.Value
                udr("Abbattimento") = d_Abbattimento.Value


                udr("Possesso") = CK_POSSESSO_MANUALE.Checked
                udr("Defiscalizzazione") = IIf(ck_defiscalizzazione.Checked, 1, 0)
                udr("Trattenuta") = IIf(ck_trattenuta.Checked, 1, 0)
                udr("TipoTrattenuta") = IIf(ck_monomandatario.Checked, 1, 0)

                udt_Salvataggio.Rows.Add(udr)
                If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()

            Next ndx

        End If

        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()

        Errori._GenericError = ""
        ' The sub-agent's stored rows are deleted before the new set is inserted, so a save
        ' replaces the panel rather than merging with it. If the delete reports an error, the save
        ' stops here and inserts nothing.
        _cParametriProvvigioni._DeleteByCodiceAgente(txtCodSubAgenzia.Text, Errori._GenericError)
        If Not String.IsNullOrEmpty(Errori._GenericError) Then
            InterrompiSalvataggio(Errori._GenericError)
            Exit Sub
        End If

        Errori._GenericError = ""

        ' When all five filter lists are empty, one placeholder row is added with TipoFiltro "-",
        ' Prog 1 and empty choice fields. This keeps the rates and options stored for the
        ' sub-agent even with no filters.
        If udt_Salvataggio Is Nothing OrElse udt_Salvataggio.Rows.Count = 0 Then

            If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()

            udr = udt_Salvataggio.NewRow

            udr("IdAgente") = txtCodSubAgenzia.Text
            udr("TipoFiltro") = "-"
            udr("Prog") = 1
            udr("scelta") = ""
            udr("Classe") = ""
            udr("azione") = 0
            udr("Note") = ""
            udr("ProvvigioneEE") = dProvEE.Value
            udr("ProvvigioneMM") = dProvMM.Value
            udr("ProvvigioneSU") = dProvSU.Value
            udr("Abbattimento") = d_Abbattimento.Value

            udr("Possesso") = CK_POSSESSO_MANUALE.Checked
            udr("Defiscalizzazione") = IIf(ck_defiscalizzazione.Checked, 1, 0)
            udr("Trattenuta") = IIf(ck_trattenuta.Checked, 1, 0)
            udr("TipoTrattenuta") = IIf(ck_monomandatario.Checked, 1, 0)

            udt_Salvataggio.Rows.Add(udr)

        End If

        Errori._GenericError = ""

        ' All rows reach storage in a single bulk insert. If it reports an error, the save stops
        ' with the buttons re-enabled and nothing reloaded.
        _cParametriProvvigioni._InsertMassivo(udt_Salvataggio, Errori._GenericError)
        If Not String.IsNullOrEmpty(Errori._GenericError) Then
            InterrompiSalvataggio(Errori._GenericError)
            Exit Sub
        End If

        WaitManager.SetWaitFormDescription("Inserimento Massivo")
        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()

        ' The commission data is reloaded, and SubAggiungiDettaglioAzione runs, only after a
        ' successful insert, so both see the rows just written.
        CARICAMENTODATI.SubAgenti.CaricaProvvigioni()
        WaitManager.SetWaitFormDescription("Caricamento Dati")
        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()

        SubAggiungiDettaglioAzione()
        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()

        WaitManager.SetWaitFormDescription("Dettaglio Azienda ")

        ' On success, buttons are re-enabled only after the save, the reload and
        ' SubAggiungiDettaglioAzione have run.
        cmd_duplicaCondizioni.Enabled = True
        cmdEsci.Enabled = True
        cmdSalvaPannello.Enabled = True
        cmdAzzeraPannello.Enabled = True
        CmdStampElenco.Enabled = True
        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Handles the shared search control. Cancel hides it, and Insert acts on the selected rows
    ''' according to the table the search was opened for.
    ''' </summary>
    Private Sub URicerche_RequestCommand(sender As Object, sCommand As Interfacce.GrigliaTemplate.Eventi, e As EventArgs) Handles URicerche.RequestCommand
        Select Case sCommand
            Case Interfacce.GrigliaTemplate.Eventi.Cancel
                URicerche.Visible = False

                Select Case URicerche.GetInterfaccia
                    Case Interfacce.TipoTabelle.Gestione.Sec_Provvigioni, Interfacce.TipoTabelle.Gestione.Sec_Sub_Info
                        TxtSubAgenzia.Focus()

                        ' If the sub-agent search is closed with no sub-agent code set, the
                        ' duplicate, save, reset and print buttons are disabled, because they all
                        ' work on txtCodSubAgenzia.
                        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
                            cmd_duplicaCondizioni.Enabled = False
                            cmdSalvaPannello.Enabled = False
                            cmdAzzeraPannello.Enabled = False
                            CmdStampElenco.Enabled = False
                        End If

                End Select

            Case Interfacce.GrigliaTemplate.Eventi.Insert


                Select Case URicerche.GetInterfaccia

                    Case Interfacce.TipoTabelle.Gestione.Sec_Provvigioni

                        ' _InLoading stays True while the chosen sub-agent's name, id and panel
                        ' load. It is cleared only after the search is hidden and pending events
                        ' are processed.
                        _InLoading = True

                        TxtSubAgenzia.Text = URicerche.GetRigaSelezionata.Cells("denominazione").Value.ToString
                        txtCodSubAgenzia.Text = URicerche.GetRigaSelezionata.Cells("ID").Value.ToString

                        ' CInt on the ID cell text throws if the search returns an id that is not
                        ' a number.
                        _IdSubAgenteSelezionato = CInt(txtCodSubAgenzia.Text)

                        CaricaPannello()


                        TxtSubAgenzia.ButtonCustom.Enabled = True
                        URicerche.Visible = False
                        System.Windows.Forms.Application.DoEvents()


                        _InLoading = False

                        cmd_duplicaCondizioni.Enabled = True
                        cmdSalvaPannello.Enabled = True
                        cmdAzzeraPannello.Enabled = True
                        CmdStampElenco.Enabled = True

                    Case Interfacce.TipoTabelle.Gestione.Sec_Sub_Info
                        ' Duplicating conditions keeps the current name and code, loads the panel
                        ' of the sub-agent picked in the search, then restores the two text boxes.
                        ' The copied filters and rates then show under the current sub-agent and
                        ' are written for it on the next save. _IdSubAgenteSelezionato, however,
                        ' keeps the picked sub-agent's id.
                        Dim sddd As String = TxtSubAgenzia.Text
                        Dim ssass As String = txtCodSubAgenzia.Text
                        TxtSubAgenzia.Text = URicerche.GetRigaSelezionata.Cells("denominazione").Value.ToString
                        txtCodSubAgenzia.Text = URicerche.GetRigaSelezionata.Cells("ID").Value.ToString

                        _IdSubAgenteSelezionato = CInt(txtCodSubAgenzia.Text)

                        CaricaPannello()


                        TxtSubAgenzia.ButtonCustom.Enabled = True
                        URicerche.Visible = False


                        TxtSubAgenzia.Text = sddd
                        txtCodSubAgenzia.Text = ssass

                        System.Windows.Forms.Application.DoEvents()


                        _InLoading = False


                    Case Interfacce.TipoTabelle.Gestione.Discipline, Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_discipline

                        _InLoading = True

                        ' sSel is declared outside the loop, and each lookup swallows the error
                        ' from a missing column. When both cells exist, DISCIPLINA wins; a row
                        ' with neither keeps the previous row's value, or "" on the first row.
                        Dim sSel As String = ""
                        For Each uRow As iGRow In URicerche.GetRigheSelezionate

                            Try
                                sSel = uRow.Cells("DESCRIZIONE").Value.ToString
                            Catch ex As Exception

                            End Try
                            Try
                                sSel = uRow.Cells("DISCIPLINA").Value.ToString
                            Catch ex As Exception

                            End Try
                            AggiungiRiga(sSel, "", Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_discipline)

                        Next uRow

                        URicerche.Visible = False
                        System.Windows.Forms.Application.DoEvents()

                        _InLoading = False
                        cmdAddDispline.Focus()

                    Case Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_Province

                        _InLoading = True

                        For Each uRow As iGRow In URicerche.GetRigheSelezionate
                            Dim sSel As String = ""

                            ' Each selected search row becomes one filter row through
                            ' AggiungiRiga. Only the ISBN case passes a second value, the book
                            ' title.
                            sSel = uRow.Cells("provincia").Value.ToString

                            AggiungiRiga(sSel, "", Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_Province)

                        Next uRow

                        URicerche.Visible = False
                        System.Windows.Forms.Application.DoEvents()

                        _InLoading = False
                        cmdAddProvincia.Focus()

                    Case Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_Editori

                        _InLoading = True

                        For Each uRow As iGRow In URicerche.GetRigheSelezionate

                            Dim sSel As String = ""

                            sSel = uRow.Cells("CODED").Value.ToString


                            AggiungiRiga(sSel, "", Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_Editori)

                        Next uRow

                        URicerche.Visible = False
                        System.Windows.Forms.Application.DoEvents()
                        _InLoading = False
                        CMDADDEDITORE.Focus()
                    Case Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_TipoScuola


                        _InLoading = True

                        For Each uRow As iGRow In URicerche.GetRigheSelezionate
                            Dim sSel As String = ""

                            sSel = uRow.Cells("DescTipoScuola").Value.ToString


                            AggiungiRiga(sSel, "", Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_TipoScuola)

                        Next uRow

                        URicerche.Visible = False
                        System.Windows.Forms.Application.DoEvents()
                        _InLoading = False
                        CMDADDTIPOSCUOLA.Focus()

                    Case Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_Isbn

                        _InLoading = True

                        For Each uRow As iGRow In URicerche.GetRigheSelezionate
                            Dim sSel As String = ""
                            Dim sSelt As String = ""
                            ' For ISBN rows, both the code and the title are read from the search
                            ' row and handed to AggiungiRiga together.
                            sSel = uRow.Cells("CodIsbn").Value.ToString
                            sSelt = uRow.Cells("Titolo").Value.ToString

                            AggiungiRiga(sSel, sSelt, Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_Isbn)

                        Next uRow

                        URicerche.Visible = False
                        System.Windows.Forms.Application.DoEvents()
                        _InLoading = False
                        CMDADDEDITORE.Focus()

                End Select
            Case Else

        End Select

    End Sub

    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click

        ' The form is closed and then disposed, so this instance cannot be shown again after exit.
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub CmdStampElenco_Click(sender As System.Object, e As System.EventArgs) Handles CmdStampElenco.Click

        ' Saves before printing so the report reads the panel as currently shown; a failed save
        ' prints nothing. Printing does not send anything to the remote server.
        SalvaPannello()
        If _ErroreSalvataggio Then Exit Sub

        ' The print form receives the sub-agent code and name as they currently appear in the text
        ' boxes.
        Dim nFrm As Frm_Stampe_Provvigioni_SubAgenti = New Frm_Stampe_Provvigioni_SubAgenti(txtCodSubAgenzia.Text, TxtSubAgenzia.Text)
        nFrm.ShowDialog(Me)

    End Sub

    Private Sub cmdSalvaPannello_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalvaPannello.Click
        SalvaPannello()
        If _ErroreSalvataggio Then Exit Sub

        ' Any wait form left over from the save is closed, and a fresh one is opened for the
        ' remote send.
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        WaitManager.ShowWaitForm()
        Errori._GenericError = ""

        WaitManager.SetWaitFormDescription("invio Dati Server Remoto in Corso")

        ' The data is sent to the remote server keyed by the agency id in _DatiAziendali, not by
        ' the sub-agent selected on this panel.
        CLASSI.REMOTO.ProvvigioniSubAgenti.InviaSincronizzaAgenti_ToRemoto(_DatiAziendali.Idagenzia, Errori._GenericError)

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    Private Sub cmdAzzeraPannello_Click(sender As System.Object, e As System.EventArgs) Handles cmdAzzeraPannello.Click

        ' Reset only clears the in-memory tables and controls. Stored rows change only on a later
        ' save, which would then write the single placeholder row because every list is empty.
        If iDtDiscipline.Rows.Count > 0 Then
            iDtDiscipline.Rows.Clear()
        End If

        If iDtProvince.Rows.Count > 0 Then
            iDtProvince.Rows.Clear()
        End If

        If iDtEditori.Rows.Count > 0 Then
            iDtEditori.Rows.Clear()
        End If

        If iDtTipoScuola.Rows.Count > 0 Then
            iDtTipoScuola.Rows.Clear()
        End If
        If iDtCodIsbn.Rows.Count > 0 Then
            iDtCodIsbn.Rows.Clear()
        End If

        CK_POSSESSO_MANUALE.Checked = False
        ck_defiscalizzazione.Checked = False
        ck_monomandatario.Checked = False


        ck_trattenuta.Checked = False

        ' The single-mandate option is unchecked, greyed out and disabled as part of the reset.
        ck_monomandatario.TextColor = System.Drawing.Color.DarkGray
        ck_monomandatario.Enabled = False

        dProvEE.Value = 0
        dProvMM.Value = 0
        dProvSU.Value = 0
        d_Abbattimento.Value = 0


        ' The grids are refilled from the now empty tables, and the labels show each grid's row
        ' count, which is 0 after a reset.
        IGrid_Displine.FillWithData(iDtDiscipline, True)
        Igrid_Province.FillWithData(iDtProvince, True)

        IGrid_EDITORI.FillWithData(iDtEditori, True)
        IGrid_TIPOsCUOLA.FillWithData(iDtTipoScuola, True)
        IGrid_ISBN.FillWithData(iDtCodIsbn, True)

        Label_Province.Text = "PROVINCE - FILTRI (" & Igrid_Province.Rows.Count & ")"
        Label_editori.Text = "EDITORI - FILTRI (" & IGrid_EDITORI.Rows.Count & ")"
        Label_TipoScuola.Text = "TIPO SCUOLA - FILTRI (" & IGrid_TIPOsCUOLA.Rows.Count & ")"
        Label_discpline.Text = "DISCIPLINE - FILTRI (" & IGrid_Displine.Rows.Count & ")"
        Label_CodIsbn.Text = "CODICI ISBN - FILTRI (" & IGrid_ISBN.Rows.Count & ")"

    End Sub

    Private Sub cmd_duplicaCondizioni_Click(sender As System.Object, e As System.EventArgs) Handles cmd_duplicaCondizioni.Click

        ' Opens the sub-agent search in Sec_Sub_Info mode. URicerche_RequestCommand handles that
        ' mode by loading another sub-agent's conditions into this panel.
        ApriRicerca(Interfacce.TipoTabelle.Gestione.Sec_Sub_Info)

    End Sub

    Private Sub cmdAddDispline_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddDispline.Click

        ' Filters can only be added once a sub-agent is selected. Exceptions raised while opening
        ' the search are shown to the user.
        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
            MessageBox.Show("Selezionare prima il Sub Agente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtSubAgenzia.Focus()
            Exit Sub
        End If
        Try


            ApriRicerca(Interfacce.TipoTabelle.Gestione.Discipline)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub cmdDelDiscipline_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelDiscipline.Click

        ' Each selected row is removed through CancellaRiga by its SCELTA value. The grid is then
        ' refilled from iDtDiscipline, and the label counts that table's rows.
        If IGrid_Displine.SelectedRows.Count = 0 Then

            MessageBox.Show("Non si è selezionata alcuna riga da elenco discipline da Cancellare", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            For nFor As Integer = 0 To IGrid_Displine.SelectedRows.Count - 1

                CancellaRiga(CType(IGrid_Displine.SelectedRows(nFor).Cells("SCELTA").Value, String), Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_discipline)
            Next nFor

            IGrid_Displine.FillWithData(iDtDiscipline, True)
            Label_discpline.Text = "DISCIPLINE- FILTRI (" & iDtDiscipline.Rows.Count & ")"

        End If
    End Sub

    Private Sub cmdAddProvincia_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddProvincia.Click
        ' Same guard as for disciplines: a sub-agent must be selected before provinces can be
        ' added.
        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
            MessageBox.Show("Selezionare prima il Sub Agente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtSubAgenzia.Focus()
            Exit Sub
        End If
        Try


            ApriRicerca(Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_Province)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub cmdDelProvince_Click(sender As System.Object, e As System.EventArgs) Handles cmdDelProvince.Click
        ' Same deletion flow as for disciplines, keyed on SCELTA and refilled from iDtProvince.
        If Igrid_Province.SelectedRows.Count = 0 Then

            MessageBox.Show("Non si è selezionata alcuna riga da elenco Province da Cancellare", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            For nFor As Integer = 0 To Igrid_Province.SelectedRows.Count - 1

                CancellaRiga(CType(Igrid_Province.SelectedRows(nFor).Cells("SCELTA").Value, String), Interfacce.TipoTabelle.Gestione.Sec_Sub_Pannello_Province)
            Next nFor

            Igrid_Province.FillWithData(iDtProvince, True)
            Label_Province.Text = "PROVINCE- FILTRI (" & iDtProvince.Rows.Count & ")"

        End If
    End Sub

End Class
