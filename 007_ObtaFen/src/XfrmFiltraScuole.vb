' Lets the user narrow a school search by province, municipality and school type. On load, the
' checked province combo is filled with provinces linked in AgenzieProvince. The municipality and
' school-type pickers build a query, hand it to the shared frmGriglia dialog, and read the chosen
' row back from RigaGriglia. The municipality query reuses the provinces checked in the combo, so
' the combo must be loaded first. Accepting a new province selection clears the municipality.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class XfrmFiltraScuole

    Private Sub txtComune_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtComune.ButtonClick
        Dim sSQLricerca As String
        Dim vIdprv As Long

        AddColumnsGridRicerca(0, "idComune", "idComune", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Comune", "Comune", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Sigla", "CodiceComuneDiNascita", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Cap", "CAP", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Provincia", "NomeProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(5, "Regione", "Regione", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        sSQLricerca = "SELECT Distinct Comuni.IDComune, Comuni.IDProvincia, Comuni.Comune, Comuni.CodiceComuneDiNascita, Comuni.CAP, Province.NomeProvincia, Regioni.Regione, Regioni.IDRegione"
        sSQLricerca = sSQLricerca & " FROM ((Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia) INNER JOIN Regioni ON Province.IDRegione = Regioni.IDRegione) "
        sSQLricerca = sSQLricerca & " INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"
        ' The IN filter is added only when some, but not all, provinces are checked; with none or
        ' all checked, every province joined to AgenzieProvince is searched.
        If (cmbProvince.Properties.Items.GetCheckedValues.Count > 0) And Not (cmbProvince.Properties.Items.GetCheckedValues.Count = cmbProvince.Properties.Items.Count) Then
            sSQLricerca = sSQLricerca & " Where Comuni.IDProvincia in ("
            For Each x In cmbProvince.Properties.Items.GetCheckedValues
                ' Each checked value is converted with CLng, so only numeric identifiers go into
                ' the SQL text.
                vIdprv = CLng(x)
                sSQLricerca = sSQLricerca & vIdprv.ToString & ","
            Next
            ' Drops the trailing comma. For example, with provinces 12 and 37 checked, "in
            ' (12,37," becomes "in (12,37) ".
            sSQLricerca = Mid(sSQLricerca, 1, Len(sSQLricerca) - 1) & ") "
        End If

        ' The ORDER BY goes after the optional WHERE, so it stays valid with or without the
        ' filter.
        sSQLricerca = sSQLricerca & " ORDER BY Comuni.Comune;"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = sSQLricerca
        frmGriglia.nomefileVisualizzazione = "lstComuni"
        frmGriglia.ShowDialog()
        ' A first element of "0" is treated as no selection, and the textbox keeps its previous
        ' value. Otherwise the name goes into Text and the identifier from element 0 into Tag.
        If RigaGriglia(0) <> "0" Then
            txtComune.Text = CStr(RigaGriglia(2))
            txtComune.Tag = RigaGriglia(0)
        End If

    End Sub

    Private Sub txtTipiScuola_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTipiScuola.ButtonClick
        Dim sSQLricerca As String

        AddColumnsGridRicerca(0, "Tipo", "CodTipoSc", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Descrizione", "DescTipoScuola", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Elenco", "ElencoTipiScuola", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        sSQLricerca = "SELECT * FROM TipiScuola Order By CodTipoSc"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = sSQLricerca
        frmGriglia.nomefileVisualizzazione = "lstTipiScuola"
        frmGriglia.ShowDialog()
        ' On a selection, Tag takes element 2 and the visible text takes element 1 of the returned
        ' row.
        If RigaGriglia(0) <> "0" Then
            txtTipiScuola.Tag = RigaGriglia(2)
            txtTipiScuola.Text = RigaGriglia(1)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same Province to AgenzieProvince join as the municipality search, so both lists
    ''' cover the same provinces. DISTINCT collapses a province linked more than once into a single
    ''' entry. IDProvincia is the value member, which is what GetCheckedValues returns to the
    ''' municipality filter.
    ''' </summary>
    Private Sub CaricaCombo()
        Dim objDS As New DataSet
        Dim adpNews As SqlDataAdapter
        Dim cnnTemp As SqlConnection
        Dim sSQL As String = ""

        cnnTemp = New SqlConnection(GetConnectionString())
        Try
            cnnTemp.Open()
            sSQL = "SELECT Distinct Province.IDProvincia, Province.NomeProvincia"
            sSQL = sSQL & " FROM Province INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"
            sSQL = sSQL & " ORDER BY Province.NomeProvincia"

            adpNews = New SqlDataAdapter(sSQL, cnnTemp)
            adpNews.Fill(objDS, "Province")
            With cmbProvince
                .Properties.DataSource = objDS.Tables("Province")
                .Properties.DisplayMember = "NomeProvincia"
                .Properties.ValueMember = "IDProvincia"
            End With
        Catch myerror As Exception
            ' On failure, only the message is shown, and the combo is left without a data source.
            MsgBox(myerror.Message)
        End Try
        ' Runs after the Try block whether or not the Catch ran, because the Catch does not
        ' rethrow.
        cnnTemp.Close()
    End Sub

    Private Sub XfrmFiltraScuole_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CaricaCombo()
    End Sub

    Private Sub cmbProvince_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbProvince.ButtonClick

    End Sub

    Private Sub cmbProvince_CloseUp(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles cmbProvince.CloseUp
        ' A municipality picked earlier may lie outside the newly accepted provinces, so its text
        ' is cleared and its Tag is reset to "0".
        If e.AcceptValue = True Then
            txtComune.Text = ""
            txtComune.Tag = "0"
        End If
    End Sub
End Class
