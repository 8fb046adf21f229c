' Lets the user choose filters and prints a list of schools, or of school visit sheets, marked as
' received or not received. The caller string passed to the constructor picks which query, window
' title and report title are used. On Shown the form fills the sub-agent lookup, locks it to the
' logged-in user when that user is a sub-agent, and loads the provinces. Changing the sub-agent
' reloads the provinces. The print button checks the selection and calls Stampa, which fetches
' rows, drops those outside the sub-agent's zone, builds a DataView filter and opens the preview.
' Option Compare Text makes the string comparisons below case-insensitive, including Select Case
' on the caller.
Option Compare Text

Imports DevExpress.XtraEditors.DXErrorProvider
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.InfoDataTable
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.UTILITY.MESSAGE
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.COSTANTI.Interfacce

Public Class Frm_Stampe_NonPervenute
    ''' <summary>
    ''' Only read by GetIdProvincia; starts at -1.
    ''' </summary>
    Private _idProvincia As Integer = -1

    ''' <summary>
    ''' Starts True so event handlers that fire during initialization and Shown return early; Shown
    ''' sets it to False when it finishes.
    ''' </summary>
    Private _InLoading As Boolean = True
    ''' <summary>
    ''' A negative value means no sub-agent is chosen. ConnettiProvince then loads every agency
    ''' province, and the print button refuses to run unless "all sub-agents" is checked.
    ''' </summary>
    Private _IdSubAgenteSelezionato As Integer = -1

    Private _DtStampa As DataTable
    ''' <summary>
    ''' Province table bound to ComboCheckProvincia; replaced on each reload.
    ''' </summary>
    Private _DtProvinceSwap As DataTable
    Private _DwProvinceSwap As DataView
    ''' <summary>
    ''' Expected values are "MDI" or "SEDISCOLASTICHE"; any other value leaves the title unchanged
    ''' and selects no query in Stampa.
    ''' </summary>
    Private _Chiamante As String


    Public Sub New(ByVal iChiamante As String)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent().
        _Chiamante = iChiamante

    End Sub

    ''' <summary>
    ''' Order matters here. The lookup must be bound before EditValue is set. _InLoading is still
    ''' True, so setting EditValue does not run the change handler. ConnettiProvince runs after the
    ''' sub-agent id is known, so a sub-agent user sees only their own provinces.
    ''' </summary>
    Private Sub Frm_Stampe_NonPervenute_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PopolaSleSubAgente()

        SLE_SubAgente.Text = ""

        ' A sub-agent user cannot pick another sub-agent: the "all" option is hidden and
        ' unchecked, and the lookup is fixed to their own login id and made read-only.
        If STRUTTURE.Utente.UtenteConnesso.isSubAgente Then
            _InLoading = True

            CK_SELEZIONA_TUTTI_Isubagenti.Checked = False
            CK_SELEZIONA_TUTTI_Isubagenti.Visible = False


            ' IdLogin matches the lookup's ValueMember "id", so the matching row becomes selected.
            SLE_SubAgente.EditValue = STRUTTURE.Utente.UtenteConnesso.IdLogin
            _IdSubAgenteSelezionato = STRUTTURE.Utente.UtenteConnesso.IdLogin

            SLE_SubAgente.ReadOnly = True
        End If

        ConnettiProvince()
        SLE_Comune.Text = ""


        Select Case _Chiamante
            Case "MDI"
                Text = "Selezione Filtri SCUOLE PERVENUTE/NON PERVENUTE"
            Case "SEDISCOLASTICHE"
                Text = "Selezione Filtri Fogli SCUOLA PERVENUTI/NON PERVENUTI"
        End Select


        _InLoading = False
    End Sub

    Private Sub CaricaDAtiAutoCompletamentoComuni()

    End Sub

    ''' <summary>
    ''' Clears the shared error string first, so any text found there afterwards comes from this
    ''' load.
    ''' </summary>
    Private Sub CaricaDatiGruppoMaterie()
        Errori._GenericError = ""
        CALRIRIA.CARICAMENTODATI.MaterieMinisteriali.CaricaDati(False, Errori._GenericError)

    End Sub

    ''' <summary>
    ''' Loads all sub-agents and binds them to the lookup. The value is "id", the display text is
    ''' "Denominazione", and a single popup column is defined by hand.
    ''' </summary>
    Private Sub PopolaSleSubAgente()
        CALRIRIA.CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)

        With Me.SLE_SubAgente
            Dim colGruppo As DevExpress.XtraGrid.Columns.GridColumn

            ' Clearing first keeps repeated calls from adding the same column twice.
            .Properties.PopupView.Columns.Clear()

            .Properties.ValueMember = "id"
            .Properties.DisplayMember = "Denominazione"
            ' With auto-population off, only the column added below appears in the popup.
            .Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
            .Properties.DataSource = STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti
            colGruppo = .Properties.PopupView.Columns.AddField("Denominazione")
            colGruppo.Caption = "Sub. Agente"
            colGruppo.VisibleIndex = 2
            Me.SLE_SubAgente.Properties.PopupView.CalcColumnBestWidth(colGruppo)

        End With

    End Sub

    ''' <summary>
    ''' Picks the province source from the current sub-agent. With none selected it uses the shared
    ''' agency province list; otherwise it uses the provinces tied to that sub-agent.
    ''' </summary>
    Private Sub ConnettiProvince()
        If _IdSubAgenteSelezionato < 0 Then ' Non abbiamo selezionato il sub agente
            ' The shared list is loaded lazily, only when it is missing or has no rows.
            If STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing OrElse CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0 Then
                CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
            End If
            ' ToTable gives the combo its own table, so later changes to the shared view's filter
            ' do not change the bound data.
            _DtProvinceSwap = CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieProvincia._DwAgenzieProvinceElenco.ToTable()

        Else
            ' Load errors go into Errori._GenericError and are not checked here.
            _DtProvinceSwap = CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaProvinciePerIdSubAgente(_IdSubAgenteSelezionato, Errori._GenericError)
        End If

        ' The combo stores IdProvincia but shows Provincia. Stampa filters on the shown text, so
        ' the Provincia names must match the report's Provincia column.
        ComboCheckProvincia.Properties.DataSource = _DtProvinceSwap
        ComboCheckProvincia.Properties.ValueMember = "IdProvincia"
        ComboCheckProvincia.Properties.DisplayMember = "Provincia"

    End Sub

    Private Sub ConnettiComuni(ByVal iidProvincia As Integer)

    End Sub

    Private Function GetIdProvincia() As Integer
        Return _idProvincia
    End Function

    ''' <summary>
    ''' Builds and previews the report. It runs the query for the caller, keeps only rows in the
    ''' selected sub-agent's zone, adds header columns, and then filters a DataView by status,
    ''' province and school order. The province filter comes from the combo text, not from
    ''' iidProvincia.
    ''' </summary>
    Private Sub Stampa(ByVal iidProvincia As Integer, ByVal icomune As String)
        ' Shows the wait form only when none is already visible.
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()

        Dim Dtstampa As New DataTable("Dtstampa")


        Dim objMapp As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_Scuole()

        Errori._GenericError = ""

        Dim AddFilter As String = ""

        ' Adds a SQL fragment starting with AND. It excludes the listed institute types when the
        ' "exclude" option is checked and keeps only those types otherwise.
        If ck_PA_Paritarie_DAASSEGNARE.Checked Then
            If Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked Then
                AddFilter &= " AND   tipoIstituto NOT IN  ('1E','1M','XX')"
            Else
                AddFilter &= " AND   tipoIstituto IN  ('1E','1M','XX')"
            End If
        End If


        Select Case _Chiamante
            Case "MDI"
                Dtstampa = objMapp.GetElencoScuolePervenute(iidProvincia, icomune, AddFilter, Errori._GenericError)
            Case "SEDISCOLASTICHE"
                Dtstampa = objMapp.GetElencoFogliVisitaScuolaPervenuti(iidProvincia, icomune, AddFilter, Errori._GenericError)
        End Select

        ' On a reported error or a missing table, closes the wait form before the message and
        ' stops, so no preview opens.
        If Not String.IsNullOrEmpty(Errori._GenericError) OrElse Dtstampa Is Nothing Then
            If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
            FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Errore durante il caricamento dei dati." & "<br>" & Errori._GenericError, Messaggio.Tipo.Messaggio)
            Return
        End If

        ' When a single sub-agent is chosen, only schools in that sub-agent's zone are kept.
        If Not CK_SELEZIONA_TUTTI_Isubagenti.Checked Then
            ' Reloads the zone data for the global year. The filter is cleared and then set so
            ' only the selected sub-agent's rows remain.
            CALRIRIA.CARICAMENTODATI.Zonario.CaricaDatiTutti(STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale)
            STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
            STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.RowFilter = "idSubAgente=" & _IdSubAgenteSelezionato

            ' A sub-agent with no zone rows stops the print with a message.
            If STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.Count > 0 Then
                ' Copies the filtered zone rows; the match below compares each row's first column
                ' with the school code.
                Dim dt = STRUTTURE.InfoDataTable.DATI.Zonario._DwZonario.ToTable("CodMeccanografico")
                Dim index As Integer = 0

                Dim arrDataRows() As DataRow = Nothing

                ' Rows with no match in the zone are first collected and removed only after the
                ' scan, because removing them inside this index loop would shift the indexes.
                ' Example: print codes A, B, C and zone codes B; A and C are collected and
                ' removed, leaving B.
                For i = 0 To Dtstampa.Rows.Count - 1

                    Dim CodScuola As Object = Dtstampa.Rows(i)("CodScuola_scuola")

                    Dim dasalvare As Boolean = True

                    For j = 0 To dt.Rows.Count - 1
                        ' A late-bound object comparison, so under Option Compare Text two string
                        ' codes match regardless of letter case.
                        If dt.Rows(j)(0) = CodScuola Then
                            dasalvare = False
                            Exit For
                        End If
                    Next

                    If dasalvare Then
                        ' The array grows by one slot per collected row; index always equals its
                        ' length.
                        Array.Resize(arrDataRows, index + 1)
                        arrDataRows(index) = Dtstampa.Rows(i)
                        index += 1
                    End If

                Next

                If arrDataRows IsNot Nothing AndAlso arrDataRows.Length > 0 Then
                    For h = 0 To arrDataRows.Length - 1
                        Dtstampa.Rows.Remove(arrDataRows(h))

                    Next

                Else

                End If
            Else
                If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

                FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Codice Errato." & "<br>" & "Attenzione il Sub Agente <b>" & SLE_SubAgente.Text.Trim.ToUpper & "</b> non ha uno zona assegnata!", Messaggio.Tipo.Messaggio)
                Return

            End If

        Else

        End If

        ' The header columns are added after filtering and filled with the same values on every
        ' row, so each row carries them for the report.
        Dtstampa.Columns.Add("TitoloReport", Type.GetType("System.String"))
        Dtstampa.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        Dtstampa.Columns.Add("Ragionesociale", Type.GetType("System.String"))
        Dtstampa.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        Dtstampa.Columns.Add("VersioneProgramma", Type.GetType("System.String"))

        Dim titolo As String = ""

        ' Each checked option overwrites the title, so the last checked one wins. With none
        ' checked the title stays empty.
        Select Case _Chiamante
            Case "MDI"
                If ck_tutte.Checked Then
                    titolo = "Lista Scuole Pervenute e Non Pervenute Anno "
                End If

                If ck_SoloPervenute.Checked Then
                    titolo = "Lista Scuole Pervenute Anno "
                End If

                If ck_SoloNonPervenute.Checked Then
                    titolo = "Lista Scuole Non Pervenute Anno "
                End If

            Case "SEDISCOLASTICHE"
                If ck_tutte.Checked Then
                    titolo = "Elenco Fogli Visita Scuola Pervenuti e Non Pervenuti Anno "
                End If

                If ck_SoloPervenute.Checked Then
                    titolo = "Elenco Fogli Visita Scuola Pervenuti Anno "
                End If

                If ck_SoloNonPervenute.Checked Then
                    titolo = "Elenco Fogli Visita Scuola Non Pervenuti Anno "
                End If
        End Select


        For i As Integer = 0 To Dtstampa.Rows.Count - 1
            Dtstampa.Rows(i)("VersioneProgramma") = InfoUtente.Version
            ' A year value N becomes the text "N/N+1".
            Dtstampa.Rows(i)("AnnoScolastico") = STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale & "/" & (STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale + 1)
            Dtstampa.Rows(i)("Ragionesociale") = InfoAzienda._DatiAziendali.RagSoc
            Dtstampa.Rows(i)("TitoloReport") = titolo

        Next


        ' The filters below are combined on this view; the table's rows are not removed.
        Dim Dvstampa As DataView = Dtstampa.AsDataView()

        Dvstampa.RowFilter = ""

        ' Status filter on Codscuola_prot. Each check overwrites the filter, so with several
        ' checked the last one applies.
        If ck_tutte.Checked Then
            Dvstampa.RowFilter = ""
        End If

        If ck_SoloPervenute.Checked Then
            Dvstampa.RowFilter = "Codscuola_prot='SI'"

        End If

        If ck_SoloNonPervenute.Checked Then
            Dvstampa.RowFilter = "Codscuola_prot='NO'"
        End If


        ' Any comma in the combo text means several provinces are checked. For example, "A, B"
        ' becomes Provincia in ('A','B'), joined with " And " when a status filter already exists.
        If Not String.IsNullOrEmpty(ComboCheckProvincia.Text.Trim) Then 'SE selzionato la provincia
            Dim StringFind As String = ""

            If Dvstampa.RowFilter.Trim.Length > 0 Then
                StringFind = " And "
            End If

            If Not ComboCheckProvincia.Text.Contains(",") Then
                ' Single quotes are doubled so a name containing an apostrophe stays a valid
                ' RowFilter literal.
                StringFind &= "  Provincia = '" & ComboCheckProvincia.Text.Trim.Replace("'", "''") & "'"
                Dvstampa.RowFilter &= StringFind

            Else
                Dim arrProvincie() As String = ComboCheckProvincia.Text.Split(",")
                Dim Accodato As String = ""
                For i As Integer = 0 To arrProvincie.Length - 1
                    Accodato &= "'" & arrProvincie(i).Trim.Replace("'", "''") & "',"
                Next
                ' Removes the trailing comma left by the loop.
                Accodato = Accodato.Substring(0, Accodato.Trim.Length - 1)

                StringFind &= "  Provincia in (" & Accodato & ")"
                Dvstampa.RowFilter &= StringFind
            End If

        End If
        ' Builds a filter on characters 3 and 4 of the school code (SUBSTRING in a DataView
        ' expression is 1-based). Each mix of the EE, MM and SU options maps to an IN or NOT IN
        ' list. When all three or none are checked, no branch adds a filter.
        Dim OrdineScuole As String = ""

        If ck_EE.Checked And ck_MM.Checked = False And ck_SU.Checked = False Then
            OrdineScuole = " SUBSTRING(codscuola_SCUOLA,3,2)  in ('1E','EE')"

        ElseIf ck_EE.Checked = False And ck_MM.Checked = True And ck_SU.Checked = False Then
            OrdineScuole = " SUBSTRING(codscuola_SCUOLA,3,2)  in ('1M','MM')"

        ElseIf ck_EE.Checked = False And ck_MM.Checked = False And ck_SU.Checked Then
            OrdineScuole = " SUBSTRING(codscuola_SCUOLA,3,2) NOT   in ('1E','EE','1M','MM')"


        ElseIf ck_EE.Checked = True And ck_MM.Checked = True And ck_SU.Checked = False Then
            OrdineScuole = " SUBSTRING(codscuola_SCUOLA,3,2)    in ('1E','EE','1M','MM')"

        ElseIf ck_EE.Checked = True And ck_MM.Checked = False And ck_SU.Checked Then
            OrdineScuole = " SUBSTRING(codscuola_SCUOLA,3,2)  not in ('1M','MM')"


        ElseIf ck_EE.Checked = False And ck_MM.Checked = True And ck_SU.Checked = True Then
            OrdineScuole = " SUBSTRING(codscuola_SCUOLA,3,2)  not in ('1E','EE')"

        ElseIf ck_EE.Checked = True And ck_MM.Checked = True And ck_SU.Checked = True Then
            OrdineScuole = ""
        End If

        ' Joins with " and " only when an earlier filter exists, so the expression never starts
        ' with an operator.
        If Not String.IsNullOrEmpty(OrdineScuole) Then

            If Dvstampa.RowFilter.Trim.Length > 0 Then
                OrdineScuole = " and " & OrdineScuole
            End If

            Dvstampa.RowFilter &= OrdineScuole
        End If


        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()


        ' Opens the preview as a modal dialog over this form with the filtered view as its data;
        ' the form is disposed when it closes.
        Dim Frmante As New FrmAntePrimaStampe("StampaScuolePervenuteNonPervenute", False, "", Dvstampa, Nothing, False, False, "", "")
        Frmante.ShowDialog(Me)
        Frmante.Dispose()

    End Sub

    ''' <summary>
    ''' Reloads the provinces after the sub-agent changes; skipped during loading. Any wait form
    ''' still open is closed first, so a new one can be shown.
    ''' </summary>
    Private Sub ChiamaCambiaSubAgente()
        If _InLoading Then Exit Sub
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

        WaitManager.ShowWaitForm()

        ConnettiProvince()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub

    Private Sub Text_Comune_LostFocus(sender As Object, e As EventArgs)
        If _InLoading Then Exit Sub

    End Sub

    ''' <summary>
    ''' Reset to -1 first, so a missing selected row or a failed conversion leaves "no sub-agent".
    ''' The id text is converted to the Integer field.
    ''' </summary>
    Private Sub SLE_SubAgente_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_SubAgente.EditValueChanged
        If _InLoading Then Exit Sub

        _IdSubAgenteSelezionato = -1

        Try
            Dim drView = SLE_SubAgente.GetSelectedDataRow
            _IdSubAgenteSelezionato = drView("id").ToString
        Catch ex As Exception
            _IdSubAgenteSelezionato = -1
        End Try

        ' The province combo is unbound and cleared before the reload, so old selections do not
        ' carry over to the new sub-agent. DoEvents lets the cleared control repaint.
        ComboCheckProvincia.Properties.DataSource = Nothing
        ComboCheckProvincia.Text = ""
        System.Windows.Forms.Application.DoEvents()

        ChiamaCambiaSubAgente()
    End Sub


    Private Sub ComboCheckProvincia_EditValueChanged(sender As Object, e As EventArgs) Handles ComboCheckProvincia.EditValueChanged


    End Sub

    ''' <summary>
    ''' A print needs a sub-agent unless "all sub-agents" is checked. It passes -1 as the province
    ''' id because provinces are filtered later on the view.
    ''' </summary>
    Private Sub CmStampElenco_Click(sender As Object, e As EventArgs) Handles CmStampElenco.Click
        If Not WaitManager.IsSplashFormVisible Then WaitManager.ShowWaitForm()
        Dim MiddlePart As String = ""

        If Not CK_SELEZIONA_TUTTI_Isubagenti.Checked Then
            If _IdSubAgenteSelezionato < 0 Then
                If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Non si è selezionato nessun Sub Agente!", Messaggio.Tipo.Messaggio)
                Return
            End If

        End If


        ' Uses the municipality text only when the editor has a value and is enabled; otherwise it
        ' passes an empty string.
        If String.IsNullOrEmpty(SLE_Comune.EditValue) OrElse SLE_Comune.Enabled = False Then
            MiddlePart = ""
        Else
            MiddlePart = SLE_Comune.Text
        End If

        Stampa(-1, MiddlePart)

        ' Stampa may already have closed the wait form on its own paths; this covers the rest.
        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
    End Sub

    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' These three options act as one choice. The checked one turns dark green and the others red;
    ''' unchecking changes nothing, since the newly checked option's handler recolors them.
    ''' </summary>
    Private Sub ck_SoloPervenute_CheckedChanged(sender As Object, e As EventArgs) Handles ck_SoloPervenute.CheckedChanged
        If ck_SoloPervenute.Checked Then
            ck_SoloPervenute.TextColor = Color.DarkGreen
            ck_SoloNonPervenute.TextColor = Color.Red
            ck_tutte.TextColor = Color.Red

        End If
    End Sub

    Private Sub ck_SoloNonPervenute_CheckedChanged(sender As Object, e As EventArgs) Handles ck_SoloNonPervenute.CheckedChanged
        If ck_SoloNonPervenute.Checked Then
            ck_SoloPervenute.TextColor = Color.Red
            ck_SoloNonPervenute.TextColor = Color.DarkGreen
            ck_tutte.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_tutte_CheckedChanged(sender As Object, e As EventArgs) Handles ck_tutte.CheckedChanged
        If ck_tutte.Checked Then
            ck_SoloPervenute.TextColor = Color.Red
            ck_SoloNonPervenute.TextColor = Color.Red
            ck_tutte.TextColor = Color.DarkGreen

        End If
    End Sub

    ''' <summary>
    ''' EE, MM and SU are independent toggles, green when on and red when off; Stampa combines them
    ''' into the school-order filter.
    ''' </summary>
    Private Sub ck_EE_CheckedChanged(sender As Object, e As EventArgs) Handles ck_EE.CheckedChanged
        If ck_EE.Checked Then
            ck_EE.TextColor = Color.DarkGreen
        Else
            ck_EE.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_MM_CheckedChanged(sender As Object, e As EventArgs) Handles ck_MM.CheckedChanged
        If ck_MM.Checked Then
            ck_MM.TextColor = Color.DarkGreen
        Else
            ck_MM.TextColor = Color.Red
        End If
    End Sub

    Private Sub ck_SU_CheckedChanged(sender As Object, e As EventArgs) Handles ck_SU.CheckedChanged
        If ck_SU.Checked Then
            ck_SU.TextColor = Color.DarkGreen
        Else
            ck_SU.TextColor = Color.Red
        End If
    End Sub


    ''' <summary>
    ''' Shows the two sub-options only while the paritarie filter is on, and defaults to "exclude".
    ''' Stampa reads only the "exclude" box; "include only" applies whenever exclude is unchecked.
    ''' </summary>
    Private Sub ck_PA_Paritarie_DAASSEGNARE_CheckedChanged(sender As Object, e As EventArgs) Handles ck_PA_Paritarie_DAASSEGNARE.CheckedChanged
        If ck_PA_Paritarie_DAASSEGNARE.Checked Then
            ck_PA_Paritarie_DAASSEGNARE.TextColor = Color.Green
            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Visible = True
            Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Visible = True

            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked = True
        Else
            ck_PA_Paritarie_DAASSEGNARE.TextColor = Color.Red
            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Visible = False
            Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The two sub-option colors always mirror each other, showing which of the two filters Stampa
    ''' will use.
    ''' </summary>
    Private Sub Ck_Escludi_Tutte_Paritarie_DAASSEGNARE_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.CheckedChanged
        If Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked Then
            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.TextColor = Color.Green
            Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.TextColor = Color.Red
        Else
            Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.TextColor = Color.Red
            Ck_Includi_Solo_Tutti_Partitarie_DAASSEGNARE.TextColor = Color.Green
        End If
    End Sub

    ''' <summary>
    ''' Both branches clear the selected sub-agent. Checking disables the lookup so the print covers
    ''' every sub-agent; unchecking enables it and requires a new choice before printing.
    ''' </summary>
    Private Sub CK_SELEZIONA_TUTTI_Isubagenti_CheckedChanged(sender As Object, e As EventArgs) Handles CK_SELEZIONA_TUTTI_Isubagenti.CheckedChanged
        If CK_SELEZIONA_TUTTI_Isubagenti.Checked Then
            CK_SELEZIONA_TUTTI_Isubagenti.TextColor = Color.Green
            SLE_SubAgente.Text = ""
            _IdSubAgenteSelezionato = -1
            SLE_SubAgente.Enabled = False
        Else
            CK_SELEZIONA_TUTTI_Isubagenti.TextColor = Color.Red
            SLE_SubAgente.Text = ""
            _IdSubAgenteSelezionato = -1
            SLE_SubAgente.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only buttons whose Tag is "DEL" act. They clear the sub-agent and reload the provinces,
    ''' which with id -1 gives the full agency list.
    ''' </summary>
    Private Sub SLE_SubAgente_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_SubAgente.ButtonClick
        If e.Button.Tag Is Nothing Then Exit Sub
        Select Case e.Button.Tag.ToString
            Case "DEL"
                SLE_SubAgente.Text = ""
                _IdSubAgenteSelezionato = -1
                ChiamaCambiaSubAgente()
        End Select
    End Sub

    Private Sub Frm_Stampe_NonPervenute_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
