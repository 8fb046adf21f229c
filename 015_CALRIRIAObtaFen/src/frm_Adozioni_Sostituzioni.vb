' Shows three read-only grids: a replacement class map, the original class map filtered the same
' way, and a list of adoption rows that differ from a reference adoption table. The constructor
' only stores the views. When the form is shown, ConnettiGriglia binds the maps and copies the
' rows to check into a new table. It matches each copied row to the reference rows by ISBN, or by
' MATERIA when no ISBN matches, writes a NOTE describing the replacement or the changed fields,
' and drops rows with nothing to report. The layout methods then shape the generated columns. A
' tooltip handler reads a hovered row's NOTE and looks up the replacement ISBN in the same
' reference view, reusing its RowFilter. Option Compare Text makes the = and <> string tests in
' this file case-insensitive.
Option Compare Text

Imports DevComponents
Imports servizi
Imports Generale
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.COSTANTI.db
Imports CALRIRIA.COSTANTI.Interfacce.ToolBar
Imports System.Drawing.SystemIcons
Imports System.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

Public Class frm_Adozioni_Sostituzioni
    ''' <summary>
    ''' Caption copied into label_TITOLO when the form is first shown.
    ''' </summary>
    Private _Titolo As String

    'Dati Delle Mappe Collegate
    Private _DwMappaScuola As DataView
    ''' <summary>
    ''' Bound to the main map grid, and the source of the RowFilter applied to the original map.
    ''' </summary>
    Private _DwMappaSostituzione As DataView
    ''' <summary>
    ''' View created over the reference adoption table. Its RowFilter is overwritten by every lookup
    ''' in ConnettiGriglia and in the tooltip handler, so it only shows the result of the most
    ''' recent lookup.
    ''' </summary>
    Private _DwAdozioni As DataView
    ''' <summary>
    ''' Rows to be checked. They are read once, through ToTable, and never filtered here.
    ''' </summary>
    Private _DwAdozioniASostitizione As DataView
    ''' <summary>
    ''' Working copy of the rows to check, with an extra Note column. Rows with nothing to report
    ''' are removed from it, and it is the data source of grGrid_Adozioni.
    ''' </summary>
    Private _DtAdozioniASostituzione As DataTable
    ' ----- GRIGLIE per la visualizzazione --------

    Private _CellWordWrap As RepositoryItemMemoEdit
    Private Shared _CelLComboCodMinisteriale As RepositoryItemComboBox
    Private Shared _CelLComboCodMinisterialeSL As RepositoryItemSearchLookUpEdit

    ''' <summary>
    ''' Creates the memo editor on first use and then returns the same instance, so every column of
    ''' all three grids that asks for it shares one editor. The return type is the text-edit base
    ''' class of the memo editor.
    ''' </summary>
    Private ReadOnly Property GetCellinputWordWrap() As RepositoryItemTextEdit
        Get
            'Per far stare su più Righe
            If _CellWordWrap Is Nothing Then _CellWordWrap = New RepositoryItemMemoEdit
            Return _CellWordWrap
        End Get
    End Property

    ''' <summary>
    ''' Stores the passed views by reference. It does not bind anything, because the grids are bound
    ''' only after the form is shown.
    ''' </summary>
    Public Sub New(iTitolo As String, iDwMappaScuola As DataView, iDwMappaSostituzione As DataView,
                   iDtAdozioniLibri As DataTable, iDwAdozioniASostitizione As DataView)
        InitializeComponent()
        _Titolo = iTitolo
        _DwMappaScuola = iDwMappaScuola
        ' Gives the original map the same filter as the replacement map, so both grids show the
        ' same subset. This changes the caller's view object, not a copy.
        _DwMappaScuola.RowFilter = iDwMappaSostituzione.RowFilter
        _DwMappaSostituzione = iDwMappaSostituzione
        ' AsDataView builds a separate view over the table, so the filters set later on it do not
        ' affect other views of that table.
        _DwAdozioni = iDtAdozioniLibri.AsDataView
        _DwAdozioniASostitizione = iDwAdozioniASostitizione
    End Sub
    ''' <summary>
    ''' The save command is hidden because every grid in this form is set as non-editable.
    ''' </summary>
    Private Sub frm_Adozioni_Sostituzioni_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        uToolbar.cmdSALVA.Visible = False
    End Sub
    ''' <summary>
    ''' Runs after the form is visible. It sets the caption, maximizes the window, then builds and
    ''' binds all the grid data.
    ''' </summary>
    Private Sub frm_Adozioni_Sostituzioni_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        label_TITOLO.Text = _Titolo
        Me.WindowState = FormWindowState.Maximized
        ConnettiGriglia()
    End Sub
    ''' <summary>
    ''' Binds the two map grids, builds the filtered adoption table with its notes, binds that
    ''' table, and only then calls the three layout methods. The layout methods work on the columns
    ''' that exist once the data sources are set, so this order must be kept.
    ''' </summary>
    Private Sub ConnettiGriglia()
        ' Any binding error is swallowed, and the grid configuration below still runs.
        Try
            grGrid_MappaScuola.DataSource = _DwMappaSostituzione
            grGrid_MappaScuolaOriginale.DataSource = _DwMappaScuola
        Catch ex As Exception
        End Try

        grGrid_MappaScuola.EmbeddedNavigator.Visible = True

        gView_MappaScuola.OptionsSelection.MultiSelect = False

        'Scuola Originale
        grGrid_MappaScuolaOriginale.EmbeddedNavigator.Visible = False

        gView_MappaScuola_Originale.OptionsSelection.MultiSelect = False

        gView_MappaScuola.OptionsView.ShowFooter = True
        ' A Count summary with an empty field name counts the rows in each group.
        gView_MappaScuola.GroupSummary.Add(DevExpress.Data.SummaryItemType.Count, String.Empty)

        grGrid_MappaScuola.Refresh()

        gView_MappaScuola_Originale.OptionsView.ShowFooter = False
        gView_MappaScuola_Originale.OptionsView.ShowGroupPanel = False
        grGrid_MappaScuolaOriginale.Refresh()

        ' ToTable produces an independent table, so adding the Note column and removing rows
        ' leaves the source view's table untouched.
        _DtAdozioniASostituzione = _DwAdozioniASostitizione.ToTable
        ' The column is added as "Note" but read and written as "NOTE" below. DataTable column
        ' lookup ignores case when the name is unique. New cells start as DBNull, which converts
        ' to an empty string.
        _DtAdozioniASostituzione.Columns.Add("Note", Type.GetType("System.String"))

        ' iCont counts the rows queued for removal in rDRAdo. The rows are removed only after the
        ' indexed loop, because removing them inside it would shift the later indexes.
        Dim iCont As Integer = 0
        Dim rDRAdo() As DataRow
        For inx As Integer = 0 To _DtAdozioniASostituzione.Rows.Count - 1
            _DwAdozioni.RowFilter = ""
            _DwAdozioni.RowFilter = "ISBN='" & _DtAdozioniASostituzione.Rows(inx).Item("ISBN") & "'"
            ' Branches on the number of reference rows that share this ISBN. A count of 0 looks
            ' for a replacement by MATERIA, and a count of 1 compares the fields. With two or more
            ' matches no case runs, so the row stays in the table with an empty note.
            Select Case _DwAdozioni.Count
                Case 0
                    _DwAdozioni.RowFilter = ""
                    ' Doubling single quotes keeps the filter expression valid. For example, a
                    ' MATERIA of L'arte becomes the literal 'L''arte'.
                    _DwAdozioni.RowFilter = "MATERIA='" & _DtAdozioniASostituzione.Rows(inx).Item("MATERIA").ToString.Replace("'", "''") & "'"
                    ' Exactly one reference row with the same MATERIA is reported as the
                    ' replacement. The note has the form " - Sostituito da ISBN : <isbn>", and the
                    ' tooltip handler depends on the word ISBN and the colon in it. Zero or
                    ' several MATERIA matches queue the row for removal.
                    If _DwAdozioni.Count = 1 Then
                        _DtAdozioniASostituzione.Rows(inx).Item("NOTE") = " - Sostituito da ISBN : " &
                        _DwAdozioni(0).Item("ISBN").ToString & vbCrLf
                    Else
                        iCont += 1
                        ReDim Preserve rDRAdo(iCont - 1)
                        rDRAdo(iCont - 1) = _DtAdozioniASostituzione.Rows(inx)
                    End If

                Case 1
                    ' The EURO check is the first one, so it assigns NOTE, and every later check
                    ' appends with &=. Each check compares the trimmed text of both values. For
                    ' example, a row value of 12,50 against a reference value of 13,00 gives " -
                    ' P.zzo Cambiato (Da 12,50 ->13,00)" followed by a CRLF. An empty row value is
                    ' shown as VUOTO.
                    If _DwAdozioni.Item(0).Item("EURO").ToString.Trim <> _DtAdozioniASostituzione.Rows(inx).Item("EURO").ToString.Trim Then
                        _DtAdozioniASostituzione.Rows(inx).Item("NOTE") =
                        " - P.zzo Cambiato (Da " & IIf(String.IsNullOrEmpty(_DtAdozioniASostituzione.Rows(inx).Item("EURO").ToString),
                         "VUOTO", _DtAdozioniASostituzione.Rows(inx).Item("EURO").ToString) & " ->" & _DwAdozioni.Item(0).Item("EURO").ToString & ")" & Chr(13) & Chr(10)
                    End If

                    ' The same old-to-new pattern applies to CONSIGLIATO. Because of Option
                    ' Compare Text, values that differ only in letter case are not reported.
                    If _DwAdozioni.Item(0).Item("CONSIGLIATO").ToString.Trim <> _DtAdozioniASostituzione.Rows(inx).Item("CONSIGLIATO").ToString.Trim Then
                        _DtAdozioniASostituzione.Rows(inx).Item("NOTE") &=
                            " - Consigliato Cambiato (Da " & IIf(String.IsNullOrEmpty(_DtAdozioniASostituzione.Rows(inx).Item("CONSIGLIATO").ToString),
                             "VUOTO", _DtAdozioniASostituzione.Rows(inx).Item("CONSIGLIATO").ToString) & " ->" & _DwAdozioni.Item(0).Item("CONSIGLIATO").ToString & ")" & Chr(13) & Chr(10)
                    End If
                    If _DwAdozioni.Item(0).Item("ACQUISTARE").ToString.Trim <> _DtAdozioniASostituzione.Rows(inx).Item("ACQUISTARE").ToString.Trim Then
                        _DtAdozioniASostituzione.Rows(inx).Item("NOTE") &=
                                            " - Acquistare Cambiato (Da " & IIf(String.IsNullOrEmpty(_DtAdozioniASostituzione.Rows(inx).Item("ACQUISTARE").ToString),
                                             "VUOTO", _DtAdozioniASostituzione.Rows(inx).Item("ACQUISTARE").ToString) & " ->" & _DwAdozioni.Item(0).Item("ACQUISTARE").ToString & ")" & Chr(13) & Chr(10)
                    End If
                    If _DwAdozioni.Item(0).Item("NUOVA").ToString.Trim <> _DtAdozioniASostituzione.Rows(inx).Item("NUOVA").ToString.Trim Then
                        _DtAdozioniASostituzione.Rows(inx).Item("NOTE") &=
                                            " - Nuova Cambiato (Da " & IIf(String.IsNullOrEmpty(_DtAdozioniASostituzione.Rows(inx).Item("NUOVA").ToString),
                                             "VUOTO", _DtAdozioniASostituzione.Rows(inx).Item("NUOVA").ToString) & " ->" & _DwAdozioni.Item(0).Item("NUOVA").ToString & ")" & Chr(13) & Chr(10)
                    End If

                    If _DwAdozioni.Item(0).Item("TIPOLOGIA").ToString.Trim <> _DtAdozioniASostituzione.Rows(inx).Item("TIPOLOGIA").ToString.Trim Then
                        _DtAdozioniASostituzione.Rows(inx).Item("NOTE") &=
                                            " - Tipo Cambiato (Da " & IIf(String.IsNullOrEmpty(_DtAdozioniASostituzione.Rows(inx).Item("TIPOLOGIA").ToString),
                                             "VUOTO", _DtAdozioniASostituzione.Rows(inx).Item("TIPOLOGIA").ToString) & " ->" & _DwAdozioni.Item(0).Item("TIPOLOGIA").ToString & ")" & Chr(13) & Chr(10)
                    End If

                    ' A CODED difference is noted without the old and new values and without a
                    ' trailing line break, so the ANNOADO text that may follow runs on the same
                    ' line.
                    If _DwAdozioni.Item(0).Item("CODED").ToString.Trim <> _DtAdozioniASostituzione.Rows(inx).Item("CODED").ToString.Trim Then
                        _DtAdozioniASostituzione.Rows(inx).Item("NOTE") &=
                                          " - Editore Cambiato"
                    End If
                    If _DwAdozioni.Item(0).Item("ANNOADO").ToString.Trim <> _DtAdozioniASostituzione.Rows(inx).Item("ANNOADO").ToString.Trim Then
                        _DtAdozioniASostituzione.Rows(inx).Item("NOTE") &=
                                           " - Anno Adoz. Cambiato (Da " & IIf(String.IsNullOrEmpty(_DtAdozioniASostituzione.Rows(inx).Item("ANNOADO").ToString),
                                             "VUOTO", _DtAdozioniASostituzione.Rows(inx).Item("ANNOADO").ToString) & " ->" & _DwAdozioni.Item(0).Item("ANNOADO").ToString & ")" & Chr(13) & Chr(10)
                    End If

                    ' If no check found a difference, the note is still blank, so the row is
                    ' queued for removal and does not appear in the grid.
                    If _DtAdozioniASostituzione.Rows(inx).Item("NOTE").ToString.Trim.Length = 0 Then
                        iCont += 1
                        ReDim Preserve rDRAdo(iCont - 1)
                        rDRAdo(iCont - 1) = _DtAdozioniASostituzione.Rows(inx)
                    End If
            End Select
        Next
        ' rDRAdo is never dimensioned when nothing was queued, so the removal loop runs only when
        ' iCont is positive.
        If iCont > 0 Then
            For i As Integer = 0 To rDRAdo.Count - 1
                _DtAdozioniASostituzione.Rows.Remove(rDRAdo(i))
            Next
        End If
        ' Attaching the tooltip controller makes ToolTipController_Adozioni_GetActiveObjectInfo
        ' fire for this grid. Errors here are swallowed like the binding above.
        Try
            grGrid_Adozioni.DataSource = _DtAdozioniASostituzione
            grGrid_Adozioni.ToolTipController = ToolTipController_Adozioni
            InizializzaToolTipController()
        Catch ex As Exception
        End Try
        grGrid_Adozioni.EmbeddedNavigator.Visible = True

        ' Multi-select is turned on only for the adoption list. Both map grids use single
        ' selection.
        gView_adozioni.OptionsSelection.MultiSelect = True
        gView_adozioni.OptionsView.ShowFooter = True
        gView_adozioni.GroupSummary.Add(DevExpress.Data.SummaryItemType.Count, String.Empty)
        grGrid_Adozioni.Refresh()

        ' These must run after the data sources are assigned, because they loop over the columns
        ' present at that point.
        InitLayOutMappaScuola()
        InitLayOutMappaScuola_originale()
        InitLayOutAdozioni()
    End Sub

    Private Sub InizializzaToolTipController()
        ' The SuperTip type lets the controller show the SuperToolTip built in the
        ' GetActiveObjectInfo handler.
        ToolTipController_Adozioni.ToolTipType = ToolTipType.SuperTip
    End Sub

    ''' <summary>
    ''' Shows only the CLASSE, SEZIONE, SPESA and ALUNNI columns, matched by the trimmed upper-case
    ''' field name, in bold blue. Every other column is hidden.
    ''' </summary>
    Private Sub InitLayOutMappaScuola()
        gView_MappaScuola.OptionsDetail.EnableMasterViewMode = True

        ' ----- Setto le Propietà delle colonne da Visualizzare in Griglia -----
        gView_MappaScuola.OptionsBehavior.Editable = False

        Dim iGRigliaLista As ColumnView = gView_MappaScuola

        ' Visible indexes set inside this loop depend on the order of the columns. The assignments
        ' after the loop fix the final order.
        For i As Integer = 0 To iGRigliaLista.Columns.Count - 1
            Select Case iGRigliaLista.Columns(i).FieldName.ToString.Trim.ToUpper
                Case "CLASSE"
                    iGRigliaLista.Columns(i).VisibleIndex = 0
                    iGRigliaLista.Columns(i).Caption = "Classe"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.FontStyleDelta = FontStyle.Bold
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 50
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Case "SEZIONE"
                    iGRigliaLista.Columns(i).VisibleIndex = 2
                    iGRigliaLista.Columns(i).Caption = "Sez"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.FontStyleDelta = FontStyle.Bold
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 80
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Case "SPESA"
                    iGRigliaLista.Columns(i).VisibleIndex = 4
                    iGRigliaLista.Columns(i).Caption = "Spesa"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.FontStyleDelta = FontStyle.Bold
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 80
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Case "ALUNNI"
                    iGRigliaLista.Columns(i).VisibleIndex = 3
                    iGRigliaLista.Columns(i).Caption = "N. Alunni"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.FontStyleDelta = FontStyle.Bold
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 80
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Case Else
                    iGRigliaLista.Columns(i).Visible = False
            End Select
        Next
        ' These override the loop's indexes to give the order Classe, Sezione, Spesa, Alunni. Each
        ' lookup expects its column to exist in the bound view.
        iGRigliaLista.Columns("Classe").VisibleIndex = 0
        iGRigliaLista.Columns("Sezione").VisibleIndex = 1
        iGRigliaLista.Columns("Spesa").VisibleIndex = 2
        iGRigliaLista.Columns("Alunni").VisibleIndex = 3
        gView_MappaScuola.RowHeight = 30
    End Sub

    ''' <summary>
    ''' Same shape as the replacement map, but in red, with focus disabled on every column, and with
    ''' the pupil count taken from NUMALUNNI instead of ALUNNI.
    ''' </summary>
    Private Sub InitLayOutMappaScuola_originale()
        gView_MappaScuola_Originale.OptionsDetail.EnableMasterViewMode = True

        ' ----- Setto le Propietà delle colonne da Visualizzare in Griglia -----
        gView_MappaScuola_Originale.OptionsBehavior.Editable = False

        Dim iGRigliaLista As ColumnView = gView_MappaScuola_Originale

        For i As Integer = 0 To iGRigliaLista.Columns.Count - 1
            Select Case iGRigliaLista.Columns(i).FieldName.ToString.Trim.ToUpper
                Case "CLASSE"
                    iGRigliaLista.Columns(i).VisibleIndex = 0
                    iGRigliaLista.Columns(i).Caption = "Classe"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.FontStyleDelta = FontStyle.Bold
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Red
                    iGRigliaLista.Columns(i).Width = 50
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                    iGRigliaLista.Columns(i).OptionsColumn.AllowFocus = False
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Case "SEZIONE"
                    iGRigliaLista.Columns(i).VisibleIndex = 2
                    iGRigliaLista.Columns(i).Caption = "Sez"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.FontStyleDelta = FontStyle.Bold
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Red
                    iGRigliaLista.Columns(i).Width = 80
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                    iGRigliaLista.Columns(i).OptionsColumn.AllowFocus = False
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Case "SPESA"
                    iGRigliaLista.Columns(i).VisibleIndex = 3
                    iGRigliaLista.Columns(i).Caption = "Spesa"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.FontStyleDelta = FontStyle.Bold
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Red
                    iGRigliaLista.Columns(i).Width = 80
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                    iGRigliaLista.Columns(i).OptionsColumn.AllowFocus = False
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Case "NUMALUNNI"
                    iGRigliaLista.Columns(i).VisibleIndex = 4
                    iGRigliaLista.Columns(i).Caption = "N. Alunni"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.FontStyleDelta = FontStyle.Bold
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Red
                    iGRigliaLista.Columns(i).Width = 80
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                    iGRigliaLista.Columns(i).OptionsColumn.AllowFocus = False
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.HAlignment = HorzAlignment.Center
                Case Else
                    iGRigliaLista.Columns(i).Visible = False
                    iGRigliaLista.Columns(i).OptionsColumn.AllowFocus = False
            End Select
        Next
        ' Final order Classe, Sezione, Spesa, NumAlunni, replacing the indexes set in the loop.
        iGRigliaLista.Columns("Classe").VisibleIndex = 0
        iGRigliaLista.Columns("Sezione").VisibleIndex = 1
        iGRigliaLista.Columns("Spesa").VisibleIndex = 2
        iGRigliaLista.Columns("NumAlunni").VisibleIndex = 3
        gView_MappaScuola_Originale.RowHeight = 30
        gView_MappaScuola_Originale.IndicatorWidth = 25
    End Sub
    ''' <summary>
    ''' Shows eleven columns, from CLASSE through ANNOADO and then NOTE, and hides every other
    ''' column. There is no reassignment after the loop, so the indexes set here give the final
    ''' order.
    ''' </summary>
    Private Sub InitLayOutAdozioni()
        gView_adozioni.OptionsDetail.EnableMasterViewMode = True

        ' ----- Setto le Propietà delle colonne da Visualizzare in Griglia -----
        gView_adozioni.OptionsBehavior.Editable = False

        Dim iGRigliaLista As ColumnView = gView_adozioni

        For i As Integer = 0 To iGRigliaLista.Columns.Count - 1
            Select Case iGRigliaLista.Columns(i).FieldName.ToString.Trim.ToUpper
                Case "CLASSE"
                    iGRigliaLista.Columns(i).VisibleIndex = 0
                    iGRigliaLista.Columns(i).Caption = "Classe"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 28
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case "SEZIONE"
                    iGRigliaLista.Columns(i).VisibleIndex = 1
                    iGRigliaLista.Columns(i).Caption = "Sez"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 25
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case "ISBN"
                    iGRigliaLista.Columns(i).VisibleIndex = 2
                    iGRigliaLista.Columns(i).Caption = "Isbn"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 85
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case "TITOLO"
                    iGRigliaLista.Columns(i).VisibleIndex = 3
                    iGRigliaLista.Columns(i).Caption = "Titolo"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 160
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case "EDITORE"
                    iGRigliaLista.Columns(i).VisibleIndex = 4
                    iGRigliaLista.Columns(i).Caption = "Editore"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 110
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case "EURO"
                    iGRigliaLista.Columns(i).VisibleIndex = 5
                    iGRigliaLista.Columns(i).Caption = "Euro"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 45
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case "CONSIGLIATO"
                    iGRigliaLista.Columns(i).VisibleIndex = 6
                    iGRigliaLista.Columns(i).Caption = "Cons."
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).Width = 35
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case "ACQUISTARE"
                    iGRigliaLista.Columns(i).VisibleIndex = 7
                    iGRigliaLista.Columns(i).Caption = "Acq."
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).Width = 35

                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False

                Case "NUOVA"
                    iGRigliaLista.Columns(i).VisibleIndex = 8
                    iGRigliaLista.Columns(i).Caption = "Nuov."
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).Width = 35

                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case "TIPOLOGIA"
                    iGRigliaLista.Columns(i).VisibleIndex = 9
                    iGRigliaLista.Columns(i).Caption = "Tipo"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).Width = 30

                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case "ANNOADO"
                    iGRigliaLista.Columns(i).VisibleIndex = 10
                    iGRigliaLista.Columns(i).Caption = "Anno"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Blue
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).Width = 45

                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                ' NOTE is red and word-wrapped at a width of 250. Together with the row height of
                ' 40 below, this leaves room for the multi-line change notes built in
                ' ConnettiGriglia.
                Case "NOTE"
                    iGRigliaLista.Columns(i).VisibleIndex = 11
                    iGRigliaLista.Columns(i).Caption = "Nota"
                    iGRigliaLista.Columns(i).AppearanceCell.FontSizeDelta = 1
                    iGRigliaLista.Columns(i).AppearanceCell.ForeColor = Color.Red
                    iGRigliaLista.Columns(i).Width = 250
                    iGRigliaLista.Columns(i).AppearanceCell.TextOptions.VAlignment = VertAlignment.Top
                    iGRigliaLista.Columns(i).ColumnEdit = GetCellinputWordWrap
                    iGRigliaLista.Columns(i).OptionsColumn.AllowEdit = False
                Case Else
                    iGRigliaLista.Columns(i).Visible = False
            End Select
        Next
        gView_adozioni.RowHeight = 40
        gView_adozioni.IndicatorWidth = 25

    End Sub

    ''' <summary>
    ''' Only the Esci command is handled: it closes and disposes the form. Every other command is
    ''' ignored.
    ''' </summary>
    Private Sub uToolbar_RequestCommand(sender As Object, sCommand As COSTANTI.Interfacce.ToolBar.Eventi, e As System.EventArgs) Handles uToolbar.RequestCommand
        Select Case sCommand
            Case CALRIRIA.COSTANTI.Interfacce.ToolBar.Eventi.Esci
                Me.Close()
                Me.Dispose()

        End Select
    End Sub

    ''' <summary>
    ''' Builds a tooltip for the hovered cell of the adoption grid. Only notes that contain ISBN
    ''' produce one, and in ConnettiGriglia only the replacement note contains it. The handler
    ''' queries the shared reference view, so it leaves that view's RowFilter set to the looked-up
    ''' ISBN.
    ''' </summary>
    Private Sub ToolTipController_Adozioni_GetActiveObjectInfo(sender As Object, e As ToolTipControllerGetActiveObjectInfoEventArgs) Handles ToolTipController_Adozioni.GetActiveObjectInfo
        Dim info As ToolTipControlInfo = Nothing
        ' Get the view at the current mouse position
        Dim gControl As GridView = TryCast(grGrid_Adozioni.GetViewAt(e.ControlMousePosition), GridView)
        If gControl Is Nothing Then
            Return
        End If
        ' Make sure the point is over a row, not over column headers, etc.
        Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = gControl.CalcHitInfo(e.ControlMousePosition)
        ' Only row cells get a tooltip. Headers, the indicator and empty space leave info as
        ' Nothing, so e.Info is not set.
        If hi.InRowCell Then

            ' The rows come from a DataTable, so GetRow returns a DataRowView.
            Dim drAdozioni As DataRowView = gControl.GetRow(hi.RowHandle)
            Dim iMessaggioNota As String = drAdozioni("NOTE").ToString
            'Nota contine Testo da Modificare...
            If Not iMessaggioNota.ToUpper.Contains("ISBN") Then
                e.Info = info
                Exit Sub

            End If
            ' The text after the first colon is the ISBN. For " - Sostituito da ISBN : 123" plus a
            ' CRLF, sIsbn(1) is " 123" plus the CRLF, and Trim removes the spaces and the line
            ' break before it is used in the filter.
            Dim sIsbn As String() = iMessaggioNota.Split(":"c)
            Dim iCodiceIsbn As String = sIsbn(1)
            _DwAdozioni.RowFilter = ""
            _DwAdozioni.RowFilter = "ISBN='" & iCodiceIsbn.Trim & "'"
            ' When the ISBN exists in the reference view, the note is replaced by HTML-style text
            ' with the code and the EDITORE of the first match. Otherwise the raw note is used as
            ' the title.
            If _DwAdozioni.Count > 0 Then
                iMessaggioNota = "<p><color='blue'>Codice Isbn : " + iCodiceIsbn + " <br>Editore : " + _DwAdozioni.Item(0).Item("Editore") + "</color></p>"
            End If

            ' Populate the object that holds tooltip info
            info = New ToolTipControlInfo() With {.Object = drAdozioni}
            ' Create a tooltip
            Dim superTip As New SuperToolTip()
            ' The message becomes the tooltip title. The second item is added empty.
            Dim toolTipTitleItem1 As New ToolTipTitleItem() With {.Text = iMessaggioNota}
            Dim toolTipItem As New ToolTipItem()
            superTip.Items.Add(toolTipTitleItem1)
            superTip.Items.Add(toolTipItem)
            ' Assign the tooltip to the tooltip info object
            info.SuperTip = superTip
        End If
        ' Pass the tooltip info to the Controller
        If info IsNot Nothing Then

            e.Info = info

        End If
    End Sub
End Class
