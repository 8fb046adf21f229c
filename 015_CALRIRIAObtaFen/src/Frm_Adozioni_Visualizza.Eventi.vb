' Event handlers for the adoption-viewing form: batch printing of the schools in the DgvOggetto
' grid, dialogs that show replacements and deleted classes, checkbox styling, and the
' search-filter text boxes. Filter boxes and the URicerche lookup control feed ApplicaFiltri,
' while the detail dialogs receive the form's DataViews after a RowFilter is set on them. The
' shared _inLoading flag is set whenever code writes into a text box, so TextChanged handlers
' neither reopen a lookup nor refilter halfway through. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.UTILITY
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.GRIGLIA
Imports DevComponents.DotNetBar
Imports EvteRio.Windows.iGridLib

Partial Public Class Frm_Adozioni_Visualizza
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Prints every school in the grid to one printer chosen once, with no preview. The branch
    ''' taken depends on which grouping checkbox is ticked.
    ''' </summary>
    Private Sub cmdStampaTutteLeScuole_Click(sender As Object, e As EventArgs) Handles cmdStampaTutteLeScuole.Click

        ' If both grouping checkboxes are ticked, both confirmations are shown in turn, and
        ' answering No to either one cancels the whole batch.
        If ck_RaggrSede.Checked = True Then
            If CalririaMessageBox.ShowDomanda("Attenzione", "Questa funzione Genera una sequenza di Stampe senza Anteprima di <b>Tutte</b> le scuole in griglia anche di quelle gia' stampate in precedenza. <br/> <b>Nota Bene  : </b> Dopo questa azione tutte le scuole in griglia verranno  Spuntate Come Stampate") = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        If ck_raggr_DataProt.Checked = True Then
            If CalririaMessageBox.ShowDomanda("Attenzione", "Questa funzione Genera una sequenza di Stampe senza Anteprima di Tutte le scuole in griglia, la cui data di Arrivo è <b>Esposa</b>.  Attenzione Anche le Scuole <b>gia'</b> stampate in precedenza, verranno messe in coda di stampa. <br/> <b>Nota Bene  : </b> Dopo questa azione tutte le scuole in griglia verranno  Spuntate Come Stampate") = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If


        Dim strStampante = ""
        Dim objDialogo As New PrintDialog
        objDialogo.PrinterSettings.PrinterName = ""
        objDialogo.UseEXDialog = True

        Me.Cursor = Windows.Forms.Cursors.Arrow
        ' The printer name is captured once and passed to every Stampa call below. Cancelling the
        ' dialog stops the batch before any row is touched.
        If objDialogo.ShowDialog = DialogResult.OK Then
            strStampante = objDialogo.PrinterSettings.PrinterName
        Else
            CalririaMessageBox.ShowInformazione("Attenzione", "Stampante non Selezionata. Operazione Annullata dall'utente")
            Exit Sub
        End If

        ' Re-sorting first makes the row order below match what the user sees. Row 0 is then made
        ' current and selected as the starting point.
        DgvOggetto.PerformAction(EvteRio.Windows.iGridLib.iGActions.ReSort)
        DgvOggetto.PerformAction(EvteRio.Windows.iGridLib.iGActions.ClearSelection)
        DgvOggetto.PerformAction(EvteRio.Windows.iGridLib.iGActions.ScrollRowIntoView)
        DgvOggetto.CurRow = DgvOggetto.Rows(0)
        DgvOggetto.Rows(0).Selected = True

        ' Each row runs inside its own Try, so an exception on one row is swallowed and the loop
        ' goes on to the next index.
        For index As Integer = 0 To DgvOggetto.Rows.Count - 1
            Try

                If ck_RaggrSede.Checked = True Then

                    ' Each row is made current and selected before Stampa is called. Anything
                    ' Stampa reads from the grid selection therefore refers to that row.
                    DgvOggetto.PerformAction(EvteRio.Windows.iGridLib.iGActions.ClearSelection)
                    DgvOggetto.PerformAction(EvteRio.Windows.iGridLib.iGActions.ScrollRowIntoView)
                    DgvOggetto.CurRow = DgvOggetto.Rows(index)
                    DgvOggetto.Rows(index).Selected = True

                    Dim CodScuola As String = DgvOggetto.SelectedRows(0).Cells("CODSCUOLA").Value
                    Stampa("", "", strStampante)
                Else

                    ' In date grouping, only the first expanded row from the top matters. Every
                    ' row below it is selected and printed in turn, then Exit For ends the outer
                    ' loop. For example, with 10 rows and row 2 expanded, rows 3 to 9 are printed
                    ' and rows 0 to 2 are not.
                    If DgvOggetto.Rows(index).Expanded Then

                        For x As Integer = index + 1 To DgvOggetto.Rows.Count - 1


                            DgvOggetto.PerformAction(EvteRio.Windows.iGridLib.iGActions.ClearSelection)
                            DgvOggetto.PerformAction(EvteRio.Windows.iGridLib.iGActions.ScrollRowIntoView)
                            DgvOggetto.CurRow = DgvOggetto.Rows(index)
                            DgvOggetto.Rows(x).Selected = True

                            Dim CodScuola As String = DgvOggetto.SelectedRows(0).Cells("CODSCUOLA").Value
                            Stampa("", "", strStampante)

                        Next
                        Exit For
                    End If

                End If


            Catch ex As Exception
            End Try

        Next
    End Sub

    Private Sub cmdStampaFoglioSc_Toscana_Click(sender As Object, e As EventArgs) Handles cmdStampaFoglioSc_Toscana.Click

        Dim strAnnoScolastico As String
        ' Because + binds tighter than &, the year is incremented before concatenation. A value of
        ' 10 gives the string "10/11".
        strAnnoScolastico = CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale & "/" & CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1

        ' The button's Tag supplies the second argument, so Tag must be set before this click or
        ' ToString fails on Nothing.
        CALRIRIA.STAMPE.SEDISCOLASTICHE.Stampa._StampaToscana(strAnnoScolastico, cmdStampaFoglioSc_Toscana.Tag.ToString, "", Me, Errori._GenericError)

    End Sub

    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs a selected row in both DgvOggetto (the school) and IGridMappa (class, section,
    ''' combination). Otherwise SelectedRows(0) throws.
    ''' </summary>
    Private Sub CmdInfoSostituzione_Click(sender As Object, e As EventArgs) Handles CmdInfoSostituzione.Click

        Dim CodScuola As String
        Dim DescScuola As String
        Dim Classe As String
        Dim Sezione As String
        Dim Combinazione As String

        CodScuola = DgvOggetto.SelectedRows(0).Cells("CODSCUOLA").Value
        DescScuola = DgvOggetto.SelectedRows(0).Cells("NOMESCUOLA").Value
        Classe = Me.IGridMappa.SelectedRows(0).Cells("CLASSE").Value.ToString.Trim
        Sezione = Me.IGridMappa.SelectedRows(0).Cells("SEZIONE").Value.ToString.Trim
        Combinazione = Me.IGridMappa.SelectedRows(0).Cells("Combinazione").Value.ToString.Trim

        Dim Filtro = ""
        Me.iDwAdozioniLibri_Sostitutzione.RowFilter = ""
        ' Builds a filter such as " CLASSE='1' AND SEZIONE='A' AND CODMECCANOGRAFICO='<code>'".
        ' The school code from the school grid is matched against the CODMECCANOGRAFICO column.
        Filtro = Filtro & " CLASSE='" & Classe.Trim & "'"
        Filtro = Filtro & " AND SEZIONE='" & Sezione.Trim & "'"
        Filtro = Filtro & " AND CODMECCANOGRAFICO='" & CodScuola & "'"
        iDwAdozioniLibri_Sostitutzione.RowFilter = Filtro


        Dim Scr As String
        Scr = DescScuola & " (" & CodScuola & ") Classe :" & Classe & " Sez.:" & Sezione


        ' The dialog receives the form's own DataView objects, so iDwAdozioniLibri_Sostitutzione
        ' reaches it with the filter just applied. The filter remains on that view after the
        ' dialog closes.
        Dim ffv As New frm_Adozioni_Sostituzioni(Scr, Me.iDwMappaScuola, Me.iDwMappaScuola_Sostituzione, Me.iDtAdozioniLibri, Me.iDwAdozioniLibri_Sostitutzione)
        ffv.ShowDialog(Me)


    End Sub

    Private Sub CmdInfoClassiCancellate_Click(sender As Object, e As EventArgs) Handles CmdInfoClassiCancellate.Click
        ' chiamo maschera classi cancellate

        Dim CodScuola As String
        Dim DescScuola As String
        Dim Filtro As String
        ' Requires a selected school row; the deleted classes are then narrowed to that school.
        CodScuola = DgvOggetto.SelectedRows(0).Cells("CODSCUOLA").Value
        DescScuola = DgvOggetto.SelectedRows(0).Cells("NOMESCUOLA").Value

        ' The same iDwMappaScuola_Sostituzione view also holds rows of other TIPO values. The
        ' TIPO='CANCELLATE' term keeps only deleted classes, and the view keeps this filter after
        ' the dialog closes.
        Filtro = "  CODSCUOLA='" & CodScuola & "'  AND TIPO='CANCELLATE'"

        iDwMappaScuola_Sostituzione.RowFilter = ""
        iDwMappaScuola_Sostituzione.RowFilter = Filtro


        Dim Scr As String
        Scr = DescScuola & " (" & CodScuola & ")"

        Dim ff As New frm_Adozioni_ClassiCanc(Scr, Me.iDwMappaScuola_Sostituzione)
        ff.ShowDialog(Me)


    End Sub

    ''' <summary>
    ''' One handler serves both report-type checkboxes. Choosing type B greys out cmdStampaclasse,
    ''' and any other state re-enables it.
    ''' </summary>
    Private Sub ck_Report_TipoB_CheckedChanged(sender As Object, e As EventArgs) Handles ck_Report_Tipo_B.CheckedChanged, Ck_Report_Tipo_A.CheckedChanged
        If ck_Report_Tipo_B.Checked Then
            ck_Report_Tipo_B.TextColor = Color.DarkGreen
            Ck_Report_Tipo_A.TextColor = Color.Red
            Me.cmdStampaclasse.Enabled = False
        Else
            ck_Report_Tipo_B.TextColor = Color.Red
            Ck_Report_Tipo_A.TextColor = Color.Green
            Me.cmdStampaclasse.Enabled = True
        End If
    End Sub

    Private Sub ck_raggr_DataProt_CheckedChanged(sender As Object, e As EventArgs) Handles ck_raggr_DataProt.CheckedChanged
        ' Skipped while the form is loading or code is changing controls. Otherwise the search is
        ' rerun and the filters reapplied so the grid matches the new grouping.
        If _inLoading Then Exit Sub
        If ck_raggr_DataProt.Checked Then
            ck_raggr_DataProt.TextColor = Color.DarkGreen
            ck_RaggrSede.TextColor = Color.Red
        Else
            ck_raggr_DataProt.TextColor = Color.Red
            ck_RaggrSede.TextColor = Color.DarkGreen
        End If
        Call AvviaRicerca()
        ApplicaFiltri()
    End Sub

    Private Sub Ck_StampaCopertina_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_StampaCopertina.CheckedChanged
        If Ck_StampaCopertina.Checked Then
            Ck_StampaCopertina.Text = "Stampa Copertina (SI)"
            Ck_StampaCopertina.TextColor = Color.DarkGreen
        Else
            Ck_StampaCopertina.Text = "Stampa Copertina (NO)"
            Ck_StampaCopertina.TextColor = Color.Red
        End If
    End Sub

    Private Sub CK_EV_RINCONFERMA_CheckedChanged(sender As Object, e As EventArgs) Handles CK_EV_RINCONFERMA.CheckedChanged
        If _inLoading Then Exit Sub
        ' Each of the four evidence checkboxes refills the book grid from iDwAdozioniLibri. Layout
        ' and row colours are applied after the refill so they act on the newly loaded rows.
        IGridElencoLibri.FillWithData(iDwAdozioniLibri)
        ModificaLayoutMappaAdozioniDettaglio()
        ControllaColoriRigheMappaAdozioni()
    End Sub

    Private Sub CK_EV_NUOVE_ADZ_CheckedChanged(sender As Object, e As EventArgs) Handles CK_EV_NUOVE_ADZ.CheckedChanged
        If _inLoading Then Exit Sub
        IGridElencoLibri.FillWithData(iDwAdozioniLibri)
        ModificaLayoutMappaAdozioniDettaglio()
        ControllaColoriRigheMappaAdozioni()
    End Sub

    Private Sub CK_EV_NUOVE_ADZ_ALTRO_CheckedChanged(sender As Object, e As EventArgs) Handles CK_EV_NUOVE_ADZ_ALTRO.CheckedChanged
        If _inLoading Then Exit Sub
        IGridElencoLibri.FillWithData(iDwAdozioniLibri)
        ModificaLayoutMappaAdozioniDettaglio()
        ControllaColoriRigheMappaAdozioni()
    End Sub

    Private Sub CK_EV_LIBRI_DIGITALI_CheckedChanged(sender As Object, e As EventArgs) Handles CK_EV_LIBRI_DIGITALI.CheckedChanged
        If _inLoading Then Exit Sub
        IGridElencoLibri.FillWithData(iDwAdozioniLibri)
        ModificaLayoutMappaAdozioniDettaglio()
        ControllaColoriRigheMappaAdozioni()
    End Sub

    Private Sub PanelFiltriRicerca_ExpandedChanged(sender As Object, e As DevComponents.DotNetBar.ExpandedChangeEventArgs) Handles PanelFiltriRicerca.ExpandedChanged
        If _inLoading Then Exit Sub
        ' Only the height changes: 164 when the filter panel is expanded and 99 when it is
        ' collapsed. The width stays that of Panel_TOP.
        Dim size As New System.Drawing.Size
        If PanelFiltriRicerca.Expanded Then
            size.Width = Panel_TOP.Width
            size.Height = 164
            Panel_TOP.Size = size
        Else
            size.Width = Panel_TOP.Width
            size.Height = 99
            Panel_TOP.Size = size
        End If
    End Sub

    Private Sub Exp_splitter_ElencoScuole_Click(sender As Object, e As EventArgs) Handles Exp_splitter_ElencoScuole.Click

    End Sub

    Private Sub Exp_splitter_mappa_Click(sender As Object, e As EventArgs) Handles Exp_splitter_mappa.Click

    End Sub

    ''' <summary>
    ''' Clearing the text raises TextChanged, which reaches txtCodScuola_TextChanged and reapplies
    ''' the filters.
    ''' </summary>
    Private Sub TxtIstituto_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtIstituto.ButtonCustomClick
        TxtIstituto.Text = ""
    End Sub

    ''' <summary>
    ''' The empty text has length 0, so Text_Ricerca_Comuni_TextChanged reapplies the filters.
    ''' </summary>
    Private Sub Text_Ricerca_Comuni_ButtonCustomClick(sender As Object, e As EventArgs) Handles Text_Ricerca_Comuni.ButtonCustomClick
        Text_Ricerca_Comuni.Text = ""
    End Sub

    Private Sub Text_Ricerca_Province_ButtonCustom2Click(sender As Object, e As EventArgs) Handles Text_Ricerca_Province.ButtonCustomClick
        ' No TextChanged handler for the province box appears here, so filters are reapplied
        ' explicitly after clearing.
        Me.Text_Ricerca_Province.Text = ""
        ApplicaFiltri()
    End Sub

    Private Sub txtCodScuola_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtCodScuola.ButtonCustomClick
        Me.txtCodScuola.Text = ""

    End Sub

    Private Sub txtCodSede_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtCodSede.ButtonCustomClick
        Me.txtCodSede.Text = ""

    End Sub

    Private Sub Text_Ricerca_Province_LostFocus(sender As Object, e As EventArgs) Handles Text_Ricerca_Province.LostFocus
        If _inLoading Then Exit Sub

        ' AndAlso binds tighter than OrElse, so filters apply when the text has 3 or more
        ' characters, or when it is empty and iDwPresidenze has fewer rows than
        ' numRigheDataViewVisualizzate. For example, "Ro" does nothing, "Rom" always filters, and
        ' "" filters only below that row count.
        If Text_Ricerca_Province.Text.Trim.Length >= 3 OrElse Text_Ricerca_Province.Text.Trim.Length = 0 AndAlso iDwPresidenze.Count < numRigheDataViewVisualizzate Then
            ApplicaFiltri()
        End If
    End Sub

    ''' <summary>
    ''' The same handler serves the school-code, institute and site-code boxes, so every keystroke
    ''' in any of them refilters.
    ''' </summary>
    Private Sub txtCodScuola_TextChanged(sender As Object, e As EventArgs) Handles txtCodScuola.TextChanged, TxtIstituto.TextChanged, txtCodSede.TextChanged
        If _inLoading Then Exit Sub

        ApplicaFiltri()
    End Sub

    Private Sub Text_Ricerca_Comuni_TextChanged(sender As Object, e As EventArgs) Handles Text_Ricerca_Comuni.TextChanged
        If _inLoading Then Exit Sub

        ' Filtering waits for at least 3 characters, or runs on an empty box so that clearing
        ' restores the full list.
        If Me.Text_Ricerca_Comuni.Text.Trim.Length >= 3 OrElse Text_Ricerca_Comuni.Text.Trim.Length = 0 Then
            ApplicaFiltri()

        End If
    End Sub

    Private Sub Text_Ricerca_TipoScuola_TextChanged(sender As Object, e As EventArgs) Handles Text_Ricerca_TipoScuola.TextChanged
        If _inLoading Then Exit Sub

        ' Emptying the school-type box opens the school-type lookup in URicerche. The chosen value
        ' comes back through URicerche_RequestCommand.
        If Text_Ricerca_TipoScuola.Text.Trim.Length = 0 Then
            Try
                ApriRicerca(Costanti.Interfacce.TipoTabelle.Gestione.TipoScuola)
            Catch ex As Exception
            End Try

        Else
            If Text_Ricerca_TipoScuola.Text.Trim.Length = 0 Then
                _inLoading = True
                Me.Text_Ricerca_TipoScuola.Text = ""
                _inLoading = False
            Else

            End If

        End If

    End Sub

    Private Sub Text_Ricerca_TipoScuola_KeyDown(sender As Object, e As KeyEventArgs) Handles Text_Ricerca_TipoScuola.KeyDown
        ' sender is late-bound here, so the control must expose a readonly property. A read-only
        ' box ignores all keys.
        If sender.readonly = True Then Exit Sub

        Select Case e.KeyCode
            Case Keys.Menu
            Case Keys.Tab
            ' F12 or Enter opens the lookup only when the box is empty. The listed navigation and
            ' function keys, and every other key, do nothing.
            Case Keys.F12, Keys.Enter
                If Text_Ricerca_TipoScuola.Text.Trim.Length = 0 Then
                    Try
                        ApriRicerca(Costanti.Interfacce.TipoTabelle.Gestione.TipoScuola)
                    Catch ex As Exception
                    End Try

                End If
            Case Keys.Back, Keys.Space, Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6,
                      Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11,
                      Keys.Shift, Keys.Control, Keys.Alt
            Case Else

        End Select
    End Sub

    Private Sub Text_Ricerca_TipoScuola_ButtonCustomClick(sender As Object, e As EventArgs) Handles Text_Ricerca_TipoScuola.ButtonCustomClick
        ' The flag stops the empty text from reopening the lookup in
        ' Text_Ricerca_TipoScuola_TextChanged, which would otherwise run because the length is now
        ' 0.
        _inLoading = True
        Me.Text_Ricerca_TipoScuola.Text = ""
        _inLoading = False
        ApplicaFiltri()
    End Sub



    Private Sub TxtSubAgenzia_TextChanged(sender As Object, e As EventArgs) Handles TxtSubAgenzia.TextChanged
        If _inLoading Then Exit Sub

        ' The test is on the hidden code box, not the visible name. Typing into the name while no
        ' agency code is set opens the agency lookup. When a code exists and the name is emptied,
        ' both boxes are cleared under the flag.
        If Me.txtCodSubAgenzia.Text.Trim.Length = 0 Then
            Try
                ApriRicerca(Costanti.Interfacce.TipoTabelle.Gestione.Agenzie)
            Catch ex As Exception

            End Try
        Else

            If Me.TxtSubAgenzia.Text.Trim.Length = 0 Then
                _inLoading = True
                Me.txtCodSubAgenzia.Text = ""
                Me.TxtSubAgenzia.Text = ""
                _inLoading = False
            Else

            End If

        End If
    End Sub

    Private Sub TxtSubAgenzia_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSubAgenzia.KeyDown
        If sender.readonly = True Then Exit Sub

        Select Case e.KeyCode
            Case Keys.Menu
            Case Keys.Tab
            Case Keys.F12, Keys.Enter
                If Me.txtCodSubAgenzia.Text.Trim.Length = 0 Then
                    Try
                        ApriRicerca(Costanti.Interfacce.TipoTabelle.Gestione.Agenzie)
                    Catch ex As Exception
                    End Try
                End If
            Case Keys.Back, Keys.Space, Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6,
                      Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11,
                      Keys.Shift, Keys.Control, Keys.Alt
            Case Else

        End Select
    End Sub

    Private Sub TxtSubAgenzia_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtSubAgenzia.ButtonCustomClick
        ' Both boxes are cleared under the flag. Otherwise the empty code would make
        ' TxtSubAgenzia_TextChanged open the agency lookup again.
        _inLoading = True
        Me.txtCodSubAgenzia.Text = ""
        Me.TxtSubAgenzia.Text = ""
        _inLoading = False
        ApplicaFiltri()
    End Sub

    ''' <summary>
    ''' Receives the lookup control's commands. CloseForm hides it and returns focus to the box that
    ''' opened it. ParametriRicercaSelezionati copies the selected row into the matching box.
    ''' </summary>
    Private Sub URicerche_RequestCommand(sender As Object, sCommand As Interfacce.GrigliaTemplate.Eventi, e As EventArgs) Handles URicerche.RequestCommand
        Select Case sCommand
            Case Interfacce.GrigliaTemplate.Eventi.CloseForm
                URicerche.Visible = False
                Select Case URicerche.GetInterfaccia
                    Case Costanti.Interfacce.TipoTabelle.Gestione.Agenzie, Costanti.Interfacce.TipoTabelle.Gestione.SubAgenzie
                        Me.TxtSubAgenzia.Focus()
                        If Me.txtCodSubAgenzia.Text.Trim.Length = 0 Then
                        End If
                    Case Costanti.Interfacce.TipoTabelle.Gestione.Comuni
                    Case Costanti.Interfacce.TipoTabelle.Gestione.TipoScuola
                        Me.Text_Ricerca_TipoScuola.Focus()

                    Case Else

                End Select
            Case Interfacce.GrigliaTemplate.Eventi.ParametriRicercaSelezionati

                Select Case URicerche.GetInterfaccia
                    Case Costanti.Interfacce.TipoTabelle.Gestione.Agenzie
                        ' The flag stays set across the text writes and DoEvents, so any
                        ' TextChanged raised while pending messages are processed is ignored. The
                        ' agency code comes from the row's ID cell and the name from
                        ' denominazione.
                        Me._inLoading = True
                        Me.TxtSubAgenzia.Text = URicerche.GetRigaSelezionata.Cells.Item("denominazione").Value.ToString
                        Me.txtCodSubAgenzia.Text = URicerche.GetRigaSelezionata.Cells.Item("ID").Value.ToString
                        Me.TxtSubAgenzia.ButtonCustom.Enabled = True
                        URicerche.Visible = False
                        Application.DoEvents()
                        _inLoading = False
                    Case Costanti.Interfacce.TipoTabelle.Gestione.Comuni
                    Case Costanti.Interfacce.TipoTabelle.Gestione.TipoScuola
                        Me._inLoading = True
                        Me.Text_Ricerca_TipoScuola.Text = URicerche.GetRigaSelezionata.Cells.Item("DescTipoScuola").Value.ToString
                        Me.Text_Ricerca_TipoScuola.ButtonCustom.Enabled = True
                        URicerche.Visible = False
                        Application.DoEvents()
                        _inLoading = False
                    Case Else

                End Select
                ' Filters are reapplied once after any selection, including the Comuni case and
                ' unlisted lookups that copy nothing.
                ApplicaFiltri()
            Case Else

        End Select
    End Sub

End Class
