' Lets the user browse agency records and open related lists. Two picker dialogs store a province
' id and a section id in the filter boxes' Tag values. Carica_Griglia reads those tags, builds a
' filtered query and binds the result to the grid. A row click copies that row into the shared
' RigaGriglia list and passes its first value to cerca_agenzia, which fills the detail boxes.
' Those detail values then feed the mandate and member buttons, which set up the shared XfrmElenco
' dialog with columns, a title, the remote connection string and a query before showing it
' modally.
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Public Class XfrmAgenzie
    ''' <summary>
    ''' Runs on every activation, so the form is maximized again each time it regains focus.
    ''' </summary>
    Private Sub XfrmAgenzie_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' The shared child-form counter is decremented for every close except one caused by the MDI
    ''' parent closing.
    ''' </summary>
    Private Sub XfrmAgenzie_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.MdiFormClosing Then m_ChildFormNumber -= 1
    End Sub

    Private Sub XfrmAgenzie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape).ToString Then Me.Close()
    End Sub

    ''' <summary>
    ''' The form is placed at the top-left corner, then closes itself at once if TestConnessione
    ''' returns False.
    ''' </summary>
    Private Sub XfrmAgenzie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        If Not TestConnessione() Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Loads one agency by its IdAgenziaAlnerel into the detail boxes. The outer joins keep the
    ''' agency row even when it has no section or no comune, and the region and province are reached
    ''' only through the agency's IdComune.
    ''' </summary>
    Private Sub cerca_agenzia(ByVal nId As Long)
        Dim cnn As New SqlConnection(GetConnectionString())
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader = Nothing
        Dim sSql As String
        ' Clears the boxes first because each field below is written only when its column is not
        ' DBNull, so a null column shows blank instead of the previous agency's value.
        Pulisci_Campi()
        cnn.Open()
        Try
        sSql = "Select AgenzieAlnerel.*,Comuni.Comune,Province.Provincia,Regioni.Regione "
        sSql = sSql & ",Sezioni.RagSoc as Sezione "
        sSql = sSql & " FROM Sezioni RIGHT OUTER JOIN"
        sSql = sSql & " AgenzieAlnerel ON Sezioni.IdSezAlnerel = AgenzieAlnerel.IdSezione LEFT OUTER JOIN"
        sSql = sSql & " Province LEFT OUTER JOIN"
        sSql = sSql & " Regioni ON Province.IDRegione = Regioni.IDRegione RIGHT OUTER JOIN"
        sSql = sSql & " Comuni ON Province.IDProvincia = Comuni.IDProvincia ON AgenzieAlnerel.IdComune = Comuni.IDComune"
        sSql = sSql & " Where idAgenziaAlnerel=" & nId
        cmd.CommandText = sSql
        cmd.Connection = cnn
        cmd.CommandType = CommandType.Text
        dr = cmd.ExecuteReader
        ' With no matching row, a message is shown, the code box is emptied and focused, and the
        ' other boxes stay blank from Pulisci_Campi.
        If dr.HasRows Then
            ' If several rows matched, each one overwrites the boxes, so the last row read is the
            ' one left on screen.
            While dr.Read
                If Not IsDBNull(dr("Codice")) Then txtCodiceAgenzia.Text = dr("codice")
                If Not IsDBNull(dr("RagSoc")) Then txtRagSoc.Text = dr("RagSoc")
                If Not IsDBNull(dr("Indirizzo")) Then txtIndirizzo.Text = dr("Indirizzo")
                If Not IsDBNull(dr("Cap")) Then txtCap.Text = dr("CAP")
                If Not IsDBNull(dr("Comune")) Then txtComune.Text = dr("Comune")
                If Not IsDBNull(dr("Provincia")) Then txtPr.Text = dr("Provincia")
                If Not IsDBNull(dr("Regione")) Then txtRegione.Text = dr("Regione")
                If Not IsDBNull(dr("Email")) Then txtEmail.Text = dr("Email")
                If Not IsDBNull(dr("Fax")) Then txtFax.Text = dr("Fax")
                If Not IsDBNull(dr("Piva")) Then txtPiva.Text = dr("Piva")
                If Not IsDBNull(dr("Sito")) Then txtSito.Text = dr("Sito")
                If Not IsDBNull(dr("Telefono")) Then txtTel1.Text = dr("Telefono")
                If Not IsDBNull(dr("Telefono2")) Then txtTel2.Text = dr("Telefono2")
                If Not IsDBNull(dr("Sezione")) Then txtSezione.Text = dr("Sezione")
                If Not IsDBNull(dr("IdAgenziaAlnerel")) Then txtIdAgenzia.Text = dr("IdAgenziaAlnerel")
            End While
        Else
            MsgBox("Agenzia non presente con il codice selezionato", MsgBoxStyle.Critical, "Attenzione...")
            txtCodiceAgenzia.Text = ""
            txtCodiceAgenzia.Focus()
        End If

        Finally
        ' The reader is closed before its connection, on both the found and the not-found paths.
        If dr IsNot Nothing Then dr.Close()
        cnn.Close()
        End Try
    End Sub

    Private Sub btnMandati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMandati.Click
        Dim sSql As String
        ' txtIdAgenzia is filled only by cerca_agenzia, so a numeric, non-zero value there means
        ' an agency has been loaded.
        If IsNumeric(txtIdAgenzia.Text) Then
            If CLng(txtIdAgenzia.Text) = 0 Then
                MsgBox("Nessuna Agenzia Selezionata", MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            End If
        Else
            MsgBox("Nessuna Agenzia Selezionata", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If
        ' Mandates are read through GetRemoteConnectionString, so nothing is set up unless
        ' ConnessioneRemotaAttiva is True.
        If Not ConnessioneRemotaAttiva Then
            MsgBox("Impossibile collegari al server", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If
        AddColumnsElenco(XfrmElenco.grdElenco, 0, "Data", "Data", 80, FormatType.DateTime, "", DevExpress.XtraGrid.ColumnSortMode.Default, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 1, "Mandato", "TipoMandato", 50, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 1, "Tipo Scuola", "TipoScuola", 50, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 2, "Editore", "Editore", 50, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 3, "Pr.", "ZONA", 50, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        ' Style 103 makes SQL Server return the date as dd/mm/yyyy text. The CASE expressions turn
        ' the one-letter DISPRO and TIPSCU codes into labels, and any other code becomes 'Non
        ' Selezionato'.
        sSql = "SELECT convert(char(10),RaggDistrProm.DATA,103) as Data ,Editore,"
        sSql = sSql & " TipoMandato ="
        sSql = sSql & " Case RaggDistrProm.DISPRO"
        sSql = sSql & " WHEN 'P' THEN 'Promotore'"
        sSql = sSql & " WHEN 'D' THEN 'Distributore'"
        sSql = sSql & " ELSE 'Non Selezionato'"
        sSql = sSql & " END,"
        sSql = sSql & " TipoScuola ="
        sSql = sSql & "   Case RaggDistrProm.TIPSCU"
        sSql = sSql & "  WHEN 'T' THEN 'Tutte'"
        sSql = sSql & "  WHEN 'M' THEN 'Medie'"
        sSql = sSql & "  WHEN 'E' THEN 'Elementari'"
        sSql = sSql & "  ELSE 'Non Selezionato'"
        sSql = sSql & " End"
        sSql = sSql & " , RaggDistrProm.ZONA"
        sSql = sSql & " FROM RaggDistrProm INNER JOIN Editori ON RaggDistrProm.CODED = Editori.CODED"
        ' Mandates are matched on the agency's Codice from the detail box, not on its id. Val
        ' turns an empty or non-numeric code into 0.
        sSql = sSql & " where CODICE = " & Val(txtCodiceAgenzia.Text)
        sSql = sSql & " order by Zona"
        XfrmElenco.lblTitolo.Text = "Elenco Mandati Agenzia: " & txtRagSoc.Text
        XfrmElenco.cnnGriglia = GetRemoteConnectionString()
        XfrmElenco.queryGriglia = sSql
        XfrmElenco.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Only direct children of grpDettaglio are reset. DateEdit derives from TextEdit, so a date
    ''' box is first emptied and then given "00/00/00". The order of the two checks decides its
    ''' final text.
    ''' </summary>
    Private Sub Pulisci_Campi()
        For Each ctlGroup As Control In Me.grpDettaglio.Controls
            If TypeOf ctlGroup Is TextEdit Then
                Dim oText As TextEdit = CType(ctlGroup, TextEdit)
                oText.Text = ""
            End If
            If TypeOf ctlGroup Is DateEdit Then
                Dim oText As DateEdit = CType(ctlGroup, DateEdit)
                oText.Text = "00/00/00"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets up the shared picker grid before showing it modally. The picker hands the chosen row
    ''' back in RigaGriglia, in the column order given here.
    ''' </summary>
    Private Sub txtFiltraPr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFiltraPr.Click
        AddColumnsGridRicerca(0, "id", "IdProvincia", 80, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        ' Lists only provinces that appear in AgenzieProvince. Distinct removes the repeats caused
        ' by several agencies sharing a province.
        Dim sSql As String = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia"
        sSql = sSql & " FROM Province INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"
        sSql = sSql & " ORDER BY Province.NomeProvincia"
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = sSql
        frmGriglia.nomefileVisualizzazione = "lstAgenzie"
        frmGriglia.ShowDialog()
        ' Only a first value other than "0" is applied. The province name is shown, and the id
        ' goes into Tag for Carica_Griglia to read through Val.
        If RigaGriglia(0) <> "0" Then
            txtFiltraPr.Text = RigaGriglia(2)
            txtFiltraPr.Tag = RigaGriglia(0)
        End If
    End Sub

    ''' <summary>
    ''' Same picker flow as the province filter. Index 0 (IdSezAlnerel) goes to Tag and index 1
    ''' (RagSoc) to the visible text.
    ''' </summary>
    Private Sub txtFiltraSezione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFiltraSezione.Click
        AddColumnsGridRicerca(0, "IdSezAlnerel", "IdSezAlnerel", 180, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Descrizione", "RagSoc", 400, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Dim sSql As String = "SELECT [IdSezAlnerel],[RagSoc] FROM [Sezioni] Order By RagSoc"
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = sSql
        frmGriglia.nomefileVisualizzazione = "lstSezioni"
        frmGriglia.ShowDialog()
        If RigaGriglia(0) <> "0" Then
            txtFiltraSezione.Tag = RigaGriglia(0)
            txtFiltraSezione.Text = RigaGriglia(1)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same loaded-agency and remote-connection checks as btnMandati, but filters members
    ''' by the agency id rather than by its Codice.
    ''' </summary>
    Private Sub btnSoci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoci.Click
        Dim sSql As String
        If IsNumeric(txtIdAgenzia.Text) Then
            If CLng(txtIdAgenzia.Text) = 0 Then
                MsgBox("Nessuna Agenzia Selezionata", MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            End If
        Else
            MsgBox("Nessuna Agenzia Selezionata", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        If Not ConnessioneRemotaAttiva Then
            MsgBox("Impossibile collegari al server", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If
        AddColumnsElenco(XfrmElenco.grdElenco, 0, "N°Tess.", "NumTessera", 70, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 1, "Socio", "NomeSocio", 200, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 2, "Qualifica", "DescQualifica", 150, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        ' The displayed name is the trimmed surname, a space and the first name. Rows are ordered
        ' by surname.
        sSql = "Select SocioAlnerel.NumTessera, (ltrim(rtrim(SocioAlnerel.Cognome)) + ' ' + SocioAlnerel.Nome) As NomeSocio, Qualifiche.DescQualifica"
        sSql = sSql & " FROM SocioAlnerel INNER JOIN"
        sSql = sSql & " SocioAgenzie ON SocioAlnerel.idSocio = SocioAgenzie.IdSocio LEFT OUTER JOIN"
        sSql = sSql & " Qualifiche ON SocioAgenzie.IdQualifica = Qualifiche.IdQualifica"
        ' isnull maps a null Annullato to '', so only rows marked 'A' are excluded.
        ' txtIdAgenzia.Text is already known to be numeric and non-zero here.
        sSql = sSql & " Where isnull(Annullato,'')<>'A' And SocioAgenzie.IdAgenzia=" & txtIdAgenzia.Text
        sSql = sSql & " Order by Cognome"
        XfrmElenco.lblTitolo.Text = "Elenco Soci Agenzia: " & txtRagSoc.Text
        XfrmElenco.cnnGriglia = GetRemoteConnectionString()
        XfrmElenco.queryGriglia = sSql
        XfrmElenco.ShowDialog(Me)
    End Sub

    Private Sub btnNuovaRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaRicerca.Click
        'svuoto i filtri
        txtFiltraPr.Text = ""
        txtFiltraSezione.Text = ""
        ' Empty tags count as no filter in Carica_Griglia: Trim gives "" for the section and Val
        ' gives 0 for the province. The detail boxes are left as they are.
        txtFiltraPr.Tag = ""
        txtFiltraSezione.Tag = ""
        gridVista.DataSource = Nothing
    End Sub

    Private Sub btnFiltra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltra.Click
        Carica_Griglia()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the two filter tags. It is called only from btnFiltra.
    ''' </summary>
    Private Sub Carica_Griglia()
        Dim sSql, sBlank As String
        Dim sFiltro As String = ""
        sBlank = ""
        ' The wait cursor is reset to the default after the Try block, so this happens whether the
        ' load succeeds or fails.
        Me.Cursor = Cursors.WaitCursor
        sSql = "SELECT AgenzieAlnerel.IdAgenziaAlnerel, AgenzieAlnerel.IdSezione, AgenzieAlnerel.Data, AgenzieAlnerel.DisPro, AgenzieAlnerel.Codice, AgenzieAlnerel.CodAgg, "
        sSql = sSql & " AgenzieAlnerel.CodCli, AgenzieAlnerel.RagSoc, AgenzieAlnerel.Indirizzo, AgenzieAlnerel.Cap, AgenzieAlnerel.IdComune, AgenzieAlnerel.IdProvincia, "
        sSql = sSql & " AgenzieAlnerel.IdRegione, AgenzieAlnerel.Piva, AgenzieAlnerel.Telefono, AgenzieAlnerel.Telefono2, AgenzieAlnerel.Fax, AgenzieAlnerel.Email, AgenzieAlnerel.Sito, "
        sSql = sSql & " AgenzieAlnerel.Note, AgenzieAlnerel.Flag_dg, AgenzieAlnerel.FlagSta, AgenzieAlnerel.Adoz, AgenzieAlnerel.ggAper, AgenzieAlnerel.OraAper, AgenzieAlnerel.Memo1, "
        sSql = sSql & " AgenzieAlnerel.MemoPro, AgenzieAlnerel.Esport, AgenzieAlnerel.Controllo, AgenzieAlnerel.ContEsport, AgenzieAlnerel.TipoExportScuola, "
        sSql = sSql & " AgenzieAlnerel.ContEsportTrend, AgenzieAlnerel.FlagDistretti, isnull(Sezioni.RagSoc,'')  AS Sezione"
        sSql = sSql & " FROM         AgenzieAlnerel LEFT OUTER JOIN"
        sSql = sSql & " Sezioni ON AgenzieAlnerel.IdSezione = Sezioni.IdSezAlnerel LEFT OUTER JOIN"
        sSql = sSql & " Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia INNER JOIN"
        sSql = sSql & " Regioni ON Province.IDRegione = Regioni.IDRegione ON AgenzieAlnerel.IdComune = Comuni.IDComune"


        ' The two filters are tested differently. Any non-blank section Tag adds a clause, while a
        ' province Tag adds one only when Val gives a non-zero number. For example, section 3 with
        ' province 12 gives " AgenzieAlnerel.IdSezione =3 And  AgenzieAlnerel.IdProvincia= 12 And
        ' " before the cut.
        If Trim(txtFiltraSezione.Tag) <> "" Then
            sFiltro = sFiltro & " AgenzieAlnerel.IdSezione =" & Val(txtFiltraSezione.Tag) & " And "
        End If
        If Val(txtFiltraPr.Tag) <> 0 Then
            sFiltro = sFiltro & " AgenzieAlnerel.IdProvincia= " & Val(txtFiltraPr.Tag) & " And "
        End If
        sFiltro = sFiltro & sBlank
        ' Each clause ends in " And ", and cutting the last 4 characters leaves a trailing space.
        ' For example, " AgenzieAlnerel.IdProvincia= 12 And " becomes "
        ' AgenzieAlnerel.IdProvincia= 12 ", which is harmless before " Order By".
        If Trim(sFiltro) <> "" Then sSql = sSql & " Where " & Mid(sFiltro, 1, Len(sFiltro) - 4)
        sSql = sSql & " Order By RagSoc"
        ' The focused row is reset before the data source is replaced.
        grdVista.FocusedRowHandle = 0
        'Carica dataset
        Try
            Dim ds As New DataSet()
            Dim da As New SqlDataAdapter(sSql, GetConnectionString)
            ' The table name passed to Fill must match the name read back on the next line, or the
            ' grid would be bound to Nothing.
            da.Fill(ds, "AgenziaAlnerel")
            gridVista.DataSource = ds.Tables("AgenziaAlnerel")
        Catch ex As Exception
            ' Query or connection errors are shown as a message, and the grid keeps whatever it
            ' was bound to before.
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills RigaGriglia from the row picked by RilevaIndiceToGrid when that value is above 0.
    ''' Otherwise it uses the focused row, and when no row is focused it empties the list. Unlike a
    ''' row click, it does not load the detail boxes.
    ''' </summary>
    Private Sub gridVista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVista.Click
        Dim iIndice As String
        iIndice = RilevaIndiceToGrid(grdVista.GetSelectedRows)
        If iIndice > 0 Then
            ShowDataRow(grdVista.GetDataRow(iIndice), "", System.Drawing.Color.White)
        Else
            ' A negative handle means no data row is focused, so Nothing is passed and RigaGriglia
            ' ends up empty.
            If grdVista.FocusedRowHandle >= 0 Then
                ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "Focused Row: ", System.Drawing.Color.Yellow)
            Else
                ShowDataRow(Nothing, "Riga non selezionata", System.Drawing.Color.DeepSkyBlue)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is cleared before anything else, so a Nothing row leaves RigaGriglia empty. Later
    ''' reads of RigaGriglia(0) depend on this.
    ''' </summary>
    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As Color)
        RigaGriglia.Clear()
        If IsNothing(dr) Then Exit Sub
        ' Values are taken by position from the DataRow, not by the grid column fields. With 3
        ' grid columns this copies IdAgenziaAlnerel, IdSezione and Data.
        For i As Integer = 0 To grdVista.Columns.Count - 1
            RigaGriglia.Add(dr(i).ToString)
        Next
    End Sub
    Private Sub grdVista_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles grdVista.RowClick
        ' Stops on an empty grid, where there is no row to read.
        If grdVista.RowCount = 0 Then Exit Sub
        ShowDataRow(grdVista.GetDataRow(e.RowHandle), "", System.Drawing.Color.White)
        ' RigaGriglia(0) is the first column of the SELECT in Carica_Griglia (IdAgenziaAlnerel),
        ' so moving that column changes which value is looked up.
        cerca_agenzia(RigaGriglia(0))
    End Sub

    ''' <summary>
    ''' Closing here also runs FormClosing, which decrements the child-form counter.
    ''' </summary>
    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

End Class
