' Event handlers for a statistics and print form that react to searches, selection buttons, mode
' buttons, the side panel, printing and export. Most of them check whether dgvEditori is visible:
' if it is, they work on the editori grid, and otherwise on the materie grid. The shared
' _inLoading flag makes handlers exit early while code is changing control values itself, which
' keeps changes from cascading. Nearly every handler ends by closing the WaitManager wait form if
' it is still showing. Option Compare Text makes the string Select Case matches in this file
' ignore case, so "del" matches "DEL".
Option Compare Text

Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.UTILITY
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports System.Data.SqlClient
Imports CALRIRIA.STAMPE

Partial Public Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Const & dim"

#End Region

#Region "Evento Ricerce"

    ''' <summary>
    ''' Opens the search with the school-selection query. Any exception from the search is caught
    ''' and ignored, so a failed lookup leaves the form unchanged.
    ''' </summary>
    Private Sub txtDenominazioneScuola_ButtonCustom2Click(sender As Object, e As EventArgs) Handles txtDenominazioneScuola.ButtonCustom2Click
        Try
            Call ApriRicerca(TipoTabelle.Gestione.QUERY_SelezioneScuola)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each change that leaves non-blank text in txtDataProt opens the QueryListino_ISBN search.
    ''' The _inLoading check stops this when the text was set by code, for example by the clear
    ''' button.
    ''' </summary>
    Private Sub txtDataProt_TextChanged(sender As Object, e As EventArgs) Handles txtDataProt.TextChanged
        If _inLoading Then Exit Sub
        If txtDataProt.Text.Trim.Length > 0 Then
            Try
                Call ApriRicerca(TipoTabelle.Gestione.QueryListino_ISBN)
            Catch ex As Exception

            End Try
        Else
            ' Text that is empty or only whitespace is set to an empty string while _inLoading is
            ' raised, so this assignment cannot re-enter the search branch above.
            If txtDataProt.Text.Trim.Length = 0 Then
                _inLoading = True
                txtDataProt.Text = ""
                _inLoading = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' sender is typed as Object, so .readonly is resolved late, at run time. A read-only box
    ''' ignores every key.
    ''' </summary>
    Private Sub txtDataProt_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDataProt.KeyDown
        If sender.readonly = True Then Exit Sub

        ' Only F12 and Enter open the ISBN search. The other listed keys have empty cases, so they
        ' do nothing, the same as any key that is not listed.
        Select Case e.KeyCode
            Case Keys.F12, Keys.Enter
                Try
                    Call ApriRicerca(TipoTabelle.Gestione.QueryListino_ISBN)
                Catch ex As Exception

                End Try
            Case Keys.Alt
            Case Keys.Tab
            Case Keys.Menu
            Case Keys.Shift
            Case Keys.Control
            Case Keys.Back
            Case Keys.Space
            Case Keys.F1
            Case Keys.F2
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
            Case Keys.F6
            Case Keys.F7
            Case Keys.F8
            Case Keys.F9
            Case Keys.F10
            Case Keys.F11
        End Select
    End Sub

    ''' <summary>
    ''' Clears txtDataProt while _inLoading is raised, so TextChanged does not start a search. It
    ''' then rebuilds the results for whichever grid is visible.
    ''' </summary>
    Private Sub txtDataProt_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtDataProt.ButtonCustomClick
        _inLoading = True
        txtDataProt.Text = ""
        _inLoading = False

        If dgvEditori.Visible Then
            Call PopolaRisultatiStatistici()
        Else
            Call PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub txtDataProt_ButtonCustom2Click(sender As Object, e As EventArgs) Handles txtDataProt.ButtonCustom2Click
        Try
            Call ApriRicerca(TipoTabelle.Gestione.QueryListino_ISBN)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the "id" of the selected row into _IdSubAgenteSelezionato, where -1 means no
    ''' sub-agent. If there is no selected row, or it has no "id", the exception is caught and the
    ''' value is reset to -1. In the editori view all editori are reselected before the results are
    ''' rebuilt; the materie view only rebuilds.
    ''' </summary>
    Private Sub SLE_SubAgente_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_SubAgente.EditValueChanged
        If _inLoading Then Exit Sub

        _IdSubAgenteSelezionato = -1
        Try
            Dim dr As Object = SLE_SubAgente.GetSelectedDataRow()
            _IdSubAgenteSelezionato = dr("id").ToString
        Catch ex As Exception
            _IdSubAgenteSelezionato = -1
        End Try

        If dgvEditori.Visible Then
            Call SelezionaTuttiGliEditori(True)
            Call PopolaRisultatiStatistici()
        Else
            Call PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Inverts the selection of whichever grid is visible.
    ''' </summary>
    Private Sub Cmd_InvertiSelezione_Click(sender As Object, e As EventArgs) Handles Cmd_InvertiSelezione.Click
        If dgvEditori.Visible Then
            Call InvertiSelezioneEditori()
        Else
            Call InvertiSelezioneMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub cmd_SelezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTutti.Click
        If dgvEditori.Visible Then
            Call SelezionaTuttiGliEditori(True)
        Else
            Call SelezionaTutteLeMaterie()
        End If
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub cmd_DeselezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_DeselezionaTutti.Click
        If dgvEditori.Visible Then
            Call DeselezionaTuttiGliEditori()
        Else
            Call DeselezionaTuttiLeMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub cmd_SelezionaTutti_PROV_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTutti_PROV.Click
        Call SelezionaTutteLeProvince()
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub cmd_DeselezionaTuttiPROV_Click(sender As Object, e As EventArgs) Handles cmd_DeselezionaTuttiPROV.Click
        Call DeselezionaTutteLeProvince()
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Printing needs at least one checked SEL cell in IGridProvince; the scan stops at the first
    ''' checked row it finds. _GruppoStampaSelezionato then picks both the routine and its flag. For
    ''' example, "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA" calls avviaStampaXScuola(True). A value
    ''' matching none of the four cases prints nothing.
    ''' </summary>
    Private Sub CmStampElenco_Click(sender As Object, e As EventArgs) Handles CmStampElenco.Click
        Dim RIGA_SELEZ As Boolean = False

        For i = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(i).Cells("SEL").Value = True Then
                RIGA_SELEZ = True
                Exit For
            End If
        Next
        If RIGA_SELEZ = False Then
            CalririaMessageBox.ShowInformazione("Attenzione", "Selezionare almeno una riga nella Griglia delle province")
            Exit Sub
        End If

        Select Case _GruppoStampaSelezionato
            Case "GRUPPO_EDITORE"
                Call avviaStampaXEditore(False)
            Case "GRUPPO_EDITORE_TOTALI"
                Call avviaStampaXEditore(True)
            Case "GRUPPO_SCUOLA_VALORIZZATA"
                Call avviaStampaXScuola(False)
            Case "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"
                Call avviaStampaXScuola(True)
        End Select

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' GetDataTableAvviaStampaEditore(False, True) builds the table to export. When it returns
    ''' Nothing, the handler only closes the wait form. Otherwise the wait form is closed before the
    ''' modal export dialog opens, so it does not stay on screen during the dialog.
    ''' </summary>
    Private Sub cmdEsportaElenco_Click(sender As Object, e As EventArgs) Handles cmdEsportaElenco.Click
        Dim dtb As DataTable = GetDataTableAvviaStampaEditore(False, True)
        If dtb Is Nothing Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub
        End If
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

        Dim frm As New Frm_StampeStatistiche_Esporta(dtb)
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Close is followed by an explicit Dispose of the form.
    ''' </summary>
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Does the same as cmd_SelezionaTutti_Click, for a second control.
    ''' </summary>
    Private Sub Tx_SelezionaTuttiEditori_Click(sender As Object, e As EventArgs) Handles Tx_SelezionaTuttiEditori.Click
        If dgvEditori.Visible Then
            Call SelezionaTuttiGliEditori(True)
        Else
            Call SelezionaTutteLeMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Does the same as cmd_DeselezionaTutti_Click, for a second control.
    ''' </summary>
    Private Sub Tx_DeselezionatuttiGliEditori_Click(sender As Object, e As EventArgs) Handles Tx_DeselezionatuttiGliEditori.Click
        If dgvEditori.Visible Then
            Call DeselezionaTuttiGliEditori()
        Else
            Call DeselezionaTuttiLeMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' The EE, MM and SU select and deselect handlers act only in the dgvEditori view. In the
    ''' materie view they just close the wait form.
    ''' </summary>
    Private Sub Tx_Seleziona_Tutte_EE_Click(sender As Object, e As EventArgs) Handles Tx_Seleziona_Tutte_EE.Click
        If dgvEditori.Visible Then
            Call SelezionaTutteEE()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub Tx_Deseleziona_Tutte_EE_Click(sender As Object, e As EventArgs) Handles Tx_Deseleziona_Tutte_EE.Click
        If dgvEditori.Visible Then
            Call DeSelezionaTutteEE()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Like the EE handlers, this does nothing unless dgvEditori is visible.
    ''' </summary>
    Private Sub Tx_Seleziona_tutte_MM_Click(sender As Object, e As EventArgs) Handles Tx_Seleziona_tutte_MM.Click
        If dgvEditori.Visible Then
            Call SelezionaTuttiMM()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub Tx_DeSeleziona_tutte_MM_Click(sender As Object, e As EventArgs) Handles Tx_DeSeleziona_tutte_MM.Click
        If dgvEditori.Visible Then
            Call DeSelezionaTuttiMM()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' The SU pair follows the same rule: it acts only in the dgvEditori view.
    ''' </summary>
    Private Sub Tx_SelezionaTutte_SU_Click(sender As Object, e As EventArgs) Handles Tx_SelezionaTutte_SU.Click
        If dgvEditori.Visible Then
            Call SelezionaTuttiSU()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub Tx_Deseleziona_Tutte_SU_Click(sender As Object, e As EventArgs) Handles Tx_Deseleziona_Tutte_SU.Click
        If dgvEditori.Visible Then
            Call DeSelezionaTuttiSU()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

#End Region

#Region "panel_ExpandedChanged"

    ''' <summary>
    ''' Moves and resizes Panel_Right to fit next to panel_Atridati. When the panel is expanded, the
    ''' X position is _xLocationOpen and the width is the form width minus _xlarghezzaPanel minus
    ''' 36. For example, 1200 - 300 - 36 = 864. When it is collapsed, the X position is
    ''' _xLocationClose and the width is 1200 - 36 = 1164. Y and height stay the same.
    ''' </summary>
    Private Sub Panel_AltriDati_ExpandedChanged(sender As Object, e As ExpandedChangeEventArgs) Handles panel_Atridati.ExpandedChanged
        If _inLoading Then Exit Sub

        Dim sz As New Size
        Dim pnt As New Point

        If panel_Atridati.Expanded Then
            pnt.X = _xLocationOpen
            pnt.Y = Panel_Right.Location.Y
            sz.Width = Me.Width - _xlarghezzaPanel - 36
            sz.Height = Panel_Right.Height
        Else
            pnt.X = _xLocationClose
            pnt.Y = Panel_Right.Location.Y
            sz.Width = Me.Width - 36
            sz.Height = Panel_Right.Height
        End If

        Panel_Right.Location = pnt
        Panel_Right.Size = sz

        ' Ck_Ado_PerDisciplina decides which grid is shown. This sets the dgvEditori.Visible value
        ' that the other handlers test.
        If Ck_Ado_PerDisciplina.Checked Then
            dgvEditori.Visible = False
            dgvMaterie.Visible = True
        Else
            dgvEditori.Visible = True
            dgvMaterie.Visible = False
        End If

        ' Processes pending window messages so the new layout is painted before the handler
        ' returns.
        Application.DoEvents()
    End Sub

#End Region

#Region "RadioBootons"

    ''' <summary>
    ''' If the form is already loading, the handler only closes the wait form. Otherwise it sets the
    ''' mode to "MOD_MANDATI", applies it with DeterminaVisualizzazioneTipoStampa, and colours this
    ''' button Success and SB_CONCORRENZA Danger. _inLoading stays raised during these changes so
    ''' handlers they fire exit early.
    ''' </summary>
    Private Sub SB_MANDATI_Click(sender As Object, e As EventArgs) Handles SB_MANDATI.Click
        If _inLoading Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub
        End If

        _inLoading = True

        _GruppoTipoStampaMANDATI_CONCORRENZA = "MOD_MANDATI"
        DeterminaVisualizzazioneTipoStampa(_GruppoTipoStampaMANDATI_CONCORRENZA)


        SB_MANDATI.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
        SB_CONCORRENZA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger

        _inLoading = False

        ' Ck_AdoEditore_CheckedChanged is called directly, and only after _inLoading has been
        ' cleared, so that its own guard lets it run once for the new mode.
        Ck_AdoEditore_CheckedChanged(Ck_AdoEditore, New EventArgs)

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Mirrors SB_MANDATI_Click with "MOD_CONCORRENZA" and the two button colours swapped.
    ''' </summary>
    Private Sub SB_CONCORRENZA_Click(sender As Object, e As EventArgs) Handles SB_CONCORRENZA.Click
        If _inLoading Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub
        End If

        _inLoading = True

        _GruppoTipoStampaMANDATI_CONCORRENZA = "MOD_CONCORRENZA"
        DeterminaVisualizzazioneTipoStampa(_GruppoTipoStampaMANDATI_CONCORRENZA)

        SB_MANDATI.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        SB_CONCORRENZA.Appearance.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Success

        _inLoading = False

        Ck_AdoEditore_CheckedChanged(Ck_AdoEditore, New EventArgs)

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

#End Region

#Region "SLETextEdit"

    ''' <summary>
    ''' A button whose Tag is "DEL" clears the text and resets _IdSubAgenteSelezionato to -1. Any
    ''' other tagged button skips the clearing but still refreshes the results. A button with no Tag
    ''' does nothing.
    ''' </summary>
    Private Sub SLE_SubAgente_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_SubAgente.ButtonClick
        Dim editButton As DevExpress.XtraEditors.Controls.EditorButton = e.Button
        If editButton.Tag Is Nothing Then Exit Sub
        Dim Cmd As String = editButton.Tag.ToString
        Select Case Cmd
            Case "DEL"
                SLE_SubAgente.Text = Nothing
                _IdSubAgenteSelezionato = -1
        End Select

        If dgvEditori.Visible Then
            Call SelezionaTuttiGliEditori(True)
            Call PopolaRisultatiStatistici()
        Else
            Call PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Only the "DEL" button does anything. It clears the ISBN text, hides the info label and
    ''' empties _TitoloLibroSelezionato, then refreshes.
    ''' </summary>
    Private Sub SLE_iSBN_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_iSBN.ButtonClick
        Dim editButton As DevExpress.XtraEditors.Controls.EditorButton = e.Button
        If editButton.Tag Is Nothing Then Exit Sub
        Dim Cmd As String = editButton.Tag.ToString
        Select Case Cmd
            Case "DEL"
                SLE_iSBN.Text = Nothing
                SLE_iSBN.Text = ""
                Label_InfoISBN.Visible = False
                _TitoloLibroSelezionato = ""

                If dgvEditori.Visible Then
                    If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Selezione Editori")
                    ' In the editori view, the statistics are rebuilt only when
                    ' URicerche.GetInterfaccia is QueryListino_ISBN. For any other interface, all
                    ' editori are reselected and the handler returns early after closing the wait
                    ' form.
                    Select Case Me.URicerche.GetInterfaccia
                        Case TipoTabelle.Gestione.QueryListino_ISBN
                        Case Else
                            Call SelezionaTuttiGliEditori(True)
                            SLE_iSBN.Focus()

                            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                            Exit Sub
                    End Select

                    If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici")
                    Call PopolaRisultatiStatistici()
                Else
                    If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici Materie")
                    Call PopolaRisultatiStatisticiMaterie()
                End If
                SLE_iSBN.Focus()

                If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        End Select
    End Sub

    ''' <summary>
    ''' If the form is loading, the handler exits after closing the wait form. Otherwise _inLoading
    ''' is raised only around the label update, so changes made there do not re-enter this handler.
    ''' </summary>
    Private Sub SLE_iSBN_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_iSBN.EditValueChanged
        If _inLoading Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            Exit Sub
        End If

        _inLoading = True

        ' Non-empty text with no hyphen shows the info label built from the selected row. For
        ' example, Titolo "X", Mandati 5 and Nazionale 20 give "X <b>5</b> su <b>20</b>". Empty
        ' text, or text containing a hyphen, hides the label.
        If SLE_iSBN.Text.Contains("-") = False AndAlso SLE_iSBN.Text.Length > 0 Then
            Label_InfoISBN.Visible = True

            Dim dr As Object = SLE_iSBN.GetSelectedDataRow()
            Try
                ' If there is no selected row or a column is missing, the exception is swallowed
                ' and the label is hidden.
                Label_InfoISBN.Text = dr("Titolo") & " <b>" & dr("Mandati") & "</b> su <b>" & dr("Nazionale") & "</b>"
            Catch ex As Exception
                Label_InfoISBN.Visible = False

            End Try

        Else
            Label_InfoISBN.Visible = False

        End If

        ' _inLoading is cleared before the refresh, so only the label update is shielded and
        ' handlers fired by the refresh run normally.
        _inLoading = False

        If dgvEditori.Visible Then
            If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Selezione Editori")
            ' Uses the same rule as SLE_iSBN_ButtonClick: only the QueryListino_ISBN interface
            ' goes on to rebuild the statistics, while any other interface just reselects all
            ' editori.
            Select Case Me.URicerche.GetInterfaccia
                Case TipoTabelle.Gestione.QueryListino_ISBN
                Case Else
                    Call SelezionaTuttiGliEditori(True)

                    If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                    Exit Sub
            End Select

            If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici")
            Call PopolaRisultatiStatistici()
        Else
            If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici Materie")
            Call PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

#End Region


End Class
