' Lets the user filter schools by province, town, school type and adoption status, list them in a
' grid, and see the focused school's details. The rows Carica_Griglia loads are first limited to
' the provinces and school types that Cerca_TipoScuola derives for the current agency. The picker
' dialogs (frmGriglia) return the chosen row through the shared RigaGriglia list, and the chosen
' ids are kept in each filter box's Tag. A grid focus change sends the row through ShowDataRow
' into RigaGriglia, then on to cerca, which fills the detail boxes. The two list buttons build a
' query for XfrmElenco from the loaded school code.
Imports System.Data.sqlclient
Imports System.Data.OleDb

Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Data
Imports DevExpress.Utils


Public Class XfrmScuole


    ''' <summary>
    ''' Closes the form, which in turn runs the FormClosing handler.
    ''' </summary>
    Private Sub tbEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs each time the form becomes active, so a form the user restored is maximized again when
    ''' it regains focus.
    ''' </summary>
    Private Sub XfrmScuole_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub XfrmScuole_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The shared m_ChildFormNumber counter is decremented on every close except one caused by
        ' the MDI parent closing.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1

        End If
    End Sub


    ''' <summary>
    ''' Keys.Escape has the value 27, so ChrW gives the Esc character that KeyPress reports in
    ''' KeyChar.
    ''' </summary>
    Private Sub XfrmScuole_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'verifica tasto Esc
        If CStr(e.KeyChar) = ChrW(Keys.Escape).ToString Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Places the form at the top-left corner; if TestConnessione returns False the form closes
    ''' before any query runs.
    ''' </summary>
    Private Sub XfrmScuole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Top = 0
        Me.Left = 0
        If TestConnessione() = False Then
            Me.Close()
        End If
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------------------
    'copia i valori della riga selezionata nel datagrid in RigaGriglia
    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As System.Drawing.Color)
        Dim intI As Integer
        RigaGriglia.Clear()
        If IsNothing(dr) Then Exit Sub
        For intI = 0 To grdVista.Columns.Count - 1
            RigaGriglia.Add(dr(intI).ToString())
        Next

    End Sub
    '--------------------------------------------------------------------------------------------------------------------------------------
    Private Sub cerca(ByVal strCodice As String)
        Dim strCst As String
        Dim cn As SqlClient.SqlConnection
        Dim cmd As SqlClient.SqlCommand
        Dim rs As SqlClient.SqlDataReader
        Dim s As String
        strCst = GetConnectionString()
        cn = New SqlClient.SqlConnection(strCst)
        cmd = New SqlClient.SqlCommand()

        ' Apro la connessione.
        cn.Open()

        '   Create a SQL string per la ricerca richiesta
        s = "SELECT Scuole.CodScuola, Scuole.ExCodice, Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Frazione, Scuole.Cap, Comuni.Comune, Province.Provincia, "
        s = s & " Regioni.Regione, Scuole.Telefono, Scuole.Telefono2, Scuole.Fax, Scuole.Email, Scuole.Sito, Scuole.CodSede, Scuole.TipoIstituto, TipiScuola.DescTipoScuola,"
        s = s & " (SELECT COUNT(*) AS TotAdo FROM Adozioni WHERE ((Adozioni.CodTipoScuola IN ('EE','E1','MM','M1') AND Adozioni.Classe='1') OR (Adozioni.CodTipoScuola Not IN ('EE','E1','MM','M1') AND Adozioni.Classe IN ('1','3'))) And Scuole.CodScuola = Adozioni.CodScuola ) As TotAdo"
        ' The RIGHT OUTER JOIN keeps schools that have no matching type. The inner-joined
        ' town/province/region chain is LEFT joined as a unit, so a school without a town still
        ' returns a row with null place columns.
        s = s & " FROM TipiScuola RIGHT OUTER JOIN"
        s = s & " Scuole ON TipiScuola.CodTipoSc = Scuole.TipoIstituto LEFT OUTER JOIN"
        s = s & " Province INNER JOIN"
        s = s & " Comuni ON Province.IDProvincia = Comuni.IDProvincia INNER JOIN"
        s = s & " Regioni ON Province.IDRegione = Regioni.IDRegione ON Scuole.IdComune = Comuni.IDComune"
        s = s & " Where CodScuola=@CodScuola"

        cmd.CommandText = s
        cmd.Connection = cn
        cmd.CommandType = CommandType.Text
        ' If turns a Nothing code into an empty string, so the parameter never carries a null
        ' value.
        cmd.Parameters.AddWithValue("@CodScuola", If(strCodice, ""))

        rs = cmd.ExecuteReader()

        ' The detail fields are cleared first, so a NULL column leaves its field empty.
        If rs.HasRows Then
            Pulisci_Campi()
            ' If several rows matched, each one overwrites the boxes, and the last row read wins.
            Do While rs.Read
                If Not IsDBNull(rs("CodScuola")) Then
                    txtMeccanografico.Text = rs("CodScuola")
                End If
                If Not IsDBNull(rs("CodSede")) Then
                    txtCodSede.Text = rs("CodSede")
                End If
                If Not IsDBNull(rs("NomeScuola")) Then
                    txtDenominazione.Text = rs("NomeScuola")
                End If
                If Not IsDBNull(rs("Indirizzo")) Then
                    txtIndirizzo.Text = rs("Indirizzo")
                End If
                If Not IsDBNull(rs("Cap")) Then
                    ' The test uses "Cap" and the read uses "CAP". SqlDataReader falls back to a
                    ' case-insensitive name lookup, so both reach the same column.
                    txtCap.Text = rs("CAP")
                End If
                If Not IsDBNull(rs("Comune")) Then
                    txtComune.Text = rs("Comune")
                End If
                If Not IsDBNull(rs("Provincia")) Then
                    txtPr.Text = rs("Provincia")
                End If
                If Not IsDBNull(rs("Regione")) Then
                    txtRegione.Text = rs("Regione")
                End If
                If Not IsDBNull(rs("Email")) Then
                    txtEmail.Text = rs("Email")
                End If
                If Not IsDBNull(rs("Fax")) Then
                    txtFax.Text = rs("Fax")
                End If
                If Not IsDBNull(rs("Sito")) Then
                    txtSito.Text = rs("Sito")
                End If
                If Not IsDBNull(rs("Telefono")) Then
                    txtTel1.Text = rs("Telefono")
                End If
                If Not IsDBNull(rs("Telefono2")) Then
                    txtTel2.Text = rs("Telefono2")
                End If
                If Not IsDBNull(rs("Frazione")) Then
                    txtFrazione.Text = rs("Frazione")
                End If
                If Not IsDBNull(rs("Sito")) Then
                    txtSito.Text = rs("Sito")
                End If
                If Not IsDBNull(rs("ExCodice")) Then
                    txtExCodice.Text = rs("ExCodice")
                End If
                If Not IsDBNull(rs("DescTipoScuola")) Then
                    txtDescTipoScuola.Text = rs("DescTipoScuola")
                End If
                If Not IsDBNull(rs("TotAdo")) Then
                    ' TotAdo is an integer count; it is converted implicitly when assigned to
                    ' Text.
                    txtTotAdo.Text = rs("TotAdo")
                End If

            Loop
        Else
            ' In the not-found branch only the code box is cleared and focused; the other detail
            ' boxes keep whatever they showed before.
            MsgBox("Scuola non presente in archivio", MsgBoxStyle.Critical, "Attenzione...")
            txtMeccanografico.Text = ""
            txtMeccanografico.Focus()
        End If
        ' The reader is closed before the connection that it uses.
        rs.Close()
        cn.Close()

    End Sub

    ''' <summary>
    ''' Blanks the detail boxes without touching the filters or the grid.
    ''' </summary>
    Private Sub tbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Pulisci_Campi()
    End Sub


    ''' <summary>
    ''' Only direct children of grpDettaglio are visited, so a TextEdit inside a nested container is
    ''' not cleared. TypeOf also matches controls derived from TextEdit.
    ''' </summary>
    Private Sub Pulisci_Campi()
        For Each ctrControlli As Control In grpDettaglio.Controls
            If TypeOf ctrControlli Is TextEdit Then
                Dim txtPulisci As TextEdit = ctrControlli
                txtPulisci.Text = ""
            End If
        Next
    End Sub


    ''' <summary>
    ''' Requires a loaded school (a non-empty code box). It sets up five columns in XfrmElenco's
    ''' grid, indexed 0 to 4, bound by field name to the five columns that the query selects.
    ''' </summary>
    Private Sub btnScuole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScuole.Click
        If txtMeccanografico.Text = "" Then
            MsgBox("Nessuna Scuola Selezionata", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If
        Dim s As String

        AddColumnsElenco(XfrmElenco.grdElenco, 0, "TipoScuola", "DescTipoScuola", 130, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 1, "Corso", "DescCorso", 200, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 2, "Sez", "Sezione", 25, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 3, "Cl", "Classe", 25, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 4, "Alunni", "Alunni", 30, FormatType.Numeric, "", DevExpress.XtraGrid.ColumnSortMode.Value, True, False, 0)

        ' The RIGHT OUTER JOIN from MappaScuola keeps every section/class row even when no
        ' type/course combination matches; DescTipoScuola and DescCorso are then null.
        s = "SELECT TipiScuola.DescTipoScuola, CombinazioniTipoSprSpe.Descrizione AS DescCorso, MappaScuola.Sezione, MappaScuola.Classe, MappaScuola.Alunni"
        s = s & " FROM TipiScuola INNER JOIN CombinazioniTipoSprSpe ON TipiScuola.CodTipoSc = CombinazioniTipoSprSpe.CodTipoSc RIGHT OUTER JOIN"
        s = s & " MappaScuola ON CombinazioniTipoSprSpe.CodSpe = MappaScuola.CodSpe AND CombinazioniTipoSprSpe.CodSpr = MappaScuola.CodSpr AND "
        s = s & " CombinazioniTipoSprSpe.CodTipoSc = MappaScuola.TipoScuola"
        ' Single quotes in the code are doubled so the value stays inside the SQL string literal.
        s = s & " Where MappaScuola.CodScuola='" & Replace(txtMeccanografico.Text, "'", "''") & "'"
        s = s & " ORDER BY MappaScuola.CodScuola, DescCorso, MappaScuola.Sezione, MappaScuola.Classe"


        XfrmElenco.lblTitolo.Text = "Elenco Sezioni/Classi della scuole: " & txtDenominazione.Text
        ' XfrmElenco receives the connection string and the query before it is shown modally, with
        ' this form as owner.
        XfrmElenco.cnnGriglia = GetConnectionString()
        XfrmElenco.queryGriglia = s
        XfrmElenco.ShowDialog(Me)

    End Sub


    ''' <summary>
    ''' Province picker. It lists each province that appears in AgenzieProvince for any agency, with
    ''' DISTINCT removing repeats. Column order fixes RigaGriglia: 0 is IdProvincia and 2 is
    ''' NomeProvincia.
    ''' </summary>
    Private Sub txtFiltraPr_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFiltraPr.ButtonClick
        Dim s As String
        AddColumnsGridRicerca(0, "id", "IdProvincia", 80, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        s = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia"
        s = s & " FROM Province INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"
        s = s & " ORDER BY Province.NomeProvincia"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = s
        frmGriglia.nomefileVisualizzazione = "lstAgenzie"

        frmGriglia.ShowDialog()
        ' A first element of "0" is treated as "nothing chosen", and the filters are left
        ' unchanged.
        If RigaGriglia(0) <> "0" Then
            ' A different province clears the chosen town, which belongs to the old one.
            If CStr(txtFiltraPr.Tag) <> CStr(RigaGriglia(0)) Then
                txtFiltraComune.Text = ""
                txtFiltraComune.Tag = ""
            End If
            txtFiltraPr.Text = RigaGriglia(2)
            ' The Tag holds the numeric id that Carica_Griglia and the town picker read; the Text
            ' shows only the name.
            txtFiltraPr.Tag = RigaGriglia(0)
        End If
    End Sub

    ''' <summary>
    ''' School-type picker. SELECT * means RigaGriglia positions follow the table's own column
    ''' order. The Tag takes element 2 and the Text element 1, and Carica_Griglia compares that Tag
    ''' with Scuole.TipoIstituto.
    ''' </summary>
    Private Sub txtFiltraTipiScuola_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFiltraTipiScuola.ButtonClick
        Dim s As String
        AddColumnsGridRicerca(0, "Tipo", "CodTipoSc", 180, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Descrizione", "DescTipoScuola", 400, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Elenco", "ElencoTipiScuola", 100, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        s = "SELECT * FROM TipiScuola Order By CodTipoSc"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = s
        frmGriglia.nomefileVisualizzazione = "lstTipiScuola"

        frmGriglia.ShowDialog()
        If RigaGriglia(0) <> "0" Then
            txtFiltraTipiScuola.Tag = RigaGriglia(2)
            txtFiltraTipiScuola.Text = RigaGriglia(1)
        End If
    End Sub

    Private Sub btnFiltra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltra.Click
        Carica_Griglia()
    End Sub

    ''' <summary>
    ''' Builds the list query in two parts: the agency clause from Cerca_TipoScuola, then the user's
    ''' filters. Each filter piece ends with " And ", and the last four characters are cut once at
    ''' the end.
    ''' </summary>
    Private Sub Carica_Griglia()
        Dim s As String
        Dim strCondizione As String = ""
        Dim WhereAgenzia As String = ""

        Me.Cursor = Cursors.WaitCursor
        s = "SELECT Scuole.CodScuola, Scuole.CodSede,Scuole.NomeScuola, Scuole.Indirizzo, Comuni.Comune,Province.Provincia,"
        s = s & "(SELECT COUNT(*) AS TotAdo FROM Adozioni WHERE ((Adozioni.CodTipoScuola IN ('EE','E1','MM','M1') AND Adozioni.Classe='1') OR (Adozioni.CodTipoScuola Not IN ('EE','E1','MM','M1') AND Adozioni.Classe IN ('1','3'))) And Scuole.CodScuola = Adozioni.CodScuola ) AS TotAdo   "
        s = s & "FROM Scuole LEFT OUTER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune LEFT OUTER JOIN Province ON Scuole.IdProvincia = Province.IDProvincia "

        WhereAgenzia = Cerca_TipoScuola()
        If WhereAgenzia.Trim <> "" Then
            ' The agency clause ends with " Or ", and its last four characters are removed. For
            ' example, " (Scuole.IdProvincia=5) Or " becomes " (Scuole.IdProvincia=5) ". The
            ' parentheses keep the ORs grouped when the user filters are ANDed after them.
            s = s & "Where (" & Mid(WhereAgenzia, 1, Len(WhereAgenzia) - 4) & " ) "
        End If

        If Trim(txtFiltraTipiScuola.Tag) <> "" Then
            strCondizione = strCondizione & " Scuole.TipoIstituto ='" & Trim(Replace(txtFiltraTipiScuola.Tag, "'", "''")) & "' And "
        End If
        ' Val turns an empty or non-numeric Tag into 0, so an unset province adds no condition. A
        ' set one is written into the SQL as a number.
        If Val(txtFiltraPr.Tag) <> 0 Then
            strCondizione = strCondizione & " Scuole.IdProvincia= " & Val(txtFiltraPr.Tag) & " And "
        End If

        If Val(txtFiltraComune.Tag) <> 0 Then
            strCondizione = strCondizione & " Scuole.IdComune= " & Val(txtFiltraComune.Tag) & " And "
        End If

        ' Repeats the TotAdo count as a condition, so only schools with at least one counted
        ' adoption remain.
        If chkSoloAdottati.Checked = True Then
            strCondizione = strCondizione & " (SELECT COUNT(*) AS TotAdo FROM Adozioni WHERE ((Adozioni.CodTipoScuola IN ('EE','E1','MM','M1') AND Adozioni.Classe='1') OR (Adozioni.CodTipoScuola Not IN ('EE','E1','MM','M1') AND Adozioni.Classe IN ('1','3'))) And Scuole.CodScuola = Adozioni.CodScuola)<>0  And "
        End If

        If Trim(strCondizione) <> "" Then
            ' The user filters join with And after an existing agency Where, or start their own
            ' Where when the agency clause is empty.
            If WhereAgenzia.Trim <> "" Then
                ' For " Scuole.IdProvincia= 12 And ", cutting four characters drops "And " and
                ' leaves " Scuole.IdProvincia= 12 ".
                s = s & " And " & Mid(strCondizione, 1, Len(strCondizione) - 4)
            Else
                s = s & " Where " & Mid(strCondizione, 1, Len(strCondizione) - 4)
            End If
        End If

        s = s & " Order By NomeScuola"

        ' A failure while filling the table is shown in a message box; the cursor is reset in
        ' either case because the reset follows the Try block.
        Try
            Dim ds As DataSet
            Dim da As SqlClient.SqlDataAdapter

            ds = New DataSet
            da = New SqlClient.SqlDataAdapter(s, GetConnectionString())
            da.Fill(ds, "Scuole")
            gridVista.DataSource = ds.Tables("Scuole")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the three filter boxes with their Tags and unbinds the grid. The adopted-only check
    ''' box and the detail boxes are left as they were.
    ''' </summary>
    Private Sub btnNuovaRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaRicerca.Click
        txtFiltraComune.Text = ""
        txtFiltraPr.Text = ""
        txtFiltraTipiScuola.Text = ""
        txtFiltraComune.Tag = ""
        txtFiltraPr.Tag = ""
        txtFiltraTipiScuola.Tag = ""
        gridVista.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' RigaGriglia is refreshed first because cerca reads the school code from its element 0.
    ''' </summary>
    Private Sub grdVista_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdVista.FocusedRowChanged
        ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "", System.Drawing.Color.White)

        ' DevExpress uses negative handles for group rows and invalid positions. Those clear the
        ' details instead of querying.
        If grdVista.FocusedRowHandle >= 0 And grdVista.FocusedRowHandle <= grdVista.DataRowCount Then

            cerca(RigaGriglia(0))

        Else
            Pulisci_Campi()
        End If
    End Sub

    ''' <summary>
    ''' Town picker for the agencies' provinces. Its SELECT order sets RigaGriglia: 0 is IDComune, 1
    ''' is IDProvincia, 2 is Comune and 5 is NomeProvincia.
    ''' </summary>
    Private Sub txtFiltraComune_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFiltraComune.ButtonClick
        Dim s As String
        AddColumnsGridRicerca(0, "idComune", "idComune", 80, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Comune", "Comune", 180, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Sigla", "CodiceComuneDiNascita", 80, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Cap", "CAP", 80, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Provincia", "NomeProvincia", 80, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(5, "Regione", "Regione", 150, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        s = "SELECT Distinct Comuni.IDComune, Comuni.IDProvincia, Comuni.Comune, Comuni.CodiceComuneDiNascita, Comuni.CAP, Province.NomeProvincia, Regioni.Regione, Regioni.IDRegione"
        s = s & " FROM ((Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia) INNER JOIN Regioni ON Province.IDRegione = Regioni.IDRegione) "
        s = s & " INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"

        ' When a province is chosen, only its towns are listed; an empty Tag gives Val 0 and no
        ' restriction.
        If CLng(Val(txtFiltraPr.Tag)) <> 0 Then
            s = s & " Where Comuni.IDProvincia=" & CLng(txtFiltraPr.Tag)
        End If

        s = s & " ORDER BY Comuni.Comune;"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = s
        frmGriglia.nomefileVisualizzazione = "lstComuni"

        frmGriglia.ShowDialog()
        ' Choosing a town also sets the province text and id, so the two filters cannot point at
        ' different provinces.
        If RigaGriglia(0) <> "0" Then
            txtFiltraPr.Text = RigaGriglia(5)
            txtFiltraComune.Text = RigaGriglia(2)
            txtFiltraPr.Tag = RigaGriglia(1)
            txtFiltraComune.Tag = RigaGriglia(0)
        End If
    End Sub

    ''' <summary>
    ''' Builds one OR term per province linked to Agenzia.IdAgenzia. Each term opens with
    ''' "(Scuole.IdProvincia=n", and strSqlScuola closes the parenthesis. With no rows the result is
    ''' empty, and Carica_Griglia adds no agency filter.
    ''' </summary>
    Private Function Cerca_TipoScuola() As String
        Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(GetConnectionString())
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        Dim rs As SqlClient.SqlDataReader
        Dim strSqlScuola As String = ""
        Dim s As String
        Dim Idprc As Long
        Dim ee As Boolean
        Dim mm As Boolean
        Dim su As Boolean
        Dim WhereScuola As String = ""

        ' The flags are converted to int and summed per province, so a province becomes enabled
        ' for a group when any of its rows sets that flag.
        s = "SELECT AgenzieProvince.IdProvincia,sum(convert(int,AgenzieProvince.ScuoleSU)) AS SU,sum(convert(int,AgenzieProvince.ScuoleMM)) AS MM,sum(convert(int,AgenzieProvince.ScuoleEE)) AS EE"
        s = s & " From AgenzieProvince "
        s = s & " Where AgenzieProvince.IdAgenzia=" & Agenzia.IdAgenzia
        s = s & " GROUP BY AgenzieProvince.IdProvincia"

        cn.Open()
        cmd.CommandType = CommandType.Text
        cmd.CommandText = s
        ' Allows the query up to 120 seconds instead of the default 30.
        cmd.CommandTimeout = 120
        cmd.Connection = cn
        rs = cmd.ExecuteReader()
        If rs.HasRows = True Then
            Do While rs.Read
                Idprc = rs("IdProvincia")
                If rs("EE") > 0 Then
                    ee = True
                Else
                    ee = False
                End If
                If rs("MM") > 0 Then
                    mm = True
                Else
                    mm = False
                End If
                If rs("SU") > 0 Then
                    su = True
                Else
                    su = False
                End If
                ' The eight flag combinations each map to one TipoIstituto restriction. When all
                ' three are set, only the closing parenthesis is added and the whole province
                ' passes.
                If ee = True And mm = True And su = True Then
                    strSqlScuola = ")"
                End If
                If ee = True And mm = True And su = False Then
                    strSqlScuola = " And TipoIstituto In ('EE','MM','1E','1M'))"

                End If
                If ee = True And mm = False And su = True Then
                    strSqlScuola = " And TipoIstituto not in ('MM','1M'))"
                End If
                ' Example: province 12 with EE sum 1 and the other sums 0 gives "
                ' (Scuole.IdProvincia=12 And TipoIstituto In ('EE','1E')) Or ".
                If ee = True And mm = False And su = False Then
                    strSqlScuola = " And TipoIstituto In ('EE','1E'))"
                End If
                If ee = False And mm = True And su = True Then
                    strSqlScuola = " And TipoIstituto not in ('EE','1E'))"
                End If
                If ee = False And mm = True And su = False Then
                    strSqlScuola = " And TipoIstituto in ('MM','1M'))"
                End If
                If ee = False And mm = False And su = True Then
                    strSqlScuola = " And TipoIstituto Not In('EE','1E' ,'MM','1M'))"
                End If
                If ee = False And mm = False And su = False Then
                    ' With no flag set, "1=0" keeps the term valid SQL while matching none of that
                    ' province's schools.
                    strSqlScuola = " And 1=0)"
                End If
                ' The trailing " Or " is left for Carica_Griglia to cut from the last term.
                WhereScuola = WhereScuola & " (Scuole.IdProvincia=" & Idprc & strSqlScuola & " Or "
            Loop
        End If
        rs.Close()
        rs.Dispose()
        cn.Close()
        Return WhereScuola
    End Function

    ''' <summary>
    ''' Lists the sub-agents linked to the loaded school through ZonaAgenti, one row per sub-agent
    ''' and publisher pair. It needs a non-empty school code.
    ''' </summary>
    Private Sub btnSubAgente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubAgente.Click

        If txtMeccanografico.Text = "" Then
            MsgBox("Nessuna Scuola Selezionata", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If
        Dim s As String

        AddColumnsElenco(XfrmElenco.grdElenco, 0, "sub-Agente", "Agente", 300, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsElenco(XfrmElenco.grdElenco, 1, "Editore", "Editore", 200, FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)


        ' ISNULL makes an empty or null phone or mobile add nothing. Without it, SQL Server would
        ' turn the whole concatenated Agente string into NULL when either value is null.
        s = " SELECT Scuole.CodScuola,(AnagraficaSubAgente.Cognome + ' ' + AnagraficaSubAgente.Nome + (case when ISNULL(AnagraficaSubAgente.Telefono,'')<>'' then ' Tel: '+AnagraficaSubAgente.Telefono else '' end) + (Case when isnull(AnagraficaSubAgente.Cellulare,'')<>'' then ' Cell: '+AnagraficaSubAgente.Cellulare else '' end)) as Agente, Editori.EDITORE as Editore"
        s = s & " FROM  Scuole INNER JOIN ZonaAgenti ON Scuole.CodScuola = ZonaAgenti.CodMeccanografico INNER JOIN"
        s = s & " AnagraficaSubAgente ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id INNER JOIN Editori ON ZonaAgenti.CodEditore = Editori.CODED"
        ' Quotes in the code are doubled to keep the literal intact, as in btnScuole_Click.
        s = s & " Where Scuole.CodScuola='" & Replace(txtMeccanografico.Text, "'", "''") & "'"
        s = s & " ORDER BY Agente,Editore"

        XfrmElenco.lblTitolo.Text = "Elenco sub-Agenti associati"
        XfrmElenco.cnnGriglia = GetConnectionString()
        XfrmElenco.queryGriglia = s
        XfrmElenco.ShowDialog(Me)
    End Sub


End Class
