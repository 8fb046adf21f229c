' Lets the user tick, for one teacher, the classes to take from the grouped adoption data of a set
' of schools. On Shown, BindPresidenze narrows the hierarchical school table to the sedi passed to
' the constructor, BindMappa turns the matching school codes into a distinct class list with a
' Boolean Sel column, and ConnettiGriglia loads it into the grid, restores earlier ticks, then
' groups and sorts. Each tick is recorded by IGridMappa_AfterCommitEdit in
' _ArrayCodiciDaImporatare, which outlives the rebinding that the three text filters trigger
' through ApplicaFiltri. After the form closes, the caller reads _Esito and that table.
Option Compare Text

Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors.Repository

Imports CALRIRIA.STRUTTURE
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts.Controls

Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping

Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.BACKUP
Imports System.Drawing.Printing

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Text.RegularExpressions

Imports CALRIRIA.STRUTTURE.InfoDataTable
Imports CrystalDecisions.Windows.Forms

Imports CALRIRIA.UTILITY.DataTables
Imports CALRIRIA.CARICAMENTODATI.Scuole

Imports CALRIRIA.COSTANTI1
Imports CALRIRIA.CARICAMENTODATI.Classi
Imports CALRIRIA.UTILITY
Imports CALRIRIA.ENTITA


Public Class Frm_Add_ClassiDocente

#Region "variabili"

    ''' <summary>
    ''' Stays True until the Shown setup ends, so edits and keys handled during loading do not touch
    ''' the selection table or the counter.
    ''' </summary>
    Dim _InLoading As Boolean = True

    Dim cPresidenze As TBL_Scuole

    ''' <summary>
    ''' Distinct class rows built by BindMappa; iDwMappaScuola is its filterable view and stays
    ''' Nothing when no school matches.
    ''' </summary>
    Dim iDtMappaScuola As DataTable
    Dim iDwMappaScuola As DataView

    Dim iDtPresidenze As DataTable
    Dim iDwPresidenze As DataView

    ''' <summary>
    ''' Comma-separated CodSede values, matched against the school table in BindPresidenze.
    ''' </summary>
    Dim _CodiceScuole As String = "" 'codici di presidenze separate da "virgola"
    Dim _FiltroCodiciScuolaDefault As String = ""
    Dim _Docente As String = ""
    ''' <summary>
    ''' Raised and lowered by one on each committed edit of the Sel column and shown in lblNumSel.
    ''' </summary>
    Dim _NumeroRigheSelezionate As Integer = 0
    ''' <summary>
    ''' Set by the two buttons so the caller knows whether to use _ArrayCodiciDaImporatare; both are
    ''' plain fields, so they can still be read after Dispose.
    ''' </summary>
    Public _Esito As Boolean = False
    ''' <summary>
    ''' Keys have the form Classe#Sezione#CodSperimentazione#CodSpecializzazione#, as the caller
    ''' reads them, for example "1#A#X#Y#", each with the set of the CodScuola codes whose row of
    ''' that class is ticked.
    ''' </summary>
    Public _ArrayCodiciDaImporatare As New Hashtable
#End Region

#Region "Inizializza"
    Public Sub New(ByVal iCodiceScuole As String, ByVal IDocente As String)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        _CodiceScuole = iCodiceScuole
        _Docente = IDocente
        ' Label_Info text carries the teacher name upper-cased and the <b> markup for the
        ' SELEZIONA button.
        Label_Info.Text = "Selezionare le Classi Del Docente " & IDocente.ToUpper.Trim & " e Cliccare sul tasto <b>SELEZIONA</b>"
    End Sub
#End Region

    Private Sub Frm_Add_ClassiDocente_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        'grglo per poter aggingere i check box
        IGridMappa.ReadOnly = False

        ' Must run before BindMappa, which reads the school view filtered here.
        BindPresidenze(-1, -1)
        BindMappa()

        IGridMappa.Focus()
        If IGridMappa.Rows.Count > 0 Then
            ' Lets the grid process pending messages from filling and grouping before the current
            ' row is moved.
            System.Windows.Forms.Application.DoEvents()
            Dim iColSeleziona As Integer = IGridMappa.Cols().Item("Sel").Index
            'seleziono la prima riga
            IGridMappa.Rows(1).Selected = True
            IGridMappa.PerformAction(iGActions.GoFirstRow)

            IGridMappa.PerformAction(iGActions.GoNextRow)
            IGridMappa.PerformAction(iGActions.SelectAllCells)

            ' Leaves the current cell on the Sel column of that row, so Enter or Space acts on the
            ' tick box straight away.
            IGridMappa.CurRow = IGridMappa.Rows(1)
            IGridMappa.CurCell = IGridMappa.Cells(1, iColSeleziona)
            IGridMappa.CurCell.Selected = True
        End If
        ' Only from here on do edits and keys update the selection.
        _InLoading = False
    End Sub

#Region "FILTRI"
    ''' <summary>
    ''' One handler serves all three text boxes, so any change re-runs every filter together.
    ''' </summary>
    Private Sub txtCombinazione_TextChanged(sender As Object, e As System.EventArgs) Handles txtCombinazione.TextChanged, TxtClasse.TextChanged, txtSezione.TextChanged
        'Filtra lo stato della vista
        ApplicaFiltri()
    End Sub

    Private Sub txtCombinazione_ButtonCustomClick(sender As Object, e As System.EventArgs) Handles txtCombinazione.ButtonCustomClick
        txtCombinazione.Text = ""
    End Sub
    Private Sub TxtClasse_ButtonCustomClick(sender As Object, e As System.EventArgs) Handles TxtClasse.ButtonCustomClick
        TxtClasse.Text = ""
    End Sub
    Private Sub txtSezione_ButtonCustomClick(sender As Object, e As System.EventArgs) Handles txtSezione.ButtonCustomClick
        txtSezione.Text = ""
    End Sub

    ''' <summary>
    ''' Builds a DataView RowFilter from the three boxes joined by AND, then refills the grid; ticks
    ''' survive because ConnettiGriglia restores them from _ArrayCodiciDaImporatare.
    ''' </summary>
    Private Sub ApplicaFiltri()
        Dim iStrFiltro As String = ""
        If iDwMappaScuola Is Nothing Then Exit Sub
        iDwMappaScuola.RowFilter = ""
        'applico il filtro
        If Me.txtCombinazione.Text.Trim.Length > 0 Then
            ' The regex wraps [, ], * and % in brackets so they match literally inside LIKE, and
            ' single quotes are doubled so the text cannot close the string literal.
            iStrFiltro = iStrFiltro & " Trim(Combinazione) Like '%" & System.Text.RegularExpressions.Regex.Replace(Me.txtCombinazione.Text.Trim.ToUpper, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND"
        End If
        If Me.TxtClasse.Text.Trim.Length > 0 Then
            iStrFiltro = iStrFiltro & " Trim(Classe) Like'%" & System.Text.RegularExpressions.Regex.Replace(Me.TxtClasse.Text.Trim.ToUpper, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND"
        End If
        If Me.txtSezione.Text.Trim.Length > 0 Then
            iStrFiltro = iStrFiltro & " Trim(Sezione) Like'%" & System.Text.RegularExpressions.Regex.Replace(Me.txtSezione.Text.Trim.ToUpper, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND"
        End If

        If iStrFiltro.Contains("AND") Then
            ' Removes the trailing " AND": the clause starts with a space, so Trim shortens the
            ' length by one; for " Trim(Classe) Like'%1%' AND" of length 27, Trim gives 26, and
            ' Substring(0, 23) drops the last four characters.
            iStrFiltro = iStrFiltro.Substring(0, iStrFiltro.Trim.Length - 3)
        End If
        iDwMappaScuola.RowFilter = iStrFiltro
        ConnettiGriglia()
    End Sub
#End Region

#Region "BIND DATI"


    ''' <summary>
    ''' Loads the hierarchical school table for the social year in the configuration and keeps only
    ''' the rows whose CodSede is among the constructor's codes.
    ''' </summary>
    Private Sub BindPresidenze(ByVal idProvincia As Integer, ByVal idComune As Integer)
        Dim Vero As Boolean = True
        ' Clears any earlier message in the shared error field before loading.
        Errori._GenericError = ""
        Dim iFiltroScuoleAssociate As String = ""
        cPresidenze = New TBL_Scuole()
        Dim iStrFiltroScuole As String

        'Secondo la configurazione le opzioni cambiano !
        Select Case STRUTTURE.Utente.UtenteConnesso.isSubAgente
            Case False
                iFiltroScuoleAssociate = ""

            Case Vero
                iFiltroScuoleAssociate = " and  Scuole.CodScuola IN (                           Select CodMeccanografico                              from ZonaAgenti                             where IdSubAgente=" & CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin & ")  "
        End Select


        iDtPresidenze = CALRIRIA.CARICAMENTODATI.Scuole.BindPresidenzeGerarchiche(idProvincia, idComune, "", STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, False, True)

        iDwPresidenze = iDtPresidenze.AsDataView()


        'Filtro le Scuole da Escludere
        iStrFiltroScuole = ""
        ' For "A1,B2" the loop yields "'A1','B2'" and the filter becomes " CodSede In
        ' ('A1','B2')"; a single code with no comma is quoted as it is.
        If _CodiceScuole.Trim.Contains(",") Then
            Dim iCodici() As String = _CodiceScuole.Split(","c)
            For iIndice As Integer = 0 To iCodici.Length - 1
                iStrFiltroScuole = iStrFiltroScuole & "'" & iCodici(iIndice) & "',"
            Next
            If iStrFiltroScuole.Trim.Length > 0 Then
                If iStrFiltroScuole.Trim.EndsWith(",") Then
                    iStrFiltroScuole = iStrFiltroScuole.Substring(0, iStrFiltroScuole.Length - 1)
                End If
            End If
        Else
            iStrFiltroScuole = "'" & _CodiceScuole & "'"
        End If

        iDwPresidenze.RowFilter = " CodSede In (" & iStrFiltroScuole & ")"

    End Sub

    ''' <summary>
    ''' Turns every CodSCuola left in the school view into an IN filter on the shared grouped
    ''' adoption view and takes a distinct copy of its class columns.
    ''' </summary>
    Private Sub BindMappa()
        ' With no school there is nothing to show; iDwMappaScuola stays Nothing, which
        ' ApplicaFiltri checks for.
        If iDwPresidenze.Count = 0 Then Exit Sub

        Dim iStrFiltro As String = ""
        Dim i As Integer = 0

        For i = 0 To iDwPresidenze.Count - 1
            iStrFiltro = iStrFiltro & "'" & iDwPresidenze(i).Item("CodSCuola") & "',"
        Next
        If iStrFiltro.Trim.Length > 0 Then
            If iStrFiltro.Trim.EndsWith(",") Then
                iStrFiltro = iStrFiltro.Substring(0, iStrFiltro.Length - 1)
            End If
        End If
        _FiltroCodiciScuolaDefault = " CodScuola in (" & iStrFiltro & ")"

        'carico i dati
        InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.RowFilter = ""
        ' This filter stays on the shared view once the method returns.
        InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.RowFilter = _FiltroCodiciScuolaDefault

        ' Passing True keeps one row per distinct combination of school, class, section,
        ' sperimentazione, specializzazione and combinazione, dropping the repeats from the
        ' adoption rows.
        iDtMappaScuola = InfoDataTable.DATI.Adozioni._DwAdozioniRaggruppate.ToTable(True, "CodSCuola", "Classe", "Sezione", "CodSperimentazione", "CodSpecializzazione", "Combinazione")


        'AGGIUNGO COLONNA CHECKBOX E FLAG ADOZIONE
        AggiungiColonna_GrigliaMappa(iDtMappaScuola)

        ' The added column starts as DBNull, so each row is set to False to give the grid unticked
        ' boxes.
        For iRiga As Integer = 0 To iDtMappaScuola.Rows.Count - 1
            iDtMappaScuola.Rows(iRiga).Item("sel") = False
        Next


        iDwMappaScuola = iDtMappaScuola.AsDataView()

        ConnettiGriglia()
    End Sub

    ''' <summary>
    ''' Refills the grid from iDwMappaScuola, lays out columns, restores ticks, then groups by
    ''' Combinazione and sorts by Sezione then Classe.
    ''' </summary>
    Private Sub ConnettiGriglia()
        IGridMappa.FillWithData(iDwMappaScuola)
        ModificaLayoutMappaScuola()


        'seleziono gli elementi selezionati 
        If Me._ArrayCodiciDaImporatare.Count > 0 Then
            ' Runs before Group and Sort because grid row i only matches view row i until grouping
            ' inserts group rows and sorting reorders them.
            For i As Integer = 0 To iDwMappaScuola.Count - 1
                Dim iCodice As String = iDwMappaScuola(i).Item("Classe").ToString.Trim & "#" & iDwMappaScuola(i).Item("Sezione").ToString.Trim & "#" & _
                    iDwMappaScuola(i).Item("CodSperimentazione").ToString.Trim & "#" & iDwMappaScuola(i).Item("CodSpecializzazione").ToString.Trim & "#"
                ' A key missing from the Hashtable returns Nothing, so only the rows previously
                ' ticked (their class and school) are set to True.
                Dim iScuole As HashSet(Of String) = CType(_ArrayCodiciDaImporatare.Item(iCodice), HashSet(Of String))
                If iScuole IsNot Nothing AndAlso iScuole.Contains(iDwMappaScuola(i).Item("CodSCuola").ToString.Trim) Then
                    'Seleziono la riga
                    IGridMappa.Rows(i).Cells("sel").Value = True
                Else
                    'Deseleziono la riga
                    IGridMappa.Rows(i).Cells("sel").Value = False
                End If
            Next

        End If

        ' Grouping by Combinazione lists each specializzazione under its own header, and ExpandAll
        ' keeps every class row visible.
        IGridMappa.GroupObject.Add("Combinazione")
        IGridMappa.GroupBox.HintForeColor = Color.Blue
        'Raggruppo
        IGridMappa.Group()

        'Espando tutte le righe
        IGridMappa.Rows.ExpandAll()

        'Ordino
        IGridMappa.SortObject.Clear()

        Dim iColClasse As Integer = IGridMappa.Cols().Item("Classe").Index
        Dim iColSezione As Integer = IGridMappa.Cols().Item("Sezione").Index

        IGridMappa.SortObject.Add(iColSezione)
        IGridMappa.SortObject.Add(iColClasse)
        IGridMappa.Sort()
    End Sub

    ''' <summary>
    ''' Matches each column by header text, ignoring case; Classe, Sezione and Combinazione are
    ''' shown read-only in that order, Sel is the only editable one, and all others are hidden.
    ''' </summary>
    Private Sub ModificaLayoutMappaScuola()

        Dim IIndice As Integer = 0
        For IIndice = 0 To IGridMappa.Cols.Count - 1
            Select Case IGridMappa.Cols(IIndice).Text.ToString().ToUpper()

                Case "CLASSE"
                    IGridMappa.Cols(IIndice).Text = "Classe"
                    IGridMappa.Cols(IIndice).Visible = True
                    IGridMappa.Cols(IIndice).Width = 75
                    IGridMappa.Cols(IIndice).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    IGridMappa.Cols(IIndice).Order = 0
                    IGridMappa.Cols.Item(IIndice).CellStyle.ReadOnly = iGBool.True

                Case "SEZIONE"
                    IGridMappa.Cols(IIndice).Text = "Sezione"
                    IGridMappa.Cols(IIndice).Visible = True
                    IGridMappa.Cols(IIndice).Width = 75
                    IGridMappa.Cols(IIndice).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    IGridMappa.Cols(IIndice).Order = 1
                    IGridMappa.Cols.Item(IIndice).CellStyle.ReadOnly = iGBool.True

                Case "COMBINAZIONE"
                    IGridMappa.Cols(IIndice).Text = "Specializzazione"
                    IGridMappa.Cols(IIndice).Visible = True
                    IGridMappa.Cols(IIndice).Width = 350
                    IGridMappa.Cols(IIndice).CellStyle.TextFormatFlags = iGStringFormatFlags.NoWrap
                    IGridMappa.Cols(IIndice).Order = 2
                    IGridMappa.Cols.Item(IIndice).CellStyle.ReadOnly = iGBool.True


                    'AGGIUNGIAMO LE ALTRE COLONNE 
                Case "SEL"
                    IGridMappa.Cols(IIndice).Text = "Seleziona"
                    IGridMappa.Cols(IIndice).Visible = True
                    IGridMappa.Cols(IIndice).Width = 450
                    IGridMappa.Cols(IIndice).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    IGridMappa.Cols(IIndice).CellStyle.ForeColor = Color.Navy
                    IGridMappa.Cols(IIndice).Order = 3
                    IGridMappa.Cols.Item(IIndice).CellStyle.ReadOnly = iGBool.False
                Case Else
                    ' Hidden columns such as CodSCuola, CodSperimentazione and CodSpecializzazione
                    ' keep their values, which IGridMappa_AfterCommitEdit reads to build its key.
                    IGridMappa.Cols(IIndice).Visible = False

            End Select
        Next

    End Sub

    Private Sub AggiungiColonna_GrigliaMappa(ByRef idt As DataTable)
        ' The Boolean type makes the grid show the column as tick boxes.
        idt.Columns.Add("Sel", Type.GetType("System.Boolean"))
    End Sub
#End Region

    ''' <summary>
    ''' Keeps _ArrayCodiciDaImporatare and the counter in step with each tick or untick committed in
    ''' the Sel column.
    ''' </summary>
    Private Sub IGridMappa_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles IGridMappa.AfterCommitEdit
        If _InLoading Then Exit Sub
        Dim iCol As Integer = e.ColIndex
        Dim iRow As Integer = e.RowIndex

        ' Under Option Compare Text this test ignores case, on top of the ToUpper.
        If IGridMappa.Cols(iCol).Key.ToUpper.Trim = "SEL" Then
            'recupero il codice della classe e la sezione
            Dim iCodice As String = IGridMappa.Rows(iRow).Cells("Classe").Value.ToString.Trim & "#" & IGridMappa.Rows(iRow).Cells("Sezione").Value.ToString.Trim & "#" & _
                      IGridMappa.Rows(iRow).Cells("CodSperimentazione").Value.ToString.Trim & "#" & IGridMappa.Rows(iRow).Cells("CodSpecializzazione").Value.ToString.Trim & "#"
            ' Two schools can hold the same class: the key keeps the schools ticked for it, and
            ' goes when none is left.
            Dim iScuola As String = IGridMappa.Rows(iRow).Cells("CodSCuola").Value.ToString.Trim
            ' Value is an Object, so it is compared with True by late binding.
            If IGridMappa.Rows(iRow).Cells("SEL").Value = True Then
                If Not _ArrayCodiciDaImporatare.ContainsKey(iCodice) Then _ArrayCodiciDaImporatare.Add(iCodice, New HashSet(Of String))
                CType(_ArrayCodiciDaImporatare(iCodice), HashSet(Of String)).Add(iScuola)
                _NumeroRigheSelezionate += 1

            Else
                _NumeroRigheSelezionate -= 1
                ' When the table is already empty there is nothing to remove and the handler
                ' returns before lblNumSel is refreshed.
                If _ArrayCodiciDaImporatare.Count = 0 Then Exit Sub
                Dim iScuole As HashSet(Of String) = CType(_ArrayCodiciDaImporatare(iCodice), HashSet(Of String))
                If iScuole IsNot Nothing Then iScuole.Remove(iScuola)
                If iScuole Is Nothing OrElse iScuole.Count = 0 Then _ArrayCodiciDaImporatare.Remove(iCodice)
            End If
            Me.lblNumSel.Text = CStr(_NumeroRigheSelezionate)
        End If
    End Sub

    ''' <summary>
    ''' On Enter or Space, steps up and back down a row so the grid commits the pending edit, then
    ''' returns the current cell to the Sel column of the same row.
    ''' </summary>
    Private Sub IGridMappa_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles IGridMappa.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Space
                If _InLoading Then Exit Sub
                Dim iColSeleziona As Integer = IGridMappa.Cols().Item("Sel").Index
                Dim iRiga As Integer = CType(sender, iGrid).CurRow.Index
                IGridMappa.Rows(iRiga).Selected = True
                'lancio l'evento
                Try
                    ' Any exception from these moves is ignored, so the cursor is still put back
                    ' below.
                    IGridMappa.PerformAction(iGActions.GoPrevRow)
                    IGridMappa.PerformAction(iGActions.GoNextRow)
                Catch ex As Exception

                End Try
                IGridMappa.PerformAction(iGActions.SelectAllCells)

                IGridMappa.CurRow = IGridMappa.Rows(iRiga)
                IGridMappa.CurCell = IGridMappa.Cells(iRiga, iColSeleziona)
                IGridMappa.CurCell.Selected = True
        End Select
    End Sub


    ''' <summary>
    ''' Leaves _Esito False so the caller ignores any ticks.
    ''' </summary>
    Private Sub cmdEsci_Click(sender As System.Object, e As System.EventArgs) Handles cmdEsci.Click
        _Esito = False
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Sets _Esito True so the caller takes the classes held in _ArrayCodiciDaImporatare.
    ''' </summary>
    Private Sub CmdSalva_Click(sender As System.Object, e As System.EventArgs) Handles CmdSalva.Click
        _Esito = True
        Me.Close()
        Me.Dispose()
    End Sub
End Class
