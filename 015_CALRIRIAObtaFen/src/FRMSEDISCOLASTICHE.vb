' Lists school sites in a grid and narrows the list by province, municipality and a name search.
' The constructor loads every site once into an in-memory table and binds the province combo.
' After that, all filtering happens on that table through a DataView RowFilter. Picking a province
' reloads the municipality combo for it. Each combo change or keystroke in the search box ends in
' ApplicaFiltri, which rebuilds the view, refills the grid and reapplies the column layout.
' _InLoading stays True until the form is first shown, so combo events raised while binding do not
' filter, and Option Compare Text makes string comparisons with = and <> ignore case.
Option Compare Text

Imports DevComponents.DotNetBar
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports System.Windows.Forms
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI
Imports CALRIRIA.UTILITY
Imports CALRIRIA.GRIGLIA
Imports DevExpress.Utils.Svg
Imports CALRIRIA.DATABASE

Public Class FrmSediScolastiche

    ''' <summary>
    ''' Starts True so SelectedIndexChanged events raised while the constructor binds the combos
    ''' return early; only the Shown handler sets it to False.
    ''' </summary>
    Dim _InLoading As Boolean = True
    Dim _Watermarks As String = ""
    ''' <summary>
    ''' Full site list, loaded once in ConnettiArchivio; ApplicaFiltri never queries again, it only
    ''' wraps this table in fresh views.
    ''' </summary>
    Dim _TAnagrafica As DataTable
    Dim _DwAnagrafica As DataView
    Dim cProvince As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Province
    Dim cComuni As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_COMUNI
    Dim cPresidenze As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole

    ''' <summary>
    ''' -1 means no filter, and ApplicaFiltri adds a clause only for values above 0. Both keep their
    ''' value between calls until a handler resets them.
    ''' </summary>
    Dim _idProvincia As Integer = -1
    Dim _idComune As Integer = -1
    Dim DtComuni As DataTable
    Dim DtPresidenze As New DataTable("PRESIDENZE")
    Dim DwPresidenze As DataView
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Sites are loaded before the province combo is bound, and because _InLoading is still
        ' True the selection events from that binding do not filter yet.
        ConnettiArchivio()
        ConnettiProvince()

    End Sub


    Private Sub FrmSedScolastiche_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Errori._GenericError = ""

    End Sub

    Private Sub FrmSediScolastiche_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' From here on, combo changes filter the grid.
        _InLoading = False

        ComboProvince.Focus()
    End Sub

    Private Sub ConnettiProvince()

        ComboProvince.DataSource = Nothing
        Dim sorgendati As New AutoCompleteStringCollection
        ComboProvince.Enabled = True
        ComboProvince.ValueMember = "IdProvincia"
        ComboProvince.DisplayMember = "NomeProvincia"
        ComboProvince.DropDownColumns = "NomeProvincia,Provincia"
        ComboProvince.DropDownColumnsHeaders = "Provincia, Targa"
        ' A single province is bound as it is and preselected, with no placeholder row and no
        ' autocomplete list.
        If _DtAgenzieProvinceElenco.Rows.Count = 1 Then
            ComboProvince.Enabled = True
            ComboProvince.DataSource = _DtAgenzieProvinceElenco
            ComboProvince.SelectedIndex = 0
        Else
            ' Suggestions are collected before the placeholder is inserted, so the placeholder
            ' text is never suggested.
            For Each row As DataRow In _DtAgenzieProvinceElenco.Rows
                sorgendati.Add(CStr(row("NomeProvincia")))
            Next
            ' The placeholder is written into the province table itself and stays there. Checking
            ' row 0 first keeps later calls from inserting a second one, and with Option Compare
            ' Text this check ignores case.
            If _DtAgenzieProvinceElenco.Rows(0).Item("NomeProvincia").ToString.Trim <> "-- EFFETTUARE UNA SCELTA ---" Then
                Dim rnew As DataRow
                rnew = _DtAgenzieProvinceElenco.NewRow
                ' The -1 id makes ComboProvince_SelectedIndexChanged treat this row as no province
                ' chosen.
                rnew("IdProvincia") = -1
                rnew("NomeProvincia") = "-- EFFETTUARE UNA SCELTA ---"
                _DtAgenzieProvinceElenco.Rows.InsertAt(rnew, 0)
                _DtAgenzieProvinceElenco.AcceptChanges()
            End If

            ComboProvince.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            ComboProvince.AutoCompleteSource = AutoCompleteSource.CustomSource
            ComboProvince.AutoCompleteCustomSource = sorgendati
            ComboProvince.DataSource = _DtAgenzieProvinceElenco
            ComboProvince.SelectedIndex = 0
        End If

    End Sub

    Private Sub ConnettiComuni(ByVal iidProvincia As Integer)

        ' The province id travels on the cComuni object that is passed to _GetRecord on the next
        ' line.
        cComuni.IDProvincia = iidProvincia

        DtComuni = cComuni._GetRecord(cComuni, False, " Comune", _GenericError)
        Dim RwN As DataRow
        Dim sorgendati As New AutoCompleteStringCollection
        ComboComuni.Enabled = True
        ComboComuni.ValueMember = "idComune"
        ComboComuni.DisplayMember = "comune"
        ' Same single-row rule as for provinces: with one municipality there is no "all" row.
        If DtComuni.Rows.Count = 1 Then
            ComboComuni.Enabled = True
            ComboComuni.DataSource = DtComuni
            ComboComuni.SelectedIndex = 0
        Else
            For Each row As DataRow In DtComuni.Rows
                sorgendati.Add(CStr(row("Comune")))
            Next
            RwN = DtComuni.NewRow
            ' The -1 row stands for no municipality filter: ApplicaFiltri ignores index 0, and
            ' ComboComuni_SelectedIndexChanged resets _idComune to -1 for it.
            RwN("idComune") = -1
            RwN("Comune") = "-- TUTTI I COMUNI ---"
            DtComuni.Rows.InsertAt(RwN, 0)
            DtComuni.AcceptChanges()
            ComboComuni.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            ComboComuni.AutoCompleteSource = AutoCompleteSource.CustomSource
            ComboComuni.AutoCompleteCustomSource = sorgendati
            ComboComuni.DataSource = DtComuni
            ComboComuni.SelectedIndex = 0
        End If

    End Sub


    Private Sub ComboProvince_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboProvince.SelectedIndexChanged
        If _InLoading = True Then Exit Sub
        Dim iidProvincia As Integer
        ' SelectedItem is a row view of the bound province table, indexed by column name.
        iidProvincia = ComboProvince.SelectedItem("IdProvincia")

        ' Any province change drops the municipality filter, because the old municipality belonged
        ' to the previous province.
        _idComune = -1
        ' The placeholder clears the province filter and disables the municipality combo;
        ' ApplicaFiltri skips a disabled combo, so no old municipality id is read.
        If iidProvincia < 0 Then
            ComboComuni.Enabled = False
            _idProvincia = -1
        Else
            ConnettiComuni(iidProvincia)
        End If
        ApplicaFiltri()
    End Sub

    Private Sub ConnettiArchivio()

        LabelDescrizione.Text = "Nome sede"
        LabelDescrizione2.Text = "Sezione"

        LabelDescrizione.Visible = True
        LabelDescrizione2.Visible = False

        txtDescrizioneSearch.Visible = True
        txtDescrizioneSearch2.Visible = False

        Dim cScuole As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole


        _GenericError = ""
        ' Loaded once with -1 for both ids; every later narrowing is done on this in-memory table.
        _TAnagrafica = cScuole._GetElencoPresidenzeCompleto(-1, -1, " NomeSede", _GenericError)
        Me.Text = " Archivio Agenzie Alnerel"
        _DwAnagrafica = _TAnagrafica.AsDataView
        ConnettiDataGrid(_DwAnagrafica)

    End Sub

    Private Sub ConnettiDataGrid(iDwSedi As DataView)

        DgvOggetto.FillWithData(iDwSedi)
        Dim NumRecord As Integer = iDwSedi.Count
        ' Nothing compared with an Integer means 0, so the empty message appears when the view has
        ' no rows, for example when a filter matches nothing.
        If NumRecord = Nothing Then
            StatusNumero.Text = "Nessuna sede Presente"
        Else
            StatusNumero.Text = "N° Sedi Presenti : " & DgvOggetto.Rows.Count
        End If

        ' The layout is applied after every fill, so each refill gets the same captions and hidden
        ' columns.
        LayOutGridSedi()

    End Sub
    Private Sub LayOutGridSedi()

        Dim NomeColonna As String

        ' FORMATTIAMO LE COLONNE PER PRESENTARLE IN UNA MODALITA" VISIBILE CHIARA E LEGGIBILE

        For I As Integer = 0 To DgvOggetto.Cols.Count - 1

            ' Columns are matched on their upper-cased header text, so a header "NomeSede" falls
            ' into the NOMESEDE case below and is then renamed to its caption.
            NomeColonna = DgvOggetto.Cols(I).Text.ToString.ToUpper


            Select Case NomeColonna

                Case "NOMESEDE"

                    DgvOggetto.Cols(I).Text = "Nome sede"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).Width = 150
                    DgvOggetto.Cols(I).CellStyle.TextFormatFlags = iGStringFormatFlags.Left
                    DgvOggetto.Cols(I).Order = 0


                Case "INDIRIZZO"

                    DgvOggetto.Cols(I).Text = "Indirizzo"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).Width = 150
                    DgvOggetto.Cols(I).CellStyle.TextFormatFlags = iGStringFormatFlags.Left
                    DgvOggetto.Cols(I).Order = 1


                Case "CODSEDE"

                    DgvOggetto.Cols(I).Text = "Codice sede"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).Width = 150
                    DgvOggetto.Cols(I).CellStyle.TextFormatFlags = iGStringFormatFlags.Left
                    DgvOggetto.Cols(I).Order = 0


                Case "TELEFONO"

                    DgvOggetto.Cols(I).Text = "Telefono"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).Width = 150
                    DgvOggetto.Cols(I).CellStyle.TextFormatFlags = iGStringFormatFlags.Left
                    DgvOggetto.Cols(I).Order = 1


                Case "FAX"

                    DgvOggetto.Cols(I).Text = "Fax"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).Width = 150
                    DgvOggetto.Cols(I).CellStyle.TextFormatFlags = iGStringFormatFlags.Left
                    DgvOggetto.Cols(I).Order = 1

                Case "EMAIL"
                    DgvOggetto.Cols(I).Text = "Email istituzionale"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).Width = 150
                    DgvOggetto.Cols(I).CellStyle.TextFormatFlags = iGStringFormatFlags.Left
                    DgvOggetto.Cols(I).Order = 1

                Case "PROVINCIA"
                    DgvOggetto.Cols(I).Text = "Provincia"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).Width = 150
                    DgvOggetto.Cols(I).CellStyle.TextFormatFlags = iGStringFormatFlags.Left
                    DgvOggetto.Cols(I).Order = 1
                Case "COMUNE"
                    DgvOggetto.Cols(I).Text = "Comune"
                    DgvOggetto.Cols(I).Visible = True
                    DgvOggetto.Cols(I).Width = 150
                    DgvOggetto.Cols(I).CellStyle.TextFormatFlags = iGStringFormatFlags.Left
                    DgvOggetto.Cols(I).Order = 1
                ' Any column not listed is hidden, so new fields returned by the query stay
                ' invisible until a case is added here.
                Case Else

                    DgvOggetto.Cols(I).Visible = False

            End Select

        Next

    End Sub

    Private Sub ApplicaFiltri()

        Dim FiltroName As String = ""

        ' A fresh view each call drops the previous RowFilter, and the clauses are rebuilt from
        ' the current state of the controls.
        _DwAnagrafica = _TAnagrafica.AsDataView

        If txtDescrizioneSearch.Text.Trim.Length > 0 Then
            If txtDescrizioneSearch.Text.Trim.Length > 0 Then
                Dim testoRicerca As New System.Text.StringBuilder
                ' Escapes text for a RowFilter LIKE: [ ] * % are wrapped in brackets as literals
                ' and a quote is doubled. For example, typing 50% gives NomeSede LIKE '%50[%]%'.
                For Each carattere As Char In txtDescrizioneSearch.Text
                    Select Case carattere
                        Case "["c, "]"c, "*"c, "%"c
                            testoRicerca.Append("[").Append(carattere).Append("]")
                        Case "'"c
                            testoRicerca.Append("''")
                        Case Else
                            testoRicerca.Append(carattere)
                    End Select
                Next
                FiltroName &= " NomeSede LIKE '%" & testoRicerca.ToString & "%' AND "
            End If
        End If
        ' Index 0 is the placeholder (or the only province) and does not set _idProvincia; an
        ' earlier value stays until the province handler resets it.
        If ComboProvince.SelectedIndex > 0 Then
            _idProvincia = ComboProvince.SelectedItem("IdProvincia")

        End If

        ' The Enabled check keeps a municipality list left over from a previous province from
        ' being read after the placeholder province is chosen.
        If ComboComuni.Enabled AndAlso ComboComuni.SelectedIndex > 0 Then
            _idComune = ComboComuni.SelectedItem("IDComune")
        End If


        ' Every clause ends in " AND " so any combination can be chained; the last one is removed
        ' below.
        If (_idProvincia > 0 Or _idComune > 0) Then
            If _idProvincia > 0 Then FiltroName &= " IdProvincia = " & _idProvincia & " AND "
            If _idComune > 0 Then FiltroName &= " IdComune = " & _idComune & " AND "

        End If

        If FiltroName.Contains("AND") = True Then
            ' Removes the last AND by using the trimmed length on the untrimmed string. For "
            ' IdProvincia = 5 AND " the trimmed length is 19, so Substring(0, 16) gives "
            ' IdProvincia = 5".
            FiltroName = FiltroName.Substring(0, FiltroName.Trim.Length - 3)
        End If

        ' An empty filter shows every row.
        _DwAnagrafica.RowFilter = FiltroName
        ConnettiDataGrid(_DwAnagrafica)

    End Sub

    Private Sub ComboComuni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboComuni.SelectedIndexChanged

        If _InLoading = True Then Exit Sub

        Dim iidComune As Integer
        iidComune = ComboComuni.SelectedItem("IdComune")
        ' Only the "all municipalities" row clears _idComune here; a real id is read inside
        ' ApplicaFiltri.
        If iidComune < 0 Then

            _idComune = -1
        End If
        ApplicaFiltri()
    End Sub


#Region "DESCRIZIONE"
    Private Sub txtDescrizioneSearch_TextChanged(sender As Object, e As EventArgs) Handles txtDescrizioneSearch.TextChanged
        ' Each keystroke refilters the in-memory view; the database is not queried again.
        ApplicaFiltri()
    End Sub


#End Region
    Private Sub Tminimizza_Click(sender As Object, e As EventArgs) Handles Tminimizza.Click

        Me.WindowState = FormWindowState.Minimized
    End Sub


    Private Sub TPrimo_Click(sender As Object, e As EventArgs) Handles TPrimo.Click

        If DgvOggetto.Rows.Count = 0 Then Exit Sub
        ' Clearing the selection first leaves exactly one selected row after the move.
        DgvOggetto.PerformAction(iGActions.DeselectAllRows)
        DgvOggetto.CurRow = DgvOggetto.Rows(0)
        DgvOggetto.Rows(0).Selected = True

    End Sub

    Private Sub TPrec_Click(sender As Object, e As EventArgs) Handles TPrec.Click

        If DgvOggetto.Rows.Count = 0 Then Exit Sub
        DgvOggetto.PerformAction(iGActions.DeselectAllRows)


        ' With no current cell there is nothing to step back from, so the first row is taken.
        If DgvOggetto.CurCell Is Nothing Then
            DgvOggetto.CurRow = DgvOggetto.Rows(0)
            DgvOggetto.Rows(0).Selected = True
        Else

            ' At row 0 the index -1 throws and the exception is caught. The current row does
            ' not move and is selected again.
            Dim ImRow As Integer = DgvOggetto.CurRow.Index
            Try


                DgvOggetto.CurRow = DgvOggetto.Rows(ImRow - 1)
                DgvOggetto.Rows(ImRow - 1).Selected = True
            Catch ex As Exception
                DgvOggetto.Rows(ImRow).Selected = True
            End Try

        End If

    End Sub

    Private Sub TSucc_Click(sender As Object, e As EventArgs) Handles TSucc.Click

        If DgvOggetto.Rows.Count = 0 Then Exit Sub
        DgvOggetto.PerformAction(iGActions.DeselectAllRows)

        ' With no current row the first row is taken, in the same way as Previous does.
        If DgvOggetto.CurRow Is Nothing Then
            DgvOggetto.CurRow = DgvOggetto.Rows(0)
            DgvOggetto.Rows(0).Selected = True
        Else

            ' At the last row, ImRow + 1 is past the end. The exception is caught and the
            ' current row is selected again, as for Previous.
            Dim ImRow As Integer = DgvOggetto.CurRow.Index
            Try

                DgvOggetto.CurRow = DgvOggetto.Rows(ImRow + 1)
                DgvOggetto.Rows(ImRow + 1).Selected = True
            Catch ex As Exception
                DgvOggetto.Rows(ImRow).Selected = True
            End Try

        End If

    End Sub


    Private Sub TUltimo_Click(sender As Object, e As EventArgs) Handles TUltimo.Click

        If DgvOggetto.Rows.Count = 0 Then Exit Sub
        DgvOggetto.PerformAction(iGActions.DeselectAllRows)

        ' The last row index is Count - 1; the empty-grid case already returned above.
        Dim Irecord As Integer = DgvOggetto.Rows.Count - 1
        DgvOggetto.CurRow = DgvOggetto.Rows(Irecord)
        DgvOggetto.Rows(Irecord).Selected = True

    End Sub


    Private Sub TEsci_Click(sender As Object, e As EventArgs) Handles TEsci.Click
        Me.Close()
    End Sub

    Private Sub LabelX1_Click(sender As Object, e As EventArgs) Handles LabelX1.Click

    End Sub
End Class
