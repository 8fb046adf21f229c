' Implements a lookup control that lists the rows of a DataTable in a grid and lets the user
' narrow and pick them. A host first calls SetInterfaccia with a table and a lookup kind; that
' sets the titles, builds a DataView, applies the search filter, fills the grid with at most 900
' rows and lays out the columns for that kind. Each edit of the search box rebuilds the view's
' RowFilter from escaped LIKE clauses and refills the grid. Confirming (double-click, Enter, the
' confirm button, or Enter/Tab in the search box) and exiting raise RequestCommand, and the host
' then reads the chosen rows through the Get properties.
Option Compare Text
Imports CALRIRIA.COSTANTI
Imports EvteRio.Windows.iGridLib
Partial Public Class ucRicerche

    ''' <summary>
    ''' Signature of RequestCommand; sCommand carries the action asked of the host, which this
    ''' control sends as Salva when a selection is confirmed and Chiudi when the exit button is
    ''' clicked.
    ''' </summary>
    Public Delegate Sub RequestCommandHandler(sender As Object, sCommand As Interfacce.GrigliaTemplate.Eventi, e As EventArgs)
    Public Event RequestCommand As RequestCommandHandler
    Public ReadOnly Property GetInterfaccia() As Interfacce.TipoTabelle.Gestione
        Get
            ' The lookup kind last passed to SetInterfaccia; it decides the title, the filter
            ' columns and the column layout.
            Return _TipoInterfaccia
        End Get
    End Property
    Public ReadOnly Property GetRigaSelezionata() As iGRow
        Get
            ' Returns only the first selected row, or Nothing when the grid has no selection.
            If DgvOggetto.SelectedRows.Count = 0 Then
                Return Nothing
            Else
                Return DgvOggetto.SelectedRows(0)
            End If
        End Get
    End Property
    Public ReadOnly Property GetRigheSelezionate() As iGRow()
        Get
            If DgvOggetto.SelectedRows.Count = 0 Then
                Return Nothing
            Else
                If DgvOggetto.SelectedRows.Count = 0 Then
                    Return Nothing
                Else
                    ' Array.Resize on a Nothing array creates a one-element array, so the loop
                    ' grows the result one slot per selected row and keeps the SelectedRows order.
                    Dim ArrIgridRow As iGRow() = Nothing
                    For I As Int32 = 0 To DgvOggetto.SelectedRows.Count - 1
                        Array.Resize(ArrIgridRow, I + 1)
                        ArrIgridRow(I) = DgvOggetto.SelectedRows(I)
                    Next
                    Return ArrIgridRow
                End If
            End If
        End Get
    End Property
    Public ReadOnly Property GetIndiceRigaSelezionata() As Integer
        Get
            ' Gives -1 with no selection; otherwise the first selected row's index inside the
            ' grid. The grid holds the filtered view (or a copy of its first 900 rows), so this
            ' index need not match the row's position in the DataTable.
            If DgvOggetto.SelectedRows.Count = 0 Then
                Return -1
            Else
                Return DgvOggetto.SelectedRows(0).Index
            End If
        End Get
    End Property
    Public ReadOnly Property GetDataViewGrid() As System.Data.DataView
        Get
            ' The view the grid is filled from; its RowFilter reflects the current search text. It
            ' stays Nothing until SetInterfaccia has bound a table.
            Return Dw
        End Get
    End Property
    Public ReadOnly Property GetDataTable() As System.Data.DataTable
        Get
            ' The table passed to SetInterfaccia, or the empty "DataTableGriglia" table before any
            ' binding.
            Return Dt
        End Get
    End Property
    Private Dw As System.Data.DataView = Nothing
    ''' <summary>
    ''' Bold cell font shared by the sub-agent and school-type layouts.
    ''' </summary>
    Private FontCellaGrassetto As New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Dim Dt As New System.Data.DataTable("DataTableGriglia")
    ''' <summary>
    ''' Parameterized write-only property used as SetInterfaccia(table) = kind. NON_DEFINITO stores
    ''' the kind but returns before the table is replaced and before any binding, so the grid keeps
    ''' its earlier contents.
    ''' </summary>
    WriteOnly Property SetInterfaccia(IdT As System.Data.DataTable) As Interfacce.TipoTabelle.Gestione
        Set(ByVal value As Interfacce.TipoTabelle.Gestione)
            _TipoInterfaccia = value
            If _TipoInterfaccia = Interfacce.TipoTabelle.Gestione.NON_DEFINITO Then Exit Property
            Dt = IdT
            ' Only the window and header titles change here; kinds without a case below, such as
            ' EditoreRicerca or EDITORE_BY_AGENTE, keep whatever titles were already shown.
            Select Case _TipoInterfaccia
                Case Interfacce.TipoTabelle.Gestione.GruppoInsegnamento
                    Me.lblTitolo.Text = " Ricerca Gruppo Insegnamento"
                    Me.Text = "Ricerca Gruppo Insegnamento"
                Case Interfacce.TipoTabelle.Gestione.Disciplina, Interfacce.TipoTabelle.Gestione.DisciplinaAIE
                    Me.lblTitolo.Text = " Ricerca Discipline"
                    Me.Text = "Ricerca Discipline"
                Case Interfacce.TipoTabelle.Gestione.AgenziaAlnerel
                    Me.lblTitolo.Text = " Selezione Agenzia Alnerel"
                    Me.Text = "Selezione Agenzia Alnerel"
                Case Interfacce.TipoTabelle.Gestione.SociElenco
                    ' The confirm button is hidden for this kind, so the member list is shown
                    ' without it.
                    Me.CmdSalva.Visible = False
                    Me.lblTitolo.Text = " Elenco Soci Agenzia"
                    Me.Text = "Elenco Soci Agenzia"
                Case Interfacce.TipoTabelle.Gestione.Provincia,
                    Interfacce.TipoTabelle.Gestione.ProvinciaSub_Ricerca,
                    Interfacce.TipoTabelle.Gestione.ProvinciaSezMag
                    Me.lblTitolo.Text = " Selezione Provincia"
                    Me.Text = "Selezione Provincia"
                Case Interfacce.TipoTabelle.Gestione.REGIONE
                    Me.lblTitolo.Text = " Selezione Regione"
                    Me.Text = "Selezione Regione"
                Case Interfacce.TipoTabelle.Gestione.SubAgente
                    Me.lblTitolo.Text = " Selezione Sub Agente"
                    Me.Text = "Selezione sub Agente"
                Case Interfacce.TipoTabelle.Gestione.SubAgenteTraslochi_Ricerca
                    Me.lblTitolo.Text = " Selezione Sub Agente - Duplicazione"
                    Me.Text = "Selezione sub Agente - Duplicazione"
                Case Interfacce.TipoTabelle.Gestione.Editore,
                        Interfacce.TipoTabelle.Gestione.EditoreSub_Ricerca
                    Me.lblTitolo.Text = " Selezione Editore"
                    Me.Text = "Selezione Editore"
                Case Interfacce.TipoTabelle.Gestione.TipoScuola,
                     Interfacce.TipoTabelle.Gestione.TipoScuolaAIE
                    Me.lblTitolo.Text = " Selezione Tipo Scuola"
                    Me.Text = "Selezione Tipo Scuola"
                Case Interfacce.TipoTabelle.Gestione.Elenco_Per_CodiceIsbn_X_AgenziaProvincia
                    Me.lblTitolo.Text = " Selezione CodIsbn Agenzia Provincia"
                    Me.Text = " Selezione CodIsbn Agenzia Provincia"
                Case Interfacce.TipoTabelle.Gestione.GruppoEditoriale
                    Me.lblTitolo.Text = " Selezione Gruppo Editoriale"
                    Me.Text = "Selezione Gruppo Editoriale"
                Case Interfacce.TipoTabelle.Gestione.SedeScolastica
                    Me.lblTitolo.Text = " Selezione Sede Scolastica"
                    Me.Text = "Selezione Sede Scolastica"
                Case Interfacce.TipoTabelle.Gestione.Plessi
                    Me.lblTitolo.Text = " Selezione Plesso Interessato"
                    Me.Text = " Selezione Plesso Interessato"
                Case Interfacce.TipoTabelle.Gestione.PlessiRicerca
                    Me.lblTitolo.Text = " Selezione Plesso Interessato"
                    Me.Text = " Selezione Plesso Interessato"

                Case Interfacce.TipoTabelle.Gestione.IsbnX_Presidenza
                    Me.lblTitolo.Text = " Selezione ISBN Interessato"
                    Me.Text = " Selezione ISBN  Interessato"
                Case Interfacce.TipoTabelle.Gestione.DataProtocollo
                    Me.lblTitolo.Text = " Selezione DATA PROTOCOLLO"
                    Me.Text = " Selezione DATA PROTOCOLLO"
            End Select
            ' Binding runs only after Dt has been replaced, because BindInterfaccia builds the
            ' view from Dt and filters it with the current search text.
            BindInterfaccia()
            txtRicerca.Focus()
            ' Puts the caret after any text already placed by SetFiltroricerca, so the user can
            ' continue typing from there.
            txtRicerca.SelectionStart = txtRicerca.TextLength
        End Set
    End Property
    Dim ValoreRicercaEsterna As String = ""
    ''' <summary>
    ''' Puts an external search value in the box. Setting Text raises TextChanged, which refilters
    ''' only once a view exists; the stored copy makes the next ConnettiGrid apply the filter one
    ''' more time and then clear it.
    ''' </summary>
    Public Sub SetFiltroricerca(iValore As String)
        ValoreRicercaEsterna = iValore
        txtRicerca.Text = ValoreRicercaEsterna
    End Sub
    ''' <summary>
    ''' The current lookup kind, read by the title, filter and layout selections.
    ''' </summary>
    Private _TipoInterfaccia As CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione
    Private Sub BindInterfaccia()

        ' When Dt is Nothing, the previous view is kept and the filter and fill below run on it.
        If Dt IsNot Nothing Then
            Dw = Nothing
            ' OriginalRows shows rows in their loaded state (unchanged, deleted, or the original
            ' version of modified rows) and leaves out rows in the Added state.
            Dw = New System.Data.DataView(Dt, "", "", System.Data.DataViewRowState.OriginalRows)
            ' If that view is empty although the table has rows, the default view of current rows
            ' is used instead; for example, a table whose rows were all added with Rows.Add and
            ' never accepted has 0 original rows.
            If Dw.Count = 0 AndAlso Dt.Rows.Count > 0 Then
                Dw = Dt.AsDataView
            End If
        End If
        ' The filter is set before the first fill so the grid opens already narrowed by any text
        ' in the search box.
        ApplicaFiltra(False)
        ConnettiGrid()
    End Sub
    Private Sub ConnettiGrid()
        If Dw Is Nothing Then Exit Sub
        ' Caps the grid at 900 rows by copying the first 900 rows of the view, in view order and
        ' after the filter, into a new table; for example, a filter matching 1200 rows shows only
        ' the first 900 until the search text narrows it further.
        If Dw.Count > 900 Then
            Dim DbtTemp As Data.DataTable = Dw.Cast(Of System.Data.DataRowView).Take(900).Select(Function(RigaVista) RigaVista.Row).CopyToDataTable
            DgvOggetto.FillWithData(DbtTemp)
        Else
            DgvOggetto.FillWithData(Dw)
        End If
        ' Runs after every fill; the layout routines find columns by their upper-cased header
        ' text.
        applicaLayOut()
        DgvOggetto.Rows.ExpandAll()
        ' Applies a value set through SetFiltroricerca once. It is cleared before the call because
        ' ApplicaFiltra(True) calls ConnettiGrid again, and clearing it ends that second pass.
        If ValoreRicercaEsterna.Trim.Length > 0 Then
            ValoreRicercaEsterna = ""
            ApplicaFiltra(True)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the view's RowFilter from the search box for the current kind and, when
    ''' iFlagCaricaGriglia is True, refills the grid. Dw must already exist, because the first
    ''' statement writes to it.
    ''' </summary>
    Public Sub ApplicaFiltra(iFlagCaricaGriglia As Boolean)
        Dim strSQL As String = ""
        Dw.RowFilter = ""
        ' Each clause is a substring LIKE on the kind's columns and ends with " AND". Kinds with
        ' no case here, such as DataProtocollo, get an empty filter and show every row.
        Select Case _TipoInterfaccia
            Case Interfacce.TipoTabelle.Gestione.GruppoInsegnamento
                strSQL = strSQL + "DESCRI LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.AgenziaAlnerel
                strSQL = strSQL + "RAGSOC LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.EDITORE_BY_AGENTE
                strSQL = strSQL + "EDITORE LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.Provincia
                strSQL = strSQL + "NOMEPROVINCIA LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.REGIONE
                strSQL = strSQL + "REGIONE LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"

            Case Interfacce.TipoTabelle.Gestione.SociElenco
                strSQL = strSQL + "Socio LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"

            Case Interfacce.TipoTabelle.Gestione.SubAgente, Interfacce.TipoTabelle.Gestione.SubAgenteTraslochi_Ricerca
                strSQL = strSQL + "DENOMINAZIONE LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.Disciplina
                strSQL = strSQL + "DESCRIZIONE LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.DisciplinaAIE
                strSQL = strSQL + "DISCIPLINA LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.ProvinciaSub_Ricerca, Interfacce.TipoTabelle.Gestione.ProvinciaSezMag
                strSQL = strSQL + "NOMEPROVINCIA LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.Editore, Interfacce.TipoTabelle.Gestione.EditoreRicerca, Interfacce.TipoTabelle.Gestione.EditoreSub_Ricerca
                strSQL = strSQL + "EDITORE LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.TipoScuola, Interfacce.TipoTabelle.Gestione.TipoScuolaAIE
                ' Case-insensitive unless the table's CaseSensitive is set, because DataView LIKE
                ' follows the DataTable comparison and not Option Compare.
                strSQL = strSQL + "(DescTipoScuola LIKE '%" & EscapeLike(txtRicerca.Text) & "%'Or CODTIPOSC Like'%" & EscapeLike(txtRicerca.Text) & "%') AND"
            Case Interfacce.TipoTabelle.Gestione.Elenco_Per_CodiceIsbn_X_AgenziaProvincia
                ' For this kind, blank or whitespace-only text adds no clause at all, so the
                ' filter is empty and every row of the view is shown.
                If txtRicerca.Text.Trim.Length > 0 Then
                    strSQL = strSQL + "(codisbn LIKE '%" & EscapeLike(txtRicerca.Text) & "%'  OR AUTORE LIKE'%" & EscapeLike(txtRicerca.Text) & "%'  OR TITOLO LIKE'%" & EscapeLike(txtRicerca.Text) & "%') AND"
                End If
            Case Interfacce.TipoTabelle.Gestione.GruppoEditoriale
                strSQL = strSQL + "RAGGEDIT LIKE '%" & EscapeLike(txtRicerca.Text) & "%' AND"
            Case Interfacce.TipoTabelle.Gestione.SedeScolastica
                strSQL = strSQL + "(NOMESEDE LIKE '%" & EscapeLike(txtRicerca.Text) & "%' OR CODSEDE LIKE'%" & EscapeLike(txtRicerca.Text) & "%') AND"
            Case Interfacce.TipoTabelle.Gestione.Plessi
                strSQL = strSQL + "(nomescuola  LIKE '%" & EscapeLike(txtRicerca.Text) & "%' OR CODSEDE LIKE'%" & EscapeLike(txtRicerca.Text) & "%'    OR CODSCUOLA LIKE'%" & EscapeLike(txtRicerca.Text) & "%') AND"
            Case Interfacce.TipoTabelle.Gestione.PlessiRicerca
                strSQL = strSQL + "(nomescuola  LIKE '%" & EscapeLike(txtRicerca.Text) & "%' OR CODSEDE LIKE'%" & EscapeLike(txtRicerca.Text) & "%'    OR CODSCUOLA LIKE'%" & EscapeLike(txtRicerca.Text) & "%') AND"
        End Select
        ' Removes the trailing "AND". For example, REGIONE with text "ros" gives "REGIONE LIKE
        ' '%ros%' AND", and cutting the last three characters leaves "REGIONE LIKE '%ros%' ".
        If strSQL.Trim.Length > 0 Then strSQL = strSQL.Substring(0, strSQL.Trim.Length - 3)
        Dw.RowFilter = strSQL
        If iFlagCaricaGriglia Then ConnettiGrid()
    End Sub
    ''' <summary>
    ''' Makes user text literal inside a quoted LIKE pattern of a DataColumn expression: the
    ''' wildcards * and %, and the brackets, are each wrapped in brackets, and a single quote is
    ''' doubled so it cannot end the string. For example, "50%" becomes "50[%]" and "d'Amico"
    ''' becomes "d''Amico".
    ''' </summary>
    Private Function EscapeLike(iTesto As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In iTesto
            Select Case c
                Case "*"c, "%"c, "["c, "]"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function
    Private Sub applicaLayOut()
        ' Picks a column layout for the lookup kind. Every layout shows and captions only the
        ' fields it knows and hides all other columns.
        Select Case _TipoInterfaccia
            Case Interfacce.TipoTabelle.Gestione.AgenziaAlnerel
                LayOutAgenziaAlnerel()
            Case Interfacce.TipoTabelle.Gestione.Editore,
                    Interfacce.TipoTabelle.Gestione.EditoreRicerca,
                    Interfacce.TipoTabelle.Gestione.EditoreSub_Ricerca,
                 Interfacce.TipoTabelle.Gestione.EDITORE_BY_AGENTE
                LayOutEditoriAlnerel()
            Case Interfacce.TipoTabelle.Gestione.GruppoEditoriale
                LayOutGruppiEditoriali()
            Case Interfacce.TipoTabelle.Gestione.Provincia,
                    Interfacce.TipoTabelle.Gestione.ProvinciaSub_Ricerca,
                    Interfacce.TipoTabelle.Gestione.ProvinciaSezMag
                LayOutProvince()
            Case Interfacce.TipoTabelle.Gestione.REGIONE
                LayOutREgione()
            Case Interfacce.TipoTabelle.Gestione.SociElenco
                LayOutSociElenco()
            Case Interfacce.TipoTabelle.Gestione.SubAgente, Interfacce.TipoTabelle.Gestione.SubAgenteTraslochi_Ricerca
                LayOutSubAgente()
            Case Interfacce.TipoTabelle.Gestione.Disciplina, Interfacce.TipoTabelle.Gestione.DisciplinaAIE
                LayOutDisciplineAIE()
            Case Interfacce.TipoTabelle.Gestione.TipoScuola, Interfacce.TipoTabelle.Gestione.TipoScuolaAIE
                LayOutTipoScuola()
            Case Interfacce.TipoTabelle.Gestione.Elenco_Per_CodiceIsbn_X_AgenziaProvincia
                LayOutcodIsbn()
            Case Interfacce.TipoTabelle.Gestione.SedeScolastica
                LayOutRircercaScuola()
            Case Interfacce.TipoTabelle.Gestione.PlessiRicerca,
                 Interfacce.TipoTabelle.Gestione.Plessi
                LayOutRircercaPresidenze()
            Case Interfacce.TipoTabelle.Gestione.DataProtocollo
                LayOutDataProtocllo()
            Case Else
                ' Fallback for kinds without their own layout, such as GruppoInsegnamento and
                ' IsbnX_Presidenza: only a DESCRI column is shown, with the caption "Cattedra".
                For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
                    Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                        Case "DESCRI"
                            DgvOggetto.Cols(I).Text = "Cattedra"
                            DgvOggetto.Cols(I).Visible = True
                            DgvOggetto.Cols(I).AutoWidth(True)
                        Case Else
                            DgvOggetto.Cols(I).Visible = False
                    End Select
                Next
        End Select

    End Sub
    Private Sub LayOutDataProtocllo()
        ' Shows only DATAPROTOCOLLO and formats its cells with "{0:d}", the short date pattern of
        ' the current culture.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "DATAPROTOCOLLO"
                    DgvOggetto.Cols(I).Text = "Data Protocollo"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                    DgvOggetto.Cols(I).CellStyle.FormatString = "{0:d}"
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutProvince()
        ' Shows the province name first and the province code second. Order sets each column's
        ' display position, independent of its index in Cols.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "NOMEPROVINCIA"
                    DgvOggetto.Cols(I).Text = "Provincia"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "PROVINCIA"
                    DgvOggetto.Cols(I).Text = "Sigla"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 1
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutREgione()
        ' Shows the region code and name, in that order, and hides every other field.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "IDREGIONE"
                    DgvOggetto.Cols(I).Text = "Codice"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "REGIONE"
                    DgvOggetto.Cols(I).Text = "Regione"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 1
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next
    End Sub

    Private Sub LayOutSociElenco()
        ' Three member columns in fixed order: centred card number, member name in navy, then
        ' qualification.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "NUMTESSERA"
                    DgvOggetto.Cols(I).Text = "N° Tessera"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    DgvOggetto.Cols(I).Order = 0
                Case "SOCIO"
                    DgvOggetto.Cols(I).Text = "Socio"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).CellStyle.ForeColor = Color.Navy
                    DgvOggetto.Cols(I).Order = 1
                Case "DESCQUALIFICA"
                    DgvOggetto.Cols(I).Text = "Qualifica"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 2
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutAgenziaAlnerel()
        ' Shows five agency fields with their display positions and hides the rest; the Move calls
        ' below then also reorder the columns by key.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "PIVA"
                    DgvOggetto.Cols(I).Text = "P.iva"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "RAGSOC"
                    DgvOggetto.Cols(I).Text = "Ragione Sociale"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).CellStyle.ForeColor = Color.Navy
                    DgvOggetto.Cols(I).Order = 1
                Case "COMUNE"
                    DgvOggetto.Cols(I).Text = "Comune"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 2
                Case "PROVINCIA"
                    DgvOggetto.Cols(I).Text = "Prov."
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 3
                Case "SEZIONE"
                    DgvOggetto.Cols(I).Text = "Sezione"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 4

                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next
        ' These calls look columns up by key, not by the caption set above, so all five columns
        ' are expected in the AgenziaAlnerel table.
        DgvOggetto.Cols("PIVA").Move(0)
        DgvOggetto.Cols("RAGSOC").Move(1)
        DgvOggetto.Cols("COMUNE").Move(2)
        DgvOggetto.Cols("PROVINCIA").Move(3)
        DgvOggetto.Cols("SEZIONE").Move(4)

    End Sub
    Private Sub LayOutEditoriAlnerel()

        ' Shared by all publisher kinds, including EDITORE_BY_AGENTE, which is filtered on the
        ' same EDITORE column.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "CODED"
                    DgvOggetto.Cols(I).Text = "Codice"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "EDITORE"
                    DgvOggetto.Cols(I).Text = "Editore"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 1
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutGruppiEditoriali()
        ' Shows the group code and the RAGGEDIT name that the GruppoEditoriale filter searches.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "CODRED"
                    DgvOggetto.Cols(I).Text = "Codice"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "RAGGEDIT"
                    DgvOggetto.Cols(I).Text = "Gruppo Editoriale"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 1
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutSubAgente()
        ' Shows code, card number (bold navy via FontCellaGrassetto) and DENOMINAZIONE, the column
        ' the sub-agent filter searches.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "ID"
                    DgvOggetto.Cols(I).Text = "Codice"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "NUMTESSERA"
                    DgvOggetto.Cols(I).Text = "N° Tessera"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).CellStyle.Font = FontCellaGrassetto
                    DgvOggetto.Cols(I).CellStyle.ForeColor = Color.Navy
                    DgvOggetto.Cols(I).Order = 1

                Case "DENOMINAZIONE"
                    DgvOggetto.Cols(I).Text = "Denominazione"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 2
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutDisciplineAIE()
        ' Serves both discipline kinds: Disciplina tables carry DESCRIZIONE and DisciplinaAIE
        ' tables carry DISCIPLINA, matching the column each filter searches. Either one becomes
        ' the single visible column.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "DESCRIZIONE", "DISCIPLINA"
                    DgvOggetto.Cols(I).Text = "Disciplina"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutcodIsbn()
        ' Shows the three fields that the ISBN filter searches (code, author, title) in the same
        ' order.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "CODISBN"
                    DgvOggetto.Cols(I).Text = "Cod Isbn"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "AUTORE"
                    DgvOggetto.Cols(I).Text = "Autore"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 1
                Case "TITOLO"
                    DgvOggetto.Cols(I).Text = "Titolo"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 2
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutTipoScuola()
        ' Shows the code and the bold navy description, the two columns the school-type filter
        ' searches.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "CODTIPOSC"
                    DgvOggetto.Cols(I).Text = "Codice"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "DESCTIPOSCUOLA"
                    DgvOggetto.Cols(I).Text = "Tipo Scuola"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).CellStyle.Font = FontCellaGrassetto
                    DgvOggetto.Cols(I).CellStyle.ForeColor = Color.Navy
                    DgvOggetto.Cols(I).Order = 1
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutRircercaScuola()
        ' Shows CODSEDE and NOMESEDE, which the SedeScolastica filter searches, plus COMUNE for
        ' display.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "CODSEDE"
                    DgvOggetto.Cols(I).Text = "Cod. Scuola"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "NOMESEDE"
                    DgvOggetto.Cols(I).Text = "Scuola"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 1
                Case "COMUNE"
                    DgvOggetto.Cols(I).Text = "Comune"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 2
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub
    Private Sub LayOutRircercaPresidenze()
        ' Used for both plesso kinds; shows the three columns their filter searches, in order,
        ' plus COMUNE.
        For I As Int32 = 0 To DgvOggetto.Cols.Count - 1
            Select Case DgvOggetto.Cols(I).Text.ToString.ToUpper
                Case "CODSEDE"
                    DgvOggetto.Cols(I).Text = "Cod. Sede"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 0
                Case "CODSCUOLA"
                    DgvOggetto.Cols(I).Text = "Cod. Scuola"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 1
                Case "NOMESCUOLA"
                    DgvOggetto.Cols(I).Text = "Scuola"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 2
                Case "COMUNE"
                    DgvOggetto.Cols(I).Text = "Comune"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).AutoWidth(True)
                    DgvOggetto.Cols(I).Order = 3
                Case Else
                    DgvOggetto.Cols(I).Visible = False
            End Select
        Next

    End Sub


    ''' <summary>
    ''' Raises Salva whatever the selection; the host reads the rows through the Get properties.
    ''' RaiseEvent runs handlers synchronously, so a handler's exception is caught here and its
    ''' message is shown.
    ''' </summary>
    Private Sub DgvOggetto_DoubleClick(sender As Object, e As EventArgs) Handles DgvOggetto.DoubleClick
        Try
            RaiseEvent RequestCommand(Me, Interfacce.GrigliaTemplate.Eventi.Salva, New EventArgs)
        Catch ex As Exception
            CalririaMessageBox.ShowInformazione("Attenzione", ex.Message)
        End Try
    End Sub

    Private Sub DgvOggetto_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvOggetto.KeyDown
        Select Case e.KeyCode
            ' Tab leaves the grid for the confirm button.
            Case Keys.Tab
                CmdSalva.Focus()
            Case Keys.Enter
                ' Enter confirms only when a row is selected.
                If DgvOggetto.SelectedRows.Count > 0 Then
                    Try
                        RaiseEvent RequestCommand(Me, Interfacce.GrigliaTemplate.Eventi.Salva, New EventArgs)
                    Catch ex As Exception
                        CalririaMessageBox.ShowInformazione("Attenzione", ex.Message)
                    End Try
                End If
            ' These keys match a case with no statements; like every other key not listed, they
            ' cause no action.
            Case Keys.Alt, Keys.Control, Keys.F1, Keys.F10, Keys.F11, Keys.F12, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.Back, Keys.Shift, Keys.Space
        End Select
    End Sub

    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Try
            ' Asks the host to close; any exception from its handler is discarded without a
            ' message.
            RaiseEvent RequestCommand(Me, Interfacce.GrigliaTemplate.Eventi.Chiudi, New EventArgs)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdok_Click(sender As Object, e As EventArgs) Handles CmdSalva.Click
        ' Refuses to confirm an empty selection and shows a message instead of raising the event.
        If DgvOggetto.SelectedRows.Count = 0 Then
            CalririaMessageBox.ShowInformazione("Attenzione", "Non si è selezionata alcuna Riga")
        Else
            Try
                RaiseEvent RequestCommand(Me, Interfacce.GrigliaTemplate.Eventi.Salva, New EventArgs)
            Catch ex As Exception
                CalririaMessageBox.ShowInformazione("Attenzione", ex.Message)
            End Try

        End If
    End Sub

    Private Sub cmdPlusFont_Click(sender As Object, e As EventArgs) Handles cmdPlusFont.Click
        ' Each click adds 1 point to the font size and 8 pixels to the default row height, so text
        ' and rows grow together. The new font is always regular Tahoma.
        Dim newdimensione As Single = DgvOggetto.Font.Size + 1
        Dim newFont As New Font("Tahoma", newdimensione, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ' BeginUpdate/EndUpdate group the font and height changes into one redraw.
        DgvOggetto.BeginUpdate()
        DgvOggetto.Font = newFont
        DgvOggetto.DefaultRow.Height += 8
        DgvOggetto.EndUpdate()
        DgvOggetto.Refresh()
    End Sub

    Private Sub cmdMinusFont_Click(sender As Object, e As EventArgs) Handles cmdMinusFont.Click
        ' Shrinks by the same steps only while the row height is above 16; for example, from 24
        ' one click gives 16, and the next click does nothing.
        If DgvOggetto.DefaultRow.Height > 16 Then
            Dim newdimensione As Single = DgvOggetto.Font.Size - 1
            Dim newFont As New Font("Tahoma", newdimensione, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            DgvOggetto.BeginUpdate()
            DgvOggetto.Font = newFont
            DgvOggetto.DefaultRow.Height -= 8
            DgvOggetto.EndUpdate()
            DgvOggetto.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Each edit refilters and refills the grid. Before the first binding there is no view, so the
    ''' text is only kept, and BindInterfaccia filters with it later.
    ''' </summary>
    Private Sub txtRicerca_TextChanged(sender As Object, e As EventArgs) Handles txtRicerca.TextChanged
        If Dw Is Nothing Then Exit Sub
        ApplicaFiltra(True)
    End Sub

    Private Sub txtRicerca_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtRicerca.ButtonCustomClick
        ' Clearing the text raises TextChanged, which removes the search clause and shows all rows
        ' again.
        txtRicerca.Text = ""
    End Sub

    Private Sub txtRicerca_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtRicerca.KeyDown
        ' Late-bound read of the sender's ReadOnly; a read-only search box ignores these keys.
        If sender.readonly = True Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Return, Keys.Tab
                ' With rows present, focus moves to the grid, the selection is cleared and the
                ' first row becomes both selected and current, so the confirm below always picks
                ' the first match. Tab behaves the same as Enter here.
                If DgvOggetto.Rows.Count = 0 Then Exit Sub
                DgvOggetto.Focus()
                DgvOggetto.PerformAction(iGActions.Top)
                DgvOggetto.PerformAction(iGActions.Deselect)
                DgvOggetto.Rows(0).Selected = True
                DgvOggetto.CurRow = DgvOggetto.Rows(0)
                'Se si preme invio in ricerca si invia come se si premesse conferma
                Try
                    RaiseEvent RequestCommand(Me, Interfacce.GrigliaTemplate.Eventi.Salva, New EventArgs)
                Catch ex As Exception
                    CalririaMessageBox.ShowInformazione("Attenzione", ex.Message)
                End Try

            ' Listed so that these keys fall through with no action.
            Case Keys.Alt, Keys.Control, Keys.F1, Keys.F10, Keys.F11, Keys.F12, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7,
                                            Keys.F8, Keys.F9, Keys.Back, Keys.Shift, Keys.Space, Keys.Menu
        End Select
    End Sub

    Private Sub ck_applicaExtraFiltri_CheckedChanged(sender As Object, e As EventArgs) Handles ck_applicaExtraFiltri.CheckedChanged
        ' Checking the box attaches igFilter to the grid and unchecking detaches it. The caption
        ' turns green while the extra filter is active and red while it is off.
        If ck_applicaExtraFiltri.Checked Then
            ck_applicaExtraFiltri.TextColor = Color.DarkGreen
            igFilter.Grid = DgvOggetto
        Else
            ck_applicaExtraFiltri.TextColor = Color.Red
            igFilter.Grid = Nothing
        End If
    End Sub
End Class
