' Event handlers for the option controls of an adoption statistics print form: choosing the report
' kind, the adoption-type filter, the publication-category exclusions, the search boxes and the
' school selection. State shared across handlers sits in form fields: _inLoading is a re-entrancy
' flag, _GruppoStampaSelezionato names the chosen report group, _GruppoCaricamentoGriglia names
' the grid loader, and _GruppoTipoStampaMANDATI_CONCORRENZA holds the mandate or competition mode
' read by the report-kind handler. Most handlers follow the same order: recolor the chosen option
' green and the others red, then reload through PopolaRisultatiStatistici when dgvEditori is
' visible or PopolaRisultatiStatisticiMaterie otherwise, then close the WaitManager wait form if
' it is still showing. Option Compare Text makes the string comparisons in the Select Case blocks
' and the loader comparison case-insensitive.
Option Compare Text

Imports DevComponents.DotNetBar
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.DATABASE
Imports CALRIRIA.ENTITA
Imports CALRIRIA.GLOBALS
Imports CALRIRIA.STAMPE
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.Statistiche
Imports CALRIRIA.ObtaFenInterfacce
Imports CALRIRIA.ObtaFenCaricamentoDati

Partial Public Class Frm_StampeStatiche_Adozionali
    Inherits OfficeForm

#Region "EVENTI CONTROLLI"

    ''' <summary>
    ''' 'EVENTO CHE SCATTA ALLA MIA SELEZIONE dei 5 ceckbox della sezione 1 nella stampa STATICHE
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Ck_AdoEditore_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Ado_ValorizzazioneScuola.CheckedChanged, Ck_AdoAdozioniCompatte.CheckedChanged, Ck_AdoEditore.CheckedChanged, Ck_AdoTotaliEditore.CheckedChanged, Ck_Ado_PerDisciplina.CheckedChanged
        ' The five report-kind checkboxes share this handler. It returns at once while _inLoading
        ' is set, so check changes raised while this or another guarded handler is working do not
        ' rebuild the state a second time.
        If _inLoading = True Then Exit Sub
        _inLoading = True

        ' Export is disabled first, and DoEvents lets the form repaint before the work below; it
        ' also processes pending messages, whose guarded handlers then see _inLoading set and
        ' return.
        Me.cmdEsportaElenco.Enabled = False
        Application.DoEvents()


        ' Keeps the previous loader name so the reset block at the end runs only when the loader
        ' kind changes. Example: in MOD_MANDATI, moving from the editor report to the editor
        ' totals report keeps CARICAMENTOGRIGLIA_MIEADOZIONI, so the charts and the editor
        ' selection are left as they were.
        Dim Memoria_CaricamentoGriglia As String = _GruppoCaricamentoGriglia

        'GESTISCO LE VARIAZIONI DI COLORE SULLA SELEZIONE DEL RADIOBUTTON SEZIONE 1
        If Me.Ck_Ado_ValorizzazioneScuola.Checked = True Then

            cmdEsportaElenco.Enabled = False
            ' Only the school valorization report shows its own page-break option; the compact
            ' report shows the other one and the remaining reports hide both.
            Me.ckAbilitaSaltoPagina_Compatte.Visible = False
            Me.ckAbilitaSaltoPagina_Valorizzate.Visible = True

            Me.Ck_Ado_ValorizzazioneScuola.TextColor = Color.Green
            Me.Ck_AdoAdozioniCompatte.TextColor = Color.Red
            Me.Ck_AdoEditore.TextColor = Color.Red
            Me.Ck_AdoTotaliEditore.TextColor = Color.Red
            Me.Ck_Ado_PerDisciplina.TextColor = Color.Red

            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            ' The report group is the same in both modes; only the grid loader and the editor
            ' buttons depend on the mode.
            _GruppoStampaSelezionato = "GRUPPO_SCUOLA_VALORIZZATA"


            ' In competition mode the select-all and deselect-all editor buttons are disabled and
            ' the editor search is cleared. If the mode holds neither string,
            ' _GruppoCaricamentoGriglia keeps its previous value and the reset block below is
            ' skipped.
            Select Case _GruppoTipoStampaMANDATI_CONCORRENZA
                Case = "MOD_MANDATI"
                    _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI"
                    Tx_SelezionaTuttiEditori.Enabled = True
                    Tx_DeselezionatuttiGliEditori.Enabled = True
                Case = "MOD_CONCORRENZA"
                    _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA"
                    Tx_SelezionaTuttiEditori.Enabled = False
                    Tx_DeselezionatuttiGliEditori.Enabled = False
                    TxtRicercaPerEditore.Text = ""
            End Select

        End If

        ' Compact variant of the school valorization report. The editor buttons are enabled just
        ' below and then disabled again by the competition case of the Select.
        If Me.Ck_AdoAdozioniCompatte.Checked = True Then


            cmdEsportaElenco.Enabled = False
            Me.ckAbilitaSaltoPagina_Compatte.Visible = True
            Me.ckAbilitaSaltoPagina_Valorizzate.Visible = False

            Me.Ck_Ado_ValorizzazioneScuola.TextColor = Color.Red
            Me.Ck_AdoAdozioniCompatte.TextColor = Color.Green
            Me.Ck_AdoEditore.TextColor = Color.Red
            Me.Ck_AdoTotaliEditore.TextColor = Color.Red
            Me.Ck_Ado_PerDisciplina.TextColor = Color.Red


            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            Me.Tx_SelezionaTuttiEditori.Enabled = True
            Me.Tx_DeselezionatuttiGliEditori.Enabled = True
            Me.TxtRicercaPerEditore.Text = ""

            Select Case _GruppoTipoStampaMANDATI_CONCORRENZA
                Case = "MOD_MANDATI"
                    _GruppoStampaSelezionato = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"
                    _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI"
                    Tx_SelezionaTuttiEditori.Enabled = True
                    Tx_DeselezionatuttiGliEditori.Enabled = True

                Case = "MOD_CONCORRENZA"
                    _GruppoStampaSelezionato = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"
                    _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA"
                    Tx_SelezionaTuttiEditori.Enabled = False
                    Tx_DeselezionatuttiGliEditori.Enabled = False
                    TxtRicercaPerEditore.Text = ""
            End Select

        End If

        ' The editor report is the only choice that enables cmdEsportaElenco. Unlike the other
        ' mode-dependent blocks, its Select leaves the editor buttons enabled in both modes.
        If Me.Ck_AdoEditore.Checked = True Then

            cmdEsportaElenco.Enabled = True
            Me.ckAbilitaSaltoPagina_Compatte.Visible = False
            Me.ckAbilitaSaltoPagina_Valorizzate.Visible = False

            Me.Ck_Ado_ValorizzazioneScuola.TextColor = Color.Red
            Me.Ck_AdoAdozioniCompatte.TextColor = Color.Red
            Me.Ck_AdoEditore.TextColor = Color.Green
            Me.Ck_AdoTotaliEditore.TextColor = Color.Red
            Me.Ck_Ado_PerDisciplina.TextColor = Color.Red

            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            Me.Tx_SelezionaTuttiEditori.Enabled = True
            Me.Tx_DeselezionatuttiGliEditori.Enabled = True

            Select Case _GruppoTipoStampaMANDATI_CONCORRENZA
                Case = "MOD_MANDATI"
                    _GruppoStampaSelezionato = "GRUPPO_EDITORE"
                    _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI"
                Case = "MOD_CONCORRENZA"
                    _GruppoStampaSelezionato = "GRUPPO_EDITORE"
                    _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA"

            End Select

        End If

        ' Editor totals report: same group name in both modes, and the competition case disables
        ' the editor buttons and clears the search.
        If Me.Ck_AdoTotaliEditore.Checked = True Then

            cmdEsportaElenco.Enabled = False
            Me.ckAbilitaSaltoPagina_Compatte.Visible = False
            Me.ckAbilitaSaltoPagina_Valorizzate.Visible = False

            Me.Ck_Ado_ValorizzazioneScuola.TextColor = Color.Red
            Me.Ck_AdoAdozioniCompatte.TextColor = Color.Red
            Me.Ck_AdoEditore.TextColor = Color.Red
            Me.Ck_AdoTotaliEditore.TextColor = Color.Green
            Me.Ck_Ado_PerDisciplina.TextColor = Color.Red

            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            Me.Tx_SelezionaTuttiEditori.Enabled = True
            Me.Tx_DeselezionatuttiGliEditori.Enabled = True

            Select Case _GruppoTipoStampaMANDATI_CONCORRENZA
                Case = "MOD_MANDATI"
                    _GruppoStampaSelezionato = "GRUPPO_EDITORE_TOTALI"
                    _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI"
                Case = "MOD_CONCORRENZA"
                    _GruppoStampaSelezionato = "GRUPPO_EDITORE_TOTALI"
                    _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA"
                    Tx_SelezionaTuttiEditori.Enabled = False
                    Tx_DeselezionatuttiGliEditori.Enabled = False
                    TxtRicercaPerEditore.Text = ""
            End Select

        End If

        ' The per-discipline report ignores the mode: the loader is always
        ' CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA and the group GRUPPO_EDITORE, so moving to or
        ' from it changes the loader and triggers the reset block.
        If Me.Ck_Ado_PerDisciplina.Checked = True Then
            cmdEsportaElenco.Enabled = False
            Me.ckAbilitaSaltoPagina_Compatte.Visible = False
            Me.ckAbilitaSaltoPagina_Valorizzate.Visible = False

            Me.Ck_Ado_ValorizzazioneScuola.TextColor = Color.Red
            Me.Ck_AdoAdozioniCompatte.TextColor = Color.Red
            Me.Ck_AdoEditore.TextColor = Color.Red
            Me.Ck_AdoTotaliEditore.TextColor = Color.Red
            Me.Ck_Ado_PerDisciplina.TextColor = Color.Green

            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            Me.Tx_SelezionaTuttiEditori.Enabled = True
            Me.Tx_DeselezionatuttiGliEditori.Enabled = True
            Me.TxtRicercaPerEditore.Text = ""
            _GruppoStampaSelezionato = "GRUPPO_EDITORE"
            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"

            ' The selected subject indices are emptied so a previous discipline selection is not
            ' carried into the new grid; any exception raised by Clear is ignored and the handler
            ' goes on.
            Try
                _ArrayIndiciMaterie.Clear()
            Catch ex As Exception

            End Try

        End If

        ' Reset block: runs only when the loader kind differs from the one remembered at the
        ' start, clearing the three pie charts and the search text.
        If Memoria_CaricamentoGriglia <> _GruppoCaricamentoGriglia Then
            Me.Chart_Torta_AnnoAttuale.Series.Clear()
            Me.Chart_Torta_AnnoPrecendente.Series.Clear()
            Me.Chart_Torta_AnnoUltimo.Series.Clear()
            Me.TxtRicercaPerEditore.Text = ""

            ' Drops the editor selection both as the code string and as the index list, so neither
            ' keeps codes from the previous loader.
            _CodiciEditoriSelezionati = ""
            _ArrayIndiciEditori = New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)

            ' _inLoading is released before CK_TA_TUTTI is checked so that, if its state actually
            ' changes, CK_TA_TUTTI_CheckedChanged runs and reloads the statistics; if it was
            ' already checked no event is raised.
            Me._inLoading = False
            CK_TA_TUTTI.Checked = True
            Me.CK_TA_INIZIOCICLO.Visible = True
            Me.Panel_eSCUSIONI.Enabled = True

            ApplicaCheckProvincia()

            ' Chooses which grid is shown and how the shared search box and label read;
            ' TxtRicercaPerEditore_TextChanged later picks the editor or discipline filter on the
            ' same basis.
            Select Case _GruppoCaricamentoGriglia
                Case = "CARICAMENTOGRIGLIA_MIEADOZIONI"
                    Me.dgvEditori.Visible = True
                    Me.dgvMaterie.Visible = False
                    Me.Label_ElencoEditori.Text = "Elenco Editori Abilitati"
                    Me.TxtRicercaPerEditore.WatermarkText = "Ricerca per Editore"
                    ' In mandate mode all editors are selected again after the reset; in
                    ' competition mode the selection is left empty.
                    SelezionaTuttiGliEditori(True)
                Case = "CARICAMENTOGRIGLIA_CONCORRENZA"
                    Me.dgvEditori.Visible = True
                    Me.dgvMaterie.Visible = False
                    Me.TxtRicercaPerEditore.WatermarkText = "Ricerca per Editore"
                    Me.Label_ElencoEditori.Text = "Elenco Editori Abilitati"
                Case = "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"
                    ' The exclusion panel is disabled and all six publication-category filters are
                    ' unchecked. Each one that was checked raises its own handler, which is not
                    ' guarded and reloads the results.
                    Me.Panel_eSCUSIONI.Enabled = False

                    Me.ck_PA_Consigliati.Checked = False
                    Me.ck_PA_Dizionari.Checked = False
                    Me.ck_PA_Motorie.Checked = False
                    Me.ck_PA_Narrative.Checked = False
                    Me.ck_PA_Paritarie.Checked = False
                    Me.ck_PA_Religione.Checked = False

                    Me.dgvEditori.Visible = False
                    Me.dgvMaterie.Visible = True

                    Me.TxtRicercaPerEditore.WatermarkText = "Ricerca per Disciplina"
                    Me.Label_ElencoEditori.Text = "Elenco Adozioni x Disciplina"

            End Select
            ' Lets the form repaint after the grid and label changes.
            Application.DoEvents()

        End If

        ' Closes the wait form if any reload above left it visible, then releases the guard.
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        _inLoading = False
    End Sub

    ''' <summary>
    ''' Only recolors the compact page-break option: green when checked, red when not; no reload is
    ''' done here.
    ''' </summary>
    Private Sub ckAbilitaSaltoPagina_Compatte_CheckedChanged(sender As Object, e As EventArgs) Handles ckAbilitaSaltoPagina_Compatte.CheckedChanged

        If Me.ckAbilitaSaltoPagina_Compatte.Checked = True Then
            Me.ckAbilitaSaltoPagina_Compatte.TextColor = Color.Green
        Else
            Me.ckAbilitaSaltoPagina_Compatte.TextColor = Color.Red
        End If

    End Sub

    ''' <summary>
    ''' 'EVENTO CHECK SALTO PAGINA SU ADOZIONI VALORIZZATE
    ''' SULLA SCUOLA
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ckAbilitaSaltoPagina_Valorizzate_CheckedChanged(sender As Object, e As EventArgs) Handles ckAbilitaSaltoPagina_Valorizzate.CheckedChanged
        ' Same recoloring for the valorization page-break option; it does not reload results.
        If Me.ckAbilitaSaltoPagina_Valorizzate.Checked = True Then
            Me.ckAbilitaSaltoPagina_Valorizzate.TextColor = Color.Green
        Else
            Me.ckAbilitaSaltoPagina_Valorizzate.TextColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' 'Gestione del colore e delle variazioni Evento scongelamento NUOVE ADOZIONI
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CK_TA_INIZIOCICLO_SOLO_NAD_CheckedChanged(sender As Object, e As EventArgs) Handles CK_TA_INIZIOCICLO_SOLO_NAD.CheckedChanged
        ' Sub-option of the cycle-start filter. This handler does not check _inLoading, so it also
        ' runs when the cycle-start branch of CK_TA_TUTTI_CheckedChanged resets it from checked to
        ' unchecked.
        If Me.CK_TA_INIZIOCICLO_SOLO_NAD.Checked = True Then

            Me.CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = Color.Green
        Else
            Me.CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = Color.Red
        End If
        ' Clearing the search raises TxtRicercaPerEditore_TextChanged when the text was not
        ' already empty, reapplying the editor or discipline filter before the reload.
        Me.TxtRicercaPerEditore.Text = ""
        ' The visible grid decides the reload path: editor statistics when dgvEditori shows,
        ' subject statistics otherwise.
        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If

    End Sub
    ''' <summary>
    ''' The four adoption-type options share this handler. They are tested in the order all, cycle
    ''' start, not owned, new adoption, and each branch ends with Exit Sub, so the first checked
    ''' option in that order is the one applied.
    ''' </summary>
    Private Sub CK_TA_TUTTI_CheckedChanged(sender As Object, e As EventArgs) Handles _
                                                                               CK_TA_TUTTI.CheckedChanged,
                                                                               CK_TA_INIZIOCICLO.CheckedChanged,
                                                                               CK_TA_NONINPOSSESSO.CheckedChanged,
                                                                               CK_TA_NUOVAADOZIONE.CheckedChanged

        If _inLoading = True Then Exit Sub

        _inLoading = True
        ' The pie series are cleared before the reload so the charts are rebuilt from the new
        ' figures.
        Chart_Torta_AnnoAttuale.Series.Clear()
        Chart_Torta_AnnoPrecendente.Series.Clear()
        Chart_Torta_AnnoUltimo.Series.Clear()

        If Me.CK_TA_TUTTI.Checked = True Then
            Me.CK_TA_TUTTI.TextColor = Color.Green
            Me.CK_TA_INIZIOCICLO.TextColor = Color.Red
            Me.CK_TA_NONINPOSSESSO.TextColor = Color.Red
            Me.CK_TA_NUOVAADOZIONE.TextColor = Color.Red

            ' The new-adoptions-only sub-option is shown only with the cycle-start filter; the
            ' other branches hide it.
            Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False
            If Me.dgvEditori.Visible = True Then
                PopolaRisultatiStatistici()
            Else
                PopolaRisultatiStatisticiMaterie()

                If Not _ArrayIndiciEditori Is Nothing OrElse _ArrayIndiciEditori.Count > 0 Then
                    _ArrayIndiciMaterie = New List(Of Materie)
                End If
            End If

            ' Clearing the search after the reload reapplies the grid filter with empty text
            ' through the TextChanged handler.
            TxtRicercaPerEditore.Text = ""

            ' The guard is released before the wait form is closed and the handler exits.
            _inLoading = False
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If
            Exit Sub
        End If

        If Me.CK_TA_INIZIOCICLO.Checked = True Then
            Me.CK_TA_TUTTI.TextColor = Color.Red
            Me.CK_TA_INIZIOCICLO.TextColor = Color.Green
            Me.CK_TA_NONINPOSSESSO.TextColor = Color.Red
            Me.CK_TA_NUOVAADOZIONE.TextColor = Color.Red

            ' Showing the sub-option also forces it unchecked and red; if it was checked, its own
            ' handler runs here and reloads once before the reload below.
            Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = True
            Me.CK_TA_INIZIOCICLO_SOLO_NAD.Checked = False
            Me.CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = Color.Red
            If Me.dgvEditori.Visible = True Then
                PopolaRisultatiStatistici()
            Else
                PopolaRisultatiStatisticiMaterie()
            End If

            TxtRicercaPerEditore.Text = ""

            _inLoading = False
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If

            Exit Sub
        End If


        ' Not-owned filter: same sequence as the other branches, with the sub-option hidden.
        If Me.CK_TA_NONINPOSSESSO.Checked = True Then
            Me.CK_TA_TUTTI.TextColor = Color.Red
            Me.CK_TA_INIZIOCICLO.TextColor = Color.Red
            Me.CK_TA_NONINPOSSESSO.TextColor = Color.Green
            Me.CK_TA_NUOVAADOZIONE.TextColor = Color.Red

            Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False
            If Me.dgvEditori.Visible = True Then
                PopolaRisultatiStatistici()
            Else
                PopolaRisultatiStatisticiMaterie()
            End If

            TxtRicercaPerEditore.Text = ""

            _inLoading = False
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If
            Exit Sub
        End If


        ' New-adoption filter: same sequence, with the sub-option hidden.
        If Me.CK_TA_NUOVAADOZIONE.Checked = True Then
            Me.CK_TA_TUTTI.TextColor = Color.Red
            Me.CK_TA_INIZIOCICLO.TextColor = Color.Red
            Me.CK_TA_NONINPOSSESSO.TextColor = Color.Red
            Me.CK_TA_NUOVAADOZIONE.TextColor = Color.Green

            Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False
            If Me.dgvEditori.Visible = True Then
                PopolaRisultatiStatistici()
            Else
                PopolaRisultatiStatisticiMaterie()
            End If
            TxtRicercaPerEditore.Text = ""

            _inLoading = False
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' GESTISCO IL CAMBIO DI COLORE SULCHECKBOX PARITARIE
    ''' SEZIONE PER IL CALCOLO DELLA FREQUENZA DELLA 5
    ''' VEDI EVENTI CORISPONDENTI
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ck_PA_Paritarie_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Paritarie.CheckedChanged
        ' The flag is set first so the programmatic Checked changes on the two Paritarie
        ' sub-options below do not run their guarded handler; this handler itself does not check
        ' the flag.
        _inLoading = True
        If Me.ck_PA_Paritarie.Checked = True Then
            Me.ck_PA_Paritarie.TextColor = Color.Green
            ' Turning the filter on defaults to excluding Paritarie: the exclude box is checked
            ' and green, the include-only box unchecked and red, and both become visible.
            Me.Ck_Escludi_Tutti_Paritarie.TextColor = Color.Green
            Me.Ck_Includi_Solo_Tutti_Paritarie.TextColor = Color.Red

            Me.Ck_Escludi_Tutti_Paritarie.Checked = True
            Me.Ck_Includi_Solo_Tutti_Paritarie.Checked = False

            Me.Ck_Escludi_Tutti_Paritarie.Visible = True
            Me.Ck_Includi_Solo_Tutti_Paritarie.Visible = True
        Else
            Me.ck_PA_Paritarie.TextColor = Color.Red
            ' Turning it off only hides the two sub-options; their checked state is kept.
            Me.Ck_Escludi_Tutti_Paritarie.Visible = False
            Me.Ck_Includi_Solo_Tutti_Paritarie.Visible = False
        End If
        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        ' Guard released after the reload and the wait form close.
        _inLoading = False
    End Sub

    ''' <summary>
    ''' GESTISCO IL CAMBIO DI COLORE SULCHECKBOX CONSIGLIATI
    ''' SEZIONE PER IL CALCOLO DELLA FREQUENZA DELLA 5
    ''' VEDI EVENTI CORISPONDENTI
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ck_PA_Consigliati_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Consigliati.CheckedChanged
        ' Same pattern as Paritarie for the Consigliati filter: the exclude sub-option becomes
        ' checked by default, while the sub-options' text colors are left as they were.
        _inLoading = True
        If Me.ck_PA_Consigliati.Checked = True Then
            Me.ck_PA_Consigliati.TextColor = Color.Green
            Me.Ck_Escludi_Tutti_Consigliati.Checked = True
            Me.Ck_Includi_Solo_Tutti_Consigliati.Checked = False
            Me.Ck_Escludi_Tutti_Consigliati.Visible = True
            Me.Ck_Includi_Solo_Tutti_Consigliati.Visible = True
        Else
            Me.ck_PA_Consigliati.TextColor = Color.Red
            Me.Ck_Escludi_Tutti_Consigliati.Visible = False
            Me.Ck_Includi_Solo_Tutti_Consigliati.Visible = False
        End If
        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If

        _inLoading = False
    End Sub

    ''' <summary>
    ''' GESTIONE DEL CAMBIO DI COLORE DEI 2 CHECKBOX
    ''' DELLE PUBBLICAZIONI PARITARIE 
    ''' SEZIONEE PER IL CALCOLO DELLA FREQUENZA DELLA 5
    ''' VEDI EVENTI CORISPONDENTI
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Ck_Escludi_Tutti_Paritarie_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Escludi_Tutti_Paritarie.CheckedChanged
        ' Guarded, so changes made by ck_PA_Paritarie_CheckedChanged are skipped. Colors depend
        ' only on the include-only box: checked gives include-only dark green and exclude red,
        ' otherwise the reverse.
        If _inLoading Then Exit Sub
        If Me.Ck_Includi_Solo_Tutti_Paritarie.Checked = True Then
            Me.Ck_Includi_Solo_Tutti_Paritarie.TextColor = Color.DarkGreen
            Me.Ck_Escludi_Tutti_Paritarie.TextColor = Color.Red
        Else
            Me.Ck_Includi_Solo_Tutti_Paritarie.TextColor = Color.Red
            Me.Ck_Escludi_Tutti_Paritarie.TextColor = Color.DarkGreen
        End If

        ' The flag is held during the reload so check changes it causes do not start a nested
        ' reload.
        _inLoading = True
        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        _inLoading = False
    End Sub

    ''' <summary>
    ''' GESTIONE DEL CAMBIO DI COLORE DEI 2 CHECKBOX
    ''' DELLE PUBBLICAZIONI CONSIGLIATI
    ''' SEZIONEE PER IL CALCOLO DELLA FREQUENZA DELLA 5
    ''' VEDI EVENTI CORISPONDENTI
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Ck_Includi_Solo_Tutti_Consigliati_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Includi_Solo_Tutti_Consigliati.CheckedChanged, Ck_Escludi_Tutti_Consigliati.CheckedChanged
        ' Handles both Consigliati sub-options; colors follow the include-only box in the same way
        ' as for Paritarie.
        If _inLoading Then Exit Sub
        If Me.Ck_Includi_Solo_Tutti_Consigliati.Checked = True Then
            Me.Ck_Includi_Solo_Tutti_Consigliati.TextColor = Color.DarkGreen
            Me.Ck_Escludi_Tutti_Consigliati.TextColor = Color.Red
        Else
            Me.Ck_Includi_Solo_Tutti_Consigliati.TextColor = Color.Red
            Me.Ck_Escludi_Tutti_Consigliati.TextColor = Color.DarkGreen
        End If

        _inLoading = True
        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If

        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If

        _inLoading = False

    End Sub

    ''' <summary>
    ''' Plain category filter: recolor, then reload the visible grid; there are no sub-options to
    ''' set.
    ''' </summary>
    Private Sub ck_PA_Dizionari_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Dizionari.CheckedChanged
        _inLoading = True
        If Me.ck_PA_Dizionari.Checked = True Then
            Me.ck_PA_Dizionari.TextColor = Color.Green
        Else
            Me.ck_PA_Dizionari.TextColor = Color.Red
        End If

        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        _inLoading = False
    End Sub

    ''' <summary>
    ''' Same recolor-and-reload sequence for the Religione filter.
    ''' </summary>
    Private Sub ck_PA_Religione_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Religione.CheckedChanged
        _inLoading = True
        If Me.ck_PA_Religione.Checked = True Then
            Me.ck_PA_Religione.TextColor = Color.Green
        Else
            Me.ck_PA_Religione.TextColor = Color.Red
        End If
        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        _inLoading = False
    End Sub

    ''' <summary>
    ''' Same recolor-and-reload sequence for the Motorie filter.
    ''' </summary>
    Private Sub ck_PA_Motorie_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Motorie.CheckedChanged
        _inLoading = True
        If Me.ck_PA_Motorie.Checked = True Then
            Me.ck_PA_Motorie.TextColor = Color.Green
        Else
            Me.ck_PA_Motorie.TextColor = Color.Red
        End If
        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        _inLoading = False
    End Sub

    ''' <summary>
    ''' Same recolor-and-reload sequence for the Narrative filter.
    ''' </summary>
    Private Sub ck_PA_Narrative_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Narrative.CheckedChanged
        _inLoading = True
        If Me.ck_PA_Narrative.Checked = True Then
            Me.ck_PA_Narrative.TextColor = Color.Green
        Else
            Me.ck_PA_Narrative.TextColor = Color.Red
        End If
        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        _inLoading = False
    End Sub

    Private Sub TextRicercaProvince_TextChanged(sender As Object, e As EventArgs) Handles TextRicercaProvince.TextChanged
        ' The province filter is reapplied on every text change, including the clear below.
        ApplicaFiltriProvince()
    End Sub

    Private Sub TextRicercaProvince_ButtonCustomClick(sender As Object, e As EventArgs) Handles TextRicercaProvince.ButtonCustomClick
        ' Emptying the text raises TextChanged, which reapplies the province filter with an empty
        ' search.
        Me.TextRicercaProvince.Text = ""
    End Sub

    Private Sub TxtRicercaPerEditore_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtRicercaPerEditore.ButtonCustomClick
        ' Emptying the text raises TextChanged, which reapplies the editor or discipline filter
        ' with an empty search.
        Me.TxtRicercaPerEditore.Text = ""
    End Sub

    Private Sub TxtRicercaPerEditore_TextChanged(sender As Object, e As EventArgs) Handles TxtRicercaPerEditore.TextChanged
        ' The one search box filters disciplines while the per-discipline report is checked and
        ' editors otherwise, matching the watermark set when the grid loader changes.
        If Me.Ck_Ado_PerDisciplina.Checked = True Then
            ApplicaFiltriDiscipline()
        Else
            ApplicaFiltriEditori()
        End If

    End Sub

    Private Sub txtDenominazioneScuola_TextChanged(sender As Object, e As EventArgs) Handles txtDenominazioneScuola.TextChanged
        ' Ignored while loading. With no school code, any edit of the name opens the school
        ' search; exceptions from ApriRicerca are ignored.
        If _inLoading Then Exit Sub
        If Me.txtCodScuola.Text.Trim.Length = 0 Then
            Try
                ApriRicerca(TipoTabelle.Gestione.GestioneDaMenu)
            Catch ex As Exception

            End Try

        Else
            ' With a code present and the name emptied, both fields are cleared under the guard so
            ' the nested Text assignments do not re-enter this handler and open the search.
            If (Me.txtDenominazioneScuola.Text.Trim.Length = 0) Then
                _inLoading = True
                Me.txtCodScuola.Text = ""
                Me.txtDenominazioneScuola.Text = ""
                _inLoading = False
            Else
            End If
        End If

    End Sub

    Private Sub txtDenominazioneScuola_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDenominazioneScuola.KeyDown
        ' sender is read late-bound, so a read-only box ignores keys. Only F12 or Enter do
        ' anything: they open the school search when no code is set; the other listed keys fall
        ' through with no action.
        If sender.readonly = True Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Menu

            Case Keys.Tab

            Case Keys.F12, Keys.Enter
                If Me.txtCodScuola.Text.Trim.Length = 0 Then
                    Try

                        ApriRicerca(TipoTabelle.Gestione.GestioneDaMenu)

                    Catch ex As Exception

                    End Try
                Else
                End If

            Case Keys.Back, Keys.Space, Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11, Keys.Shift, Keys.Control, Keys.Alt

        End Select
    End Sub

    Private Sub txtDenominazioneScuola_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtDenominazioneScuola.ButtonCustomClick
        ' The clear button empties code and name under the guard, so
        ' txtDenominazioneScuola_TextChanged does not open the search, then reloads the visible
        ' grid with both fields empty.
        _inLoading = True
        Me.txtCodScuola.Text = ""
        Me.txtDenominazioneScuola.Text = ""
        _inLoading = False
        If Me.dgvEditori.Visible = True Then
            PopolaRisultatiStatistici()
        Else
            PopolaRisultatiStatisticiMaterie()
        End If


        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If

    End Sub

#End Region

End Class
