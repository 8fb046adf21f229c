Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.Utils

''' <summary>
''' Maintains sub-agent records in the AnagraficaSubAgente table through a grid and a detail panel
''' on one form. On load the connection is tested and the grid is filled with id, surname and name.
''' Focusing a grid row copies that row into the shared RigaGriglia list, and cerca uses its first
''' entry to load the full record, with town and province names, into the editors. Save inserts when
''' txtId is zero and updates that id otherwise; delete is refused while ZonaAgenti still references
''' the id. The town and province buttons open the frmGriglia lookup, read the choice back from
''' RigaGriglia and keep the chosen ids in the editors' Tag for saving.
''' </summary>
Public Class XfrmSubAgenti

 Private Sub XfrmSubAgenti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
   ' Runs on every activation, so the form is maximized again each time it comes back to the
   ' front.
   Me.WindowState = FormWindowState.Maximized
 End Sub

 Private Sub XfrmSubAgenti_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
   ' The counter is decremented when this form closes by itself, but not when it closes because
   ' the MDI parent is closing.
   If e.CloseReason <> CloseReason.MdiFormClosing Then m_ChildFormNumber -= 1
 End Sub

 Private Sub XfrmSubAgenti_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
   ' Chr(Keys.Escape) is character 27, compared as a one-character string with the key pressed.
   If e.KeyChar = Chr(Keys.Escape).ToString Then Me.Close()
 End Sub

 Private Sub XfrmSubAgenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
   Me.Top = 0
   Me.Left = 0

   ' The grid is loaded only after the connection test passes; on failure the form closes before
   ' any query runs.
   If TestConnessione() = False Then Me.Close() : Exit Sub

   'Mi connetto al server e carico i dati nella griglia.
   Carica_Griglia()
 End Sub

 ''' <summary>
 ''' Resets the detail panel so a new record can be entered, or so cerca can fill it without
 ''' leftovers from the previous record.
 ''' </summary>
 Private Sub Pulisci_Campi()

   ' Only direct children of grpDettaglio are visited, and only those that are TextEdit or derive
   ' from it.
   For Each ctl As Control In grpDettaglio.Controls
     If TypeOf ctl Is TextEdit Then
       CType(ctl, TextEdit).Text = ""
     End If
   Next

   txtPwdAccesso.Text = ""
   txtNomeUser.Text = ""
   chkPwd.Checked = False
   ' An empty string is not a date, so on save IsDate fails and DataScadenzaPwd is written as
   ' Null.
   dataScadenzaPwd.EditValue = ""
   rdTipologia.SelectedIndex = 1

   ' The record with Id 1 keeps its login name and password-expiry settings locked; cerca applies
   ' the same rule after loading.
   If Val(txtId.Text) = 1 Then
     chkPwd.Enabled = False
     dataScadenzaPwd.Enabled = False
     txtNomeUser.Enabled = False
   Else
     chkPwd.Enabled = True
     dataScadenzaPwd.Enabled = True
     txtNomeUser.Enabled = True
   End If
 End Sub

 ''' <summary>
 ''' The helper's result is compared with zero, so a reported index of 0 falls through to the
 ''' focused row. Only the row passed to ShowDataRow changes RigaGriglia; Nothing leaves the list
 ''' empty.
 ''' </summary>
 Private Sub gridVista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVista.Click
   Dim indice As String

   indice = RilevaIndiceToGrid(grdVista.GetSelectedRows())
   If indice > 0 Then
     ShowDataRow(grdVista.GetDataRow(indice), "", White)
   Else
     If grdVista.FocusedRowHandle >= 0 Then
       ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "Focused Row: ", Yellow)
     Else
       ShowDataRow(Nothing, "Riga non selezionata", DeepSkyBlue)
     End If
   End If
 End Sub

 ''' <summary>
 ''' Fill opens and closes the connection itself. The column order id, Cognome, Nome matters because
 ''' ShowDataRow copies by position and the focus handler reads the id from entry 0.
 ''' </summary>
 Private Sub Carica_Griglia()
   Dim queryString As String = "Select id,Cognome,Nome From AnagraficaSubAgente "
   Dim subAgentiDA As System.Data.SqlClient.SqlDataAdapter
   Try

     Dim subAgentiDS As DataSet = New DataSet
     subAgentiDA = New SqlDataAdapter(queryString, GetConnectionString())
     subAgentiDA.Fill(subAgentiDS, "SubAgenti")

     gridVista.DataSource = subAgentiDS.Tables("SubAgenti")
   Catch objException As Exception
     ' On error the message is shown and the grid keeps whatever source it had before.
     MsgBox(objException.Message)
   End Try

 End Sub

 ''' <summary>
 ''' Loads one sub-agent by id into the editors, joining Comuni and Province so names can be shown
 ''' while their ids go into the Tag properties.
 ''' </summary>
 Private Sub cerca(ByVal lngCodice As Long)
   Dim sqlConn As New SqlConnection(GetConnectionString)
   Dim sqlcmd As New SqlCommand
   Dim mySqlString As String

   Cursor = Cursors.WaitCursor
   ' Clearing first means a NULL column leaves its editor empty instead of holding the previous
   ' record's value.
   Pulisci_Campi()

   Dim oDR As SqlDataReader = Nothing
   Try
   sqlConn.Open()

   'costruisco la stringa sql.
   mySqlString = "SELECT AnagraficaSubAgente.*, Comuni.Comune, Province.Provincia FROM AnagraficaSubAgente LEFT JOIN"
   mySqlString &= " Comuni ON AnagraficaSubAgente.IdComune = Comuni.IDComune LEFT JOIN "
   mySqlString &= " Province ON AnagraficaSubAgente.IdProvincia = Province.IDProvincia "
   mySqlString = mySqlString & " Where id=" & lngCodice

   sqlcmd.CommandText = mySqlString
   sqlcmd.Connection = sqlConn
   sqlcmd.CommandType = CommandType.Text

   oDR = sqlcmd.ExecuteReader()

   ' When no row matches, the warning is shown and the editors stay cleared.
   If oDR.HasRows Then
     While oDR.Read()
       txtId.Text = CStr(oDR("Id"))
       If IsDBNull(oDR("Cellulare")) = False Then txtCellulare.Text = oDR("Cellulare")
       If IsDBNull(oDR("CodFisc")) = False Then txtCodFisc.Text = oDR("CodFisc")
       If IsDBNull(oDR("Piva")) = False Then txtPiva.Text = oDR("Piva")
       If IsDBNull(oDR("Cognome")) = False Then txtCognome.Text = oDR("Cognome")
       If IsDBNull(oDR("Nome")) = False Then txtNome.Text = oDR("Nome")
       If IsDBNull(oDR("Indirizzo")) = False Then txtIndirizzo.Text = oDR("Indirizzo")
       If IsDBNull(oDR("cap")) = False Then txtCap.Text = oDR("Cap")
       If IsDBNull(oDR("Telefono")) = False Then txtTelefono.Text = oDR("Telefono")
       If IsDBNull(oDR("Email")) = False Then txtEmail.Text = oDR("Email")
       If IsDBNull(oDR("DataNasc")) = False Then txtData.EditValue = oDR("DataNasc")
       ' The stored number is used directly as the radio group index, and save writes
       ' SelectedIndex back, so the two must keep the same numbering.
       If IsDBNull(oDR("TiposubAgente")) = False Then rdTipologia.SelectedIndex = CInt(oDR("TiposubAgente"))
       If IsDBNull(oDR("Login")) = False Then txtNomeUser.EditValue = oDR("Login")
       If IsDBNull(oDR("Password")) = False Then txtPwdAccesso.EditValue = oDR("Password")
       ' The joined name and the id are copied only when the record has a town id; the Tag is what
       ' save later writes back as IdComune.
       If IsDBNull(oDR("idComune")) = False Then
         If IsDBNull(oDR("Comune")) = False Then txtComune.Text = oDR("Comune")
         If IsDBNull(oDR("IdComune")) = False Then txtComune.Tag = oDR("IdComune")
       End If

       If IsDBNull(oDR("idProvincia")) = False Then
         If IsDBNull(oDR("Provincia")) = False Then txtProvincia.Text = oDR("Provincia")
         If IsDBNull(oDR("IdProvincia")) = False Then txtProvincia.Tag = oDR("IdProvincia")
       End If

       If IsDBNull(oDR("DataScadenzaPwd")) = False Then dataScadenzaPwd.EditValue = oDR("DataScadenzaPwd")
       If IsDBNull(oDR("AttivaScadenzaPwd")) = False Then chkPwd.Checked = CBool(oDR("AttivaScadenzaPwd"))

     End While
   Else
     MsgBox("sub-Agente non presente in archivio.", MsgBoxStyle.Critical, "Attenzione...")
   End If

   ' Applied again here because Pulisci_Campi ran before txtId was filled with the loaded id.
   If Val(txtId.Text) = 1 Then
     chkPwd.Enabled = False
     dataScadenzaPwd.Enabled = False
     txtNomeUser.Enabled = False
   Else
     chkPwd.Enabled = True
     dataScadenzaPwd.Enabled = True
     txtNomeUser.Enabled = True
   End If

   Finally
     ' There is no Catch, so errors reach the caller; this block still closes the reader and
     ' connection and restores the cursor.
     If oDR IsNot Nothing Then oDR.Close()
     sqlConn.Close()
     Cursor = Cursors.Default
   End Try
 End Sub

 ''' <summary>
 ''' Rebuilds RigaGriglia as the string form of each data row field, one entry per grid column by
 ''' position. With Nothing the list stays empty.
 ''' </summary>
 Private Sub ShowDataRow(ByVal dr As System.Data.DataRow, ByVal fs As String, ByVal c As Color)
   RigaGriglia.Clear()
   If IsNothing(dr) Then Exit Sub

   For i As Integer = 0 To grdVista.Columns.Count - 1
     RigaGriglia.Add((dr(i).ToString))
   Next
 End Sub

 ''' <summary>
 ''' For example, focusing a row with id 12 makes RigaGriglia hold "12", the surname and the name,
 ''' and cerca(12) fills the panel. A negative handle, such as an empty grid, just clears the
 ''' fields.
 ''' </summary>
 Private Sub grdVista_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdVista.FocusedRowChanged
   ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "", White)
   If grdVista.FocusedRowHandle >= 0 Then
     cerca(CLng(RigaGriglia(0)))
   Else
     Pulisci_Campi()
   End If
 End Sub

 Private Sub grdVista_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles grdVista.RowClick

 End Sub

 ''' <summary>
 ''' Province lookup: declares the three dialog columns, gives frmGriglia its connection and query,
 ''' and shows it modally.
 ''' </summary>
 Private Sub txtProvincia_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtProvincia.ButtonClick
   Dim mySqlString As String

   AddColumnsGridRicerca(0, "id", "IdProvincia", 80, FormatType.None, "", ColumnSortMode.DisplayText, False, False, 0)
   AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, FormatType.None, "", ColumnSortMode.DisplayText, True, False, 0)
   AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, FormatType.None, "", ColumnSortMode.DisplayText, True, False, 0)

   mySqlString = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia FROM Province "
   mySqlString &= " ORDER BY Province.NomeProvincia"

   frmGriglia.cnnGriglia = GetConnectionString()
   frmGriglia.queryGriglia = mySqlString
   frmGriglia.nomefileVisualizzazione = "lstAgenzie"
   frmGriglia.ShowDialog()

   ' "0" in the first entry is taken as no selection; otherwise entry 1 (the province code) is
   ' shown and entry 0 (IDProvincia) goes into Tag.
   If RigaGriglia(0) <> "0" Then
     txtProvincia.Text = RigaGriglia(1)
     txtProvincia.Tag = RigaGriglia(0)
   End If
 End Sub

 Private Sub txtProvincia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProvincia.Click

 End Sub

 ''' <summary>
 ''' Builds one INSERT or UPDATE from the editors, runs it, then reloads the grid and refocuses a
 ''' row.
 ''' </summary>
 Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click

   Dim sqlConn As New SqlConnection(GetConnectionString)
   Dim sqlcmd As New SqlCommand
   Dim mySqlString As String = ""
   Dim dtScadenzaPwd As DateTime
   Dim dataOk As Boolean = True
   Dim lngCodice As Long

   Cursor = Cursors.WaitCursor

   Try
     sqlConn.Open()

     ' An empty or zero Id means a new record, so an INSERT is built; any other Id updates that
     ' row.
     If CInt(Val(txtId.Text)) = 0 Then
       ' Surname is the only required field; without it dataOk is False and no statement runs.
       If txtCognome.Text.Trim <> "" Then
         mySqlString = "Insert Into AnagraficaSubAgente ([Cognome],	[Nome],	[DataNasc],	[Indirizzo],[Cap],[IdComune],[IdProvincia],	[Telefono],	[Cellulare],[CodFisc],[Piva],[Email],[TipoSubAgente],[Login],[Password],[AttivaScadenzaPwd],[DataScadenzaPwd]) Values ("
         mySqlString &= "'" & ScriviTesto(txtCognome.Text) & "',"
         mySqlString &= "'" & ScriviTesto(txtNome.Text) & "',"

         ' For example, a birth date in 1899 gives "1899" from ToString("yyyy"), which compares
         ' below 1900, so Null is written.
         If IsNothing(txtData.EditValue) = True Or IsDate(txtData.EditValue) = False Then
           mySqlString &= "Null,"
         Else
           If CDate(txtData.EditValue).ToString("yyyy") < 1900 Then
             mySqlString &= "Null,"
           Else
             ' The yyyyMMdd form is read the same way by SQL Server under any language setting.
             ' The escaped colons keep the current culture's time separator out of the string.
             mySqlString &= "'" & CDate(txtData.EditValue).ToString("yyyyMMdd HH\:mm\:ss") & "',"
           End If
         End If
         mySqlString &= "'" & ScriviTesto(txtIndirizzo.Text) & "',"
         mySqlString &= "'" & ScriviTesto(txtCap.Text) & "',"
         ' Tag holds the id set by cerca or by a lookup, and Val turns lookup strings into
         ' numbers.
         mySqlString &= CStr(Val(txtComune.Tag)) & ","
         mySqlString &= CStr(Val(txtProvincia.Tag)) & ","
         mySqlString &= "'" & ScriviTesto(txtTelefono.Text) & "',"
         mySqlString &= "'" & ScriviTesto(txtCellulare.Text) & "',"
         mySqlString &= "'" & ScriviTesto(txtCodFisc.Text) & "',"
         mySqlString &= "'" & ScriviTesto(txtPiva.Text) & "',"
         mySqlString &= "'" & ScriviTesto(txtEmail.Text) & "',"
         ' SelectedIndex is stored as the sub-agent type; -1 is written if nothing is selected.
         mySqlString &= CStr(Val(rdTipologia.SelectedIndex)) & ","
         mySqlString &= "'" & ScriviTesto(txtNomeUser.Text) & "',"
         mySqlString &= "'" & ScriviTesto(txtPwdAccesso.Text) & "',"
         If chkPwd.Checked = True Then
           mySqlString &= "1,"
         Else
           mySqlString &= "0,"
         End If

         ' Unlike the birth date, there is no year floor here: any valid date is written.
         If IsNothing(dataScadenzaPwd.EditValue) = True Or IsDate(dataScadenzaPwd.EditValue) = False Then
           mySqlString &= "Null)"
         Else
           dtScadenzaPwd = CDate(dataScadenzaPwd.EditValue)
           mySqlString &= "'" & dtScadenzaPwd.ToString("yyyyMMdd HH\:mm\:ss") & "')"
         End If
       Else
         MsgBox("Attenzione!Cognome campo obbligatorio.", MsgBoxStyle.Critical, "Attenzione...")
         dataOk = False
       End If
     Else
       ' The UPDATE mirrors the INSERT column by column, so a new field must be added to both
       ' branches.
       mySqlString = "Update AnagraficaSubAgente Set "
       mySqlString &= "Cognome='" & ScriviTesto(txtCognome.Text) & "',"
       mySqlString &= "Nome='" & ScriviTesto(txtNome.Text) & "',"

       If IsNothing(txtData.EditValue) = True Or IsDate(txtData.EditValue) = False Then
         mySqlString &= "DataNasc=Null,"
       Else
         If CDate(txtData.EditValue).ToString("yyyy") < 1900 Then
           mySqlString &= "DataNasc=Null,"
         Else
           mySqlString &= "DataNasc='" & CDate(txtData.EditValue).ToString("yyyyMMdd HH\:mm\:ss") & "',"
         End If
       End If
       mySqlString &= "Indirizzo='" & ScriviTesto(txtIndirizzo.Text) & "',"
       mySqlString &= "Cap='" & ScriviTesto(txtCap.Text) & "',"
       mySqlString &= "IdComune=" & CStr(Val(txtComune.Tag)) & ","
       mySqlString &= "IdProvincia=" & CStr(Val(txtProvincia.Tag)) & ","
       mySqlString &= "Telefono='" & ScriviTesto(txtTelefono.Text) & "',"
       mySqlString &= "Cellulare='" & ScriviTesto(txtCellulare.Text) & "',"
       mySqlString &= "CodFisc='" & ScriviTesto(txtCodFisc.Text) & "',"
       mySqlString &= "Piva='" & ScriviTesto(txtPiva.Text) & "',"
       mySqlString &= "Email='" & ScriviTesto(txtEmail.Text) & "',"
       mySqlString &= "TipoSubAgente=" & CStr(Val(rdTipologia.SelectedIndex)) & ","
       mySqlString &= "Login='" & ScriviTesto(txtNomeUser.Text) & "',"
       mySqlString &= "Password='" & ScriviTesto(txtPwdAccesso.Text) & "',"

       If chkPwd.Checked = True Then
         mySqlString &= "AttivaScadenzaPwd=1,"
       Else
         mySqlString &= "AttivaScadenzaPwd=0,"
       End If
       If IsNothing(dataScadenzaPwd.EditValue) = True Or IsDate(dataScadenzaPwd.EditValue) = False Then
         mySqlString &= "DataScadenzaPwd=Null"
       Else
         dtScadenzaPwd = CDate(dataScadenzaPwd.EditValue)
         mySqlString &= "DataScadenzaPwd='" & dtScadenzaPwd.ToString("yyyyMMdd HH\:mm\:ss") & "'"
       End If

       mySqlString = mySqlString & " Where Id=" & CStr(Val(txtId.Text))
     End If

     If dataOk = True Then
       sqlcmd.CommandText = mySqlString
       sqlcmd.Connection = sqlConn
       sqlcmd.CommandType = CommandType.Text
       sqlcmd.ExecuteNonQuery()
     End If

     If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
   Catch objException As Exception
     ' On failure the cursor is reset and the method returns, skipping the reload so the entered
     ' values stay on screen; Finally still closes the connection.
     MsgBox("Attenzione!Errore in fase di salvataggio dati anagrafici." & objException.Message, MsgBoxStyle.Critical, "Attenzione...")
     Cursor = Cursors.Default
     Exit Sub
   Finally
     If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
   End Try

   ' After an update, the same grid position is focused again. After an insert, the last row is
   ' used; for example, 5 rows become 6 and handle 5 is focused.
   If Val(txtId.Text) <> 0 Then
     lngCodice = grdVista.FocusedRowHandle
   Else
     lngCodice = Long.MinValue
   End If

   ' After a missing-surname warning execution still reaches this point, with txtId at zero, so
   ' the panel is cleared and the last row focused.
   Pulisci_Campi()
   Carica_Griglia()
   If lngCodice = Long.MinValue Then lngCodice = grdVista.RowCount - 1
   ' Setting the focused row raises FocusedRowChanged, which runs cerca to refill the panel.
   grdVista.FocusedRowHandle = CInt(lngCodice)

   Cursor = Cursors.Default
 End Sub

 ''' <summary>
 ''' When txtId is among the cleared editors, its empty value makes the next save take the insert
 ''' branch.
 ''' </summary>
 Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
   Pulisci_Campi()
 End Sub

 Private Sub btnElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimina.Click

   Dim sqlConn As New SqlConnection(GetConnectionString)
   Dim sqlcmd As New SqlCommand
   Dim mySqlString As String

   If Val(txtId.Text) = 0 Then Exit Sub

   ' -1 means the count failed and was already reported. Any positive count means zone assignments
   ' still reference this sub-agent.
   Dim lngTot As Long = CTRL_subAgente()
   If lngTot < 0 Then Exit Sub
   If lngTot > 0 Then
     MsgBox("Attenzione!Agente movimentato impossibile eliminarlo.", MsgBoxStyle.Critical, "Messaggio...")
     Exit Sub
   End If

   Cursor = Cursors.WaitCursor
   Try
     sqlConn.Open()

     mySqlString = "Delete From AnagraficaSubAgente Where Id=" & CStr(Val(txtId.Text))
     sqlcmd.CommandText = mySqlString
     sqlcmd.Connection = sqlConn
     sqlcmd.CommandType = CommandType.Text
     sqlcmd.ExecuteNonQuery()

     sqlConn.Close()

   Catch objException As Exception
     MsgBox("Attenzione!Errore in fase di cancellazione anagrafica." & objException.Message, MsgBoxStyle.Critical, "Attenzione...")
   Finally
     If sqlConn.State = ConnectionState.Open Then sqlConn.Close()
   End Try

   ' Focus is moved to the first row before the reload, and the panel is cleared afterwards; the
   ' grid is reloaded even if the delete failed.
   grdVista.FocusedRowHandle = 0

   Carica_Griglia()
   Pulisci_Campi()
   Cursor = Cursors.Default
 End Sub

 ''' <summary>
 ''' Counts ZonaAgenti rows linked to the current id; returns -1 after showing a message if the
 ''' query fails.
 ''' </summary>
 Private Function CTRL_subAgente() As Long
   Dim sqlConn As New SqlConnection(GetConnectionString)
   Dim sqlcmd As New SqlCommand
   Dim totR As Long = 0

   Cursor = Cursors.WaitCursor
   Try
     sqlConn.Open()

     sqlcmd.CommandText = "Select Count(*) as TotRecord From ZonaAgenti Where IdSubAgente=" & CStr(Val(txtId.Text))
     sqlcmd.Connection = sqlConn
     sqlcmd.CommandType = CommandType.Text
     totR = CLng(sqlcmd.ExecuteScalar())

     sqlConn.Close()
   Catch objException As Exception
     totR = -1
     MsgBox("Attenzione!Errore in fase di ricerca agenti." & objException.Message, MsgBoxStyle.Critical, "Attenzione...")
   End Try
   Cursor = Cursors.Default

   CTRL_subAgente = totR
 End Function

 Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
   Me.Close()
 End Sub

 ''' <summary>
 ''' Pulisci_Campi and cerca set the date editor's Enabled after this handler runs, so their setting
 ''' holds until the box is toggled again.
 ''' </summary>
 Private Sub chkPwd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPwd.CheckedChanged

   If chkPwd.Checked = True Then
     dataScadenzaPwd.Enabled = True
   Else
     dataScadenzaPwd.Enabled = False
   End If
 End Sub

 ''' <summary>
 ''' Town lookup: picking a town also sets its province, so both editors and both Tag ids are
 ''' updated together.
 ''' </summary>
 Private Sub txtComune_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtComune.ButtonClick

   Dim mySqlString As String

   AddColumnsGridRicerca(0, "idComune", "idComune", 80, FormatType.None, "", ColumnSortMode.DisplayText, False, False, 0)
   AddColumnsGridRicerca(1, "Comune", "Comune", 180, FormatType.None, "", ColumnSortMode.DisplayText, True, False, 0)
   AddColumnsGridRicerca(2, "Sigla", "CodiceComuneDiNascita", 80, FormatType.None, "", ColumnSortMode.DisplayText, True, False, 0)
   AddColumnsGridRicerca(3, "Cap", "CAP", 80, FormatType.None, "", ColumnSortMode.DisplayText, True, False, 0)
   AddColumnsGridRicerca(4, "Provincia", "Provincia", 40, FormatType.None, "", ColumnSortMode.DisplayText, True, False, 0)
   AddColumnsGridRicerca(5, "Regione", "Regione", 150, FormatType.None, "", ColumnSortMode.DisplayText, True, False, 0)

   mySqlString = "SELECT Distinct Comuni.IDComune, Comuni.IDProvincia, Comuni.Comune, Comuni.CodiceComuneDiNascita, Comuni.CAP, Province.Provincia, Regioni.Regione, Regioni.IDRegione"
   mySqlString &= " FROM ((Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia) INNER JOIN Regioni ON Province.IDRegione = Regioni.IDRegione) "
   mySqlString &= " ORDER BY Comuni.Comune;"

   frmGriglia.cnnGriglia = GetConnectionString()
   frmGriglia.queryGriglia = mySqlString
   frmGriglia.nomefileVisualizzazione = "lstComuni"
   frmGriglia.ShowDialog()

   ' Indexes follow the query's column order, not the declared dialog columns: entry 0 is
   ' IDComune, 1 IDProvincia, 2 Comune and 5 Provincia.
   If RigaGriglia(0) <> "0" Then
     txtProvincia.Text = RigaGriglia(5)
     txtComune.Text = RigaGriglia(2)
     txtProvincia.Tag = RigaGriglia(1)
     txtComune.Tag = RigaGriglia(0)
   End If
 End Sub

End Class
