' Keeps the editor and subject selections of the form in step with the dgvEditori and dgvMaterie
' grids, and filters the editor and discipline DataViews by the search text. Each selection
' routine rewrites the "sel" cells while _inLoading is True and rebuilds its own list from the
' checked rows. The editor list then feeds _CodiciEditoriSelezionati before
' PopolaRisultatiStatistici runs, while the subject list is shown as labels in FlowPanel_EDitori,
' whose old labels and fonts are disposed first. Disciplines are read from the database with a
' WHERE fragment built from the checkboxes, then bound to dgvMaterie. Option Compare Text makes
' the string "=" comparisons in this file ignore case.
Option Compare Text
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports CALRIRIA.STRUTTURE.Statistiche
Imports CALRIRIA.STRUTTURE.TipoScuola
Imports DevExpress.Utils
Imports EvteRio.Windows.iGridLib
Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm
    '' '' ''AREA LEGGI PROVINCE/EDITORI DA LISTA
    Private Sub InvertiSelezioneEditori()
        ' With no rows there is nothing to toggle, so the method returns before _inLoading is
        ' touched or the list is replaced.
        If dgvEditori.Rows.Count = 0 Then Return
        ' _inLoading stays True while the cells are rewritten and is set back to False only after
        ' the statistics are repopulated.
        _inLoading = True
        ' The list is rebuilt from scratch, so after the loop it holds only the rows that ended up
        ' checked, not the earlier selection.
        Me._ArrayIndiciEditori = New List(Of Editori)
        For A As Integer = 0 To dgvEditori.Rows.Count - 1
            ' Rows whose sel text is empty are left as they are and never collected.
            If dgvEditori.Rows(A).Cells("sel").Value.ToString.Length > 0 Then
                ' The cell gets an Integer, not a Boolean: a checked cell becomes CInt(False) = 0
                ' and an unchecked one CInt(True) = -1, and the comparison with True below treats
                ' -1 as True.
                dgvEditori.Rows(A).Cells("sel").Value = CInt(Not CBool(dgvEditori.Rows(A).Cells("sel").Value))
                If dgvEditori.Rows(A).Cells("sel").Value = True Then
                    ' A row with a blank code is still toggled, but it adds no Editori entry.
                    If dgvEditori.Rows(A).Cells("CodEd").Value.ToString.Trim.Length > 0 Then
                        Dim NuovoEditore As New Editori(dgvEditori.Rows(A).Cells("coded").Value, CStr(dgvEditori.Rows(A).Cells("EDITORE").Value), dgvEditori.Rows(A).Cells("CodRaggruppato").Value, CStr(dgvEditori.Rows(A).Cells("Gruppo").Value), CStr(dgvEditori.Rows(A).Cells("Sigla").Value), CBool(dgvEditori.Rows(A).Cells("isgruppo").Value), CBool(dgvEditori.Rows(A).Cells("SS").Value), CBool(dgvEditori.Rows(A).Cells("MM").Value), CBool(dgvEditori.Rows(A).Cells("EE").Value))
                        ' An earlier entry with the same CODED is removed so that each code
                        ' appears once, with the new object replacing it. The Exit For is required
                        ' because removing an item from the list ends the For Each enumeration,
                        ' and continuing it would throw.
                        If _ArrayIndiciEditori.Count > 0 Then
                            Dim _TrO As String = dgvEditori.Rows(A).Cells("coded").Value
                            For Each _TR As Editori In _ArrayIndiciEditori
                                If _TR.CODED = _TrO Then
                                    _ArrayIndiciEditori.Remove(_TR)
                                    Exit For
                                End If
                            Next
                        End If
                        _ArrayIndiciEditori.Add(NuovoEditore)
                    End If
                End If
            End If
        Next
        ' The code string must be rebuilt from the new list before the statistics are repopulated,
        ' since it is derived from _ArrayIndiciEditori.
        ControllaCodiciEditoriSelezionati()
        PopolaRisultatiStatistici()
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Every row is checked and gets one Materie entry, with no duplicate check, and the panel is
    ''' replaced by a single navy "TUTTE" label instead of one label per subject.
    ''' </summary>
    Private Sub SelezionaTutteLeMaterie()
        If dgvMaterie.Rows.Count = 0 Then Return
        _inLoading = True
        ' A new list is made when there is none or when it holds items, and an existing empty list
        ' is reused, so in both cases filling starts from an empty list.
        If _ArrayIndiciMaterie Is Nothing OrElse _ArrayIndiciMaterie.Count > 0 Then
            _ArrayIndiciMaterie = New List(Of Materie)
        End If
        For A As Integer = 0 To dgvMaterie.Rows.Count - 1
            dgvMaterie.Rows(A).Cells("sel").Value = True
            Dim DisciplinaSelezionata As String = CStr(dgvMaterie.Rows(A).Cells("disciplina").Value)
            Dim TipoSelezionato As String = CStr(dgvMaterie.Rows(A).Cells("Tipo").Value)
            Dim NuovaMateria As New Materie(DisciplinaSelezionata, TipoSelezionato)
            _ArrayIndiciMaterie.Add(NuovaMateria)
        Next
        ' The old labels are disposed together with their fonts before Clear, so Clear only
        ' empties a panel that is already empty.
        RilasciaEtichettePannello()
        FlowPanel_EDitori.Controls.Clear()
        Dim LB As New DevExpress.XtraEditors.LabelControl
        ' Each label gets its own Font with UseFont set, which is what allows
        ' RilasciaEtichettePannello to dispose that font when the label is removed.
        LB.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        LB.Appearance.ForeColor = System.Drawing.Color.Navy
        LB.Appearance.Options.UseFont = True
        LB.Appearance.Options.UseForeColor = True
        LB.Location = New System.Drawing.Point(98, 33)
        LB.Name = "LabelControl_Editori"
        LB.Size = New System.Drawing.Size(89, 16)
        LB.TabIndex = 1
        LB.Text = "TUTTE"
        LB.Margin = New Padding(0, 1, 4, 1)
        FlowPanel_EDitori.Controls.Add(LB)
        _inLoading = False
    End Sub
    ''' <summary>
    ''' The list is emptied and every row is unchecked, then PopolaRisultatiStatisticiMaterie runs
    ''' before the panel is redrawn with a red label.
    ''' </summary>
    Private Sub DeselezionaTuttiLeMaterie()
        If dgvMaterie.Rows.Count = 0 Then Return
        _inLoading = True
        If _ArrayIndiciMaterie Is Nothing OrElse _ArrayIndiciMaterie.Count > 0 Then
            _ArrayIndiciMaterie = New List(Of Materie)
        End If
        For A As Integer = 0 To dgvMaterie.Rows.Count - 1
            dgvMaterie.Rows(A).Cells("sel").Value = False
        Next
        ' The statistics are refreshed with the list already empty.
        PopolaRisultatiStatisticiMaterie()
        RilasciaEtichettePannello()
        FlowPanel_EDitori.Controls.Clear()
        Dim LB As New DevExpress.XtraEditors.LabelControl
        LB.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        LB.Appearance.ForeColor = System.Drawing.Color.Red
        LB.Appearance.Options.UseFont = True
        LB.Appearance.Options.UseForeColor = True
        LB.Location = New System.Drawing.Point(98, 33)
        LB.Name = "LabelControl_Editori"
        LB.Size = New System.Drawing.Size(89, 16)
        LB.TabIndex = 1
        LB.Text = "Nessuna Materia Selezionata"
        LB.Margin = New Padding(0, 1, 4, 1)
        FlowPanel_EDitori.Controls.Add(LB)
        _inLoading = False
    End Sub
    ''' <summary>
    ''' This uses the same toggle scheme as InvertiSelezioneEditori: a checked cell becomes 0 and an
    ''' unchecked one -1, and only rows that became checked and have a non-blank Disciplina are
    ''' collected.
    ''' </summary>
    Private Sub InvertiSelezioneMaterie()
        If dgvMaterie.Rows.Count = 0 Then Return
        _inLoading = True
        Me._ArrayIndiciMaterie = New List(Of Materie)
        For A As Integer = 0 To dgvMaterie.Rows.Count - 1
            ' Rows whose sel text is empty are skipped completely.
            If dgvMaterie.Rows(A).Cells("sel").Value.ToString.Length > 0 Then
                dgvMaterie.Rows(A).Cells("sel").Value = CInt(Not CBool(dgvMaterie.Rows(A).Cells("sel").Value))
                If dgvMaterie.Rows(A).Cells("sel").Value = True Then
                    If dgvMaterie.Rows(A).Cells("Disciplina").Value.ToString.Trim.Length > 0 Then
                        Dim DisciplinaSelezionata As String = CStr(dgvMaterie.Rows(A).Cells("disciplina").Value)
                        Dim TipoSelezionato As String = CStr(dgvMaterie.Rows(A).Cells("Tipo").Value)
                        Dim NuovaMateria As New Materie(DisciplinaSelezionata, TipoSelezionato)
                        If _ArrayIndiciMaterie.Count > 0 Then
                            Dim _TrO As String = CStr(dgvMaterie.Rows(A).Cells("disciplina").Value)
                            For Each _TR As Materie In _ArrayIndiciMaterie
                                ' Entries match on Materia and Tipo, so two rows with the same
                                ' discipline and a different Tipo both stay in the list.
                                If _TR.Materia = _TrO AndAlso _TR.TipoScuola = TipoSelezionato Then
                                    _ArrayIndiciMaterie.Remove(_TR)
                                    Exit For
                                End If
                            Next
                        End If
                        _ArrayIndiciMaterie.Add(NuovaMateria)
                    End If
                End If
            End If
        Next
        ' The panel shows either one red label when nothing is selected, or one navy label per
        ' collected subject, in list order.
        RilasciaEtichettePannello()
        FlowPanel_EDitori.Controls.Clear()
        If _ArrayIndiciMaterie.Count = 0 Then
            Dim LB As New DevExpress.XtraEditors.LabelControl
            LB.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
            LB.Appearance.ForeColor = System.Drawing.Color.Red
            LB.Appearance.Options.UseFont = True
            LB.Appearance.Options.UseForeColor = True
            LB.Location = New System.Drawing.Point(98, 33)
            LB.Name = "LabelControl_Editori"
            LB.Size = New System.Drawing.Size(89, 16)
            LB.TabIndex = 1
            LB.Text = "NESSUNA Materia Selezionata"
            LB.Margin = New Padding(0, 1, 4, 1)
            FlowPanel_EDitori.Controls.Add(LB)
        Else
            For er = 0 To _ArrayIndiciMaterie.Count - 1
                Dim LB As New DevExpress.XtraEditors.LabelControl
                LB.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
                LB.Appearance.ForeColor = System.Drawing.Color.Navy
                LB.Appearance.Options.UseFont = True
                LB.Appearance.Options.UseForeColor = True
                LB.Location = New System.Drawing.Point(98, 33)
                ' The index suffix keeps the label names distinct, for example
                ' LabelControl_Editori_0 and LabelControl_Editori_1.
                LB.Name = "LabelControl_Editori_" & er
                LB.Size = New System.Drawing.Size(89, 16)
                LB.TabIndex = 1
                ' Each label reads as the trimmed subject name followed by " -", for example
                ' "STORIA -".
                LB.Text = _ArrayIndiciMaterie(er).Materia.ToString.Trim & " -"
                LB.Margin = New Padding(0, 1, 4, 1)
                FlowPanel_EDitori.Controls.Add(LB)
            Next
        End If
        _inLoading = False
    End Sub
    ''' <summary>
    ''' This always takes the control at index 0 until the panel is empty. The label font is read
    ''' before the control is disposed and is released afterwards, but only for LabelControls with
    ''' UseFont set; any other control is just removed and disposed.
    ''' </summary>
    Private Sub RilasciaEtichettePannello()
        Do While FlowPanel_EDitori.Controls.Count > 0
            Dim Vecchio As Control = FlowPanel_EDitori.Controls(0)
            Dim VecchiaLb As DevExpress.XtraEditors.LabelControl = TryCast(Vecchio, DevExpress.XtraEditors.LabelControl)
            Dim VecchioFont As Font = Nothing
            If VecchiaLb IsNot Nothing AndAlso VecchiaLb.Appearance.Options.UseFont Then VecchioFont = VecchiaLb.Appearance.Font
            FlowPanel_EDitori.Controls.Remove(Vecchio)
            Vecchio.Dispose()
            If VecchioFont IsNot Nothing Then VecchioFont.Dispose()
        Loop
    End Sub
    ''' <summary>
    ''' This builds a comma-separated list of CODED values and skips group entries. For example,
    ''' codes 12 and 34 plus group 5 give "12,34,", which is trimmed to "12,34". An empty list, or
    ''' one with only groups, leaves the string "".
    ''' </summary>
    Private Sub ControllaCodiciEditoriSelezionati()
        _CodiciEditoriSelezionati = ""
        For A As Integer = 0 To _ArrayIndiciEditori.Count - 1
            If _ArrayIndiciEditori(A).isgruppo = False Then _CodiciEditoriSelezionati &= _ArrayIndiciEditori(A).CODED.ToString & ","
        Next
        If _CodiciEditoriSelezionati.Contains(",") Then
            ' The cut length is taken from the trimmed string, and only the final comma is
            ' dropped.
            Me._CodiciEditoriSelezionati = _CodiciEditoriSelezionati.Substring(0, _CodiciEditoriSelezionati.Trim.Length - 1)
        End If
    End Sub
    ''' <summary>
    ''' This rebuilds the editor view's RowFilter from the base filter _FiltriEditoriAdozionali plus
    ''' an EDITORE LIKE clause, rebinds the grid, restores the checkmarks from _ArrayIndiciEditori,
    ''' and recomputes the three school-type flags.
    ''' </summary>
    Private Sub ApplicaFiltriEditori()
        _DwEditoriAdozionali.RowFilter = ""
        Dim StringaFiltroRiga As String = Me._FiltriEditoriAdozionali
        If TxtRicercaPerEditore.Text.Trim.Length > 0 Then
            ' Brackets, asterisks and percent signs are wrapped in [] and single quotes are
            ' doubled, so the typed text is matched literally inside the LIKE pattern. A trailing
            ' " AND " is always appended here and removed below.
            StringaFiltroRiga += IIf(Me._FiltriEditoriAdozionali.Trim.Length > 0, " AND ", "") & " EDITORE LIKE '%" & System.Text.RegularExpressions.Regex.Replace(Me.TxtRicercaPerEditore.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If
        ' The trailing AND is cut from the trimmed text. For example, "X=1 AND  EDITORE LIKE
        ' '%ab%' AND " has 3 characters removed from its trimmed length, which leaves the clause
        ' ending at the closing quote.
        If StringaFiltroRiga.Contains("AND") Then StringaFiltroRiga = StringaFiltroRiga.Substring(0, StringaFiltroRiga.Trim.Length - 3)
        If StringaFiltroRiga.Trim.Length > 0 Then Me._DwEditoriAdozionali.RowFilter = StringaFiltroRiga
        ' Grid row A1 and view row A1 are treated as the same editor in the loop below.
        ConnettiGrigliaEditori()
        ' The flags are cleared here and set to True in the loop only when some selected editor
        ' has that school type checked.
        _FlagSelEE = False
        _FlagSelMM = False
        _FlagSelSU = False
        Dim _DVsubSWAP As DataView = Nothing
        ' In the two MIEADOZIONI view modes, the school-type cells are worked out per editor from
        ' the province swap table; in every other mode they are copied from AgenziaFlag.
        If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA" OrElse _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE" Then
            _DVsubSWAP = _DwProvinceCompletoSwap.Table.AsDataView
        End If
        For A1 As Integer = 0 To _DwEditoriAdozionali.Count - 1
            Dim cods As Object = _DwEditoriAdozionali.Item(A1)("CODED")
            Dim _FlagTrovatoEditore As Boolean = False
            ' The checkmarks are restored by CODED from the selection list, so a selection
            ' survives a change of the search text.
            For Each FFS As Editori In _ArrayIndiciEditori
                If FFS.CODED = cods Then
                    dgvEditori.Rows(A1).Cells("sel").Value = True
                    _FlagTrovatoEditore = True
                    Exit For
                End If
            Next
            If _FlagTrovatoEditore = False Then
                dgvEditori.Rows(A1).Cells("sel").Value = False
            End If
            If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA" OrElse _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE" Then
                _DVsubSWAP.RowFilter = ""
                ' The swap view is narrowed to the current editor's rows. Its EE, MM and SS cells
                ' are then only ever set to True, when a checked province has a row with that
                ' school flag for this editor.
                _DVsubSWAP.RowFilter = "Coded='" & cods & "'"
                For a2 As Integer = 0 To IGridProvince.Rows.Count - 1
                    If IGridProvince.Rows(a2).Cells("SEL").Value = True Then
                        For a3 = 0 To _DVsubSWAP.Count - 1
                            If _DVsubSWAP(a3)("SCUOLEEE") = True Then
                                If _DVsubSWAP(a3)("idProvincia").ToString.Trim = IGridProvince.Rows(a2).Cells("idProvincia").Value.ToString.Trim Then
                                    dgvEditori.Rows(A1).Cells("EE").Value = True
                                End If
                            End If
                            If _DVsubSWAP(a3)("SCUOLEMM") = True Then
                                If _DVsubSWAP(a3)("idProvincia").ToString.Trim = IGridProvince.Rows(a2).Cells("idProvincia").Value.ToString.Trim Then
                                    dgvEditori.Rows(A1).Cells("MM").Value = True
                                End If
                            End If
                            If _DVsubSWAP(a3)("SCUOLESU") = True Then
                                If _DVsubSWAP(a3)("idProvincia").ToString.Trim = IGridProvince.Rows(a2).Cells("idProvincia").Value.ToString.Trim Then
                                    dgvEditori.Rows(A1).Cells("SS").Value = True
                                End If
                            End If
                        Next
                    End If
                Next
                ' Cells left unchecked get the igC_Checked_enable style in this mode and the
                ' igC_Checked style in the other branch.
                If dgvEditori.Rows(A1).Cells("EE").Value = False Then dgvEditori.Rows(A1).Cells("EE").Style = Me.igC_Checked_enable
                If dgvEditori.Rows(A1).Cells("MM").Value = False Then dgvEditori.Rows(A1).Cells("MM").Style = Me.igC_Checked_enable
                If dgvEditori.Rows(A1).Cells("SS").Value = False Then dgvEditori.Rows(A1).Cells("SS").Style = Me.igC_Checked_enable
            Else
                dgvEditori.Rows(A1).Cells("EE").Value = AgenziaFlag.ScuoleEE
                dgvEditori.Rows(A1).Cells("MM").Value = AgenziaFlag.ScuoleMM
                dgvEditori.Rows(A1).Cells("SS").Value = AgenziaFlag.ScuoleSU
                If dgvEditori.Rows(A1).Cells("EE").Value = False Then dgvEditori.Rows(A1).Cells("EE").Style = Me.igC_Checked
                If dgvEditori.Rows(A1).Cells("MM").Value = False Then dgvEditori.Rows(A1).Cells("MM").Style = Me.igC_Checked
                If dgvEditori.Rows(A1).Cells("SS").Value = False Then dgvEditori.Rows(A1).Cells("SS").Style = Me.igC_Checked
            End If
            ' Only selected editors contribute to the flags, and once a flag is True it stays True
            ' for the rest of the loop.
            If _FlagTrovatoEditore = True Then
                If dgvEditori.Rows(A1).Cells("EE").Value = True Then
                    If _FlagSelEE = False Then _FlagSelEE = dgvEditori.Rows(A1).Cells("EE").Value
                End If
                If dgvEditori.Rows(A1).Cells("MM").Value = True Then
                    If _FlagSelMM = False Then _FlagSelMM = dgvEditori.Rows(A1).Cells("MM").Value
                End If
                If dgvEditori.Rows(A1).Cells("SS").Value = True Then
                    If _FlagSelSU = False Then _FlagSelSU = dgvEditori.Rows(A1).Cells("SS").Value
                End If
            End If
        Next
        ' _inLoading is set to False on exit whatever its value was on entry, even though this
        ' method never sets it to True.
        _inLoading = False
    End Sub
    ''' <summary>
    ''' GetWhereidProvincia is called before WhereSiglaProvinceSelezionate is passed to the query,
    ''' and the error text is cleared beforehand so that only this call's message is left.
    ''' </summary>
    Private Sub PopolaDiscipline()
        Dim MP As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ADOZIONI
        Errori._GenericError = ""
        GetWhereidProvincia()
        Dim ExtraWhereDiscipline As Object = GetStringaExtraFilitriwhereDiscipline()
        _DtDisciplineAdozionali = MP._GetDisciplineAdottate_X_Prov(WhereSiglaProvinceSelezionate, ExtraWhereDiscipline, "", Errori._GenericError)
        ' A new view replaces the previous one, so any RowFilter set on the old view is gone.
        _DwDiscplineAdozionali = _DtDisciplineAdozionali.AsDataView
    End Sub
    Private Sub ConnettiDiscipline()
        _inLoading = True
        PopolaDiscipline()
        ConnettiGriliaDiscipline()
        _inLoading = False
    End Sub
    ''' <summary>
    ''' This has no declared return type, so it returns Object, and it joins the active checkbox
    ''' conditions with AND. For example, start of cycle without per-discipline plus new adoption
    ''' gives " inizioCiclo = 1  AND  NuovaAdozione='S'".
    ''' </summary>
    Private Function GetStringaExtraFilitriwhereDiscipline()
        Dim ExtraWhereDiscipline As String = ""
        If CK_TA_INIZIOCICLO.Checked = True Then
            If Ck_Ado_PerDisciplina.Checked Then
                ' In per-discipline mode, start of cycle means class 1 for MM/1M, classes 1 or 4
                ' for EE/1E, and classes 1 or 3 for every other school type. SOLO_NAD is added
                ' only in this branch.
                ExtraWhereDiscipline = " (     (CodTipoScuola IN ('MM', '1M') and Classe=1) OR       (CodTipoScuola IN ('EE','1E')  and classe IN (1,4)) OR      (CodTipoScuola NOT IN ('EE','1E','MM', '1M') and classe IN (1,3))     )"
                If CK_TA_INIZIOCICLO_SOLO_NAD.Checked Then ExtraWhereDiscipline &= " AND  NuovaAdozione='S'  "
            Else
                ExtraWhereDiscipline = " inizioCiclo = 1 "
            End If
        End If
        If CK_TA_NONINPOSSESSO.Checked Then ExtraWhereDiscipline &= If(ExtraWhereDiscipline.Trim.Length > 0, " AND ", "") & " DaAcquistare='S'"
        If CK_TA_NUOVAADOZIONE.Checked Then ExtraWhereDiscipline &= If(ExtraWhereDiscipline.Trim.Length > 0, " AND ", "") & " NuovaAdozione='S'"
        Return ExtraWhereDiscipline
    End Function
    ''' <summary>
    ''' This loads the disciplines if the view is still missing, then filters DISCIPLINA by the same
    ''' TxtRicercaPerEditore box used for the editors, with the same escaping and trailing-AND
    ''' removal.
    ''' </summary>
    Private Sub ApplicaFiltriDiscipline()
        If _DwDiscplineAdozionali Is Nothing Then PopolaDiscipline()
        _DwDiscplineAdozionali.RowFilter = ""
        Dim StringaFiltroRiga As String = ""
        If TxtRicercaPerEditore.Text.Trim.Length > 0 Then
            If StringaFiltroRiga.Trim.Length > 0 Then
                StringaFiltroRiga &= " AND "
            End If
            StringaFiltroRiga = StringaFiltroRiga & " DISCIPLINA LIKE '%" & System.Text.RegularExpressions.Regex.Replace(Me.TxtRicercaPerEditore.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If
        If StringaFiltroRiga.Contains("AND") Then StringaFiltroRiga = StringaFiltroRiga.Substring(0, StringaFiltroRiga.Trim.Length - 3)
        If StringaFiltroRiga.Trim.Length > 0 Then
            _DwDiscplineAdozionali.RowFilter = StringaFiltroRiga
        End If
        ConnettiGriliaDiscipline()
        _inLoading = False
    End Sub
    ''' <summary>
    ''' This clears and refills dgvEditori from the filtered view, then styles each group row and
    ''' the rows that follow it. For example, group 7 followed by rows with codraggruppato 7, 7 and
    ''' then 9 shows the two rows with 7 in light blue, aligned right. The row with 9 is shown in
    ''' white and ends the run.
    ''' </summary>
    Private Sub ConnettiGrigliaEditori()
        dgvEditori.Rows.Clear()
        dgvEditori.FillWithData(_DwEditoriAdozionali, True)
        Me.Label_ElencoEditori.Text = " Elenco Editori Abilitati (" & dgvEditori.Rows.Count & ")"
        Dim r As Integer
        Dim FlagRitrovati As Boolean = False
        Dim ValoreVariabile As Double = -1
        For r = 0 To dgvEditori.Rows.Count - 1
            ' Group rows are styled in yellow and centred, and their coded value is kept to match
            ' the rows that follow.
            If dgvEditori.Rows(r).Cells("ISGRUPPO").Value = True Then
                dgvEditori.Rows(r).CellStyle.ForeColor = Color.DarkBlue
                dgvEditori.Rows(r).CellStyle.BackColor = Color.LightYellow
                dgvEditori.Rows(r).Cells("Editore").TextAlign = iGContentAlignment.MiddleCenter
                dgvEditori.Rows(r).Cells("Editore").Style.Font = New Font("Verdana", 8.75, FontStyle.Bold, GraphicsUnit.Point, Convert.ToByte(0))
                ValoreVariabile = dgvEditori.Rows(r).Cells("coded").Value
                FlagRitrovati = True
            Else
                ' A row is indented under a group only while the run started by the last group row
                ' is unbroken.
                If FlagRitrovati AndAlso ValoreVariabile = dgvEditori.Rows(r).Cells("codraggruppato").Value Then
                    dgvEditori.Rows(r).CellStyle.ForeColor = Color.Black
                    dgvEditori.Rows(r).CellStyle.BackColor = Color.LightBlue
                    dgvEditori.Rows(r).Cells("Editore").TextAlign = iGContentAlignment.MiddleRight
                    dgvEditori.Rows(r).Cells("Editore").Style.Font = New Font("Verdana", 7.8, FontStyle.Bold, GraphicsUnit.Point, Convert.ToByte(0))
                Else
                    FlagRitrovati = False
                    dgvEditori.Rows(r).CellStyle.ForeColor = Color.Black
                    dgvEditori.Rows(r).CellStyle.BackColor = Color.White
                    dgvEditori.Rows(r).Cells("Editore").TextAlign = iGContentAlignment.MiddleLeft
                    dgvEditori.Rows(r).Cells("Editore").Style.Font = New Font("Verdana", 7.8, FontStyle.Regular, GraphicsUnit.Point, Convert.ToByte(0))
                End If
            End If
            ' Sorting is turned off on each row, while the grid is set to stay sorted by ID.
            dgvEditori.Rows(r).Sortable = False
        Next
        dgvEditori.Rows.AutoHeight()
        dgvEditori.SortObject.Add("ID")
        dgvEditori.StaySorted = True
    End Sub
    ''' <summary>
    ''' The disciplines are bound to dgvMaterie, and the header label shared with the editor grid is
    ''' overwritten with the discipline count. Every Sel cell is given the igC_Checked style before
    ''' the layout is applied.
    ''' </summary>
    Private Sub ConnettiGriliaDiscipline()
        dgvMaterie.FillWithData(_DwDiscplineAdozionali, False)
        Me.Label_ElencoEditori.Text = " Elenco Adozioni x Disciplina (" & dgvMaterie.Rows.Count & ")"
        For a = 0 To dgvMaterie.Rows.Count - 1
            dgvMaterie.Rows(a).Cells("Sel").Style = Me.igC_Checked
        Next
        LayOutGrigliaDiscipline()
    End Sub
End Class
