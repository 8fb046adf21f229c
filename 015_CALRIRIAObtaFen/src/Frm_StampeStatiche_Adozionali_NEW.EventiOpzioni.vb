' Event handlers for a statistics form: filter checkboxes, search boxes and lookup editors that
' re-run the statistics after a change. Most handlers repaint checkbox captions (green for the
' active choice, red for inactive) and show or hide dependent sub-options. They then call
' PopolaRisultatiStatisticiMaterie when _GruppoCaricamentoGriglia is
' "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" and PopolaRisultatiStatistici otherwise, and close
' the wait form if it is showing. The shared _inLoading flag is a re-entrancy guard: a handler
' sets it before changing other controls, so the events those changes raise return early instead
' of triggering nested refreshes. Option Compare Text makes every string comparison here
' case-insensitive, including the group-name tests and the "DEL" button tag.
Option Compare Text

Imports CALRIRIA.COSTANTI

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Native
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraEditors.DXErrorProvider
Imports ExcelDataReader
Imports System.Data.SqlTypes
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Drawing2D
Imports System.Web.Services.Description
Imports System.Windows.Forms.DataVisualization.Charting
Imports DevComponents.DotNetBar


Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "GESTIONE INIZIALE DELLA FORM"


    ''' <summary>
    ''' One handler serves all four type-of-adoption checkboxes, so it re-reads every box's Checked
    ''' state rather than relying on sender.
    ''' </summary>
    Private Sub CK_TA_TUTTI_CheckedChanged(sender As Object, e As EventArgs) Handles CK_TA_TUTTI.CheckedChanged, CK_TA_NUOVAADOZIONE.CheckedChanged, CK_TA_NONINPOSSESSO.CheckedChanged, CK_TA_INIZIOCICLO.CheckedChanged
        ' Changes made while another handler holds the flag, including the programmatic uncheck of
        ' sibling boxes, are ignored here so the statistics are rebuilt only once.
        If _inLoading Then Exit Sub

        _inLoading = True

        ' The three pie charts are emptied before any branch runs, so when no box is checked they
        ' stay empty and nothing repopulates them.
        Chart_Pie_Attuale.Series.Clear()
        Chart_Pie_Precedente.Series.Clear()
        Chart_Pie_UltimoAnno.Series.Clear()

        ' Boxes are tested in a fixed priority order (TUTTI, INIZIOCICLO, NONINPOSSESSO,
        ' NUOVAADOZIONE), so if several are checked at once the first one in this order decides
        ' the mode.
        If CK_TA_TUTTI.Checked Then

            CK_TA_TUTTI.TextColor = Color.Green

            CK_TA_INIZIOCICLO.TextColor = Color.Red
            CK_TA_NONINPOSSESSO.TextColor = Color.Red
            CK_TA_NUOVAADOZIONE.TextColor = Color.Red

            ' The NAD-only sub-option appears only in the cycle-start mode. Every other branch
            ' hides it.
            CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False

            If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

                PopolaRisultatiStatistici()
            Else

                PopolaRisultatiStatisticiMaterie()

                ' In discipline mode, a non-empty editor index list causes the subject index list
                ' to be replaced with a new empty list after the subject statistics are rebuilt.
                If (_ArrayIndiciEditori IsNot Nothing AndAlso _ArrayIndiciEditori.Count > 0) Then
                    _ArrayIndiciMaterie = New List(Of CALRIRIA.STRUTTURE.Statistiche.Materie)
                End If

            End If

            ' TxtRicercaPerEditore_TextChanged does not test _inLoading, so clearing the box here
            ' still re-runs the editor or discipline filter on the fresh results.
            TxtRicercaPerEditore.Text = ""

            _inLoading = False

            ' The flag is cleared before the wait form is closed, so later checkbox events are
            ' handled normally.
            If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()


        ElseIf CK_TA_INIZIOCICLO.Checked Then

            CK_TA_TUTTI.TextColor = Color.Red

            CK_TA_INIZIOCICLO.TextColor = Color.Green
            CK_TA_NONINPOSSESSO.TextColor = Color.Red
            CK_TA_NUOVAADOZIONE.TextColor = Color.Red

            ' Entering cycle-start mode always resets the NAD-only option to unchecked and red.
            CK_TA_INIZIOCICLO_SOLO_NAD.Visible = True
            CK_TA_INIZIOCICLO_SOLO_NAD.Checked = False
            CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = Color.Red

            If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

                PopolaRisultatiStatistici()
            Else
                PopolaRisultatiStatisticiMaterie()
            End If

            TxtRicercaPerEditore.Text = ""

            _inLoading = False

            If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()


        ElseIf CK_TA_NONINPOSSESSO.Checked Then

            CK_TA_TUTTI.TextColor = Color.Red

            CK_TA_INIZIOCICLO.TextColor = Color.Red
            CK_TA_NONINPOSSESSO.TextColor = Color.Green
            CK_TA_NUOVAADOZIONE.TextColor = Color.Red

            CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False

            If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

                PopolaRisultatiStatistici()
            Else

                PopolaRisultatiStatisticiMaterie()


            End If

            TxtRicercaPerEditore.Text = ""

            _inLoading = False

            If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        ElseIf CK_TA_NUOVAADOZIONE.Checked Then

            CK_TA_TUTTI.TextColor = Color.Red

            CK_TA_INIZIOCICLO.TextColor = Color.Red
            CK_TA_NONINPOSSESSO.TextColor = Color.Red
            CK_TA_NUOVAADOZIONE.TextColor = Color.Green

            CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False

            If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

                PopolaRisultatiStatistici()
            Else

                PopolaRisultatiStatisticiMaterie()

            End If

            TxtRicercaPerEditore.Text = ""

            _inLoading = False

            If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        Else

            ' With no box checked, the flag is released and nothing is repopulated, which leaves
            ' the charts cleared above.
            _inLoading = False

        End If


    End Sub

    ''' <summary>
    ''' This handler does not test _inLoading on entry, so it always refreshes, including when its
    ''' own Checked value is set from code.
    ''' </summary>
    Private Sub ck_PA_Paritarie_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Paritarie.CheckedChanged

        ' The flag is raised before the sub-option boxes are set, so the exclude handler returns
        ' early instead of running a second refresh.
        _inLoading = True

        If ck_PA_Paritarie.Checked Then
            ck_PA_Paritarie.TextColor = Color.Green

            Ck_Escludi_Tutti_Paritarie.TextColor = Color.Green
            Ck_Includi_Solo_Tutti_Paritarie.TextColor = Color.Red

            ' Enabling the filter always starts from "exclude all" checked and "include only"
            ' unchecked.
            Ck_Escludi_Tutti_Paritarie.Checked = True
            Ck_Includi_Solo_Tutti_Paritarie.Checked = False

            Ck_Escludi_Tutti_Paritarie.Visible = True
            Ck_Includi_Solo_Tutti_Paritarie.Visible = True

        Else
            ck_PA_Paritarie.TextColor = Color.Red

            ' Disabling the filter only hides the sub-options. Their Checked values are left as
            ' they were.
            Ck_Escludi_Tutti_Paritarie.Visible = False
            Ck_Includi_Solo_Tutti_Paritarie.Visible = False

        End If

        ' This string comparison is case-insensitive because of Option Compare Text.
        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If


        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' Same pattern as the Paritarie handler, but it leaves the sub-option caption colours as they
    ''' were. Ck_Includi_Solo_Tutti_Consigliati_CheckedChanged repaints them.
    ''' </summary>
    Private Sub ck_PA_Consigliati_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Consigliati.CheckedChanged

        _inLoading = True

        If ck_PA_Consigliati.Checked Then
            ck_PA_Consigliati.TextColor = Color.Green

            ' Both sub-option handlers exit while _inLoading is True, so these assignments do not
            ' cause extra refreshes.
            Ck_Escludi_Tutti_Consigliati.Checked = True
            Ck_Includi_Solo_Tutti_Consigliati.Checked = False

            Ck_Escludi_Tutti_Consigliati.Visible = True
            Ck_Includi_Solo_Tutti_Consigliati.Visible = True

        Else
            ck_PA_Consigliati.TextColor = Color.Red

            Ck_Escludi_Tutti_Consigliati.Visible = False
            Ck_Includi_Solo_Tutti_Consigliati.Visible = False

        End If

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If

        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' The captions are coloured from the Checked state of the "include only" box. Dark green marks
    ''' whichever of the pair is in effect.
    ''' </summary>
    Private Sub Ck_Escludi_Tutti_Paritarie_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Escludi_Tutti_Paritarie.CheckedChanged

        If _inLoading Then Exit Sub

        If Ck_Includi_Solo_Tutti_Paritarie.Checked Then
            Ck_Includi_Solo_Tutti_Paritarie.TextColor = Color.DarkGreen
            Ck_Escludi_Tutti_Paritarie.TextColor = Color.Red
        Else
            Ck_Includi_Solo_Tutti_Paritarie.TextColor = Color.Red
            Ck_Escludi_Tutti_Paritarie.TextColor = Color.DarkGreen

        End If

        ' The flag is raised after the colours are set so that events raised during the refresh
        ' return early.
        _inLoading = True

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If

        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False


    End Sub

    ''' <summary>
    ''' One handler serves both boxes of the pair. The "include only" box's state alone picks the
    ''' colours, so unchecking it paints "exclude all" dark green even if that box is also
    ''' unchecked.
    ''' </summary>
    Private Sub Ck_Includi_Solo_Tutti_Consigliati_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Escludi_Tutti_Consigliati.CheckedChanged, Ck_Includi_Solo_Tutti_Consigliati.CheckedChanged

        If _inLoading Then Exit Sub

        ' For example, when the user ticks "include only", that caption turns dark green, "exclude
        ' all" turns red, and the statistics are rebuilt once.
        If Ck_Includi_Solo_Tutti_Consigliati.Checked Then
            Ck_Includi_Solo_Tutti_Consigliati.TextColor = Color.DarkGreen
            Ck_Escludi_Tutti_Consigliati.TextColor = Color.Red
        Else
            Ck_Includi_Solo_Tutti_Consigliati.TextColor = Color.Red
            Ck_Escludi_Tutti_Consigliati.TextColor = Color.DarkGreen
        End If

        _inLoading = True

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else
            PopolaRisultatiStatisticiMaterie()
        End If

        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' Same pattern as the Consigliati handler, applied to the digital-product sub-options.
    ''' </summary>
    Private Sub Ck_PA_Digitali_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_PA_Digitali.CheckedChanged

        _inLoading = True

        If Ck_PA_Digitali.Checked Then
            Ck_PA_Digitali.TextColor = Color.Green

            Ck_Escludi_Tutti_Digitali.Checked = True
            Ck_Includi_Solo_Tutti_Digitali.Checked = False

            Ck_Escludi_Tutti_Digitali.Visible = True
            Ck_Includi_Solo_Tutti_Digitali.Visible = True

        Else
            Ck_PA_Digitali.TextColor = Color.Red

            Ck_Escludi_Tutti_Digitali.Visible = False
            Ck_Includi_Solo_Tutti_Digitali.Visible = False

        End If

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If


        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' Wired to both digital sub-option boxes. The "include only" box's Checked state decides which
    ''' caption is dark green.
    ''' </summary>
    Private Sub Ck_Escludi_Tutti_Digitali_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Includi_Solo_Tutti_Digitali.CheckedChanged, Ck_Escludi_Tutti_Digitali.CheckedChanged

        If _inLoading Then Exit Sub

        If Ck_Includi_Solo_Tutti_Digitali.Checked Then
            Ck_Includi_Solo_Tutti_Digitali.TextColor = Color.DarkGreen
            Ck_Escludi_Tutti_Digitali.TextColor = Color.Red
        Else
            Ck_Includi_Solo_Tutti_Digitali.TextColor = Color.Red
            Ck_Escludi_Tutti_Digitali.TextColor = Color.DarkGreen
        End If

        _inLoading = True

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else
            PopolaRisultatiStatisticiMaterie()
        End If

        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' Simple on/off filter: it recolours its caption and refreshes. There is no entry guard, so a
    ''' change made from code also triggers a refresh.
    ''' </summary>
    Private Sub ck_PA_Dizionari_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Dizionari.CheckedChanged

        _inLoading = True

        If ck_PA_Dizionari.Checked Then
            ck_PA_Dizionari.TextColor = Color.Green
        Else
            ck_PA_Dizionari.TextColor = Color.Red
        End If

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If


        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' Same on/off pattern as the Dizionari filter.
    ''' </summary>
    Private Sub ck_PA_Religione_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Religione.CheckedChanged

        _inLoading = True

        If ck_PA_Religione.Checked Then
            ck_PA_Religione.TextColor = Color.Green
        Else
            ck_PA_Religione.TextColor = Color.Red
        End If

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If


        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' Same on/off pattern as the Dizionari filter.
    ''' </summary>
    Private Sub ck_PA_Motorie_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Motorie.CheckedChanged

        _inLoading = True

        If ck_PA_Motorie.Checked Then
            ck_PA_Motorie.TextColor = Color.Green
        Else
            ck_PA_Motorie.TextColor = Color.Red
        End If

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If


        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' Same on/off pattern as the Dizionari filter.
    ''' </summary>
    Private Sub ck_PA_Narrative_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Narrative.CheckedChanged

        _inLoading = True


        If ck_PA_Narrative.Checked Then
            ck_PA_Narrative.TextColor = Color.Green
        Else
            ck_PA_Narrative.TextColor = Color.Red
        End If

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If


        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        _inLoading = False

    End Sub

    ''' <summary>
    ''' Every keystroke re-applies the province filter immediately.
    ''' </summary>
    Private Sub TextRicercaProvince_TextChanged(sender As Object, e As EventArgs) Handles TextRicercaProvince.TextChanged

        ApplicaFiltriProvince()

    End Sub

    ''' <summary>
    ''' Clearing the text raises TextChanged, which re-applies the province filter with an empty
    ''' search.
    ''' </summary>
    Private Sub TextRicercaProvince_ButtonCustomClick(sender As Object, e As EventArgs) Handles TextRicercaProvince.ButtonCustomClick
        TextRicercaProvince.Text = ""
    End Sub

    Private Sub TxtRicercaPerEditore_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtRicercaPerEditore.ButtonCustomClick
        TxtRicercaPerEditore.Text = ""
    End Sub

    ''' <summary>
    ''' This handler branches on the Ck_Ado_PerDisciplina checkbox rather than on
    ''' _GruppoCaricamentoGriglia, and it has no _inLoading guard.
    ''' </summary>
    Private Sub TxtRicercaPerEditore_TextChanged(sender As Object, e As EventArgs) Handles TxtRicercaPerEditore.TextChanged

        If (Ck_Ado_PerDisciplina.Checked) Then
            ApplicaFiltriDiscipline()
        Else
            ApplicaFiltriEditori()
        End If
    End Sub

    ''' <summary>
    ''' While no school code is set, any edit to the name opens the school search. Exceptions from
    ''' the search are swallowed, so a failed lookup leaves the text as typed.
    ''' </summary>
    Private Sub txtDenominazioneScuola_TextChanged(sender As Object, e As EventArgs) Handles txtDenominazioneScuola.TextChanged

        If _inLoading Then Exit Sub


        If (txtCodScuola.Text.Trim.Length = 0) Then

            Try

                ApriRicerca(Interfacce.TipoTabelle.Gestione.Scuole)

            Catch ex As Exception

            End Try

        Else

            ' With a code set, erasing the name clears both fields. The flag stops the clear from
            ' re-entering this handler.
            If (txtDenominazioneScuola.Text.Trim.Length = 0) Then

                _inLoading = True

                txtCodScuola.Text = ""
                txtDenominazioneScuola.Text = ""

                _inLoading = False

            Else

            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter or F12 opens the school search only when no school code is chosen yet. The other
    ''' listed keys fall into empty cases and do nothing.
    ''' </summary>
    Private Sub txtDenominazioneScuola_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDenominazioneScuola.KeyDown

        ' ReadOnly is read through late binding on sender, so any control wired here must expose
        ' that property.
        If sender.readonly = True Then Exit Sub

        Select Case e.KeyCode

            Case Keys.Menu, Keys.Tab

            Case Keys.Enter, Keys.F12

                If (txtCodScuola.Text.Trim.Length = 0) Then

                    Try

                        ApriRicerca(Interfacce.TipoTabelle.Gestione.Scuole)

                    Catch ex As Exception

                    End Try

                End If
            Case Keys.Back, Keys.Space, Keys.F1, Keys.F2, Keys.F3, Keys.F4, _
                 Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, _
                 Keys.F10, Keys.F11, Keys.Shift, Keys.Control, Keys.Alt

        End Select

    End Sub

    ''' <summary>
    ''' The clear button empties the school code and name under the guard. The statistics are then
    ''' rebuilt without any school restriction.
    ''' </summary>
    Private Sub txtDenominazioneScuola_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtDenominazioneScuola.ButtonCustomClick

        _inLoading = True

        txtCodScuola.Text = ""
        txtDenominazioneScuola.Text = ""

        ' The flag is released before the refresh, unlike the checkbox handlers, so events raised
        ' while repopulating are processed normally.
        _inLoading = False

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If

        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Second custom button: opens the school search regardless of the current code. Errors are
    ''' swallowed.
    ''' </summary>
    Private Sub txtDenominazioneScuola_ButtonCustom2Click(sender As Object, e As EventArgs) Handles txtDenominazioneScuola.ButtonCustom2Click

        Try

            ApriRicerca(Interfacce.TipoTabelle.Gestione.Scuole)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Any non-blank text opens the protocol-date search. Blank text falls into the second branch.
    ''' </summary>
    Private Sub txtDataProt_TextChanged(sender As Object, e As EventArgs) Handles txtDataProt.TextChanged

        If _inLoading Then Exit Sub

        If (txtDataProt.Text.Trim.Length > 0) Then

            Try

                ApriRicerca(Interfacce.TipoTabelle.Gestione.DataProtocollo)

            Catch ex As Exception

            End Try

        Else

            ' This branch runs only for blank text. The field is reset to empty under the guard so
            ' the reset does not re-enter this handler.
            If (txtDataProt.Text.Trim.Length = 0) Then

                _inLoading = True

                txtDataProt.Text = ""

                _inLoading = False

            Else

            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the school field, Enter or F12 here always opens the date search, even when a value
    ''' is already present.
    ''' </summary>
    Private Sub txtDataProt_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDataProt.KeyDown

        If sender.readonly = True Then Exit Sub

        Select Case e.KeyCode

            Case Keys.Menu, Keys.Tab

            Case Keys.Enter, Keys.F12

                Try

                    ApriRicerca(Interfacce.TipoTabelle.Gestione.DataProtocollo)

                Catch ex As Exception

                End Try

            Case Keys.Back, Keys.Space, Keys.F1, Keys.F2, Keys.F3, Keys.F4, _
                   Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, _
                   Keys.F10, Keys.F11, Keys.Shift, Keys.Control, Keys.Alt
        End Select

    End Sub

    ''' <summary>
    ''' The clear button removes the date filter and rebuilds the statistics, with the flag released
    ''' before the refresh.
    ''' </summary>
    Private Sub txtDataProt_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtDataProt.ButtonCustomClick
        _inLoading = True

        txtDataProt.Text = ""

        _inLoading = False

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            PopolaRisultatiStatistici()

        Else

            PopolaRisultatiStatisticiMaterie()

        End If

        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

    End Sub

    Private Sub txtDataProt_ButtonCustom2Click(sender As Object, e As EventArgs) Handles txtDataProt.ButtonCustom2Click

        Try

            ApriRicerca(Interfacce.TipoTabelle.Gestione.DataProtocollo)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Picking a sub-agent stores its id in _IdSubAgenteSelezionato. The value is -1 whenever no
    ''' row can be read.
    ''' </summary>
    Private Sub SLE_SubAgente_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_SubAgente.EditValueChanged

        If _inLoading Then Exit Sub

        _IdSubAgenteSelezionato = -1

        Dim DRV As Object
        Try

            'Cerco nella sorgente dati per l'identificativo del subagente selezionato
            DRV = SLE_SubAgente.GetSelectedDataRow

            ' If there is no selected row or no "id" column, this line throws and the catch below
            ' restores -1.
            _IdSubAgenteSelezionato = DRV("id").ToString

        Catch ex As Exception

            _IdSubAgenteSelezionato = -1

        End Try

        ' Outside discipline mode, every editor is reselected before the refresh, so editor
        ' choices made under a previous sub-agent are reset.
        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            SelezionaTuttiGliEditori(True)
            PopolaRisultatiStatistici()

        Else
            PopolaRisultatiStatisticiMaterie()
        End If

        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Only an editor button whose Tag is "DEL" (case-insensitive) does anything. Buttons without a
    ''' tag are ignored.
    ''' </summary>
    Private Sub SLE_iSBN_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_iSBN.ButtonClick

        Dim STag As Object

        STag = DirectCast(e.Button, DevExpress.XtraEditors.Controls.EditorButton).Tag

        If STag Is Nothing Then Exit Sub

        Select Case STag.ToString

            Case "DEL"
                ' Text is set to Nothing and then to an empty string, which leaves the lookup with
                ' no ISBN and clears the title kept in _TitoloLibroSelezionato.
                SLE_iSBN.Text = Nothing
                SLE_iSBN.Text = ""
                Label_InfoISBN.Visible = False
                _TitoloLibroSelezionato = ""

                If (dgvEditori.Visible) Then

                    If (WaitManager.IsSplashFormVisible) Then WaitManager.SetWaitFormDescription("Selezione Editori")

                    ' When the active search interface is the protocol date, the flow drops
                    ' through to the full statistics refresh. In every other case all editors are
                    ' reselected and the handler returns early without calling
                    ' PopolaRisultatiStatistici.
                    Select Case URicerche.GetInterfaccia

                        Case Interfacce.TipoTabelle.Gestione.DataProtocollo

                        Case Else

                            'Seleziono tutti gli editori
                            SelezionaTuttiGliEditori(True)


                            SLE_iSBN.Focus()

                            If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

                            Exit Sub

                    End Select

                    If (WaitManager.IsSplashFormVisible) Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici")

                    PopolaRisultatiStatistici()

                Else

                    If (WaitManager.IsSplashFormVisible) Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici Materie")

                    PopolaRisultatiStatisticiMaterie()

                End If

                SLE_iSBN.Focus()

                If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

        End Select

    End Sub

    ''' <summary>
    ''' If a refresh is already in progress, the handler only closes the wait form, so a spinner
    ''' left open by the outer caller does not stay on screen.
    ''' </summary>
    Private Sub SLE_iSBN_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_iSBN.EditValueChanged

        If _inLoading Then
            If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()
            Exit Sub
        End If

        ' The flag covers only the label update. It is released before the refresh below.
        _inLoading = True

        ' The info label is shown only for non-empty text without "-". For example,
        ' "9788800000000" shows it, while a value containing "-" hides it.
        If (Not SLE_iSBN.Text.Contains("-") AndAlso SLE_iSBN.Text.Length > 0) Then

            Label_InfoISBN.Visible = True

            Dim DRV As Object

            DRV = SLE_iSBN.GetSelectedDataRow

            Try

                ' For example, Mandati 12 and Nazionale 340 give "<title> <b>12</b> su
                ' <b>340</b>". The <b> tags are label markup. If no row is selected the lookup
                ' throws, and the label is hidden.
                Label_InfoISBN.Text = DRV("Titolo") & " <b>" & DRV("Mandati") & "</b> su <b>" & DRV("Nazionale") & "</b>"

            Catch ex As Exception

                Label_InfoISBN.Visible = False

            End Try


        Else
            Label_InfoISBN.Visible = False
        End If


        _inLoading = False

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            If (WaitManager.IsSplashFormVisible) Then WaitManager.SetWaitFormDescription("Selezione Editori")

            ' In the "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE" group, choosing an ISBN only
            ' reselects every editor and returns. PopolaRisultatiStatistici is not called here for
            ' that group.
            Select Case _GruppoCaricamentoGriglia

                Case "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"

                    'Seleziono tutti gli editori
                    SelezionaTuttiGliEditori(True)

                    If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

                    Exit Sub
            End Select


            If (WaitManager.IsSplashFormVisible) Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici")

            PopolaRisultatiStatistici()

        Else

            If (WaitManager.IsSplashFormVisible) Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici Materie")

            PopolaRisultatiStatisticiMaterie()

        End If

        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Inverts the editor selection or the subject selection, depending on the loaded grid group,
    ''' then closes the wait form if it is open.
    ''' </summary>
    Private Sub Cmd_InvertiSelezione_Click(sender As Object, e As EventArgs) Handles Cmd_InvertiSelezione.Click

        If (_GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA") Then

            InvertiSelezioneEditori()

        Else


            InvertiSelezioneMaterie()


        End If

        If (WaitManager.IsSplashFormVisible) Then WaitManager.CloseWaitForm()

    End Sub


#End Region


End Class
