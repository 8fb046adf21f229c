' Option Compare Text makes every =, <> and Like comparison in this file case-insensitive,
' including the group-name and column-header checks. The code builds DataView row filters and
' SQL-style WHERE fragments from the form's check boxes, the search box and the selected
' provinces, then loads the editor and discipline grids and styles them. ApplicaFiltriEditori
' filters the editor view, reloads dgvEditori through ConnettiGrigliaEditori and then fills its
' selection and school-type cells by row index. The discipline path is PopolaDiscipline, then
' ConnettiGrigliaDiscipline, then LayOutGrigliaDiscipline, with _inLoading set around the reload.
' GetFiltroAggiuntivo returns the extra WHERE text that combines school, zone and subject
' conditions.
Option Compare Text

Imports CALRIRIA.CARICAMENTODATI
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Generic

Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports DevExpress.Utils.Base
Imports CALRIRIA.GriglieDati.Table
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.GriglieDati


Partial Public Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Rebuilds the editor filter from the stored base filter plus a LIKE on the search text,
    ''' rebinds the grid, and then sets each row's selection and EE/MM/SS cells. The cell loop reads
    ''' dgvEditori.Rows(k) for view row k, so it relies on the grid having just been refilled from
    ''' _DwEditoriAdozionali.
    ''' </summary>
    Private Sub ApplicaFiltriEditori()
        _DwEditoriAdozionali.RowFilter = ""
        Dim StringaFiltroEditore As String = _FiltriEditoriAdozionali
        If TxtRicercaPerEditore.Text.Trim.Length > 0 Then
            ' Regex.Replace wraps each [, ], * and % in brackets so the RowFilter LIKE treats them
            ' as literal text, and doubled quotes keep the literal closed. For example, the input
            ' l'arte 50% becomes " EDITORE LIKE '%l''arte 50[%]%' AND ".
            StringaFiltroEditore += IIf(_FiltriEditoriAdozionali.Trim.Length > 0, " AND ", "") & " EDITORE LIKE '%" & System.Text.RegularExpressions.Regex.Replace(TxtRicercaPerEditore.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If
        '6872
        If StringaFiltroEditore.Contains("AND") Then
            ' Cuts the trailing AND: for " EDITORE LIKE '%x%' AND " of length L, the trimmed
            ' length is L-2, so Substring(0, L-5) drops the final " AND " and leaves the text
            ' ending at the closing quote.
            StringaFiltroEditore = StringaFiltroEditore.Substring(0, StringaFiltroEditore.Trim.Length - 3)
        End If
        If StringaFiltroEditore.Trim.Length > 0 Then
            _DwEditoriAdozionali.RowFilter = StringaFiltroEditore
        End If

        ' The grid is refilled from the newly filtered view before the per-row loop, so row k of
        ' the grid lines up with row k of the view.
        ConnettiGrigliaEditori()
        Dim Tabella As DataView = Nothing

        ' Only the CARICAMENTOGRIGLIA_MIEADOZIONI load uses the swap table of province and editor
        ' rows to work out the school types.
        If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI" Then
            Tabella = _DwProvinceCompletoSwap.Table.AsDataView
        End If


        For k As Integer = 0 To _DwEditoriAdozionali.Count - 1
            Dim CodEditore As Object = _DwEditoriAdozionali(k)("CODED")
            Dim Trovato As Boolean = False
            For Each Indice As CALRIRIA.STRUTTURE.Statistiche.Editori In _ArrayIndiciEditori
                If (Indice.CODED = CodEditore) Then
                    dgvEditori.Rows(k).Cells("sel").Value = True
                    Trovato = True
                    Exit For
                End If
            Next
            If Not Trovato Then dgvEditori.Rows(k).Cells("sel").Value = False

            If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI" Then
                Tabella.RowFilter = ""
                ' Narrows the swap table to this editor's rows. All three school cells are reset
                ' before the scan, so a flag ends up True only when a matching row is found.
                Tabella.RowFilter = "Coded='" & CodEditore & "'"
                dgvEditori.Rows(k).Cells("EE").Value = False
                dgvEditori.Rows(k).Cells("MM").Value = False
                dgvEditori.Rows(k).Cells("SS").Value = False
                ' For each selected province, a swap row sets EE, MM or SS to True when its
                ' SCUOLEEE, SCUOLEMM or SCUOLESU flag is set and its idProvincia, trimmed, equals
                ' the province's id.
                For j As Integer = 0 To IGridProvince.Rows.Count - 1
                    If IGridProvince.Rows(j).Cells("SEL").Value = True Then
                        For i As Integer = 0 To Tabella.Count - 1
                            If (Tabella(i)("SCUOLEEE") = True) Then
                                If Tabella(i)("idProvincia").ToString.Trim = IGridProvince.Rows(j).Cells("idProvincia").Value.ToString.Trim Then
                                    dgvEditori.Rows(k).Cells("EE").Value = True
                                End If
                            End If
                            If (Tabella(i)("SCUOLEMM") = True) Then
                                If Tabella(i)("idProvincia").ToString.Trim = IGridProvince.Rows(j).Cells("idProvincia").Value.ToString.Trim Then
                                    dgvEditori.Rows(k).Cells("MM").Value = True
                                End If
                            End If
                            If (Tabella(i)("SCUOLESU") = True) Then
                                If Tabella(i)("idProvincia").ToString.Trim = IGridProvince.Rows(j).Cells("idProvincia").Value.ToString.Trim Then
                                    dgvEditori.Rows(k).Cells("SS").Value = True
                                End If
                            End If
                        Next

                    End If
                Next
                ' Cells that no province turned on get the igC_Checked_enable style.
                If dgvEditori.Rows(k).Cells("EE").Value = False Then dgvEditori.Rows(k).Cells("EE").Style = igC_Checked_enable
                If dgvEditori.Rows(k).Cells("MM").Value = False Then dgvEditori.Rows(k).Cells("MM").Style = igC_Checked_enable
                If dgvEditori.Rows(k).Cells("SS").Value = False Then dgvEditori.Rows(k).Cells("SS").Style = igC_Checked_enable
            Else
                ' Outside that load group every editor row takes the same school flags from
                ' TipoScuola.AgenziaFlag, and unchecked cells get the plain igC_Checked style.
                dgvEditori.Rows(k).Cells("EE").Value = TipoScuola.AgenziaFlag.ScuoleEE
                dgvEditori.Rows(k).Cells("MM").Value = TipoScuola.AgenziaFlag.ScuoleMM
                dgvEditori.Rows(k).Cells("SS").Value = TipoScuola.AgenziaFlag.ScuoleSU
                If dgvEditori.Rows(k).Cells("EE").Value = False Then dgvEditori.Rows(k).Cells("EE").Style = igC_Checked
                If dgvEditori.Rows(k).Cells("MM").Value = False Then dgvEditori.Rows(k).Cells("MM").Style = igC_Checked
                If dgvEditori.Rows(k).Cells("SS").Value = False Then dgvEditori.Rows(k).Cells("SS").Style = igC_Checked


            End If
        Next
        ' Clears the loading flag once the grid and its cells are filled. This method never sets
        ' the flag to True itself.
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Queries the adopted disciplines for the selected provinces, narrowed by the extra clause
    ''' from GetStringaExtraFiltriWhereDiscipline, and keeps both the table and a view over it.
    ''' </summary>
    Private Sub PopolaDiscipline()
        Dim ct As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ADOZIONI

        ' The shared error text is emptied before the query, which receives it as its last
        ' argument, so any text found afterwards comes from this call.
        Errori._GenericError = ""
        ' Runs before the query that passes WhereSiglaProvinceSelezionate.
        GetWhereidProvincia()
        Dim ExtraFilter = GetStringaExtraFiltriWhereDiscipline()
        _DtDisciplineAdozionali = ct._GetDisciplineAdottate_X_Prov(WhereSiglaProvinceSelezionate, ExtraFilter, "", Errori._GenericError)
        _DwDiscplineAdozionali = _DtDisciplineAdozionali.AsDataView
    End Sub
    ''' <summary>
    ''' Reloads the discipline data and grid, with _inLoading True for the whole reload.
    ''' </summary>
    Private Sub ConnettiDiscipline()
        _inLoading = True
        PopolaDiscipline()
        ConnettiGrigliaDiscipline()
        _inLoading = False
    End Sub

    ''' <summary>
    ''' Returns a WHERE fragment without the WHERE keyword. It is empty when no related box is
    ''' checked. The function has no declared type, so it returns an Object that holds a String.
    ''' </summary>
    Private Function GetStringaExtraFiltriWhereDiscipline()
        Dim stringaWhereEstratta As String = ""
        If CK_TA_INIZIOCICLO.Checked Then
            ' ADOZIONI (DISCIPLINE)
            If Ck_Ado_PerDisciplina.Checked = False Then
                stringaWhereEstratta = " inizioCiclo = 1 "
            Else
                ' Per-discipline start of cycle: MM or 1M schools count at class 1, EE or 1E at
                ' classes 1 and 4, and every other school type at classes 1 and 3. With the
                ' only-new-adoptions box checked, NuovaAdozione='S' is added with AND.
                stringaWhereEstratta = " (     (CodTipoScuola IN ('MM', '1M') and Classe=1) OR       (CodTipoScuola IN ('EE','1E')  and classe IN (1,4)) OR      (CodTipoScuola NOT IN ('EE','1E','MM', '1M') and classe IN (1,3))     )"
                If CK_TA_INIZIOCICLO_SOLO_NAD.Checked Then
                    stringaWhereEstratta &= " AND  NuovaAdozione='S'  "
                End If
            End If
        End If

        If CK_TA_NONINPOSSESSO.Checked Then stringaWhereEstratta &= " DaAcquistare='S'"
        If CK_TA_NUOVAADOZIONE.Checked Then stringaWhereEstratta &= " NuovaAdozione='S'"


        Return stringaWhereEstratta
    End Function
    ''' <summary>
    ''' Filters the discipline view by the same search box used for editors, this time matched
    ''' against DISCIPLINA. The view is loaded first if it does not exist yet.
    ''' </summary>
    Private Sub ApplicaFiltriDiscipline()

        If _DwDiscplineAdozionali Is Nothing Then
            PopolaDiscipline()
        End If
        _DwDiscplineAdozionali.RowFilter = ""
        Dim StringaFiltroDiscipline As String = ""

        If TxtRicercaPerEditore.Text.Trim.Length > 0 Then
            If StringaFiltroDiscipline.Trim.Length > 0 Then StringaFiltroDiscipline &= " AND "

            StringaFiltroDiscipline &= " DISCIPLINA LIKE '%" & System.Text.RegularExpressions.Regex.Replace(TxtRicercaPerEditore.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If

        '6872
        If StringaFiltroDiscipline.Contains("AND") Then
            StringaFiltroDiscipline = StringaFiltroDiscipline.Substring(0, StringaFiltroDiscipline.Trim.Length - 3)
        End If

        If StringaFiltroDiscipline.Trim.Length > 0 Then
            _DwDiscplineAdozionali.RowFilter = StringaFiltroDiscipline
        End If

        ConnettiGrigliaDiscipline()
        _inLoading = False
    End Sub

    ''' <summary>
    ''' Clears and refills dgvEditori from the filtered view, shows the row count in the label, and
    ''' styles group rows and their member rows.
    ''' </summary>
    Private Sub ConnettiGrigliaEditori()
        dgvEditori.Rows.Clear()
        dgvEditori.FillWithData(_DwEditoriAdozionali, True)
        Label_ElencoEditori.Text = " Elenco Editori Abilitati (" & dgvEditori.Rows.Count & ")"

        Dim IsGruppo As Boolean = False
        Dim CodiceGruppoCorrente As Double = -1
        For i As Integer = 0 To dgvEditori.Rows.Count - 1

            ' A group row is drawn bold, centred and in dark blue on light yellow. Its coded value
            ' is remembered so the rows that follow can be matched to it.
            If dgvEditori.Rows(i).Cells("ISGRUPPO").Value = True Then
                dgvEditori.Rows(i).CellStyle.ForeColor = Color.DarkBlue
                dgvEditori.Rows(i).CellStyle.BackColor = Color.LightYellow
                dgvEditori.Rows(i).Cells("Editore").TextAlign = iGContentAlignment.MiddleCenter

                dgvEditori.Rows(i).Cells("Editore").Style.Font = New Font("Verdana", 8.75F, FontStyle.Bold, GraphicsUnit.Point, Convert.ToByte(0))
                CodiceGruppoCorrente = dgvEditori.Rows(i).Cells("coded").Value
                IsGruppo = True
            Else

                ' A row directly after a group whose codraggruppato equals the group's code is
                ' drawn as a right-aligned member. The first row that does not match ends the
                ' group run, so members must follow their group row in the view order.
                If IsGruppo AndAlso CodiceGruppoCorrente = dgvEditori.Rows(i).Cells("codraggruppato").Value Then
                    dgvEditori.Rows(i).CellStyle.ForeColor = Color.Black
                    dgvEditori.Rows(i).CellStyle.BackColor = Color.LightBlue
                    dgvEditori.Rows(i).Cells("Editore").TextAlign = iGContentAlignment.MiddleRight
                    dgvEditori.Rows(i).Cells("Editore").Style.Font = New Font("Verdana", 7.8F, FontStyle.Bold, GraphicsUnit.Point, Convert.ToByte(0))
                Else
                    IsGruppo = False
                    dgvEditori.Rows(i).CellStyle.ForeColor = Color.Black
                    dgvEditori.Rows(i).CellStyle.BackColor = Color.White
                    dgvEditori.Rows(i).Cells("Editore").TextAlign = iGContentAlignment.MiddleLeft
                    dgvEditori.Rows(i).Cells("Editore").Style.Font = New Font("Verdana", 7.8F, FontStyle.Regular, GraphicsUnit.Point, Convert.ToByte(0))
                End If

            End If
            ' Rows are made not sortable one by one before the grid-wide sort on ID and StaySorted
            ' are set.
            dgvEditori.Rows(i).Sortable = False
        Next

        dgvEditori.Rows.AutoHeight()
        dgvEditori.SortObject.Add("ID")
        dgvEditori.StaySorted = True
    End Sub
    ''' <summary>
    ''' Fills dgvMaterie from the discipline view, reusing Label_ElencoEditori for the discipline
    ''' count. It gives every Sel cell the checkbox style and then applies the column layout.
    ''' </summary>
    Private Sub ConnettiGrigliaDiscipline()
        dgvMaterie.FillWithData(_DwDiscplineAdozionali, False)
        Label_ElencoEditori.Text = " Elenco Adozioni x Disciplina (" & dgvMaterie.Rows.Count & ")"
        For i As Integer = 0 To dgvMaterie.Rows.Count - 1
            dgvMaterie.Rows(i).Cells("Sel").Style = igC_Checked
        Next
        LayOutGrigliaDiscipline()
    End Sub
    ''' <summary>
    ''' Matches the upper-cased header text of each column. Sel, Disciplina, Tipo and Num are shown
    ''' in order 0 to 3 with fixed widths, and every other column is hidden.
    ''' </summary>
    Private Sub LayOutGrigliaDiscipline()

        For i As Integer = 0 To dgvMaterie.Cols.Count - 1
            Dim TextColonnacorrente As String = dgvMaterie.Cols(i).Text.ToString.ToUpper
            If TextColonnacorrente = "SEL" Then
                dgvMaterie.Cols(i).Text = "Sel."
                dgvMaterie.Cols(i).Visible = True
                dgvMaterie.Cols(i).Width = 48
                dgvMaterie.Cols(i).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                dgvMaterie.Cols(i).CellStyle.ReadOnly = iGBool.True
                dgvMaterie.Cols(i).Order = 0
            ElseIf TextColonnacorrente = "DISCIPLINA" Then
                dgvMaterie.Cols(i).Text = "Disciplina"
                dgvMaterie.Cols(i).Visible = True
                dgvMaterie.Cols(i).Width = 170
                dgvMaterie.Cols(i).CellStyle.TextAlign = iGContentAlignment.MiddleLeft
                dgvMaterie.Cols(i).CellStyle.TextFormatFlags = iGStringFormatFlags.WordWrap

                dgvMaterie.Cols(i).CellStyle.ReadOnly = iGBool.False
                dgvMaterie.Cols(i).Order = 1
            ElseIf TextColonnacorrente = "TIPO" Then
                dgvMaterie.Cols(i).Text = "Tipo Sc."
                dgvMaterie.Cols(i).Visible = True
                dgvMaterie.Cols(i).Width = 75
                dgvMaterie.Cols(i).CellStyle.TextAlign = iGContentAlignment.MiddleCenter

                dgvMaterie.Cols(i).CellStyle.ReadOnly = iGBool.False
                dgvMaterie.Cols(i).Order = 2
            ElseIf TextColonnacorrente = "NUM" Then
                dgvMaterie.Cols(i).Text = "Num."
                dgvMaterie.Cols(i).Visible = True
                dgvMaterie.Cols(i).Width = 70
                dgvMaterie.Cols(i).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                ' Shows Num with thousands grouping and no decimals, so 12345 appears as 12,345
                ' with the current culture's separator.
                dgvMaterie.Cols(i).CellStyle.FormatString = "{0: #,##0}"
                dgvMaterie.Cols(i).CellStyle.ForeColor = Color.Navy
                dgvMaterie.Cols(i).CellStyle.ReadOnly = iGBool.False
                dgvMaterie.Cols(i).Order = 3
            Else
                dgvMaterie.Cols(i).Visible = False
            End If

        Next
        dgvMaterie.Rows.AutoHeight()
    End Sub
    ''' <summary>
    ''' Opens the wait form only if it is not already shown, clears the totals grid, and writes the
    ''' header rows through InserisciIntestazioneHeader, which is given -1 as its starting index.
    ''' </summary>
    Private Sub PopolaRisultatiStatistici()

        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
            WaitForm.SetCaption("Caricamento")
            WaitForm.SetDescription("Caricamento Risultati Statistici in Corso ...")
        End If
        IGridTotali.Rows.Clear()
        Dim IndiceSumRows As Integer = -1
        '2
        InserisciIntestazioneHeader(IndiceSumRows)

        Dim I As Integer
        LabelEditoriSelezionati.Text = ""
        LabelProvinceSelezionate.Text = ""
        If dgvEditori.Visible Then

            ' Lists only entries that are not groups, each followed by " - ", and only while the
            ' editor grid is visible.
            For I = 0 To _ArrayIndiciEditori.Count - 1
                If Not _ArrayIndiciEditori(I).isgruppo Then LabelEditoriSelezionati.Text &= _ArrayIndiciEditori(I).EDITORE.ToString.Trim & " - "
            Next
        End If
        For I = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(I).Cells("SEL").Value = True Then LabelProvinceSelezionate.Text &= IGridProvince.Rows(I).Cells("NomeProvincia").Value & " - "
        Next

        ' An empty label, after trimming, gets a placeholder so the user can see that nothing was
        ' selected.
        If LabelEditoriSelezionati.Text.Trim.Length = 0 Then LabelEditoriSelezionati.Text = " Nessun editore Selezionato"
        If LabelProvinceSelezionate.Text.Trim.Length = 0 Then LabelProvinceSelezionate.Text = " Nessuna provincia Selezionata"
    End Sub
    ''' <summary>
    ''' Counterpart for disciplines. It fills the labels with the selected subjects and provinces,
    ''' resets ARRAYNOMIPROVINCE to a single element, reloads the discipline grid and closes the
    ''' wait form if it is open.
    ''' </summary>
    Private Sub PopolaRisultatiStatisticiMaterie()

        GetWhereidProvincia()

        If Not WaitManager.IsSplashFormVisible Then

            WaitManager.ShowWaitForm()
            WaitForm.SetCaption("Caricamento")
            WaitForm.SetDescription("Caricamento Dati Statistici Materia in Corso ...")
        End If

        IGridTotali.Rows.Clear()

        '2
        LabelEditoriSelezionati.Text = ""
        LabelProvinceSelezionate.Text = ""
        ReDim ARRAYNOMIPROVINCE(0)

        For I As Integer = 0 To _ArrayIndiciMaterie.Count - 1
            LabelEditoriSelezionati.Text &= _ArrayIndiciMaterie(I).Materia.ToString.Trim & " - "
        Next
        For I As Integer = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(I).Cells("SEL").Value = True Then LabelProvinceSelezionate.Text &= IGridProvince.Rows(I).Cells("NomeProvincia").Value & " - "
        Next

        If LabelEditoriSelezionati.Text.Trim.Length = 0 Then LabelEditoriSelezionati.Text = " Nessuna Disciplina Selezionata"
        If LabelProvinceSelezionate.Text.Trim.Length = 0 Then LabelProvinceSelezionate.Text = " Nessuna provincia Selezionata"

        ConnettiDiscipline()


        ' The wait form is closed only after ConnettiDiscipline has finished the reload.
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Turns off system drawing of the header and uses 1-pixel header grid lines. It sets up three
    ''' header styles that differ only in back colour (green, blue, yellow); all three are centred
    ''' bold red Tahoma.
    ''' </summary>
    Private Sub SettaDisegnoGrigliaTotali()
        IGridTotali.Header.DrawSystem = False
        IGridTotali.Header.VGridLinesStyle.Width = 1

        IGridTotali.Header.HGridLinesStyle.Width = 1
        With AnnoCorrenteHederStyle
            .TextAlign = iGContentAlignment.MiddleCenter
            .BackColor = Color.LightGreen
            .ForeColor = Color.Red
            .Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        End With
        With AnnoMenoUNOHederStyle
            .TextAlign = iGContentAlignment.MiddleCenter
            .BackColor = Color.LightBlue
            .ForeColor = Color.Red
            .Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        End With
        With AnnoMenoDUEHederStyle
            .TextAlign = iGContentAlignment.MiddleCenter
            .BackColor = Color.LightYellow
            .ForeColor = Color.Red
            .Font = New Font("Tahoma", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        End With
    End Sub


    ''' <summary>
    ''' Returns the clause text without WHERE. An empty or blank result means no extra condition.
    ''' Nothing means the zone code lookup failed.
    ''' </summary>
    Private Function GetFiltroAggiuntivo() As String
        Dim StringaFiltro = ""
        Dim StringaSole = ""

        Dim StringaProv = ""
        For I = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(I).Cells("SEL").Value = True Then
                StringaProv &= IGridProvince.Rows(I).Cells("NomeProvincia").Value & ","
            End If
        Next
        If StringaProv.Trim.Length > 0 Then StringaProv = StringaProv.Trim.Substring(0, StringaProv.Trim.Length - 1)

        ' A single space counts as empty after Trim, so "all" adds no condition of its own.
        If CK_TA_TUTTI.Checked Then
            StringaFiltro = " "
        End If
        ' The start-of-cycle options assign StringaFiltro rather than append to it, so any text
        ' built before this point is replaced.
        If CK_TA_INIZIOCICLO.Checked Then
            If CK_TA_INIZIOCICLO_SOLO_NAD.Checked Then ' 6626
                If StringaFiltro.Trim.Length > 0 Then StringaFiltro &= " AND "
                StringaFiltro = " (inizioCiclo = 1 AND NuovaAdozione='S')"
            Else
                If StringaFiltro.Trim.Length > 0 Then StringaFiltro &= " AND "
                StringaFiltro = " inizioCiclo = 1 "
            End If

        End If
        If CK_TA_NONINPOSSESSO.Checked Then StringaFiltro &= " DaAcquistare='S'"
        If CK_TA_NUOVAADOZIONE.Checked Then StringaFiltro &= " NuovaAdozione='S'"

        ' With the exclude box checked, only rows with Privata=0 pass. Otherwise only rows with a
        ' nonzero Privata pass.
        If ck_PA_Paritarie.Checked Then
            If StringaFiltro.Trim.Length > 0 Then StringaFiltro &= " AND "
            If Ck_Escludi_Tutti_Paritarie.Checked Then
                StringaFiltro &= " Privata=0"
            Else
                StringaFiltro &= " not Privata=0"
            End If

        End If
        ' Treats a NULL consigliato as an empty string, so excluding keeps rows with no value and
        ' including keeps rows with a non-empty value.
        If ck_PA_Consigliati.Checked Then
            If StringaFiltro.Trim.Length > 0 Then StringaFiltro &= " AND "

            If Ck_Escludi_Tutti_Consigliati.Checked Then
                StringaFiltro &= " len(isnull(consigliato,''))=0"
            Else
                StringaFiltro &= " len(isnull(consigliato,''))>0"
            End If

        End If
        ' The Narrative box alone enters this block but adds no discipline, so no condition is
        ' produced.
        If ck_PA_Motorie.Checked OrElse ck_PA_Narrative.Checked OrElse ck_PA_Religione.Checked Then

            Dim ExtraFilter As String = ""

            If ck_PA_Motorie.Checked Then
                'se solo agenti minori: 
                '   libri --> tutto tranne sc. motorie.
                'se solo EE, devo prendere anche le sc motorie anche se esplicitamente spuntate....altrimenti non avrei dati 
                ExtraFilter &= "'SCIENZE MOTORIE E SPORTIVE',"
            End If
            If ck_PA_Religione.Checked Then ExtraFilter &= "'RELIGIONE','RELIGIONE CATTOLICA',"

            If ExtraFilter.Trim.Length > 0 Then
                If ExtraFilter.EndsWith(",") Then
                    ' Drops the trailing comma. With Motorie and Religione both checked, the
                    ' clause becomes " Disciplina not in ('SCIENZE MOTORIE E
                    ' SPORTIVE','RELIGIONE','RELIGIONE CATTOLICA')".
                    ExtraFilter = ExtraFilter.Substring(0, ExtraFilter.Trim.Length - 1)
                End If
            End If

            If ExtraFilter.Trim.Length > 0 Then
                If StringaFiltro.Trim.Length > 0 Then StringaFiltro &= " AND "
                StringaFiltro &= " Disciplina not in (" & ExtraFilter & ")"
            End If
            If ExtraFilter.Trim.Length > 0 Then ExtraFilter &= " AND "
        End If

        If ck_PA_Dizionari.Checked Then
            If StringaFiltro.Trim.Length > 0 Then StringaFiltro &= " AND "

            If ck_PA_Dizionari.Checked Then StringaFiltro &= "  not  Disciplina like   '%DIZIONARI%'"
        End If

        Dim StringaScuola As String = ""

        ' A typed school code is quoted and its inner quotes are doubled, so AB'1 becomes 'AB''1'.
        If txtCodScuola.Text.Trim.Length > 0 Then
            'non mai non mancare la querta "  '"
            StringaScuola = "'" & txtCodScuola.Text.Trim.Replace("'", "''") & "'"

        End If

        Dim StringaScuolaZonario = ""
        Dim StringaScuolaZonarioCodMeccanografico As String = ""

        '       <-- SCELTA PER CODICE ZONARIO EDITORE
        If _IdSubAgenteSelezionato > 0 Then
            If StringaScuola.Trim.Length = 0 Then
                ZONARIO.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
                InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
                InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & _IdSubAgenteSelezionato

                ' When the sub-agent has no zone rows, only the wait form is closed; the method
                ' carries on and builds no school list from the zones.
                If InfoDataTable.DATI.Zonario._DwZonario.Count = 0 Then
                    If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                End If

                ' With agent management on, zone codes come from the database query and school
                ' codes from the zone view into separate lists. Otherwise the zone view's school
                ' codes go straight into StringaScuola.
                If InfoAzienda._DatiAziendali.GestioneAgenti = 1 Then
                    Dim ObklAgenti As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti

                    Errori._GenericError = ""
                    'Modificata il 22/11/2019 passo sempre il ID del No editore, 
                    'la funzion si fa carico di recuperare il corrispondente id tenendo conto del codice agente che ho selezionato sopra
                    Dim DT As DataTable = ObklAgenti._GetCodiciMeccanograficiCOncatCodEd(_IdSubAgenteSelezionato, Errori._GenericError)
                    ' On an error text or a missing table, the method closes the wait form, shows
                    ' the message and returns Nothing, which callers must tell apart from an empty
                    ' string.
                    If Errori._GenericError.Trim.Length > 0 OrElse DT Is Nothing Then
                        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                        MessageBox.Show(Errori._GenericError, "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return Nothing
                    End If

                    For C As Integer = 0 To DT.Rows.Count - 1
                        StringaScuolaZonarioCodMeccanografico &= "'" & DT.Rows(C)("codiceZonario") & "',"
                    Next
                    ' Removes the trailing comma: codes A1 and B2 give 'A1','B2', before the cut
                    ' and 'A1','B2' after it.
                    If StringaScuolaZonarioCodMeccanografico.Length > 0 Then StringaScuolaZonarioCodMeccanografico = StringaScuolaZonarioCodMeccanografico.Substring(0, StringaScuolaZonarioCodMeccanografico.Trim.Length - 1)
                    For I As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                        StringaScuolaZonario &= "'" & InfoDataTable.DATI.Zonario._DwZonario(I)("CODmeccanografico").ToString & "',"
                    Next
                    If StringaScuolaZonario.Length > 0 Then StringaScuolaZonario = StringaScuolaZonario.Substring(0, StringaScuolaZonario.Trim.Length - 1)
                Else
                    For I As Integer = 0 To InfoDataTable.DATI.Zonario._DwZonario.Count - 1
                        StringaScuola &= "'" & InfoDataTable.DATI.Zonario._DwZonario(I)("CODmeccanografico").ToString & "',"
                    Next
                    If StringaScuola.Length > 0 Then StringaScuola = StringaScuola.Substring(0, StringaScuola.Trim.Length - 1)
                End If

            End If
        End If
        If StringaScuola.Trim.Length > 0 Then
            'non mai non mancare la querta "  '"
            If StringaFiltro.Trim.Length > 0 Then StringaFiltro &= " AND "
            If StringaSole.Trim.Length > 0 Then StringaSole &= " AND "

            ' The column is qualified with the GALTADEX_CNF_STATISTICHE_ADOZIONALI table name.
            ' Either the typed code or the zone school list fills this IN list.
            StringaFiltro &= " GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola in (" & StringaScuola & ")"
            StringaSole = StringaFiltro
        End If
        If StringaScuolaZonarioCodMeccanografico.Trim.Length > 0 Then
            'non mai non mancare la querta "  '"
            If StringaSole.Trim.Length > 0 Then StringaFiltro &= " AND "
            StringaSole &= " codscuola in (" & StringaScuolaZonarioCodMeccanografico & ")"
        End If
        ' With agent management on, the zone view's school codes become their own IN condition on
        ' the same column.
        If StringaScuolaZonario.Trim.Length > 0 Then
            If StringaFiltro.Trim.Length > 0 Then StringaFiltro &= " AND "
            StringaFiltro &= " GALTADEX_CNF_STATISTICHE_ADOZIONALI.codscuola in (" & StringaScuolaZonario & ")"
        End If

        Return StringaFiltro
    End Function


End Class
