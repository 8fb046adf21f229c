' Lets the user narrow schools by sub-agent, province, town, school type and subject, then prints
' one of three statistical reports through FrmAntePrimaStampe. The selections cascade. Loading or
' changing the sub-agent rebuilds the province grid, a province change rebuilds the towns grid,
' and a town change rebuilds the schools grid, each level re-ticking all of its rows. The shared
' _inLoading flag is raised while code writes check cells or editor values, so the grid, checkbox
' and editor handlers do not restart the cascade in the middle of a loop. The three report
' checkboxes choose whether the schools grid or the subjects grid is shown, and which print
' routine the print button runs. Option Compare Text makes the string and late-bound = comparisons
' in this file ignore case, which affects the duplicate-row and three-row tests.
Option Compare Text
Imports EvteRio.Windows
Imports EvteRio.Windows.iGridLib
Imports System.ComponentModel
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.COSTANTI.Interfacce.GrigliaTemplate
Imports CALRIRIA.COSTANTI.Interfacce.XtraGrid
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.ENTITA.TABELLE.Stampe.TrieniMedie
Imports CALRIRIA.DATABASE.INTERROGAZIONE
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views

Public Class Frm_S_tampeStatistiche_MAMM
    ''' <summary>
    ''' Raised while code changes check cells or editor values, so the AfterCommitEdit,
    ''' CheckedChanged and EditValueChanged handlers return at once. It starts True so that no
    ''' handler runs before Shown has built the grids. Most helpers set it back to False at the end,
    ''' whatever its value was on entry.
    ''' </summary>
    Private _inLoading As Boolean = True
    ''' <summary>
    ''' -1 means no sub-agent. ConnettiProvince tests for a negative value, while the schools filter
    ''' and the MAMS filter test for a value above zero. A value of 0 therefore takes the
    ''' per-sub-agent province path but adds no code or idSubAgente clause.
    ''' </summary>
    Private _IdSubAgenteSelezionato As Integer = -1
    ''' <summary>
    ''' Subjects table read from _GetRecordPriorita. ConnettiMaterie adds a Boolean SEL column to
    ''' it, and the subjects grid is filled from it.
    ''' </summary>
    Private DtMaterieConPriorita As DataTable
    ''' <summary>
    ''' Working copy of the provinces, with a SEL column and with adjacent duplicate Provincia rows
    ''' removed. _DwProvinceSwap is a view on it that carries the search-box filter and is what the
    ''' province grid shows.
    ''' </summary>
    Private _DtProvinceSwap As DataTable
    Private _DwProvinceSwap As DataView
    ''' <summary>
    ''' View on the complete provinces table. GetWhereidProvincia narrows it to the ticked
    ''' idProvincia values.
    ''' </summary>
    Private _DwProvinceCompletoSwap As DataView
    ''' <summary>
    ''' Towns table, rebuilt on every ConnettiComuni call and already filtered by the ticked
    ''' provinces and the search text.
    ''' </summary>
    Private _DtComuniSwap As DataTable
    Private _dwComuniSwap As DataView
    ''' <summary>
    ''' Schools of the ticked towns, filtered by school type and by sub-agent. _DtPresidenze is the
    ''' copy with the SEL column that feeds the schools grid.
    ''' </summary>
    Private _DwPresidenzeSwap As DataView
    Private _DtPresidenze As DataTable
    Private cMaterie As New TBL_Materie
    Private cPresidenze As New TBL_Scuole
    ''' <summary>
    ''' Layout numbers used by Panel_AltriDati_ExpandedChanged: the side panel width, and
    ''' Panel_Right's left edge with the side panel collapsed or expanded.
    ''' </summary>
    Private _xlarghezzaPanel As Integer = 520
    Private _xLocationClose As Integer = 36
    Private _xLocationOpen As Integer = 526
    Private _xlocationGridScuole As Integer = 308
    Private _yLocationGridScuole As Integer = 41
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Runs the first load under a wait form. It reads the subjects first. For a sub-agent login it
    ''' fixes the sub-agent id before the provinces are read, so only that sub-agent's provinces
    ''' load. It then builds the provinces and, through the province selection, the towns and
    ''' schools. Only after that does it add SEL to the subjects and fill the sub-agent list.
    ''' </summary>
    Private Sub Frm_S_tampeStatistiche_MAMM_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If Me.WaitManager.IsSplashFormVisible = False Then Me.WaitManager.ShowWaitForm()
        DtMaterieConPriorita = cMaterie._GetRecordPriorita(cMaterie, Errori._GenericError)
        If CALRIRIA.STRUTTURE.Utente.UtenteConnesso.isSubAgente Then
            _IdSubAgenteSelezionato = STRUTTURE.Utente.UtenteConnesso.IdLogin
        End If
        ConnettiProvince()
        ApplicaFiltriProvince()
        ' Ticking all provinces cascades through ApplicaCheckProvincia to the towns and schools.
        ' The subjects table has no SEL column yet at this point, so the subjects grid is filled
        ' by ConnettiMaterie and not here.
        SelezionaTutteLeProvince()
        _inLoading = False
        ' Must run only once: it adds the SEL column without a guard, and adding a column name
        ' that already exists throws.
        ConnettiMaterie()
        PopolaSleSubAgente()
        SLE_SubAgente.Text = ""
        ' Puts the school buttons panel on the same spot as the subjects panel;
        ' ControllaCheckSinistra then shows one or the other.
        Panel_PulsantiGrigliaSCuole.Location = Panel_GrigliaMaterie.Location
        _inLoading = False
        If CALRIRIA.STRUTTURE.Utente.UtenteConnesso.isSubAgente Then
            ' The raised flag stops SLE_SubAgente_EditValueChanged from reloading the provinces
            ' when the logged-in sub-agent is written into the editor, since they were already
            ' loaded for that id. The editor is then locked so the sub-agent cannot be changed.
            _inLoading = True
            SLE_SubAgente.EditValue = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin
            _IdSubAgenteSelezionato = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin
            SLE_SubAgente.ReadOnly = True
            _inLoading = False
        End If
        WindowState = FormWindowState.Maximized
        ' Runs now that _inLoading is False, so the grids shown match whichever report checkbox is
        ' ticked.
        ControllaCheckSinistra()
        If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
    End Sub
    ''' <summary>
    ''' Binds the sub-agent lookup to the cached sub-agent table, storing the id column as the value
    ''' and showing Denominazione.
    ''' </summary>
    Private Sub PopolaSleSubAgente()
        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)
        Me.SLE_SubAgente.Properties.PopupView.Columns.Clear()
        Me.SLE_SubAgente.Properties.ValueMember = "id"
        Me.SLE_SubAgente.Properties.DisplayMember = "Denominazione"

        ' Create columns.
        Me.SLE_SubAgente.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        ' Automatic columns are turned off before the data source is set, so the popup shows only
        ' the single captioned column added below, sized to its content.
        Me.SLE_SubAgente.Properties.DataSource = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti

        Dim col = Me.SLE_SubAgente.Properties.PopupView.Columns.AddField("Denominazione")
        col.Caption = "Sub. Agente"

        col.VisibleIndex = 2
        Me.SLE_SubAgente.Properties.PopupView.CalcColumnBestWidth(col)

    End Sub
    Private Sub ConnettiMaterie()
        ' Every row starts with SEL False, so the subjects grid opens with nothing ticked and the
        ' summary print refuses to run until subjects are picked.
        DtMaterieConPriorita.Columns.Add("SEL", System.Type.GetType("System.Boolean"))
        Dim q = 0


        For q = 0 To DtMaterieConPriorita.Rows.Count - 1
            DtMaterieConPriorita.Rows(q)("sel") = False
        Next
        IGridMaterie.FillWithData(DtMaterieConPriorita, True)
    End Sub
    ''' <summary>
    ''' Shows the controls for the ticked report. It tests MAMM, then the summary, then MAMS, and
    ''' stops at the first one that is ticked. The chosen label turns dark green and the other two
    ''' turn red. If none is ticked nothing changes, and the method returns at once while _inLoading
    ''' is True.
    ''' </summary>
    Private Sub ControllaCheckSinistra()
        If _inLoading = True Then Exit Sub
        If ck_StampaMAMM.Checked = True Then
            'OPEN 
            ck_StampaMAMM.TextColor = Color.DarkGreen
            Ck_StampaRiepilogo.TextColor = Color.Red
            ck_StampaMAMS.TextColor = Color.Red
            IGridMaterie.Visible = False
            UGrigliaScuola.Visible = True
            Label_Tit_ElencoMaterie.Visible = False
            Dim pp As New Point
            pp = New Point
            Dim ss As New Size
            ss = New Size
            ss.Width = Panel_GrigliaMaterie.Width
            ss.Height = Panel_GrigliaMaterie.Height
            pp.X = _xlocationGridScuole
            pp.Y = Panel_PulsantiGrigliaSCuole.Location.Y

            Panel_GrigliaMaterie.Visible = False
            Panel_PulsantiGrigliaSCuole.Visible = True
            ' Re-running the province selection rebuilds the towns and schools. The schools list
            ' then picks up the school-type filter that ConnettiPresindenzeESedi reads from the
            ' MAMS checkbox.
            SelezionaTutteLeProvince()
            Application.DoEvents()
            Exit Sub
        End If
        ' The summary report works on subjects instead of single schools, so the subjects grid and
        ' its title replace the schools grid; no data is reloaded.
        If Ck_StampaRiepilogo.Checked = True Then
            ck_StampaMAMM.TextColor = Color.Red
            ck_StampaMAMS.TextColor = Color.Red
            Ck_StampaRiepilogo.TextColor = Color.DarkGreen
            IGridMaterie.Visible = True
            Panel_PulsantiGrigliaSCuole.Visible = False
            UGrigliaScuola.Visible = False
            Label_Tit_ElencoMaterie.Visible = True
            Panel_GrigliaMaterie.Visible = True
            Application.DoEvents()
            Exit Sub
        End If
        If ck_StampaMAMS.Checked = True Then
            ck_StampaMAMM.TextColor = Color.Red
            ck_StampaMAMS.TextColor = Color.DarkGreen
            Ck_StampaRiepilogo.TextColor = Color.Red
            IGridMaterie.Visible = False
            Dim pp1 As New Point
            pp1 = New Point
            Dim ss1 As New Size
            ss1 = New Size
            ss1.Width = Panel_GrigliaMaterie.Width
            ss1.Height = Panel_GrigliaMaterie.Height
            pp1.X = _xlocationGridScuole
            pp1.Y = Panel_PulsantiGrigliaSCuole.Location.Y
            Label_Tit_ElencoMaterie.Visible = False
            Panel_GrigliaMaterie.Visible = False
            Panel_PulsantiGrigliaSCuole.Visible = True
            ' Switching to MAMS changes which school types ConnettiPresindenzeESedi keeps, and
            ' this call rebuilds the school list with them before the grid is shown.
            SelezionaTutteLeProvince()
            UGrigliaScuola.Visible = True

            Application.DoEvents()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Reloads the whole chain for the current _IdSubAgenteSelezionato. The provinces come from the
    ''' cache or from that sub-agent, the search filter is applied, and then all provinces are
    ''' ticked, which rebuilds the towns and schools. An open wait form is closed before a new one
    ''' is shown.
    ''' </summary>
    Private Sub ChiamaCambiaSubAgente()
        If _inLoading = True Then Exit Sub
        If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
        Me.WaitManager.ShowWaitForm()
        ConnettiProvince()
        ApplicaFiltriProvince()
        SelezionaTutteLeProvince()
        If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
    End Sub
    ''' <summary>
    ''' Rebuilds the province view filter from the search box, then refills the grid. Single quotes
    ''' in the text are doubled so they stay inside the LIKE literal.
    ''' </summary>
    Private Sub ApplicaFiltriProvince()
        _DwProvinceSwap.RowFilter = ""
        Dim FilterProvince As String = ""
        If TextRicercaProvince.Text.Trim.Length > 0 Then FilterProvince = FilterProvince + "NomeProvincia LIKE '%" + TextRicercaProvince.Text.Replace("'", "''") + "%' AND "
        ' Example: the text Ro gives "NomeProvincia LIKE '%Ro%' AND ". The trimmed length minus
        ' three cuts off the final AND, leaving "NomeProvincia LIKE '%Ro%' ".
        If FilterProvince.Contains("AND") Then FilterProvince = FilterProvince.Substring(0, FilterProvince.Trim.Length - 3)
        If FilterProvince.Trim.Length > 0 Then
            _DwProvinceSwap.RowFilter = FilterProvince
        End If
        ConnettiGrigliaProvincia()
    End Sub
    ''' <summary>
    ''' Builds the province working table and ticks every row. With no sub-agent it copies the
    ''' cached province view, loading the cache first if it is missing or empty. Otherwise it loads
    ''' the provinces for that sub-agent. It then removes adjacent duplicates, rebuilds the search
    ''' autocomplete and points _DwProvinceCompletoSwap at the complete province table.
    ''' </summary>
    Private Sub ConnettiProvince()
        If _IdSubAgenteSelezionato < 0 Then
            If STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing OrElse STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0 Then
                CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
            End If
            ' ToTable returns a new table, so adding SEL and removing rows below leave the shared
            ' cache untouched.
            _DtProvinceSwap = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.ToTable
        Else
            _DtProvinceSwap = CARICAMENTODATI.AgenzieProvince.CaricaProvinciePerIdSubAgente(_IdSubAgenteSelezionato, Errori._GenericError)
        End If
        _DtProvinceSwap.Columns.Add("SEL", System.Type.GetType("System.Boolean"))
        Dim piccolaPrimaria As DataRow() = Nothing
        Dim q = 0
        If _DtProvinceSwap.Rows.Count > 0 Then
            Dim t As String = ""
            For r As Integer = 0 To _DtProvinceSwap.Rows.Count - 1
                ' Only neighbouring rows with the same trimmed Provincia count as duplicates, and
                ' the first of them is kept. For example, RM, RM, MI loses the second RM, but RM,
                ' MI, RM keeps all three. Under Option Compare Text, rm and RM match.
                If t = _DtProvinceSwap.Rows(r)("Provincia").ToString.Trim Then
                    ReDim Preserve piccolaPrimaria(q)
                    piccolaPrimaria(q) = _DtProvinceSwap.Rows(r)
                    q = q + 1
                Else
                    t = _DtProvinceSwap.Rows(r)("Provincia").ToString.Trim
                End If
                _DtProvinceSwap.Rows(r)("sel") = True
            Next
        End If

        ' Rows are removed after the loop because removing them inside the indexed loop would
        ' shift the rows still to be read.
        If (piccolaPrimaria Is Nothing) = False Then
            For w = 0 To piccolaPrimaria.Length - 1
                _DtProvinceSwap.Rows.Remove(piccolaPrimaria(w))
            Next
        End If
        _DwProvinceSwap = _DtProvinceSwap.AsDataView
        Autcompletamemto.Province.GetAutcompletamento(_DtProvinceSwap, TextRicercaProvince)
        _DwProvinceCompletoSwap = STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView
    End Sub
    Private Sub ConnettiGrigliaProvincia()
        IGridProvince.FillWithData(_DwProvinceSwap, True)
    End Sub
    ''' <summary>
    ''' Appends each ticked province to two comma lists, the numeric ids and the quoted codes. For
    ''' example, ticked ids 12 and 58 with codes RM and MI give "12,58" and "'RM','MI'" once the
    ''' last comma is cut. It appends to whatever the caller passes, so callers start from empty
    ''' strings. With nothing ticked both lists stay empty and the complete-province view is not
    ''' refiltered.
    ''' </summary>
    Private Sub GetWhereidProvincia(ByRef WhereIdProvinceSelezionate As String, ByRef WhereSiglaProvinceSelezionate As String)
        Dim j As Integer = 0
        Dim Sel() As Integer = Nothing
        Dim iBy As Integer
        For iBy = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(iBy).Cells("SEL").Value = True Then
                j = j + 1
                ReDim Preserve Sel(j - 1)
                Sel(j - 1) = IGridProvince.Rows(iBy).Cells("idProvincia").Value
                WhereIdProvinceSelezionate = WhereIdProvinceSelezionate & IGridProvince.Rows(iBy).Cells("idProvincia").Value & ","
                WhereSiglaProvinceSelezionate = WhereSiglaProvinceSelezionate & "'" & IGridProvince.Rows(iBy).Cells("Provincia").Value & "',"
            End If
        Next

        If WhereIdProvinceSelezionate.Trim.Length > 0 Then
            WhereIdProvinceSelezionate = WhereIdProvinceSelezionate.Trim.Substring(0, WhereIdProvinceSelezionate.Trim.Length - 1)
            WhereSiglaProvinceSelezionate = WhereSiglaProvinceSelezionate.Trim.Substring(0, WhereSiglaProvinceSelezionate.Trim.Length - 1)
            _DwProvinceCompletoSwap.RowFilter = "idProvincia in (" & WhereIdProvinceSelezionate & ")"
        End If
    End Sub
    ''' <summary>
    ''' Clears the complete-province filter, collects the ticked province ids and rebuilds the towns
    ''' for them. ConnettiComuni ends by ticking every town, so any province change also resets the
    ''' town and school selections.
    ''' </summary>
    Private Sub ApplicaCheckProvincia()
        If _inLoading = True Then Exit Sub
        _DwProvinceCompletoSwap.RowFilter = ""
        Dim WhereIdProvinceSelezionate As String = ""
        Dim WhereSiglaProvinceSelezionate As String = ""
        GetWhereidProvincia(WhereIdProvinceSelezionate, WhereSiglaProvinceSelezionate)
        ConnettiComuni(WhereIdProvinceSelezionate)
    End Sub
    ''' <summary>
    ''' Ticks every province with the handlers muted, then runs the cascade once. With an empty
    ''' province grid it clears the towns, schools and subjects grids and stops, so nothing is left
    ''' over from an earlier sub-agent.
    ''' </summary>
    Private Sub SelezionaTutteLeProvince()
        If IGridProvince.Rows.Count = 0 Then
            dgvComuni.Rows.Clear()
            UGrigliaScuola.PulisciGriglia()
            IGridMaterie.Rows.Clear()

            Exit Sub
        End If
        _inLoading = True
        Dim iBy As Integer
        For iBy = 0 To IGridProvince.Rows.Count - 1
            IGridProvince.Rows(iBy).Cells("sel").Value = True
        Next
        _inLoading = False
        ' Refills the subjects grid if an empty province list cleared it earlier, but only once
        ' ConnettiMaterie has added SEL to the subjects table.
        If IGridMaterie.Rows.Count = 0 AndAlso DtMaterieConPriorita.Columns.Contains("SEL") Then IGridMaterie.FillWithData(DtMaterieConPriorita, True)
        ApplicaCheckProvincia()
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Unticks every province with the handlers muted, then cascades once. With no province ticked,
    ''' ConnettiComuni falls back to its fixed id list.
    ''' </summary>
    Private Sub DeselezionaTutteLeProvince()
        If IGridProvince.Rows.Count = 0 Then Exit Sub
        _inLoading = True
        Dim iBy As Integer
        For iBy = 0 To IGridProvince.Rows.Count - 1
            IGridProvince.Rows(iBy).Cells("sel").Value = False
        Next
        _inLoading = False
        ApplicaCheckProvincia()
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Rebuilds the towns grid for a comma list of province ids. It loads the town cache if it is
    ''' missing or empty, filters a copy by province and search text, and copies the result again.
    ''' It then adds SEL, ticks the rows and removes adjacent duplicates. Finally it refreshes the
    ''' autocomplete, binds the grid and ticks every town.
    ''' </summary>
    Private Sub ConnettiComuni(ByVal WhereIdProvinceSelezionate As String)
        ' An empty list would give the invalid filter "IdProvincia in ()", so the fixed id 9999999
        ' is used instead, and only rows with that IdProvincia pass.
        If WhereIdProvinceSelezionate.Trim.Length = 0 Then WhereIdProvinceSelezionate = "9999999"
        'CONNETTE...se il datatable è vuoto o non è popolato
        If STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni Is Nothing OrElse STRUTTURE.InfoDataTable.DATI.Comuni._DTComuni.Rows.Count = 0 Then
            CARICAMENTODATI.Comuni.CaricaComuni()
        End If
        Dim filtroIdProvincia As String = ""
        ' ToTable copies the cached view, so the filters and the SEL column added below never
        ' touch the cached towns.
        _DtComuniSwap = STRUTTURE.InfoDataTable.DATI.Comuni._DwComuni.ToTable
        _dwComuniSwap = _DtComuniSwap.AsDataView

        ' APPLICA FILTRI....
        _dwComuniSwap.RowFilter = ""
        filtroIdProvincia = " IdProvincia in (" & WhereIdProvinceSelezionate & ")"

        If TxtRicercaPerComune.Text.Trim.Length > 0 Then
            ' The regular expression wraps [, ], * and % in brackets so LIKE treats them as
            ' literal characters, and quotes are then doubled. For example, S*Anna adds " and
            ' comune like '%S[*]Anna%'".
            filtroIdProvincia += " and comune like '%" & System.Text.RegularExpressions.Regex.Replace(TxtRicercaPerComune.Text.Trim, "[\[\]*%]", "[$0]").Replace("'", "''") & "%'"
        End If
        _dwComuniSwap.RowFilter = filtroIdProvincia
        ' APPLICA FILTRI....
        _DtComuniSwap = _dwComuniSwap.ToTable
        Try
            ' Adding a column whose name already exists throws; the empty Catch lets the method go
            ' on if the copied table already has SEL.
            _DtComuniSwap.Columns.Add("SEL", System.Type.GetType("System.Boolean"))

        Catch ex As Exception
        End Try
        Dim piccolaPrimaria As DataRow() = Nothing
        Dim q = 0
        If _DtComuniSwap.Rows.Count > 0 Then
            Dim t As String = ""
            For r As Integer = 0 To _DtComuniSwap.Rows.Count - 1
                ' Rows are compared by Comune name and IdProvincia. Two adjacent towns with the same
                ' name in different provinces are both kept.
                If t = _DtComuniSwap.Rows(r)("Comune").ToString.Trim & "|" & _DtComuniSwap.Rows(r)("IdProvincia").ToString Then
                    ReDim Preserve piccolaPrimaria(q)
                    piccolaPrimaria(q) = _DtComuniSwap.Rows(r)
                    q = q + 1
                Else
                    t = _DtComuniSwap.Rows(r)("Comune").ToString.Trim & "|" & _DtComuniSwap.Rows(r)("IdProvincia").ToString
                End If
                _DtComuniSwap.Rows(r)("sel") = True
            Next
        End If

        If (piccolaPrimaria Is Nothing) = False Then
            For w = 0 To piccolaPrimaria.Length - 1
                _DtComuniSwap.Rows.Remove(piccolaPrimaria(w))
            Next
        End If
        _dwComuniSwap = _DtComuniSwap.AsDataView
        Autcompletamemto.Comuni.GetAutcompletamento(_DtComuniSwap, TxtRicercaPerComune)
        ConnettiGrigliaComuni()
        ' Ticking all towns also runs ApplicaCheckComuni, so the schools grid is rebuilt after
        ' every towns rebuild.
        SelezionaTuttiiComuni()
    End Sub
    Private Sub ConnettiGrigliaComuni()
        dgvComuni.FillWithData(_dwComuniSwap, True)
    End Sub
    ''' <summary>
    ''' With no towns it still calls ApplicaCheckComuni, so the schools grid is rebuilt from the
    ''' empty selection instead of keeping schools of towns no longer shown.
    ''' </summary>
    Private Sub SelezionaTuttiiComuni()
        If dgvComuni.Rows.Count = 0 Then
            ApplicaCheckComuni()
            Exit Sub
        End If
        _inLoading = True
        Dim iBy As Integer
        For iBy = 0 To dgvComuni.Rows.Count - 1
            dgvComuni.Rows(iBy).Cells("sel").Value = True
        Next
        _inLoading = False
        ApplicaCheckComuni()
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Returns without rebuilding the schools when the grid is empty, unlike the select and invert
    ''' helpers.
    ''' </summary>
    Private Sub DeselezionaTuttiiComuni()
        If dgvComuni.Rows.Count = 0 Then Exit Sub
        _inLoading = True
        Dim iBy As Integer
        For iBy = 0 To dgvComuni.Rows.Count - 1
            dgvComuni.Rows(iBy).Cells("sel").Value = False
        Next
        _inLoading = False
        ApplicaCheckComuni()
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Flips each town's tick in place with the handlers muted, then rebuilds the schools once for
    ''' the new set.
    ''' </summary>
    Private Sub invertiSelezione()
        If dgvComuni.Rows.Count = 0 Then
            ApplicaCheckComuni()
            Exit Sub
        End If
        _inLoading = True
        Dim iBy As Integer
        For iBy = 0 To dgvComuni.Rows.Count - 1
            dgvComuni.Rows(iBy).Cells("sel").Value = Not dgvComuni.Rows(iBy).Cells("sel").Value
        Next
        _inLoading = False
        ApplicaCheckComuni()
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Returns the ticked IdComune values as a plain comma list, such as "101,205", and also
    ''' narrows _dwComuniSwap to those ids. When nothing is ticked the list is empty and the view
    ''' filter is left as it was.
    ''' </summary>
    Private Sub GetWhereidComuni(ByRef WhereIdComuniSelezionati As String)
        Dim j As Integer = 0
        Dim Sel() As Integer = Nothing
        Dim iBy As Integer
        For iBy = 0 To dgvComuni.Rows.Count - 1
            If dgvComuni.Rows(iBy).Cells("SEL").Value = True Then
                j = j + 1
                ReDim Preserve Sel(j - 1)
                Sel(j - 1) = dgvComuni.Rows(iBy).Cells("IdComune").Value
                WhereIdComuniSelezionati = WhereIdComuniSelezionati & dgvComuni.Rows(iBy).Cells("IdComune").Value & ","
            End If
        Next

        If WhereIdComuniSelezionati.Trim.Length > 0 Then
            WhereIdComuniSelezionati = WhereIdComuniSelezionati.Trim.Substring(0, WhereIdComuniSelezionati.Trim.Length - 1)
            _dwComuniSwap.RowFilter = "idComune in (" & WhereIdComuniSelezionati & ")"
        End If
    End Sub
    Private Sub ApplicaCheckComuni()
        If _inLoading = True Then Exit Sub
        Dim WhereIdComuniSelezionati As String = ""
        GetWhereidComuni(WhereIdComuniSelezionati)
        ConnettiPresindenzeESedi(WhereIdComuniSelezionati)
    End Sub
    ''' <summary>
    ''' Rebuilds the schools grid for a comma list of town ids. It reads the school hierarchy for
    ''' the global year and filters it by town, by school type from the MAMS checkbox and, for an
    ''' office user who has chosen a sub-agent, by that sub-agent's school codes. It then ticks
    ''' every row and binds the grid with all rows selected.
    ''' </summary>
    Private Sub ConnettiPresindenzeESedi(ByVal WhereIdComuneSelezionate As String)
        Errori._GenericError = ""
        ' An empty list is replaced by 9999 so that "idComune in ()" is never built; only rows
        ' with that idComune pass.
        If WhereIdComuneSelezionate.Trim.Length = 0 Then WhereIdComuneSelezionate = "9999"
        Dim whereAgente As String = ""
        cPresidenze = New TBL_Scuole
        Dim _DtfiltroAgente As DataTable

        ' For a sub-agent login no code clause is built; that user's schools are limited only
        ' through the provinces loaded for the sub-agent.
        Select Case CALRIRIA.STRUTTURE.Utente.UtenteConnesso.isSubAgente
            Case True
                ' Stampato SUb

            Case Else
                If _IdSubAgenteSelezionato > 0 Then
                    Dim Codcliente As New TBL_ZonaAgenti

                    Errori._GenericError = ""
                    _DtfiltroAgente = Codcliente._GetCodiciMeccanografici(_IdSubAgenteSelezionato, Errori._GenericError)

                    If _DtfiltroAgente.Rows.Count > 0 Then

                        ' Example: codes A1 and B2 give "and  CodScuola IN ('A1','B2',". The last
                        ' character, the comma, is cut and ")" is appended, giving " and
                        ' CodScuola IN ('A1','B2')". When the sub-agent has no codes, no clause is
                        ' added.
                        whereAgente = "and  CodScuola IN ("
                        For i = 0 To _DtfiltroAgente.Rows.Count - 1
                            whereAgente = whereAgente & "'" & _DtfiltroAgente.Rows(i)("CodMeccanografico") & "'" & ","
                        Next
                        If whereAgente.Trim.Length > 0 Then
                            whereAgente = whereAgente.Substring(0, whereAgente.Trim.Length - 1)

                        End If
                        whereAgente = " " & whereAgente & ")"

                    Else
                        whereAgente = ""
                    End If

                Else
                    whereAgente = ""
                End If
        End Select

        Dim ds_Scuole As DataTable = CARICAMENTODATI.Scuole.BindPresidenzeGerarchiche(-1, -1, "", STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, False, True)
        _DwPresidenzeSwap = ds_Scuole.AsDataView

        Dim fs_Presidenze As String = ""

        fs_Presidenze = " idComune in (" & WhereIdComuneSelezionate & ")"
        ' Without MAMS only the types 1M and MM are kept. With MAMS those two and 1E, EE are
        ' excluded, and every other type is kept.
        If ck_StampaMAMS.Checked = False Then
            fs_Presidenze = fs_Presidenze & " and tipoistituto In ('1M','MM')"
        Else
            fs_Presidenze = fs_Presidenze & " and tipoistituto not In ('1M','MM','1E','EE')"
        End If

        ' whereAgente either starts with a space and "and" or is empty, so it can be appended
        ' directly.
        If _IdSubAgenteSelezionato > 0 Then fs_Presidenze = fs_Presidenze & whereAgente

        _DwPresidenzeSwap.RowFilter = fs_Presidenze
        _DtPresidenze = _DwPresidenzeSwap.ToTable
        ' aggiungp SEL 
        Try
            _DtPresidenze.Columns.Add("SEL", System.Type.GetType("System.Boolean"))

        Catch ex As Exception

        End Try
        If _DtPresidenze.Rows.Count > 0 Then
            For i = 0 To _DtPresidenze.Rows.Count - 1
                _DtPresidenze.Rows(i)("sel") = True
            Next
        End If

        _DwPresidenzeSwap = _DtPresidenze.AsDataView
        ConnettiGrigliaPresidenze()

    End Sub
    ''' <summary>
    ''' Hands the grid a copy of the filtered schools and selects every row, so by default all shown
    ''' schools go into the MAMM and MAMS prints, which read the grid's selected rows.
    ''' </summary>
    Private Sub ConnettiGrigliaPresidenze()
        UGrigliaScuola.ConnettiGriglieConFiltri(_DwPresidenzeSwap.ToTable, TipoMaschera.Gestione.Stampe, True)
        UGrigliaScuola.SelezionaTutteLeRighe()
    End Sub
    ''' <summary>
    ''' Selects every school row. Nothing else is rebuilt, because the print routines read the
    ''' selection directly.
    ''' </summary>
    Private Sub SelezionaTuttelePresidenze()
        If UGrigliaScuola.DtListObject Is Nothing OrElse UGrigliaScuola.DtListObject.Rows.Count = 0 Then Exit Sub
        _inLoading = True
        UGrigliaScuola.SelezionaTutteLeRighe()
        _inLoading = False
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Clears the row selection; the MAMM and MAMS prints then stop with their no-school message
    ''' until rows are selected again.
    ''' </summary>
    Private Sub DeSelezionaTuttelePresidenze()
        If UGrigliaScuola.DtListObject Is Nothing OrElse UGrigliaScuola.DtListObject.Rows.Count = 0 Then Exit Sub
        _inLoading = True
        UGrigliaScuola.ClearSelection()
        _inLoading = False
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Changes only the SEL cells. The subject choice is read when the summary print runs, so
    ''' nothing is rebuilt here.
    ''' </summary>
    Private Sub SelezionatutteMaterie()
        If IGridMaterie.Rows.Count = 0 Then Exit Sub
        _inLoading = True
        Dim iBy As Integer
        For iBy = 0 To IGridMaterie.Rows.Count - 1
            IGridMaterie.Rows(iBy).Cells("sel").Value = True
        Next
        _inLoading = False
    End Sub
    Private Sub DeSelezionatutteMaterie()
        If IGridMaterie.Rows.Count = 0 Then Exit Sub
        _inLoading = True
        Dim iBy As Integer
        For iBy = 0 To IGridMaterie.Rows.Count - 1
            IGridMaterie.Rows(iBy).Cells("sel").Value = False
        Next
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Builds a quoted list of CodScuola from the grid's selected rows; rows holding A1 and B2 give
    ''' "'A1','B2'". A row whose value cannot be read is skipped by the empty Catch, so the list can
    ''' be shorter than the selection. It is empty when nothing is selected.
    ''' </summary>
    Private Sub GetWhereCodScuola(ByRef WhereCodScuolaSelezionati As String)
        Dim j As Integer = 0
        Dim Sel() As String = Nothing
        Dim AA() As Integer = UGrigliaScuola.GetSelectedRows
        For i As Integer = 0 To AA.Length - 1
            Try
                j = j + 1
                ReDim Preserve Sel(j - 1)
                Sel(j - 1) = UGrigliaScuola.GetCellValue(AA(i), "CodScuola").ToString
                WhereCodScuolaSelezionati = WhereCodScuolaSelezionati & "'" & UGrigliaScuola.GetCellValue(AA(i), "CodScuola").ToString & "',"
            Catch ex As Exception
            End Try
        Next

        If WhereCodScuolaSelezionati.Trim.Length > 0 Then
            WhereCodScuolaSelezionati = WhereCodScuolaSelezionati.Trim.Substring(0, WhereCodScuolaSelezionati.Trim.Length - 1)

        End If
    End Sub
    ''' <summary>
    ''' Reads the ticked SIGLA cells of the subjects grid into one list; IT and MAT give
    ''' "'IT','MAT'".
    ''' </summary>
    Private Sub GetWhereSiglaMateria(ByRef WheresiglaMatSelezionate As String)
        Dim j As Integer = 0
        Dim Sel() As String = Nothing
        Dim iBy As Integer
        For iBy = 0 To IGridMaterie.Rows.Count - 1
            If IGridMaterie.Rows(iBy).Cells("SEL").Value = True Then
                j = j + 1
                ReDim Preserve Sel(j - 1)
                Sel(j - 1) = IGridMaterie.Rows(iBy).Cells("SIGLA").Value
                WheresiglaMatSelezionate = WheresiglaMatSelezionate & "'" & IGridMaterie.Rows(iBy).Cells("SIGLA").Value.ToString.Replace("'", "''") & "',"
            End If
        Next

        If WheresiglaMatSelezionate.Trim.Length > 0 Then
            WheresiglaMatSelezionate = WheresiglaMatSelezionate.Trim.Substring(0, WheresiglaMatSelezionate.Trim.Length - 1)

        End If
    End Sub
    ''' <summary>
    ''' The same scan as GetWhereidProvincia, but each id is quoted, as in "'12','58'". It builds no
    ''' code list and changes no view filter, and this is the form passed to the summary query.
    ''' </summary>
    Private Sub GetWhereidProvince(ByRef WhereIdProvinceSelezionate As String)
        Dim j As Integer = 0
        Dim Sel() As String = Nothing
        Dim iBy As Integer
        For iBy = 0 To IGridProvince.Rows.Count - 1
            If IGridProvince.Rows(iBy).Cells("SEL").Value = True Then
                j = j + 1
                ReDim Preserve Sel(j - 1)
                Sel(j - 1) = IGridProvince.Rows(iBy).Cells("IDPROVINCIA").Value
                WhereIdProvinceSelezionate = WhereIdProvinceSelezionate & "'" & IGridProvince.Rows(iBy).Cells("IDPROVINCIA").Value & "',"
            End If
        Next

        If WhereIdProvinceSelezionate.Trim.Length > 0 Then
            WhereIdProvinceSelezionate = WhereIdProvinceSelezionate.Trim.Substring(0, WhereIdProvinceSelezionate.Trim.Length - 1)

        End If
    End Sub
    ''' <summary>
    ''' Quoted list of the ticked IDCOMUNE values from the towns grid, as in "'101','205'"; it
    ''' changes no view filter.
    ''' </summary>
    Private Sub GetWhereidComune(ByRef WhereIdcomuniSelezionate As String)
        Dim j As Integer = 0
        Dim Sel() As String = Nothing
        Dim iBy As Integer
        For iBy = 0 To dgvComuni.Rows.Count - 1
            If dgvComuni.Rows(iBy).Cells("SEL").Value = True Then
                j = j + 1
                ReDim Preserve Sel(j - 1)
                Sel(j - 1) = dgvComuni.Rows(iBy).Cells("IDCOMUNE").Value
                WhereIdcomuniSelezionate = WhereIdcomuniSelezionate & "'" & dgvComuni.Rows(iBy).Cells("IDCOMUNE").Value & "',"
            End If
        Next

        If WhereIdcomuniSelezionate.Trim.Length > 0 Then
            WhereIdcomuniSelezionate = WhereIdcomuniSelezionate.Trim.Substring(0, WhereIdcomuniSelezionate.Trim.Length - 1)

        End If
    End Sub
    ''' <summary>
    ''' Places the search control at the form's top-left with an empty Size and shows it. It then
    ''' moves the caret to the end of its text before focusing it, so typing continues after any
    ''' existing text.
    ''' </summary>
    Private Sub ApriRicerca(ByVal iTipoRicerca As TipoTabelle.Gestione)
        Dim init As New Point
        init = New Point
        Dim Sige As New Size
        Sige = New Size

        URicerche.Location = init
        URicerche.Size = Sige
        Application.DoEvents()
        URicerche.Visible = True
        URicerche.txtRicerca.SelectionStart = URicerche.txtRicerca.TextLength
        URicerche.txtRicerca.Focus()
    End Sub
    ''' <summary>
    ''' Summary print. It needs ticked provinces, towns and subjects, checked in that order, and on
    ''' each miss it closes the wait form and shows a message. It then reads the summary rows and
    ''' keeps only rows that belong to a run of three consecutive equal rows. Finally it adds the
    ''' sub-agent name, drops the class and ISBN columns, and previews the distinct remaining rows.
    ''' </summary>
    Private Sub AvviaStampaRIEPILOGO()
        Dim Descrizione As String = "Caricamento Dati Stampa MAMM in Corso "
        If Me.WaitManager.IsSplashFormVisible = False Then Me.WaitManager.ShowWaitForm()
        Me.WaitManager.SetWaitFormDescription(Descrizione)

        Dim WhereSiglaMaterieSelezionate As String = ""
        Dim whereIdProvinceSelezionate As String = ""
        Dim strWHereIdComuni As String = ""
        GetWhereidProvince(whereIdProvinceSelezionate)
        If whereIdProvinceSelezionate.Trim.Length = 0 Then
            If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
            _inLoading = False
            MessageBox.Show("Nessun Provincia  Selezionata", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            GetWhereidComuni(strWHereIdComuni)
        End If

        If strWHereIdComuni.Trim.Length = 0 Then
            If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
            _inLoading = False
            MessageBox.Show("Nessun Comune  Selezionato", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        ' The selected subject codes, quoted and with inner quotes doubled.
        GetWhereSiglaMateria(WhereSiglaMaterieSelezionate)
        If WhereSiglaMaterieSelezionate.Trim.Length = 0 Then
            If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
            _inLoading = False
            MessageBox.Show("Nessuna Materia Selezionata", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        Dim Agente As Integer = _IdSubAgenteSelezionato
        Errori._GenericError = ""
        Dim tbl As TBL_Scuole
        tbl = New TBL_Scuole
        Me.WaitManager.SetWaitFormDescription(Descrizione & vbCrLf & " Caricamento Riepilogo")

        Dim CASE_SENSITIVE As String = ""
        ' The ordering string is sent only when MAMM is ticked as well; otherwise an empty string
        ' is passed.
        If ck_StampaMAMM.Checked = True Then CASE_SENSITIVE = " SCUOLE.NomeScuola,descri,ADOZIONI.SEZIONE,ADOZIONI.classe"

        Errori._GenericError = ""
        Dim _DT As DataTable = tbl._GetStampaMAMMRIPILOGO(WhereSiglaMaterieSelezionate, whereIdProvinceSelezionate, strWHereIdComuni, Agente, InfoAzienda._DatiAziendali.RagSoc, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale & "/" & (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1), InfoUtente.Version, CASE_SENSITIVE, Errori._GenericError)
        '' AGGIUNGE COLONNA PER IDENTIFICARE I CASE_SENSITIVE

        _DT.CaseSensitive = True



        ' Marks the rows found in a matching triple. Rows left without a mark are deleted
        ' afterwards. The CaseSensitive setting just above makes the table's own string filters
        ' and sorts distinguish case.
        _DT.Columns.Add("CASE_SENSITIVE", System.Type.GetType("System.String"))
        Dim t As Integer

        ' Where Codope is filled it replaces CodIsbn, so the triple test compares Codope values
        ' instead of the ISBN.
        For t = 0 To _DT.Rows.Count - 1
            If _DT.Rows(t)("Codope").ToString.Trim.Length > 0 Then
                _DT.Rows(t)("CodIsbn") = _DT.Rows(t)("Codope")
            End If

        Next

        Dim fs As String = ""
        Dim i As Integer = 0
        Me.WaitManager.SetWaitFormDescription(Descrizione & vbCrLf & " Analisi Codisbn")
        ' Slides a window over rows i, i+1 and i+2. The inner test only passes while i+2 is a
        ' valid index, so 5 rows give windows starting at 0, 1 and 2. A window matches when
        ' sezione, CodIsbn, Mat, sigla and priorita agree on all three rows; its sigla values are
        ' then upper-cased and the three rows marked UPPER.
        While True
            If i > _DT.Rows.Count - 1 Then Exit While
            fs = _DT.Rows(i)("sigla").ToString.Trim
            If i + 1 < _DT.Rows.Count - 1 AndAlso i + 2 <= _DT.Rows.Count - 1 Then
                ' Under Option Compare Text these string and late-bound comparisons ignore case,
                ' so sigla values mat, Mat and MAT all match.
                If _DT.Rows(i)("sezione") = _DT.Rows(i + 1)("sezione") AndAlso
                               _DT.Rows(i + 1)("sezione") = _DT.Rows(i + 2)("sezione") AndAlso
                               _DT.Rows(i)("CodIsbn") = _DT.Rows(i + 1)("CodIsbn") AndAlso
                               _DT.Rows(i + 1)("CodIsbn") = _DT.Rows(i + 2)("CodIsbn") AndAlso
                               _DT.Rows(i)("Mat") = _DT.Rows(i + 1)("Mat") AndAlso
                               _DT.Rows(i + 1)("Mat") = _DT.Rows(i + 2)("Mat") AndAlso
                               _DT.Rows(i)("sigla").ToString.Trim.ToUpper = _DT.Rows(i + 1)("sigla").ToString.Trim.ToUpper AndAlso
                               _DT.Rows(i + 1)("sigla").ToString.Trim.ToUpper = _DT.Rows(i + 2)("sigla").ToString.Trim.ToUpper AndAlso
                               fs.Trim.ToLower = _DT.Rows(i)("sigla").ToString.Trim AndAlso
                               _DT.Rows(i)("priorita") = _DT.Rows(i + 1)("priorita") AndAlso
                               _DT.Rows(i + 1)("priorita") = _DT.Rows(i + 2)("priorita") Then
                    _DT.Rows(i)("sigla") = _DT.Rows(i)("sigla").ToString.Trim.ToUpper
                    _DT.Rows(i + 1)("sigla") = _DT.Rows(i + 1)("sigla").ToString.Trim.ToUpper
                    _DT.Rows(i + 2)("sigla") = _DT.Rows(i + 2)("sigla").ToString.Trim.ToUpper

                    _DT.Rows(i)("CASE_SENSITIVE") = "UPPER"

                    _DT.Rows(i + 1)("CASE_SENSITIVE") = "UPPER"
                    _DT.Rows(i + 2)("CASE_SENSITIVE") = "UPPER"

                    ' TROVA 3 RIGHE CON LA SIGLA UGUALE INDIPENDENTEMENTE DAL CASE
                End If
            End If


            i = i + 1
            ' Stops once i reaches the last index. An empty table leaves the loop at the first
            ' test at the top.
            If i = _DT.Rows.Count - 1 Then Exit While

        End While
        Me.WaitManager.SetWaitFormDescription(Descrizione)

        '' CANCELLA TUTTE LE RIGHE NON UPPER DEL TIPO 3 RIGHE IN SUCESSIONE...
        Dim rowsToDelete() As DataRow = Nothing
        Dim j1 As Integer = 0
        ' Collects every row with an empty marker, meaning it was in no matching triple. For
        ' example, if rows 0 to 2 match and row 3 does not, row 3 is collected. Removal waits
        ' until after the scan so indexes stay valid while reading.
        For i = 0 To _DT.Rows.Count - 1
            Dim CASE_STRING As String = ""
            ' A DBNull marker reads as an empty string, so unmarked rows count as empty; the Catch
            ' only guards the column read.
            Try
                CASE_STRING = _DT.Rows(i)("CASE_SENSITIVE").ToString.Trim
            Catch ex As Exception

            End Try

            If String.IsNullOrEmpty(CASE_STRING) Then
                ReDim Preserve rowsToDelete(j1)

                rowsToDelete(j1) = _DT.Rows(i)
                j1 = j1 + 1

            End If
            Me.WaitManager.SetWaitFormDescription(Descrizione & vbCrLf & (i + 1) & " di " & CStr(_DT.Rows.Count))

        Next
        i = 0
        Me.WaitManager.SetWaitFormDescription(Descrizione)
        If (rowsToDelete Is Nothing) = False AndAlso rowsToDelete.Length > 0 Then
            For i = 0 To rowsToDelete.Length - 1
                _DT.Rows.Remove(rowsToDelete(i))


            Next
        End If

        ' Reached when no row belonged to a matching triple.
        If _DT.Rows.Count = 0 Then
            If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
            _inLoading = False
            MessageBox.Show("Nessuna riga individuata", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        _DT.Columns.Add("Agente", System.Type.GetType("System.String"))

        ' Each row gets the chosen sub-agent's display text, or # when no sub-agent is chosen.
        For a = 0 To _DT.Rows.Count - 1
            If _IdSubAgenteSelezionato > 0 Then
                _DT.Rows(a)("agente") = SLE_SubAgente.Text
            Else
                _DT.Rows(a)("agente") = "#"
            End If

        Next


        ' Dropping these columns before the distinct copy below means that rows differing only by
        ' Codope, CodIsbn or classe collapse into one row.
        _DT.Columns.Remove("Codope")
        _DT.Columns.Remove("CodIsbn")
        _DT.Columns.Remove("classe")

        Dim stringArray() As String = Nothing

        ' Lists every remaining column name, so ToTable(True, ...) keeps all the columns and
        ' returns only distinct rows.
        ReDim Preserve stringArray(_DT.Columns.Count - 1)


        For i1 As Integer = 0 To _DT.Columns.Count - 1
            stringArray(i1) = _DT.Columns(i1).ColumnName.ToString
        Next

        Me.WaitManager.SetWaitFormDescription(Descrizione & vbCrLf & " Creazione Area Stampa")

        Dim viRes3 As DataView

        viRes3 = _DT.AsDataView.ToTable(True, stringArray).AsDataView


        If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()

        ' The preview opens modally with the distinct rows and is disposed after it closes.
        Dim frm1 As New FrmAntePrimaStampe("StampaStaticheMAMM_RIEPILOGO", False, "", viRes3, Nothing, False, False, "", "")
        frm1.ShowDialog(Me)
        frm1.Dispose()
        If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
        _inLoading = False


    End Sub
    ''' <summary>
    ''' Per-school print. It needs at least one selected row in the schools grid and reads the print
    ''' rows for those school codes. It swaps digital ISBNs and Codope from the shared digital-ISBN
    ''' and book views, changes / to \ in AnnoScolastico, upper-cases sigla in matching triples and
    ''' opens the preview. The province strings are passed empty.
    ''' </summary>
    Private Sub AvviaStampaMAMM()

        Dim Descrizione As String = "Caricamento Dati Stampa RIEPILOGO in Corso "
        If Me.WaitManager.IsSplashFormVisible = False Then Me.WaitManager.ShowWaitForm()
        Me.WaitManager.SetWaitFormDescription(Descrizione)

        Dim WherecodScuolaSelezionati As String = ""
        ' RECUPERA GLI ID SELEZIONATI SULLA GRIGLIA DEL
        '  CLASSE e SEZIONE
        GetWhereCodScuola(WherecodScuolaSelezionati)

        If WherecodScuolaSelezionati.Trim.Length = 0 Then
            If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
            MessageBox.Show("Nessun Codice Scuola Selezionato", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim WhereSiglaProvinceSelezionate As String = ""
        Dim whereIdProvinceSelezionate As String = ""

        Dim Agente As Integer = _IdSubAgenteSelezionato
        Errori._GenericError = ""
        Dim tbl As TBL_Scuole
        tbl = New TBL_Scuole
        Me.WaitManager.SetWaitFormDescription(Descrizione & vbCr & " Recupero Dati")
        Dim _DT As DataTable = tbl._GetStampaMAMM(WherecodScuolaSelezionati, WhereSiglaProvinceSelezionate, whereIdProvinceSelezionate, Agente, InfoAzienda._DatiAziendali.RagSoc, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale & "/" & (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1), InfoUtente.Version, Errori._GenericError)
        Dim _DW As DataView = _DT.AsDataView
        For i As Integer = 0 To _DT.Rows.Count - 1
            ' For a digital row the ISBN is looked up in the shared digital-ISBN view. If found,
            ' CodIsbn becomes that Codice and the print rows are searched for one carrying it,
            ' whose Codope is taken. When that Codope is D, the Codope comes from the book list
            ' instead, and the book cache is loaded first if it is Nothing. The shared views keep
            ' the last filter set here.
            If _DT.Rows(i)("digitale").ToString = "SI" Then
                STRUTTURE.InfoDataTable.DATI.IsbnDigitali._DwIsbnDigitali.RowFilter = ""
                STRUTTURE.InfoDataTable.DATI.IsbnDigitali._DwIsbnDigitali.RowFilter = " ISBN_DIGITALE='" & _DT.Rows(i)("CodIsbn") & "'"
                If STRUTTURE.InfoDataTable.DATI.IsbnDigitali._DwIsbnDigitali.Count > 0 Then
                    _DT.Rows(i)("CodIsbn") = STRUTTURE.InfoDataTable.DATI.IsbnDigitali._DwIsbnDigitali(0)("Codice")
                    ' _DW is a view over _DT itself, so this search covers the rows of the same
                    ' print, including the row just changed.
                    _DW.RowFilter = ""
                    _DW.RowFilter = " CodIsbn='" & STRUTTURE.InfoDataTable.DATI.IsbnDigitali._DwIsbnDigitali(0)("Codice") & "'"
                    If _DW.Count > 0 Then
                        If _DW(0)("Codope") = "D" Then
                            If STRUTTURE.InfoDataTable.DATI.Libri._DwElencoLibri Is Nothing Then
                                CARICAMENTODATI.Libri.CaricaTuttiIlibri()
                            End If
                            STRUTTURE.InfoDataTable.DATI.Libri._DwElencoLibri.RowFilter = ""
                            STRUTTURE.InfoDataTable.DATI.Libri._DwElencoLibri.RowFilter = "CodISBN='" & STRUTTURE.InfoDataTable.DATI.IsbnDigitali._DwIsbnDigitali(0)("Codice") & "'"
                            If STRUTTURE.InfoDataTable.DATI.Libri._DwElencoLibri.Count > 0 Then
                                _DT.Rows(i)("Codope") = STRUTTURE.InfoDataTable.DATI.Libri._DwElencoLibri(0)("CodOpe")
                            End If
                        Else
                            _DT.Rows(i)("Codope") = _DW(0)("Codope")
                        End If

                    End If
                End If

            End If

            ' A filled Codope replaces CodIsbn, as in the summary print.
            If _DT.Rows(i)("Codope").ToString.Trim.Length > 0 Then
                _DT.Rows(i)("CodIsbn") = _DT.Rows(i)("Codope")
            End If

            ' CONVERTE / in \
            _DT.Rows(i)("AnnoScolastico") = _DT.Rows(i)("AnnoScolastico").ToString.Replace("/", "\").Replace(vbCrLf, "")
        Next
        For i As Integer = 0 To _DT.Rows.Count - 1
            If _DT.Rows(i)("Codope").ToString.Trim.Length > 0 Then
                _DT.Rows(i)("CodIsbn") = _DT.Rows(i)("Codope")
            End If
        Next
        Dim i1 As Integer = 0
        Me.WaitManager.SetWaitFormDescription(Descrizione & vbCrLf & " Controllo ISBN")
        ' Uses the same three-row window as the summary print, bounded by i1 + 3 <= the row count,
        ' so 5 rows give starts 0, 1 and 2. Here matching rows only get their sigla upper-cased;
        ' nothing is marked or removed. The late-bound = comparisons follow Option Compare Text,
        ' so sigla that differ only in case match.
        While True
            If i1 + 3 > _DT.Rows.Count Then Exit While

            If _
               _DT.Rows(i1)("sezione") = _DT.Rows(i1 + 1)("sezione") AndAlso
               _DT.Rows(i1 + 1)("sezione") = _DT.Rows(i1 + 2)("sezione") AndAlso
                               _DT.Rows(i1)("CodIsbn") = _DT.Rows(i1 + 1)("CodIsbn") AndAlso
                               _DT.Rows(i1 + 1)("CodIsbn") = _DT.Rows(i1 + 2)("CodIsbn") AndAlso
                               _DT.Rows(i1)("Mat") = _DT.Rows(i1 + 1)("Mat") AndAlso
                               _DT.Rows(i1 + 1)("Mat") = _DT.Rows(i1 + 2)("Mat") AndAlso
                               _DT.Rows(i1)("sigla") = _DT.Rows(i1 + 1)("sigla") AndAlso
                               _DT.Rows(i1 + 1)("sigla") = _DT.Rows(i1 + 2)("sigla") AndAlso
                                _DT.Rows(i1)("priorita") = _DT.Rows(i1 + 1)("priorita") AndAlso
                                _DT.Rows(i1 + 1)("priorita").ToString = _DT.Rows(i1 + 2)("priorita").ToString Then
                _DT.Rows(i1)("sigla") = _DT.Rows(i1)("sigla").ToString.Trim.ToUpper
                _DT.Rows(i1 + 1)("sigla") = _DT.Rows(i1 + 1)("sigla").ToString.Trim.ToUpper
                _DT.Rows(i1 + 2)("sigla") = _DT.Rows(i1 + 2)("sigla").ToString.Trim.ToUpper
            End If
            i1 = i1 + 1
        End While
        i1 = 0

        If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()

        ' The full table is previewed, not a distinct copy.
        Dim frm As New FrmAntePrimaStampe("StampaStaticheMAMM_Griglia", False, "", _DT.AsDataView, Nothing, False, False, "", "")
        frm.ShowDialog(Me)
        frm.Dispose()
        If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
        _inLoading = False
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Print for the selected schools, read from the cached adoptions table instead of a query. It
    ''' filters by school code and, when a sub-agent is chosen, by idSubAgente. It then drops rows
    ''' by adoption year, stamps the header values on each row and opens the preview.
    ''' </summary>
    Private Sub AvviaStampaMAMS()
        'RECUPERO DATI LIBRI ADOTTATI X ANNO ADOZ. <= (AnnoGLOBALE-5)
        Dim Descrizione As String = "Caricamento Dati Stampa X ANNO ADOZIONE in Corso "
        Dim WhereSiglaProvinceSelezionate As String = ""
        If Me.WaitManager.IsSplashFormVisible = False Then Me.WaitManager.ShowWaitForm()

        Me.WaitManager.SetWaitFormDescription(Descrizione)
        Dim WherecodScuolaSelezionati As String = ""
        ' RECUPERA GLI ID SELEZIONATI SULLA GRIGLIA DEL
        '  CLASSE e SEZIONE
        GetWhereCodScuola(WherecodScuolaSelezionati)
        If WherecodScuolaSelezionati.Trim.Length = 0 Then
            If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
            MessageBox.Show("Nessun Codice Scuola Selezionato", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' For example, codes A1 and B2 with sub-agent 7 give " CodScuola in ('A1','B2') And
        ' idSubAgente=7".
        WhereSiglaProvinceSelezionate = " CodScuola in (" & WherecodScuolaSelezionati & ")"

        Dim Agente As Integer = _IdSubAgenteSelezionato
        If Agente > 0 Then
            WhereSiglaProvinceSelezionate = WhereSiglaProvinceSelezionate & " And idSubAgente=" & Agente
        End If
        Errori._GenericError = ""
        ' The adoptions cache is loaded only when it is Nothing; a table that is already loaded is
        ' used as it is.
        If STRUTTURE.InfoDataTable.DATI.Adozioni._DtAdozioniLibriStampe Is Nothing Then CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibri(InfoAzienda._DatiAziendali, Errori._GenericError)
        Dim viRes As DataTable
        With New STRUTTURE.InfoDataTable.DATI.Adozioni
            Dim _dwStampa As DataView = ._DtAdozioniLibriStampe.AsDataView
            _dwStampa.RowFilter = ""
            ' The sort given to the constructor is replaced by the Sort set on the next line, so
            ' the copy is ordered by Materia and then Titolo.
            Dim _dwStampa1 As New DataView(._DtAdozioniLibriStampe, WhereSiglaProvinceSelezionate, "CodScuola,Classe,Sezione", DataViewRowState.CurrentRows)
            _dwStampa1.Sort = "Materia,Titolo"
            viRes = _dwStampa1.ToTable
            ' With global year Y the value is Y-5. The filter selects rows with 0 < AnnoAdo <= Y-5
            ' and those rows are removed, so rows with AnnoAdo 0 or later than Y-5 stay.
            Dim annoMeno4 As Integer = STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale - 5
            Dim fil As String = String.Format("[AnnoAdo] <= {0} and [AnnoAdo]> {1}", annoMeno4, 0)
            Dim filtered() As DataRow = viRes.[Select](fil)

            For Each dr As DataRow In filtered
                viRes.Rows.Remove(dr)
            Next
            ' Commits the removals so the copy carries no pending row states into the preview.
            viRes.AcceptChanges()

            ' Header values are repeated on every row: company name, the school year written as
            ' Y/Y+1, program version and the year Y.
            viRes.Columns.Add("RagioneSociale", Type.GetType("System.String"))
            viRes.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
            viRes.Columns.Add("Versione", Type.GetType("System.String"))
            viRes.Columns.Add("AnnoSociale", Type.GetType("System.Int32"))
            Dim i1 As Integer = 0
            For i1 = 0 To viRes.Rows.Count - 1
                viRes.Rows(i1)("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
                viRes.Rows(i1)("AnnoScolastico") = STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale & "/" & (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1)
                viRes.Rows(i1)("Versione") = InfoUtente.Version
                viRes.Rows(i1)("AnnoSociale") = STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale

            Next
        End With

        If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()

        Dim frm As New FrmAntePrimaStampe("StampaStaticheMAMS_Griglia", False, "", viRes.AsDataView, Nothing, False, False, "", "")
        frm.ShowDialog(Me)
        frm.Dispose()
        If Me.WaitManager.IsSplashFormVisible Then Me.WaitManager.CloseWaitForm()
        _inLoading = False
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Clears the town search text with the handlers muted; the town list is rebuilt only when the
    ''' box is validated.
    ''' </summary>
    Private Sub TxtRicercaPerComune_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtRicercaPerComune.ButtonCustomClick
        _inLoading = True
        TxtRicercaPerComune.Text = ""
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Leaving the town search box rebuilds the towns from the ticked provinces and the new text,
    ''' which also re-ticks all towns and rebuilds the schools.
    ''' </summary>
    Private Sub TxtRicercaPerComune_Validated(sender As Object, e As EventArgs) Handles TxtRicercaPerComune.Validated
        Dim WhereIdProvinceSelezionate As String = ""
        Dim WhereSiglaProvinceSelezionate As String = ""
        GetWhereidProvincia(WhereIdProvinceSelezionate, WhereSiglaProvinceSelezionate)
        ConnettiComuni(WhereIdProvinceSelezionate)
    End Sub
    ''' <summary>
    ''' Clears the province search text only. The province grid filter is rebuilt by
    ''' ApplicaFiltriProvince, which runs at start-up and on a sub-agent change.
    ''' </summary>
    Private Sub TextRicercaProvince_ButtonCustomClick(sender As Object, e As EventArgs) Handles TextRicercaProvince.ButtonCustomClick
        _inLoading = True
        TextRicercaProvince.Text = ""
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Reads the new sub-agent id from the selected lookup row. If there is no row, or its id
    ''' cannot be converted, the Catch leaves -1, meaning no sub-agent. The province, town and
    ''' school chain is then reloaded.
    ''' </summary>
    Private Sub SLE_SubAgente_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_SubAgente.EditValueChanged
        If _inLoading = True Then Exit Sub

        _IdSubAgenteSelezionato = -1
        Try
            Dim rowView As Object = SLE_SubAgente.GetSelectedDataRow()
            _IdSubAgenteSelezionato = CInt((rowView("id")).ToString)
        Catch ex As Exception
            _IdSubAgenteSelezionato = -1
        End Try

        ChiamaCambiaSubAgente()
    End Sub
    Private Sub cmd_SelezionaTutti_PROV_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTutti_PROV.Click
        SelezionaTutteLeProvince()
    End Sub
    Private Sub cmd_DeselezionaTuttiPROV_Click(sender As Object, e As EventArgs) Handles cmd_DeselezionaTuttiPROV.Click
        DeselezionaTutteLeProvince()
    End Sub
    ''' <summary>
    ''' Each ticked report box runs its own print, in the order MAMM, summary, MAMS.
    ''' </summary>
    Private Sub CmStampElenco_Click(sender As Object, e As EventArgs) Handles CmStampElenco.Click
        If ck_StampaMAMM.Checked = True Then AvviaStampaMAMM()
        If Ck_StampaRiepilogo.Checked = True Then AvviaStampaRIEPILOGO()
        If ck_StampaMAMS.Checked = True Then AvviaStampaMAMS()

    End Sub
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub cmd_SelezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTutti.Click
        SelezionaTuttiiComuni()
    End Sub
    Private Sub cmd_DeselezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_DeselezionaTutti.Click
        DeselezionaTuttiiComuni()
    End Sub
    Private Sub Cmd_InvertiSelezione_Click(sender As Object, e As EventArgs) Handles Cmd_InvertiSelezione.Click
        invertiSelezione()
    End Sub
    Private Sub cmd_SelezionaTuttiSCuole_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTuttiSCuole.Click
        SelezionaTuttelePresidenze()
    End Sub
    Private Sub cmd_SelezionaScuole_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaScuole.Click
        DeSelezionaTuttelePresidenze()
    End Sub
    Private Sub cmd_SelezionaTuttiMaterie_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTuttiMaterie.Click
        SelezionatutteMaterie()
    End Sub
    Private Sub cmd_SelezionaMaterie_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaMaterie.Click
        DeSelezionatutteMaterie()
    End Sub
    ''' <summary>
    ''' Fires after the user commits a province tick and cascades to the towns and schools, unless
    ''' code is writing the cells.
    ''' </summary>
    Private Sub IGridProvince_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles IGridProvince.AfterCommitEdit
        If _inLoading = True Then Exit Sub
        ApplicaCheckProvincia()
    End Sub
    ''' <summary>
    ''' Fires after the user commits a town tick and rebuilds the schools, unless code is writing
    ''' the cells.
    ''' </summary>
    Private Sub dgvComuni_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles dgvComuni.AfterCommitEdit
        If _inLoading = True Then Exit Sub
        ApplicaCheckComuni()
    End Sub
    ''' <summary>
    ''' Cancel hides the search control. For customer and agent searches both branches leave
    ''' _inLoading False.
    ''' </summary>
    Private Sub URicerche_RequestCommand(sender As Object, sCommand As GrigliaTemplate.Eventi, ByVal e As System.EventArgs) Handles URicerche.RequestCommand
        Select Case sCommand
            Case GrigliaTemplate.Eventi.Cancel_Ricerca_Esterna
                URicerche.Visible = False
                Select Case URicerche.GetInterfaccia
                    Case TipoTabelle.Gestione.Cliente, TipoTabelle.Gestione.Agente
                        _inLoading = False
                End Select
            Case GrigliaTemplate.Eventi.Conferma_Ricerca_Esterna
                Select Case URicerche.GetInterfaccia
                    Case TipoTabelle.Gestione.Cliente, TipoTabelle.Gestione.Agente
                        _inLoading = True
                        _inLoading = False
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' All three report checkboxes route to ControllaCheckSinistra, which ignores changes made
    ''' while _inLoading is True.
    ''' </summary>
    Private Sub ck_StampaMAMM_CheckedChanged(sender As Object, e As EventArgs) Handles ck_StampaMAMM.CheckedChanged
        If _inLoading = True Then Exit Sub
        ControllaCheckSinistra()
    End Sub
    Private Sub ck_StampaMAMS_CheckedChanged(sender As Object, e As EventArgs) Handles ck_StampaMAMS.CheckedChanged
        If _inLoading = True Then Exit Sub
        ControllaCheckSinistra()
    End Sub
    Private Sub Ck_StampaRiepilogo_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_StampaRiepilogo.CheckedChanged
        If _inLoading = True Then Exit Sub
        ControllaCheckSinistra()
    End Sub
    ''' <summary>
    ''' Resizes Panel_Right when the side panel opens or closes, keeping its top and height. With a
    ''' form width of 1400, expanded it starts at x 526 and is 1400 - 520 - 36 = 844 wide; collapsed
    ''' it starts at x 36 and is 1400 - 36 = 1364 wide.
    ''' </summary>
    Private Sub Panel_AltriDati_ExpandedChanged(sender As Object, e As DevComponents.DotNetBar.ExpandedChangeEventArgs) Handles panel_Atridati.ExpandedChanged
        If _inLoading = True Then Exit Sub
        Dim s As New Size
        s = New Size
        Dim p As New Point
        p = New Point

        If panel_Atridati.Expanded = True Then

            p.X = _xLocationOpen
            p.Y = Panel_Right.Location.Y
            s.Width = Me.Width - _xlarghezzaPanel - 36
            s.Height = Panel_Right.Height
        Else

            p.X = _xLocationClose
            p.Y = Panel_Right.Location.Y
            s.Width = Me.Width - 36
            s.Height = Panel_Right.Height
        End If

        Panel_Right.Location = p
        Panel_Right.Size = s
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Only buttons with a Tag are handled. The DEL button clears the text, sets no sub-agent and
    ''' reloads the chain for all provinces.
    ''' </summary>
    Private Sub SLE_SubAgente_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_SubAgente.ButtonClick
        Dim obj As DevExpress.XtraEditors.Controls.EditorButton
        obj = e.Button
        If obj.Tag Is Nothing Then Exit Sub
        Select Case obj.Tag.ToString
            Case "DEL"
                SLE_SubAgente.Text = ""
                _IdSubAgenteSelezionato = -1
                ChiamaCambiaSubAgente()

        End Select


    End Sub
End Class
