' Lets a user browse association members in a DevExpress grid, narrow the list by section and by
' birth province, and see the selected member's details in the edit boxes below. The filter boxes
' open the shared frmGriglia picker and read the chosen row back from RigaGriglia. The chosen id
' goes into the box's Tag and the label into its Text. Carica_Griglia turns those Tags into a
' WHERE clause and rebinds the grid. Selecting or clicking a row copies its values into
' RigaGriglia through ShowDataRow and passes the first one, the idSocio, to cerca_socio, which
' clears the detail boxes with Pulisci_campi and refills them. The agencies button lists the
' loaded member's agencies in XfrmElenco over the remote connection, so a member must be loaded
' first.
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient

Public Class XfrmSoci

    Private Sub tbEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the form is maximized again each time it regains focus, even
    ''' after the user has restored it.
    ''' </summary>
    Private Sub XfrmSoci_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub XfrmSoci_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The shared child-form counter drops by one only when this form closes on its own; when
        ' the MDI parent is closing, the count is left unchanged.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber = m_ChildFormNumber - 1
        End If
    End Sub

    Private Sub XfrmSoci_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Compares the typed character with the Escape character, so Escape closes the form just
        ' as the exit button does.
        If e.KeyChar = ChrW(Keys.Escape).ToString Then
            Me.Close()
        End If
    End Sub

    Private Sub XfrmSoci_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' If the connection test fails, the form closes during Load and no grid query is run.
        If Not TestConnessione() Then
            Me.Close()
        End If
    End Sub

    Private Sub gridVista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVista.Click
        Dim nIndice As String

        ' nIndice is a String holding the result of RilevaIndiceToGrid; the comparison with 0 and
        ' its use as a row handle rely on Visual Basic converting it to a number.
        nIndice = RilevaIndiceToGrid(grdVista.GetSelectedRows())

        ' A positive index shows that selected row. Otherwise the focused row is used if its
        ' handle is not negative. If neither applies, RigaGriglia is cleared and left empty.
        If nIndice > 0 Then
            ' Mostra le righe pare selezionate utilizzando questo codice:
            ShowDataRow(grdVista.GetDataRow(nIndice), "", Color.White)
        Else
            If grdVista.FocusedRowHandle >= 0 Then
                ' Mostra la riga attivata:
                ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "Focused Row: ", Color.Yellow)
            Else
                ' Nessuna riga attivata:
                ShowDataRow(Nothing, "Riga non selezionata", Color.DeepSkyBlue)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the row's values into the shared RigaGriglia list as strings, one per view column and
    ''' by position, so RigaGriglia(0) is the first query column, idSocio.
    ''' </summary>
    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As Color)
        Dim Index As Integer

        ' Cleared first, so a Nothing row leaves RigaGriglia empty instead of holding the previous
        ' row's values.
        RigaGriglia.Clear()
        If IsNothing(dr) Then
            Exit Sub
        End If
        ' The bound is the view's column count and dr.Item is read by position; with the 15 query
        ' columns shown, items 0 to 14 are added.
        For Index = 0 To grdVista.Columns.Count - 1
            RigaGriglia.Add(dr.Item(Index).ToString)
        Next
    End Sub

    Private Sub grdVista_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles grdVista.RowClick
        ' Negative row handles are not data rows in a DevExpress grid view, so only a real row in
        ' a non-empty grid loads a member.
        If grdVista.RowCount <> 0 AndAlso e.RowHandle >= 0 Then
            ShowDataRow(grdVista.GetDataRow(e.RowHandle), "", Color.White)
            ' RigaGriglia(0) holds the idSocio as a string and is converted to Long for the call.
            Cerca_Socio(RigaGriglia(0))
        End If
    End Sub

    ''' <summary>
    ''' Builds the member list query, adds WHERE conditions from the filter Tags and binds the
    ''' result to the grid; the wait cursor is restored after success and after a reported error
    ''' alike.
    ''' </summary>
    Private Sub Carica_Griglia()
        Dim strSql As String
        Dim strCriteri As String = ""
        Dim strSezione As String = ""

        Me.Cursor = Cursors.WaitCursor

        ' The column order here fixes RigaGriglia's positions, with idSocio first, when the view's
        ' columns follow the query's order.
        strSql = "SELECT SocioAlnerel.idSocio, Sezioni.RagSoc as DescSezione, SocioAlnerel.NumTessera, SocioAlnerel.Cognome, SocioAlnerel.Nome, "
        strSql = strSql & " SocioAlnerel.DataNasc, SocioAlnerel.Sesso, SocioAlnerel.IdComuneNasc, Comuni.Comune, Province.Provincia, Regioni.Regione, SocioAlnerel.CodFisc, "
        strSql = strSql & " Cariche.DescCarica as DescCaricaSezione, "
        strSql = strSql & " Cariche_1.DescCarica AS DescCaricaNazionale, SocioAlnerel.Email"
        strSql = strSql & " FROM Cariche AS Cariche_1 RIGHT OUTER JOIN"
        strSql = strSql & " SocioAlnerel ON Cariche_1.IdCarica = SocioAlnerel.IdCaricaNazionale LEFT OUTER JOIN"
        strSql = strSql & " Cariche ON SocioAlnerel.IdCaricaSezione = Cariche.IdCarica LEFT OUTER JOIN"
        strSql = strSql & " Sezioni ON SocioAlnerel.IdSezione = Sezioni.IdSezAlnerel LEFT OUTER JOIN"
        strSql = strSql & " Province INNER JOIN "
        strSql = strSql & " Comuni ON Province.IDProvincia = Comuni.IDProvincia INNER JOIN"
        ' Province, Comuni and Regioni are inner-joined as one group, and that group is
        ' left-joined on IdComuneNasc. A member with no matching birthplace still appears, with
        ' empty place columns. The RIGHT JOIN on Cariche_1 keeps every SocioAlnerel row.
        strSql = strSql & " Regioni ON Province.IDRegione = Regioni.IDRegione ON SocioAlnerel.IdComuneNasc = Comuni.IDComune"

        ' Condizioni per quale Sezione
        If Trim(CStr(txtFiltraSezione.Tag)) <> "" Then
            ' The section filter applies whenever the Tag is not blank; Val turns it into a
            ' number, so a non-numeric Tag yields 0 in the SQL rather than its text.
            strSezione = strSezione & " SocioAlnerel.IdSezione =" & Val(txtFiltraSezione.Tag) & " And "
        End If

        ' Condizioni per quale provincia
        If Val(txtFiltraPr.Tag) <> 0 Then
            ' Skipped when the Tag is blank or 0, which is how btnNuovaRicerca_Click turns the
            ' filter off; it matches the member's birth province id.
            strSezione = strSezione & " SocioAlnerel.IdProvinciaNasc= " & Val(txtFiltraPr.Tag) & " And "
        End If

        ' strCriteri starts empty, so after this it equals strSezione.
        strCriteri = strCriteri & strSezione

        If Trim(strCriteri) <> "" Then
            ' Each criterion ends in " And ", and dropping the last 4 characters removes the final
            ' "And ". For example, " SocioAlnerel.IdSezione =3 And " becomes "
            ' SocioAlnerel.IdSezione =3 ".
            strSql = strSql & " Where " & Mid(strCriteri, 1, Len(strCriteri) - 4)
        End If

        strSql = strSql & " Order By Cognome,Nome"

        ' Focus is moved to the first row before the new data source is bound.
        grdVista.FocusedRowHandle = 0 ' posiziona alla prima riga della griglia

        Try
            Dim ds As DataSet = New DataSet()
            Dim adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSql, GetConnectionString)
            ' Fill creates a table named SocioAlnerel in the new DataSet. A failed connection or
            ' query goes to the Catch, which shows only the message, and the earlier data source
            ' stays bound.
            adapter.Fill(ds, "SocioAlnerel")
            ' Rebinding can move the focused row, and grdVista_FocusedRowChanged then loads that
            ' row's member.
            gridVista.DataSource = ds.Tables("SocioAlnerel")
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnFiltra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltra.Click
        Carica_Griglia()
    End Sub

    ''' <summary>
    ''' Loads one member by id, using the same joins as the grid query, and fills the detail boxes.
    ''' The connection is opened here and closed at the end.
    ''' </summary>
    Private Sub cerca_socio(ByVal nId As Long)
        Dim cnnRicerca As SqlConnection
        Dim cmdRicerca As SqlCommand
        Dim rdrRicerca As SqlDataReader
        Dim strConnessione As String
        Dim strSql As String

        strConnessione = GetConnectionString()

        cnnRicerca = New SqlConnection(strConnessione)
        cmdRicerca = New SqlCommand
        cnnRicerca.Open()

        strSql = "SELECT  SocioAlnerel.idSocio, Sezioni.RagSoc as DescSezione, SocioAlnerel.NumTessera, SocioAlnerel.Cognome, SocioAlnerel.Nome, "
        strSql = strSql & " SocioAlnerel.DataNasc, SocioAlnerel.Sesso, SocioAlnerel.IdComuneNasc, Comuni.Comune, Province.Provincia, Regioni.Regione, SocioAlnerel.CodFisc, "
        strSql = strSql & " Cariche.DescCarica as DescCaricaSezione, "
        strSql = strSql & " Cariche_1.DescCarica AS DescCaricaNazionale, SocioAlnerel.Email"
        strSql = strSql & " FROM Cariche AS Cariche_1 RIGHT OUTER JOIN"
        strSql = strSql & " SocioAlnerel ON Cariche_1.IdCarica = SocioAlnerel.IdCaricaNazionale LEFT OUTER JOIN"
        strSql = strSql & " Cariche ON SocioAlnerel.IdCaricaSezione = Cariche.IdCarica LEFT OUTER JOIN"
        strSql = strSql & " Sezioni ON SocioAlnerel.IdSezione = Sezioni.IdSezAlnerel LEFT OUTER JOIN"
        strSql = strSql & " Province INNER JOIN "
        strSql = strSql & " Comuni ON Province.IDProvincia = Comuni.IDProvincia INNER JOIN"
        strSql = strSql & " Regioni ON Province.IDRegione = Regioni.IDRegione ON SocioAlnerel.IdComuneNasc = Comuni.IDComune"
        ' nId is a Long, so only a number enters the WHERE clause.
        strSql = strSql & " Where IdSocio=" & nId


        cmdRicerca.CommandText = strSql
        cmdRicerca.Connection = cnnRicerca
        cmdRicerca.CommandType = CommandType.Text

        rdrRicerca = cmdRicerca.ExecuteReader()
        ' With rows, the boxes are cleared once and then filled; if several rows came back, each
        ' pass overwrites the last. With no rows, only the member number box is cleared and
        ' focused before the message, and other boxes keep their text.
        If rdrRicerca.HasRows Then
            Pulisci_campi()
            Do While rdrRicerca.Read()
                ' A NULL column skips its assignment, so that box stays cleared.
                If Not IsDBNull(rdrRicerca.Item("NumTessera")) Then
                    txtNumTessera.Text = rdrRicerca.Item("NumTessera")
                End If
                If Not IsDBNull(rdrRicerca.Item("Cognome")) Then
                    txtCognome.Text = rdrRicerca.Item("Cognome")
                End If
                If Not IsDBNull(rdrRicerca.Item("Nome")) Then
                    txtNome.Text = rdrRicerca.Item("Nome")
                End If
                If Not IsDBNull(rdrRicerca.Item("NumTessera")) Then
                    txtNumTessera.Text = rdrRicerca.Item("NumTessera")
                End If
                If Not IsDBNull(rdrRicerca.Item("Comune")) Then
                    txtComune.Text = rdrRicerca.Item("Comune")
                End If
                If Not IsDBNull(rdrRicerca.Item("Provincia")) Then
                    txtPr.Text = rdrRicerca.Item("Provincia")
                End If
                If Not IsDBNull(rdrRicerca.Item("Regione")) Then
                    txtRegione.Text = rdrRicerca.Item("Regione")
                End If
                If Not IsDBNull(rdrRicerca.Item("Email")) Then
                    txtEmail.Text = rdrRicerca.Item("Email")
                End If
                If Not IsDBNull(rdrRicerca.Item("CodFisc")) Then
                    txtCodFiscale.Text = rdrRicerca.Item("CodFisc")
                End If
                If Not IsDBNull(rdrRicerca.Item("DescSezione")) Then
                    txtSezione.Text = rdrRicerca.Item("DescSezione")
                End If
                If Not IsDBNull(rdrRicerca.Item("DescCaricaSezione")) Then
                    txtCaricaSezione.Text = rdrRicerca.Item("DescCaricaSezione")
                End If
                If Not IsDBNull(rdrRicerca.Item("DescCaricaNazionale")) Then
                    txtCaricaNazionale.Text = rdrRicerca.Item("DescCaricaNazionale")
                End If
                If Not IsDBNull(rdrRicerca.Item("Sesso")) Then
                    txtSesso.Text = rdrRicerca.Item("Sesso")
                End If
                If Not IsDBNull(rdrRicerca.Item("DataNasc")) Then
                    ' The date reaches dtDataNascita through its Text property, so it is converted
                    ' to a string first.
                    dtDataNascita.Text = rdrRicerca.Item("DataNasc")
                End If
                If Not IsDBNull(rdrRicerca.Item("IdSocio")) Then
                    ' txtIdSocio keeps the loaded id; btnAgenzie_Click reads it to look up the
                    ' member's agencies.
                    txtIdSocio.Text = rdrRicerca.Item("IdSocio")
                End If

            Loop
        Else
            txtNumTessera.Text = ""
            txtNumTessera.Focus()
            MsgBox("Socio non presente in archivio", MsgBoxStyle.Critical, "Attenzione...")
        End If
        ' The reader is closed before its connection.
        rdrRicerca.Close()
        cnnRicerca.Close()
    End Sub

    Private Sub tbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Pulisci_campi()
    End Sub

    ''' <summary>
    ''' Resets only the direct children of grpDettaglio; boxes inside nested containers are not
    ''' reached.
    ''' </summary>
    Private Sub Pulisci_campi()
        For Each uc As Control In grpDettaglio.Controls
            If TypeOf uc Is DevExpress.XtraEditors.TextEdit Then
                CType(uc, DevExpress.XtraEditors.TextEdit).Text = ""
            End If
            ' A DateEdit is also a TextEdit, so it has just been emptied by the check above and
            ' now gets the "00/00/00" text.
            If TypeOf uc Is DevExpress.XtraEditors.DateEdit Then
                CType(uc, DevExpress.XtraEditors.TextEdit).Text = "00/00/00"
            End If
        Next
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears both filters' labels and ids. The grid is not reloaded here; on the next btnFiltra
    ''' click Carica_Griglia adds no WHERE clause.
    ''' </summary>
    Private Sub btnNuovaRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaRicerca.Click
        txtFiltraPr.Text = ""
        txtFiltraSezione.Text = ""
        txtFiltraPr.Tag = ""
        txtFiltraSezione.Tag = ""
    End Sub
    ''' <summary>
    ''' Opens the province picker, listing only provinces found in AgenzieProvince, and stores the
    ''' choice as the birth-province filter.
    ''' </summary>
    Private Sub txtFiltraPr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFiltraPr.Click
        Dim strSql As String

        ' The column positions match the indexes read back after the dialog: 0 is IdProvincia and
        ' 2 is NomeProvincia.
        AddColumnsGridRicerca(0, "id", "IdProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        strSql = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia"
        strSql = strSql & " FROM Province INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"
        strSql = strSql & " ORDER BY Province.NomeProvincia"
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strSql
        frmGriglia.nomefileVisualizzazione = "lstAgenzie"
        ' ShowDialog blocks until the picker closes, so RigaGriglia is read only after the choice
        ' is made.
        frmGriglia.ShowDialog()
        ' A first value of "0" is treated as no choice, and the filter stays as it was.
        If RigaGriglia(0) <> "0" Then
            txtFiltraPr.Text = RigaGriglia(2)
            txtFiltraPr.Tag = RigaGriglia(0)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same picker pattern for sections, with RigaGriglia(0) as IdSezAlnerel and
    ''' RigaGriglia(1) as RagSoc.
    ''' </summary>
    Private Sub txtFiltraSezione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFiltraSezione.Click
        Dim strSql As String

        AddColumnsGridRicerca(0, "IdSezAlnerel", "IdSezAlnerel", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Descrizione", "RagSoc", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)


        strSql = "SELECT [IdSezAlnerel],[RagSoc] FROM [Sezioni] Order By RagSoc"
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strSql
        frmGriglia.nomefileVisualizzazione = "lstSezioni"
        frmGriglia.ShowDialog()
        If RigaGriglia(0) <> "0" Then
            ' Tag receives IdSezAlnerel, the key SocioAlnerel.IdSezione matches in the grid query.
            txtFiltraSezione.Tag = RigaGriglia(0)
            txtFiltraSezione.Text = RigaGriglia(1)
        End If
    End Sub

    ''' <summary>
    ''' Lists the agencies of the member shown in the detail boxes, with each agency's town,
    ''' province and the member's role there.
    ''' </summary>
    Private Sub btnAgenzie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgenzie.Click
        Dim strSql As String

        ' txtIdSocio must be numeric and non-zero; empty text, as left by Pulisci_campi, fails
        ' IsNumeric and stops with the message.
        If IsNumeric(txtIdSocio.Text) Then
            If CLng(txtIdSocio.Text) = 0 Then
                MsgBox("Nessuna Socio Selezionato", MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            End If
        Else
            MsgBox("Nessuna Socio Selezionato", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        ' The list comes from the remote server, so the remote connection must be active first.
        If Not ConnessioneRemotaAttiva Then
            MsgBox("Impossibile collegari al server", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        ' Column positions 0 to 3 follow the SELECT order below: RagSoc, Comune, Provincia,
        ' DescQualifica.
        AddColumnsElenco(XfrmElenco.grdElenco, 0, "Agenzia", "RagSoc", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 1, "Comune", "Comune", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 2, "Pr", "Provincia", 50, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 3, "Qualifica in Agenzia", "DescQualifica", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)


        strSql = "SELECT AgenzieAlnerel.RagSoc, Comuni.Comune, Province.Provincia,Qualifiche.DescQualifica"
        strSql = strSql & " FROM AgenzieAlnerel INNER JOIN"
        strSql = strSql & " SocioAgenzie ON AgenzieAlnerel.IdAgenziaAlnerel = SocioAgenzie.IdAgenzia INNER JOIN"
        strSql = strSql & " Qualifiche ON SocioAgenzie.IdQualifica = Qualifiche.IdQualifica INNER JOIN"
        strSql = strSql & " Comuni ON AgenzieAlnerel.IdComune = Comuni.IDComune INNER JOIN"
        strSql = strSql & " Province ON Comuni.IDProvincia = Province.IDProvincia"
        ' The member is linked through SocioAgenzie, and the inner joins drop any agency without a
        ' matching qualification, town or province.
        strSql = strSql & " Where SocioAgenzie.IdSocio=" & CLng(txtIdSocio.Text)
        strSql = strSql & " Order by RagSoc"

        XfrmElenco.lblTitolo.Text = "Elenco Agenzie di appartenenza del socio: " & txtCognome.Text & " " & txtNome.Text

        ' Uses the remote connection string, unlike the grid and cerca_socio, which use
        ' GetConnectionString.
        XfrmElenco.cnnGriglia = GetRemoteConnectionString()
        XfrmElenco.queryGriglia = strSql
        ' Passing Me makes this form the owner of the dialog.
        XfrmElenco.ShowDialog(Me)
    End Sub


    ''' <summary>
    ''' A non-negative focused handle loads that member; otherwise the detail boxes are cleared.
    ''' </summary>
    Private Sub grdVista_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdVista.FocusedRowChanged
        ' ShowDataRow runs before the handle check, so RigaGriglia is refreshed or emptied in both
        ' cases.
        ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "", Color.White)
        If grdVista.FocusedRowHandle >= 0 Then
            cerca_socio(RigaGriglia(0))
        Else
            Pulisci_Campi()
        End If
    End Sub
End Class
