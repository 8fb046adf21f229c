' Handles events on the school statistics form. Selecting a row in
' DgvOggettoElencoScuoleStatistico loads the school records for its CODSEDE, queries class counts
' and pupil totals for grades 1 to 5, fills IGridMappaScuola and then calls PopolaStatistiche. The
' CK_TA_* and CK_EE/MM/SU checkboxes re-run PopolaStatistiche when the filters change. The three
' SLE_ lookups filter the presidenze view through ConnettiGrigliaPresidenze, and each lookup's DEL
' button clears one filter and reapplies the others. The shared _inLoading flag stops the handlers
' that check it while code is setting controls, and Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text
Imports DevComponents.DotNetBar
Imports CALRIRIA.UTILITY
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.DATI.INT
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Mapping.DATI.VIEWS
Partial Public Class Frm_Adozioni_VisualizzaSTAT
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Private Variable"

#End Region


    Private Sub DgvOggettoElencoScuoleStatistico_SelectionChanged(sender As Object, e As EventArgs) Handles DgvOggettoElencoScuoleStatistico.SelectionChanged

        ' This guard only covers resetting the three category checkboxes. The flag goes back to
        ' False before the data loading starts.
        If _inLoading Then Exit Sub
        _inLoading = True

        ' All three category boxes start hidden, unchecked and gray. Only the categories actually
        ' found among the loaded schools are shown again further down.
        CK_EE.Visible = False
        CK_MM.Visible = False
        CK_SU.Visible = False
        CK_EE.Checked = False
        CK_MM.Checked = False
        CK_SU.Checked = False

        CK_EE.ForeColor = Color.Gray
        CK_MM.ForeColor = Color.Gray
        CK_SU.ForeColor = Color.Gray
        _inLoading = False

        ' With no selected row, the boxes stay reset and nothing is loaded or recalculated.
        If DgvOggettoElencoScuoleStatistico.SelectedRows.Count = 0 Then Exit Sub
        Dim CodSede As String = CType(DgvOggettoElencoScuoleStatistico.SelectedRows(0).Cells("CODSEDE").Value, String)
        Dim CodInt As Integer = CType(DgvOggettoElencoScuoleStatistico.SelectedRows(0).Cells("idprovincia").Value, String)

        ' The provinces view is built once and then reused on later selections.
        If iDwProvinceCompletoSwap Is Nothing Then ' evita ricaricamento iDwProvinceCompletoSwap
            iDwProvinceCompletoSwap = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceCompleto.AsDataView()
        End If

        Me.label_DatiAdozinali.Text = "Valori Adozionali " & CType(DgvOggettoElencoScuoleStatistico.SelectedRows(0).Cells("CODSEDE").Value, String)
        If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Caricamento Dettaglio Scuola ")

        Me.IGridTotali.Rows.Clear()

        'Carico Scuole
        CScuole.CodSede = CodSede
        Errori._GenericError = ""
        ' DtScuoleStampa is replaced on each selection with the records for this CODSEDE. Any
        ' error text is written into Errori._GenericError.
        DtScuoleStampa = CScuole._GetRecord(CScuole, False, "", Errori._GenericError)

        ' Cn holds the number of classes and An holds the pupil total for grade n. Both are filled
        ' per school by the loop below.
        DtScuoleStampa.Columns.Add("C1", Type.GetType("System.Int32"))
        DtScuoleStampa.Columns.Add("C2", Type.GetType("System.Int32"))
        DtScuoleStampa.Columns.Add("C3", Type.GetType("System.Int32"))
        DtScuoleStampa.Columns.Add("C4", Type.GetType("System.Int32"))
        DtScuoleStampa.Columns.Add("C5", Type.GetType("System.Int32"))

        DtScuoleStampa.Columns.Add("A1", Type.GetType("System.Int32"))
        DtScuoleStampa.Columns.Add("A2", Type.GetType("System.Int32"))
        DtScuoleStampa.Columns.Add("A3", Type.GetType("System.Int32"))
        DtScuoleStampa.Columns.Add("A4", Type.GetType("System.Int32"))
        DtScuoleStampa.Columns.Add("A5", Type.GetType("System.Int32"))

        If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Caricamento Mappa Scuola")

        ' COUNT and SUM come back as a single row. If a school has no classes of a given grade, C
        ' is 0 and A is the database null returned by SUM over no rows.
        Dim selectstat As String = "COUNT(MappaScuola.Classe) AS C,SUM(MappaScuola.Alunni) A"

        For C = 0 To DtScuoleStampa.Rows.Count - 1
            Dim Codscuola As String = DtScuoleStampa.Rows(C).Item("CodScuola")
            ' Doubling single quotes keeps the code inside one SQL literal. For example, a code
            ' containing O'B becomes O''B.
            Codscuola = Codscuola.Replace("'", "''")
            ' There is one query per grade. For example, two grade-1 classes of 20 and 22 pupils
            ' give C1 = 2 and A1 = 42.
            Dim condstat As String = " CodScuola='" & Codscuola & "' And MappaScuola.Classe=1"
            Dim dt As DataTable = Me.CMappaScuola._GetParametrico(selectstat, condstat, "", "", Errori._GenericError)

            DtScuoleStampa.Rows(C).Item("C1") = dt.Rows(0).Item("C")
            DtScuoleStampa.Rows(C).Item("A1") = dt.Rows(0).Item("A")

            condstat = " CodScuola='" & Codscuola & "' And MappaScuola.Classe=2"
            dt = Me.CMappaScuola._GetParametrico(selectstat, condstat, "", "", Errori._GenericError)

            DtScuoleStampa.Rows(C).Item("C2") = dt.Rows(0).Item("C")
            DtScuoleStampa.Rows(C).Item("A2") = dt.Rows(0).Item("A")

            condstat = " CodScuola='" & Codscuola & "' And MappaScuola.Classe=3"
            dt = Me.CMappaScuola._GetParametrico(selectstat, condstat, "", "", Errori._GenericError)

            DtScuoleStampa.Rows(C).Item("C3") = dt.Rows(0).Item("C")
            DtScuoleStampa.Rows(C).Item("A3") = dt.Rows(0).Item("A")

            condstat = " CodScuola='" & Codscuola & "' And MappaScuola.Classe=4"
            dt = Me.CMappaScuola._GetParametrico(selectstat, condstat, "", "", Errori._GenericError)

            DtScuoleStampa.Rows(C).Item("C4") = dt.Rows(0).Item("C")
            DtScuoleStampa.Rows(C).Item("A4") = dt.Rows(0).Item("A")

            condstat = " CodScuola='" & Codscuola & "' And MappaScuola.Classe=5"
            dt = Me.CMappaScuola._GetParametrico(selectstat, condstat, "", "", Errori._GenericError)

            DtScuoleStampa.Rows(C).Item("C5") = dt.Rows(0).Item("C")
            DtScuoleStampa.Rows(C).Item("A5") = dt.Rows(0).Item("A")

            ' Progress is reported after each school, for example "Caricamento Dettaglio Scuola 3
            ' Di 7".
            If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Caricamento Dettaglio Scuola " & CType((C + 1), String) & " Di " & CType(DtScuoleStampa.Rows.Count, String))

        Next
        DtScuoleStampa.TableName = "Scuole"

        If WaitManager.IsSplashFormVisible Then WaitManager.SetWaitFormDescription("Mappatura Dettaglio Scuola ")
        'Carica Mappa scuole
        Errori._GenericError = ""
        ' The grid is filled only after every school row has all ten counters, so the layout
        ' applied next sees the complete columns.
        Me.IGridMappaScuola.FillWithData(DtScuoleStampa)

        ModificaLayoutDataGridMappaScuola()

        ' ToTable(True, ...) keeps only the distinct TipoIstituto values, so each institute type
        ' is tested once.
        Dim dtPrima As DataTable = DtScuoleStampa.AsDataView.ToTable(True, "TipoIstituto")
        'Inserire solo se sono EE per visualizzare i CHECK
        Dim MaxR As Integer = dtPrima.Rows.Count - 1
        For rr As Integer = 0 To MaxR

            ' EE or 1E shows CK_EE, MM or 1M shows CK_MM, and every other value shows CK_SU. For
            ' example, types EE, 1M and XY make all three visible and red.
            Select Case dtPrima.Rows(rr).Item("TipoIstituto")
                Case = "EE", "1E"
                    CK_EE.Visible = True
                    CK_EE.ForeColor = Color.Red
                Case = "MM", "1M"
                    CK_MM.Visible = True
                    CK_MM.ForeColor = Color.Red
                Case Else
                    CK_SU.Visible = True
                    CK_SU.ForeColor = Color.Red
            End Select

        Next

        ' The flag makes the CheckedChanged handlers below exit while one box is ticked in code.
        ' PopolaStatistiche then runs once, explicitly, rather than twice.
        _inLoading = True

        ' Priority is EE, then MM, then SU, and at most one box is ticked. A school set with both
        ' EE and MM types starts on EE.
        If CK_EE.Visible Then
            CK_EE.Checked = True
        ElseIf CK_MM.Visible Then
            CK_MM.Checked = True
        ElseIf CK_SU.Visible Then
            CK_SU.Checked = True
        End If
        _inLoading = False

        ' Popola Grigla Statistica 
        PopolaStatistiche()

        ' Closes the wait form shown by whatever started this selection, if it is still open.
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' A single handler serves all four type checkboxes. The branch depends on which boxes are
    ''' currently checked, not on the sender, with precedence TUTTI, INIZIOCICLO, NONINPOSSESSO,
    ''' NUOVAADOZIONE.
    ''' </summary>
    Private Sub CK_TA_TUTTI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK_TA_TUTTI.CheckedChanged, CK_TA_NUOVAADOZIONE.CheckedChanged, CK_TA_NONINPOSSESSO.CheckedChanged, CK_TA_INIZIOCICLO.CheckedChanged
        If _inLoading Then Exit Sub
        _inLoading = True
        ' The active option turns green and the others turn red before the statistics are
        ' recalculated.
        If CK_TA_TUTTI.Checked = True Then
            Me.CK_TA_TUTTI.TextColor = Color.Green
            Me.CK_TA_INIZIOCICLO.TextColor = Color.Red
            Me.CK_TA_NONINPOSSESSO.TextColor = Color.Red
            Me.CK_TA_NUOVAADOZIONE.TextColor = Color.Red
            Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False

            PopolaStatistiche()

            _inLoading = False
        ElseIf CK_TA_INIZIOCICLO.Checked = True Then
            Me.CK_TA_TUTTI.TextColor = Color.Red
            Me.CK_TA_INIZIOCICLO.TextColor = Color.Green
            Me.CK_TA_NONINPOSSESSO.TextColor = Color.Red
            Me.CK_TA_NUOVAADOZIONE.TextColor = Color.Red
            ' The SOLO_NAD sub-option is shown only under INIZIOCICLO and always restarts
            ' unchecked and red there.
            Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = True
            CK_TA_INIZIOCICLO_SOLO_NAD.Checked = False
            CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = Color.Red

            PopolaStatistiche()

            _inLoading = False
        ElseIf CK_TA_NONINPOSSESSO.Checked = True Then
            Me.CK_TA_TUTTI.TextColor = Color.Red
            Me.CK_TA_INIZIOCICLO.TextColor = Color.Red
            Me.CK_TA_NONINPOSSESSO.TextColor = Color.Green
            Me.CK_TA_NUOVAADOZIONE.TextColor = Color.Red
            Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False

            PopolaStatistiche()

            _inLoading = False

        ElseIf CK_TA_NUOVAADOZIONE.Checked = True Then
            Me.CK_TA_TUTTI.TextColor = Color.Red
            Me.CK_TA_INIZIOCICLO.TextColor = Color.Red
            Me.CK_TA_NONINPOSSESSO.TextColor = Color.Red
            Me.CK_TA_NUOVAADOZIONE.TextColor = Color.Green
            Me.CK_TA_INIZIOCICLO_SOLO_NAD.Visible = False

            PopolaStatistiche()

            _inLoading = False
        Else
            _inLoading = False
        End If

    End Sub

    ''' <summary>
    ''' This handler does not check _inLoading, so every change recolours the box and recalculates,
    ''' including changes made in code.
    ''' </summary>
    Private Sub CK_TA_INIZIOCICLO_SOLO_NAD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CK_TA_INIZIOCICLO_SOLO_NAD.CheckedChanged
        If CK_TA_INIZIOCICLO_SOLO_NAD.Checked = True Then
            CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = Color.Green
        Else
            CK_TA_INIZIOCICLO_SOLO_NAD.TextColor = Color.Red
        End If

        PopolaStatistiche()

    End Sub


    'SLE_DenominazioneScuola 
    Private Sub SLE_DenominazioneScuola_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SLE_DenominazioneScuola.EditValueChanged
        ' Each lookup contributes its current selection, or an empty string when nothing is
        ' selected. Only the school code and the comune reach ConnettiGrigliaPresidenze.
        If _inLoading Then Exit Sub
        Dim row As Object = SLE_DenominazioneScuola.GetSelectedDataRow
        Dim rowComune As Object = SLE_Comune.GetSelectedDataRow
        Dim rowSubAgente As Object = SLE_SubAgente.GetSelectedDataRow

        Dim CodScuola As String = ""
        Dim Comune As String = ""
        Dim IdAgenzia As String = ""

        If row Is Nothing Then
            CodScuola = ""
        Else
            ' The school lookup filters by its CodSede column.
            CodScuola = row("CodSede").ToString.Trim
        End If

        If rowComune Is Nothing Then
            Comune = ""
        Else
            Comune = rowComune("Comune").ToString.Trim
        End If

        If rowSubAgente Is Nothing Then
            'Carica tutti i sub agenti
            IdAgenzia = ""
        Else
            IdAgenzia = rowSubAgente("Id").ToString.Trim
        End If

        ConnettiGrigliaPresidenze(iDwPresidenze, CodScuola, Comune)

    End Sub

    Private Sub SLE_DenominazioneScuola_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_DenominazioneScuola.ButtonClick
        'elimina 
        If e.Button.Tag Is Nothing Then Exit Sub
        If e.Button.Tag.ToString.Trim.ToUpper = "DEL" Then

            ' The flag stops SLE_DenominazioneScuola_EditValueChanged from refiltering when the
            ' text is cleared here.
            _inLoading = True
            Me.SLE_DenominazioneScuola.Text = ""
            ' The old filter is removed before the remaining comune filter is reapplied.
            iDwPresidenze.RowFilter = ""
            Dim rowComune As Object = SLE_Comune.GetSelectedDataRow
            Dim rowSubAgente As Object = SLE_SubAgente.GetSelectedDataRow
            Dim Comune As String = ""

            If rowComune Is Nothing Then
                Comune = ""
            Else
                Comune = rowComune("Comune").ToString.Trim
            End If

            ConnettiGrigliaPresidenze(iDwPresidenze, "", Comune)

            _inLoading = False

        End If

    End Sub

    ''' <summary>
    ''' Same rebuild as the school lookup handler, triggered by a change of comune.
    ''' </summary>
    Private Sub SLE_Comune_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SLE_Comune.EditValueChanged

        If _inLoading Then Exit Sub
        Dim row As Object = SLE_DenominazioneScuola.GetSelectedDataRow
        Dim rowComune As Object = SLE_Comune.GetSelectedDataRow
        Dim rowSubAgente As Object = SLE_SubAgente.GetSelectedDataRow

        Dim CodScuola As String = ""
        Dim Comune As String = ""
        Dim IdAgenzia As String = ""

        If row Is Nothing Then
            CodScuola = ""
        Else
            CodScuola = row("CodSede").ToString.Trim
        End If

        If rowComune Is Nothing Then
            Comune = ""
        Else
            Comune = rowComune("Comune").ToString.Trim
        End If

        If rowSubAgente Is Nothing Then
            'Carica tutti i sub agenti
            IdAgenzia = ""
        Else
            IdAgenzia = rowSubAgente("Id").ToString.Trim
        End If

        ConnettiGrigliaPresidenze(iDwPresidenze, CodScuola, Comune)

    End Sub

    Private Sub SLE_Comune_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_Comune.ButtonClick

        If e.Button.Tag Is Nothing Then Exit Sub
        If e.Button.Tag.ToString.Trim.ToUpper = "DEL" Then

            ' Clearing the comune text must not fire the comune EditValueChanged refilter, so the
            ' flag is raised around it.
            _inLoading = True
            Me.SLE_Comune.Text = ""

            iDwPresidenze.RowFilter = ""

            Dim row As Object = SLE_DenominazioneScuola.GetSelectedDataRow
            Dim rowSubAgente As Object = SLE_SubAgente.GetSelectedDataRow
            Dim CodScuola As String = ""

            If row Is Nothing Then
                CodScuola = ""
            Else
                CodScuola = row("CodSede").ToString.Trim
            End If

            ' Only the school filter is reapplied, with the comune passed as empty.
            ConnettiGrigliaPresidenze(iDwPresidenze, CodScuola, "")


            _inLoading = False
        End If

    End Sub

    ''' <summary>
    ''' Choosing a sub-agent reloads the presidenze data for that Id through BindPresidenze. The
    ''' school and comune filters are then applied on top.
    ''' </summary>
    Private Sub SLE_SubAgente_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SLE_SubAgente.EditValueChanged

        If _inLoading Then Exit Sub
        Dim row As Object = SLE_DenominazioneScuola.GetSelectedDataRow
        Dim rowComune As Object = SLE_Comune.GetSelectedDataRow
        Dim rowSubAgente As Object = SLE_SubAgente.GetSelectedDataRow

        Dim CodScuola As String = ""
        Dim Comune As String = ""
        Dim IdAgenzia As String = ""

        ' Clearing the sub-agent through this event does not reload the data. Only the DEL button
        ' rebinds with an empty Id.
        If rowSubAgente Is Nothing Then
            'Carica tutti i sub agenti
            IdAgenzia = ""
        Else
            IdAgenzia = rowSubAgente("Id").ToString.Trim

            If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
            WaitManager.SetWaitFormDescription("Caricamento Dati Sub Agente")

            BindPresidenze(-1, -1, IdAgenzia)

        End If

        If row Is Nothing Then
            CodScuola = ""
        Else
            CodScuola = row("CodSede").ToString.Trim
        End If

        If rowComune Is Nothing Then
            Comune = ""
        Else
            Comune = rowComune("Comune").ToString.Trim
        End If

        ConnettiGrigliaPresidenze(iDwPresidenze, CodScuola, Comune)


        ' Closes the wait form opened above, if one is showing.
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    Private Sub SLE_SubAgente_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_SubAgente.ButtonClick

        If e.Button.Tag Is Nothing Then Exit Sub
        ' DEL reloads the presidenze without a sub-agent, then reapplies the school and comune
        ' selections. _inLoading keeps the cleared text from re-entering
        ' SLE_SubAgente_EditValueChanged.
        If e.Button.Tag.ToString.Trim.ToUpper = "DEL" Then
            _inLoading = True
            Me.SLE_SubAgente.Text = ""

            If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
            WaitManager.SetWaitFormDescription("Caricamento Dati ")

            BindPresidenze(-1, -1, "")

            Dim row As Object = SLE_DenominazioneScuola.GetSelectedDataRow
            Dim rowComune As Object = SLE_Comune.GetSelectedDataRow
            Dim CodScuola As String = ""
            Dim Comune As String = ""

            If row Is Nothing Then
                CodScuola = ""
            Else
                CodScuola = row("CodSede").ToString.Trim
            End If

            If rowComune Is Nothing Then
                Comune = ""
            Else
                Comune = rowComune("Comune").ToString.Trim
            End If

            ConnettiGrigliaPresidenze(iDwPresidenze, CodScuola, Comune)

            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            _inLoading = False
        End If

    End Sub

    ''' <summary>
    ''' Ignored while the form sets the boxes in code. Unchecking is also ignored, so only the box
    ''' being ticked triggers a recalculation.
    ''' </summary>
    Private Sub CK_EE_CheckedChanged(sender As Object, e As EventArgs) Handles CK_EE.CheckedChanged
        If _inLoading Then Exit Sub
        If Not CK_EE.Checked Then Exit Sub

        ' Popola Grigla Statistica 
        PopolaStatistiche()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Same rule as CK_EE, applied to the MM category.
    ''' </summary>
    Private Sub CK_MM_CheckedChanged(sender As Object, e As EventArgs) Handles CK_MM.CheckedChanged
        If _inLoading Then Exit Sub
        If Not CK_MM.Checked Then Exit Sub

        ' Popola Grigla Statistica 
        PopolaStatistiche()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Same rule as CK_EE, applied to the SU category, which covers every TipoIstituto other than
    ''' the EE and MM codes.
    ''' </summary>
    Private Sub CK_SU_CheckedChanged(sender As Object, e As EventArgs) Handles CK_SU.CheckedChanged
        If _inLoading Then Exit Sub
        If Not CK_SU.Checked Then Exit Sub

        ' Popola Grigla Statistica 
        PopolaStatistiche()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub
End Class
