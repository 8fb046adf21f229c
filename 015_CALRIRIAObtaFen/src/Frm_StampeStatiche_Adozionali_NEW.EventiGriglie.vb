' Keeps the form's publisher selection in step with the ticks a user commits in the publisher
' grid. A commit in the SEL, SS, MM or EE column recomputes three flags that say whether any row
' has SS, MM or EE ticked. It then updates two shared stores: the Editori list in
' _ArrayIndiciEditori and the comma-separated code string _CodiciEditoriSelezionati. Ticking or
' unticking a group row carries over to the rows directly below it that share its grouped code.
' The statistics for the current grid-loading mode are then rebuilt. Option Compare Text makes the
' = and <> code comparisons here ignore case.
Option Compare Text

Imports CALRIRIA.COSTANTI
Imports ExcelDataReader
Imports EvteRio.Windows
Imports EvteRio.Windows.iGridLib

Imports CALRIRIA.DATABASE
Imports CALRIRIA.UTILITY

Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.Scuole
Imports CALRIRIA.STRUTTURE.Statistiche

Imports DevComponents.DotNetBar

Partial Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Gestione selezione editori"
    ''' <summary>
    ''' Runs after each committed grid edit. _inLoading stays True for the whole run and is reset
    ''' before each normal return.
    ''' </summary>
    Private Sub dgvEditori_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles dgvEditori.AfterCommitEdit
        Dim ValoreSelezionato As Boolean = True
        ' Any commit that arrives while _inLoading is already True is ignored, so one update
        ' cannot start inside another.
        If _inLoading = True Then Exit Sub
        _inLoading = True
        Dim ColKey As String = CType(sender, iGrid).CurCell.ColKey.ToString().Trim.ToUpper()
        Dim RowIndex As Integer = CType(sender, iGrid).CurCell.RowIndex
        ' Only the four tick columns change the selection. An edit in any other column clears the
        ' guard and returns without touching the stores.
        Select Case ColKey.Trim.ToUpper
            Case "SEL", "EE", "MM", "SS"

            Case Else
                _inLoading = False
                Exit Sub
        End Select
        ' Called here before the flag scan, and again in the refresh block once the stores are
        ' updated.
        ControllaCodiciEditoriSelezionati()
        Dim FlagSel As Boolean = CBool(sender.curRow.Cells("SEL").Value)
        Dim flagGruppo As Boolean = CBool(sender.curRow.Cells("ISGRUPPO").Value)
        Dim nCoded As String = dgvEditori.Rows(RowIndex).Cells("CODED").Value

        ' Each flag ends True if the current row or any other row has that column ticked. For
        ' example, unticking SS on the only SS row scans every row, finds none, and leaves
        ' _FlagSelSU False.
        If sender.curRow.Cells("SS").value = True Then
            _FlagSelSU = True
        Else
            Dim rows As EvteRio.Windows.iGridLib.iGRowCollection = sender.rows
            _FlagSelSU = False
            For i = 0 To rows.Count - 1
                If rows(i).Cells("SS").Value = True Then
                    _FlagSelSU = True
                    Exit For
                End If
            Next
        End If
        If sender.curRow.Cells("MM").value = True Then
            _FlagSelMM = True
        Else
            Dim rows As EvteRio.Windows.iGridLib.iGRowCollection = sender.rows
            _FlagSelMM = False
            For i = 0 To rows.Count - 1
                If rows(i).Cells("MM").Value = True Then
                    _FlagSelMM = True
                    Exit For
                End If
            Next
        End If

        If sender.curRow.Cells("EE").value = True Then
            _FlagSelEE = True
        Else
            Dim rows As EvteRio.Windows.iGridLib.iGRowCollection = sender.rows
            _FlagSelEE = False
            For i = 0 To rows.Count - 1
                If rows(i).Cells("EE").Value = True Then
                    _FlagSelEE = True
                    Exit For
                End If
            Next
        End If

        'gestione riga singola
        If flagGruppo = False Then
            If FlagSel = False Then 'rimuovo elemento
                ' With nothing stored, an untick returns at once and leaves the code string and
                ' the results as they were.
                If Me._ArrayIndiciEditori.Count = 0 Then
                    _inLoading = False
                    Exit Sub
                End If
                Dim codedOrig As String = sender.curRow.Cells("coded").Value
                ' Exit For comes right after Remove, so the loop never goes on over the changed
                ' collection. Only the first entry with a matching CODED is removed.
                For Each ED As Editori In Me._ArrayIndiciEditori
                    If ED.CODED = codedOrig Then
                        Me._ArrayIndiciEditori.Remove(ED)
                        Exit For
                    End If
                Next

                If _CodiciEditoriSelezionati.Contains(nCoded) = True Then
                    ' Drops only exact tokens. For example, "12,5,7" without "5" becomes "12,7".
                    ' Contains is a substring test, so "15" also passes for "5", but the filter
                    ' then leaves the string unchanged.
                    _CodiciEditoriSelezionati = String.Join(",", Array.FindAll(_CodiciEditoriSelezionati.Split(","c), Function(c) c <> nCoded))
                    _CodiciEditoriSelezionati = _CodiciEditoriSelezionati.Replace(",,", ",")
                End If
            Else
                If FlagSel = ValoreSelezionato Then  'aggiungo elemento
                    Try
                        ' The entry copies this row's cells, including its current SS, MM and EE
                        ' ticks. Any conversion failure is swallowed by the Catch, and then
                        ' nothing is added.
                        Dim EdNew As New Editori(sender.curRow.Cells("coded").Value, Convert.ToString(sender.curRow.Cells("EDITORE").Value), sender.curRow.Cells("CodRaggruppato").Value, Convert.ToString(sender.curRow.Cells("Gruppo").Value), Convert.ToString(sender.curRow.Cells("Sigla").Value), sender.curRow.Cells("isgruppo").Value, sender.curRow.Cells("SS").value, sender.curRow.Cells("MM").value, sender.curRow.Cells("EE").value)
                        ' An older entry with the same CODED is dropped first, so each code is
                        ' stored at most once and carries the latest ticks.
                        If Me._ArrayIndiciEditori.Count > 0 Then
                            Dim codedOrig As String = sender.curRow.Cells("coded").Value
                            For Each ED As Editori In Me._ArrayIndiciEditori
                                If ED.CODED = codedOrig Then
                                    Me._ArrayIndiciEditori.Remove(ED)
                                    Exit For
                                End If
                            Next
                        End If
                        Me._ArrayIndiciEditori.Add(EdNew)
                        ' The exact-token check stops duplicates. For example, adding "7" to
                        ' "12,7" leaves it as it is, while adding "5" gives "12,7,5".
                        If Array.IndexOf(_CodiciEditoriSelezionati.Split(","c), nCoded) < 0 Then
                            If _CodiciEditoriSelezionati.Trim.Length = 0 Then
                                _CodiciEditoriSelezionati = nCoded
                            Else
                                _CodiciEditoriSelezionati &= "," & nCoded
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                End If
            End If
        Else
            'gestione gruppo
            Dim CODRAGR_INIZ As Double = CDbl(sender.curRow.Cells("coded").Value) 'primo cod raggruppato lo salvo
            ' Unticking a group row removes only its own list entry here. Its code is never put in
            ' the code string, so there is nothing to strip from it.
            If FlagSel = False Then 'rimuovo elemento
                If Me._ArrayIndiciEditori.Count = 0 Then
                    _inLoading = False
                    Exit Sub
                End If
                Dim codedOrig As String = dgvEditori.Rows(RowIndex).Cells("coded").Value
                For Each ED As Editori In Me._ArrayIndiciEditori
                    If ED.CODED = codedOrig Then
                        Me._ArrayIndiciEditori.Remove(ED)
                        Exit For
                    End If
                Next
            Else
                ' The group row's entry is replaced or added in the list, but its code is not
                ' appended to _CodiciEditoriSelezionati. Only member codes go there.
                If FlagSel = ValoreSelezionato Then  'aggiungo elemento
                    Try
                        Dim EdNew As New Editori(dgvEditori.Rows(RowIndex).Cells("coded").Value, Convert.ToString(dgvEditori.Rows(RowIndex).Cells("EDITORE").Value), dgvEditori.Rows(RowIndex).Cells("CodRaggruppato").Value, Convert.ToString(dgvEditori.Rows(RowIndex).Cells("Gruppo").Value), Convert.ToString(dgvEditori.Rows(RowIndex).Cells("Sigla").Value), dgvEditori.Rows(RowIndex).Cells("isgruppo").Value, dgvEditori.Rows(RowIndex).Cells("SS").Value, dgvEditori.Rows(RowIndex).Cells("MM").Value, dgvEditori.Rows(RowIndex).Cells("EE").Value)
                        If Me._ArrayIndiciEditori.Count > 0 Then
                            Dim codedOrig As String = dgvEditori.Rows(RowIndex).Cells("coded").Value
                            For Each ED As Editori In Me._ArrayIndiciEditori
                                If ED.CODED = codedOrig Then
                                    Me._ArrayIndiciEditori.Remove(ED)
                                    Exit For
                                End If
                            Next
                        End If
                        Me._ArrayIndiciEditori.Add(EdNew)
                    Catch ex As Exception

                    End Try
                End If
            End If
            'passo alle altre righe e mi comporto come nel caso dell'evento dgvEditori.CellClick
            Dim i As Integer = RowIndex + 1
            ' Walks down from the group row while rows carry its grouped code. For example, with
            ' group 120 followed by rows grouped 120, 120, 130, the two 120 rows are processed and
            ' the loop stops at 130.
            While i < dgvEditori.Rows.Count AndAlso CODRAGR_INIZ = dgvEditori.Rows(i).Cells("CodRaggruppato").Value
                nCoded = dgvEditori.Rows(i).Cells("CODED").Value
                If FlagSel = False Then 'rimuovo elemento
                    ' An empty list here has no entry to remove; the member SEL ticks still
                    ' change and the refresh below still runs.
                    If Me._ArrayIndiciEditori.Count > 0 Then
                        Dim codedOrig As String = CStr(dgvEditori.Rows(i).Cells("coded").Value)
                        For Each ED As Editori In Me._ArrayIndiciEditori
                            If ED.CODED = codedOrig Then
                                Me._ArrayIndiciEditori.Remove(ED)
                                Exit For
                            End If
                        Next
                    End If
                    ' The member's SEL tick is set to match the group row, so the grid shows the
                    ' group's new state.
                    dgvEditori.Rows(i).Cells("sel").Value = False

                    If _CodiciEditoriSelezionati.Contains(nCoded) = True Then
                        _CodiciEditoriSelezionati = String.Join(",", Array.FindAll(_CodiciEditoriSelezionati.Split(","c), Function(c) c <> nCoded))
                        _CodiciEditoriSelezionati = _CodiciEditoriSelezionati.Replace(",,", ",")
                    End If
                Else
                    If FlagSel = ValoreSelezionato Then  'aggiungo elemento
                        Try
                            ' Member entries take SS, MM and EE from the group row (RowIndex), not
                            ' from their own cells, so every member inherits the group's ticks.
                            Dim EdNew As New Editori(dgvEditori.Rows(i).Cells("coded").Value, Convert.ToString(dgvEditori.Rows(i).Cells("EDITORE").Value), dgvEditori.Rows(i).Cells("CodRaggruppato").Value, Convert.ToString(dgvEditori.Rows(i).Cells("Gruppo").Value), Convert.ToString(dgvEditori.Rows(i).Cells("Sigla").Value), dgvEditori.Rows(i).Cells("isgruppo").Value, dgvEditori.Rows(RowIndex).Cells("SS").Value, dgvEditori.Rows(RowIndex).Cells("MM").Value, dgvEditori.Rows(RowIndex).Cells("EE").Value)
                            If Me._ArrayIndiciEditori.Count > 0 Then
                                Dim codedOrig As String = dgvEditori.Rows(i).Cells("coded").Value
                                For Each ED As Editori In Me._ArrayIndiciEditori
                                    If ED.CODED = codedOrig Then
                                        Me._ArrayIndiciEditori.Remove(ED)
                                        Exit For
                                    End If
                                Next
                            End If
                            Me._ArrayIndiciEditori.Add(EdNew)
                            ' The SEL tick is set only after the entry has been added. If
                            ' construction fails, the row stays unticked.
                            dgvEditori.Rows(i).Cells("sel").Value = True
                            If Array.IndexOf(_CodiciEditoriSelezionati.Split(","c), nCoded) < 0 Then
                                If _CodiciEditoriSelezionati.Trim.Length = 0 Then
                                    _CodiciEditoriSelezionati = nCoded
                                Else
                                    _CodiciEditoriSelezionati &= "," & nCoded
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                End If
                ' Reassigned from the row just handled. The loop condition has already made this
                ' equal to the previous value.
                CODRAGR_INIZ = CDbl(dgvEditori.Rows(i).Cells("CodRaggruppato").Value)
                i += 1
            End While
            ' When the list is empty, the code string is cleared too, so no member code is left
            ' behind after a group untick.
            If Me._ArrayIndiciEditori.Count = 0 Then _CodiciEditoriSelezionati = ""
        End If
        ' Rebuilds only for the listed loading modes. Any other value of _GruppoCaricamentoGriglia
        ' updates the stores but refreshes nothing.
        Select Case Me._GruppoCaricamentoGriglia
            Case "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE", "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWEDITORE_X_GRUPPO_NEW", "CARICAMENTOGRIGLIA_CONCORRENZA_VIEWAGENZIA", "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWAGENZIA", "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"
                ControllaCodiciEditoriSelezionati()
                PopolaRisultatiStatistici()
                PopolaSleCodIsbn()

            Case "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"
                PopolaRisultatiStatisticiMaterie()
        End Select
        ' The wait form is closed here if it is still showing after the rebuild.
        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
        _inLoading = False
    End Sub
#End Region

End Class
