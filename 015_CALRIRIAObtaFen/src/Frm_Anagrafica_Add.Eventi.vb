' Event handlers for a form that adds or edits a teacher record. They cover a six-by-seven grid of
' timetable text boxes, the school and cattedra lookups that seed the school map DtMappaDocente,
' and the class map DtClassiDocente shown in IGridMappa. The handlers share state: _inLoading
' tells them to ignore changes the code makes itself, and a non-empty _CodiceDocente means an
' existing teacher is being edited, so the default school map is not rebuilt. Save runs
' ValidataDati first, then either Inserimento or Modifica. Option Compare Text makes every string
' "=" and Select Case comparison in this file case-insensitive.
Option Compare Text

Imports CALRIRIA.COSTANTI
Imports CALRIRIA.COSTANTI.Interfacce
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CALRIRIA
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI
Imports UT_DevExpress = CALRIRIA.UTILITY.CLASSI.DEVEXPRESS.UtilityDEVExpress

Partial Public Class Frm_Anagrafica_Add
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Eventi Controlli Contenuti nella scheda"

    ''' <summary>
    ''' Shared by the seven txtGio boxes. The colour is computed once from the sender's text, and
    ''' the Select then matches the sender's name to paint that same box, so the net effect is to
    ''' recolour whichever box changed.
    ''' </summary>
    Private Sub Txtgio1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGio7.TextChanged, txtGio6.TextChanged, txtGio5.TextChanged, txtGio4.TextChanged, txtGio3.TextChanged, txtGio2.TextChanged, txtGio1.TextChanged
        ' sender is typed as Object, so .text is resolved at run time; a sender without a Text
        ' member would fail here.
        Dim nuovoColore As Color = CambiaColoreOrario(sender.text)
        Select Case CType(sender, DevComponents.DotNetBar.Controls.TextBoxX).Name.ToString.ToUpper.Trim()
            Case Is = "TXTGIO1" : txtGio1.BackColor = nuovoColore
            Case Is = "TXTGIO2" : txtGio2.BackColor = nuovoColore
            Case Is = "TXTGIO3" : txtGio3.BackColor = nuovoColore
            Case Is = "TXTGIO4" : txtGio4.BackColor = nuovoColore
            Case Is = "TXTGIO5" : txtGio5.BackColor = nuovoColore
            Case Is = "TXTGIO6" : txtGio6.BackColor = nuovoColore
            Case Is = "TXTGIO7" : txtGio7.BackColor = nuovoColore
        End Select

    End Sub

    ''' <summary>
    ''' Same pattern for the seven txtVen boxes: the colour comes from CambiaColoreOrario and is
    ''' applied to the box whose name matches the sender.
    ''' </summary>
    Private Sub Txtven1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVen7.TextChanged, txtVen6.TextChanged, txtVen5.TextChanged, txtVen4.TextChanged, txtVen3.TextChanged, txtVen2.TextChanged, txtVen1.TextChanged
        Dim nuovoColore As Color = CambiaColoreOrario(sender.text)
        Select Case CType(sender, DevComponents.DotNetBar.Controls.TextBoxX).Name.ToString.ToUpper.Trim()
            Case Is = "TXTVEN1" : txtVen1.BackColor = nuovoColore
            Case Is = "TXTVEN2" : txtVen2.BackColor = nuovoColore
            Case Is = "TXTVEN3" : txtVen3.BackColor = nuovoColore
            Case Is = "TXTVEN4" : txtVen4.BackColor = nuovoColore
            Case Is = "TXTVEN5" : txtVen5.BackColor = nuovoColore
            Case Is = "TXTVEN6" : txtVen6.BackColor = nuovoColore
            Case Is = "TXTVEN7" : txtVen7.BackColor = nuovoColore
        End Select
    End Sub

    ''' <summary>
    ''' Same pattern for the seven txtSab boxes.
    ''' </summary>
    Private Sub Txtsab1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSab7.TextChanged, txtSab6.TextChanged, txtSab5.TextChanged, txtSab4.TextChanged, txtSab3.TextChanged, txtSab2.TextChanged, txtSab1.TextChanged
        Dim nuovoColore As Color = CambiaColoreOrario(sender.text)
        Select Case CType(sender, DevComponents.DotNetBar.Controls.TextBoxX).Name.ToString.ToUpper.Trim()
            Case Is = "TXTSAB1" : txtSab1.BackColor = nuovoColore
            Case Is = "TXTSAB2" : txtSab2.BackColor = nuovoColore
            Case Is = "TXTSAB3" : txtSab3.BackColor = nuovoColore
            Case Is = "TXTSAB4" : txtSab4.BackColor = nuovoColore
            Case Is = "TXTSAB5" : txtSab5.BackColor = nuovoColore
            Case Is = "TXTSAB6" : txtSab6.BackColor = nuovoColore
            Case Is = "TXTSAB7" : txtSab7.BackColor = nuovoColore
        End Select
    End Sub

    ''' <summary>
    ''' Wired to the Click of all 42 timetable boxes (six groups of seven). For the Gio, Ven and Sab
    ''' boxes, writing "#" also raises their TextChanged handlers, so those boxes are recoloured
    ''' from "#".
    ''' </summary>
    Private Sub txtSab7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSab7.Click, txtSab6.Click, txtSab5.Click, txtSab4.Click, txtSab3.Click, txtSab2.Click, txtSab1.Click, _
                                                                                            txtVen7.Click, txtVen6.Click, txtVen5.Click, txtVen4.Click, txtVen3.Click, txtVen2.Click, txtVen1.Click, _
                                                                                            txtGio7.Click, txtGio6.Click, txtGio5.Click, txtGio4.Click, txtGio3.Click, txtGio2.Click, txtGio1.Click, _
                                                                                            Txtmer7.Click, Txtmer6.Click, Txtmer5.Click, Txtmer4.Click, Txtmer3.Click, Txtmer2.Click, Txtmer1.Click, _
                                                                                            Txtmar7.Click, Txtmar6.Click, Txtmar5.Click, Txtmar4.Click, Txtmar3.Click, Txtmar2.Click, Txtmar1.Click, _
                                                                                            Txtlun7.Click, Txtlun6.Click, Txtlun5.Click, Txtlun4.Click, Txtlun3.Click, Txtlun2.Click, Txtlun1.Click

        sender.text = "#" ' Simula il "Clear Content if contains Value"
    End Sub

    ''' <summary>
    ''' Runs when the school lookup changes, unless the form is loading. It refreshes the code text
    ''' box and the membership flags, and for a new teacher it seeds or replaces the main school
    ''' row.
    ''' </summary>
    Private Sub SLE_Presidenza_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SLE_Presidenza.EditValueChanged
        If _inLoading Then Exit Sub
        Dim dr As DataRow = UT_DevExpress.GetLookUpDataRow(SLE_Presidenza)

        Try
            ' A Nothing EditValue makes ToString throw, and the Catch turns that into an empty
            ' code.
            txtCodMeccanografico.Text = SLE_Presidenza.EditValue.ToString.Trim
        Catch ex As Exception
            txtCodMeccanografico.Text = ""
        End Try
        ' With no code, _xAlnerel and _xUsoInterno keep whatever values they already had.
        If txtCodMeccanografico.Text.Trim.Length > 0 Then
            Dim Appartenenza As String = dr("xSocio").ToString.Trim
            Dim x As Integer = Appartenenza.Trim.Length
            ' A school whose xSocio matches the agency id sets _xAlnerel. An empty or different
            ' xSocio sets _xUsoInterno instead.
            If x <> 0 Then
                ' Under Option Compare Text this match ignores case.
                If Appartenenza = InfoAzienda._DatiAziendali.Idagenzia.ToString.Trim Then
                    _xAlnerel = True
                    _xUsoInterno = False
                Else
                    _xAlnerel = False
                    _xUsoInterno = True
                End If
            Else
                _xAlnerel = False
                _xUsoInterno = True
            End If
        End If

        ' In questo modo popolo la mappa docente standard
        If _CodiceDocente.Trim.Length > 0 Then
            ' When an existing teacher is being edited, the school map is never touched here.
            Exit Sub

        Else
            If SLE_Presidenza.EditValue Is Nothing OrElse String.IsNullOrEmpty(CType(SLE_Presidenza.EditValue, String)) Then Exit Sub
            ' The number of rows decides the action. With 0 rows the first school row is added
            ' (first argument True). With 1 row the table is cleared and rebuilt through the
            ' secondary routine, so the single row is replaced. With 2 or more rows nothing
            ' changes, so extra schools are kept.
            Select Case DtMappaDocente.Rows.Count
                Case 0
                    InserisciRigaMappaScuola(True, CType(SLE_Presidenza.EditValue, String), dr("NOMESEDE").ToString, "", "")
                    BindGrigliaIstituti()

                Case 1
                    DtMappaDocente.Rows.Clear()
                    InserisciRigaMappaScuolaSecondaria(CType(SLE_Presidenza.EditValue, String), dr("NOMESEDE").ToString, "", "")
                    BindGrigliaIstituti()
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Same seeding logic as the school lookup, but the row also carries the cattedra value and its
    ''' display text. It applies only to a new teacher.
    ''' </summary>
    Private Sub SLE_Cattedra_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SLE_Cattedra.EditValueChanged

        If _inLoading Then Exit Sub
        ' In questo modo popolo la mappa docente standard
        If _CodiceDocente.Trim.Length > 0 Then
        Else

            ' The row is read from the school lookup, not the cattedra lookup, because the school
            ' code and NOMESEDE come from it.
            Dim dr As DataRow = UT_DevExpress.GetLookUpDataRow(SLE_Presidenza)
            ' A missing school row maps to -1, which matches no Case, so dr("NOMESEDE") is never
            ' read on Nothing.
            Select Case If(dr Is Nothing, -1, DtMappaDocente.Rows.Count)
                Case 0
                    InserisciRigaMappaScuola(True, Convert.ToString(SLE_Presidenza.EditValue), dr("NOMESEDE").ToString.Trim, Convert.ToString(SLE_Cattedra.EditValue).Trim, SLE_Cattedra.Text.Trim)
                    BindGrigliaIstituti()

                Case 1
                    DtMappaDocente.Rows.Clear()
                    InserisciRigaMappaScuolaSecondaria(CType(SLE_Presidenza.EditValue, String), dr("NOMESEDE").ToString.Trim, Convert.ToString(SLE_Cattedra.EditValue).Trim, SLE_Cattedra.Text.Trim)
                    BindGrigliaIstituti()
            End Select

        End If
        ' Focus moves to the class-map button whether or not the map changed.
        cmdAbbinaMappa.Focus()
    End Sub
    ''' <summary>
    ''' Only an editor button tagged "DEL" has an effect: it empties the displayed text. Untagged
    ''' buttons exit early and other tags are ignored.
    ''' </summary>
    Private Sub SLE_Cattedra_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_Cattedra.ButtonClick

        Dim currentButton As DevExpress.XtraEditors.Controls.EditorButton = e.Button
        If currentButton.Tag Is Nothing Then Exit Sub
        Select Case currentButton.Tag.ToString
            Case Is = "DEL"
                SLE_Cattedra.Text = ""
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Marks the chosen free day: the previous marks are cleared, then the chosen day's seven boxes
    ''' are set to "F".
    ''' </summary>
    Private Sub ComboGiornoLibero_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboGiornoLibero.SelectedValueChanged
        If _inLoading Then Exit Sub
        ' Setting _inLoading keeps this handler and the other guarded handlers from reacting while
        ' boxes are rewritten. The TextChanged colour handlers do not check it, so recolouring
        ' still happens.
        _inLoading = True
        SvuotaGiornoLibero()
        ' The chosen item is matched against the Combo_LUN to Combo_SAB values, trimmed on both
        ' sides; an item that matches none only clears the grid.
        Select Case ComboGiornoLibero.SelectedItem.ToString.Trim
            Case Is = Combo_LUN.ToString.Trim
                txtLun1.Text = "F" : txtLun2.Text = "F"
                txtLun3.Text = "F" : txtLun4.Text = "F"
                txtLun5.Text = "F" : txtLun6.Text = "F"
                txtLun7.Text = "F"
            Case Is = Combo_MAR.ToString.Trim
                txtMar1.Text = "F" : txtMar2.Text = "F"
                txtMar3.Text = "F" : txtMar4.Text = "F"
                txtMar5.Text = "F" : txtMar6.Text = "F"
                txtMar7.Text = "F"
            Case Is = Combo_MER.ToString.Trim
                txtMer1.Text = "F" : txtMer2.Text = "F"
                txtMer3.Text = "F" : txtMer4.Text = "F"
                txtMer5.Text = "F" : txtMer6.Text = "F"
                txtMer7.Text = "F"
            Case Is = Combo_GIO.ToString.Trim
                txtGio1.Text = "F" : txtGio2.Text = "F"
                txtGio3.Text = "F" : txtGio4.Text = "F"
                txtGio5.Text = "F" : txtGio6.Text = "F"
                txtGio7.Text = "F"
            Case Is = Combo_VEN.ToString.Trim
                txtVen1.Text = "F" : txtVen2.Text = "F"
                txtVen3.Text = "F" : txtVen4.Text = "F"
                txtVen5.Text = "F" : txtVen6.Text = "F"
                txtVen7.Text = "F"
            Case Is = Combo_SAB.ToString.Trim
                txtSab1.Text = "F" : txtSab2.Text = "F"
                txtSab3.Text = "F" : txtSab4.Text = "F"
                txtSab5.Text = "F" : txtSab6.Text = "F"
                txtSab7.Text = "F"
        End Select
        'devo farlo solo se sono nell'add di un docente preessistente
        If _CodiceDocente.Trim.Length > 0 Then
            ' Called only when editing, and only after the "F" marks have been written.
            CaricaOrarioDocente()
        End If
        _inLoading = False
    End Sub
    ''' <summary>
    ''' Rebuilds the display name as SURNAME + space + NAME, trimmed and uppercased; for example "ab
    ''' " and " cd" give "AB CD". The three info labels are then refreshed, and only the last one
    ''' uses &lt;b&gt; markup.
    ''' </summary>
    Private Sub Txtcognome_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtcognome.Validated
        text_Denominazione.Text = Txtcognome.Text.Trim.ToUpper & " " & txtNome.Text.Trim.ToUpper
        Label_InfoOrePlessi.Text = "Inserire Informazioni Professionali per " & text_Denominazione.Text & ". Cliccare su Cattedra per completare i dati, Salva per Confermare i Dati "
        Label_InfoCattedra.Text = "Inserire Informazioni Professionali per " & text_Denominazione.Text & ". Cliccare Su Salva per Confermare i Dati "
        Label_infoDAtianagrafici.Text = "Inserire Informazioni Professionali per <b>" & text_Denominazione.Text & "</b>. Cliccare Su Salva per Confermare i Dati "
    End Sub

    ''' <summary>
    ''' Same rebuild as the surname handler, so the name and labels stay current whichever field is
    ''' validated last.
    ''' </summary>
    Private Sub txtNome_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNome.Validated
        text_Denominazione.Text = Txtcognome.Text.Trim.ToUpper & " " & txtNome.Text.Trim.ToUpper
        Label_InfoOrePlessi.Text = "Inserire Informazioni Professionali per " & text_Denominazione.Text & ". Cliccare su Cattedra per completare i dati, Salva per Confermare i Dati "
        Label_InfoCattedra.Text = "Inserire Informazioni Professionali per " & text_Denominazione.Text & ". Cliccare Su Salva per Confermare i Dati "
        Label_infoDAtianagrafici.Text = "Inserire Informazioni Professionali per <b>" & text_Denominazione.Text & "</b>. Cliccare Su Salva per Confermare i Dati "
    End Sub

    ''' <summary>
    ''' Leaving the notes field jumps to the second tab. DoEvents lets the pending tab-change
    ''' messages run first, so SLE_Cattedra is on the visible page when it gets focus.
    ''' </summary>
    Private Sub Text_Note_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Note.LostFocus
        Tab_ControlloDoc.SelectedTabIndex = 1
        Application.DoEvents()
        SLE_Cattedra.Focus()
    End Sub


    ''' <summary>
    ''' Shared by both check boxes, but only ck_uomo.Checked is read. The checked box turns green,
    ''' the other red, and the title combo takes the Tag text of the checked box.
    ''' </summary>
    Private Sub ck_uomo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ck_Donna.CheckedChanged, ck_uomo.CheckedChanged
        If ck_uomo.Checked = True Then
            ck_uomo.TextColor = Color.Green
            Ck_Donna.TextColor = Color.Red
            ComboTitoloDocenti.Text = ck_uomo.Tag.ToString
        Else
            ck_uomo.TextColor = Color.Red
            Ck_Donna.TextColor = Color.Green
            ComboTitoloDocenti.Text = Ck_Donna.Tag.ToString
        End If
    End Sub


    ''' <summary>
    ''' Switches title entry from the combo to the free-text box, and disables the add button so it
    ''' cannot be pressed again.
    ''' </summary>
    Private Sub cmdAddTitoloDocenti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddTitoloDocenti.Click
        ComboTitoloDocenti.Enabled = False
        Txt_TitoloDocenti.Visible = True
        cmdAddTitoloDocenti.Enabled = False
        Txt_TitoloDocenti.Visible = True
        Txt_TitoloDocenti.Focus()
    End Sub


    ''' <summary>
    ''' Picks a school through the shared selector. On confirmation the code goes into both the text
    ''' box and the lookup.
    ''' </summary>
    Private Sub cmdCercaPresidenze_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Frm As New Frm_Shared_Seleziona_2Campi(TipoTabelle.Gestione.Istituti)
        Frm.ShowDialog(Me)
        If Frm._Esito = True Then

            txtCodMeccanografico.Text = Frm._Codice
            SLE_Presidenza.EditValue = Frm._Codice

            ' If the lookup rejects the code (EditValue still empty), the school list and the
            ' lookup source are reloaded and the code is assigned again.
            If SLE_Presidenza.EditValue Is Nothing OrElse String.IsNullOrEmpty(CType(SLE_Presidenza.EditValue, String)) Then
                CaricaPresidenze()
                PopolaSLEpresidenze()
                SLE_Presidenza.EditValue = Frm._Codice
            End If

            ' Focus goes to the surname for a new teacher and to the name field when editing.
            If _CodiceDocente.Trim.Length = 0 Then
                Txtcognome.Focus()
            Else
                text_Denominazione.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a school picked in the selector, tagged with the current cattedra. An empty map gets it
    ''' as the main row (True); otherwise it is added as an extra row (False).
    ''' </summary>
    Private Sub CmdAddNuovoIstituto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdAddNuovoIstituto.Click
        Dim Frm As New Frm_Shared_Seleziona_2Campi(TipoTabelle.Gestione.Istituti)
        Frm.ShowDialog(Me)

        If Frm._Esito = True Then
            Dim xCodSede As String = Frm._Codice
            Dim xDesSede As String = Frm._Descrizione1
            Select Case DtMappaDocente.Rows.Count
                Case 0
                    InserisciRigaMappaScuola(True, xCodSede, xDesSede, Convert.ToString(SLE_Cattedra.EditValue).Trim, SLE_Cattedra.Text)
                    BindGrigliaIstituti()
                Case Else
                    Dim Esito As Boolean = InserisciRigaMappaScuola(False, xCodSede, xDesSede, Convert.ToString(SLE_Cattedra.EditValue).Trim, SLE_Cattedra.Text)
                    ' The grid is rebound only when the insert reports success.
                    If Esito Then
                        BindGrigliaIstituti()
                    End If
            End Select
        End If

    End Sub

    Private Sub CmdCancellaIstituto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancellaIstituto.Click
        ' The last remaining row is the main school, so it cannot be deleted.
        If DtMappaDocente.Rows.Count = 1 Then
            CalririaMessageBox.ShowInformazione("Attenzione", "Il Plesso principale non è cancellabile")
            Exit Sub
        Else

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Saves only after ValidataDati passes. A code of "-1" is treated as empty, so the save is an
    ''' insert.
    ''' </summary>
    Private Sub CmdSalva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalva.Click
        If ValidataDati() = False Then Exit Sub
        If _CodiceDocente.Trim = "-1" Then _CodiceDocente = ""
        Select Case _CodiceDocente.Trim.Length
            Case 0 ' Inserimento
                ' A failed insert or update returns early, which keeps the form open with its
                ' data.
                If Inserimento() = False Then Exit Sub
            Case Else ' Modifica
                If Modifica() = False Then Exit Sub
        End Select

        ' _Esito is set before closing so the caller can read the outcome.
        _Esito = True
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdEsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        ' Closing needs confirmation. Answering No leaves the form open, and closing this way
        ' always sets _Esito to False.
        If CalririaMessageBox.ShowDomanda("Uscire", "Sicuro Di voler uscire dalla maschera di " & DescrizioneTipoOperazione & " del Docente <b>" & text_Denominazione.Text.Trim.ToUpper & "</b>?") = DialogResult.No Then Exit Sub
        _Esito = False
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub ComboGruppoInsegnamento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Enter acts like Tab and moves to the next control; Handled stops the key from being
        ' processed any further.
        If e.KeyChar = ChrW(Keys.Return) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the class picker and merges the classes it returns into DtClassiDocente, skipping
    ''' codes already present.
    ''' </summary>
    Private Sub cmdAbbinaMappa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAbbinaMappa.Click

        ' Lo posso fare perchè ho filtrato anche le classi per la scuola 
        Dim CodScuole As String = ""
        ' Builds a comma-separated list of school codes; for example rows "A1" and "B2" give
        ' "A1,B2,".
        For index = 0 To DtMappaDocente.Rows.Count - 1
            CodScuole &= DtMappaDocente.Rows(index).Item("codSede_Scuole").ToString & ","
        Next index
        ' Removes the trailing comma ("A1,B2,"→"A1,B2"). An empty map has no comma, so the user
        ' gets a message and the picker is not opened.
        If CodScuole.Trim.Length > 0 AndAlso CodScuole.EndsWith(",") Then
            CodScuole = CodScuole.Substring(0, CodScuole.Trim.Length - 1)
        Else
            CalririaMessageBox.ShowInformazione("Mappa Scuola", "Nessuna Mappa Scuola Presente")
            Exit Sub
        End If

        Dim FrmMappa As New Frm_Add_ClassiDocente(txtCodMeccanografico.Text, Text_Denominazione.Text)
        FrmMappa.ShowDialog(Me)
        If FrmMappa._Esito Then
            Dim Ht As New Hashtable
            ' Only the Hashtable keys are used; each key is a class code.
            Ht = FrmMappa._ArrayCodiciDaImporatare

            Dim DvClassi As DataView = Nothing
            Dim myEnumeratore As IDictionaryEnumerator = Ht.GetEnumerator
            While myEnumeratore.MoveNext
                Dim myDE As System.Collections.DictionaryEntry = myEnumeratore.Current

                Dim AddRiga As Boolean = True
                Dim CodiObject As String = myDE.Key.ToString
                ' A key that already matches a codice row is skipped. With an empty table every
                ' key is added.
                If DtClassiDocente.Rows.Count > 0 Then
                    DvClassi = DtClassiDocente.AsDataView
                    DvClassi.RowFilter = "codice='" & CodiObject & "'"
                    If DvClassi.Count > 0 Then
                        AddRiga = False
                    Else
                        AddRiga = True
                    End If
                End If

                If AddRiga Then
                    ' Devo verificare se posso Importarlo della cattedra
                    Dim xKey As String() = CodiObject.Split(CType("#", Char))
                    Dim dr As DataRow = DtClassiDocente.NewRow
                    Dim FiltroDV As String = ""

                    dr("codice") = CodiObject.Trim.ToUpper
                    dr("Classe") = xKey(0)
                    dr("Sez") = xKey(1)
                    dr("CodSperimentazione") = xKey(2)
                    dr("CodSpecializzazione") = xKey(3)

                    ' Each non-empty part adds a condition to the filter. For example "3#A#X#"
                    ' gives Classe 3, Sez A and the filter " CodSpe ='X'".
                    If xKey(2).Trim.Length > 0 Then
                        dr("CodSperimentazione") = xKey(2)
                        FiltroDV = " CodSpe ='" & xKey(2).Trim & "'"
                    End If

                    If xKey(3).Trim.Length > 0 Then
                        dr("CodSpecializzazione") = xKey(3)
                        If FiltroDV.Trim.Length > 0 Then
                            FiltroDV &= " AND CodSpr ='" & xKey(3).Trim & "'"
                        Else
                            FiltroDV = " CodSpr ='" & xKey(3).Trim & "'"
                        End If
                    End If

                    If FiltroDV.Trim.Length > 0 Then
                        ' The shared combinations view is reset before the new filter is applied.
                        ' The first matching row supplies the description, and no match gives "".
                        CombinazioniSprimentazioni._DwCombinazioni.RowFilter = ""
                        CombinazioniSprimentazioni._DwCombinazioni.RowFilter = FiltroDV
                        If CombinazioniSprimentazioni._DwCombinazioni.Count > 0 Then
                            dr("TipoSpecializzazine") = CombinazioniSprimentazioni._DwCombinazioni(0)("Descrizione").ToString
                        Else
                            dr("TipoSpecializzazine") = ""
                        End If
                    End If
                    ' When both codes are empty, no filter is built and TipoSpecializzazine is
                    ' never assigned.
                    DtClassiDocente.Rows.Add(dr)

                End If

            End While

            ' The grid is refilled once, after all keys have been processed.
            IGridMappa.FillWithData(DtClassiDocente, True)
        End If

    End Sub

    ''' <summary>
    ''' Delegates deletion of the selected grid rows.
    ''' </summary>
    Private Sub ButtonDelClasse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDelClasse.Click
        ChiamaCancellazioneRigheSelezionate()
    End Sub

    Private Sub ButtonDel_TutteLeClassi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDel_TutteLeClassi.Click
        ' Works on the selected grid rows; with none selected, the user only sees a message.
        Dim NumeroLezione As Integer = IGridMappa.SelectedRows.Count
        If NumeroLezione = 0 Then
            CalririaMessageBox.ShowInformazione("Attenzione", "nessuna Classe Selezionata Da cancellare")
            Exit Sub
        End If


        ' The question agrees in number with the count: 1 gives "la 1 Riga selezionata", 3 gives
        ' "le 3 Righe selezionate".
        Dim Risposta As DialogResult = CalririaMessageBox.ShowDomanda("Sicuro", "Sicuro di voler cancellare " & IIf(IGridMappa.SelectedRows.Count = 1, "la ", "le ") & "<b>" & IGridMappa.SelectedRows.Count & "</b>" & IIf(IGridMappa.SelectedRows.Count = 1, " Riga", " Righe") & IIf(IGridMappa.SelectedRows.Count = 1, " selezionata", " selezionate") & " ?")
        If Risposta = Windows.Forms.DialogResult.No Then Exit Sub


        ' Codes are copied before any removal, so deleting rows cannot disturb the selection while
        ' it is being read.
        Dim ArrayCodici() As String = Nothing
        ReDim Preserve ArrayCodici(IGridMappa.SelectedRows.Count - 1)

        For index = 0 To IGridMappa.SelectedRows.Count - 1
            ' The first cell is taken to hold the codice.
            ArrayCodici(index) = IGridMappa.SelectedRows(index).Cells(0).Value
        Next


        For c As Integer = 0 To ArrayCodici.Length - 1
            ' Each code must match a row; Select(...)(0) throws if none does.
            Dim Dr As DataRow = DtClassiDocente.Select("codice='" & ArrayCodici(c) & "'")(0)
            DtClassiDocente.Rows.Remove(Dr)
        Next
        ' The grid is rebuilt from the table after all removals.
        IGridMappa.FillWithData(DtClassiDocente, True)
    End Sub

    ''' <summary>
    ''' Moving to the second tab puts focus on the cattedra lookup, except while loading.
    ''' </summary>
    Private Sub tab_ControlloDoc_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles tab_ControlloDoc.SelectedTabChanged
        If _inLoading Then Exit Sub

        Select Case tab_ControlloDoc.SelectedTabIndex
            Case Is = 1
                SLE_Cattedra.Focus()
        End Select

    End Sub


#End Region

#Region "Iniziali Combo ----------------------------------------------------------------------------------------------------------------------------------------------------------------------"

    Private Sub IGridMappa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IGridMappa.KeyDown
        ' Only Delete does anything; the other listed keys are matched and ignored.
        Select Case e.KeyCode
            Case Is = Windows.Forms.Keys.F9
            Case Is = Windows.Forms.Keys.Delete
                ChiamaCancellazioneRigheSelezionate()
            Case Is = Windows.Forms.Keys.F1
            Case Is = Windows.Forms.Keys.F2
            Case Is = Windows.Forms.Keys.F4
            Case Is = Windows.Forms.Keys.F8
            Case Is = Windows.Forms.Keys.Shift
            Case Is = Windows.Forms.Keys.Control
            Case Is = Windows.Forms.Keys.Tab
            Case Is = Windows.Forms.Keys.Enter
        End Select
    End Sub

#End Region

End Class
