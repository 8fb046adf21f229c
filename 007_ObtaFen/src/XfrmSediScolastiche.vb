''' <summary>
''' Form for browsing school sites and seeing the details of one. The province and town filter edits
''' are filled through the shared `frmGriglia` lookup dialog: each edit's `Text` holds the name and
''' its `Tag` holds the numeric id. `Carica_Griglia` combines those ids with the agency's provinces
''' from `Cerca_TipoScuola` to load matching sites into the grid. When the focused grid row changes,
''' its values are copied into the shared `RigaGriglia` list, and `cerca` reloads that site by code
''' into the detail edits. `btnScuole` reads the loaded code to open `XfrmElenco` with the site's
''' schools, setting the dialog's connection and query properties before calling `ShowDialog`.
''' </summary>
Public Class XfrmSediScolastiche
    Private Sub tbEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub XfrmSediScolastiche_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' `Activated` fires every time the form regains focus, so the form is re-maximized each
        ' time, not only on first display.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub XfrmSediScolastiche_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The shared child-form counter is decremented only when this form closes on its own; when
        ' the MDI parent is closing, the counter is left unchanged.
        If e.CloseReason <> System.Windows.Forms.CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub XfrmSediScolastiche_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyPreview lets the form see Escape even when a child control has focus.
        If e.KeyChar = ChrW(Keys.Escape).ToString Then
            Me.Close()
        End If
    End Sub

    Private Sub XfrmSediScolastiche_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Visualizzo il Form sempre alla stessa posizione
        Me.Top = 0
        Me.Left = 0
        ' If the connection test fails, the form closes from inside its own `Load`.
        If TestConnessione() = False Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds `RigaGriglia` as the string values of the row, one per grid column, in column
    ''' order. A null row leaves the list empty, so callers must not read items from it in that
    ''' case.
    ''' </summary>
    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As Color)
        RigaGriglia.Clear()
        If IsNothing(dr) Then
            Exit Sub
        End If
        Dim i As Integer
        ' Items are taken by index from the `DataRow`, so the row must have at least as many
        ' columns as the view, in the same order.
        For i = 0 To grdVista.Columns.Count - 1
            RigaGriglia.Add(dr.Item(i).ToString)
        Next i
        Exit Sub
    End Sub
    Private Sub grdVista_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdVista.FocusedRowChanged
        ' The row goes into `RigaGriglia` first, because index 0 holds `CodSede`, the first column
        ' selected by `Carica_Griglia`, and that code is what `cerca` needs.
        ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "", System.Drawing.Color.White)
        ' Negative handles, such as the one for no focused row, clear the detail fields instead of
        ' querying.
        If (grdVista.FocusedRowHandle >= 0 And grdVista.FocusedRowHandle <= grdVista.DataRowCount) Then
            cerca(RigaGriglia(0))
        Else
            Pulisci_Campi()
        End If
    End Sub

    ''' <summary>
    ''' Loads one site by its code with a parameterized query and copies each non-null column into
    ''' its text edit.
    ''' </summary>
    Private Sub cerca(ByVal strCodice As String)
        Dim tmpsql As String
        Using tmpConnessione As New SqlClient.SqlConnection(GetConnectionString()) ' crea una connessione
        Dim tmpcomando As New SqlClient.SqlCommand
        tmpConnessione.Open()
        tmpsql = "SELECT SediScolastiche.CodSede, SediScolastiche.NomeSede, SediScolastiche.Indirizzo, SediScolastiche.Frazione, SediScolastiche.Cap, Comuni.Comune, "
        tmpsql &= " Province.Provincia, Regioni.Regione, SediScolastiche.Telefono, SediScolastiche.Telefono2, SediScolastiche.Fax, SediScolastiche.EmailIstituzionale,"
        tmpsql &= " SediScolastiche.Email, SediScolastiche.Distretto"
        tmpsql &= " FROM Province INNER JOIN"
        tmpsql &= " Comuni ON Province.IDProvincia = Comuni.IDProvincia INNER JOIN"
        ' The `RIGHT OUTER JOIN` keeps the site even when its town, province or region rows are
        ' missing; those columns then come back null and their fields stay blank.
        tmpsql &= " Regioni ON Province.IDRegione = Regioni.IDRegione RIGHT OUTER JOIN"
        tmpsql &= " SediScolastiche ON Comuni.IDComune = SediScolastiche.IdComune"
        tmpsql &= " Where CodSede=@CodSede"
        tmpcomando.CommandText = tmpsql
        tmpcomando.Connection = tmpConnessione
        tmpcomando.CommandType = CommandType.Text
        tmpcomando.Parameters.AddWithValue("@CodSede", strCodice)
        Using tmpLettore As SqlClient.SqlDataReader = tmpcomando.ExecuteReader
        ' Fields are cleared only when a match exists, so a null column leaves a blank field
        ' rather than the previous site's value.
        If tmpLettore.HasRows Then
            Pulisci_Campi()
            ' If several rows share the code, each later row overwrites the fields, and the last
            ' one read is what remains shown.
            While tmpLettore.Read
                If Not IsDBNull(tmpLettore("CodSede")) Then txtMeccanografico.Text = tmpLettore("CodSede")
                If Not IsDBNull(tmpLettore("NomeSede")) Then txtDenominazione.Text = tmpLettore("NomeSede")
                If Not IsDBNull(tmpLettore("Indirizzo")) Then txtIndirizzo.Text = tmpLettore("Indirizzo")
                If Not IsDBNull(tmpLettore("Cap")) Then txtCap.Text = tmpLettore("CAP")
                If Not IsDBNull(tmpLettore("Comune")) Then txtComune.Text = tmpLettore("Comune")
                If Not IsDBNull(tmpLettore("Provincia")) Then txtPr.Text = tmpLettore("Provincia")
                If Not IsDBNull(tmpLettore("Regione")) Then txtRegione.Text = tmpLettore("Regione")
                If Not IsDBNull(tmpLettore("Email")) Then txtEmail.Text = tmpLettore("Email")
                If Not IsDBNull(tmpLettore("Fax")) Then txtFax.Text = tmpLettore("Fax")
                If Not IsDBNull(tmpLettore("EmailIstituzionale")) Then txtEmailIstituzionale.Text = tmpLettore("EmailIstituzionale")
                If Not IsDBNull(tmpLettore("Telefono")) Then txtTel1.Text = tmpLettore("Telefono")
                If Not IsDBNull(tmpLettore("Telefono2")) Then txtTel2.Text = tmpLettore("Telefono2")
                If Not IsDBNull(tmpLettore("Frazione")) Then txtFrazione.Text = tmpLettore("Frazione")
                If Not IsDBNull(tmpLettore("Email")) Then txtEmail.Text = tmpLettore("Email")
            End While
        Else
            ' When nothing matches, the code field is emptied and focused, and the other fields
            ' keep whatever they showed before.
            MsgBox("Agenzia non presente con il codice selezionato", MsgBoxStyle.Critical, "Attenzione...")
            txtMeccanografico.Text = ""
            txtMeccanografico.Focus()
        End If
        tmpLettore.Close()
        End Using
        tmpConnessione.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Clears only the detail fields; the grid and the filters are left as they are.
    ''' </summary>
    Private Sub tbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Pulisci_Campi()
    End Sub
    Private Sub Pulisci_Campi()
        ' Only direct children of `grpDettaglio` are visited. `TypeOf` also matches controls
        ' derived from `TextEdit`.
        For Each ctl As Control In grpDettaglio.Controls
            If TypeOf ctl Is DevExpress.XtraEditors.TextEdit Then
                Dim txt As DevExpress.XtraEditors.TextEdit
                txt = ctl
                txt.Text = ""
            End If
        Next
    End Sub
    Private Sub btnScuole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScuole.Click
        ' An empty code field means no site is loaded, so there is no `CodSede` to list schools
        ' for.
        If txtMeccanografico.Text = "" Then
            MsgBox("Nessuna Sede Selezionata", MsgBoxStyle.Critical, "Messaggio...")
        Else
            AddColumnsElenco(XfrmElenco.grdElenco, 0, "Codice", "CodScuola", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
            AddColumnsElenco(XfrmElenco.grdElenco, 1, "Denominazione", "NomeScuola", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
            AddColumnsElenco(XfrmElenco.grdElenco, 2, "Frazione", "Frazione", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
            AddColumnsElenco(XfrmElenco.grdElenco, 3, "Comune", "Comune", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

            Dim tmpSql As String
            tmpSql = "SELECT Scuole.CodScuola, Scuole.ExCodice, Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Frazione, Scuole.Cap, Comuni.Comune, Province.Provincia, "
            tmpSql &= " Regioni.Regione, Scuole.Telefono, Scuole.Telefono2, Scuole.Fax, Scuole.Email, Scuole.Sito, Scuole.CodSede, Scuole.TipoIstituto, TipiScuola.DescTipoScuola"
            tmpSql &= " FROM TipiScuola RIGHT OUTER JOIN"
            tmpSql &= " Scuole ON TipiScuola.CodTipoSc = Scuole.TipoIstituto LEFT OUTER JOIN"
            tmpSql &= " Province INNER JOIN"
            tmpSql &= " Comuni ON Province.IDProvincia = Comuni.IDProvincia INNER JOIN"
            tmpSql &= " Regioni ON Province.IDRegione = Regioni.IDRegione ON Scuole.IdComune = Comuni.IDComune"
            ' Single quotes in the code are doubled so the value stays inside one SQL string
            ' literal.
            tmpSql &= " Where CodSede='" & Replace(txtMeccanografico.Text, "'", "''") & "'"

            XfrmElenco.lblTitolo.Text = "Elenco plessi della sede: " & txtDenominazione.Text

            XfrmElenco.cnnGriglia = GetConnectionString()
            XfrmElenco.queryGriglia = tmpSql
            ' `XfrmElenco` receives its connection string and query before being shown modally,
            ' with this form as owner.
            XfrmElenco.ShowDialog(Me)
        End If
    End Sub

    Private Sub txtFiltraPr_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFiltraPr.ButtonClick

        AddColumnsGridRicerca(0, "id", "IdProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        Dim tmpSQL As String
        tmpSQL = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia"
        ' Only provinces that appear in `AgenzieProvince` are offered. `Distinct` collapses a
        ' province linked to several agencies into one row.
        tmpSQL &= " FROM Province INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"
        tmpSQL &= " ORDER BY Province.NomeProvincia"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = tmpSQL
        frmGriglia.nomefileVisualizzazione = "lstAgenzie"

        ' The lookup dialog leaves the chosen row in `RigaGriglia`, in the query's column order (0
        ' `IDProvincia`, 2 `NomeProvincia`); a first item of "0" is taken to mean nothing was
        ' chosen.
        frmGriglia.ShowDialog()
        If RigaGriglia(0) <> "0" Then
            ' A different province clears the chosen town, which belongs to the old one.
            If CStr(txtFiltraPr.Tag) <> CStr(RigaGriglia(0)) Then
                txtFiltraComune.Text = ""
                txtFiltraComune.Tag = ""
            End If
            txtFiltraPr.Text = RigaGriglia(2) 'NomeProvincia
            txtFiltraPr.Tag = RigaGriglia(0) 'IdProvincia
        End If
    End Sub

    Private Sub btnFiltra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltra.Click
        Carica_Griglia()
    End Sub

    ''' <summary>
    ''' Builds the site query from up to three filters, fills the grid, and shows a wait cursor
    ''' while it runs.
    ''' </summary>
    Private Sub Carica_Griglia()
        Dim tmpSQL, where, tmpCercaTipoScuola As String
        where = ""
        tmpCercaTipoScuola = ""

        Me.Cursor = Cursors.WaitCursor
        tmpSQL = "SELECT SediScolastiche.CodSede, SediScolastiche.NomeSede, Comuni.Comune, Province.Provincia"
        tmpSQL &= " FROM Province INNER JOIN"
        tmpSQL &= " Comuni ON Province.IDProvincia = Comuni.IDProvincia INNER JOIN"
        tmpSQL &= " SediScolastiche ON Comuni.IDComune = SediScolastiche.IdComune"

        ' The agency's province list always runs first; it decides whether the later id filters
        ' start with `Where` or `And`.
        tmpCercaTipoScuola = Cerca_TipoScuola()

        If tmpCercaTipoScuola.Trim <> "" Then
            ' Each clause from `Cerca_TipoScuola` ends in " Or ", so the last 4 characters are
            ' cut. For provinces 5 and 7 this leaves "...IdProvincia=5 Or
            ' SediScolastiche.IdProvincia=7", and the parentheses keep that Or group together
            ' ahead of the And filters.
            tmpSQL &= " Where (" & Mid(tmpCercaTipoScuola, 1, Len(tmpCercaTipoScuola) - 4) & " ) "
        End If

        ' `Val` of an empty `Tag` is 0, so an unset filter adds nothing. Each condition ends in "
        ' And ", 5 characters, which are trimmed below.
        If Val(txtFiltraPr.Tag) <> 0 Then
            where &= " SediScolastiche.IdProvincia= " & Val(txtFiltraPr.Tag) & " And "
        End If
        If Val(txtFiltraComune.Tag) <> 0 Then
            where &= " SediScolastiche.IdComune= " & Val(txtFiltraComune.Tag) & " And "
        End If
        ' The id filters join with `And` when the province group already opened the `Where`, and
        ' start their own `Where` otherwise.
        If Trim(where) <> "" Then
            If tmpCercaTipoScuola.Trim <> "" Then
                tmpSQL &= " And " & Mid(where, 1, Len(where) - 5)
            Else
                tmpSQL &= " Where " & Mid(where, 1, Len(where) - 5)
            End If
        End If
        tmpSQL &= " Order By NomeSede"
        Try
            Dim tmpDs As New DataSet
            Dim tmpDa As SqlClient.SqlDataAdapter
            tmpDa = New SqlClient.SqlDataAdapter(tmpSQL, GetConnectionString())
            ' The adapter opens and closes its own connection while filling.
            tmpDa.Fill(tmpDs, "Scuole")
            gridVista.DataSource = tmpDs.Tables("Scuole")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tags go back to "" so `Val` reads them as 0 and the next search is unfiltered.
    ''' </summary>
    Private Sub btnNuovaRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaRicerca.Click
        txtFiltraComune.Text = ""
        txtFiltraPr.Text = ""

        txtFiltraComune.Tag = ""
        txtFiltraPr.Tag = ""

        gridVista.DataSource = Nothing
    End Sub

    Private Sub txtFiltraComune_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFiltraComune.ButtonClick
        AddColumnsGridRicerca(0, "idComune", "idComune", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Comune", "Comune", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Sigla", "CodiceComuneDiNascita", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Cap", "CAP", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Provincia", "NomeProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(5, "Regione", "Regione", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        Dim tmpSQL As String

        ' Column order matters below: 0 `IDComune`, 1 `IDProvincia`, 2 `Comune`, 5
        ' `NomeProvincia`.
        tmpSQL = "SELECT Distinct Comuni.IDComune, Comuni.IDProvincia, Comuni.Comune, Comuni.CodiceComuneDiNascita, Comuni.CAP, Province.NomeProvincia, Regioni.Regione, Regioni.IDRegione"
        tmpSQL &= " FROM ((Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia) INNER JOIN Regioni ON Province.IDRegione = Regioni.IDRegione) "
        tmpSQL &= " INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"

        ' With a province chosen, only its towns are listed; otherwise towns of every province in
        ' `AgenzieProvince` appear.
        If Val(txtFiltraPr.Tag) <> 0 Then tmpSQL &= " Where Comuni.IDProvincia=" & CLng(Val(txtFiltraPr.Tag))

        tmpSQL &= " ORDER BY Comuni.Comune;"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = tmpSQL
        frmGriglia.nomefileVisualizzazione = "lstComuni"
        frmGriglia.ShowDialog()

        ' Choosing a town also sets the province filter from that town's own province, so the two
        ' filters always agree.
        If RigaGriglia(0) <> "0" Then
            txtFiltraPr.Text = RigaGriglia(5) 'Provincia
            txtFiltraComune.Text = RigaGriglia(2) 'Comune

            txtFiltraPr.Tag = RigaGriglia(1)
            txtFiltraComune.Tag = RigaGriglia(0)
        End If
    End Sub

    ''' <summary>
    ''' Returns one "SediScolastiche.IdProvincia=n Or " clause per province linked to the current
    ''' agency, or an empty string when the agency has none.
    ''' </summary>
    Private Function Cerca_TipoScuola() As String
        Dim connessione As New SqlClient.SqlConnection(GetConnectionString())
        Dim comando As New SqlClient.SqlCommand
        Dim tmpWhere As String = ""
        Dim lettore As SqlClient.SqlDataReader

        Dim tmpsql As String
        tmpsql = "SELECT Distinct AgenzieProvince.IdProvincia From AgenzieProvince "
        tmpsql &= " Where AgenzieProvince.IdAgenzia=" & Agenzia.IdAgenzia

        ' The connection is opened before the `Try`, and `Finally` closes it even if the reader
        ' throws.
        connessione.Open()
        Try
        comando.CommandType = CommandType.Text
        comando.CommandText = tmpsql
        ' Allows the query up to 120 seconds before timing out.
        comando.CommandTimeout = 120
        comando.Connection = connessione

        lettore = comando.ExecuteReader
        If lettore.HasRows Then
            While lettore.Read
                ' For provinces 5 and 7 the result is " SediScolastiche.IdProvincia=5 Or
                ' SediScolastiche.IdProvincia=7 Or ", which `Carica_Griglia` then trims.
                tmpWhere += " SediScolastiche.IdProvincia=" & lettore("IdProvincia") & " Or "
            End While
        End If
        lettore.Close()
        lettore.Dispose()
        Finally
        connessione.Close()
        End Try

        Return tmpWhere
    End Function

    Private Sub gridVista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridVista.Click

    End Sub
End Class
