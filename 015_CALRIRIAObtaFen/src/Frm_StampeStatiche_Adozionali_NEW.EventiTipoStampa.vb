' Reacts to the report-layout checkboxes, the subject grid, the search popup and the
' start-of-cycle filter by updating the form's shared state and then recomputing the statistics.
' Three fields carry that state between handlers: _inLoading is a re-entry flag,
' _GruppoCaricamentoGriglia names the data-loading group, and _GruppoStampaSelezionato names the
' print layout. _GruppoCaricamentoGriglia also decides whether PopolaRisultatiStatistici or
' PopolaRisultatiStatisticiMaterie runs after a change. The loading group comes from the
' mandates/competition mode plus the back colour (Success or Danger) of a view toggle button.
' Option Compare Text makes every string "=" test and every string Select Case here
' case-insensitive.
Option Compare Text

Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports CALRIRIA.ORDINI.Ordini
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.COSTANTI.Interfacce
Imports DevExpress.DataProcessing
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.GRIGLIA.Griglia
Imports CALRIRIA.CARICAMENTODATI
Imports DevExpress.Utils.HtmlFormatter
Imports DevExpress.XtraBars.Docking2010.Views
Imports CALRIRIA.GRIGLIA.UtilityGriglie
Imports EvteRio.Windows.iGridLib
Imports System.IO.Ports
Imports System.Web
Imports DevComponents.AdvTree
Imports System.Web.Services
Imports DevExpress.XtraEditors.Mask.Design
Imports CALRIRIA.BACKUP.Backup.TipoAggiornamento
Imports System.Data.OleDb
Imports DevExpress.XtraCharts
Imports DevComponents.DotNetBar
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Runtime.InteropServices
Imports CALRIRIA.DATABASE.Database
Imports Microsoft.VisualBasic.ApplicationServices
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CALRIRIA.STAMPE
Imports CALRIRIA.UTILITY.Utility
Imports CALRIRIA.ENTITA.Entita
Imports CALRIRIA.GRIGLIA.UtilityGriglie.DbNull
Imports CALRIRIA.STRUTTURE.TipoProcedure
Imports CALRIRIA.CARICAMENTODATI.SplashExcelForm
Imports System.Drawing.Drawing2D
Imports CALRIRIA.GRIGLIA.UtilityGriglie.ValoreCellaRigaGriglia
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
Imports CALRIRIA.STRUTTURE.Statistiche
Imports CALRIRIA.STAMPE.Stampe
Imports System.IO.Compression
Imports DevExpress.XtraCharts.Designer.Native
Imports DevComponents.DotNetBar.Controls
Imports DevExpress.Data.Helpers

Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "*************************EVENTI FINESTRA E CONTROLLI********************************"
    ''' <summary>
    ''' Runs after a cell edit in the subject grid. Only the SEL column is acted on: it keeps
    ''' _ArrayIndiciMaterie in step with the ticked rows, rebuilds the subject labels and refreshes
    ''' the statistics for the layouts that use them.
    ''' </summary>
    Private Sub dgvMaterie_AfterCommitEdit(sender As Object, e As EvteRio.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles dgvMaterie.AfterCommitEdit

        Dim ChekTrue As Boolean = True

        ' If the flag is already set, another handler or a load is in progress, so the edit is
        ' ignored; otherwise it is claimed so that grid changes made below do not run this handler
        ' again.
        If _inLoading = True Then Exit Sub
        _inLoading = True

        ' The key is trimmed and upper-cased, although under Option Compare Text the "SEL" test
        ' below would match any letter case anyway.
        Dim NomeColonnaGriglia As String = CType(sender, iGrid).CurCell.ColKey.ToString.Trim.ToUpper
        Dim Idxr As Integer = CType(sender, iGrid).CurCell.RowIndex

        If NomeColonnaGriglia.Trim.ToUpper = "SEL" Then

            ' The sender is read late-bound through curRow, so the committed tick value is taken
            ' from the current row and converted with CBool.
            Dim MateriaSpuntata As Boolean = CBool(sender.curRow.Cells("SEL").Value)

            ' The subject code and the school type together identify an entry in
            ' _ArrayIndiciMaterie; every lookup below matches on both values.
            Dim codMateria As String = dgvMaterie.Rows(Idxr).Cells("disciplina").Value
            Dim tipoScuola As String = dgvMaterie.Rows(Idxr).Cells("Tipo").Value

            If MateriaSpuntata = False Then

                ' With nothing selected there is nothing to remove, so the flag is released and
                ' the handler returns without rebuilding the labels or refreshing the statistics.
                If _ArrayIndiciMaterie.Count = 0 Then
                    _inLoading = False
                    Exit Sub
                End If

                ' On untick, only the first entry with the same subject code and school type is
                ' removed.
                For Each iMateria As Statistiche.Materie In _ArrayIndiciMaterie
                    If iMateria.Materia = codMateria AndAlso iMateria.TipoScuola = tipoScuola Then
                        ' The loop ends right after Remove, so the enumeration never continues
                        ' over a collection that has just changed.
                        _ArrayIndiciMaterie.Remove(iMateria)
                        Exit For
                    End If
                Next

            Else

                If MateriaSpuntata = ChekTrue Then

                    Try
                        ' On tick, any entry that already has this code and type is removed first
                        ' and the new one is appended. A pair therefore appears once and moves to
                        ' the end: [A/P, B/S] with A/P ticked again becomes [B/S, A/P], and the
                        ' labels follow that order.
                        Dim iMateria As New Statistiche.Materie(codMateria, tipoScuola)
                        Dim iMateriaInArray As Statistiche.Materie

                        If _ArrayIndiciMaterie.Count > 0 Then
                            For Each iMateriaInArray In _ArrayIndiciMaterie
                                ' Matching is case-insensitive under Option Compare Text, so "ita"
                                ' and "ITA" count as the same subject.
                                If iMateriaInArray.Materia = codMateria Then
                                    If iMateriaInArray.TipoScuola = tipoScuola Then
                                        _ArrayIndiciMaterie.Remove(iMateriaInArray)
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                        ' Any exception thrown while building or updating the list is swallowed,
                        ' and the labels are then rebuilt from whatever state the list is in.
                        _ArrayIndiciMaterie.Add(iMateria)

                    Catch ex As Exception

                    End Try

                End If

            End If

            ' The panel is emptied and rebuilt on every tick change, so its labels always mirror
            ' the current list order.
            FlowPanel_EDitori.Controls.Clear()

            ' An empty selection is shown as a single red "NESSUNA" label instead of an empty
            ' panel.
            If _ArrayIndiciMaterie.Count = 0 Then
                Dim lblControlEditore As New LabelControl

                lblControlEditore.Appearance.Font = New Font("Tahoma", 7.8, FontStyle.Bold)
                lblControlEditore.Appearance.ForeColor = System.Drawing.Color.Red

                lblControlEditore.Appearance.Options.UseFont = True
                lblControlEditore.Appearance.Options.UseForeColor = True

                lblControlEditore.Location = New System.Drawing.Point(98, 33)
                lblControlEditore.Name = "LabelControl_Editori"
                lblControlEditore.Size = New System.Drawing.Size(89, 16)
                lblControlEditore.TabIndex = 1
                lblControlEditore.Text = "NESSUNA"
                FlowPanel_EDitori.Controls.Add(lblControlEditore)
            Else
                For idx As Integer = 0 To _ArrayIndiciMaterie.Count - 1
                    Dim lblControlEditore As New LabelControl

                    lblControlEditore.Appearance.Font = New Font("Tahoma", 7.8, FontStyle.Bold)
                    lblControlEditore.Appearance.ForeColor = System.Drawing.Color.Navy

                    lblControlEditore.Appearance.Options.UseFont = True
                    lblControlEditore.Appearance.Options.UseForeColor = True

                    lblControlEditore.Location = New System.Drawing.Point(98, 33)
                    ' The index suffix gives each label its own control name within the panel.
                    lblControlEditore.Name = "LabelControl_Editori_" & idx
                    lblControlEditore.Size = New System.Drawing.Size(89, 16)
                    lblControlEditore.TabIndex = 1
                    ' Only the trimmed subject code is shown, followed by " -". Two entries with
                    ' the same code but different school types therefore produce labels with the
                    ' same text.
                    lblControlEditore.Text = _ArrayIndiciMaterie(idx).Materia.ToString.Trim & " -"
                    FlowPanel_EDitori.Controls.Add(lblControlEditore)
                Next
            End If


            ' The statistics are refreshed only for the four agency/editor view groups. The
            ' per-discipline case does nothing, and any other group falls through, so for those
            ' groups a tick only updates the list and the labels.
            Select Case _GruppoCaricamentoGriglia
                Case "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWAGENZIA", "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE", _
                         "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA", "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"

                    PopolaRisultatiStatistici()

                Case "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"

            End Select


            ' The flag is released here, inside the SEL branch, after the refresh has finished.
            _inLoading = False

        End If

    End Sub

    ''' <summary>
    ''' Handles the search popup's commands. Close hides the popup and returns focus to the field
    ''' that opened it. OK copies the chosen row into the matching fields and then recomputes the
    ''' statistics.
    ''' </summary>
    Private Sub URicerche_RequestCommand(sender As Object, ByVal sCommand As CALRIRIA.COSTANTI.Interfacce.GrigliaTemplate.Eventi, ByVal e As System.EventArgs) Handles URicerche.RequestCommand
        Select Case sCommand
            Case GrigliaTemplate.Eventi.RequestCloseRicerca
                URicerche.Visible = False
                ' Focus goes back according to the interface the popup was opened for: school
                ' lookups return to the school name and document lookups to the protocol date.
                Select Case URicerche.GetInterfaccia
                    Case TipoTabelle.Gestione.ScuoleDocenti, TipoTabelle.Gestione.ClasseScuola
                        txtDenominazioneScuola.Focus()
                    Case TipoTabelle.Gestione.DocumentiEstrattiScolastici
                        txtDataProt.Focus()
                End Select
            Case GrigliaTemplate.Eventi.OkRicerca
                Select Case URicerche.GetInterfaccia
                    ' For agencies no field is filled, but execution still reaches the statistics
                    ' refresh below.
                    Case TipoTabelle.Gestione.Agenzie
                    Case TipoTabelle.Gestione.ScuoleDocenti

                        ' The flag is held while the text boxes are written. Application.DoEvents
                        ' then processes pending messages, such as the popup's hide and repaint,
                        ' before the flag is cleared.
                        _inLoading = True
                        txtCodScuola.Text = URicerche.GetRigaSelezionata.Cells("codscuola").Value.ToString

                        txtDenominazioneScuola.Text = URicerche.GetRigaSelezionata.Cells("nomescuola").Value.ToString
                        txtDenominazioneScuola.ButtonCustom.Enabled = True

                        URicerche.Visible = False
                        System.Windows.Forms.Application.DoEvents()
                        _inLoading = False

                    Case TipoTabelle.Gestione.DocumentiEstrattiScolastici
                        _inLoading = True
                        Try
                            ' The value is parsed with the current culture and rewritten as
                            ' dd/MM/yyyy. If it is missing or cannot be parsed, the exception is
                            ' swallowed, the date box keeps its previous text, and its button is
                            ' still enabled.
                            txtDataProt.Text = Convert.ToDateTime(URicerche.GetRigaSelezionata.Cells("DataProtocollo").Value.ToString()).ToString("dd/MM/yyyy")

                        Catch ex As Exception

                        End Try
                        txtDataProt.ButtonCustom.Enabled = True

                        URicerche.Visible = False
                        System.Windows.Forms.Application.DoEvents()
                        _inLoading = False
                End Select

                ' Every group except per-discipline uses the general statistics, and the
                ' per-discipline group uses the subject statistics.
                If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then

                    If WaitManager.IsSplashFormVisible = True Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici")
                    PopolaRisultatiStatistici()

                Else

                    If WaitManager.IsSplashFormVisible = True Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici Materie")
                    PopolaRisultatiStatisticiMaterie()

                End If

                ' The wait form is closed only if the refresh left it showing.
                If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()

        End Select
    End Sub


    ''' <summary>
    ''' One handler serves all five layout checkboxes and runs on both check and uncheck. Each block
    ''' tests only its own box, so if several are checked, the later block's settings overwrite the
    ''' earlier ones. For example, if both Valorizzazione and PerDisciplina are checked, the result
    ''' is the per-discipline layout.
    ''' </summary>
    Private Sub Ck_AdoEditore_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Ado_ValorizzazioneScuola.CheckedChanged, Ck_AdoEditore.CheckedChanged, Ck_Ado_PerDisciplina.CheckedChanged, Ck_AdoAdozioniCompatte.CheckedChanged, Ck_AdoTotaliEditore.CheckedChanged
        If _inLoading = True Then Exit Sub
        _inLoading = True

        ' Export starts disabled, and only the editor layout turns it back on.
        cmdEsportaElenco.Enabled = False

        ' The previous group is kept so that charts and selections are reset only when the loading
        ' group actually changes.
        Dim oldGruppoCaricamentoGriglia As String = _GruppoCaricamentoGriglia

        If Ck_Ado_ValorizzazioneScuola.Checked = True Then

            cmdEsportaElenco.Enabled = False

            ckAbilitaSaltoPagina_Compatte.Visible = False
            ckAbilitaSaltoPagina_Valorizzate.Visible = True

            ' Green marks the chosen layout and red marks the other four; every block below
            ' repeats this pattern.
            Ck_Ado_ValorizzazioneScuola.TextColor = Color.Green
            Ck_AdoAdozioniCompatte.TextColor = Color.Red
            Ck_AdoEditore.TextColor = Color.Red
            Ck_AdoTotaliEditore.TextColor = Color.Red
            Ck_Ado_PerDisciplina.TextColor = Color.Red

            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            ' In this block the layout name is set before the mode is checked, so it applies to
            ' both modes.
            _GruppoStampaSelezionato = "GRUPPO_SCUOLA_VALORIZZATA"

            ' The mode picks which toggle's colour decides the group: the editor toggle for
            ' mandates, the agency toggle for competition. If the colour is neither Success nor
            ' Danger, _GruppoCaricamentoGriglia keeps its previous value.
            Select Case _GruppoTipoStampaMANDATI_CONCORRENZA

                Case "MOD_MANDATI"

                    Select Case CMB_VIEW_X_EDITORE.Appearance.BackColor

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA"
                    End Select

                    Me.Tx_SelezionaTuttiEditori.Enabled = True
                    Me.Tx_DeselezionatuttiGliEditori.Enabled = True

                Case "MOD_CONCORRENZA"

                    Select Case CMB_VIEW_X_AGENZIA.Appearance.BackColor

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWAGENZIA"

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE"
                    End Select

                    ' In competition mode the select-all and deselect-all editor buttons are
                    ' disabled and the editor search text is cleared.
                    Me.Tx_SelezionaTuttiEditori.Enabled = False
                    Me.Tx_DeselezionatuttiGliEditori.Enabled = False

                    Me.TxtRicercaPerEditore.Text = ""

            End Select

        End If

        If Ck_AdoAdozioniCompatte.Checked = True Then

            cmdEsportaElenco.Enabled = False


            ckAbilitaSaltoPagina_Compatte.Visible = True
            ckAbilitaSaltoPagina_Valorizzate.Visible = False

            Ck_Ado_ValorizzazioneScuola.TextColor = Color.Red
            Ck_AdoAdozioniCompatte.TextColor = Color.Green
            Ck_AdoEditore.TextColor = Color.Red
            Ck_AdoTotaliEditore.TextColor = Color.Red
            Ck_Ado_PerDisciplina.TextColor = Color.Red

            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            Me.Tx_SelezionaTuttiEditori.Enabled = True
            Me.Tx_DeselezionatuttiGliEditori.Enabled = True

            Me.TxtRicercaPerEditore.Text = ""

            Select Case _GruppoTipoStampaMANDATI_CONCORRENZA

                Case "MOD_MANDATI"

                    _GruppoStampaSelezionato = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"

                    Select Case CMB_VIEW_X_EDITORE.Appearance.BackColor

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA"
                    End Select

                    Me.Tx_SelezionaTuttiEditori.Enabled = True
                    Me.Tx_DeselezionatuttiGliEditori.Enabled = True

                Case "MOD_CONCORRENZA"

                    _GruppoStampaSelezionato = "GRUPPO_SCUOLA_VALORIZZATA_COMPATTA"

                    Select Case CMB_VIEW_X_AGENZIA.Appearance.BackColor

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWAGENZIA"

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE"
                    End Select

                    Me.Tx_SelezionaTuttiEditori.Enabled = False
                    Me.Tx_DeselezionatuttiGliEditori.Enabled = False

                    Me.TxtRicercaPerEditore.Text = ""

            End Select

        End If

        If Ck_AdoEditore.Checked = True Then

            cmdEsportaElenco.Enabled = True

            ckAbilitaSaltoPagina_Compatte.Visible = False
            ckAbilitaSaltoPagina_Valorizzate.Visible = False

            Ck_Ado_ValorizzazioneScuola.TextColor = Color.Red
            Ck_AdoAdozioniCompatte.TextColor = Color.Red
            Ck_AdoEditore.TextColor = Color.Green
            Ck_AdoTotaliEditore.TextColor = Color.Red
            Ck_Ado_PerDisciplina.TextColor = Color.Red

            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            Me.Tx_SelezionaTuttiEditori.Enabled = True
            Me.Tx_DeselezionatuttiGliEditori.Enabled = True

            ' Unlike the other layouts, the editor layout in mandates mode maps Danger to the
            ' competition per-group view, and in competition mode it reads CMB_VIEW_X_GRUPPO
            ' instead of the agency toggle.
            Select Case _GruppoTipoStampaMANDATI_CONCORRENZA

                Case "MOD_MANDATI"

                    _GruppoStampaSelezionato = "GRUPPO_EDITORE"

                    Select Case CMB_VIEW_X_EDITORE.Appearance.BackColor

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW"

                    End Select

                Case "MOD_CONCORRENZA"

                    _GruppoStampaSelezionato = "GRUPPO_EDITORE"

                    Select Case CMB_VIEW_X_GRUPPO.Appearance.BackColor

                        ' Success selects the per-group editor view and Danger selects the plain
                        ' editor view.
                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW"

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE"

                    End Select

            End Select

        End If

        If Ck_AdoTotaliEditore.Checked = True Then

            cmdEsportaElenco.Enabled = False

            ckAbilitaSaltoPagina_Compatte.Visible = False
            ckAbilitaSaltoPagina_Valorizzate.Visible = False

            Ck_Ado_ValorizzazioneScuola.TextColor = Color.Red
            Ck_AdoAdozioniCompatte.TextColor = Color.Red
            Ck_AdoEditore.TextColor = Color.Red
            Ck_AdoTotaliEditore.TextColor = Color.Green
            Ck_Ado_PerDisciplina.TextColor = Color.Red

            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            Me.Tx_SelezionaTuttiEditori.Enabled = True
            Me.Tx_DeselezionatuttiGliEditori.Enabled = True

            ' The totals layout resolves the group exactly as the school layouts do; only the
            ' layout name differs.
            Select Case _GruppoTipoStampaMANDATI_CONCORRENZA

                Case "MOD_MANDATI"

                    _GruppoStampaSelezionato = "GRUPPO_EDITORE_TOTALI"

                    Select Case CMB_VIEW_X_EDITORE.Appearance.BackColor

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA"

                    End Select

                Case "MOD_CONCORRENZA"

                    _GruppoStampaSelezionato = "GRUPPO_EDITORE_TOTALI"

                    Select Case CMB_VIEW_X_AGENZIA.Appearance.BackColor

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Success
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWAGENZIA"

                        Case DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
                            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE"

                    End Select

                    Me.Tx_SelezionaTuttiEditori.Enabled = False
                    Me.Tx_DeselezionatuttiGliEditori.Enabled = False

                    Me.TxtRicercaPerEditore.Text = ""

            End Select

        End If

        If Ck_Ado_PerDisciplina.Checked = True Then

            cmdEsportaElenco.Enabled = False

            ckAbilitaSaltoPagina_Compatte.Visible = False
            ckAbilitaSaltoPagina_Valorizzate.Visible = False

            Ck_Ado_ValorizzazioneScuola.TextColor = Color.Red
            Ck_AdoAdozioniCompatte.TextColor = Color.Red
            Ck_AdoEditore.TextColor = Color.Red
            Ck_AdoTotaliEditore.TextColor = Color.Red
            Ck_Ado_PerDisciplina.TextColor = Color.Green

            Me.Cmd_InvertiSelezione.Enabled = True
            Me.cmd_SelezionaTutti.Enabled = True
            Me.cmd_DeselezionaTutti.Enabled = True

            Me.Tx_SelezionaTuttiEditori.Enabled = True
            Me.Tx_DeselezionatuttiGliEditori.Enabled = True

            TxtRicercaPerEditore.Text = ""

            ' The per-discipline layout ignores the mode and the toggle colours and always sets
            ' these two fixed values.
            _GruppoStampaSelezionato = "GRUPPO_EDITORE"
            _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"

            Try
                ' The subject selection is emptied so the subject grid starts with no ticks. Any
                ' exception thrown by Clear is swallowed.
                _ArrayIndiciMaterie.Clear()
            Catch ex As Exception

            End Try

        End If

        ' Example: in mandates mode with the editor toggle on Success, going from Valorizzazione
        ' to Compatte keeps MIEADOZIONI_VIEWEDITORE, so nothing is reset. Going to PerDisciplina
        ' changes the group, so the block below runs.
        If oldGruppoCaricamentoGriglia <> _GruppoCaricamentoGriglia Then

            ' The three pie charts are cleared so no series from the previous group remains on
            ' screen.
            Chart_Pie_Attuale.Series.Clear()
            Chart_Pie_Precedente.Series.Clear()
            Chart_Pie_UltimoAnno.Series.Clear()

            TxtRicercaPerEditore.Text = ""
            ' The editor code string and the editor list are reset together, so both describe an
            ' empty selection until SelezionaTuttiGliEditori refills them.
            _CodiciEditoriSelezionati = ""

            _ArrayIndiciEditori = New List(Of Statistiche.Editori)
            ' The flag is cleared before CK_TA_TUTTI, the province checks and the ck_PA_ boxes are
            ' changed. Any handler of theirs that tests the flag therefore runs normally.
            _inLoading = False
            CK_TA_TUTTI.Checked = True

            CK_TA_INIZIOCICLO.Visible = True
            Panel_eSCUSIONI.Enabled = True
            ApplicaCheckProvincia(False)


            ' The group decides which grid is shown: the editor grid for the agency/editor groups
            ' and the subject grid for the per-discipline group.
            Select Case _GruppoCaricamentoGriglia

                Case "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA", "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"
                    dgvEditori.Visible = True
                    dgvMaterie.Visible = False

                    Label_ElencoEditori.Text = "Elenco Editori Abilitati"
                    Me.TxtRicercaPerEditore.WatermarkText = "Ricerca per Editore"
                    ' After the reset, every editor is selected again so the new group starts from
                    ' a full selection.
                    SelezionaTuttiGliEditori(True)

                Case "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWAGENZIA", "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE", _
                     "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW"
                    dgvEditori.Visible = True
                    dgvMaterie.Visible = False

                    Me.TxtRicercaPerEditore.WatermarkText = "Ricerca per Editore"
                    Label_ElencoEditori.Text = "Elenco Editori Abilitati"
                    SelezionaTuttiGliEditori(True)

                Case "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"
                    'disabilito controlli "per discipiplina"
                    Panel_eSCUSIONI.Enabled = False
                    ck_PA_Consigliati.Checked = False
                    ck_PA_Dizionari.Checked = False
                    ck_PA_Motorie.Checked = False
                    ck_PA_Narrative.Checked = False
                    ck_PA_Paritarie.Checked = False
                    ck_PA_Religione.Checked = False

                    dgvEditori.Visible = False
                    dgvMaterie.Visible = True

                    Me.TxtRicercaPerEditore.WatermarkText = "Ricerca per Disciplina"
                    Label_ElencoEditori.Text = "Elenco Adozioni x Disciplina"
            End Select

        End If

        ' The flag is released here as well, which covers the path where the group did not change.
        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
        _inLoading = False

    End Sub

    ''' <summary>
    ''' The text colour follows the check state: green when checked, red when not.
    ''' </summary>
    Private Sub ckAbilitaSaltoPagina_Compatte_CheckedChanged(sender As Object, e As EventArgs) Handles ckAbilitaSaltoPagina_Compatte.CheckedChanged
        If ckAbilitaSaltoPagina_Compatte.Checked = True Then
            ckAbilitaSaltoPagina_Compatte.TextColor = Color.Green
        Else
            ckAbilitaSaltoPagina_Compatte.TextColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Uses the same green/red convention as the compact page-break box.
    ''' </summary>
    Private Sub ckAbilitaSaltoPagina_Valorizzate_CheckedChanged(sender As Object, e As EventArgs) Handles ckAbilitaSaltoPagina_Valorizzate.CheckedChanged
        If ckAbilitaSaltoPagina_Valorizzate.Checked = True Then
            ckAbilitaSaltoPagina_Valorizzate.TextColor = Color.Green
        Else
            ckAbilitaSaltoPagina_Valorizzate.TextColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Toggling the start-of-cycle-only filter recolours the box, clears the editor search and
    ''' immediately recomputes the statistics. This handler does not check _inLoading.
    ''' </summary>
    Private Sub CK_TA_INIZIOCICLO_SOLO_NAD_CheckedChanged(sender As Object, e As EventArgs) Handles CK_TA_INIZIOCICLO_SOLO_NAD.CheckedChanged
        If CK_TA_INIZIOCICLO_SOLO_NAD.Checked = True Then

            CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = Color.Green
        Else
            CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = Color.Red
        End If


        Me.TxtRicercaPerEditore.Text = ""

        ' The refresh is chosen as in the search popup: subject statistics for the per-discipline
        ' group and general statistics for every other group.
        If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then

            PopolaRisultatiStatistici()
        Else

            PopolaRisultatiStatisticiMaterie()

        End If

        ' The wait form is closed only if the recompute left it visible.
        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()

    End Sub

#End Region
End Class
