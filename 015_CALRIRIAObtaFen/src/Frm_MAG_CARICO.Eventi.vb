' Builds and saves a stock-load document from a form: each barcode entered becomes a load row in
' _DtMovimentoCARICO, and a repeated barcode adds to that row's quantity. The supplier comes from
' a search grid over one of three registries, picked by check boxes that also set
' _TipoTabellaSoggetto and the document type. When the sub-agent registry is used, the save also
' writes a matching unload row for each load row to a second warehouse, under the same header id.
' The _InLoading flag is raised around programmatic field changes so the TextChanged and Validated
' handlers stay quiet. Option Compare Text makes string comparisons such as the article-code match
' case-insensitive.
Option Compare Text

Imports CALRIRIA.COSTANTI
Imports CALRIRIA.DATABASE.Mapping.DATI.MAG
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CALRIRIA.STRUTTURE.InfoDataTable
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI.Magazzino
Imports CALRIRIA.COSTANTI.Form
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.STRUTTURE.ControlsTypeUtility.MessaggiAlert
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI

Partial Public Class Frm_MAG_CARICO
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Validates the inputs, then adds the typed barcode as a load row, or adds its quantity to an
    ''' existing row for that code. It returns False only when validation fails; a barcode that
    ''' matches no article, or several, leaves the table untouched but still returns True, so the
    ''' caller clears the inputs anyway.
    ''' </summary>
    Private Function InserisciRiga() As Boolean
        'PRIMA CONTROLLO LA CORRETTEZZA DEI DATI
        If ControllaValidataInserimento() = False Then Return False

        DATI.Magazzino.Articoli._DwElencoArticoli.RowFilter = ""
        ' Narrows the shared article view to the typed barcode; the check on Count = 1 below
        ' depends on this filter, and the view stays filtered afterwards.
        DATI.Magazzino.Articoli._DwElencoArticoli.RowFilter = "CodiceBarra='" & txtIsbn.Text & "'"
        InfoDataTable.CNF.DecodificaTabelleMagazzino.Decodica._DwDecodicaTabelle.RowFilter = ""
        ' _TipoTabellaSoggetto comes from the Tag of the checked registry box. Reading row 0 below
        ' needs at least one decoding row with that code, or the index throws.
        InfoDataTable.CNF.DecodificaTabelleMagazzino.Decodica._DwDecodicaTabelle.RowFilter = "Codice='" & _TipoTabellaSoggetto & "'"
        TXTCODCATEGORIA.Text = "LIBRI"
        Dim SDecodiffica As String = InfoDataTable.CNF.DecodificaTabelleMagazzino.Decodica._DwDecodicaTabelle(0)("Descrizione").ToString

        Dim bInsert As Boolean = False
        Dim iRigaGrid As Integer = -1
        If DATI.Magazzino.Articoli._DwElencoArticoli.Count = 1 Then
            'SE VENGO QUI SONO SICURO CHE IL CODICE ESISTE
            If _DtMovimentoCARICO.Rows.Count = 0 Then
                'SE è LA PRIMA RIGA 
                bInsert = True
            Else
                bInsert = True
                ' Because of Option Compare Text, "abc1" and "ABC1" count as the same article, so
                ' the quantity is merged instead of a second row being added.
                For Z As Integer = 0 To _DtMovimentoCARICO.Rows.Count - 1
                    If _DtMovimentoCARICO.Rows(Z)("codiceArticolo") = txtIsbn.Text Then
                        bInsert = False
                        iRigaGrid = Z
                        Exit For
                    End If
                Next
            End If

            If bInsert = True Then
                Dim nRow As DataRow = _DtMovimentoCARICO.NewRow
                nRow("id") = 0
                nRow("idTestata") = _IdTestata
                ' Row numbers follow the current row count: with two rows already present, the new
                ' row gets NumRiga 3.
                nRow("NumRiga") = _DtMovimentoCARICO.Rows.Count + 1
                nRow("TabellaSoggetto") = _TipoTabellaSoggetto
                nRow("DecodificaTabella") = SDecodiffica
                nRow("CodiceSoggetto") = TxtCodFornitore.Text
                nRow("DenominazioneSoggetto") = TxtFornitore.Text
                nRow("Fk_Magazzino") = ComboMagazzinoCarico.SelectedValue
                nRow("Magazzino") = ComboMagazzinoCarico.Text
                nRow("Tipo_Movimimento") = "CAR"
                nRow("Fk_TipoDocumento") = comboTipoDoc.SelectedValue
                nRow("TipoDocumento") = comboTipoDoc.Text
                nRow("CbMovimento") = ""
                nRow("CodiceCategoria") = TXTCODCATEGORIA.Text
                nRow("codiceArticolo") = txtIsbn.Text
                nRow("Articolo") = DATI.Magazzino.Articoli._DwElencoArticoli(0)("DESCRIZIONE").ToString
                nRow("Qta") = iQtaInt.Value
                nRow("PrezzoUnitario") = DATI.Magazzino.Articoli._DwElencoArticoli(0)("IMPONIBILE_VENDITA").ToString
                ' The total multiplies PREZZO_VENDITA by the quantity, while the unit price shown
                ' comes from IMPONIBILE_VENDITA; for example, 12.50 × 3 gives 37.5.
                nRow("PrezzoTot") = CDbl(DATI.Magazzino.Articoli._DwElencoArticoli(0)("PREZZO_VENDITA").ToString) * iQtaInt.Value

                nRow("DataDocumento") = DDataDoc.Value
                nRow("NumeroDocumento") = txtNumerazione.Text
                nRow("Causale") = TxtCausale.Text
                nRow("Fk_Vettore") = -1
                nRow("Vettore") = ""
                nRow("DataIns") = Now
                nRow("DataMod") = Now
                nRow("Idutente") = Utente.UtenteConnesso.IdLogin
                nRow("utente") = Utente.UtenteConnesso.Denominazione
                nRow("IdutenteMod") = Utente.UtenteConnesso.IdLogin
                nRow("UtenteMod") = Utente.UtenteConnesso.Denominazione
                _DtMovimentoCARICO.Rows.Add(nRow)
            Else
                ' Repeated barcode: existing quantity plus the newly typed one, so 2 already
                ' present plus 3 gives 5.
                Dim nRow As DataRow = _DtMovimentoCARICO.Rows(iRigaGrid)
                With nRow
                    nRow("Qta") = .Item("Qta") + iQtaInt.Value
                End With
            End If
            ' The grid is refilled in both branches, so it shows either the new row or the updated
            ' quantity.
            iGridBanco.FillWithData(_DtMovimentoCARICO, True)
            If bInsert = False Then
                If iRigaGrid >= 0 Then
                    ' Passes the same arguments the grid's after-edit handler sends for a quantity
                    ' edit, so a merged row is recomputed as if the user had edited Qta by hand.
                    RicalcolaRiga(_DtMovimentoCARICO.Columns("qta").Ordinal, iRigaGrid)
                End If

            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds one unload row per load row, copying article, quantity and prices and taking the
    ''' warehouse from the unload combo. The caller clears the unload table first, so rows never
    ''' pile up across saves. The function has no declared type, so it returns Object, and the
    ''' caller ignores the result.
    ''' </summary>
    Private Function InserisciRighe_SCARICO()
        For X As Integer = 0 To _DtMovimentoCARICO.Rows.Count - 1
            Dim nRowX As DataRow = _DtMovimentoSCARICO.NewRow

            nRowX("id") = 0
            nRowX("idTestata") = _IdTestata

            ' Unload rows are numbered after the load rows: with 3 load rows they get 4, 5 and 6,
            ' so the numbers stay distinct under the shared header id.
            nRowX("NumRiga") = _DtMovimentoCARICO.Rows.Count + 1 + X
            nRowX("TabellaSoggetto") = _TipoTabellaSoggetto
            nRowX("DecodificaTabella") = _DtMovimentoCARICO.Rows(X)("DecodificaTabella")
            nRowX("CodiceSoggetto") = TxtCodFornitore.Text

            nRowX("DenominazioneSoggetto") = TxtFornitore.Text
            nRowX("Fk_Magazzino") = ComboMagazzinoScarico.SelectedValue
            nRowX("Magazzino") = ComboMagazzinoScarico.Text
            nRowX("Tipo_Movimimento") = "SCA"
            nRowX("Fk_TipoDocumento") = comboTipoDoc.SelectedValue
            nRowX("TipoDocumento") = comboTipoDoc.Text
            nRowX("CbMovimento") = ""
            nRowX("CodiceCategoria") = _DtMovimentoCARICO.Rows(X)("CodiceCategoria")
            nRowX("codiceArticolo") = _DtMovimentoCARICO.Rows(X)("codiceArticolo")
            nRowX("Articolo") = _DtMovimentoCARICO.Rows(X)("Articolo")
            nRowX("Qta") = _DtMovimentoCARICO.Rows(X)("Qta")
            nRowX("PrezzoUnitario") = _DtMovimentoCARICO.Rows(X)("PrezzoUnitario")
            nRowX("PrezzoTot") = _DtMovimentoCARICO.Rows(X)("PrezzoTot")

            nRowX("DataDocumento") = DDataDoc.Value
            nRowX("NumeroDocumento") = txtNumerazione.Text
            nRowX("Causale") = TxtCausale.Text
            nRowX("Fk_Vettore") = -1
            nRowX("Vettore") = ""
            nRowX("DataIns") = Now
            nRowX("DataMod") = Now
            nRowX("Idutente") = Utente.UtenteConnesso.IdLogin
            nRowX("utente") = Utente.UtenteConnesso.Denominazione
            nRowX("IdutenteMod") = Utente.UtenteConnesso.IdLogin
            nRowX("UtenteMod") = Utente.UtenteConnesso.Denominazione
            _DtMovimentoSCARICO.Rows.Add(nRowX)
        Next
        Return True
    End Function

    Private Sub TxtFornitore_ButtonCustomClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFornitore.ButtonCustomClick
        ' Clears both supplier fields under the guard, so clearing the text does not reopen the
        ' search grid.
        _InLoading = True
        TxtFornitore.Text = ""
        TxtCodFornitore.Text = ""
        _InLoading = False
    End Sub

    ''' <summary>
    ''' Typing a supplier name while no code is set opens the search grid for the registry whose box
    ''' is checked. Once a code has been chosen, typing no longer opens it. Group and sub-agent
    ''' tables are loaded on first use.
    ''' </summary>
    Private Sub TxtFornitore_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFornitore.TextChanged
        If _InLoading = True Then Exit Sub
        If TxtCodFornitore.Text.Trim.Length = 0 Then
            Try
                If ck_Ana_GruppoEditoriale.Checked = True Then
                    If DATI.GruppiEditoriali._DtGruppiEditoriali Is Nothing Then CaricamentoDati.GruppiEditoriali.CaricaDati()
                    CaricaRicerca(DATI.GruppiEditoriali._DtGruppiEditoriali, COSTANTI.Interfacce.TipoTabelle.Gestione.GruppoEditoriale)
                ElseIf Ck_Ana_Editori.Checked Then
                    CaricaRicerca(DATI.Editori._DtElencoEditoriAgenzieProvince, COSTANTI.Interfacce.TipoTabelle.Gestione.Editori)
                ElseIf ck_Ana_SubAgente.Checked Then
                    If DATI.AgenzieSubAgenti._DtSubAgenti Is Nothing Then CaricamentoDati.SubAgenti.CaricaTuttiiSubAgenti(False)
                    CaricaRicerca(DATI.AgenzieSubAgenti._DtSubAgenti, COSTANTI.Interfacce.TipoTabelle.Gestione.SubAgenti)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TxtFornitore_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtFornitore.KeyDown
        ' Late-bound property access on sender; read-only fields ignore every key.
        If sender.readonly = True Then Exit Sub

        Select Case e.KeyCode
            Case Keys.Menu

            Case Keys.Tab
                ' The name is upper-cased before matching, so the control's name casing does not
                ' matter.
                Dim sName As String = sender.name.ToString.Trim.ToUpper
                Select Case sName
                    Case "TXTFORNITORE"
                        comboTipoDoc.Focus()
                End Select

            Case Keys.Enter, Keys.F12
                Dim sName As String = sender.name.ToString.Trim.ToUpper
                Select Case sName
                    Case "TXTFORNITORE"
                        ' Enter or F12 opens the same registry search as typing, but only while no
                        ' supplier code is set.
                        If TxtCodFornitore.Text.Trim.Length = 0 Then
                            Try
                                If ck_Ana_GruppoEditoriale.Checked = True Then
                                    If DATI.GruppiEditoriali._DtGruppiEditoriali Is Nothing Then CaricamentoDati.GruppiEditoriali.CaricaDati()
                                    CaricaRicerca(DATI.GruppiEditoriali._DtGruppiEditoriali, COSTANTI.Interfacce.TipoTabelle.Gestione.GruppoEditoriale)
                                ElseIf Ck_Ana_Editori.Checked Then
                                    CaricaRicerca(DATI.Editori._DtElencoEditoriAgenzieProvince, COSTANTI.Interfacce.TipoTabelle.Gestione.Editori)
                                ElseIf ck_Ana_SubAgente.Checked Then
                                    CaricaRicerca(DATI.AgenzieSubAgenti._DtSubAgenti, COSTANTI.Interfacce.TipoTabelle.Gestione.SubAgenti)
                                End If
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If

                End Select

            ' Navigation and modifier keys are listed so they fall into a case with no action.
            Case Keys.Shift, Keys.Alt, Keys.Control, Keys.F1, Keys.F11, _
                Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, _
                    Keys.F9, Keys.F10, Keys.Back, Keys.Space


        End Select

    End Sub

    Private Sub txtIsbn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIsbn.KeyDown
        Select Case e.KeyCode
            ' These keys are swallowed with no action, so they never trigger a search or an
            ' insert.
            Case Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11, _
            Keys.Left, Keys.Space, Keys.Back, Keys.Down, Keys.Up, _
            Keys.Right, Keys.PageDown, Keys.Shift, Keys.Menu, _
            Keys.Alt, Keys.PageUp, Keys.Next, Keys.Prior, Keys.Control

            Case Keys.Tab
                Txt_Libro.Focus()
            Case Keys.F12
                ' F12 opens the book search grid instead of inserting.
                CaricaRicerca(DATI.Libri._DtElencoLibri, COSTANTI.Interfacce.TipoTabelle.Gestione.Libri)

            Case Keys.Enter
                ' On a successful insert, the barcode, category and title are cleared under the
                ' guard, the quantity goes back to 1, and focus moves to quantity, ready for the
                ' next item.
                If InserisciRiga() = True Then
                    _InLoading = True
                    txtIsbn.Text = ""
                    TXTCODCATEGORIA.Text = ""
                    Txt_Libro.Text = ""
                    iQtaInt.Value = 1
                    _InLoading = False
                    iQtaInt.Focus()
                End If

        End Select
    End Sub

    Private Sub comboTipoDoc_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTipoDoc.Validated
        If _InLoading = True Then Exit Sub
        ' Rebuilds the reason text whenever the document type, number or date is validated, unless
        ' the form is loading values itself.
        ScriviCausale()

    End Sub

    Private Sub comboTipoDoc_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comboTipoDoc.SelectedValueChanged
        ' Passes False here, while the save path passes True only after the rows are written.
        ControllaNumerazioneDoc(False)
    End Sub

    Private Sub txtNumerazione_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumerazione.Validated
        If _InLoading = True Then Exit Sub
        ScriviCausale()

    End Sub

    Private Sub DDataDoc_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DDataDoc.Validated
        If _InLoading = True Then Exit Sub
        ScriviCausale()

    End Sub

    ''' <summary>
    ''' Handles the shared search grid: Cancel hides it and returns focus, and Enter copies the
    ''' chosen row into the supplier fields. GetInterfaccia tells which registry the grid is
    ''' showing, which decides the column names to read.
    ''' </summary>
    Private Sub URicerca_RequestCommand(sender As Object, sCommand As Interfacce.GrigliaTemplate.Eventi, e As EventArgs) Handles URicerca.RequestCommand


        Select Case sCommand
            Case Interfacce.GrigliaTemplate.Eventi.CancelAction
                URicerca.Visible = False
                Select Case URicerca.GetInterfaccia

                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.Editori
                        TxtFornitore.Focus()
                        ' The clear button is enabled only when there is supplier text to clear.
                        If TxtFornitore.Text.Trim.Length > 0 Then
                            TxtFornitore.ButtonCustom.Enabled = True
                        Else
                            TxtFornitore.ButtonCustom.Enabled = False
                        End If

                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.GruppoEditoriale
                        TxtFornitore.Focus()
                        If TxtFornitore.Text.Trim.Length > 0 Then
                            TxtFornitore.ButtonCustom.Enabled = True
                        Else
                            TxtFornitore.ButtonCustom.Enabled = False
                        End If

                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.SubAgenti
                        TxtFornitore.Focus()
                        If TxtFornitore.Text.Trim.Length > 0 Then
                            TxtFornitore.ButtonCustom.Enabled = True
                        Else
                            TxtFornitore.ButtonCustom.Enabled = False
                        End If

                End Select

            Case Interfacce.GrigliaTemplate.Eventi.Enter
                Select Case URicerca.GetInterfaccia
                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.Editori
                        ' The guard stops the two assignments from re-triggering
                        ' TxtFornitore_TextChanged, which would reopen the search.
                        _InLoading = True
                        TxtFornitore.Text = URicerca.GetRigaSelezionata.Cells("EDITORE").Value.ToString
                        TxtCodFornitore.Text = URicerca.GetRigaSelezionata.Cells("CODED").Value.ToString
                        TxtFornitore.ButtonCustom.Enabled = True
                        URicerca.Visible = False
                        _InLoading = False
                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.GruppoEditoriale
                        _InLoading = True
                        TxtFornitore.Text = URicerca.GetRigaSelezionata.Cells("RAGGEDIT").Value.ToString
                        TxtCodFornitore.Text = URicerca.GetRigaSelezionata.Cells("CODRED").Value.ToString
                        TxtFornitore.ButtonCustom.Enabled = True
                        URicerca.Visible = False
                        _InLoading = False

                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.SubAgenti
                        _InLoading = True
                        ' For sub-agents the code is the row id, and it is also the key of the
                        ' sub-agent's own warehouse, stored in CodiceEsterno.
                        TxtCodFornitore.Text = URicerca.GetRigaSelezionata.Cells("id").Value.ToString
                        TxtFornitore.Text = URicerca.GetRigaSelezionata.Cells("denominazione").Value.ToString
                        ' A separate DataView is used, so this filter does not touch other views
                        ' over the warehouse table.
                        Dim vDw As DataView = New DataView(DATI.Anagrafica_Magazzino._DtElencoMagazzini)
                        vDw.RowFilter = "CodiceEsterno='" & TxtCodFornitore.Text & "'"
                        ' No warehouse exists yet for this sub-agent, so one is created with
                        ' FKTIPO 1 and TIPO "SUB AGENTE". The warehouse data and the load combo
                        ' are then reloaded so the new entry can be selected.
                        If vDw.Count = 0 Then
                            'inseriamo sucursal
                            'CREO UN NUOVO RECORD MAGAZZINO
                            Dim myDBMag As New CALRIRIA.DATABASE.Mapping.DATI.MAG.MAG_ANAGRAFICA_MAGAZZINI
                            myDBMag.Descrizione = TxtFornitore.Text
                            myDBMag.FKTIPO = 1
                            myDBMag.TIPO = "SUB AGENTE"
                            myDBMag.CodiceEsterno = TxtCodFornitore.Text
                            _GenericError = ""
                            myDBMag._inserisci(myDBMag, _GenericError)
                            If _GenericError.Trim.Length > 0 Then
                                MessageBox.Show(_GenericError)
                                ' The guard is lowered before the early exit; otherwise the form's
                                ' handlers would stay silenced.
                                _InLoading = False
                                Exit Sub
                            End If
                            CARICAMENTODATI.MAG.ANAGRAFICA_MAGAZZINI.CaricaDati(_GenericError)
                            'Carico CobomagazzinoCarico
                            CaricaComboMagazzinoCarico()
                            ' The view is rebuilt after the reload, so it reads the warehouse
                            ' table as it stands after CaricaDati, including the new record.
                            vDw = New DataView(DATI.Anagrafica_Magazzino._DtElencoMagazzini)
                            vDw.RowFilter = "CodiceEsterno='" & TxtCodFornitore.Text & "'"
                            ' Selects the sub-agent's warehouse as the load warehouse; vDw(0)
                            ' needs the insert and reload above to have produced the matching row.
                            ComboMagazzinoCarico.SelectedValue = vDw(0)("id")
                        Else
                            ComboMagazzinoCarico.SelectedValue = vDw(0)("id")
                        End If
                        TxtFornitore.ButtonCustom.Enabled = True
                        URicerca.Visible = False
                        _InLoading = False


                End Select


        End Select


    End Sub

    Private Sub iGridBanco_AfterCommitEdit(ByVal sender As Object, ByVal e As EvteRio.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles iGridBanco.AfterCommitEdit
        If _InLoading = True Then Exit Sub


        ' Only the quantity and unit-price columns trigger a row recalculation; the key is
        ' upper-cased, so column-key casing does not matter.
        Dim SColumn As String = sender.CurCell.ColKey.ToString.Trim.ToUpper
        Dim iCol As Integer = sender.CurCell.ColIndex
        Dim iRow As Integer = sender.CurCell.RowIndex
        Select Case SColumn
            Case "QTA"
                RicalcolaRiga(iCol, iRow)
            Case "PREZZOUNITARIO"
                RicalcolaRiga(iCol, iRow)
        End Select

    End Sub

    Private Sub iGridBanco_BeforeCommitEdit(ByVal sender As Object, ByVal e As EvteRio.Windows.iGridLib.iGBeforeCommitEditEventArgs) Handles iGridBanco.BeforeCommitEdit

    End Sub

    ''' <summary>
    ''' Wired to the group and sub-agent boxes only. It sets the subject table code used by
    ''' InserisciRiga and turns the unload-warehouse controls on or off. The group box takes
    ''' precedence. Otherwise the editor and sub-agent checks run one after the other, so if both
    ''' are checked, the sub-agent settings win.
    ''' </summary>
    Private Sub ck_Ana_Fornitori_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ck_Ana_SubAgente.CheckedChanged, ck_Ana_GruppoEditoriale.CheckedChanged
        If _InLoading = True Then Exit Sub

        If ck_Ana_GruppoEditoriale.Checked = True Then
            Check_Doc_Man.Enabled = False
            Label_magazzinoSCarico.Enabled = False
            Label_magazzinoSCarico.ForeColor = Color.Silver
            ComboMagazzinoScarico.Enabled = False
            comboTipoDoc.SelectedIndex = 0

            ck_Ana_GruppoEditoriale.TextColor = Color.DarkGreen
            Ck_Ana_Editori.TextColor = Color.Red
            ck_Ana_SubAgente.TextColor = Color.Red
            _TipoTabellaSoggetto = ck_Ana_GruppoEditoriale.Tag.ToString
        Else
            If Ck_Ana_Editori.Checked = True Then
                Check_Doc_Man.Enabled = False
                Label_magazzinoSCarico.Enabled = False
                Label_magazzinoSCarico.ForeColor = Color.Silver
                ComboMagazzinoScarico.Enabled = False
                comboTipoDoc.SelectedIndex = 0

                ck_Ana_GruppoEditoriale.TextColor = Color.Red
                Ck_Ana_Editori.TextColor = Color.DarkGreen
                ck_Ana_SubAgente.TextColor = Color.Red
                _TipoTabellaSoggetto = Ck_Ana_Editori.Tag.ToString


            End If
            ' The sub-agent mode enables the unload warehouse and manual numbering and forces
            ' document type "DDTPS", because CmdSalva then also writes unload rows.
            If ck_Ana_SubAgente.Checked = True Then
                Check_Doc_Man.Enabled = True
                Label_magazzinoSCarico.Enabled = True
                Label_magazzinoSCarico.ForeColor = Color.Red
                ComboMagazzinoScarico.Enabled = True
                comboTipoDoc.SelectedValue = "DDTPS"

                ck_Ana_GruppoEditoriale.TextColor = Color.Red
                Ck_Ana_Editori.TextColor = Color.Red
                ck_Ana_SubAgente.TextColor = Color.DarkGreen
                _TipoTabellaSoggetto = ck_Ana_SubAgente.Tag.ToString
            End If
        End If


    End Sub

    Private Sub Check_Doc_Man_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check_Doc_Man.CheckedChanged
        ' Manual numbering lets the user type the document number; when it is off, the number
        ' field is locked and the save advances the counter instead.
        If Check_Doc_Man.Checked = True Then
            Check_Doc_Man.TextColor = Color.DarkGreen
            txtNumerazione.Enabled = True
        Else
            Check_Doc_Man.TextColor = Color.Red
            txtNumerazione.Enabled = False
        End If
    End Sub

    Private Sub cmdCancellaRiga_Click(sender As Object, e As EventArgs) Handles cmdCancellaRiga.Click

    End Sub

    Private Sub CmdEsci_Click(sender As Object, e As EventArgs) Handles CmdEsci.Click
        ' _Esito tells the caller whether the form closed after a successful save.
        _Esito = False
        Me.Close()
    End Sub

    Private Sub CmdSalva_Click(sender As Object, e As EventArgs) Handles CmdSalva.Click

        LabelXWait.Visible = True
        ProgressBar_Caricamento.Visible = True
        ' DoEvents lets the wait label and progress bar paint before the blocking database calls.
        Application.DoEvents()
        _GenericError = ""


        Select Case _TipoOperazione
            Case StatoDelForm.Modalita.TipoOperazione.Inserimento
                'INSERT CARICO
                Dim imax As Integer = _cMovimenti.GetMaxIdTestata(_GenericError)
                imax = imax + 1
                For X As Integer = 0 To _DtMovimentoCARICO.Rows.Count - 1
                    _DtMovimentoCARICO.Rows(X)("idTestata") = imax
                Next
                _cMovimenti._InsertMassivo(_DtMovimentoCARICO, _GenericError)
                ' On a load-insert error the method stops before any unload rows are written, and
                ' the form stays open.
                If _GenericError.Trim.Length > 0 Then
                    MessageBox.Show(_GenericError)
                    LabelXWait.Visible = False
                    ProgressBar_Caricamento.Visible = False
                    Application.DoEvents()

                    Exit Sub
                End If
                'Ora controllo se è presente il ck subagente
                'se presente anche scarico
                If ck_Ana_SubAgente.Checked = True Then
                    ' Clearing first means a second save attempt does not duplicate unload rows
                    ' built earlier.
                    _DtMovimentoSCARICO.Clear()
                    InserisciRighe_SCARICO()
                    'Scarico
                    For X As Integer = 0 To _DtMovimentoSCARICO.Rows.Count - 1
                        ' The unload rows take the same header id as the load rows, which ties
                        ' both sides to one document.
                        _DtMovimentoSCARICO.Rows(X)("idTestata") = imax
                    Next
                    _cMovimenti._InsertMassivo(_DtMovimentoSCARICO, _GenericError)
                    If _GenericError.Trim.Length > 0 Then
                        MessageBox.Show(_GenericError)
                        LabelXWait.Visible = False
                        ProgressBar_Caricamento.Visible = False
                        Application.DoEvents()

                        Exit Sub
                    End If
                End If
                ' The group counter is advanced once the document is saved, after its rows took the number.
                If Not Check_Doc_Man.Checked Then
                    ControllaNumerazioneDoc(True)
                End If
            Case StatoDelForm.Modalita.TipoOperazione.Aggiornamento

        End Select


        MessageBox.Show("OPERAZIONE TERMIANTA CON SUCCESSO", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
        LabelXWait.Visible = False
        ProgressBar_Caricamento.Visible = False
        Application.DoEvents()

        ' Success is flagged only after every insert has reported no error.
        _Esito = True
        Me.Close()
    End Sub
End Class
