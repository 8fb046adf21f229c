' Handles checkbox edits in the publisher and subject grids, and selections made in the search
' panel, for the adoption statistics print form. Each edit keeps in-memory selection state in step
' with the ticked rows and then reruns the statistics. For publishers that state is a list of
' Statistiche.Editori objects plus a comma-separated code string. A ticked group row spreads its
' state to the rows directly below it that share its group code. The shared _inLoading flag is set
' on entry and cleared on exit, so events raised while a handler runs return at once. Option
' Compare Text makes the = and Select Case string comparisons in this file case-insensitive.
Option Compare Text

Imports CALRIRIA.COSTANTI
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.DATABASE
Imports CALRIRIA.ENTITA
Imports CALRIRIA.UTILITY
Imports CALRIRIA.GRIGLIA
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.STRUTTURE
Imports EvteRio.Windows.iGridLib
Imports ExcelDataReader
Imports ExcelDataReader.DataSet
Imports DevExpress.Utils
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CALRIRIA.STAMPE

Partial Public Class Frm_StampeStatiche_Adozionali
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Variabili Private"
#End Region

#Region "CheckBox Griglia Editori"
    ''' <summary>
    ''' Only the SEL, EE, MM and SS columns are handled; edits in any other column only set and
    ''' clear the flag. A plain row updates its own entry, while a group row also updates every
    ''' contiguous member row that follows it.
    ''' </summary>
    Private Sub dgvEditori_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles dgvEditori.AfterCommitEdit

        Const _itTRUE As Boolean = True


        ' Setting the flag before any grid cell is written means edit events raised by this
        ' handler's own writes to "sel" are ignored.
        If _inLoading Then Return

        _inLoading = True

        Dim _colName As String = CType(sender, iGrid).CurCell.ColKey.ToString().Trim.ToUpper

        Dim _col As Int32 = CType(sender, iGrid).CurCell.ColIndex

        Dim _row As Int32 = CType(sender, iGrid).CurCell.RowIndex


        Select Case _colName.Trim.ToUpper

            Case "SEL", "EE", "MM", "SS"

                ControllaCodiciEditoriSelezionati()

                ' sender is typed Object, so these cell reads are late-bound and the values are
                ' converted to Boolean at run time.
                Dim _itemSelected As Boolean = sender.curRow.Cells("SEL").Value

                Dim _itemGruppo As Boolean = sender.curRow.Cells("ISGRUPPO").Value

                Dim _codiceEditore As String = dgvEditori.Rows(_row).Cells("CODED").Value


                If Not _itemGruppo Then

                    If Not _itemSelected Then

                        ' The flag must be reset before leaving, otherwise every later edit would
                        ' hit the guard above and be ignored. On this path the code string is left
                        ' as it is.
                        If _ArrayIndiciEditori.Count = 0 Then _inLoading = False : Return

                        Dim _idX As String = sender.curRow.Cells("coded").Value

                        ' Leaving the loop right after Remove means the enumerator is never
                        ' advanced after the collection has changed, and only the first entry with
                        ' that code is dropped.
                        For Each _Editore As Statistiche.Editori In _ArrayIndiciEditori
                            If _Editore.CODED = _idX Then
                                _ArrayIndiciEditori.Remove(_Editore)
                                Exit For
                            End If
                        Next

                        ' String.Contains is a substring test, so it can match part of a longer
                        ' code. RimuoviCodiceEditore then removes only whole tokens: for example,
                        ' removing "12" from "12,123" gives "123".
                        If _CodiciEditoriSelezionati.Contains(_codiceEditore) Then
                            _CodiciEditoriSelezionati = RimuoviCodiceEditore(_CodiciEditoriSelezionati, _codiceEditore)
                        End If


                    Else

                        ' This branch is reached only when _itemSelected is True, so the single
                        ' Case always matches.
                        Select Case _itemSelected

                            Case _itTRUE

                                ' If building the Editori object throws, both the removal and the
                                ' Add are skipped, so the list and the code string stay as they
                                ' were.
                                Try

                                    Dim _Editore As New Statistiche.Editori(sender.curRow.Cells("coded").Value,
                                                                            sender.curRow.Cells("EDITORE").Value,
                                                                            sender.curRow.Cells("CodRaggruppato").Value,
                                                                            sender.curRow.Cells("Gruppo").Value,
                                                                            sender.curRow.Cells("isgruppo").Value,
                                                                            sender.curRow.Cells("SS").value, sender.curRow.Cells("MM").value, sender.curRow.Cells("EE").value)



                                    ' Any existing entry with the same code is replaced rather
                                    ' than duplicated, so the list holds one entry per code,
                                    ' carrying the latest SS, MM and EE values.
                                    If _ArrayIndiciEditori.Count > 0 Then

                                        Dim _idX As String = sender.curRow.Cells("coded").Value
                                        For Each _EditorePresente As Statistiche.Editori In _ArrayIndiciEditori
                                            If _EditorePresente.CODED = _idX Then
                                                _ArrayIndiciEditori.Remove(_EditorePresente)
                                                Exit For
                                            End If
                                        Next
                                    End If

                                    _ArrayIndiciEditori.Add(_Editore)

                                    ' The code is appended only when it is not already a token: ""
                                    ' becomes "12", and "12" plus "34" becomes "12,34".
                                    If Not ContieneCodiceEditore(_CodiciEditoriSelezionati, _codiceEditore) Then
                                        If _CodiciEditoriSelezionati.Trim.Length = 0 Then
                                            _CodiciEditoriSelezionati = _codiceEditore
                                        Else
                                            _CodiciEditoriSelezionati &= "," & _codiceEditore
                                        End If
                                    End If

                                Catch ex As Exception

                                End Try


                        End Select


                    End If

                Else

                    ' The group row's own code is held as a Double and compared with each
                    ' following row's CodRaggruppato to find its members.
                    Dim _codRaggr As Double
                    _codRaggr = sender.curRow.Cells("coded").Value

                    If Not _itemSelected Then

                        ' If the list is empty, this returns before the member rows are visited
                        ' and before the statistics are refreshed.
                        If _ArrayIndiciEditori.Count = 0 Then _inLoading = False : Return

                        Dim _idX As String = dgvEditori.Rows(_row).Cells("coded").Value

                        For Each _Editore As Statistiche.Editori In _ArrayIndiciEditori
                            If _Editore.CODED = _idX Then
                                _ArrayIndiciEditori.Remove(_Editore)
                                Exit For
                            End If
                        Next

                    Else

                        Select Case _itemSelected

                            Case _itTRUE

                                Try

                                    Dim _Editore As New Statistiche.Editori(dgvEditori.Rows(_row).Cells("coded").Value,
                                                                            dgvEditori.Rows(_row).Cells("EDITORE").Value,
                                                                            dgvEditori.Rows(_row).Cells("CodRaggruppato").Value,
                                                                            dgvEditori.Rows(_row).Cells("Gruppo").Value,
                                                                            dgvEditori.Rows(_row).Cells("isgruppo").Value,
                                                                            dgvEditori.Rows(_row).Cells("SS").value, dgvEditori.Rows(_row).Cells("MM").value, dgvEditori.Rows(_row).Cells("EE").value)


                                    'controllare se è già presente 

                                    If _ArrayIndiciEditori.Count > 0 Then

                                        Dim _idX As String = dgvEditori.Rows(_row).Cells("coded").Value
                                        For Each _EditorePresente As Statistiche.Editori In _ArrayIndiciEditori
                                            If _EditorePresente.CODED = _idX Then
                                                _ArrayIndiciEditori.Remove(_EditorePresente)
                                                Exit For
                                            End If
                                        Next
                                    End If

                                    ' The group row goes into the list but not into the code
                                    ' string. Only member codes are appended, in the loop below.
                                    _ArrayIndiciEditori.Add(_Editore)

                                Catch ex As Exception

                                End Try

                        End Select


                    End If

                    ' Members must sit directly below the group row. For example, group row 5 with
                    ' code 7, rows 6 and 7 with CodRaggruppato 7 and row 8 with 9: rows 6 and 7
                    ' are visited, and the loop stops at 8.
                    Dim _indx As Int32 = _row + 1

                    ' AndAlso stops the cell read once the index passes the last row.
                    Do While (_indx) < dgvEditori.Rows.Count AndAlso _codRaggr = dgvEditori.Rows(_indx).Cells("CodRaggruppato").Value

                        _codiceEditore = dgvEditori.Rows(_indx).Cells("CODED").Value

                        If Not _itemSelected Then

                            ' If the list is already empty, nothing is removed from it, but the
                            ' member row is still unticked and later member rows are visited.
                            If _ArrayIndiciEditori.Count > 0 Then

                                Dim _idX As String = dgvEditori.Rows(_indx).Cells("coded").Value

                                For Each _Editore As Statistiche.Editori In _ArrayIndiciEditori
                                    If _Editore.CODED = _idX Then
                                        _ArrayIndiciEditori.Remove(_Editore)
                                        Exit For
                                    End If
                                Next

                            End If

                            ' Unticking a group unticks each member row in the grid and drops its
                            ' code from the code string.
                            dgvEditori.Rows(_indx).Cells("sel").Value = False

                            If _CodiciEditoriSelezionati.Contains(_codiceEditore) Then
                                _CodiciEditoriSelezionati = RimuoviCodiceEditore(_CodiciEditoriSelezionati, _codiceEditore)
                            End If

                        Else

                            Select Case _itemSelected

                                Case _itTRUE

                                    Try

                                        ' Members take SS, MM and EE from the group row (_row),
                                        ' not from their own row, so they inherit the group's
                                        ' flags.
                                        Dim _Editore As New Statistiche.Editori(dgvEditori.Rows(_indx).Cells("coded").Value,
                                                                                dgvEditori.Rows(_indx).Cells("EDITORE").Value, dgvEditori.Rows(_indx).Cells("CodRaggruppato").Value, dgvEditori.Rows(_indx).Cells("Gruppo").Value,
                                                                                dgvEditori.Rows(_indx).Cells("isgruppo").Value,
                                                                                dgvEditori.Rows(_row).Cells("SS").value, dgvEditori.Rows(_row).Cells("MM").value, dgvEditori.Rows(_row).Cells("EE").value)

                                        If _ArrayIndiciEditori.Count > 0 Then
                                            Dim _idX As String = dgvEditori.Rows(_indx).Cells("coded").Value
                                            For Each _EditorePresente As Statistiche.Editori In _ArrayIndiciEditori
                                                If _EditorePresente.CODED = _idX Then
                                                    _ArrayIndiciEditori.Remove(_EditorePresente)
                                                    Exit For
                                                End If
                                            Next
                                        End If

                                        _ArrayIndiciEditori.Add(_Editore)
                                        ' Ticking a group also ticks each member row in the grid;
                                        ' the guard flag keeps this write from re-entering the
                                        ' handler.
                                        dgvEditori.Rows(_indx).Cells("sel").Value = True

                                        If Not ContieneCodiceEditore(_CodiciEditoriSelezionati, _codiceEditore) Then
                                            If _CodiciEditoriSelezionati.Trim.Length = 0 Then
                                                _CodiciEditoriSelezionati = _codiceEditore
                                            Else
                                                _CodiciEditoriSelezionati &= "," & _codiceEditore
                                            End If
                                        End If

                                    Catch ex As Exception

                                    End Try

                            End Select

                        End If

                        _codRaggr = dgvEditori.Rows(_indx).Cells("CodRaggruppato").Value
                        _indx += 1

                    Loop

                    ' Once the list is empty, the code string is cleared so the two selections
                    ' agree.
                    If _ArrayIndiciEditori.Count = 0 Then _CodiciEditoriSelezionati = ""

                End If

                ' The refresh routine depends on the current loading mode; any other mode value
                ' causes no refresh.
                Select Case _GruppoCaricamentoGriglia

                    Case "CARICAMENTOGRIGLIA_CONCORRENZA", "CARICAMENTOGRIGLIA_MIEADOZIONI"

                        PopolaRisultatiStatistici()

                    Case "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"

                        PopolaRisultatiStatisticiMaterie()

                End Select

                If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

        End Select

        ' Reached for every column, including ones that did no work, so the guard is always
        ' released on the normal path.
        _inLoading = False

    End Sub

    ''' <summary>
    ''' Splits on commas and compares trimmed tokens for equality, so "12, 34" contains "34" but
    ''' "123" does not contain "12". Under Option Compare Text the comparison ignores case.
    ''' </summary>
    Private Function ContieneCodiceEditore(_codici As String, _codice As String) As Boolean
        Return Array.Exists(_codici.Split(","c), Function(c) c.Trim = _codice.Trim)
    End Function

    ''' <summary>
    ''' Drops every token equal to the code, and every blank token, then joins the rest with commas.
    ''' For example, removing "12" from "12,,34,12" gives "34". Kept tokens keep any surrounding
    ''' spaces.
    ''' </summary>
    Private Function RimuoviCodiceEditore(_codici As String, _codice As String) As String
        Dim _lista As New System.Collections.Generic.List(Of String)(_codici.Split(","c))
        _lista.RemoveAll(Function(c) c.Trim.Length = 0 OrElse c.Trim = _codice.Trim)
        Return String.Join(",", _lista.ToArray())
    End Function
#End Region

#Region "CheckBox Griglia Materie"
    ''' <summary>
    ''' Subjects are told apart by the pair of disciplina and Tipo, so the same subject under two
    ''' school types gives two separate entries. Only the SEL column is handled.
    ''' </summary>
    Private Sub dgvMaterie_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles dgvMaterie.AfterCommitEdit

        Const _itTRUE As Boolean = True

        If _inLoading Then Return

        _inLoading = True

        Dim _colName As String = CType(sender, iGrid).CurCell.ColKey.ToString().Trim.ToUpper

        Dim _col As Int32 = CType(sender, iGrid).CurCell.ColIndex

        Dim _row As Int32 = CType(sender, iGrid).CurCell.RowIndex

        If _colName.Trim.ToUpper <> "SEL" Then _inLoading = False : Exit Sub

        Dim _itemSelected As Boolean = sender.curRow.Cells("SEL").Value

        Dim _Disciplina As String = dgvMaterie.Rows(_row).Cells("disciplina").Value
        Dim _TipoScuola As String = dgvMatErie.Rows(_row).Cells("Tipo").Value

        If Not _itemSelected Then

            ' As in the publisher grid, the flag is reset before returning. The label below is
            ' then not rebuilt.
            If _ArrayIndiciMaterie.Count = 0 Then _inLoading = False : Return

            For Each _Materie In _ArrayIndiciMaterie
                ' Unticking and ticking both match on subject and school type.
                If _Materie.Materia = _Disciplina AndAlso _Materie.TipoScuola = _TipoScuola Then
                    _ArrayIndiciMaterie.Remove(_Materie)
                    Exit For
                End If
            Next

        Else

            Select Case _itemSelected

                Case _itTRUE

                    Try

                        ' The subject object is built before the search, so an exception here
                        ' skips both the removal and the Add.
                        Dim _Materia As New Statistiche.Materie(_Disciplina, _TipoScuola)

                        ' An existing entry for the same subject and school type is removed first,
                        ' so each pair appears at most once.
                        If _ArrayIndiciMaterie.Count > 0 Then

                            For Each _Materie In _ArrayIndiciMaterie
                                If _Materie.Materia = _Disciplina AndAlso _Materie.TipoScuola = _TipoScuola Then
                                    _ArrayIndiciMaterie.Remove(_Materie)
                                    Exit For
                                End If
                            Next

                        End If

                        _ArrayIndiciMaterie.Add(_Materia)

                    Catch ex As Exception

                    End Try

            End Select

        End If

        ' The label is rebuilt from the whole list each time, with a trailing separator. For
        ' example, entries ITALIANO and STORIA give "ITALIANO - STORIA - ", and an empty list
        ' gives "NESSUNA".
        LabelEditoriSelezionati.Text = ""

        If _ArrayIndiciMaterie.Count = 0 Then
            LabelEditoriSelezionati.Text = "NESSUNA"
        Else

            For _idx As Int32 = 0 To _ArrayIndiciMaterie.Count - 1

                LabelEditoriSelezionati.Text &= _ArrayIndiciMaterie(_idx).Materia.ToString.Trim & " - "

            Next

        End If

        ' Only the first two modes trigger a refresh here; the per-subject branch is empty.
        Select Case _GruppoCaricamentoGriglia

            Case "CARICAMENTOGRIGLIA_CONCORRENZA", "CARICAMENTOGRIGLIA_MIEADOZIONI"

                PopolaRisultatiStatistici()

            Case "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA"

        End Select

        _inLoading = False


    End Sub
#End Region

#Region "Ricerca Libro"
    ''' <summary>
    ''' Reacts to the search panel closing or a row being chosen in it. Focus and the filled fields
    ''' depend on which table the panel was showing.
    ''' </summary>
    Private Sub URicerche_RequestCommand(sender As Object, sCommand As CALRIRIA.COSTANTI.Interfacce.GrigliaTemplate.Eventi, e As EventArgs) Handles URicerche.RequestCommand
        Select Case sCommand

            Case GrigliaTemplate.Eventi.ChiudiControllo
                URicerche.Visible = False

                Select Case URicerche.GetInterfaccia
                    Case TipoTabelle.Gestione.SCUOLE, TipoTabelle.Gestione.ADOTTANTI
                        txtDenominazioneScuola.Focus()
                    Case TipoTabelle.Gestione.LIBRO
                        ' When the ISBN box is empty, the ISBN info label is hidden and the stored
                        ' book title is cleared; a non-empty box leaves both as they are.
                        If String.IsNullOrEmpty(SLE_iSBN.Text) AndAlso Not SLE_iSBN.Text.Contains("-") Then
                            Label_InfoISBN.Visible = False
                            _TitoloLibroSelezionato = ""
                        End If
                        SLE_iSBN.Focus()
                    Case TipoTabelle.Gestione.CONSEGNE
                        txtDataProt.Focus()
                End Select

            ' Copies values from the chosen row into the form's fields according to the panel's
            ' table. A book choice fills nothing here but still leads to the refresh below.
            Case GrigliaTemplate.Eventi.Selezionato

                Select Case URicerche.GetInterfaccia

                    Case TipoTabelle.Gestione.LIBRO

                    Case TipoTabelle.Gestione.SCUOLE

                        ' The flag is held while the text boxes are written and DoEvents runs, so
                        ' any handler that checks it stays idle during the update.
                        _inLoading = True

                        txtCodScuola.Text = URicerche.GetRigaSelezionata.Cells("codsede").Value.ToString
                        txtDenominazioneScuola.Text = URicerche.GetRigaSelezionata.Cells("NOMESEDE").Value.ToString
                        txtDenominazioneScuola.ButtonCustom.Enabled = True
                        URicerche.Visible = False

                        Application.DoEvents()

                        _inLoading = False

                    Case TipoTabelle.Gestione.ADOTTANTI

                        _inLoading = True

                        txtCodScuola.Text = URicerche.GetRigaSelezionata.Cells("codscuola").Value.ToString
                        txtDenominazioneScuola.Text = URicerche.GetRigaSelezionata.Cells("nomescuola").Value.ToString
                        txtDenominazioneScuola.ButtonCustom.Enabled = True

                        URicerche.Visible = False

                        Application.DoEvents()

                        _inLoading = False

                    Case TipoTabelle.Gestione.CONSEGNE

                        _inLoading = True


                        Try

                            ' The stored value is parsed as a date and rewritten as dd/MM/yyyy. If
                            ' parsing fails, the box keeps its old text, and the button is still
                            ' enabled below.
                            txtDataProt.Text = Convert.ToDateTime(URicerche.GetRigaSelezionata.Cells("DataProtocollo").Value.ToString).ToString("dd/MM/yyyy")

                        Catch ex As Exception

                        End Try


                        txtDataProt.ButtonCustom.Enabled = True

                        URicerche.Visible = False

                        Application.DoEvents()

                        _inLoading = False

                End Select


                ' The visible grid decides the refresh. With the publisher grid, every publisher
                ' is selected first, except after a delivery-date choice, and then the statistics
                ' are rebuilt. Otherwise the per-subject statistics are rebuilt.
                If dgvEditori.Visible Then

                    If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Selezione Editori")

                    Select Case URicerche.GetInterfaccia
                        Case TipoTabelle.Gestione.CONSEGNE
                        Case Else
                            SelezionaTuttiGliEditori(True)
                    End Select

                    If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici")

                    PopolaRisultatiStatistici()


                Else

                    If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Popola Risultati Statistici Materie")

                    PopolaRisultatiStatisticiMaterie()

                End If

                ' The wait form is closed only if it is showing. Progress descriptions above are
                ' likewise set only when it is visible.
                If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

        End Select

    End Sub
#End Region

End Class
