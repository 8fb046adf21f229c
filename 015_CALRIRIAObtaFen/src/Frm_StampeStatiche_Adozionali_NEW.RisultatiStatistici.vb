' Builds the on-screen summary of a statistics request for this form. It lays out the discipline
' grid columns and fills two flow panels with bold labels: one panel lists the chosen publishers
' or subjects, the other lists the checked provinces. When nothing applies, a single red
' placeholder label takes their place. Both populate routines clear the totals grid and both
' panels first. They open the shared wait form only if it is not already showing and call
' Application.DoEvents before the work. SettaDisegnoGrigliaTotali prepares the three year-colour
' header styles kept in form fields. Option Compare Text makes every string "=" test below ignore
' case.
Option Compare Text

Imports System.Collections.Generic
Imports DevComponents.DotNetBar
Imports System.ComponentModel
Imports System.Windows.Forms
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.STRUTTURE
Imports DevExpress.XtraCharts

Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits OfficeForm

#Region "--- funzioni ---"

    ''' <summary>
    ''' Finds columns by their current header caption, not by index. Only the SEL, DISCIPLINA, TIPO
    ''' and NUM columns stay visible, and every other column is hidden. Order puts those four in
    ''' display positions 0 to 3 whatever their position in the Cols collection. Only the selection
    ''' column is made read-only.
    ''' </summary>
    Private Sub LayOutGrigliaDiscipline()

        For v As Integer = 0 To Me.dgvMaterie.Cols.Count - 1
            ' The captions set below ("Sel.", "Tipo Sc.", "Num.") no longer match on a second run,
            ' so a repeat call would hide those three columns. Only "Disciplina" still matches.
            ' The layout therefore depends on running once, on the original captions.
            Dim _DesColIGrid As String = Me.dgvMaterie.Cols(v).Text.ToString.ToUpper
            If _DesColIGrid = "SEL" Then
                Me.dgvMaterie.Cols(v).Text = "Sel."
                Me.dgvMaterie.Cols(v).Visible = True
                Me.dgvMaterie.Cols(v).Width = 48
                Me.dgvMaterie.Cols(v).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                Me.dgvMaterie.Cols(v).CellStyle.ReadOnly = iGBool.True
                Me.dgvMaterie.Cols(v).Order = 0
            ElseIf _DesColIGrid = "DISCIPLINA" Then
                Me.dgvMaterie.Cols(v).Text = "Disciplina"
                Me.dgvMaterie.Cols(v).Visible = True
                Me.dgvMaterie.Cols(v).Width = 170
                Me.dgvMaterie.Cols(v).CellStyle.TextAlign = iGContentAlignment.MiddleLeft
                Me.dgvMaterie.Cols(v).CellStyle.TextFormatFlags = iGStringFormatFlags.WordWrap
                Me.dgvMaterie.Cols(v).CellStyle.ReadOnly = iGBool.False
                Me.dgvMaterie.Cols(v).Order = 1
            ElseIf _DesColIGrid = "TIPO" Then
                Me.dgvMaterie.Cols(v).Text = "Tipo Sc."
                Me.dgvMaterie.Cols(v).Visible = True
                Me.dgvMaterie.Cols(v).Width = 75
                Me.dgvMaterie.Cols(v).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                Me.dgvMaterie.Cols(v).CellStyle.ReadOnly = iGBool.False
                Me.dgvMaterie.Cols(v).Order = 2
            ElseIf _DesColIGrid = "NUM" Then
                Me.dgvMaterie.Cols(v).Text = "Num."
                Me.dgvMaterie.Cols(v).Visible = True
                Me.dgvMaterie.Cols(v).Width = 70
                Me.dgvMaterie.Cols(v).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                ' The custom pattern keeps its leading space and uses the current culture's group
                ' separator, so 12345 is shown as a space followed by 12 and 345 split by that
                ' separator.
                Me.dgvMaterie.Cols(v).CellStyle.FormatString = "{0: #,##0}"
                Me.dgvMaterie.Cols(v).CellStyle.ForeColor = Color.Navy
                Me.dgvMaterie.Cols(v).CellStyle.ReadOnly = iGBool.False
                Me.dgvMaterie.Cols(v).Order = 3
            Else
                Me.dgvMaterie.Cols(v).Visible = False
            End If
        Next

        ' Runs after WordWrap is enabled on Disciplina, so long discipline names get taller rows
        ' instead of being cut off.
        Me.dgvMaterie.Rows.AutoHeight()

    End Sub

    ''' <summary>
    ''' Shows which publishers and provinces the publisher statistics cover. It returns silently
    ''' when the province filter is blank or no publisher indices exist. In that case nothing is
    ''' cleared, and the previous labels and totals stay on screen.
    ''' </summary>
    Private Sub PopolaRisultatiStatistici()

        If Not WhereIdProvinceSelezionate.Trim.Length > 0 Then
            Return
        End If

        If Me._ArrayIndiciEditori.Count = 0 Then
            Return
        End If

        'inizio attesa
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
            WaitForm.SetCaption("Caricamento")
            WaitForm.SetDescription("Caricamento Risultati Statistici in Corso ...")
        End If

        ' Lets the wait form paint before the controls are rebuilt on the UI thread.
        Application.DoEvents()

        ' Panels are emptied before labels are added, so repeated calls do not pile up duplicates.
        Me.IGridTotali.Rows.Clear()
        Me.FlowPanel_Province.Controls.Clear()
        Me.FlowPanel_EDitori.Controls.Clear()

        Dim Indx_EDIT As Integer = -1

        '------------------------------------------------------------------------------------
        'caricamento statistiche per scuole adozionali

        If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
        Else

            Call InseririsciIntestazioneHeader(Indx_EDIT)

            For d As Integer = 0 To Me._ArrayIndiciEditori.Count - 1

                ' Group entries get no label. If every entry is a group, the placeholder is shown
                ' even though the list is not empty.
                If Me._ArrayIndiciEditori(d).isgruppo = False Then

                    Dim EsternalLabel As New DevExpress.XtraEditors.LabelControl

                    EsternalLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, Drawing.FontStyle.Bold)
                    EsternalLabel.Appearance.ForeColor = System.Drawing.Color.Navy
                    EsternalLabel.Appearance.Options.UseFont = True
                    EsternalLabel.Appearance.Options.UseForeColor = True
                    EsternalLabel.Location = New System.Drawing.Point(98, 33)
                    ' The loop index suffix keeps control names unique within the panel.
                    EsternalLabel.Name = "LabelControl_Editori_" & d
                    EsternalLabel.Size = New System.Drawing.Size(89, 16)
                    EsternalLabel.TabIndex = 1
                    EsternalLabel.Margin = New Padding(0, 1, 4, 1)

                    ' The short code is preferred. The full publisher name is used only when SIGLA
                    ' is Nothing.
                    If Me._ArrayIndiciEditori(d).SIGLA Is Nothing Then
                        EsternalLabel.Text = Me._ArrayIndiciEditori(d).EDITORE & " -"
                    Else
                        EsternalLabel.Text = Me._ArrayIndiciEditori(d).SIGLA & " -"
                    End If

                    Me.FlowPanel_EDitori.Controls.Add(EsternalLabel)

                End If

            Next 'd

        End If

        'caricamento informazioni province

        If Me.IGridProvince.Rows.Count > 0 Then

            For v As Integer = 0 To Me.IGridProvince.Rows.Count - 1

                If Me.IGridProvince.Rows(v).Cells("SEL").Value = True Then

                    Dim EsternalLabel As New DevExpress.XtraEditors.LabelControl

                    EsternalLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, Drawing.FontStyle.Bold)
                    EsternalLabel.Appearance.ForeColor = Color.Red
                    EsternalLabel.Appearance.Options.UseFont = True
                    EsternalLabel.Appearance.Options.UseForeColor = True
                    EsternalLabel.Location = New System.Drawing.Point(98, 33)
                    EsternalLabel.Name = "LabelControl_Provincia_" & v
                    EsternalLabel.Size = New System.Drawing.Size(89, 16)
                    EsternalLabel.TabIndex = 1
                    EsternalLabel.Margin = New Padding(0, 1, 4, 1)
                    EsternalLabel.Text = Me.IGridProvince.Rows(v).Cells("Provincia").Value.ToString & " -"

                    Me.FlowPanel_Province.Controls.Add(EsternalLabel)

                End If
            Next

        Else

            Dim EsternalLabel As New DevExpress.XtraEditors.LabelControl

            EsternalLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, Drawing.FontStyle.Bold)
            EsternalLabel.Appearance.ForeColor = Color.Red
            EsternalLabel.Appearance.Options.UseFont = True
            EsternalLabel.Appearance.Options.UseForeColor = True
            EsternalLabel.Location = New System.Drawing.Point(98, 33)
            EsternalLabel.Name = "LabelControl_Provincia_"
            EsternalLabel.Size = New System.Drawing.Size(89, 16)
            EsternalLabel.TabIndex = 1
            EsternalLabel.Margin = New Padding(0, 1, 4, 1)
            EsternalLabel.Text = " Nessuna provincia Selezionata"

            Me.FlowPanel_Province.Controls.Add(EsternalLabel)

        End If

        ' Reached both when every entry was a group and in the by-discipline branch.
        If Me.FlowPanel_EDitori.Controls.Count = 0 Then

            Dim EsternalLabel As New DevExpress.XtraEditors.LabelControl

            EsternalLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, Drawing.FontStyle.Bold)
            EsternalLabel.Appearance.ForeColor = Color.Red
            EsternalLabel.Appearance.Options.UseFont = True
            EsternalLabel.Appearance.Options.UseForeColor = True
            EsternalLabel.Location = New System.Drawing.Point(98, 33)
            EsternalLabel.Name = "LabelControl_Editori_"
            EsternalLabel.Size = New System.Drawing.Size(89, 16)
            EsternalLabel.TabIndex = 1
            EsternalLabel.Text = " Nessun editore Selezionato"
            EsternalLabel.Margin = New Padding(0, 1, 4, 1)

            Me.FlowPanel_EDitori.Controls.Add(EsternalLabel)

        End If

    End Sub

    ''' <summary>
    ''' Shows the subjects and provinces behind the subject statistics. It has no early exit, unlike
    ''' PopolaRisultatiStatistici. It refreshes the province filter through GetWhereidProvincia
    ''' before anything else, and subject labels reuse the publisher panel.
    ''' </summary>
    Private Sub PopolaRisultatiStatisticiMaterie()

        Me.GetWhereidProvincia()

        'inizio attesa
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
            WaitForm.SetCaption("Caricamento")
            WaitForm.SetDescription("Caricamento Dati Statistici Materia in Corso ...")
        End If

        Application.DoEvents()

        Me.IGridTotali.Rows.Clear()
        Me.FlowPanel_EDitori.Controls.Clear()
        Me.FlowPanel_Province.Controls.Clear()

        ' One red label is added per subject, with the trimmed Materia text. These labels keep the
        ' control's default margin, unlike the publisher labels above.
        For d As Integer = 0 To Me._ArrayIndiciMaterie.Count - 1

            Dim EsternalLabel As New DevExpress.XtraEditors.LabelControl

            EsternalLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, Drawing.FontStyle.Bold)
            EsternalLabel.Appearance.ForeColor = Color.Red
            EsternalLabel.Appearance.Options.UseFont = True
            EsternalLabel.Appearance.Options.UseForeColor = True
            EsternalLabel.Location = New System.Drawing.Point(98, 33)
            EsternalLabel.Name = "LabelControl_Editori_" & d
            EsternalLabel.Size = New System.Drawing.Size(89, 16)
            EsternalLabel.TabIndex = 1
            EsternalLabel.Text = Me._ArrayIndiciMaterie(d).Materia.ToString.Trim

            Me.FlowPanel_EDitori.Controls.Add(EsternalLabel)

        Next

        'caricamento informazioni province

        If Me.IGridProvince.Rows.Count > 0 Then

            ' Same rule as in PopolaRisultatiStatistici: only rows with SEL checked produce a
            ' label, and a grid with rows but no checks leaves the panel empty.
            For v As Integer = 0 To Me.IGridProvince.Rows.Count - 1

                If Me.IGridProvince.Rows(v).Cells("SEL").Value = True Then

                    Dim EsternalLabel As New DevExpress.XtraEditors.LabelControl

                    EsternalLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, Drawing.FontStyle.Bold)
                    EsternalLabel.Appearance.ForeColor = Color.Red
                    EsternalLabel.Appearance.Options.UseFont = True
                    EsternalLabel.Appearance.Options.UseForeColor = True
                    EsternalLabel.Location = New System.Drawing.Point(98, 33)
                    EsternalLabel.Name = "LabelControl_Provincia_" & v
                    EsternalLabel.Size = New System.Drawing.Size(89, 16)
                    EsternalLabel.TabIndex = 1
                    EsternalLabel.Text = Me.IGridProvince.Rows(v).Cells("Provincia").Value.ToString & " -"

                    Me.FlowPanel_Province.Controls.Add(EsternalLabel)

                End If
            Next

        Else

            Dim EsternalLabel As New DevExpress.XtraEditors.LabelControl

            EsternalLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, Drawing.FontStyle.Bold)
            EsternalLabel.Appearance.ForeColor = Color.Red
            EsternalLabel.Appearance.Options.UseFont = True
            EsternalLabel.Appearance.Options.UseForeColor = True
            EsternalLabel.Location = New System.Drawing.Point(98, 33)
            EsternalLabel.Name = "LabelControl_Provincia_"
            EsternalLabel.Size = New System.Drawing.Size(89, 16)
            EsternalLabel.TabIndex = 1
            EsternalLabel.Text = " Nessuna Provincia Selzionata"

            Me.FlowPanel_Province.Controls.Add(EsternalLabel)

        End If

        ' True only when _ArrayIndiciMaterie is empty, because every subject gets a label with no
        ' filtering.
        If Me.FlowPanel_EDitori.Controls.Count = 0 Then

            Dim EsternalLabel As New DevExpress.XtraEditors.LabelControl

            EsternalLabel.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, Drawing.FontStyle.Bold)
            EsternalLabel.Appearance.ForeColor = Color.Red
            EsternalLabel.Appearance.Options.UseFont = True
            EsternalLabel.Appearance.Options.UseForeColor = True
            EsternalLabel.Location = New System.Drawing.Point(98, 33)
            EsternalLabel.Name = "LabelControl_Editori_"
            EsternalLabel.Size = New System.Drawing.Size(89, 16)
            EsternalLabel.TabIndex = 1
            EsternalLabel.Text = " Nessuna Disciplina Selezionata"

            Me.FlowPanel_EDitori.Controls.Add(EsternalLabel)

        End If

        ' Runs after the labels are in place and before the wait form closes, so the wait form
        ' stays up while ConnettiDiscipline works.
        Me.ConnettiDiscipline()

        'stop attesa
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Turns off system header drawing so that custom back colours and grid line widths take
    ''' effect. It then fills three shared style fields. Current year is dark green, the previous
    ''' year navy, and two years back dark orange, all white bold Tahoma 9.75. These fields are only
    ''' configured here; no column is assigned a style in this method.
    ''' </summary>
    Private Sub SettaDisegnoGrigliaTotali()

        Me.IGridTotali.Header.DrawSystem = False
        Me.IGridTotali.Header.VGridLinesStyle.Width = 1
        Me.IGridTotali.Header.HGridLinesStyle.Width = 1

        AnnoCorrenteHederStyle.TextAlign = iGContentAlignment.MiddleCenter
        AnnoCorrenteHederStyle.BackColor = Color.DarkGreen
        AnnoCorrenteHederStyle.ForeColor = Color.White
        AnnoCorrenteHederStyle.Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        AnnoMenoUNOHederStyle.TextAlign = iGContentAlignment.MiddleCenter
        AnnoMenoUNOHederStyle.BackColor = Color.Navy
        AnnoMenoUNOHederStyle.ForeColor = Color.White
        AnnoMenoUNOHederStyle.Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

        AnnoMenoDUEHederStyle.TextAlign = iGContentAlignment.MiddleCenter
        AnnoMenoDUEHederStyle.BackColor = Color.DarkOrange
        AnnoMenoDUEHederStyle.ForeColor = Color.White
        AnnoMenoDUEHederStyle.Font = New Font("Tahoma", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

    End Sub

#End Region

End Class
