' Event handlers and printing for the registration form. Choosing an agency in SLE_Agenzia loads
' its members, its rows through CaricaDatiAgenziaSelezionata and its license records, then sets
' which buttons are enabled. The add and delete handlers edit the shared DtDAtiAgenziaCaricata
' table and refill dgvEditori from it. Both save buttons run controlloSalvataggio and then
' EffettuaSalvataggioGlobale; the print variant then calls LanciaStampa, which writes the form
' values onto every row of that same table and opens the print preview. The shared _inLoading flag
' stops change handlers from reacting while code is setting control values.
Option Compare Text
Imports CALRIRIA
Imports CALRIRIA.STRUTTURE


Partial Public Class Frm_registrazione


    Inherits DevComponents.DotNetBar.OfficeForm
    

    ''' <summary>
    ''' Builds the print data by adding header columns to DtDAtiAgenziaCaricata and copying the same
    ''' form values into each existing row. The added column names must not already exist in the
    ''' table, because DataColumnCollection.Add rejects duplicate names. With no rows the loop does
    ''' nothing and the preview gets an empty view.
    ''' </summary>
    Private Sub LanciaStampa()
        ' The wait form is shown only if it is not already visible, so a caller that opened it
        ' first does not get a second one. It is closed before ShowDialog so it does not cover the
        ' preview.
        If Not Me.WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If

        DtDAtiAgenziaCaricata.Columns.Add("Titolo", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("Note", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("Agenzia", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("sezione", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("indirizzo", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("cap", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("provincia", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("comune", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("Tel1", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("Tel2", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("fax", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("PartitaIva", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("sito", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("email", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("CodiceComunicato", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("Computer", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("emailPEC", Type.GetType("System.String"))
        DtDAtiAgenziaCaricata.Columns.Add("CodiceSDI", Type.GetType("System.String"))


        DwAgenziaAlnerel = DtAgenzieAlnerel.AsDataView
        ' Clearing the filter first means the new filter is applied to the whole agency table, not
        ' on top of an older one.
        DwAgenziaAlnerel.RowFilter = ""
        ' The filter is built by concatenating the code text, so the text must be numeric. For
        ' example, a code of 1590 gives "idAgenziaAlnerel=1590". At least one row must match,
        ' because the loop reads row 0 of this view for every data row.
        DwAgenziaAlnerel.RowFilter = "idAgenziaAlnerel=" & Me.txtCodAgenzia.Text


        For I As Integer = 0 To DtDAtiAgenziaCaricata.Rows.Count - 1
            ' The title carries the global social year and a line break, so the report header
            ' prints on two lines.
            DtDAtiAgenziaCaricata.Rows(I).Item("Titolo") = "ANNO SOCIALE ALNEREL  " & XmlConfig.ConnectionString.AnnoSocialeGlobale.ToString & vbCrLf & "SCHEDA DI REGISTRAZIONE GALTADEX SOCIO PER SOCIO/UTENTE "
            DtDAtiAgenziaCaricata.Rows(I).Item("Note") = Me.TXTNOTE.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("Agenzia") = Me.SLE_Agenzia.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("sezione") = DwAgenziaAlnerel(0).Item("Sezione").ToString
            DtDAtiAgenziaCaricata.Rows(I).Item("indirizzo") = Me.TxtIndirizzo.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("cap") = Me.TxtCap.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("provincia") = Me.txtProv.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("comune") = Me.TxtComune.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("Tel1") = Me.txtTel1.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("Tel2") = Me.txtTel2.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("Fax") = Me.TxtFax.Text
            ' The VAT number from the previous year's company data is used when it is not blank
            ' after Trim. A value of "  " trims to length 0 and falls through to the current
            ' company data.
            If DatiAziendaliAnnoPrecendente.Part_iva.Trim.Length > 0 Then
                DtDAtiAgenziaCaricata.Rows(I).Item("PartitaIva") = DatiAziendaliAnnoPrecendente.Part_iva
            Else
                DtDAtiAgenziaCaricata.Rows(I).Item("PartitaIva") = InfoAzienda._DatiAziendali.Part_iva
            End If

            DtDAtiAgenziaCaricata.Rows(I).Item("sito") = Me.TxtSito.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("email") = Me.txtEmail.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("CodiceComunicato") = Me._CodiceComunicato
            DtDAtiAgenziaCaricata.Rows(I).Item("Computer") = Me.Label_hostname.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("emailPEC") = Me.TxtEmailPec.Text
            DtDAtiAgenziaCaricata.Rows(I).Item("CodiceSDI") = Me.TxtSDI.Text
        Next

        ' The preview receives the report name "Stampa_SchedaRegistrazione" and a DataView over
        ' the filled table.
        Dim dstampa As New FrmAntePrimaStampe("Stampa_SchedaRegistrazione", False, "", DtDAtiAgenziaCaricata.AsDataView, Nothing, False, False, "", "")
        If Me.WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        ' ShowDialog blocks until the preview closes, and only then is the preview disposed.
        dstampa.ShowDialog(Me)
        dstampa.Dispose()
    End Sub


    ''' <summary>
    ''' Re-runs CaricaDatiAgenziaSelezionata and enables the delete buttons when the grid has rows.
    ''' When the grid is empty it leaves their state unchanged.
    ''' </summary>
    Private Sub CmdReload_Click(sender As Object, e As EventArgs) Handles CmdReload.Click
        CaricaDatiAgenziaSelezionata()
        If dgvEditori.Rows.Count > 0 Then
            Me.cmdDelRiga.Enabled = True
            Me.CmdDelTuttaTabella.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Handles the add-row button. It opens Frm_Add_ProvinceMandato for the current agency; CInt
    ''' throws if the code text is not numeric. Nothing is added unless that dialog reports _Esito =
    ''' True.
    ''' </summary>
    Private Sub CmdSalva_Click(sender As Object, e As EventArgs) Handles cmdAddRiga.Click
        Dim dssoci As New Frm_Add_ProvinceMandato(CInt(Me.txtCodAgenzia.Text))
        dssoci.ShowDialog()
        If dssoci._Esito = False Then Exit Sub

        ' Works on a copy of the dialog's table. Only the eight listed columns are copied into
        ' each new row, and any other column keeps its default value.
        Dim T As DataTable = dssoci.DtDAtiAgenziaCaricataNEWS.Copy
        For I As Integer = 0 To T.Rows.Count - 1
            Dim NewRow As DataRow = DtDAtiAgenziaCaricata.NewRow

            NewRow.Item("IDAGENZIA") = T.Rows(I).Item("IDAGENZIA")
            NewRow.Item("IDPROVINCIA") = T.Rows(I).Item("IDPROVINCIA")

            NewRow.Item("SCUOLESU") = T.Rows(I).Item("SCUOLESU")
            NewRow.Item("SCUOLEMM") = T.Rows(I).Item("SCUOLEMM")
            NewRow.Item("SCUOLEEE") = T.Rows(I).Item("SCUOLEEE")
            NewRow.Item("CodEd") = T.Rows(I).Item("CodEd")
            NewRow.Item("Editore") = T.Rows(I).Item("Editore")
            NewRow.Item("NomeProvincia") = T.Rows(I).Item("NomeProvincia")
            DtDAtiAgenziaCaricata.Rows.Add(NewRow)
        Next
        ' Refills the grid from the whole table and shows the new row count, for example "DATI
        ' AGENZIA (5 RECORD)".
        Me.dgvEditori.FillWithData(DtDAtiAgenziaCaricata, True)
        Me.Label_DatiAgenzia.Text = "DATI AGENZIA (" & dgvEditori.Rows.Count & " RECORD)"

        Me.CmdReload.Enabled = True
    End Sub

    ''' <summary>
    ''' The selected DataRows are collected first and removed afterwards. Removing by index inside
    ''' the first loop would shift the indices of the rows still to be read. The code relies on each
    ''' grid row index matching the table row index.
    ''' </summary>
    Private Sub cmdDelRiga_Click(sender As Object, e As EventArgs) Handles cmdDelRiga.Click
        If Me.dgvEditori.SelectedRows.Count = 0 Then Exit Sub

        Dim RigheDaEliminare As New List(Of DataRow)
        For I As Integer = 0 To Me.dgvEditori.SelectedRows.Count - 1
            Dim R As Integer = Me.dgvEditori.SelectedRows(I).Index
            RigheDaEliminare.Add(DtDAtiAgenziaCaricata.Rows(R))
        Next
        For Each Riga As DataRow In RigheDaEliminare
            DtDAtiAgenziaCaricata.Rows.Remove(Riga)
        Next

        Me.dgvEditori.FillWithData(DtDAtiAgenziaCaricata, True)
        If Me.dgvEditori.Rows.Count = 0 Then
            Me.cmdDelRiga.Enabled = False
            Me.CmdDelTuttaTabella.Enabled = False
        End If
        Me.Label_DatiAgenzia.Text = "DATI AGENZIA (" & dgvEditori.Rows.Count & " RECORD)"
        Me.CmdReload.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears both the table and the grid directly, without a refill. Afterwards only add and
    ''' reload stay usable, and the count label reads zero.
    ''' </summary>
    Private Sub CmdDelTuttaTabella_Click(sender As Object, e As EventArgs) Handles CmdDelTuttaTabella.Click
        DtDAtiAgenziaCaricata.Rows.Clear()
        dgvEditori.Rows.Clear()

        Me.cmdDelRiga.Enabled = False
        Me.CmdDelTuttaTabella.Enabled = False
        Me.cmdAddRiga.Enabled = True
        Me.CmdReload.Enabled = True
        Me.Label_DatiAgenzia.Text = "DATI AGENZIA (0 RECORD)"
    End Sub

    ''' <summary>
    ''' Ends every process whose upper-cased name starts with "SUPREMO" and waits for each one to
    ''' exit. Failures such as access denied or a process that has already exited are ignored. It
    ''' then opens the assistance file through MyFile.ApriFile, and any error from that is also
    ''' ignored.
    ''' </summary>
    Private Sub CmdAssistenza_Click(sender As Object, e As EventArgs) Handles CmdAssistenza.Click
        '-------------------------------------------------------------------
        ' apro file assistenza remota
        '-------------------------------------------------------------------
        Dim AllProcessArray() As Process
        Dim hd As Process
        AllProcessArray = Process.GetProcesses()
        For Each hd In AllProcessArray
            If hd.ProcessName.ToUpper.StartsWith("SUPREMO") Then
                Try
                    hd.Kill()
                    hd.WaitForExit()
                Catch ex As Exception

                End Try
            End If
        Next
        Dim TestXmlConfig As New ReadWriteUtility.MyFile
        Try
            TestXmlConfig.ApriFile(ModuloFile.Assistenza_SE)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Close and then Dispose; the form is not reused after this.
    ''' </summary>
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Saves without printing; EffettuaSalvataggioGlobale receives False. If validation fails or
    ''' the save returns False, the form stays open with its data.
    ''' </summary>
    Private Sub CmdSalvaEdEsci_Click(sender As Object, e As EventArgs) Handles CmdSalvaEdEsci.Click
        If controlloSalvataggio() = False Then Exit Sub

        If EffettuaSalvataggioGlobale(False) = True Then
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Saves with the True flag and then prints. Because LanciaStampa shows its preview modally,
    ''' the form closes only after the preview is dismissed.
    ''' </summary>
    Private Sub CmdSalvaEstampa_Click(sender As Object, e As EventArgs) Handles CmdSalvaEstampa.Click
        If controlloSalvataggio() = False Then Exit Sub
        If EffettuaSalvataggioGlobale(True) = True Then
            LanciaStampa()
            Me.Close()
            Me.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for controls attached to it with AddHandler. For
    ''' TXTAGENZIA with an empty agency code it opens the licensee search and ignores any error from
    ''' it.
    ''' </summary>
    Private Sub TxtAgenzia_TextChanged(sender As Object, e As EventArgs)
        If _inLoading = True Then Exit Sub
        Dim s As String = sender.name.ToString.Trim.ToUpper
        Select Case s
            Case "TXTAGENZIA"
                If Me.txtCodAgenzia.Text.Trim.Length = 0 Then
                    Try
                        Me.ApriRicercaSoggetti(COSTANTI.Interfacce.TipoTabelle.Gestione.AZIENDELICENZATARIE)
                    Catch ex As Exception
                    End Try
                    Exit Sub
                Else
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Read-only senders are ignored. Enter or F12 on TXTAGENZIA with an empty code opens the
    ''' licensee search; every other key listed here falls through with no action.
    ''' </summary>
    Private Sub TxtAgenzia_KeyDown(sender As Object, e As KeyEventArgs)
        If sender.readonly = True Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Tab
                Dim s As String = sender.name.ToString.Trim.ToUpper
                Select Case s
                    Case "TXTAGENZIA"
                End Select
            Case Keys.Enter, Keys.F12
                Dim s As String = sender.name.ToString.Trim.ToUpper
                Select Case s
                    Case "TXTAGENZIA"
                        If Me.txtCodAgenzia.Text.Trim.Length = 0 Then
                            Try
                                Me.ApriRicercaSoggetti(COSTANTI.Interfacce.TipoTabelle.Gestione.AZIENDELICENZATARIE)
                            Catch ex As Exception
                            End Try
                            Exit Sub
                        Else
                        End If
                End Select
            Case Keys.Back, Keys.Space, Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5
            Case Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11
            Case Keys.Shift, Keys.Control, Keys.Alt, Keys.Menu

        End Select
    End Sub

    ''' <summary>
    ''' The custom button opens the search on the members of the licensed companies.
    ''' </summary>
    Private Sub TxtNumSoci_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtNumSoci.ButtonCustomClick
        ''carica soci
        Me.ApriRicercaSoggetti(COSTANTI.Interfacce.TipoTabelle.Gestione.AZIENDELICENZATARIE_SOCI)
    End Sub

    ''' <summary>
    ''' This and the handlers below each empty their own field when its custom button is clicked.
    ''' </summary>
    Private Sub TXTNOTE_ButtonCustomClick(sender As Object, e As EventArgs) Handles TXTNOTE.ButtonCustomClick
        Me.TXTNOTE.Text = ""
    End Sub

    Private Sub TxtIndirizzo_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtIndirizzo.ButtonCustomClick
        Me.TxtIndirizzo.Text = ""
    End Sub

    Private Sub TxtCap_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtCap.ButtonCustomClick
        Me.TxtCap.Text = ""
    End Sub

    Private Sub txtProv_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtProv.ButtonCustomClick
        Me.txtProv.Text = ""
    End Sub

    Private Sub txtTel1_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtTel1.ButtonCustomClick
        Me.txtTel1.Text = ""
    End Sub

    Private Sub txtTel2_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtTel2.ButtonCustomClick
        Me.txtTel2.Text = ""
    End Sub

    Private Sub TxtFax_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtFax.ButtonCustomClick
        Me.TxtFax.Text = ""
    End Sub
    Private Sub txtEmail_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtEmail.ButtonCustomClick
        Me.txtEmail.Text = ""
    End Sub

    Private Sub TxtSito_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtSito.ButtonCustomClick
        Me.TxtSito.Text = ""
    End Sub

    ''' <summary>
    ''' On CambiaAtto the search panel is hidden so the form is visible again.
    ''' </summary>
    Private Sub URicerche_AGENZIA_RequestCommand(sender As Object, sCommand As COSTANTI.Interfacce.GrigliaTemplate.Eventi, e As EventArgs) Handles URicerche_AGENZIA.RequestCommand
        Select Case sCommand
            Case COSTANTI.Interfacce.GrigliaTemplate.Eventi.CambiaAtto
                Me.URicerche_AGENZIA.Visible = False
                Select Case Me.URicerche_AGENZIA.GetInterfaccia
                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.AZIENDELICENZATARIE
                End Select
            Case COSTANTI.Interfacce.GrigliaTemplate.Eventi.DoppioClick
        End Select
    End Sub

    ''' <summary>
    ''' Skipped while _inLoading is set. For the three school columns, the table cell is inverted
    ''' with Not rather than copied from the grid, so each committed edit flips the stored Boolean
    ''' once; for example, True becomes False. The grid's row index is used as the table row index.
    ''' </summary>
    Private Sub dgvEditori_AfterCommitEdit(sender As Object, e As EvteRio.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles dgvEditori.AfterCommitEdit

        If _inLoading = True Then Exit Sub
        Dim sColonna As String = sender.CurCell.ColKey.ToString.Trim.ToUpper
        Dim R As String = sender.CurCell.RowIndex.ToString
        Select Case sColonna
            Case "SCUOLEEE", "SCUOLEMM", "SCUOLESU"
                DtDAtiAgenziaCaricata.Rows(CInt(R))(sColonna) = Not DtDAtiAgenziaCaricata.Rows(CInt(R))(sColonna)
                CmdReload.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' The caption and colour follow the check state: unchecked shows "X Scuola" in red, checked
    ''' shows "X Marchio" in navy.
    ''' </summary>
    Private Sub CK_GestioneAgenti_CheckedChanged(sender As Object, e As EventArgs) Handles CK_GestioneAgenti.CheckedChanged
        If Me.CK_GestioneAgenti.Checked = False Then
            Me.CK_GestioneAgenti.Text = "X Scuola"
            Me.CK_GestioneAgenti.ForeColor = Color.Red

        Else
            Me.CK_GestioneAgenti.Text = "X Marchio"
            Me.CK_GestioneAgenti.ForeColor = Color.Navy
        End If

    End Sub

    ''' <summary>
    ''' Only buttons with a Tag are handled. The "DEL" button resets the agency to code 1590,
    ''' disables saving and adding, and empties the grid. _inLoading stays set throughout, so the
    ''' text changes do not trigger the load handlers.
    ''' </summary>
    Private Sub SLE_Agenzia_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_Agenzia.ButtonClick
        If e.Button.Tag Is Nothing Then Exit Sub
        Select Case e.Button.Tag.ToString.Trim.ToUpper
            Case "DEL"
                _inLoading = True
                Me.SLE_Agenzia.Text = ""
                Me.txtCodAgenzia.Text = "1590"
                Me.CmdSalvaEdEsci.Enabled = False
                Me.CmdSalvaEstampa.Enabled = False
                Me.cmdAddRiga.Enabled = False

                If Me.dgvEditori.Rows.Count > 0 Then

                    Me.dgvEditori.Rows.Clear()
                End If
                _inLoading = False
        End Select

    End Sub

    ''' <summary>
    ''' Main load path when the agency selection changes. The guard and flag keep the control
    ''' updates below from running this method again.
    ''' </summary>
    Private Sub SLE_Agenzia_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_Agenzia.EditValueChanged
        If _inLoading = True Then Exit Sub
        _inLoading = True
        ' With no selected row the code stays "1590"; otherwise the code is taken from the row's
        ' IdAgenziaAlnerel.
        Dim r As Object = Me.SLE_Agenzia.GetSelectedDataRow
        Dim sCodiceAgenzia As String = "1590"
        If r Is Nothing Then
            sCodiceAgenzia = "1590"
        Else
            sCodiceAgenzia = r("IdAgenziaAlnerel").ToString.Trim
        End If
        Me.txtCodAgenzia.Text = sCodiceAgenzia
        ' Loads the agency's members for the global social year. CInt requires the code to be
        ' numeric.
        DtsociAlnerel = cSociAgenzia._getSociByAgenzia(CInt(sCodiceAgenzia), XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        Me.TxtNumSoci.Text = DtsociAlnerel.Rows.Count

        ' Hides the members button when the count is zero. Because of Option Compare Text, this
        ' string comparison ignores case.
        If Me.TxtNumSoci.Text.Trim = "0" Then
            Me.TxtNumSoci.ButtonCustom.Visible = False
        Else
            Me.TxtNumSoci.ButtonCustom.Visible = True
        End If

        CaricaDatiAgenziaSelezionata()
        If dgvEditori.Rows.Count > 0 Then
            Me.cmdDelRiga.Enabled = True
            Me.cmdAddRiga.Enabled = True
            Me.CmdDelTuttaTabella.Enabled = True
        Else
            Me.cmdDelRiga.Enabled = False
            Me.cmdAddRiga.Enabled = True
            Me.CmdDelTuttaTabella.Enabled = False
        End If

        ' The address fields are refreshed only while they are editable.
        If Me.TxtIndirizzo.Enabled Then
            AggiornaAnagraficaMaschera()
        End If

        ' While the code is 1590, saving and adding are disabled.
        If Me.txtCodAgenzia.Text = "1590" Then
            Me.CmdSalvaEdEsci.Enabled = False
            Me.CmdSalvaEstampa.Enabled = False
            Me.cmdAddRiga.Enabled = False
        Else
            Me.CmdSalvaEdEsci.Enabled = True
            Me.CmdSalvaEstampa.Enabled = True
            Me.cmdAddRiga.Enabled = True
        End If
        Dim cLc As New DATABASE.Mapping.OVH.ServiziEditoriali.LicenzeSblocchi
        ' Queries license records for the current calendar year, the company's social year and
        ' this agency. Any returned row sets _FlagMacchinaAggiutiva. This method only sets the
        ' flag to True and never clears it, so once set it stays True for later selections.
        Dim Dy As DataTable = cLc._GerRecord(Now.Year, InfoAzienda._DatiAziendali.AnnoSociale, Convert.ToInt32(Me.txtCodAgenzia.Text), InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        If Dy.Rows.Count > 0 Then
            _FlagMacchinaAggiutiva = True
        End If
        If _FlagMacchinaAggiutiva = True Then
            Bloccacontrolli()
        Else
            Me.CmdSalvaEdEsci.Enabled = True
            Me.CmdSalvaEstampa.Enabled = True
            Me.cmdAddRiga.Enabled = True
        End If
        _inLoading = False
    End Sub

    ''' <summary>
    ''' Keeps this box and Ck_Accesso_SEnzalogin mutually exclusive, with the active one in dark
    ''' green and the other in red. _inLoading stops the partner handler from reacting when this
    ''' code sets its box.
    ''' </summary>
    Private Sub ck_Accesso_CON_LOGIN_CheckedChanged(sender As Object, e As EventArgs) Handles ck_Accesso_CON_LOGIN.CheckedChanged
        If _inLoading = True Then Exit Sub
        _inLoading = True
        If Me.ck_Accesso_CON_LOGIN.Checked = True Then
            Me.ck_Accesso_CON_LOGIN.Checked = True
            Me.ck_Accesso_CON_LOGIN.ForeColor = Color.DarkGreen
            Me.Ck_Accesso_SEnzalogin.Checked = False
            Me.Ck_Accesso_SEnzalogin.ForeColor = Color.Red
        Else
            Me.ck_Accesso_CON_LOGIN.Checked = False
            Me.ck_Accesso_CON_LOGIN.ForeColor = Color.Red
            Me.Ck_Accesso_SEnzalogin.Checked = True
            Me.Ck_Accesso_SEnzalogin.ForeColor = Color.DarkGreen
        End If
        _inLoading = False
    End Sub

   

    ''' <summary>
    ''' Mirror of the handler above: checking this box unchecks ck_Accesso_CON_LOGIN, and unchecking
    ''' it checks that box again, so exactly one of the two is always checked.
    ''' </summary>
    Private Sub Ck_Accesso_SEnzalogin_CheckedChanged(sender As Object, e As EventArgs) Handles Ck_Accesso_SEnzalogin.CheckedChanged
        If _inLoading = True Then Exit Sub
        _inLoading = True
        If Me.Ck_Accesso_SEnzalogin.Checked = True Then
            Me.ck_Accesso_CON_LOGIN.Checked = False
            Me.ck_Accesso_CON_LOGIN.ForeColor = Color.Red
            Me.Ck_Accesso_SEnzalogin.Checked = True
            Me.Ck_Accesso_SEnzalogin.ForeColor = Color.DarkGreen
        Else
            Me.ck_Accesso_CON_LOGIN.Checked = True
            Me.ck_Accesso_CON_LOGIN.ForeColor = Color.DarkGreen
            Me.Ck_Accesso_SEnzalogin.Checked = False
            Me.Ck_Accesso_SEnzalogin.ForeColor = Color.Red
        End If
        _inLoading = False
    End Sub

  
End Class
