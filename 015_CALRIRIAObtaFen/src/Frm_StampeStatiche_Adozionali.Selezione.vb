' Keeps the editor and subject selections of a statistics printout form in step with the check
' boxes of its grids. Each bulk action sets or clears one check column across the editor grid. It
' then rebuilds _ArrayIndiciEditori or _ArrayIndiciMaterie from scratch out of the rows whose
' "sel" box is on, and refreshes the comma-separated code string and the statistic results in that
' order. The _inLoading flag is raised for the whole bulk change and lowered only at the end. A
' filter routine reapplies the editor search text to _DwEditoriAdozionali and redraws the
' selection and school-type marks row by row. Option Compare Text makes every = string comparison
' here case-insensitive, including the code and subject-name matches used to find list entries.
Option Compare Text
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraTreeList
Imports CALRIRIA.APPLICATIONS.UTENTE
Imports CALRIRIA.DATABASE
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.ORDINI
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.Statistiche
Imports CALRIRIA.STRUTTURE.TipoScuola
Imports CALRIRIA.Stampe.UTENTE
Imports CALRIRIA.UTILITY
Imports EvteRio.Windows.iGridLib
Partial Public Class Frm_StampeStatiche_Adozionali
	Inherits DevComponents.DotNetBar.OfficeForm

#Region " Variables"

#End Region
#Region " Funzioni a pulsante "
	''' <summary>
	''' Seleziona tutti gli editori del mio appunto nella griglia degli editori
	''' </summary>
	Private Sub SelezionaTutteEE()
		' Sets the EE column on every editor row whose EE cell is not painted Silver, then
		' rebuilds the selected-editors list from the rows whose "sel" box is on. An empty grid
		' returns at once, leaving _inLoading and the list untouched.
		If dgvEditori.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		'Svuoto l'array degli indici dei selezionati
		If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then _ArrayIndiciEditori = New List(Of Editori)
		For r = 0 To dgvEditori.Rows.Count - 1
			' Silver cells keep their value, so a bulk action never changes them.
			If dgvEditori.Rows(r).Cells.Item("EE").BackColor <> Color.Silver Then
				dgvEditori.Rows(r).Cells.Item("EE").Value = True
				'l'editore è selezionato e va inserito nell'array
				If dgvEditori.Rows(r).Cells.Item("sel").Value = True Then
					' The new entry copies the row's EE, MM and SS values after this row was
					' updated, so the list holds the flag just set alongside the untouched ones.
					Dim x As New Editori(dgvEditori.Rows(r).Cells.Item("coded").Value, dgvEditori.Rows(r).Cells.Item("EDITORE").Value, dgvEditori.Rows(r).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(r).Cells.Item("Gruppo").Value, dgvEditori.Rows(r).Cells.Item("isgruppo").Value, dgvEditori.Rows(r).Cells.Item("SS").Value, dgvEditori.Rows(r).Cells.Item("MM").Value, dgvEditori.Rows(r).Cells.Item("EE").Value)
					_ArrayIndiciEditori.Add(x)
				End If
			End If
		Next
		' Order matters: the code string must be rebuilt from the fresh list before the statistics
		' are recomputed.
		ControllaCodiciEditoriSelezionati()
		PopolaRisultatiStatistici()
		_inLoading = False
	End Sub
	''' <summary>
	''' Deseleziona tutti gli editori del mio appunto nella griglia degli editori
	''' </summary>
	Private Sub DeSelezionaTutteEE()
		' Same flow as SelezionaTutteEE but clears EE. Rows with "sel" on are still added to the
		' list, now carrying EE = False.
		If dgvEditori.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		'Svuoto l'array degli indici dei selezionati
		If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then _ArrayIndiciEditori = New List(Of Editori)
		For r = 0 To dgvEditori.Rows.Count - 1
			If dgvEditori.Rows(r).Cells.Item("EE").BackColor <> Color.Silver Then
				dgvEditori.Rows(r).Cells.Item("EE").Value = False
				'l'editore è selezionato e va inserito nell'array
				If dgvEditori.Rows(r).Cells.Item("sel").Value = True Then
					Dim x As New Editori(dgvEditori.Rows(r).Cells.Item("coded").Value, dgvEditori.Rows(r).Cells.Item("EDITORE").Value, dgvEditori.Rows(r).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(r).Cells.Item("Gruppo").Value, dgvEditori.Rows(r).Cells.Item("isgruppo").Value, dgvEditori.Rows(r).Cells.Item("SS").Value, dgvEditori.Rows(r).Cells.Item("MM").Value, dgvEditori.Rows(r).Cells.Item("EE").Value)
					_ArrayIndiciEditori.Add(x)
				End If
			End If
		Next
		ControllaCodiciEditoriSelezionati()
		PopolaRisultatiStatistici()
		_inLoading = False
	End Sub
	''' <summary>
	''' Seleziona tutti gli editori del mio appunto nella griglia degli editori
	''' </summary>
	Private Sub SelezionaTuttiMM()
		' Same flow for the MM column. Once the statistics are refreshed, it also shows " TUTTI"
		' in the selection label.
		If dgvEditori.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		'Svuoto l'array degli indici dei selezionati
		If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then _ArrayIndiciEditori = New List(Of Editori)
		For r = 0 To dgvEditori.Rows.Count - 1
			If dgvEditori.Rows(r).Cells.Item("MM").BackColor <> Color.Silver Then
				dgvEditori.Rows(r).Cells.Item("MM").Value = True
				'l'editore è selezionato e va inserito nell'array
				If dgvEditori.Rows(r).Cells.Item("sel").Value = True Then
					Dim x As New Editori(dgvEditori.Rows(r).Cells.Item("coded").Value, dgvEditori.Rows(r).Cells.Item("EDITORE").Value, dgvEditori.Rows(r).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(r).Cells.Item("Gruppo").Value, dgvEditori.Rows(r).Cells.Item("isgruppo").Value, dgvEditori.Rows(r).Cells.Item("SS").Value, dgvEditori.Rows(r).Cells.Item("MM").Value, dgvEditori.Rows(r).Cells.Item("EE").Value)
					_ArrayIndiciEditori.Add(x)
				End If
			End If
		Next
		ControllaCodiciEditoriSelezionati()
		PopolaRisultatiStatistici()
		LabelEditoriSelezionati.Text = " TUTTI"
		_inLoading = False
	End Sub
	''' <summary>
	''' DeSeleziona tutti gli editori del mio appunto nella griglia degli editori
	''' </summary>
	Private Sub DeSelezionaTuttiMM()
		' Clears MM on every non-Silver row and rebuilds the list from the "sel" rows with their
		' updated flags.
		If dgvEditori.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		'Svuoto l'array degli indici dei selezionati
		If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then _ArrayIndiciEditori = New List(Of Editori)
		For r = 0 To dgvEditori.Rows.Count - 1
			If dgvEditori.Rows(r).Cells.Item("MM").BackColor <> Color.Silver Then
				dgvEditori.Rows(r).Cells.Item("MM").Value = False
				'l'editore è selezionato e va inserito nell'array
				If dgvEditori.Rows(r).Cells.Item("sel").Value = True Then
					Dim x As New Editori(dgvEditori.Rows(r).Cells.Item("coded").Value, dgvEditori.Rows(r).Cells.Item("EDITORE").Value, dgvEditori.Rows(r).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(r).Cells.Item("Gruppo").Value, dgvEditori.Rows(r).Cells.Item("isgruppo").Value, dgvEditori.Rows(r).Cells.Item("SS").Value, dgvEditori.Rows(r).Cells.Item("MM").Value, dgvEditori.Rows(r).Cells.Item("EE").Value)
					_ArrayIndiciEditori.Add(x)
				End If
			End If
		Next
		ControllaCodiciEditoriSelezionati()
		PopolaRisultatiStatistici()
		_inLoading = False
	End Sub
	''' <summary>
	''' Seleziona tutti gli editori del mio appunto nella griglia degli editori
	''' </summary>
	Private Sub SelezionaTuttiSU()
		' Sets SS on every non-Silver row, then rebuilds the list and refreshes codes and
		' statistics in the same order as the other bulk actions.
		If dgvEditori.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		'Svuoto l'array degli indici dei selezionati
		If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then _ArrayIndiciEditori = New List(Of Editori)
		For r = 0 To dgvEditori.Rows.Count - 1
			If dgvEditori.Rows(r).Cells.Item("SS").BackColor <> Color.Silver Then
				dgvEditori.Rows(r).Cells.Item("SS").Value = True
				'l'editore è selezionato e va inserito nell'array
				If dgvEditori.Rows(r).Cells.Item("sel").Value = True Then
					Dim x As New Editori(dgvEditori.Rows(r).Cells.Item("coded").Value, dgvEditori.Rows(r).Cells.Item("EDITORE").Value, dgvEditori.Rows(r).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(r).Cells.Item("Gruppo").Value, dgvEditori.Rows(r).Cells.Item("isgruppo").Value, dgvEditori.Rows(r).Cells.Item("SS").Value, dgvEditori.Rows(r).Cells.Item("MM").Value, dgvEditori.Rows(r).Cells.Item("EE").Value)
					_ArrayIndiciEditori.Add(x)
				End If
			End If
		Next
		ControllaCodiciEditoriSelezionati()
		PopolaRisultatiStatistici()
		_inLoading = False
	End Sub
	''' <summary>
	''' DeSeleziona tutti gli editori del mio appunto nella griglia degli editori
	''' </summary>
	Private Sub DeSelezionaTuttiSU()
		' Clears SS on every non-Silver row, then rebuilds the list from the "sel" rows, which now
		' carry SS = False.
		If dgvEditori.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		'Svuoto l'array degli indici dei selezionati
		If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then _ArrayIndiciEditori = New List(Of Editori)
		For r = 0 To dgvEditori.Rows.Count - 1
			If dgvEditori.Rows(r).Cells.Item("SS").BackColor <> Color.Silver Then
				dgvEditori.Rows(r).Cells.Item("SS").Value = False
				'l'editore è selezionato e va inserito nell'array
				If dgvEditori.Rows(r).Cells.Item("sel").Value = True Then
					Dim x As New Editori(dgvEditori.Rows(r).Cells.Item("coded").Value, dgvEditori.Rows(r).Cells.Item("EDITORE").Value, dgvEditori.Rows(r).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(r).Cells.Item("Gruppo").Value, dgvEditori.Rows(r).Cells.Item("isgruppo").Value, dgvEditori.Rows(r).Cells.Item("SS").Value, dgvEditori.Rows(r).Cells.Item("MM").Value, dgvEditori.Rows(r).Cells.Item("EE").Value)
					_ArrayIndiciEditori.Add(x)
				End If
			End If
		Next
		ControllaCodiciEditoriSelezionati()
		PopolaRisultatiStatistici()
		_inLoading = False
	End Sub
	''' <summary>
	''' inverte la selezione degli editori del mio appunto nella griglia degli editori
	''' </summary>
	Private Sub InvertiSelezioneEditori()
		' Flips "sel" on each row whose value is not blank and collects the rows that end up
		' selected. The list is emptied first, so rows that were selected before and are now off
		' drop out.
		If dgvEditori.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		_ArrayIndiciEditori = New List(Of Editori)
		For r = 0 To dgvEditori.Rows.Count - 1
			If dgvEditori.Rows(r).Cells.Item("sel").Value.ToString.Length > 0 Then
				' CInt of the negated Boolean stores -1 for on and 0 for off. For example, a False
				' cell becomes -1, which the comparison with True on the next line treats as
				' selected.
				dgvEditori.Rows(r).Cells.Item("sel").Value = CInt(Not CBool(dgvEditori.Rows(r).Cells.Item("sel").Value))
				'Prendo solo gli editori selzionati escludendo le slezioni sulle scuole
				If dgvEditori.Rows(r).Cells.Item("sel").Value = True AndAlso dgvEditori.Rows(r).Cells.Item("CodEd").Value.ToString.Trim.Length > 0 Then
					Dim x As New Editori(dgvEditori.Rows(r).Cells.Item("coded").Value, dgvEditori.Rows(r).Cells.Item("EDITORE").Value, dgvEditori.Rows(r).Cells.Item("CodRaggruppato").Value, dgvEditori.Rows(r).Cells.Item("Gruppo").Value, dgvEditori.Rows(r).Cells.Item("isgruppo").Value, dgvEditori.Rows(r).Cells.Item("SS").Value, dgvEditori.Rows(r).Cells.Item("MM").Value, dgvEditori.Rows(r).Cells.Item("EE").Value)
					'Verifico se l'editori è preente nell'array
					If _ArrayIndiciEditori.Count > 0 Then
						With CStr(dgvEditori.Rows(r).Cells.Item("coded").Value)
							For Each ed In _ArrayIndiciEditori
								If ed.CODED = .ToString Then
									_ArrayIndiciEditori.Remove(ed)
									' Leaving the loop right after Remove is required, because
									' continuing a For Each over a List after changing it throws.
									Exit For
								End If
							Next
						End With
					End If
					'inserisco l'editore Selezionato
					_ArrayIndiciEditori.Add(x)
				End If
			End If
		Next
		ControllaCodiciEditoriSelezionati()
		PopolaRisultatiStatistici()
		_inLoading = False
	End Sub
#Region "MACROWEBSERVICE"
	''' <summary>
	''' Seleziona tutte le materie del mio appunto nella griglia delle materie
	''' </summary>
	Private Sub SelezionaTutteLeMaterie()
		' Turns on "sel" for every subject row and rebuilds _ArrayIndiciMaterie with one entry per
		' row, built from its discipline and type. Unlike the editor routines, no statistics
		' refresh happens here.
		If dgvMaterie.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		'Svuoto l'array degli indici dei selezionati
		If _ArrayIndiciMaterie IsNot Nothing OrElse _ArrayIndiciMaterie.Count > 0 Then _ArrayIndiciMaterie = New List(Of Materie)
		For r = 0 To dgvMaterie.Rows.Count - 1
			dgvMaterie.Rows(r).Cells.Item("sel").Value = True
			'Carico la materia
			Dim n As String = dgvMaterie.Rows(r).Cells.Item("disciplina").Value
			Dim t As String = dgvMaterie.Rows(r).Cells.Item("Tipo").Value
			Dim x As New Materie(n, t)
			_ArrayIndiciMaterie.Add(x)
		Next
		LabelEditoriSelezionati.Text = " TUTTE"
		_inLoading = False
	End Sub
	''' <summary>
	''' DeSeleziona tutte le materie del mio appunto nella griglia delle materie
	''' </summary>
	Private Sub DeselezionaTuttiLeMaterie()
		' Clears "sel" on every subject row and starts a new subject list. It then refreshes the
		' subject statistics and shows a none-selected label.
		If dgvMaterie.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		'Svuoto l'array degli indici dei selezionati
		If _ArrayIndiciEditori IsNot Nothing OrElse _ArrayIndiciEditori.Count > 0 Then _ArrayIndiciMaterie = New List(Of Materie)
		For r = 0 To dgvMaterie.Rows.Count - 1
			dgvMaterie.Rows(r).Cells.Item("sel").Value = False
		Next
		PopolaRisultatiStatisticiMaterie()
		LabelEditoriSelezionati.Text = " Nessuna Materia Selezionata"
		_inLoading = False
	End Sub
	''' <summary>
	''' inverte la selezione delle materie del mio appunto nella griglia delle materie
	''' </summary>
	Private Sub InvertiSelezioneMaterie()
		' Flips "sel" on each non-blank subject row and collects those now on that have a
		' non-blank discipline. Matching an existing entry by discipline name keeps each name in
		' the list at most once.
		If dgvMaterie.Rows.Count = 0 Then Exit Sub
		_inLoading = True
		_ArrayIndiciMaterie = New List(Of Materie)
		For r = 0 To dgvMaterie.Rows.Count - 1
			If dgvMaterie.Rows(r).Cells.Item("sel").Value.ToString.Length > 0 Then
				' Same -1/0 toggle as for editors: an off cell becomes -1 and is then seen as
				' selected.
				dgvMaterie.Rows(r).Cells.Item("sel").Value = CInt(Not CBool(dgvMaterie.Rows(r).Cells.Item("sel").Value))
				'Prendo solo le materie selezionate
				If dgvMaterie.Rows(r).Cells.Item("sel").Value = True AndAlso dgvMaterie.Rows(r).Cells.Item("Disciplina").Value.ToString.Trim.Length > 0 Then
					'Carico la materia
					Dim n As String = dgvMaterie.Rows(r).Cells.Item("disciplina").Value
					Dim t As String = dgvMaterie.Rows(r).Cells.Item("Tipo").Value
					Dim mat As New Materie(n, t)

					'Verifico se la materia è presente nell'array
					If _ArrayIndiciMaterie.Count > 0 Then
						With CStr(dgvMaterie.Rows(r).Cells.Item("disciplina").Value)
							For Each dis In _ArrayIndiciMaterie
								If dis.Materia = .ToString Then
									_ArrayIndiciMaterie.Remove(dis)
									' Exit right after Remove so the For Each does not continue
									' over a changed List.
									Exit For
								End If
							Next
						End With
					End If
					'inserisco la materia Selezionata
					_ArrayIndiciMaterie.Add(mat)
				End If
			End If
		Next
		' The label lists the selected names joined by " - " with a trailing separator; for
		' example, Storia and Arte give "Storia - Arte - ". An empty list shows "NESSUNA".
		LabelEditoriSelezionati.Text = ""
		If _ArrayIndiciMaterie.Count = 0 Then
			LabelEditoriSelezionati.Text = "NESSUNA"
		Else
			For ie = 0 To _ArrayIndiciMaterie.Count - 1
				LabelEditoriSelezionati.Text &= _ArrayIndiciMaterie(ie).Materia.ToString.Trim & " - "
			Next
		End If
		_inLoading = False
	End Sub
#End Region
	''' <summary>
	''' Controlla e mantiene aggiornata la stringa dei codici editori selezionati
	''' </summary>
	Private Sub ControllaCodiciEditoriSelezionati()
		' Joins the codes of list entries that are not groups with commas, then drops the final
		' comma. For example, entries A01, a group G1 and B02 give "A01,B02". With no non-group
		' entries the string stays empty, because no comma is found.
		_CodiciEditoriSelezionati = ""
		For counter = 0 To _ArrayIndiciEditori.Count - 1
			If Not _ArrayIndiciEditori(counter).isgruppo Then _CodiciEditoriSelezionati &= _ArrayIndiciEditori(counter).CODED.ToString & ","
		Next
		If _CodiciEditoriSelezionati.Contains(",") = True Then
			_CodiciEditoriSelezionati = _CodiciEditoriSelezionati.Substring(0, _CodiciEditoriSelezionati.Trim.Length - 1)
		End If
	End Sub
#End Region
	Private Sub ApplicaFiltriEditori_old()
		' Clears the view filter and rebuilds it from the stored editor filter plus the search
		' box. It then reconnects the grid and walks the filtered view rows by index, relying on
		' grid row r matching view row r.
		_DwEditoriAdozionali.RowFilter = ""
		Dim filtro As String = _FiltriEditoriAdozionali
		' The regular expression wraps [, ], * and % in brackets so they match literally inside
		' LIKE, and single quotes are doubled. For example, searching 50% yields EDITORE LIKE
		' '%50[%]%'.
		If TxtRicercaPerEditore.Text.Trim.Length > 0 Then filtro += IIf(_FiltriEditoriAdozionali.Trim.Length > 0, " AND ", "") & " EDITORE LIKE '%" & System.Text.RegularExpressions.Regex.Replace(TxtRicercaPerEditore.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
		If filtro.Contains("AND") Then filtro = filtro.Substring(0, filtro.Trim.Length - 3)
		' A blank filter leaves the RowFilter cleared, so every row of the view is shown.
		If filtro.Trim.Length > 0 Then _DwEditoriAdozionali.RowFilter = filtro
		ConnettiGrigliaEditori()
		Dim _DwProvince As DataView = Nothing
		' The province view is only obtained in this loading mode and is used only inside the same
		' mode's branch below. It is the table's DefaultView, so the RowFilter set on it below
		' stays on that shared view after the method ends.
		If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI" Then _DwProvince = _DwProvinceCompletoSwap.Table.DefaultView

		For r = 0 To _DwEditoriAdozionali.Count - 1
			' A row's "sel" box is turned on only when its CODED matches an entry of
			' _ArrayIndiciEditori and off otherwise, so the grid mirrors the list.
			Dim coded = _DwEditoriAdozionali(r).Item("CODED")
			'Gestione della evidenziazione degli editori in griglia deiselezionati
			Dim editore_selezionato As Boolean = False
			For Each ed In _ArrayIndiciEditori
				If ed.CODED = coded Then
					dgvEditori.Rows(r).Cells.Item("sel").Value = True
					editore_selezionato = True
					Exit For
				End If
			Next
			If editore_selezionato = False Then dgvEditori.Rows(r).Cells.Item("sel").Value = False

			If _GruppoCaricamentoGriglia = "CARICAMENTOGRIGLIA_MIEADOZIONI" Then
				_DwProvince.RowFilter = ""
				' Narrows the province records to the current editor; for example, code A01 gives
				' the filter Coded='A01'.
				_DwProvince.RowFilter = "Coded='" & coded & "'"
				' For each province ticked in IGridProvince, any record of this editor in that
				' province with a school flag on turns the matching column on. This loop only ever
				' sets columns to True, never back to False.
				For ri = 0 To IGridProvince.Rows.Count - 1
					If IGridProvince.Rows(ri).Cells.Item("SEL").Value = True Then
						For i = 0 To _DwProvince.Count - 1
							' The nested single-line If requires both the school flag and the
							' matching province id before setting the column.
							If _DwProvince(i).Item("SCUOLEEE") = True Then If _DwProvince(i).Item("idProvincia").ToString.Trim = IGridProvince.Rows(ri).Cells.Item("idProvincia").Value.ToString.Trim Then dgvEditori.Rows(r).Cells.Item("EE").Value = True
							If _DwProvince(i).Item("SCUOLEMM") = True Then If _DwProvince(i).Item("idProvincia").ToString.Trim = IGridProvince.Rows(ri).Cells.Item("idProvincia").Value.ToString.Trim Then dgvEditori.Rows(r).Cells.Item("MM").Value = True
							If _DwProvince(i).Item("SCUOLESU") = True Then If _DwProvince(i).Item("idProvincia").ToString.Trim = IGridProvince.Rows(ri).Cells.Item("idProvincia").Value.ToString.Trim Then dgvEditori.Rows(r).Cells.Item("SS").Value = True
						Next
					End If
				Next
				' Columns still False after the scan get the igC_Checked_enable style, while
				' columns set to True keep their current style.
				If dgvEditori.Rows(r).Cells.Item("EE").Value = False Then dgvEditori.Rows(r).Cells.Item("EE").Style = igC_Checked_enable
				If dgvEditori.Rows(r).Cells.Item("MM").Value = False Then dgvEditori.Rows(r).Cells.Item("MM").Style = igC_Checked_enable
				If dgvEditori.Rows(r).Cells.Item("SS").Value = False Then dgvEditori.Rows(r).Cells.Item("SS").Style = igC_Checked_enable
			Else
				' Outside that mode every row takes the same three flags from
				' TipoScuola.AgenziaFlag, and the columns left False get the igC_Checked style.
				dgvEditori.Rows(r).Cells.Item("EE").Value = TipoScuola.AgenziaFlag.ScuoleEE
				dgvEditori.Rows(r).Cells.Item("MM").Value = TipoScuola.AgenziaFlag.ScuoleMM
				dgvEditori.Rows(r).Cells.Item("SS").Value = TipoScuola.AgenziaFlag.ScuoleSU
				If dgvEditori.Rows(r).Cells.Item("EE").Value = False Then dgvEditori.Rows(r).Cells.Item("EE").Style = igC_Checked
				If dgvEditori.Rows(r).Cells.Item("MM").Value = False Then dgvEditori.Rows(r).Cells.Item("MM").Style = igC_Checked
				If dgvEditori.Rows(r).Cells.Item("SS").Value = False Then dgvEditori.Rows(r).Cells.Item("SS").Style = igC_Checked
			End If
		Next
		_inLoading = False
	End Sub
End Class
