' Handles the province and publisher selections behind the adoption statistics form, turning grid
' checkboxes into filter strings, DataView filters and the _ArrayIndiciEditori list that the
' statistics code reads. Bulk check and uncheck routines raise the shared _inLoading flag while
' they rewrite cells, because ApplicaCheckProvincia exits at once while it is set. They lower it
' again before running a single refresh. Province changes flow through GetWhereidProvincia into
' the province view, then into the publisher view and, when asked, into PopolaRisultatiStatistici.
' Clearing either selection empties the totals grid and statistics table, redraws the three year
' sections with no data and shows a red placeholder label.
Option Compare Text

Imports System.Linq
Imports CALRIRIA.BACKUP
Imports System.Data.SqlClient

Imports CALRIRIA.DATABASE.DBAziende
Imports CALRIRIA.CONTROLLORIPOPUPMESSAGE

Imports CALRIRIA.UTILITY.Colori
Imports CALRIRIA.UTILITY.Utility
Imports CALRIRIA.GRIGLIA.GRIGLIAFUNZIONI


Imports CALRIRIA.STRUTTURE.Statistiche
Imports DevComponents.DotNetBar
Imports EvteRio.Windows.iGridLib

Imports CALRIRIA.Stampe.STAMPE_PAROLE_CHIAVI
Imports ExcelLibrary2003
Imports System.Web.UI.WebControls
Imports CALRIRIA.STRUTTURE.Generale
Imports CALRIRIA.STRUTTURE
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Parameters
Imports DevExpress.XtraEditors.Controls
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.Stampe

Imports System.Drawing.Printing
Imports DevExpress.Pdf
Imports CALRIRIA.CARICAMENTODATI.RICERCA
Imports DevExpress.XtraEditors

Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Variabili"



#End Region

#Region "PROVINCIA"
    ''' <summary>
    ''' Builds two comma-separated lists from the checked rows of IGridProvince: ids, and sigle
    ''' wrapped in single quotes. It then narrows _DwProvinceCompletoSwap to those ids. For example,
    ''' if rows with id 3 (sigla X) and id 7 (sigla Y) are checked, the results are "3,7" and
    ''' "'X','Y'", and the RowFilter becomes "idProvincia in (3,7)". With nothing checked, both
    ''' strings stay empty and the RowFilter is left as the caller set it.
    ''' </summary>
    Private Sub GetWhereidProvincia()

        Dim i, Cont As Integer
        Dim ArrayProvinceSel() As Integer

        ' Reset first so ids from an earlier call are not carried into this one.
        WhereIdProvinceSelezionate = ""
        WhereSiglaProvinceSelezionate = ""
        Cont = 0
        For i = 0 To IGridProvince.Rows.Count - 1

            If (IGridProvince.Rows(i).Cells.Item("SEL").Value = True) Then

                Cont += 1
                ReDim Preserve ArrayProvinceSel(Cont - 1)
                ArrayProvinceSel(Cont - 1) = IGridProvince.Rows(i).Cells.Item("idProvincia").Value

                ' Every value is followed by a comma, so the finished string always ends with one
                ' extra comma that is removed below.
                WhereIdProvinceSelezionate &= (IGridProvince.Rows(i).Cells.Item("idProvincia").Value & ",")
                WhereSiglaProvinceSelezionate &= ("'" & IGridProvince.Rows(i).Cells.Item("Provincia").Value & "',")

            End If

        Next

        ' Only runs when at least one row was checked, so Substring never gets a negative length;
        ' "3,7," becomes "3,7" and "'X','Y'," becomes "'X','Y'".
        If WhereIdProvinceSelezionate.Trim.Length > 0 Then
            WhereIdProvinceSelezionate = WhereIdProvinceSelezionate.Trim.Substring(0, WhereIdProvinceSelezionate.Trim.Length - 1)
            WhereSiglaProvinceSelezionate = WhereSiglaProvinceSelezionate.Trim.Substring(0, WhereSiglaProvinceSelezionate.Trim.Length - 1)
            ' ApplicaCheckProvincia reads the CodEd column from this filtered view, so the filter
            ' must be in place before that loop runs.
            _DwProvinceCompletoSwap.RowFilter = "idProvincia in (" & WhereIdProvinceSelezionate & ")"

        End If

    End Sub
    ''' <summary>
    ''' Recomputes everything that depends on the province selection. It clears the province view
    ''' filter and, for the five grid modes listed below, rebuilds the province lists. If no
    ''' province is checked, it falls back to DeselezionaTutteLeProvince. Otherwise it builds the
    ''' publisher filter, recreates _DwEditoriAdozionali and applies the publisher filters.
    ''' ChiamaRisultatiStatistici lets a caller skip the final statistics refresh. The
    ''' per-discipline mode only recomputes the subject statistics.
    ''' </summary>
    Private Sub ApplicaCheckProvincia(ByVal ChiamaRisultatiStatistici As Boolean)

        ' Bulk routines set this flag while they rewrite many checkboxes, so any call made in the
        ' meantime does nothing.
        If _inLoading = True Then Exit Sub

        ' Starting from an empty filter means GetWhereidProvincia narrows the full view. If
        ' nothing is checked, the view stays unfiltered.
        _DwProvinceCompletoSwap.RowFilter = ""

        ' Option Compare Text makes these string cases match regardless of letter case.
        Select Case _GruppoCaricamentoGriglia

            Case "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA", "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE", "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWAGENZIA", "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE", "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW"

                Call GetWhereidProvincia()

                ' An empty list means no province row is checked, so there is nothing to filter
                ' on.
                If WhereIdProvinceSelezionate.Trim.Length = 0 Then
                    Call DeselezionaTutteLeProvince()

                    ' DeselezionaTutteLeProvince opens the wait form when it is hidden and does
                    ' not close it, so it is closed here before leaving.
                    If WaitManager.IsSplashFormVisible = True Then
                        WaitManager.CloseWaitForm()
                    End If

                    Exit Sub
                End If


                ' An empty RowFilter on the DataView built below shows every publisher row. Modes
                ' other than MOD_MANDATI keep it that way.
                _FiltriEditoriAdozionali = ""

                Select Case _GruppoTipoStampaMANDATI_CONCORRENZA

                    ' In this mode the publisher list is restricted to the CodEd values found in
                    ' the province rows kept by the filter above.
                    Case "MOD_MANDATI"
                        If _DwProvinceCompletoSwap.Count > 0 Then

                            _FiltriEditoriAdozionali = " CODED in ("

                            For i As Integer = 0 To _DwProvinceCompletoSwap.Count - 1
                                ' Replacing "(" with "," gives the first code a leading comma too,
                                ' so every code is matched between commas. After " CODED in (12,"
                                ' a second 12 finds ",12," and is skipped, and 1 does not falsely
                                ' match inside 12.
                                If _FiltriEditoriAdozionali.Replace("(", ",").Contains("," & _DwProvinceCompletoSwap.Item(i).Item("CodEd") & ",") = False Then
                                    _FiltriEditoriAdozionali += _DwProvinceCompletoSwap.Item(i).Item("CodEd") & ","
                                End If
                            Next


                            ' Drops the trailing comma and closes the list, for example " CODED in
                            ' (12,15)". The view has at least one row here, so at least one code
                            ' was added.
                            _FiltriEditoriAdozionali = _FiltriEditoriAdozionali.Substring(0, _FiltriEditoriAdozionali.Length - 1) & ")"

                        End If

                    Case Else


                End Select


                ' A new view is built on every call, holding current rows sorted by GRUPPO.
                ' ApplicaFiltriEditori then works on this fresh view.
                _DwEditoriAdozionali = New DataView(_DtEditoriAdozionali, _FiltriEditoriAdozionali, "GRUPPO", DataViewRowState.CurrentRows)
                Call ApplicaFiltriEditori()


                If ChiamaRisultatiStatistici = True Then
                    Call PopolaRisultatiStatistici()
                End If

            ' This mode does not read the province lists here. It only recomputes the subject
            ' statistics.
            Case "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"

                Call PopolaRisultatiStatisticiMaterie()
            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Checks every province row, then runs ApplicaCheckProvincia once rather than once per row. It
    ''' does nothing on an empty grid. The wait form is opened only when not already visible, so
    ''' nested calls do not open a second one.
    ''' </summary>
    Private Sub SelezionaTutteLeProvince(ByVal ChiamaRisultatiStatistici As Boolean)

        If IGridProvince.Rows.Count = 0 Then Exit Sub

        _inLoading = True

        If WaitManager.IsSplashFormVisible = False Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription("Seleziono Tutte Le Province")

        For i As Integer = 0 To IGridProvince.Rows.Count - 1
            IGridProvince.Rows(i).Cells.Item("sel").Value = True
        Next


        ' Must be lowered before the call below, because ApplicaCheckProvincia exits at its first
        ' line while _inLoading is True.
        _inLoading = False

        Call ApplicaCheckProvincia(ChiamaRisultatiStatistici)



        _inLoading = False

    End Sub
    ''' <summary>
    ''' Unchecks every province and clears the id and sigla lists, leaving the statistics display
    ''' empty. It does not call ApplicaCheckProvincia or close the wait form it may open. When
    ''' called from ApplicaCheckProvincia, the caller closes the wait form.
    ''' </summary>
    Private Sub DeselezionaTutteLeProvince()

        If IGridProvince.Rows.Count = 0 Then Exit Sub
        _inLoading = True

        If WaitManager.IsSplashFormVisible = False Then
            WaitManager.ShowWaitForm()
        End If
        WaitManager.SetWaitFormDescription("Deselziona Province")

        For i As Integer = 0 To IGridProvince.Rows.Count - 1
            IGridProvince.Rows(i).Cells.Item("sel").Value = False
        Next


        ' Clears every stored form of the province selection, so later filters see no province at
        ' all.
        _IdProvinceSelezionate = Nothing
        WhereIdProvinceSelezionate = ""
        WhereSiglaProvinceSelezionate = ""

        ' Rows are removed from both the grid and _DtStatistiche, so the redraw below works from
        ' an empty table.
        IGridTotali.Rows.Clear()
        _DtStatistiche.Rows.Clear()
        ' The same three calls run for the configured social year and for the two years before it.
        ' The first argument steps 0, 2, 4, the data-row argument steps 1, 3, 5 and the pie index
        ' steps 0, 1, 2.
        Call SettaSubInstazione(0, 0, 4, CStr(CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale), AnnoCorrenteHederStyle)
        Call AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 1, 0)
        Call CreaTortaAnno(_DtStatistiche, ArrayColonne, 0)

        Call SettaSubInstazione(2, 0, 4, CStr(CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 1), AnnoMenoUNOHederStyle)
        Call AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 3, 1)
        Call CreaTortaAnno(_DtStatistiche, ArrayColonne, 1)

        Call SettaSubInstazione(4, 0, 4, CStr(CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 2), AnnoMenoDUEHederStyle)
        Call AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 5, 2)
        Call CreaTortaAnno(_DtStatistiche, ArrayColonne, 2)

        ' The panel is emptied and given a single red label, so it shows only the "no province"
        ' message.
        FlowPanel_Province.Controls.Clear()
        Dim label_Provincia As New LabelControl
        label_Provincia.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        label_Provincia.Appearance.ForeColor = System.Drawing.Color.Red
        label_Provincia.Appearance.Options.UseFont = True
        label_Provincia.Appearance.Options.UseForeColor = True
        label_Provincia.Location = New Point(98, 33)
        label_Provincia.Name = "LabelControl_Provincia_"
        label_Provincia.Size = New System.Drawing.Size(89, 16)
        label_Provincia.TabIndex = 1
        label_Provincia.Text = " Nessuna provincia Selezionata"
        label_Provincia.Margin = New System.Windows.Forms.Padding(0, 1, 4, 1)
        FlowPanel_Province.Controls.Add(label_Provincia)

        _inLoading = False

    End Sub

#End Region

#Region "EDITORE"

    ''' <summary>
    ''' Checks every publisher row and rebuilds _ArrayIndiciEditori with one Editori entry per row,
    ''' in grid order. It then sets all three publisher flags, optionally refreshes the statistics
    ''' and shows "TUTTI" in the publisher panel. An empty grid leaves everything unchanged.
    ''' </summary>
    Private Sub SelezionaTuttiGliEditori(ByVal ChiamaRisultatiStatistici As Boolean)

        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _inLoading = True


        ' The list is replaced by a new empty one, so it ends up holding only the entries added in
        ' the loop below.
        If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then
            Dim nuovaLista As New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)
            _ArrayIndiciEditori = nuovaLista
        End If

        For i As Integer = 0 To dgvEditori.Rows.Count - 1

            dgvEditori.Rows(i).Cells.Item("sel").Value = True

            ' SS, MM and EE cells that were never set are filled with False, so the Editori
            ' constructor receives a Boolean for each flag instead of Nothing.
            If dgvEditori.Rows(i).Cells.Item("SS").Value Is Nothing Then
                dgvEditori.Rows(i).Cells.Item("SS").Value = False
            End If
            If dgvEditori.Rows(i).Cells.Item("MM").Value Is Nothing Then
                dgvEditori.Rows(i).Cells.Item("MM").Value = False
            End If
            If dgvEditori.Rows(i).Cells.Item("EE").Value Is Nothing Then
                dgvEditori.Rows(i).Cells.Item("EE").Value = False
            End If

            Dim EditoreSele As New CALRIRIA.STRUTTURE.Statistiche.Editori(dgvEditori.Rows(i).Cells.Item("coded").Value, dgvEditori.Rows(i).Cells.Item("EDITORE").Value, dgvEditori.Rows(i).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(i).Cells.Item("Gruppo").Value, dgvEditori.Rows(i).Cells.Item("Sigla").Value.ToString, dgvEditori.Rows(i).Cells.Item("isgruppo").Value, dgvEditori.Rows(i).Cells.Item("SS").Value, dgvEditori.Rows(i).Cells.Item("MM").Value, dgvEditori.Rows(i).Cells.Item("EE").Value)
            _ArrayIndiciEditori.Add(EditoreSele)


        Next
        ' Runs only after the list is complete, since it works from the publishers gathered above.
        Call ControllaCodiciEditoriSelezionati()

        ' All three flags are raised together, matching a selection where every publisher row is
        ' checked.
        _FlagSelEE = True
        _FlagSelMM = True
        _FlagSelSU = True
        If ChiamaRisultatiStatistici = True Then
            Call PopolaRisultatiStatistici()
        End If

        FlowPanel_EDitori.Controls.Clear()
        Dim label_Editori As New LabelControl
        label_Editori.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        label_Editori.Appearance.ForeColor = System.Drawing.Color.Navy
        label_Editori.Appearance.Options.UseFont = True
        label_Editori.Appearance.Options.UseForeColor = True
        label_Editori.Location = New Point(98, 33)
        label_Editori.Name = "LabelControl_Editori"
        label_Editori.Size = New System.Drawing.Size(89, 16)
        label_Editori.TabIndex = 1
        label_Editori.Text = "TUTTI"
        label_Editori.Margin = New System.Windows.Forms.Padding(0, 1, 4, 1)
        FlowPanel_EDitori.Controls.Add(label_Editori)


        _inLoading = False

    End Sub
    ''' <summary>
    ''' Unchecks every publisher and empties both _ArrayIndiciEditori and _CodiciEditoriSelezionati.
    ''' It then resets the totals and the three year sections exactly as the province deselection
    ''' does. PopolaRisultatiStatistici is not called, so the display stays empty until a new
    ''' selection is made.
    ''' </summary>
    Private Sub DeselezionaTuttiGliEditori()

        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _inLoading = True

        If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then
            Dim nuovaLista As New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)
            _ArrayIndiciEditori = nuovaLista
        End If

        _CodiciEditoriSelezionati = ""

        For i As Integer = 0 To dgvEditori.Rows.Count - 1
            dgvEditori.Rows(i).Cells.Item("sel").Value = False
        Next


        ' The same empty three-year redraw as DeselezionaTutteLeProvince, driven by the cleared
        ' _DtStatistiche.
        IGridTotali.Rows.Clear()
        _DtStatistiche.Rows.Clear()
        Call SettaSubInstazione(0, 0, 4, CStr(CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale), AnnoCorrenteHederStyle)
        Call AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 1, 0)
        Call CreaTortaAnno(_DtStatistiche, ArrayColonne, 0)

        Call SettaSubInstazione(2, 0, 4, CStr(CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 1), AnnoMenoUNOHederStyle)
        Call AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 3, 1)
        Call CreaTortaAnno(_DtStatistiche, ArrayColonne, 1)

        Call SettaSubInstazione(4, 0, 4, CStr(CALRIRIA.STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 2), AnnoMenoDUEHederStyle)
        Call AggiungiRigaDatiAnno(_DtStatistiche, ArrayColonne, 5, 2)
        Call CreaTortaAnno(_DtStatistiche, ArrayColonne, 2)

        ' The red label replaces any list of chosen publishers shown before.
        FlowPanel_EDitori.Controls.Clear()
        Dim label_Editori As New LabelControl
        label_Editori.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        label_Editori.Appearance.ForeColor = System.Drawing.Color.Red
        label_Editori.Appearance.Options.UseFont = True
        label_Editori.Appearance.Options.UseForeColor = True
        label_Editori.Location = New Point(98, 33)
        label_Editori.Name = "LabelControl_Editori"
        label_Editori.Size = New System.Drawing.Size(89, 16)
        label_Editori.TabIndex = 1
        label_Editori.Text = "Nessun Editore Selezionato"
        label_Editori.Margin = New System.Windows.Forms.Padding(0, 1, 4, 1)
        FlowPanel_EDitori.Controls.Add(label_Editori)


        _inLoading = False

    End Sub
    ''' <summary>
    ''' Sets the EE flag to True on every row whose EE cell is not painted Silver; Silver cells keep
    ''' their value. _ArrayIndiciEditori is rebuilt only from rows that are checked in sel and have
    ''' a non-Silver EE cell. Checked rows with a Silver EE cell are not added. Statistics are
    ''' always refreshed.
    ''' </summary>
    Private Sub SelezionaTutteEE()

        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _inLoading = True


        If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then
            Dim nuovaLista As New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)
            _ArrayIndiciEditori = nuovaLista
        End If


        For i As Integer = 0 To dgvEditori.Rows.Count - 1
            ' The Silver back colour is the test that decides whether a row's EE flag may be
            ' changed at all.
            If dgvEditori.Rows(i).Cells.Item("EE").BackColor <> Color.Silver Then
                dgvEditori.Rows(i).Cells.Item("EE").Value = True
                ' Only rows checked in the sel column go into the list, and each entry takes the
                ' EE value set just above.
                If dgvEditori.Rows(i).Cells.Item("sel").Value = True Then
                    Dim EditoreSele As New CALRIRIA.STRUTTURE.Statistiche.Editori(dgvEditori.Rows(i).Cells.Item("coded").Value, dgvEditori.Rows(i).Cells.Item("EDITORE").Value.ToString, dgvEditori.Rows(i).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(i).Cells.Item("Gruppo").Value.ToString, dgvEditori.Rows(i).Cells.Item("Sigla").Value.ToString, dgvEditori.Rows(i).Cells.Item("isgruppo").Value, dgvEditori.Rows(i).Cells.Item("SS").Value, dgvEditori.Rows(i).Cells.Item("MM").Value, dgvEditori.Rows(i).Cells.Item("EE").Value)
                    _ArrayIndiciEditori.Add(EditoreSele)
                End If

            End If
        Next
        ' The list must be fully rebuilt before codes are checked and statistics recomputed from
        ' it.
        Call ControllaCodiciEditoriSelezionati()
        Call PopolaRisultatiStatistici()


        _inLoading = False

    End Sub
    ''' <summary>
    ''' Same rebuild as SelezionaTutteEE, but every non-Silver EE cell is set to False. The entries
    ''' added for checked rows therefore carry EE = False.
    ''' </summary>
    Private Sub DeSelezionaTutteEE()

        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _inLoading = True

        If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then
            Dim nuovaLista As New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)
            _ArrayIndiciEditori = nuovaLista
        End If


        For i As Integer = 0 To dgvEditori.Rows.Count - 1
            If dgvEditori.Rows(i).Cells.Item("EE").BackColor <> Color.Silver Then
                dgvEditori.Rows(i).Cells.Item("EE").Value = False

                If dgvEditori.Rows(i).Cells.Item("sel").Value = True Then
                    Dim EditoreSele As New CALRIRIA.STRUTTURE.Statistiche.Editori(dgvEditori.Rows(i).Cells.Item("coded").Value, dgvEditori.Rows(i).Cells.Item("EDITORE").Value.ToString, dgvEditori.Rows(i).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(i).Cells.Item("Gruppo").Value.ToString, dgvEditori.Rows(i).Cells.Item("Sigla").Value.ToString, dgvEditori.Rows(i).Cells.Item("isgruppo").Value, dgvEditori.Rows(i).Cells.Item("SS").Value, dgvEditori.Rows(i).Cells.Item("MM").Value, dgvEditori.Rows(i).Cells.Item("EE").Value)
                    _ArrayIndiciEditori.Add(EditoreSele)
                End If

            End If
        Next
        Call ControllaCodiciEditoriSelezionati()
        Call PopolaRisultatiStatistici()
        _inLoading = False

    End Sub

    ''' <summary>
    ''' Same pattern as SelezionaTutteEE, applied to the MM column. It also rewrites the publisher
    ''' panel with the navy "TUTTI" label after the statistics refresh.
    ''' </summary>
    Private Sub SelezionaTuttiMM()

        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _inLoading = True


        If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then
            Dim nuovaLista As New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)
            _ArrayIndiciEditori = nuovaLista
        End If

        For i As Integer = 0 To dgvEditori.Rows.Count - 1
            ' Rows whose MM cell is Silver keep their MM value and are left out of the rebuilt
            ' list.
            If dgvEditori.Rows(i).Cells.Item("MM").BackColor <> Color.Silver Then
                dgvEditori.Rows(i).Cells.Item("MM").Value = True

                If dgvEditori.Rows(i).Cells.Item("sel").Value = True Then
                    Dim EditoreSele As New CALRIRIA.STRUTTURE.Statistiche.Editori(dgvEditori.Rows(i).Cells.Item("coded").Value, dgvEditori.Rows(i).Cells.Item("EDITORE").Value.ToString, dgvEditori.Rows(i).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(i).Cells.Item("Gruppo").Value.ToString, dgvEditori.Rows(i).Cells.Item("Sigla").Value.ToString, dgvEditori.Rows(i).Cells.Item("isgruppo").Value, dgvEditori.Rows(i).Cells.Item("SS").Value, dgvEditori.Rows(i).Cells.Item("MM").Value, dgvEditori.Rows(i).Cells.Item("EE").Value)
                    _ArrayIndiciEditori.Add(EditoreSele)
                End If

            End If
        Next
        Call ControllaCodiciEditoriSelezionati()
        Call PopolaRisultatiStatistici()


        ' The label shows "TUTTI" even when only some rows are checked in sel, since the MM flag
        ' changes without touching sel.
        FlowPanel_EDitori.Controls.Clear()
        Dim label_Editori As New LabelControl
        label_Editori.Appearance.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Bold)
        label_Editori.Appearance.ForeColor = System.Drawing.Color.Navy
        label_Editori.Appearance.Options.UseFont = True
        label_Editori.Appearance.Options.UseForeColor = True
        label_Editori.Location = New Point(98, 33)
        label_Editori.Name = "LabelControl_Editori"
        label_Editori.Size = New System.Drawing.Size(89, 16)
        label_Editori.TabIndex = 1
        label_Editori.Margin = New System.Windows.Forms.Padding(0, 1, 4, 1)

        label_Editori.Text = "TUTTI"
        FlowPanel_EDitori.Controls.Add(label_Editori)


        _inLoading = False

    End Sub
    ''' <summary>
    ''' Sets MM to False on every non-Silver MM cell. It rebuilds the list from checked rows and
    ''' refreshes the statistics, leaving the publisher panel label unchanged.
    ''' </summary>
    Private Sub DeSelezionaTuttiMM()

        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _inLoading = True

        If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then
            Dim nuovaLista As New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)
            _ArrayIndiciEditori = nuovaLista
        End If


        For i As Integer = 0 To dgvEditori.Rows.Count - 1
            If dgvEditori.Rows(i).Cells.Item("MM").BackColor <> Color.Silver Then
                dgvEditori.Rows(i).Cells.Item("MM").Value = False

                If dgvEditori.Rows(i).Cells.Item("sel").Value = True Then
                    Dim EditoreSele As New CALRIRIA.STRUTTURE.Statistiche.Editori(dgvEditori.Rows(i).Cells.Item("coded").Value, dgvEditori.Rows(i).Cells.Item("EDITORE").Value.ToString, dgvEditori.Rows(i).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(i).Cells.Item("Gruppo").Value.ToString, dgvEditori.Rows(i).Cells.Item("Sigla").Value.ToString, dgvEditori.Rows(i).Cells.Item("isgruppo").Value, dgvEditori.Rows(i).Cells.Item("SS").Value, dgvEditori.Rows(i).Cells.Item("MM").Value, dgvEditori.Rows(i).Cells.Item("EE").Value)
                    _ArrayIndiciEditori.Add(EditoreSele)
                End If

            End If
        Next
        Call ControllaCodiciEditoriSelezionati()
        Call PopolaRisultatiStatistici()
        _inLoading = False

    End Sub


    ''' <summary>
    ''' Same pattern for the SS column: non-Silver SS cells become True, checked rows are re-added
    ''' with their current flags, and statistics are refreshed.
    ''' </summary>
    Private Sub SelezionaTuttiSU()

        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _inLoading = True

        If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then
            Dim nuovaLista As New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)
            _ArrayIndiciEditori = nuovaLista
        End If

        For i As Integer = 0 To dgvEditori.Rows.Count - 1
            If dgvEditori.Rows(i).Cells.Item("SS").BackColor <> Color.Silver Then
                dgvEditori.Rows(i).Cells.Item("SS").Value = True
                If dgvEditori.Rows(i).Cells.Item("sel").Value = True Then
                    Dim EditoreSele As New CALRIRIA.STRUTTURE.Statistiche.Editori(dgvEditori.Rows(i).Cells.Item("coded").Value, dgvEditori.Rows(i).Cells.Item("EDITORE").Value.ToString, dgvEditori.Rows(i).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(i).Cells.Item("Gruppo").Value.ToString, dgvEditori.Rows(i).Cells.Item("Sigla").Value.ToString, dgvEditori.Rows(i).Cells.Item("isgruppo").Value, dgvEditori.Rows(i).Cells.Item("SS").Value, dgvEditori.Rows(i).Cells.Item("MM").Value, dgvEditori.Rows(i).Cells.Item("EE").Value)
                    _ArrayIndiciEditori.Add(EditoreSele)
                End If

            End If
        Next
        Call ControllaCodiciEditoriSelezionati()
        Call PopolaRisultatiStatistici()
        _inLoading = False

    End Sub
    ''' <summary>
    ''' Sets SS to False on every non-Silver SS cell. It then rebuilds _ArrayIndiciEditori from
    ''' checked rows and refreshes the statistics.
    ''' </summary>
    Private Sub DeSelezionaTuttiSU()

        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _inLoading = True

        If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then
            Dim nuovaLista As New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)
            _ArrayIndiciEditori = nuovaLista
        End If


        For i As Integer = 0 To dgvEditori.Rows.Count - 1
            ' Silver marks an SS cell that these bulk routines never change; such rows are skipped
            ' entirely.
            If dgvEditori.Rows(i).Cells.Item("SS").BackColor <> Color.Silver Then
                dgvEditori.Rows(i).Cells.Item("SS").Value = False
                If dgvEditori.Rows(i).Cells.Item("sel").Value = True Then
                    Dim EditoreSele As New CALRIRIA.STRUTTURE.Statistiche.Editori(dgvEditori.Rows(i).Cells.Item("coded").Value, dgvEditori.Rows(i).Cells.Item("EDITORE").Value.ToString, dgvEditori.Rows(i).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(i).Cells.Item("Gruppo").Value.ToString, dgvEditori.Rows(i).Cells.Item("Sigla").Value.ToString, dgvEditori.Rows(i).Cells.Item("isgruppo").Value, dgvEditori.Rows(i).Cells.Item("SS").Value, dgvEditori.Rows(i).Cells.Item("MM").Value, dgvEditori.Rows(i).Cells.Item("EE").Value)
                    _ArrayIndiciEditori.Add(EditoreSele)
                End If

            End If
        Next
        Call ControllaCodiciEditoriSelezionati()
        Call PopolaRisultatiStatistici()
        _inLoading = False
    End Sub
#End Region

End Class
