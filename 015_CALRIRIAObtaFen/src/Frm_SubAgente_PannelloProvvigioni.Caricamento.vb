' Fills and edits the commission panel for the selected sub-agent, and handles the sub-agent
' search box. CaricaPannello filters the shared view DATI.AgenzieSubAgenti._DwParametriProvvigioni
' by agent. It reads the commission fields from that view, then copies each filter kind (D, I, E,
' P, S) into its own detached DataTable, which the grids are filled from. AggiungiRiga and
' CancellaRiga then change only those in-memory tables, so CaricaPannello must run first to create
' them. The _InLoading flag lets code change the search boxes without the TextChanged handler
' reacting. Option Compare Text makes the string comparisons here case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.COSTANTI.Interfacce.TipoTabelle
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.InfoDataTable

Partial Public Class Frm_SubAgente_PannelloProvvigioni
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Rebuilds the whole panel for _IdSubAgenteSelezionato. It resets the controls, reads the
    ''' commission values, rebuilds the five filter tables and refills their grids. Calling it again
    ''' discards any unsaved rows added through AggiungiRiga, because the tables are replaced.
    ''' </summary>
    Private Sub CaricaPannello()

        If IGrid_Displine.Rows.Count > 0 Then
            IGrid_Displine.Rows.Clear()
        End If
        If IGrid_EDITORI.Rows.Count > 0 Then
            IGrid_EDITORI.Rows.Clear()
        End If
        If IGrid_ISBN.Rows.Count > 0 Then
            IGrid_ISBN.Rows.Clear()
        End If
        If IGrid_EDITORI.Rows.Count > 0 Then
            IGrid_EDITORI.Rows.Clear()
        End If
        ' Defaults apply when the agent has no rows in the view. CK_POSSESSO_MANUALE is not reset
        ' here, so it keeps its previous state in that case.
        ck_defiscalizzazione.Checked = False
        ck_monomandatario.Checked = False
        ck_trattenuta.Checked = False
        dProvEE.Value = 0.0
        dProvMM.Value = 0.0
        dProvSU.Value = 0.0
        d_Abbattimento.Value = 0.0

        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = ""
        ' This filter has no TIPOFILTRO condition, so it matches every row of the agent. The
        ' commission fields are read from whichever row comes first, since AggiungiRiga stores
        ' these columns on every filter row.
        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = "IdAgente=" & _IdSubAgenteSelezionato
        If DATI.AgenzieSubAgenti._DwParametriProvvigioni.Count > 0 Then
            d_Abbattimento.Value = DATI.AgenzieSubAgenti._DwParametriProvvigioni(0)("Abbattimento")
            dProvEE.Value = DATI.AgenzieSubAgenti._DwParametriProvvigioni(0)("ProvvigioneEE")
            dProvMM.Value = DATI.AgenzieSubAgenti._DwParametriProvvigioni(0)("ProvvigioneMM")
            dProvSU.Value = DATI.AgenzieSubAgenti._DwParametriProvvigioni(0)("ProvvigioneSU")
            d_Abbattimento.Value = DATI.AgenzieSubAgenti._DwParametriProvvigioni(0)("Abbattimento")
            ' The checked/unchecked pairs below also colour the caption: dark green means on, red
            ' means off.
            If DATI.AgenzieSubAgenti._DwParametriProvvigioni(0)("POSSESSO") = True Then
                CK_POSSESSO_MANUALE.Checked = True
                CK_POSSESSO_MANUALE.TextColor = Color.DarkGreen
            Else
                CK_POSSESSO_MANUALE.Checked = False
                CK_POSSESSO_MANUALE.TextColor = Color.Red
            End If
            If Convert.ToBoolean(DATI.AgenzieSubAgenti._DwParametriProvvigioni(0)("Defiscalizzazione")) Then
                ck_defiscalizzazione.Checked = True
                ck_defiscalizzazione.TextColor = Color.DarkGreen
            Else
                ck_defiscalizzazione.Checked = False
                ck_defiscalizzazione.TextColor = Color.Red
            End If
            If Convert.ToBoolean(DATI.AgenzieSubAgenti._DwParametriProvvigioni(0)("Trattenuta")) Then
                ck_trattenuta.Checked = True
                ck_trattenuta.TextColor = Color.DarkGreen
            Else
                ck_trattenuta.Checked = False
                ck_trattenuta.TextColor = Color.Red
            End If
            ' TipoTrattenuta drives the monomandate box. The box is hidden only when both
            ' TipoTrattenuta and Trattenuta are off. When TipoTrattenuta is on, the box is shown.
            If Convert.ToBoolean(DATI.AgenzieSubAgenti._DwParametriProvvigioni(0)("TipoTrattenuta")) Then
                ck_monomandatario.Visible = True
                ck_monomandatario.Checked = True
                ck_monomandatario.TextColor = Color.DarkGreen
            Else
                ck_monomandatario.Checked = False
                ck_monomandatario.TextColor = Color.Red
                If Not ck_trattenuta.Checked Then
                    ck_monomandatario.Visible = False
                Else
                    ck_monomandatario.Visible = True
                End If
            End If
        End If

        ' ToTable copies the filtered rows into a new DataTable. Later edits to iDtDiscipline and
        ' the other tables therefore never reach the shared view. The filter is cleared after each
        ' copy so the shared view is left unfiltered.
        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = "TIPOFILTRO='D' and IdAgente=" & _IdSubAgenteSelezionato
        iDtDiscipline = DATI.AgenzieSubAgenti._DwParametriProvvigioni.ToTable
        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = ""

        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = "TIPOFILTRO='I' and IdAgente=" & _IdSubAgenteSelezionato
        iDtCodIsbn = DATI.AgenzieSubAgenti._DwParametriProvvigioni.ToTable
        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = ""

        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = "TIPOFILTRO='E' and IdAgente=" & _IdSubAgenteSelezionato
        iDtEditori = DATI.AgenzieSubAgenti._DwParametriProvvigioni.ToTable
        ' Editore is not a column of the view; it is added only to the publishers copy and holds
        ' the display name looked up below. For example, a row with Scelta "123" gets the EDITORE
        ' of the publisher whose CodEd is '123'.
        iDtEditori.Columns.Add("Editore")
        If Not iDtEditori Is Nothing Then
            If iDtEditori.Rows.Count > 0 Then
                For i As Integer = 0 To iDtEditori.Rows.Count - 1
                    ' Only numeric choices are looked up. Any other Scelta keeps an empty Editore.
                    Dim keditore As String = iDtEditori.Rows(i)("Scelta")
                    If IsNumeric(keditore) Then
                        ' This changes the filter of the shared publisher view, and the filter is
                        ' left set after the loop.
                        DATI.Editori._DwElencoEditori.RowFilter = ""
                        ' A numeric code with no matching CodEd in the publisher list leaves
                        ' Editore empty.
                        DATI.Editori._DwElencoEditori.RowFilter = "CodEd='" & keditore & "'"
                        If DATI.Editori._DwElencoEditori.Count > 0 Then
                            iDtEditori.Rows(i)("Editore") = (DATI.Editori._DwElencoEditori.Item(0)("EDITORE").ToString)
                        End If
                    End If
                Next
            End If
        End If
        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = ""

        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = "TIPOFILTRO='P' and IdAgente=" & _IdSubAgenteSelezionato
        iDtProvince = DATI.AgenzieSubAgenti._DwParametriProvvigioni.ToTable
        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = ""

        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = "TIPOFILTRO='S' and IdAgente=" & _IdSubAgenteSelezionato
        iDtTipoScuola = DATI.AgenzieSubAgenti._DwParametriProvvigioni.ToTable
        DATI.AgenzieSubAgenti._DwParametriProvvigioni.RowFilter = ""

        ' FillWithData rebuilds the grid from the table. The label count is read from the grid
        ' after filling, so it matches the rows on screen.
        IGrid_Displine.FillWithData(iDtDiscipline, True)
        Label_discpline.Text = "DISCIPLINE - FILTRI (" & IGrid_Displine.Rows.Count & ")"
        If IGrid_Displine.Rows.Count > 0 Then
            For i As Integer = 0 To IGrid_Displine.Rows.Count - 1
                ' Azione 1 colours TipoAzione green and Azione 0 colours it red; any other value
                ' leaves the cell colour unchanged. The same rule is repeated for each of the five
                ' grids.
                Select Case IGrid_Displine.Rows(i).Cells("Azione").Value
                    Case 1
                        IGrid_Displine.Rows(i).Cells("TipoAzione").ForeColor = Color.Green
                    Case 0
                        IGrid_Displine.Rows(i).Cells("TipoAzione").ForeColor = Color.Red
                End Select
            Next
        End If

        IGrid_EDITORI.FillWithData(iDtEditori, True)
        Label_editori.Text = "EDITORI - FILTRI (" & IGrid_EDITORI.Rows.Count & ")"
        If IGrid_EDITORI.Rows.Count > 0 Then
            For i As Integer = 0 To IGrid_EDITORI.Rows.Count - 1
                Select Case IGrid_EDITORI.Rows(i).Cells("Azione").Value
                    Case 1
                        IGrid_EDITORI.Rows(i).Cells("TipoAzione").ForeColor = Color.Green
                    Case 0
                        IGrid_EDITORI.Rows(i).Cells("TipoAzione").ForeColor = Color.Red
                End Select
            Next
        End If

        IGrid_ISBN.FillWithData(iDtCodIsbn, True)
        Label_CodIsbn.Text = "CODICI ISBN - FILTRI (" & IGrid_ISBN.Rows.Count & ")"
        If IGrid_ISBN.Rows.Count > 0 Then
            For i As Integer = 0 To IGrid_ISBN.Rows.Count - 1
                Select Case IGrid_ISBN.Rows(i).Cells("Azione").Value
                    Case 1
                        IGrid_ISBN.Rows(i).Cells("TipoAzione").ForeColor = Color.Green
                    Case 0
                        IGrid_ISBN.Rows(i).Cells("TipoAzione").ForeColor = Color.Red
                End Select
            Next
        End If

        Igrid_Province.FillWithData(iDtProvince, True)
        Label_Province.Text = "PROVINCE - FILTRI (" & Igrid_Province.Rows.Count & ")"
        If Igrid_Province.Rows.Count > 0 Then
            For i As Integer = 0 To Igrid_Province.Rows.Count - 1
                Select Case Igrid_Province.Rows(i).Cells("Azione").Value
                    Case 1
                        Igrid_Province.Rows(i).Cells("TipoAzione").ForeColor = Color.Green
                    Case 0
                        Igrid_Province.Rows(i).Cells("TipoAzione").ForeColor = Color.Red
                End Select
            Next
        End If

        IGrid_TIPOsCUOLA.FillWithData(iDtTipoScuola, True)
        Label_TipoScuola.Text = "TIPO SCUOLA - FILTRI (" & IGrid_TIPOsCUOLA.Rows.Count & ")"
        If IGrid_TIPOsCUOLA.Rows.Count > 0 Then
            For i As Integer = 0 To IGrid_TIPOsCUOLA.Rows.Count - 1
                Select Case IGrid_TIPOsCUOLA.Rows(i).Cells("Azione").Value
                    Case 1
                        IGrid_TIPOsCUOLA.Rows(i).Cells("TipoAzione").ForeColor = Color.Green
                    Case 0
                        IGrid_TIPOsCUOLA.Rows(i).Cells("TipoAzione").ForeColor = Color.Red
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Appends one filter row for the current sub-agent to the in-memory table chosen by
    ''' iTipoInterfaccia, then refills that grid and its count label. Nothing is written to the
    ''' shared view or the database here.
    ''' </summary>
    Private Sub AggiungiRiga(ByVal iscelta As String, ByVal iNote As String, ByVal iTipoInterfaccia As Gestione)
        Dim ndtr As DataRow = Nothing
        ' For a Gestione value other than these five, ndtr stays Nothing and the next assignment
        ' throws a NullReferenceException.
        Select Case iTipoInterfaccia
            Case Gestione.DISCIPLINE
                ndtr = iDtDiscipline.NewRow
            Case Gestione.PROVINCE
                ndtr = iDtProvince.NewRow
            Case Gestione.EDITORI
                ndtr = iDtEditori.NewRow
            Case Gestione.TIPOSCUOLA
                ndtr = iDtTipoScuola.NewRow
            Case Gestione.ISBN
                ndtr = iDtCodIsbn.NewRow
        End Select
        ' The agent id comes from the code text box, not from _IdSubAgenteSelezionato.
        ndtr("idAgente") = txtCodSubAgenzia.Text
        Select Case iTipoInterfaccia
            ' The column is written as "TipoFiltro" in some cases and "tipofiltro" in others.
            ' DataRow column lookup falls back to a case-insensitive match, so both reach the same
            ' column.
            Case Gestione.DISCIPLINE
                ndtr("TipoFiltro") = "D"
                ' prog is computed before the row is added. A table with 3 rows gives the new row
                ' prog 4.
                ndtr("prog") = iDtDiscipline.Rows.Count + 1
            Case Gestione.PROVINCE
                ndtr("TipoFiltro") = "P"
                ndtr("prog") = iDtProvince.Rows.Count + 1
            Case Gestione.EDITORI
                ndtr("tipofiltro") = "E"
                ndtr("prog") = iDtEditori.Rows.Count + 1
            Case Gestione.TIPOSCUOLA
                ndtr("tipofiltro") = "S"
                ndtr("prog") = iDtTipoScuola.Rows.Count + 1
            Case Gestione.ISBN
                ndtr("tipofiltro") = "I"
                ndtr("prog") = iDtCodIsbn.Rows.Count + 1
        End Select
        ndtr("scelta") = iscelta
        ndtr("Note") = iNote
        ndtr("Classe") = ""
        ' New rows start as exclusions (Azione 0, "Escludi"). This matches the red colour given
        ' below and the colour rule in CaricaPannello.
        ndtr("Azione") = 0
        ndtr("TipoAzione") = "Escludi"
        ' The commission columns get neutral values, so a filter row never carries real commission
        ' settings.
        ndtr("Abbattimento") = 0
        ndtr("Possesso") = 1
        ndtr("ProvvigioneEE") = 0
        ndtr("ProvvigioneMM") = 0
        ndtr("ProvvigioneSU") = 0
        ndtr("Defiscalizzazione") = 0
        ndtr("Trattenuta") = 0
        ndtr("TipoTrattenuta") = 0
        Select Case iTipoInterfaccia
            Case Gestione.DISCIPLINE
                iDtDiscipline.Rows.Add(ndtr)
                IGrid_Displine.FillWithData(iDtDiscipline, True)
                ' The new row is taken to be the last grid row after the refill, and only that row
                ' is coloured red.
                IGrid_Displine.Rows(IGrid_Displine.Rows.Count - 1).Cells("TipoAzione").ForeColor = Color.Red
                Label_discpline.Text = "DISCIPLINE - FILTRI (" & IGrid_Displine.Rows.Count & ")"
            Case Gestione.PROVINCE
                iDtProvince.Rows.Add(ndtr)
                Igrid_Province.FillWithData(iDtProvince, True)
                Igrid_Province.Rows(Igrid_Province.Rows.Count - 1).Cells("TipoAzione").ForeColor = Color.Red
                Label_Province.Text = "PROVINCE - FILTRI (" & Igrid_Province.Rows.Count & ")"
            Case Gestione.EDITORI
                Dim keditore As String = iscelta
                DATI.Editori._DwElencoEditori.RowFilter = ""
                ' This replaces the shared publisher view's filter and leaves it set. If no
                ' publisher has this CodEd, Item(0) throws before Rows.Add, so the table is left
                ' without the new row.
                DATI.Editori._DwElencoEditori.RowFilter = "CodEd='" & keditore & "'"
                ndtr("Editore") = (DATI.Editori._DwElencoEditori.Item(0)("EDITORE").ToString)
                iDtEditori.Rows.Add(ndtr)
                IGrid_EDITORI.FillWithData(iDtEditori, True)
                IGrid_EDITORI.Rows(IGrid_EDITORI.Rows.Count - 1).Cells("TipoAzione").ForeColor = Color.Red
                ' These labels count table rows, while the discipline and province labels count
                ' grid rows after the refill.
                Label_editori.Text = "EDITORI - FILTRI (" & iDtEditori.Rows.Count & ")"
            Case Gestione.TIPOSCUOLA
                iDtTipoScuola.Rows.Add(ndtr)
                IGrid_TIPOsCUOLA.FillWithData(iDtTipoScuola, True)
                IGrid_TIPOsCUOLA.Rows(IGrid_TIPOsCUOLA.Rows.Count - 1).Cells("TipoAzione").ForeColor = Color.Red
                Label_TipoScuola.Text = "TIPO SCUOLA - FILTRI (" & iDtTipoScuola.Rows.Count & ")"
            Case Gestione.ISBN
                iDtCodIsbn.Rows.Add(ndtr)
                IGrid_ISBN.FillWithData(iDtCodIsbn, True)
                IGrid_ISBN.Rows(IGrid_ISBN.Rows.Count - 1).Cells("TipoAzione").ForeColor = Color.Red
                Label_CodIsbn.Text = "CODICI ISBN- FILTRI (" & iDtCodIsbn.Rows.Count & ")"
        End Select
    End Sub

    ''' <summary>
    ''' Removes from the chosen in-memory table the first row whose Scelta matches and whose
    ''' TipoFiltro fits the kind. If no row matches, varrow(0) throws an IndexOutOfRangeException.
    ''' The method does not refill the grid or its label, so the caller has to do that.
    ''' </summary>
    Private Sub CancellaRiga(ByVal iscelta As String, ByVal iTipoInterfaccia As Gestione)
        Select Case iTipoInterfaccia
            Case Gestione.DISCIPLINE
                Dim varrow() As DataRow = iDtDiscipline.Select("Scelta='" & iscelta & "' And TipoFiltro='D'")
                Dim rDativarow As DataRow = varrow(0)
                ' Rows.Remove detaches the row instead of marking it Deleted. The table therefore
                ' keeps no trace of the removal.
                iDtDiscipline.Rows.Remove(rDativarow)
            Case Gestione.PROVINCE
                Dim varrow() As DataRow = iDtProvince.Select("Scelta='" & iscelta & "' And TipoFiltro='P'")
                Dim rDativarow As DataRow = varrow(0)
                iDtProvince.Rows.Remove(rDativarow)
            Case Gestione.EDITORI
                Dim varrow() As DataRow = iDtEditori.Select("Scelta='" & iscelta & "' And TipoFiltro='E'")
                Dim rDativarow As DataRow = varrow(0)
                iDtEditori.Rows.Remove(rDativarow)
            Case Gestione.TIPOSCUOLA
                Dim varrow() As DataRow = iDtTipoScuola.Select("Scelta='" & iscelta & "' And TipoFiltro='S'")
                Dim rDativarow As DataRow = varrow(0)
                iDtTipoScuola.Rows.Remove(rDativarow)
            Case Gestione.ISBN
                Dim varrow() As DataRow = iDtCodIsbn.Select("Scelta='" & iscelta & "' And TipoFiltro='I'")
                Dim rDativarow As DataRow = varrow(0)
                iDtCodIsbn.Rows.Remove(rDativarow)
        End Select
    End Sub

#Region "Segestione Controlli"
    ''' <summary>
    ''' _InLoading is set while code itself changes these boxes, and the handler returns at once in
    ''' that case. When no code has been chosen yet, typing in the name box opens the sub-agent
    ''' search, and any exception from it is swallowed.
    ''' </summary>
    Private Sub TxtAgenzia_TextChanged(sender As Object, e As EventArgs) Handles TxtSubAgenzia.TextChanged
        If _InLoading Then Exit Sub
        Dim ltext As String = sender.name.ToString.Trim.ToUpper
        Select Case ltext
            Case "TXTSUBAGENZIA"
                If txtCodSubAgenzia.Text.Trim.Length = 0 Then
                    Try
                        ApriRicerca(Gestione.SUBAGENZIE)
                    Catch ex As Exception

                    End Try
                End If
                ' Emptying the name box also clears the code box. The flag keeps these two
                ' assignments from raising this handler again.
                If TxtSubAgenzia.Text.Trim.Length = 0 Then
                    _InLoading = True
                    txtCodSubAgenzia.Text = ""
                    TxtSubAgenzia.Text = ""
                    _InLoading = False
                Else
                End If
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' The ReadOnly and Name checks are resolved at run time on sender, which is typed Object. Only
    ''' Enter and F12 do anything: they open the search when no code is set yet. The other listed
    ''' keys are matched and then ignored.
    ''' </summary>
    Private Sub TxtAgenzia_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtSubAgenzia.KeyDown
        If sender.readonly = True Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Menu

            Case Keys.Tab
                Dim ltext As String = sender.name.ToString.Trim.ToUpper

                Select Case ltext
                    Case "TXTSUBAGENZIA"
                End Select


            Case Keys.Enter, Keys.F12
                Dim ltext As String = sender.name.ToString.Trim.ToUpper
                Select Case ltext
                    Case "TXTSUBAGENZIA"
                        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
                            Try
                                ApriRicerca(Gestione.SUBAGENZIE)
                            Catch ex As Exception

                            End Try
                        End If
                End Select

            Case Keys.Back
            Case Keys.Space
            Case Keys.F1 To Keys.F11
            Case Keys.Shift, Keys.Control, Keys.Alt
        End Select

    End Sub
    ''' <summary>
    ''' The custom button clears the selection. _IdSubAgenteSelezionato becomes -1 and the
    ''' duplicate, save, reset and print commands are disabled until a sub-agent is chosen again.
    ''' The flag keeps the cleared text from reopening the search through the TextChanged handler.
    ''' </summary>
    Private Sub TxtAgenzia_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtSubAgenzia.ButtonCustomClick
        _InLoading = True
        txtCodSubAgenzia.Text = ""
        TxtSubAgenzia.Text = ""
        _IdSubAgenteSelezionato = -1
        cmd_duplicaCondizioni.Enabled = False
        cmdSalvaPannello.Enabled = False
        cmdAzzeraPannello.Enabled = False
        CmdStampElenco.Enabled = False
        _InLoading = False
    End Sub
#End Region

End Class
