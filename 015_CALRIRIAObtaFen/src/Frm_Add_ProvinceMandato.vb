' Lets the user build, for one agency, a list of editor-to-province assignments, each with three
' school-type flags, and hands that list back to the caller. When the form is shown it fills the
' editor, province and region lookups. Each click of Aggiungi validates the inputs and appends one
' row, or one row per province of the chosen region, to DtDAtiAgenziaCaricataNEWS, then refreshes
' the grid. The value "-999" in TxtCodProv marks whole-region mode, and _inLoading stops the
' EditValueChanged handlers from reacting while the code itself resets the controls. After the
' form closes the caller reads _Esito and the table.
Option Compare Text
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.STRUTTURE
Imports System.Math
Public Class Frm_Add_ProvinceMandato
    ''' <summary>
    ''' Starts as True so the EditValueChanged handlers do nothing until the Shown handler has
    ''' finished binding the lookups.
    ''' </summary>
    Private _inLoading As Boolean = True
    Private DtEditoriRemoti As DataTable = Nothing
    Private cEditoriRemoti As New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.Editori
    Private cAgenziaProvincia As New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.AgenzieProvince
    Private _idAgenzia As Integer
    ''' <summary>
    ''' Set to True only by Cmdsalva and to False by cmdEsci; the caller reads it to decide whether
    ''' to use DtDAtiAgenziaCaricataNEWS.
    ''' </summary>
    Public _Esito As Boolean = False
    ''' <summary>
    ''' Gets its columns from GetSchema_Registrazione in the constructor; both ADDRiga functions add
    ''' rows to it, and the grid shows it.
    ''' </summary>
    Public DtDAtiAgenziaCaricataNEWS As DataTable
    Sub New(ByVal iidAgenzia As Integer)
        InitializeComponent()
        _idAgenzia = iidAgenzia
        DtDAtiAgenziaCaricataNEWS = cAgenziaProvincia.GetSchema_Registrazione
    End Sub

    Private Sub Frm_Add_ProvinceMandato_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The wait form may be closed before the no-network message and opened again for the local
    ''' lookups. When the server cannot be reached, the editor lookup is left unbound and the rest
    ''' of the form still loads.
    ''' </summary>
    Private Sub Frm_Add_ProvinceMandato_Shown(sender As System.Object, e As EventArgs) Handles MyBase.Shown
        Me.WindowState = FormWindowState.Maximized
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If

        If OVHServer.Raggiungibile() Then
            PopolaEditoriRemote()
        Else
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If
            MessageBox.Show("Rete Internet Assente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If
        PopolaProvince()
        PopolaRegioni()
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If
        TxtCodProv.Text = ""
        SLE_Editore.Focus()
        _inLoading = False
    End Sub
    Private Sub PopolaProvince()
        ' The shared province table is loaded only when it is missing or empty. It is checked
        ' again after loading, because the load itself may leave it empty.
        If InfoDataTable.DATI.Province._DtProvince Is Nothing OrElse InfoDataTable.DATI.Province._DtProvince.Rows.Count = 0 Then
            CALRIRIA.CARICAMENTODATI.Province.CaricaProvince()
        End If
        If InfoDataTable.DATI.Province._DtProvince Is Nothing OrElse InfoDataTable.DATI.Province._DtProvince.Rows.Count = 0 Then
            ' The wait form is closed first so that the error message is not hidden behind it.
            If WaitManager.IsSplashFormVisible Then
                WaitManager.CloseWaitForm()
            End If
            CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "Attenzione", "Archivio Province non popolato Correttamente", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.Errore)
        Else
            SLE_Province.Properties.PopupView.Columns.Clear()
            SLE_Province.Properties.ValueMember = "IDProvincia"
            SLE_Province.Properties.DisplayMember = "NomeProvincia"
            ' Because auto-population is off and the columns were cleared, the popup shows only
            ' the province name, while the editor's value is IDProvincia.
            SLE_Province.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
            SLE_Province.Properties.DataSource = InfoDataTable.DATI.Province._DtProvince
            Dim columnNome As DevExpress.XtraGrid.Columns.GridColumn = SLE_Province.Properties.PopupView.Columns.AddField("NomeProvincia")
            columnNome.Caption = "Provincia"
            columnNome.VisibleIndex = 1
            SLE_Province.Properties.PopupView.CalcColumnBestWidth(columnNome)
        End If

    End Sub
    Private Sub PopolaRegioni()
        ' Loads only when the cached table is Nothing; an empty table is bound as it is.
        If InfoDataTable.DATI.Regioni._DtRegioni Is Nothing Then
            CALRIRIA.CARICAMENTODATI.Regioni.CaricaRegioni()
        End If
        SLE_REGIONE.Properties.PopupView.Columns.Clear()
        SLE_REGIONE.Properties.ValueMember = "IDRegione"
        SLE_REGIONE.Properties.DisplayMember = "Regione"
        SLE_REGIONE.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        SLE_REGIONE.Properties.DataSource = InfoDataTable.DATI.Regioni._DtRegioni
        Dim columnNome As DevExpress.XtraGrid.Columns.GridColumn = SLE_REGIONE.Properties.PopupView.Columns.AddField("Regione")
        columnNome.Caption = "Regione"
        columnNome.VisibleIndex = 1
        SLE_REGIONE.Properties.PopupView.CalcColumnBestWidth(columnNome)

    End Sub
    Private Sub PopolaEditoriRemote()
        ' Asks the remote service for the editors of the current calendar year, passing the
        ' remote-test flag from InfoUtente.
        DtEditoriRemoti = cEditoriRemoti._GetEditori(Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        SLE_Editore.Properties.PopupView.Columns.Clear()
        SLE_Editore.Properties.ValueMember = "CODED"
        SLE_Editore.Properties.DisplayMember = "EDITORE"
        SLE_Editore.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        SLE_Editore.Properties.DataSource = DtEditoriRemoti
        Dim columnNome As DevExpress.XtraGrid.Columns.GridColumn = SLE_Editore.Properties.PopupView.Columns.AddField("EDITORE")
        columnNome.Caption = "Editore"
        columnNome.VisibleIndex = 1
        SLE_Editore.Properties.PopupView.CalcColumnBestWidth(columnNome)

    End Sub
    Private Sub AdattaForm()
        Dim iSize As New Size
        Dim iLocation As New Point
        iLocation.X = 0
        iLocation.Y = 10
        Me.Size = iSize
        Me.Location = iLocation
        ' Left is half of the screen width not used by the form. With a 1920-pixel screen and a
        ' 1200-pixel form it is 360. The division gives a Double that is rounded when it is
        ' stored.
        Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Collects every failed check as an HTML paragraph and shows them all in one dialog, so the
    ''' user sees every missing field at once.
    ''' </summary>
    Private Function VerificaAddRiga() As Boolean
        Dim iMessaggioErrore As String = ""
        Dim iEsito As Boolean = True
        ' An editor value that starts with "--" counts as no selection.
        If SLE_Editore.EditValue Is Nothing OrElse String.IsNullOrEmpty(SLE_Editore.EditValue.ToString) OrElse SLE_Editore.EditValue.ToString.StartsWith("--") Then
            iMessaggioErrore &= "<p>* Inserire Campo Editore</p>"
            iEsito = False
        End If
        If TxtCodProv.Text.Trim.Length = 0 Then
            iMessaggioErrore &= "<p>* Inserire Campo Provincia</p>"
            iEsito = False
        Else
            ' "-999" means whole-region mode, which is valid only when a region is chosen. Because
            ' of Option Compare Text this comparison ignores case.
            If TxtCodProv.Text.Trim = "-999" AndAlso String.IsNullOrEmpty(SLE_REGIONE.Text) Then
                If TxtCodProv.Text.Trim = "-999" Then
                    iMessaggioErrore &= "<p>* Inserire Campo Regione o Provincia </p>"
                Else
                    iMessaggioErrore &= "<p>* Inserire Campo Regione </p>"
                End If
                iEsito = False
            End If
        End If
        ' At least one of the three school-type checkboxes must be ticked.
        If CK_EE.Checked = False AndAlso CK_K1.Checked = False AndAlso CK_MM.Checked = False Then
            iMessaggioErrore &= "<p>* Selezionare almeno un tipo Scuola</p>"
            iEsito = False
        End If
        If Not iEsito Then
            Dim frmE As New FrmMessageBox("Attenzione", iMessaggioErrore, "INFORMATION_BOX")
            frmE.ShowDialog(Me)
        End If
        Return iEsito
    End Function

    ''' <summary>
    ''' Adds one row for the single province whose code is in TxtCodProv. The display name comes
    ''' from the province editor's text.
    ''' </summary>
    Private Function ADDRigaProvincia() As Boolean
        Dim nRow As DataRow = DtDAtiAgenziaCaricataNEWS.NewRow
        nRow("IDAGENZIA") = _idAgenzia
        nRow("IDPROVINCIA") = TxtCodProv.Text
        nRow("SCUOLESU") = CK_K1.Checked
        nRow("SCUOLEMM") = CK_MM.Checked
        nRow("SCUOLEEE") = CK_EE.Checked
        nRow("CodEd") = SLE_Editore.EditValue.ToString
        nRow("Editore") = SLE_Editore.Text
        nRow("NomeProvincia") = SLE_Province.Text
        DtDAtiAgenziaCaricataNEWS.Rows.Add(nRow)
        Return True

    End Function
    ''' <summary>
    ''' Adds one row for each province of the chosen region, all with the same editor and flags. A
    ''' region with 5 provinces adds 5 rows.
    ''' </summary>
    Private Function ADDRigaRegione() As Boolean
        If InfoDataTable.DATI.Province._DtProvince Is Nothing OrElse InfoDataTable.DATI.Province._DtProvince.Rows.Count = 0 Then
            CALRIRIA.CARICAMENTODATI.Province.CaricaProvince()
        End If
        ' Returns False without adding anything when no region is chosen.
        If String.IsNullOrEmpty(SLE_REGIONE.EditValue) Then
            CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "REGIONE", "REGIONE NON IDENTIFICATO O NON BEN DIGITATA", CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.Errore)
            Return False
        End If

        ' The filter is cleared before it is set and again after the loop, because the province
        ' view is shared. A region value of 7 gives the filter "IDREGIONE=7".
        InfoDataTable.DATI.Province._DwProvince.RowFilter = ""
        InfoDataTable.DATI.Province._DwProvince.RowFilter = "IDREGIONE=" & SLE_REGIONE.EditValue
        For n As Integer = 0 To InfoDataTable.DATI.Province._DwProvince.Count - 1
            Dim nRow As DataRow = DtDAtiAgenziaCaricataNEWS.NewRow
            nRow("IDAGENZIA") = _idAgenzia
            nRow("IDPROVINCIA") = InfoDataTable.DATI.Province._DwProvince(n)("IDPROVINCIA").ToString
            nRow("SCUOLESU") = CK_K1.Checked
            nRow("SCUOLEMM") = CK_MM.Checked
            nRow("SCUOLEEE") = CK_EE.Checked
            nRow("CodEd") = SLE_Editore.EditValue.ToString
            nRow("Editore") = SLE_Editore.Text
            nRow("NomeProvincia") = InfoDataTable.DATI.Province._DwProvince(n)("NOMEPROVINCIA").ToString
            DtDAtiAgenziaCaricataNEWS.Rows.Add(nRow)
        Next
        InfoDataTable.DATI.Province._DwProvince.RowFilter = ""
        Return True

    End Function
    Private Sub CmdAggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAggiungi.Click
        If Not VerificaAddRiga() Then
            Exit Sub
        End If
        Dim iCod_Prov As String = TxtCodProv.Text.Trim
        ' "-999" sends the request to the whole-region path; any other code adds one province.
        If iCod_Prov = "-999" Then
            ADDRigaRegione()
        Else
            ADDRigaProvincia()
        End If

        dgvEditori.FillWithData(DtDAtiAgenziaCaricataNEWS, True)
        ' The reset runs under _inLoading so that clearing the editor does not trigger
        ' SLE_Editore_EditValueChanged, which would put the "-999" placeholder back.
        _inLoading = True
        SLE_Editore.Text = ""
        TxtCodProv.Text = ""
        SLE_Province.Text = ""
        SLE_REGIONE.Text = ""
        CK_EE.Checked = False
        CK_K1.Checked = False
        CK_MM.Checked = False
        SLE_Editore.Focus()
        _inLoading = False
        ' The delete button is enabled once at least one row exists.
        If Not cmdDelRiga.Enabled Then
            cmdDelRiga.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Maps each selected grid row to the table row with the same index.
    ''' </summary>
    Private Sub cmdDelRiga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelRiga.Click

        If dgvEditori.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        ' The rows are collected first and removed afterwards, because removing them inside the
        ' index loop would shift the indexes of the rows still to be read.
        Dim righeDaRimuovere As New List(Of DataRow)
        For n As Integer = 0 To dgvEditori.SelectedRows.Count - 1
            Dim nRowIndex As Integer = dgvEditori.SelectedRows(n).Index
            Try
                ' An index with no matching table row is skipped silently.
                righeDaRimuovere.Add(DtDAtiAgenziaCaricataNEWS.Rows(nRowIndex))
            Catch ex As Exception
            End Try
        Next
        For Each riga As DataRow In righeDaRimuovere
            DtDAtiAgenziaCaricataNEWS.Rows.Remove(riga)
        Next
        dgvEditori.FillWithData(DtDAtiAgenziaCaricataNEWS, True)
        ' The delete button is disabled again when the grid becomes empty.
        If dgvEditori.Rows.Count = 0 Then
            cmdDelRiga.Enabled = False
        End If
    End Sub

    Private Sub Cmdsalva_Click(sender As System.Object, e As System.EventArgs) Handles Cmdsalva.Click
        ' Saving needs at least one row. The form itself writes nothing; it only sets _Esito and
        ' closes.
        If dgvEditori.Rows.Count = 0 Then
            Dim frmE As New FrmMessageBox("Attenzione", "Attenzione<br/>Non si è inserita alcuna riga. Impossibile Effettuare il salvataggio", "INFORMATION_BOX")
            frmE.ShowDialog(Me)
            Exit Sub
        End If

        _Esito = True
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        ' Asks for confirmation only when rows have been entered; answering No keeps the form open
        ' with its data.
        If dgvEditori.Rows.Count > 0 Then
            Dim frmE As New FrmMessageBox("Attenzione", "Attenzione<br/>Si sta uscendo dalla maschera senza salvare i dati inseriti<br/><b>Continuare?</b>", "QUESTION_BOX_YESNO")
            If frmE.ShowDialog(Me) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        _Esito = False
        Me.Close()
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' Shows the checkbox state as green "SI" or red "NO". DoEvents makes the change repaint at
    ''' once. The two handlers below work the same way.
    ''' </summary>
    Private Sub CK_EE_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CK_EE.CheckedChanged
        If CK_EE.Checked Then
            CK_EE.Text = "SI"
            CK_EE.TextColor = Color.DarkGreen
            CK_EE.BackgroundStyle.BorderBottomColor = Color.DarkGreen
        Else
            CK_EE.Text = "NO"
            CK_EE.TextColor = Color.Red
            CK_EE.BackgroundStyle.BorderBottomColor = Color.Red
        End If
        Application.DoEvents()
    End Sub

    Private Sub CK_MM_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CK_MM.CheckedChanged
        If CK_MM.Checked Then
            CK_MM.Text = "SI"
            CK_MM.TextColor = Color.DarkGreen
            CK_MM.BackgroundStyle.BorderBottomColor = Color.DarkGreen
        Else
            CK_MM.Text = "NO"
            CK_MM.TextColor = Color.Red
            CK_MM.BackgroundStyle.BorderBottomColor = Color.Red
        End If
        Application.DoEvents()
    End Sub

    Private Sub CK_K1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CK_K1.CheckedChanged
        If CK_K1.Checked Then
            CK_K1.Text = "SI"
            CK_K1.TextColor = Color.DarkGreen
            CK_K1.BackgroundStyle.BorderBottomColor = Color.DarkGreen
        Else
            CK_K1.Text = "NO"
            CK_K1.TextColor = Color.Red
            CK_K1.BackgroundStyle.BorderBottomColor = Color.Red
        End If
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Only a button whose tag is "DEL", in any case, acts. It clears the editor and returns the
    ''' province to whole-region mode with the region editable, with the change handlers held off.
    ''' </summary>
    Private Sub SLE_Editore_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_Editore.ButtonClick
        If e.Button.Tag Is Nothing Then
            Exit Sub
        End If
        If e.Button.Tag.ToString.Trim.ToUpper = "DEL" Then
            _inLoading = True
            SLE_Editore.Text = ""
            TxtCodProv.Text = "-999"
            SLE_Province.Text = ""
            SLE_REGIONE.Text = ""
            SLE_REGIONE.ReadOnly = False
            _inLoading = False
        End If

    End Sub

    ''' <summary>
    ''' Each new editor choice by the user restarts the province part in whole-region mode: code
    ''' "-999", placeholder text, and an empty region that can be edited.
    ''' </summary>
    Private Sub SLE_Editore_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_Editore.EditValueChanged
        If _inLoading Then
            Exit Sub
        End If
        TxtCodProv.Text = "-999"
        SLE_Province.Text = " INTERA REGIONE "
        SLE_REGIONE.Text = ""
        SLE_REGIONE.ReadOnly = False
    End Sub

    Private Sub SLE_Province_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_Province.ButtonClick
        If e.Button.Tag Is Nothing Then
            Exit Sub
        End If
        If e.Button.Tag.ToString.Trim.ToUpper = "DEL" Then
            _inLoading = True
            TxtCodProv.Text = "-999"
            SLE_Province.Text = ""
            SLE_REGIONE.ReadOnly = False
            SLE_REGIONE.Text = ""
            _inLoading = False
        End If
    End Sub

    ''' <summary>
    ''' Picking a province copies its code into TxtCodProv and its region into the region editor,
    ''' then locks the region. A row with IDProvincia 12 and IDRegione 3 gives "12" and region 3.
    ''' With no selected row the code falls back to "-999" and the region is cleared.
    ''' </summary>
    Private Sub SLE_Province_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_Province.EditValueChanged
        If _inLoading Then
            Exit Sub
        End If
        Dim voRowData As Object = SLE_Province.GetSelectedDataRow()
        Dim sIDPr As String = "-999"
        Dim sIDREG As String = ""
        If voRowData Is Nothing Then
            sIDPr = "-999"
        Else
            sIDPr = voRowData("IDProvincia").ToString.Trim
            sIDREG = voRowData("IDRegione").ToString.Trim
        End If
        TxtCodProv.Text = sIDPr
        SLE_REGIONE.EditValue = sIDREG
        SLE_REGIONE.ReadOnly = True

    End Sub

    ''' <summary>
    ''' The DEL button clears the region only while it is editable. It is ignored while a chosen
    ''' province has locked it.
    ''' </summary>
    Private Sub SLE_REGIONE_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles SLE_REGIONE.ButtonClick
        If e.Button.Tag Is Nothing Then
            Exit Sub
        End If
        If e.Button.Tag.ToString.Trim.ToUpper = "DEL" Then
            If SLE_REGIONE.ReadOnly Then
                Exit Sub
            Else
                _inLoading = True
                SLE_REGIONE.Text = ""
                _inLoading = False
            End If
        End If
    End Sub

    Private Sub SLE_REGIONE_EditValueChanged(sender As Object, e As EventArgs) Handles SLE_REGIONE.EditValueChanged

    End Sub
End Class
