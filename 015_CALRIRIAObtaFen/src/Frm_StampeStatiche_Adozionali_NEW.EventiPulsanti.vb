' Button and grid event handlers for a statistics form that prints and exports adoption data,
' filtered by province, by editor or subject, and by the EE/MM/SU levels. The field
' _GruppoCaricamentoGriglia sets the path: when it equals the per-discipline value, the handlers
' work on subjects instead of editors. Because of Option Compare Text, that test and the Select
' Case on print groups ignore case. The _inLoading flag stops mode and view switches from running
' inside each other, and it turns off cell styling. Each handler ends by closing the wait form if
' it is showing.
Option Compare Text

Imports CALRIRIA.GRIGLIA
Imports DevComponents.DotNetBar
Imports CALRIRIA.ObtaFen.iGridConfig
Imports CALRIRIA.ObtaFen.GridColumnsConfig
Imports DevExpress.Utils
Imports DevExpress.XtraCharts

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.UserSkins
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STAMPE

Imports CrystalDecisions.Shared
Imports CALRIRIA.ORDINI
Imports CALRIRIA.ENTITA
Imports DevComponents.Editors

Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "VARIABILI"

#End Region

#Region "CONTROLLI"

#End Region


#Region "SELEZIONE EDITORI"

    ''' <summary>
    ''' Outside per-discipline mode this selects every editor, passing True. Otherwise it selects
    ''' every subject.
    ''' </summary>
    Private Sub cmd_SelezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTutti.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            SelezionaTuttiGliEditori(True)
        Else
            SelezionaTutteLeMaterie()
        End If

        ' This runs after either branch, so no wait form stays on screen whichever selection
        ' routine ran.
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' This is the deselect version of the handler above. It also sets _inLoading to False at the
    ''' end, which releases the guard checked by the mode buttons, the view buttons and the
    ''' cell-style handler.
    ''' </summary>
    Private Sub cmd_DeselezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_DeselezionaTutti.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            DeselezionaTuttiGliEditori()
        Else
            DeselezionaTuttiLeMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' PopolaSleCodIsbn is called after the selection change. The deselect handler and both mode
    ''' switches use the same order.
    ''' </summary>
    Private Sub cmd_SelezionaTutti_PROV_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTutti_PROV.Click

        SelezionaTutteLeProvince(True)
        PopolaSleCodIsbn()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

#End Region

#Region "STAMPA ELENCO"

    ''' <summary>
    ''' This mirrors the province select-all handler: it clears the selection, then repopulates
    ''' through PopolaSleCodIsbn.
    ''' </summary>
    Private Sub cmd_DeselezionaTuttiPROV_Click(sender As Object, e As EventArgs) Handles cmd_DeselezionaTuttiPROV.Click

        DeselezionaTutteLeProvince()
        PopolaSleCodIsbn()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Printing needs at least one province row with SEL checked. If none is checked, only an
    ''' information message is shown.
    ''' </summary>
    Private Sub CmStampElenco_Click(sender As Object, e As EventArgs) Handles CmStampElenco.Click

        Dim bAtt As Boolean = False

        ' The scan stops at the first checked row. With an empty grid, bAtt stays False and the
        ' message appears.
        For r As Integer = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(r).Cells("SEL").Value = True Then
                bAtt = True
                Exit For
            End If
        Next

        If bAtt = False Then
            CalririaMessageBox.ShowInformazione("Attenzione", "Selezionare almeno una riga nella Griglia delle province")
        Else

            ' The editor groups differ only by the totals argument, and the school groups only by
            ' the compact argument. Any other group value prints nothing.
            Select Case _GruppoStampaSelezionato
                Case "GRUPPO_EDITORE"
                    avviaStampaXEditore(False)
                Case "GRUPPO_EDITORE_TOTALI"
                    avviaStampaXEditore(True)
                Case "GRUPPO_SCUOLA_VALORIZZATA"
                    avviaStampaXScuola(False)
                Case "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"
                    avviaStampaXScuola(True)
            End Select

            ' This close is reached only when a print was attempted. The message branch does not
            ' touch the wait form.
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        End If

    End Sub

    Private Sub cmdEsportaElenco_Click(sender As Object, e As EventArgs) Handles cmdEsportaElenco.Click

        'PER ORA NON FACCIAMO DISTINIZIONE TRA REPORT
        Dim _dt As DataTable = GetDataTableAvviaStampaEditore(False, True)

        ' When no table is produced, the handler just closes the wait form and stops, so the
        ' export dialog never opens empty.
        If _dt Is Nothing Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Return

        End If

        ' The wait form is closed before the modal dialog opens, so it cannot stay over the
        ' dialog.
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

        ' The export form gets the table built above. ShowDialog(Me) blocks until that form is
        ' closed, with this form as owner.
        Dim FRM_ESPORTA As New Frm_StampeStatistiche_Esporta(_dt)
        FRM_ESPORTA.ShowDialog(Me)

    End Sub

    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click

        Me.Close()
        Me.Dispose()

    End Sub

#End Region

#Region "SELEZIONE EDITORI ADOZIONI"

    ''' <summary>
    ''' This does the same as cmd_SelezionaTutti_Click for a second control.
    ''' </summary>
    Private Sub Tx_SelezionaTuttiEditori_Click(sender As Object, e As EventArgs) Handles Tx_SelezionaTuttiEditori.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            SelezionaTuttiGliEditori(True)
        Else
            SelezionaTutteLeMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' This matches cmd_DeselezionaTutti_Click, except that it does not reset _inLoading.
    ''' </summary>
    Private Sub Tx_DeselezionatuttiGliEditori_Click(sender As Object, e As EventArgs) Handles Tx_DeselezionatuttiGliEditori.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            DeselezionaTuttiGliEditori()
        Else
            DeselezionaTuttiLeMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

#End Region

#Region "SELEZIONE ADOZIONI PER EE MM SU"

    ''' <summary>
    ''' This works only outside per-discipline mode. The EE flag is set before SelezionaTutteEE
    ''' runs. In per-discipline mode neither the flag nor the selection changes.
    ''' </summary>
    Private Sub Tx_Seleziona_Tutte_EE_Click(sender As Object, e As EventArgs) Handles Tx_Seleziona_Tutte_EE.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            _FlagSelEE = True
            SelezionaTutteEE()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' This clears the EE flag, then deselects. Like the select handler, it does nothing in
    ''' per-discipline mode.
    ''' </summary>
    Private Sub Tx_Deseleziona_Tutte_EE_Click(sender As Object, e As EventArgs) Handles Tx_Deseleziona_Tutte_EE.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            _FlagSelEE = False
            DeSelezionaTutteEE()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' This is the MM version of the EE handler, with the same mode check and the same order: flag
    ''' first, then selection.
    ''' </summary>
    Private Sub Tx_Seleziona_tutte_MM_Click(sender As Object, e As EventArgs) Handles Tx_Seleziona_tutte_MM.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            _FlagSelMM = True
            SelezionaTuttiMM()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' This clears the MM flag before deselecting, and only outside per-discipline mode.
    ''' </summary>
    Private Sub Tx_DeSeleziona_tutte_MM_Click(sender As Object, e As EventArgs) Handles Tx_DeSeleziona_tutte_MM.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            _FlagSelMM = False
            DeSelezionaTuttiMM()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' This is the SU version: it sets the flag, then selects, and only outside per-discipline
    ''' mode.
    ''' </summary>
    Private Sub Tx_SelezionaTutte_SU_Click(sender As Object, e As EventArgs) Handles Tx_SelezionaTutte_SU.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            _FlagSelSU = True
            SelezionaTuttiSU()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' This clears the SU flag before deselecting. It skips both steps in per-discipline mode.
    ''' </summary>
    Private Sub Tx_Deseleziona_Tutte_SU_Click(sender As Object, e As EventArgs) Handles Tx_Deseleziona_Tutte_SU.Click

        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            _FlagSelSU = False
            DeSelezionaTuttiSU()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

#End Region


#Region "MANDATI - CONCORRENZA"

    ''' <summary>
    ''' This switches to the MANDATI mode. If a switch is already running, it only closes the wait
    ''' form and exits.
    ''' </summary>
    Private Sub SB_MANDATI_Click(sender As Object, e As EventArgs) Handles SB_MANDATI.Click

        If _inLoading Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub

        End If

        ' _inLoading stays True only around DeterminaVisualizzazioneTipoStampa and the colour
        ' change. It is reset before the reload, so the reload runs unguarded.
        _inLoading = True
        _GruppoTipoStampaMANDATI_CONCORRENZA = "MOD_MANDATI"

        DeterminaVisualizzazioneTipoStampa(_GruppoTipoStampaMANDATI_CONCORRENZA)

        SB_MANDATI.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
        SB_CONCORRENZA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger

        _inLoading = False

        ' Hiding the view combos lets the two flow panels take their space. With a 1200-pixel
        ' filter panel, each gets 1200 - 10 - 492 = 698 pixels.
        CMB_VIEW_X_EDITORE.Visible = False
        CMB_VIEW_X_GRUPPO.Visible = False

        FlowPanel_EDitori.Width = (Pannello_FILTER.Width - 10) - 492
        FlowPanel_Province.Width = (Pannello_FILTER.Width - 10) - 492

        ' All three level flags go back to True. Clearing _GruppoCaricamentoGriglia puts the form
        ' on the editor path. Calling Ck_AdoEditore_CheckedChanged directly then reloads the grid.
        _FlagSelEE = True
        _FlagSelMM = True
        _FlagSelSU = True

        _GruppoCaricamentoGriglia = ""
        Ck_AdoEditore_CheckedChanged(Ck_AdoEditore, New EventArgs())
        PopolaSleCodIsbn()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' This switches to the CONCORRENZA mode, with the same reentrancy guard as MANDATI.
    ''' </summary>
    Private Sub SB_CONCORRENZA_Click(sender As Object, e As EventArgs) Handles SB_CONCORRENZA.Click

        If _inLoading Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub

        End If

        _inLoading = True

        CMB_VIEW_X_EDITORE.Visible = True
        CMB_VIEW_X_GRUPPO.Visible = True

        ' The view combo width and a 6-pixel gap are also taken off. With a 1200-pixel panel and a
        ' 150-pixel combo, each panel gets 1200 - 10 - 150 - 6 - 492 = 542 pixels.
        FlowPanel_EDitori.Width = (Pannello_FILTER.Width - 10) - CMB_VIEW_X_EDITORE.Width - 6 - 492
        FlowPanel_Province.Width = (Pannello_FILTER.Width - 10) - CMB_VIEW_X_EDITORE.Width - 6 - 492

        SB_MANDATI.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        SB_CONCORRENZA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success

        ' The group view starts highlighted, and the editor and agency views are marked as off.
        CMB_VIEW_X_EDITORE.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        CMB_VIEW_X_AGENZIA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        CMB_VIEW_X_GRUPPO.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success

        ' The mode is set and applied while _inLoading is still True, as in the MANDATI switch.
        _GruppoTipoStampaMANDATI_CONCORRENZA = "MOD_CONCORRENZA"
        DeterminaVisualizzazioneTipoStampa(_GruppoTipoStampaMANDATI_CONCORRENZA)

        _inLoading = False

        ' As in MANDATI, the flags are restored, the load group is cleared, and the grid and ISBN
        ' lookup are rebuilt.
        _FlagSelEE = True
        _FlagSelMM = True
        _FlagSelSU = True

        _GruppoCaricamentoGriglia = ""

        Ck_AdoEditore_CheckedChanged(Ck_AdoEditore, New EventArgs())
        PopolaSleCodIsbn()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

#End Region

#Region "SLE SUB AGENTE"

    ''' <summary>
    ''' A button with no Tag does nothing. The "DEL" tag clears the sub-agent text and sets its id
    ''' to -1. Any other tag skips the clearing but still refreshes.
    ''' </summary>
    Private Sub SLE_SubAgente_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_SubAgente.ButtonClick

        Dim btn As DevExpress.XtraEditors.Controls.EditorButton = e.Button

        If btn.Tag Is Nothing Then
            Exit Sub
        End If

        Dim TipoAzioneSub As String = btn.Tag.ToString

        If TipoAzioneSub = "DEL" Then
            SLE_SubAgente.Text = Nothing
            _IdSubAgenteSelezionato = -1
        End If

        ' In editor mode, this reselects all editors before recomputing the statistics. In
        ' per-discipline mode, only the subject statistics are recomputed.
        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
            SelezionaTuttiGliEditori(True)
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

#End Region

#Region "VISUALIZZAZIONE PER GRUPPO, AGENZIA ED EDITORE"

    ''' <summary>
    ''' This switches to the by-editor view. It exits without changes while loading, when no
    ''' province is selected, or when no editor code is selected.
    ''' </summary>
    Private Sub CMB_VIEW_X_EDITORE_Click(sender As Object, e As EventArgs) Handles CMB_VIEW_X_EDITORE.Click

        If _inLoading Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub

        End If

        If WhereIdProvinceSelezionate.Trim.Length = 0 Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

            Exit Sub

        End If

        If _CodiciEditoriSelezionati.Trim.Length = 0 Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

            Exit Sub

        End If

        ' The guard covers only the colour change. Only one of the three view buttons is green at
        ' any time.
        _inLoading = True

        CMB_VIEW_X_EDITORE.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
        CMB_VIEW_X_AGENZIA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        CMB_VIEW_X_GRUPPO.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger

        _inLoading = False

        ' The flags are reset and the grid reloaded as in the mode switches. _inLoading is set
        ' False again after the reload.
        _FlagSelEE = True
        _FlagSelMM = True
        _FlagSelSU = True
        Ck_AdoEditore_CheckedChanged(Ck_AdoEditore, New EventArgs())

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        _inLoading = False

    End Sub

    ''' <summary>
    ''' This is the by-group view. It has the same three exit conditions as the by-editor view, and
    ''' it highlights the group button instead.
    ''' </summary>
    Private Sub CMB_VIEW_X_GRUPPO_Click(sender As Object, e As EventArgs) Handles CMB_VIEW_X_GRUPPO.Click

        If _inLoading Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub

        End If

        If WhereIdProvinceSelezionate.Trim.Length = 0 Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

            Exit Sub

        End If

        If _CodiciEditoriSelezionati.Trim.Length = 0 Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

            Exit Sub

        End If

        _inLoading = True

        CMB_VIEW_X_EDITORE.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        CMB_VIEW_X_AGENZIA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        CMB_VIEW_X_GRUPPO.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success

        _inLoading = False

        _FlagSelEE = True
        _FlagSelMM = True
        _FlagSelSU = True
        Ck_AdoEditore_CheckedChanged(Ck_AdoEditore, New EventArgs())

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        _inLoading = False

    End Sub

    ''' <summary>
    ''' This is the by-agency view. Unlike the other two views, it does not require selected
    ''' provinces or editors before reloading.
    ''' </summary>
    Private Sub CMB_VIEW_X_AGENZIA_Click(sender As Object, e As EventArgs) Handles CMB_VIEW_X_AGENZIA.Click

        If _inLoading Then

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub

        End If

        _inLoading = True

        CMB_VIEW_X_EDITORE.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        CMB_VIEW_X_AGENZIA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
        CMB_VIEW_X_GRUPPO.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger

        _inLoading = False

        _FlagSelEE = True
        _FlagSelMM = True
        _FlagSelSU = True
        Ck_AdoEditore_CheckedChanged(Ck_AdoEditore, New EventArgs())

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        _inLoading = False

    End Sub

#End Region

    ''' <summary>
    ''' This styles cells only for data rows, and not while loading. The PERC column turns dark
    ''' green and bold when Perc is strictly greater than PercNaz. Otherwise it turns red and bold.
    ''' </summary>
    Private Sub gw_isbn_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles gw_isbn.RowCellStyle

        If _inLoading Then
            Exit Sub
        End If

        Dim view As GridView = TryCast(sender, GridView)
        If Not view.IsDataRow(e.RowHandle) Then Return
        Dim row As DataRow = view.GetDataRow(e.RowHandle)
        If row Is Nothing Then Return

        Dim Perc As Double = Convert.ToDouble(row("Perc"))
        Dim PercNaz As Double = Convert.ToDouble(row("PercNaz"))

        If e.Column.FieldName.ToUpper = "PERC" Then
            ' Equal values count as not above, so Perc 12.5 against PercNaz 12.5 shows in red.
            If Perc > PercNaz Then
                e.Appearance.ForeColor = Color.DarkGreen
                e.Appearance.FontStyleDelta = FontStyle.Bold
            Else
                e.Appearance.ForeColor = Color.Red
                e.Appearance.FontStyleDelta = FontStyle.Bold
            End If
        End If

    End Sub

End Class
