' Shows a grid of publishers with a "sel" tick column and keeps the public list
' ArrayCodEdSelezionatiOutPut in step with the ticked rows, one Editori object per ticked row.
' Load fills the grid and creates an empty list, and Shown then ticks every row, so all publishers
' start selected. The select-all, deselect-all and invert routines rebuild the list themselves
' with _InLoading set, so the AfterCommitEdit handler ignores the cell changes they make. That
' handler updates the list one row at a time when the user edits a tick. Save closes only if the
' list is non-empty, while exit empties the list before closing.
Option Compare Text

Public Class Frm_SubAgente_SelEditore
    Private ArrayCodEdSelezionatiInput As List(Of STRUTTURE.Editori.Editori)
    Private _SubAgente As String = ""
    ''' <summary>
    ''' Read by the calling code; a publisher's code (CODED) should appear in it at most once.
    ''' </summary>
    Public ArrayCodEdSelezionatiOutPut As List(Of STRUTTURE.Editori.Editori)
    ''' <summary>
    ''' Starts True so cell commits made while the grid is being filled are ignored until Shown
    ''' clears it.
    ''' </summary>
    Private _InLoading As Boolean = True
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Frm_SubAgente_SelEditore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dgvEditori.FillWithData(STRUTTURE.InfoDataTable.DATI.Editori._DwElencoEditoriAgenzieProvince, True)
        ArrayCodEdSelezionatiOutPut = New List(Of STRUTTURE.Editori.Editori)
        cmdSalvaPannello.Enabled = True
    End Sub

    ''' <summary>
    ''' Clearing the flag before selecting all leaves the form ready for user edits once the bulk
    ''' tick finishes.
    ''' </summary>
    Private Sub Frm_SubAgente_SelEditore_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        _InLoading = False
        SelezionaTuttiGliEditori()
    End Sub

    ''' <summary>
    ''' Ticks every row and rebuilds the list from scratch, taking the code from "coded" and the
    ''' name from "EDITORE"; a grid of 3 rows yields a list of 3.
    ''' </summary>
    Private Sub SelezionaTuttiGliEditori()
        ' An empty grid leaves the list as it was.
        If dgvEditori.Rows.Count = 0 Then Exit Sub
        ' Raised so the commit handler does not also add each row while the ticks are set here.
        _InLoading = True
        dgvEditori.BeginUpdate()
        If ArrayCodEdSelezionatiOutPut IsNot Nothing OrElse ArrayCodEdSelezionatiOutPut.Count > 0 Then
            ArrayCodEdSelezionatiOutPut = New List(Of STRUTTURE.Editori.Editori)
        End If
        For r = 0 To Me.dgvEditori.Rows.Count - 1
            Me.dgvEditori.Rows(r).Cells("sel").Value = True

            Dim editoreSelected As New STRUTTURE.Editori.Editori(CDbl(dgvEditori.Rows(r).Cells("coded").Value), CStr(dgvEditori.Rows(r).Cells("EDITORE").Value))
            ArrayCodEdSelezionatiOutPut.Add(editoreSelected)
        Next
        dgvEditori.EndUpdate()
        _InLoading = False
    End Sub

    ''' <summary>
    ''' Unticks every row and replaces the list with an empty one.
    ''' </summary>
    Private Sub DeSelezionaTuttiGliEditori()
        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _InLoading = True
        dgvEditori.BeginUpdate()
        If ArrayCodEdSelezionatiOutPut IsNot Nothing OrElse ArrayCodEdSelezionatiOutPut.Count > 0 Then
            ArrayCodEdSelezionatiOutPut = New List(Of STRUTTURE.Editori.Editori)
        End If
        For r = 0 To Me.dgvEditori.Rows.Count - 1
            Me.dgvEditori.Rows(r).Cells("sel").Value = False
        Next
        dgvEditori.EndUpdate()
        _InLoading = False
    End Sub

    ''' <summary>
    ''' Starts from an empty list, flips each row's tick and re-adds only rows that end up ticked,
    ''' so rows just unticked drop out simply by not being added.
    ''' </summary>
    Private Sub InvertiSelezioneEditori()
        Dim CodedSelected As String
        If dgvEditori.Rows.Count = 0 Then Exit Sub
        _InLoading = True
        ArrayCodEdSelezionatiOutPut = New List(Of STRUTTURE.Editori.Editori)
        For r = 0 To Me.dgvEditori.Rows.Count - 1
            ' Rows whose tick cell holds an empty value are left unchanged.
            If (dgvEditori.Rows(r).Cells("sel").Value).ToString.Length > 0 Then
                Me.dgvEditori.Rows(r).Cells("sel").Value = CInt(Not CBool(Me.dgvEditori.Rows(r).Cells("sel").Value))
                If Me.dgvEditori.Rows(r).Cells("sel").Value = True Then
                    ' Rows with a blank CodEd are flipped but never added.
                    If (Me.dgvEditori.Rows(r).Cells("CodEd").Value).ToString.Trim.Length > 0 Then
                        Dim editoreSelected As New STRUTTURE.Editori.Editori(CDbl(dgvEditori.Rows(r).Cells("coded").Value), CStr(dgvEditori.Rows(r).Cells("EDITORE").Value))
                        ' Removes any entry with the same code before adding, so a code stays
                        ' unique; Exit For stops the loop at once, because changing a List inside
                        ' For Each would fail on the next step.
                        If ArrayCodEdSelezionatiOutPut.Count > 0 Then
                            CodedSelected = CStr(Me.dgvEditori.Rows(r).Cells("coded").Value)
                            For Each editore As STRUTTURE.Editori.Editori In ArrayCodEdSelezionatiOutPut
                                If editore.CODED = CDbl(CodedSelected) Then
                                    ArrayCodEdSelezionatiOutPut.Remove(editore)
                                    Exit For
                                End If
                            Next
                        End If
                        ArrayCodEdSelezionatiOutPut.Add(editoreSelected)
                    End If
                End If
            End If
        Next
        _InLoading = False

    End Sub
    ''' <summary>
    ''' Reacts only to edits in the SEL column: unticking removes the row's publisher by code,
    ''' ticking adds it after removing any entry with the same code.
    ''' </summary>
    Private Sub dgvEditori_AfterCommitEdit(ByVal sender As Object, ByVal e As EvteRio.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles dgvEditori.AfterCommitEdit
        Dim blnSelected As Boolean
        Dim strCodice_selezionato As String
        Dim CodedSelected As String

        ' Skips commits raised by the bulk routines or by this handler's own cell change.
        If _InLoading Then Exit Sub
        ' Raised here so resetting the tick cell in the Catch block does not re-enter this
        ' handler.
        _InLoading = True
        Dim nomecol As String = DirectCast(sender, EvteRio.Windows.iGridLib.iGrid).CurCell.ColKey.ToString.Trim.ToUpper
        Dim riga As Integer = DirectCast(sender, EvteRio.Windows.iGridLib.iGrid).CurCell.RowIndex
        Select Case nomecol.Trim.ToUpper
            Case "SEL"

                blnSelected = CBool(sender.curRow.Cells("SEL").Value)
                strCodice_selezionato = CStr(dgvEditori.Rows(riga).Cells("CODED").Value)

                If Not blnSelected Then 'TOGLIE DALL'ARRAY IL CODICE
                    ' Nothing to remove from an empty list; the flag must be cleared before
                    ' leaving or every later edit would be ignored.
                    If ArrayCodEdSelezionatiOutPut.Count = 0 Then
                        _InLoading = False
                        Exit Sub
                    End If
                    CodedSelected = CStr(sender.curRow.Cells("coded").Value)
                    For Each editore As STRUTTURE.Editori.Editori In ArrayCodEdSelezionatiOutPut
                        If editore.CODED = CDbl(CodedSelected) Then
                            ArrayCodEdSelezionatiOutPut.Remove(editore)
                            Exit For
                        End If
                    Next
                Else
                    If blnSelected = True Then
                        Dim editoreSelected As STRUTTURE.Editori.Editori
                        ' If building the publisher fails, for example when the code cannot be
                        ' converted with CDbl, the tick is undone and the user is told.
                        Try
                            editoreSelected = New STRUTTURE.Editori.Editori(CDbl(sender.curRow.Cells("coded").Value), CStr(sender.curRow.Cells("EDITORE").Value))
                            If ArrayCodEdSelezionatiOutPut.Count > 0 Then
                                CodedSelected = CStr(sender.curRow.Cells("coded").Value)
                                For Each editore As STRUTTURE.Editori.Editori In ArrayCodEdSelezionatiOutPut
                                    If editore.CODED = CDbl(CodedSelected) Then
                                        ArrayCodEdSelezionatiOutPut.Remove(editore)
                                        Exit For
                                    End If
                                Next
                            End If
                            ArrayCodEdSelezionatiOutPut.Add(editoreSelected)
                        Catch ex As Exception
                            dgvEditori.Rows(riga).Cells("sel").Value = False
                            MessageBox.Show("Impossibile selezionare l'editore: " & ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End Try
                    End If
                End If
                _InLoading = False
            Case Else
                _InLoading = False
        End Select
    End Sub


    Private Sub Cmd_InvertiSelezione_Click(sender As Object, e As EventArgs) Handles Cmd_InvertiSelezione.Click
        InvertiSelezioneEditori()
    End Sub

    Private Sub cmd_SelezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_SelezionaTutti.Click
        SelezionaTuttiGliEditori()
    End Sub

    Private Sub cmd_DeselezionaTutti_Click(sender As Object, e As EventArgs) Handles cmd_DeselezionaTutti.Click
        DeSelezionaTuttiGliEditori()
    End Sub

    ''' <summary>
    ''' Replacing the list with an empty one gives the caller no selection when the form is left
    ''' this way.
    ''' </summary>
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        ArrayCodEdSelezionatiOutPut = New List(Of STRUTTURE.Editori.Editori)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdSalvaPannello_Click(sender As Object, e As EventArgs) Handles cmdSalvaPannello.Click

        ' At least one publisher must be selected; otherwise the form stays open and the list is
        ' kept for the caller.
        If ArrayCodEdSelezionatiOutPut.Count = 0 Then
            MessageBox.Show("Non si è selezionato alcun editore. Impossibile continuare", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Close()
        Me.Dispose()
    End Sub

End Class
