' Event handlers for the sub-agent commission panel, all working on five form-level DataTables
' (iDtDiscipline, iDtEditori, iDtProvince, iDtCodIsbn, iDtTipoScuola) and the iGrids that show
' them. Add buttons check that a sub-agent code is present before opening ApriRicerca for a table
' kind. Delete buttons pass each selected row's SCELTA value to CancellaRiga, then refill the grid
' from its table. Header controls copy one value into the same column of every row of all five
' tables, and grid double-clicks and committed edits write each change to both the grid cell and
' the table row at the same index, so grid order must match table order. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text
Imports CALRIRIA.COSTANTI
Imports DevComponents.DotNetBar
Imports CALRIRIA.CARICAMENTODATI
Imports EvteRio.Windows.iGridLib

Partial Public Class Frm_SubAgente_PannelloProvvigioni
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "AGGIUNTA ED ELIMINAZIONE DISCIPLINE-EDITORI- CODICI ISBN- PROVINCE- "

    ''' <summary>
    ''' Requires a sub-agent first; Trim means a code of only spaces counts as empty, and focus
    ''' moves to the sub-agent name box so the user can pick one. Any exception from the search
    ''' window is shown as an error box instead of reaching the caller.
    ''' </summary>
    Private Sub CMDADDEDITORE_Click(sender As Object, e As EventArgs) Handles CMDADDEDITORE.Click
        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
            MessageBox.Show("Selezionare prima il Sub Agente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtSubAgenzia.Focus()
            Exit Sub
        End If

        Try
            ApriRicerca(Interfacce.TipoTabelle.Gestione.EditoriPerAgenzia)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Removes the selected publisher rows. With no selection it only warns. Otherwise each
    ''' selected row's SCELTA value goes to CancellaRiga with the EditoriPerAgenzia kind, and the
    ''' grid is rebuilt from iDtEditori so it shows the table's state after the deletions.
    ''' </summary>
    Private Sub cmdDelEditori_Click(sender As Object, e As EventArgs) Handles cmdDelEditori.Click
        If Me.IGrid_EDITORI.SelectedRows.Count = 0 Then
            MessageBox.Show("Non si è selezionata alcuna riga da elenco EDitori da Cancellare", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The grid is refilled only after this loop, so SelectedRows still holds the rows selected
        ' at click time while CancellaRiga runs.
        For i As Integer = 0 To Me.IGrid_EDITORI.SelectedRows.Count - 1
            CancellaRiga(Me.IGrid_EDITORI.SelectedRows(i).Cells("SCELTA").Value, Interfacce.TipoTabelle.Gestione.EditoriPerAgenzia)
        Next

        Me.IGrid_EDITORI.FillWithData(iDtEditori)
        ' The count is read after the refill, so with 3 rows left the caption becomes "EDITORI-
        ' FILTRI (3)".
        Me.Label_editori.Text = "EDITORI- FILTRI (" & Me.IGrid_EDITORI.Rows.Count & ")"

    End Sub


    ''' <summary>
    ''' Same guard and error handling as the publisher add button, but opens the search for ISBN
    ''' codes for the agency.
    ''' </summary>
    Private Sub CMDADDISBN_Click(sender As Object, e As EventArgs) Handles CMDADDISBN.Click
        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
            MessageBox.Show("Selezionare prima il Sub Agente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtSubAgenzia.Focus()
            Exit Sub
        End If

        Try
            ApriRicerca(Interfacce.TipoTabelle.Gestione.CodiciISBNPerAgenzia)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same delete-then-refill sequence as for publishers, using the CodiciISBNPerAgenzia kind and
    ''' iDtCodIsbn as the source for the refilled grid and the caption count.
    ''' </summary>
    Private Sub CMDdelISBN_Click(sender As Object, e As EventArgs) Handles CMDdelISBN.Click
        If Me.IGrid_ISBN.SelectedRows.Count = 0 Then
            MessageBox.Show("Non si è selezionata alcuna riga da elenco ISBN da Cancellare", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        For i As Integer = 0 To Me.IGrid_ISBN.SelectedRows.Count - 1
            CancellaRiga(Me.IGrid_ISBN.SelectedRows(i).Cells("SCELTA").Value, Interfacce.TipoTabelle.Gestione.CodiciISBNPerAgenzia)
        Next

        Me.IGrid_ISBN.FillWithData(iDtCodIsbn)
        Me.Label_CodIsbn.Text = "CODICI ISBN- FILTRI (" & Me.IGrid_ISBN.Rows.Count & ")"

    End Sub

    ''' <summary>
    ''' Same guard as the other add buttons; opens the search for school types for the agency.
    ''' </summary>
    Private Sub CMDADDTIPOSCUOLA_Click(sender As Object, e As EventArgs) Handles CMDADDTIPOSCUOLA.Click

        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
            MessageBox.Show("Selezionare prima il Sub Agente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtSubAgenzia.Focus()
            Exit Sub
        End If

        Try
            ApriRicerca(Interfacce.TipoTabelle.Gestione.TipoScuolaPerAgenzia)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected school-type rows through CancellaRiga, then rebuilds IGrid_TIPOsCUOLA
    ''' from iDtTipoScuola and shows the new row count in the caption.
    ''' </summary>
    Private Sub CMDdeltiposcuola_Click(sender As Object, e As EventArgs) Handles CMDdeltiposcuola.Click
        If Me.IGrid_TIPOsCUOLA.SelectedRows.Count = 0 Then
            MessageBox.Show("Non si è selezionata alcuna riga da elenco TIPO SCUOLA da Cancellare", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        For i As Integer = 0 To Me.IGrid_TIPOsCUOLA.SelectedRows.Count - 1
            CancellaRiga(Me.IGrid_TIPOsCUOLA.SelectedRows(i).Cells("SCELTA").Value, Interfacce.TipoTabelle.Gestione.TipoScuolaPerAgenzia)
        Next

        Me.IGrid_TIPOsCUOLA.FillWithData(iDtTipoScuola)
        Me.Label_TipoScuola.Text = "TIPO SCUOLA- FILTRI (" & Me.IGrid_TIPOsCUOLA.Rows.Count & ")"

    End Sub

#End Region

#Region "TOGGLE  Abbattimento PERCENTUALE DI PROVVIGIONE"
    ''' <summary>
    ''' Skipped while _InLoading is True, so setting the checkbox while loading data does not
    ''' overwrite the possesso values just loaded into the tables. After loading, each toggle sets
    ''' possesso to the checkbox state on every row of all five tables, replacing any per-row value.
    ''' </summary>
    Private Sub CK_POSSESSO_MANUALE_CheckedChanged(sender As Object, e As EventArgs) Handles CK_POSSESSO_MANUALE.CheckedChanged
        If _InLoading = True Then Exit Sub

        ' Green marks the checked state and red the unchecked one; only the caption colour
        ' changes, not the text.
        If Me.CK_POSSESSO_MANUALE.Checked = True Then
            Me.CK_POSSESSO_MANUALE.TextColor = Color.DarkGreen
        Else
            Me.CK_POSSESSO_MANUALE.TextColor = Color.Red
        End If


        ' This handler dereferences all five tables without a Nothing check, so they must already
        ' be created when the user can toggle the box.
        If iDtDiscipline.Rows.Count > 0 Then
            For w As Integer = 0 To iDtDiscipline.Rows.Count - 1
                iDtDiscipline.Rows(w)("possesso") = Me.CK_POSSESSO_MANUALE.Checked
            Next
        End If

        If iDtEditori.Rows.Count > 0 Then
            For w As Integer = 0 To iDtEditori.Rows.Count - 1
                iDtEditori.Rows(w)("possesso") = Me.CK_POSSESSO_MANUALE.Checked
            Next
        End If

        If iDtProvince.Rows.Count > 0 Then
            For w As Integer = 0 To iDtProvince.Rows.Count - 1
                iDtProvince.Rows(w)("possesso") = Me.CK_POSSESSO_MANUALE.Checked
            Next
        End If

        If iDtCodIsbn.Rows.Count > 0 Then
            For w As Integer = 0 To iDtCodIsbn.Rows.Count - 1
                iDtCodIsbn.Rows(w)("possesso") = Me.CK_POSSESSO_MANUALE.Checked
            Next
        End If

        If iDtTipoScuola.Rows.Count > 0 Then
            For w As Integer = 0 To iDtTipoScuola.Rows.Count - 1
                iDtTipoScuola.Rows(w)("possesso") = Me.CK_POSSESSO_MANUALE.Checked
            Next
        End If
    End Sub

#End Region

#Region "MAGGIORAZIONE DI PERCENTUALE DI PROVVIGIONE"

    ''' <summary>
    ''' Validated fires after the spin control loses focus and passes validation, so the value
    ''' spreads only when the user leaves the field, not on each keystroke. Example: entering 10
    ''' sets Abbattimento to 10 on every row of all five tables, replacing values set per row. Each
    ''' table is checked for Nothing, so this handler can also run before the tables exist.
    ''' </summary>
    Private Sub d_Abbattimento_Validated(sender As Object, e As EventArgs) Handles d_Abbattimento.Validated
        If Not iDtDiscipline Is Nothing Then
            If iDtDiscipline.Rows.Count > 0 Then
                For w As Integer = 0 To iDtDiscipline.Rows.Count - 1
                    iDtDiscipline.Rows(w)("Abbattimento") = d_Abbattimento.Value
                Next
            End If
        End If

        If Not iDtEditori Is Nothing Then
            If iDtEditori.Rows.Count > 0 Then
                For w As Integer = 0 To iDtEditori.Rows.Count - 1
                    iDtEditori.Rows(w)("Abbattimento") = d_Abbattimento.Value
                Next
            End If
        End If

        If Not iDtProvince Is Nothing Then
            If iDtProvince.Rows.Count > 0 Then
                For w As Integer = 0 To iDtProvince.Rows.Count - 1
                    iDtProvince.Rows(w)("Abbattimento") = d_Abbattimento.Value
                Next
            End If
        End If

        If Not iDtCodIsbn Is Nothing Then
            If iDtCodIsbn.Rows.Count > 0 Then
                For w As Integer = 0 To iDtCodIsbn.Rows.Count - 1
                    iDtCodIsbn.Rows(w)("Abbattimento") = d_Abbattimento.Value
                Next
            End If
        End If

        If Not iDtTipoScuola Is Nothing Then
            If iDtTipoScuola.Rows.Count > 0 Then
                For w As Integer = 0 To iDtTipoScuola.Rows.Count - 1
                    iDtTipoScuola.Rows(w)("Abbattimento") = d_Abbattimento.Value
                Next

            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies dProvEE.Value into ProvvigioneEE of every row of the five tables when the field is
    ''' left. Unlike the reduction handler there is no Nothing check, so all five tables must exist
    ''' by then.
    ''' </summary>
    Private Sub dProvEEValidated(sender As Object, e As EventArgs) Handles dProvEE.Validated
        If iDtDiscipline.Rows.Count > 0 Then
            For w As Integer = 0 To iDtDiscipline.Rows.Count - 1
                iDtDiscipline.Rows(w)("ProvvigioneEE") = dProvEE.Value
            Next
        End If

        If iDtEditori.Rows.Count > 0 Then
            For w As Integer = 0 To iDtEditori.Rows.Count - 1
                iDtEditori.Rows(w)("ProvvigioneEE") = dProvEE.Value
            Next
        End If

        If iDtProvince.Rows.Count > 0 Then
            For w As Integer = 0 To iDtProvince.Rows.Count - 1
                iDtProvince.Rows(w)("ProvvigioneEE") = dProvEE.Value
            Next
        End If

        If iDtCodIsbn.Rows.Count > 0 Then
            For w As Integer = 0 To iDtCodIsbn.Rows.Count - 1
                iDtCodIsbn.Rows(w)("ProvvigioneEE") = dProvEE.Value
            Next
        End If

        If iDtTipoScuola.Rows.Count > 0 Then
            For w As Integer = 0 To iDtTipoScuola.Rows.Count - 1
                iDtTipoScuola.Rows(w)("ProvvigioneEE") = dProvEE.Value
            Next
        End If

    End Sub

    ''' <summary>
    ''' Same pattern for the MM commission: dProvMM.Value overwrites ProvvigioneMM on every row of
    ''' all five tables once the control is validated.
    ''' </summary>
    Private Sub dProvMMValidated(sender As Object, e As EventArgs) Handles dProvMM.Validated
        If iDtDiscipline.Rows.Count > 0 Then
            For w As Integer = 0 To iDtDiscipline.Rows.Count - 1
                iDtDiscipline.Rows(w)("ProvvigioneMM") = dProvMM.Value
            Next
        End If

        If iDtEditori.Rows.Count > 0 Then
            For w As Integer = 0 To iDtEditori.Rows.Count - 1
                iDtEditori.Rows(w)("ProvvigioneMM") = dProvMM.Value
            Next
        End If

        If iDtProvince.Rows.Count > 0 Then
            For w As Integer = 0 To iDtProvince.Rows.Count - 1
                iDtProvince.Rows(w)("ProvvigioneMM") = dProvMM.Value
            Next
        End If

        If iDtCodIsbn.Rows.Count > 0 Then
            For w As Integer = 0 To iDtCodIsbn.Rows.Count - 1
                iDtCodIsbn.Rows(w)("ProvvigioneMM") = dProvMM.Value
            Next
        End If

        If iDtTipoScuola.Rows.Count > 0 Then
            For w As Integer = 0 To iDtTipoScuola.Rows.Count - 1
                iDtTipoScuola.Rows(w)("ProvvigioneMM") = dProvMM.Value
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the SU commission: dProvSU.Value overwrites ProvvigioneSU on every row of
    ''' all five tables after validation.
    ''' </summary>
    Private Sub dProvSUValidated(sender As Object, e As EventArgs) Handles dProvSU.Validated
        If iDtDiscipline.Rows.Count > 0 Then
            For w As Integer = 0 To iDtDiscipline.Rows.Count - 1
                iDtDiscipline.Rows(w)("ProvvigioneSU") = dProvSU.Value
            Next
        End If

        If iDtEditori.Rows.Count > 0 Then
            For w As Integer = 0 To iDtEditori.Rows.Count - 1
                iDtEditori.Rows(w)("ProvvigioneSU") = dProvSU.Value
            Next
        End If


        If iDtProvince.Rows.Count > 0 Then
            For w As Integer = 0 To iDtProvince.Rows.Count - 1
                iDtProvince.Rows(w)("ProvvigioneSU") = dProvSU.Value
            Next
        End If


        If iDtCodIsbn.Rows.Count > 0 Then
            For w As Integer = 0 To iDtCodIsbn.Rows.Count - 1
                iDtCodIsbn.Rows(w)("ProvvigioneSU") = dProvSU.Value
            Next
        End If


        If iDtTipoScuola.Rows.Count > 0 Then
            For w As Integer = 0 To iDtTipoScuola.Rows.Count - 1
                iDtTipoScuola.Rows(w)("ProvvigioneSU") = dProvSU.Value
            Next
        End If

    End Sub

#End Region

#Region "DOPPIO CLICK PER ESCLUDERE O INCLUDERE RIGHE DALLE LISTE DISCIPLINE-EDITORI-ISBN-PROVINCE "
    ''' <summary>
    ''' Double-click switches the first selected row between Azione 1 (TipoAzione "ABBATTI", green)
    ''' and Azione 0 ("ESCLUDI", red). A value other than 0 or 1 matches neither case, so the cells
    ''' keep their values, which are still copied back to the table below.
    ''' </summary>
    Private Sub IGrid_Displine_DoubleClick(sender As Object, e As EventArgs) Handles IGrid_Displine.DoubleClick
        If Me.IGrid_Displine.SelectedRows.Count = 0 Then Exit Sub
        ' The grid row index is used directly as the DataTable row index, so this relies on the
        ' grid rows being in the same order as iDtDiscipline's rows.
        Dim indice As Integer = Me.IGrid_Displine.SelectedRows(0).Index
        Select Case Me.IGrid_Displine.SelectedRows(0).Cells("Azione").Value

            Case Is = 0
                IGrid_Displine.SelectedRows(0).Cells("Azione").Value = 1
                IGrid_Displine.SelectedRows(0).Cells("TipoAzione").Value = "ABBATTI"
                IGrid_Displine.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Green

            Case Is = 1
                IGrid_Displine.SelectedRows(0).Cells("Azione").Value = 0
                IGrid_Displine.SelectedRows(0).Cells("TipoAzione").Value = "ESCLUDI"
                IGrid_Displine.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Red


        End Select

        ' The new Azione and TipoAzione are written back to the table, because grids are refilled
        ' from these tables and a change made only in the cells would be lost.
        iDtDiscipline.Rows(indice)("Azione") = IGrid_Displine.SelectedRows(0).Cells("Azione").Value
        iDtDiscipline.Rows(indice)("TipoAzione") = IGrid_Displine.SelectedRows(0).Cells("TipoAzione").Value
    End Sub

    ''' <summary>
    ''' Same ABBATTI/ESCLUDI toggle for publishers; the grid index is reused as the iDtEditori row
    ''' index, so both must share one row order.
    ''' </summary>
    Private Sub IGrid_EDITORI_DoubleClick(sender As Object, e As EventArgs) Handles IGrid_EDITORI.DoubleClick
        If Me.IGrid_EDITORI.SelectedRows.Count = 0 Then Exit Sub
        Dim indice As Integer = Me.IGrid_EDITORI.SelectedRows(0).Index
        Select Case Me.IGrid_EDITORI.SelectedRows(0).Cells("Azione").Value

            Case Is = 0
                IGrid_EDITORI.SelectedRows(0).Cells("Azione").Value = 1
                IGrid_EDITORI.SelectedRows(0).Cells("TipoAzione").Value = "ABBATTI"
                IGrid_EDITORI.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Green

            Case Is = 1
                IGrid_EDITORI.SelectedRows(0).Cells("Azione").Value = 0
                IGrid_EDITORI.SelectedRows(0).Cells("TipoAzione").Value = "ESCLUDI"
                IGrid_EDITORI.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Red


        End Select

        iDtEditori.Rows(indice)("Azione") = IGrid_EDITORI.SelectedRows(0).Cells("Azione").Value
        iDtEditori.Rows(indice)("TipoAzione") = IGrid_EDITORI.SelectedRows(0).Cells("TipoAzione").Value

    End Sub

    ''' <summary>
    ''' Same toggle for ISBN codes, written back to iDtCodIsbn at the grid row's index.
    ''' </summary>
    Private Sub IGrid_ISBN_DoubleClick(sender As Object, e As EventArgs) Handles IGrid_ISBN.DoubleClick
        If Me.IGrid_ISBN.SelectedRows.Count = 0 Then Exit Sub
        Dim indice As Integer = Me.IGrid_ISBN.SelectedRows(0).Index
        Select Case Me.IGrid_ISBN.SelectedRows(0).Cells("Azione").Value

            Case Is = 0
                IGrid_ISBN.SelectedRows(0).Cells("Azione").Value = 1
                IGrid_ISBN.SelectedRows(0).Cells("TipoAzione").Value = "ABBATTI"
                IGrid_ISBN.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Green

            Case Is = 1
                IGrid_ISBN.SelectedRows(0).Cells("Azione").Value = 0
                IGrid_ISBN.SelectedRows(0).Cells("TipoAzione").Value = "ESCLUDI"
                IGrid_ISBN.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Red


        End Select

        iDtCodIsbn.Rows(indice)("Azione") = IGrid_ISBN.SelectedRows(0).Cells("Azione").Value
        iDtCodIsbn.Rows(indice)("TipoAzione") = IGrid_ISBN.SelectedRows(0).Cells("TipoAzione").Value
    End Sub


    ''' <summary>
    ''' Same toggle for school types, written back to iDtTipoScuola at the grid row's index.
    ''' </summary>
    Private Sub IGrid_TIPOsCUOLA_DoubleClick(sender As Object, e As EventArgs) Handles IGrid_TIPOsCUOLA.DoubleClick
        If Me.IGrid_TIPOsCUOLA.SelectedRows.Count = 0 Then Exit Sub
        Dim indice As Integer = Me.IGrid_TIPOsCUOLA.SelectedRows(0).Index
        Select Case Me.IGrid_TIPOsCUOLA.SelectedRows(0).Cells("Azione").Value

            Case Is = 0
                IGrid_TIPOsCUOLA.SelectedRows(0).Cells("Azione").Value = 1
                IGrid_TIPOsCUOLA.SelectedRows(0).Cells("TipoAzione").Value = "ABBATTI"
                IGrid_TIPOsCUOLA.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Green

            Case Is = 1
                IGrid_TIPOsCUOLA.SelectedRows(0).Cells("Azione").Value = 0
                IGrid_TIPOsCUOLA.SelectedRows(0).Cells("TipoAzione").Value = "ESCLUDI"
                IGrid_TIPOsCUOLA.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Red


        End Select

        iDtTipoScuola.Rows(indice)("Azione") = IGrid_TIPOsCUOLA.SelectedRows(0).Cells("Azione").Value
        iDtTipoScuola.Rows(indice)("TipoAzione") = IGrid_TIPOsCUOLA.SelectedRows(0).Cells("TipoAzione").Value
    End Sub

    ''' <summary>
    ''' Same toggle for provinces, written back to iDtProvince at the grid row's index.
    ''' </summary>
    Private Sub Igrid_Province_DoubleClick(sender As Object, e As EventArgs) Handles Igrid_Province.DoubleClick
        If Me.Igrid_Province.SelectedRows.Count = 0 Then Exit Sub
        Dim indice As Integer = Me.Igrid_Province.SelectedRows(0).Index
        Select Case Me.Igrid_Province.SelectedRows(0).Cells("Azione").Value

            Case Is = 0
                Igrid_Province.SelectedRows(0).Cells("Azione").Value = 1
                Igrid_Province.SelectedRows(0).Cells("TipoAzione").Value = "ABBATTI"
                Igrid_Province.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Green

            Case Is = 1
                Igrid_Province.SelectedRows(0).Cells("Azione").Value = 0
                Igrid_Province.SelectedRows(0).Cells("TipoAzione").Value = "ESCLUDI"
                Igrid_Province.SelectedRows(0).Cells("TipoAzione").ForeColor = Color.Red


        End Select

        iDtProvince.Rows(indice)("Azione") = Igrid_Province.SelectedRows(0).Cells("Azione").Value
        iDtProvince.Rows(indice)("TipoAzione") = Igrid_Province.SelectedRows(0).Cells("TipoAzione").Value
    End Sub

#End Region

#Region "CHECK SUI VALORI DELLA GRIGLIA UP AECOMMIT EDIT "

    ''' <summary>
    ''' Runs after any cell edit in the row is committed and looks only at that row's Classe cell,
    ''' whichever column was edited. A non-empty value above 5 is capped at 5 before being copied to
    ''' iDtTipoScuola, so 7 becomes 5 and 3 stays 3. No lower bound is applied. An empty or Nothing
    ''' cell copies nothing, so the table keeps its previous Classe.
    ''' </summary>
    Private Sub IGrid_TIPOsCUOLA_AfterCommitEdit(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs) Handles IGrid_TIPOsCUOLA.AfterCommitEdit
        Dim RowIn As Integer = e.RowIndex

        ' The Nothing test has to come first: ToString on the next line would fail on a cell that
        ' was never filled.
        If Not Me.IGrid_TIPOsCUOLA.Rows(RowIn).Cells("Classe").Value Is Nothing Then
            If Me.IGrid_TIPOsCUOLA.Rows(RowIn).Cells("Classe").Value.ToString.Trim.Length > 0 Then
                If Me.IGrid_TIPOsCUOLA.Rows(RowIn).Cells("Classe").Value > 5 Then Me.IGrid_TIPOsCUOLA.Rows(RowIn).Cells("Classe").Value = 5
                iDtTipoScuola.Rows(RowIn)("Classe") = Me.IGrid_TIPOsCUOLA.Rows(RowIn).Cells("Classe").Value
            End If
        End If


    End Sub
    ''' <summary>
    ''' Same Classe cap at 5 for the disciplines grid, copied to iDtDiscipline at the edited row's
    ''' index.
    ''' </summary>
    Private Sub IGrid_Displine_AfterCommitEdit(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs) Handles IGrid_Displine.AfterCommitEdit
        Dim RowIn As Integer = e.RowIndex

        If Not Me.IGrid_Displine.Rows(RowIn).Cells("Classe").Value Is Nothing Then
            If Me.IGrid_Displine.Rows(RowIn).Cells("Classe").Value.ToString.Trim.Length > 0 Then
                If Me.IGrid_Displine.Rows(RowIn).Cells("Classe").Value > 5 Then Me.IGrid_Displine.Rows(RowIn).Cells("Classe").Value = 5
                iDtDiscipline.Rows(RowIn)("Classe") = Me.IGrid_Displine.Rows(RowIn).Cells("Classe").Value
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same Classe cap at 5 for the provinces grid, copied to iDtProvince at the edited row's
    ''' index.
    ''' </summary>
    Private Sub Igrid_Province_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles Igrid_Province.AfterCommitEdit
        Dim RowIn As Integer = e.RowIndex

        If Not Me.Igrid_Province.Rows(RowIn).Cells("Classe").Value Is Nothing Then
            If Me.Igrid_Province.Rows(RowIn).Cells("Classe").Value.ToString.Trim.Length > 0 Then
                If Me.Igrid_Province.Rows(RowIn).Cells("Classe").Value > 5 Then Me.Igrid_Province.Rows(RowIn).Cells("Classe").Value = 5
                iDtProvince.Rows(RowIn)("Classe") = Me.Igrid_Province.Rows(RowIn).Cells("Classe").Value
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same Classe cap at 5 for the publishers grid, copied to iDtEditori at the edited row's
    ''' index.
    ''' </summary>
    Private Sub IGrid_EDITORI_AfterCommitEdit(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs) Handles IGrid_EDITORI.AfterCommitEdit
        Dim RowIn As Integer = e.RowIndex

        If Not Me.IGrid_EDITORI.Rows(RowIn).Cells("Classe").Value Is Nothing Then
            If Me.IGrid_EDITORI.Rows(RowIn).Cells("Classe").Value.ToString.Trim.Length > 0 Then
                If Me.IGrid_EDITORI.Rows(RowIn).Cells("Classe").Value > 5 Then Me.IGrid_EDITORI.Rows(RowIn).Cells("Classe").Value = 5
                iDtEditori.Rows(RowIn)("Classe") = Me.IGrid_EDITORI.Rows(RowIn).Cells("Classe").Value
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same Classe cap at 5 for the ISBN grid, copied to iDtCodIsbn at the edited row's index.
    ''' </summary>
    Private Sub IGrid_ISBN_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles IGrid_ISBN.AfterCommitEdit
        Dim RowIn As Integer = e.RowIndex

        If Not Me.IGrid_ISBN.Rows(RowIn).Cells("Classe").Value Is Nothing Then
            If Me.IGrid_ISBN.Rows(RowIn).Cells("Classe").Value.ToString.Trim.Length > 0 Then
                If Me.IGrid_ISBN.Rows(RowIn).Cells("Classe").Value > 5 Then Me.IGrid_ISBN.Rows(RowIn).Cells("Classe").Value = 5
                iDtCodIsbn.Rows(RowIn)("Classe") = Me.IGrid_ISBN.Rows(RowIn).Cells("Classe").Value
            End If
        End If

    End Sub

#End Region


#Region "CK_TRATTENUTA- CK_DEFISCALIZZAZIONE - CK_MONOMANDATARIO"

    ''' <summary>
    ''' The checkbox caption shows its own state: "SI" in dark green when checked, "NO" in red when
    ''' not.
    ''' </summary>
    Private Sub ck_defiscalizzazione_CheckedChanged(sender As Object, e As EventArgs) Handles ck_defiscalizzazione.CheckedChanged
        If ck_defiscalizzazione.Checked = True Then
            ck_defiscalizzazione.TextColor = Color.DarkGreen
            ck_defiscalizzazione.Text = "SI"
        Else
            ck_defiscalizzazione.TextColor = Color.Red
            ck_defiscalizzazione.Text = "NO"
        End If
    End Sub
    ''' <summary>
    ''' Same SI/NO caption and colours, and this box also controls ck_monomandatario: it is shown
    ''' only while this box is checked.
    ''' </summary>
    Private Sub ck_trattenuta_CheckedChanged(sender As Object, e As EventArgs) Handles ck_trattenuta.CheckedChanged
        If ck_trattenuta.Checked = True Then
            ck_trattenuta.TextColor = Color.DarkGreen
            ck_trattenuta.Text = "SI"
            ck_monomandatario.Visible = True
            ' Red is the colour for an unchecked ck_monomandatario when it appears. Its own
            ' handler sets the colour again whenever its state changes.
            ck_monomandatario.TextColor = Color.Red
        Else
            ck_trattenuta.TextColor = Color.Red
            ck_trattenuta.Text = "NO"
            ck_monomandatario.Visible = False
            ck_monomandatario.TextColor = Color.DarkGray

            ' Clearing the hidden box means a previous plurimandatario choice does not remain once
            ' trattenuta is off. If it was checked, this raises ck_monomandatario_CheckedChanged,
            ' which sets the caption back to "MONOMANDATARIO".
            ck_monomandatario.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' Checked shows "PLURIMANDATARIO" in dark green. Unchecked shows "MONOMANDATARIO", red when
    ''' ck_defiscalizzazione is enabled and dark gray otherwise, so the colour follows that box's
    ''' Enabled state, not its Checked state or ck_trattenuta.
    ''' </summary>
    Private Sub ck_monomandatario_CheckedChanged(sender As Object, e As EventArgs) Handles ck_monomandatario.CheckedChanged
        If ck_monomandatario.Checked = True Then
            ck_monomandatario.TextColor = Color.DarkGreen
            ck_monomandatario.Text = "PLURIMANDATARIO"
        Else
            If ck_defiscalizzazione.Enabled = True Then
                ck_monomandatario.TextColor = Color.Red
            Else
                ck_monomandatario.TextColor = Color.DarkGray
            End If
            ck_monomandatario.Text = "MONOMANDATARIO"
        End If
    End Sub

#End Region

End Class
