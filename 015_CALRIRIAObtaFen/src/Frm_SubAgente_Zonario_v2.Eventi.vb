' Event handlers of the form that assigns schools to a sub-agent's zonario. The form holds two
' grids: schools still to assign and the sub-agent's zonario. Checkbox handlers colour themselves
' and refilter their grid through checkDaAssociareCambiato or checkZonarioCambiato. Choosing a
' sub-agent sets _IdSubAgenteSelezionato and calls ChiamaCambiaSubAgente. The assign and remove
' buttons write through InfoAgenzia._cZonaAgenti, rebuild the filter strings from the checkboxes,
' reload both grids and set _NeedToSincronizzazione. _InLoading suppresses most handlers while the
' form fills its controls. Option Compare Text makes the string comparisons below
' case-insensitive.
Option Compare Text

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Menu
Imports CALRIRIA.UTILITY
Imports CALRIRIA.UTILITY.MESSAGE
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.CARICAMENTODATI.CLASSI.REMOTO

Partial Public Class Frm_SubAgente_Zonario_v2
    Inherits DevComponents.DotNetBar.OfficeForm


    ''' <summary>
    ''' The school-type checkboxes of both grids share one pattern: do nothing while loading, turn
    ''' dark green when checked and red when not, then refilter their own grid.
    ''' </summary>
    Private Sub CK_EE_DAASSEGNARE_CheckedChanged(sender As Object, e As EventArgs) Handles CK_EE_DAASSEGNARE.CheckedChanged
        If _InLoading Then Return
        If CK_EE_DAASSEGNARE.Checked Then
            CK_EE_DAASSEGNARE.TextColor = Color.DarkGreen
        Else
            CK_EE_DAASSEGNARE.TextColor = Color.Red
        End If
        checkDaAssociareCambiato()
    End Sub

    Private Sub CK_MM_DAASSEGNARE_CheckedChanged(sender As Object, e As EventArgs) Handles CK_MM_DAASSEGNARE.CheckedChanged
        If _InLoading Then Return
        If CK_MM_DAASSEGNARE.Checked Then
            CK_MM_DAASSEGNARE.TextColor = Color.DarkGreen
        Else
            CK_MM_DAASSEGNARE.TextColor = Color.Red
        End If
        checkDaAssociareCambiato()
    End Sub

    Private Sub CK_SUP_DAASSEGNARE_CheckedChanged(sender As Object, e As EventArgs) Handles CK_SUP_DAASSEGNARE.CheckedChanged
        If _InLoading Then Return
        If CK_SUP_DAASSEGNARE.Checked Then
            CK_SUP_DAASSEGNARE.TextColor = Color.DarkGreen
        Else
            CK_SUP_DAASSEGNARE.TextColor = Color.Red
        End If
        checkDaAssociareCambiato()
    End Sub

    ''' <summary>
    ''' Checking the private-school option shows its two sub-options and defaults to "exclude".
    ''' Unchecking hides them, and the filter then ignores them. Unlike the type checkboxes, this
    ''' handler has no _InLoading guard.
    ''' </summary>
    Private Sub ck_PA_Paritarie_DAASSEGNARE_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Paritarie_DAASSEGNARE.CheckedChanged
        If ck_PA_Paritarie_DAASSEGNARE.Checked Then
            ck_PA_Paritarie_DAASSEGNARE.TextColor = Color.Green
            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Visible = True
            Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Visible = True
            ' Setting Checked raises the Escludi handler only if the box was unchecked. In that
            ' case the grid is refiltered there as well as on the line that follows.
            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked = True
        Else
            ck_PA_Paritarie_DAASSEGNARE.TextColor = Color.Red
            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Visible = False
            Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Visible = False
        End If
        checkDaAssociareCambiato()
    End Sub

    ''' <summary>
    ''' The two sub-options behave as one switch driven by Escludi: Includi's colour is always the
    ''' opposite. The filter in cmdAssocia_Click reads only Escludi, so "include" simply means
    ''' Escludi is unchecked.
    ''' </summary>
    Private Sub Ck_Escludi_Tutte_Paritarie_DAASSEGNARE_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckedChanged
        If Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked Then
            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.TextColor = Color.Green
            Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.TextColor = Color.Red
        Else
            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.TextColor = Color.Red
            Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.TextColor = Color.Green
        End If
        checkDaAssociareCambiato()
    End Sub


    ''' <summary>
    ''' Zonario counterpart of the private-school option above. It refilters through
    ''' checkZonarioCambiato.
    ''' </summary>
    Private Sub ck_PA_Paritarie_ZONARIO_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Paritarie_ZONARIO.CheckedChanged
        If ck_PA_Paritarie_ZONARIO.Checked Then
            ck_PA_Paritarie_ZONARIO.TextColor = Color.Green
            Ck_Escludi_Tutte_Paritarie_ZONARIO.Visible = True
            Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Visible = True
            Ck_Escludi_Tutte_Paritarie_ZONARIO.Checked = True
        Else
            ck_PA_Paritarie_ZONARIO.TextColor = Color.Red
            Ck_Escludi_Tutte_Paritarie_ZONARIO.Visible = False
            Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.Visible = False
        End If
        checkZonarioCambiato()
    End Sub

    ''' <summary>
    ''' Only this zonario sub-option skips its work during loading. The "to assign" Escludi handler
    ''' above has no such guard.
    ''' </summary>
    Private Sub Ck_Escludi_Tutte_Paritarie_ZONARIO_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Escludi_Tutte_Paritarie_ZONARIO.CheckedChanged
        If _InLoading Then Return
        If Ck_Escludi_Tutte_Paritarie_ZONARIO.Checked Then
            Ck_Escludi_Tutte_Paritarie_ZONARIO.TextColor = Color.Green
            Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.TextColor = Color.Red
        Else
            Ck_Escludi_Tutte_Paritarie_ZONARIO.TextColor = Color.Red
            Ck_Includi_Solo_Tutti_Partitarie_ZONARIO.TextColor = Color.Green
        End If
        checkZonarioCambiato()
    End Sub

    Private Sub CK_EE_ZONARIO_CheckedChanged(sender As Object, e As EventArgs) Handles CK_EE_ZONARIO.CheckedChanged
        If _InLoading Then Return
        If CK_EE_ZONARIO.Checked Then
            CK_EE_ZONARIO.TextColor = Color.DarkGreen
        Else
            CK_EE_ZONARIO.TextColor = Color.Red
        End If
        checkZonarioCambiato()
    End Sub

    Private Sub CK_MM_ZONARIO_CheckedChanged(sender As Object, e As EventArgs) Handles CK_MM_ZONARIO.CheckedChanged
        If _InLoading Then Return
        If CK_MM_ZONARIO.Checked Then
            CK_MM_ZONARIO.TextColor = Color.DarkGreen
        Else
            CK_MM_ZONARIO.TextColor = Color.Red
        End If
        checkZonarioCambiato()
    End Sub

    Private Sub CK_SUP_ZONARIO_CheckedChanged(sender As Object, e As EventArgs) Handles CK_SUP_ZONARIO.CheckedChanged
        If _InLoading Then Return
        If CK_SUP_ZONARIO.Checked Then
            CK_SUP_ZONARIO.TextColor = Color.DarkGreen
        Else
            CK_SUP_ZONARIO.TextColor = Color.Red
        End If
        checkZonarioCambiato()
    End Sub

    ''' <summary>
    ''' Only row changes and double clicks update the assign button. It is enabled and shows the
    ''' count when any row is selected, for example "(3)" for three rows.
    ''' </summary>
    Private Sub uGridDaAssegnare_RequestCommand(sender As Object, sCommand As COSTANTI.Interfacce.XtraGrid.Eventi, e As EventArgs) Handles uGridDaAssegnare.RequestCommand
        If _InLoading Then Return
        Select Case sCommand
            Case COSTANTI.Interfacce.XtraGrid.Eventi.OnCambioRiga, COSTANTI.Interfacce.XtraGrid.Eventi.OnDoubleClick
                Dim iSelRows() As Integer = uGridDaAssegnare.GetSelectedRows
                Dim dr As DataRow = uGridDaAssegnare.GetFocusedRows
                If iSelRows.Length > 0 Then
                    cmdAssocia.Enabled = True
                    cmdAssocia.Text = "Aggiungi Scuole Selezionate (" & iSelRows.Length & ")"
                Else
                    cmdAssocia.Enabled = False
                    cmdAssocia.Text = "Aggiungi Scuole Selezionate"
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Needs at least one selected school and a chosen sub-agent (id 0 or more). It fills an empty
    ''' table shaped by _GetSchema and sends it in a single _InsertMassivo call, so nothing is
    ''' written until all rows are built.
    ''' </summary>
    Private Sub cmdAssocia_Click(sender As Object, e As EventArgs) Handles cmdAssocia.Click
        Dim iSelRows() As Integer = uGridDaAssegnare.GetSelectedRows

        If iSelRows.Length = 0 Then
            MessageBox.Show(Me, "Attenzione. " & vbCrLf &
                            "E' Necessario Selezionare almeno una Scuola", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If _IdSubAgenteSelezionato < 0 Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Non si è selezionato nessun Sub Agente.<br>Selezionare un Agente e poi procedere con l'associazione", COSTANTI.Interfacce.Messaggio.Tipo.Informazione)
            SLE_SubAgente.Focus()
            cmdAssocia.Enabled = False
            Exit Sub
        End If
        Dim oDtSchema As DataTable = Nothing
        Errori._GenericError = ""
        InfoAgenzia._cZonaAgenti._GetSchema(oDtSchema, Errori._GenericError)

        ' Per-school mode writes one row per school with CodEditore 0. Otherwise each selected
        ' school is paired with each editor chosen in the dialog. For example, 3 schools and 2
        ' editors give up to 6 rows.
        If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
            For i As Integer = 0 To iSelRows.Length - 1

                Dim nRow As DataRow = oDtSchema.NewRow
                Dim sCodMeccanografico = uGridDaAssegnare.GetCellValue(iSelRows(i), "codice").ToString()
                nRow.Item("CodMeccanografico") = sCodMeccanografico
                nRow.Item("IdSubAgente") = _IdSubAgenteSelezionato
                nRow.Item("CodEditore") = 0

                oDtSchema.Rows.Add(nRow)

            Next

        Else
            Using ofrmSelectEditori As New Frm_SubAgente_SelEditore
            ofrmSelectEditori.ShowDialog(Me)
            ' If the dialog returns no editors, the method ends here: nothing is inserted and the
            ' grids are not reloaded.
            If ofrmSelectEditori.ArrayCodEdSelezionatiOutPut.Count = 0 Then Exit Sub

            For i As Integer = 0 To iSelRows.Length - 1

                For j As Integer = 0 To ofrmSelectEditori.ArrayCodEdSelezionatiOutPut.Count - 1
                    Dim oZona As New DATABASE.Mapping.DATI.TBL.TBL_ZonaAgenti
                    Dim sCodMeccanografico = uGridDaAssegnare.GetCellValue(iSelRows(i), "codice").ToString()
                    oZona.CodMeccanografico = sCodMeccanografico
                    oZona.CodEditore = ofrmSelectEditori.ArrayCodEdSelezionatiOutPut(j).CODED
                    ' The lookup sets only the school code and editor, and any existing record for
                    ' that pair skips it. This keeps already present pairs out of the bulk insert.
                    Dim dzona As DataTable = oZona._GetRecord(oZona, False, "", Errori._GenericError)
                    If Not IsNothing(dzona) AndAlso dzona.Rows.Count > 0 Then
                        Continue For
                    End If
                    Dim nRow As DataRow = oDtSchema.NewRow
                    nRow.Item("CodMeccanografico") = sCodMeccanografico
                    nRow.Item("IdSubAgente") = _IdSubAgenteSelezionato
                    nRow.Item("CodEditore") = ofrmSelectEditori.ArrayCodEdSelezionatiOutPut(j).CODED

                    oDtSchema.Rows.Add(nRow)
                Next

            Next
            End Using

        End If

        ' The insert is skipped when every pair already existed, leaving an empty table.
        If oDtSchema.Rows.Count > 0 Then
            Errori._GenericError = ""
            InfoAgenzia._cZonaAgenti._InsertMassivo(oDtSchema, Errori._GenericError)
        End If
        ' Builds a comma list of the checked types for the "to assign" grid. For example, EE and
        ' SU give "EE,SU," and the Substring drops the final comma to give "EE,SU". With nothing
        ' checked the string stays empty.
        Dim TipoScuole As String = ""
        If CK_EE_DAASSEGNARE.Checked Then TipoScuole = TipoScuole & "EE,"
        If CK_MM_DAASSEGNARE.Checked Then TipoScuole = TipoScuole & "MM,"
        If CK_SUP_DAASSEGNARE.Checked Then TipoScuole = TipoScuole & "SU,"

        If TipoScuole.Trim.Length > 0 Then
            TipoScuole = TipoScuole.Substring(0, TipoScuole.Trim.Length - 1)
        End If
        Dim ssqlTipoScuole = ElaboraSubQueryTipoScuola(TipoScuole)
        ' The private-school clause stays empty when the option is off. "Exclude" keeps rows whose
        ' scuolastatale is 1 or null. Otherwise only rows with 0 are kept.
        Dim ssqlPa As String = ""
        If ck_PA_Paritarie_DAASSEGNARE.Checked Then
            If Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked Then
                ssqlPa = "isnull(scuolastatale,1)=1 "
            Else
                ssqlPa = "isnull(scuolastatale,1)=0 "
            End If

        End If


        ' The same type list is built for the zonario grid, which gets no private-school clause:
        ' an empty string is passed below.
        Dim TipoScuoleToAssociate As String = ""

        If CK_EE_ZONARIO.Checked Then TipoScuoleToAssociate = TipoScuoleToAssociate & "EE,"
        If CK_MM_ZONARIO.Checked Then TipoScuoleToAssociate = TipoScuoleToAssociate & "MM,"
        If CK_SUP_ZONARIO.Checked Then TipoScuoleToAssociate = TipoScuoleToAssociate & "SU,"

        If TipoScuoleToAssociate.Trim.Length > 0 Then
            TipoScuoleToAssociate = TipoScuoleToAssociate.Substring(0, TipoScuoleToAssociate.Trim.Length - 1)
        End If

        Dim ssqlTipoScuoleToAssociate = ElaboraSubQueryTipoScuola(TipoScuoleToAssociate)

        ' Both grids are reloaded with the current filters so they reflect the rows just written.
        ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, ssqlTipoScuole, ssqlPa)

        ConnettiZonarioAgente(_IdSubAgenteSelezionato, ssqlTipoScuoleToAssociate, "")
        CmStampElenco_Agente.Enabled = True
        cmdStampaInizioCiclo.Enabled = True
        ' Marks that the remote copy is out of date. The sync button appears only when
        ' AnnoSocialeGlobale is 2023 or later and Idagenzia is 825 or 829.
        _NeedToSincronizzazione = True
        If XmlConfig.ConnectionString.AnnoSocialeGlobale >= 2023 AndAlso (InfoAzienda._DatiAziendali.Idagenzia = 825 OrElse InfoAzienda._DatiAziendali.Idagenzia = 829) Then
            If Not cmdSincronizzaAgente.Visible Then
                cmdSincronizzaAgente.Visible = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same preconditions as assigning, but the selection is read from the zonario grid.
    ''' </summary>
    Private Sub cmdDeassocia_Click(sender As Object, e As EventArgs) Handles cmdDeassocia.Click
        Dim iSelRows() As Integer = uGridZonario.GetSelectedRows

        If iSelRows.Length = 0 Then
            MessageBox.Show(Me, "Attenzione. " & vbCrLf &
                            "E' Necessario Selezionare almeno una Scuola", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If _IdSubAgenteSelezionato < 0 Then
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Non si è selezionato nessun Sub Agente.<br>Selezionare un Agente e poi procedere con l'associazione", COSTANTI.Interfacce.Messaggio.Tipo.Informazione)
            SLE_SubAgente.Focus()
            cmdDeassocia.Enabled = False
            Exit Sub
        End If

        Dim oDtSchema As DataTable = Nothing
        Errori._GenericError = ""

        ' The schema table is only filled in per-school mode, where unselected rows are written
        ' back.
        InfoAgenzia._cZonaAgenti._GetSchema(oDtSchema, Errori._GenericError)
        Errori._GenericError = ""
        If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
            ' In per-school mode every school listed in the zonario grid is deleted first. Then every
            ' zonario grid row that is not selected is inserted again, so what remains of those
            ' rows of DtListObject is exactly the unselected ones.
            For Each oRowZonario As DataRow In uGridZonario.DtListObject.Rows
                InfoAgenzia._cZonaAgenti._DeleteAll_ByIdSubAgenteCodMeccanografico(oRowZonario.Item("codice").ToString(), _IdSubAgenteSelezionato, Errori._GenericError)
            Next
            ' Example: the zonario holds A, B and C, and B is selected. All three are deleted,
            ' then A and C are reinserted with CodEditore 0. Codes are compared trimmed and
            ' case-insensitive.
            For i As Integer = 0 To uGridZonario.DtListObject.Rows.Count - 1
                Dim sCodMeccaZonario As String = uGridZonario.DtListObject.Rows(i).Item("codice")
                Dim bDaEsportare As Boolean = True
                For j As Integer = 0 To iSelRows.Length - 1


                    Dim sCodMeccanografico = uGridZonario.GetCellValue(iSelRows(j), "codice").ToString()
                    If sCodMeccaZonario.Trim = sCodMeccanografico.Trim Then
                        bDaEsportare = False
                        Exit For
                    End If
                Next
                ' A row with an empty school code is never reinserted.
                If String.IsNullOrEmpty(sCodMeccaZonario) Then bDaEsportare = False
                If bDaEsportare Then
                    Dim nRow As DataRow = oDtSchema.NewRow
                    nRow.Item("CodMeccanografico") = sCodMeccaZonario
                    nRow.Item("IdSubAgente") = _IdSubAgenteSelezionato
                    nRow.Item("CodEditore") = 0

                    oDtSchema.Rows.Add(nRow)
                End If
            Next
            If oDtSchema.Rows.Count > 0 Then
                Errori._GenericError = ""
                InfoAgenzia._cZonaAgenti._InsertMassivo(oDtSchema, Errori._GenericError)
            End If
        Else
            ' In editor mode each selected school's rows for this sub-agent are deleted directly,
            ' and nothing is reinserted.
            For j As Integer = 0 To iSelRows.Length - 1
                Dim sCodMeccanografico = uGridZonario.GetCellValue(iSelRows(j), "codice").ToString()
                InfoAgenzia._cZonaAgenti._DeleteAll_ByIdSubAgenteCodMeccanografico(sCodMeccanografico, _IdSubAgenteSelezionato, Errori._GenericError)
            Next
        End If
        ' The filters are rebuilt exactly as in cmdAssocia_Click, so both grids reload with the
        ' same settings after a removal.
        Dim TipoScuole As String = ""
        If CK_EE_DAASSEGNARE.Checked Then TipoScuole = TipoScuole & "EE,"
        If CK_MM_DAASSEGNARE.Checked Then TipoScuole = TipoScuole & "MM,"
        If CK_SUP_DAASSEGNARE.Checked Then TipoScuole = TipoScuole & "SU,"

        If TipoScuole.Trim.Length > 0 Then TipoScuole = TipoScuole.Substring(0, TipoScuole.Trim.Length - 1)
        Dim ssqlTipoScuole = ElaboraSubQueryTipoScuola(TipoScuole)
        Dim ssqlPa As String = ""
        If ck_PA_Paritarie_DAASSEGNARE.Checked Then
            If Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked Then
                ssqlPa = "isnull(scuolastatale,1)=1 "
            Else
                ssqlPa = "isnull(scuolastatale,1)=0 "
            End If

        End If


        Dim TipoScuoleToAssociate As String = ""

        If CK_EE_ZONARIO.Checked Then TipoScuoleToAssociate = TipoScuoleToAssociate & "EE,"
        If CK_MM_ZONARIO.Checked Then TipoScuoleToAssociate = TipoScuoleToAssociate & "MM,"
        If CK_SUP_ZONARIO.Checked Then TipoScuoleToAssociate = TipoScuoleToAssociate & "SU,"

        If TipoScuoleToAssociate.Trim.Length > 0 Then TipoScuoleToAssociate = TipoScuoleToAssociate.Substring(0, TipoScuoleToAssociate.Trim.Length - 1)
        Dim ssqlTipoScuoleToAssociate = ElaboraSubQueryTipoScuola(TipoScuoleToAssociate)
        ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, ssqlTipoScuole, ssqlPa)
        ConnettiZonarioAgente(_IdSubAgenteSelezionato, ssqlTipoScuoleToAssociate, "")

        _NeedToSincronizzazione = True
        If XmlConfig.ConnectionString.AnnoSocialeGlobale >= 2023 AndAlso (InfoAzienda._DatiAziendali.Idagenzia = 825 OrElse InfoAzienda._DatiAziendali.Idagenzia = 829) Then
            If Not cmdSincronizzaAgente.Visible Then
                cmdSincronizzaAgente.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' With no sub-agent chosen, the remove button stays disabled whatever the selection.
    ''' </summary>
    Private Sub uGridZonario_RequestCommand(sender As Object, sCommand As COSTANTI.Interfacce.XtraGrid.Eventi, e As EventArgs) Handles uGridZonario.RequestCommand
        If _InLoading Then Return
        If _IdSubAgenteSelezionato < 0 Then
            cmdDeassocia.Enabled = False
            Exit Sub
        End If
        Select Case sCommand
            Case COSTANTI.Interfacce.XtraGrid.Eventi.OnCambioRiga, COSTANTI.Interfacce.XtraGrid.Eventi.OnDoubleClick
                Dim iSelRows() As Integer = uGridZonario.GetSelectedRows
                If iSelRows.Length > 0 Then
                    cmdDeassocia.Enabled = True
                    cmdDeassocia.Text = "Rimuovi Scuole (" & iSelRows.Length & ")"
                Else
                    cmdDeassocia.Enabled = False
                    cmdDeassocia.Text = "Rimuovi Scuole"
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The id is reset to -1 first. Any failure reading the row (no selection, missing column, text
    ''' that is not a number) leaves it at -1 before ChiamaCambiaSubAgente runs.
    ''' </summary>
    Private Sub SLE_SubAgente_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_SubAgente.EditValueChanged
        If _InLoading Then Return
        _IdSubAgenteSelezionato = -1
        Try
            Dim dr As Object = SLE_SubAgente.GetSelectedDataRow
            _IdSubAgenteSelezionato = CInt(dr("id").ToString())
        Catch ex As Exception
            _IdSubAgenteSelezionato = -1
        End Try

        ChiamaCambiaSubAgente()
    End Sub

    ''' <summary>
    ''' The button tagged "DEL" clears the sub-agent, matched case-insensitively. It runs even
    ''' during loading, since there is no _InLoading check here.
    ''' </summary>
    Private Sub SLE_SubAgente_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles SLE_SubAgente.ButtonClick
        If e.Button.Tag Is Nothing Then Return
        Select Case e.Button.Tag.ToString()
            Case "DEL"
                SLE_SubAgente.Text = ""
                _IdSubAgenteSelezionato = -1
                ChiamaCambiaSubAgente()
        End Select
    End Sub

    Private Sub cmdCancellaAgente_Click(sender As Object, e As EventArgs) Handles cmdCancellaAgente.Click
        CancellaAgente()
    End Sub

    ''' <summary>
    ''' Any visible wait form is closed before a new one is shown, so only one is on screen. The
    ''' report is per school or per brand depending on GestioneAgenti.
    ''' </summary>
    Private Sub CmStampElenco_Agente_Click(sender As Object, e As EventArgs) Handles CmStampElenco_Agente.Click
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        WaitManager.ShowWaitForm()

        If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
            LanciaStampaxScuola()
        Else
            LanciaStampaxMarchio()
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub CmStampElenco_Tutti_Click(sender As Object, e As EventArgs) Handles CmStampElenco_Tutti.Click
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        WaitManager.ShowWaitForm()
        LanciaStampaTUTTI()
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Reads the id from the selected sub-agent row and passes it as text, together with the
    ''' displayed name.
    ''' </summary>
    Private Sub cmdStampaInizioCiclo_Click(sender As Object, e As EventArgs) Handles cmdStampaInizioCiclo.Click
        Dim dr As Object = SLE_SubAgente.GetSelectedDataRow
        Dim Form = New Frm_StampaSubAgente_InizioCiclo(dr("id").ToString(), SLE_SubAgente.Text)
        Form.ShowDialog(Me)
    End Sub


    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdSincronizzaAgente_Click(sender As Object, e As EventArgs) Handles cmdSincronizzaAgente.Click
        ' The pending flag is cleared before the send starts and set again if the send reports an error.
        _NeedToSincronizzazione = False
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        WaitManager.ShowWaitForm()
        Errori._GenericError = ""
        WaitManager.SetWaitFormDescription("invio Dati Server Remoto in Corso")
        ' Errors come back through Errori._GenericError, cleared just above. A non-empty value
        ' afterwards restores the pending flag and is shown to the user.
        ZonarioSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        If Errori._GenericError <> "" Then
            _NeedToSincronizzazione = True
            MessageBox.Show(Me, Errori._GenericError, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
End Class
