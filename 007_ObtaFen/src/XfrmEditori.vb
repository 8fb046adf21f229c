' Lists the publishers of the Editori table in a DevExpress grid and shows one publisher's details
' in the editors of grpDettaglio. On load it checks the connection, then fills a DataSet and binds
' its table to gridVista. A row click copies that row's values into RigaGriglia and passes the
' first value as the code to a second query that fills the detail fields. Closing the form, except
' when the MDI parent closes, decrements m_ChildFormNumber.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Public Class XfrmEditori
    Private Sub Carica_Griglia()

        Cursor = Cursors.WaitCursor

        ' The same name tags the filled DataTable and retrieves it, so both uses must match.
        Const NOME_TABELLA As String = "EditoriAlnerel"

        '### IMPOSTA QUERY DI DATA ENTRY ###
        Dim strSQL As String = "SELECT * FROM Editori Order By Editore"


        Try
            Dim objDs As New DataSet
            '### RICHIAMA LA STRINGA DI CONNESSIONE
            Dim objDa As New SqlClient.SqlDataAdapter(strSQL, GetConnectionString())
            ' The adapter is given a connection string, so it builds its own connection and opens
            ' and closes it during Fill.
            objDa.Fill(objDs, NOME_TABELLA)

            gridVista.DataSource = objDs.Tables(NOME_TABELLA)
        Catch ex As Exception
            ' On failure the grid keeps its previous data source. The cursor is still reset
            ' because that step follows the Try block.
            MsgBox(ex.Message)
        End Try


        Cursor = Cursors.Default

    End Sub

    Private Sub gridVista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVista.Click
        Dim StrRiga As String

        ' CDbl throws if the returned string is not numeric. A result of 0 or less falls through
        ' to the focused row.
        StrRiga = RilevaIndiceToGrid(grdVista.GetSelectedRows)
        If CDbl(StrRiga) > 0 Then
            ShowDataRow(grdVista.GetDataRow(CInt(StrRiga)), "", Drawing.Color.White)
        ElseIf grdVista.FocusedRowHandle >= 0 Then
            ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "Focused Row: ", Drawing.Color.Yellow)
        Else
            ShowDataRow(Nothing, "Riga non selezionata", Drawing.Color.DeepSkyBlue)
        End If
    End Sub
    ''' <summary>
    ''' Clears RigaGriglia, then adds each value of dr as text, by position, once for each column of
    ''' grdVista. A Nothing row leaves it empty.
    ''' </summary>
    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As System.Drawing.Color)
        RigaGriglia.Clear()
        If IsNothing(dr) Then Exit Sub

        ' Indexing is positional, so the view must not have more columns than the DataRow.
        For i As Integer = 0 To grdVista.Columns.Count - 1
            RigaGriglia.Add(dr.Item(i).ToString)
        Next

    End Sub
    Private Sub grdVista_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles grdVista.RowClick
        ' ShowDataRow runs before the handle check, so RigaGriglia is cleared even when the
        ' clicked handle is negative.
        ShowDataRow(grdVista.GetDataRow(e.RowHandle), "", Drawing.Color.White)
        If e.RowHandle < 0 OrElse RigaGriglia.Count = 0 Then Exit Sub
        ' The first collected value is taken as CodEd. CLng throws if it is not numeric.
        cerca_editore(CLng(RigaGriglia(0)))
    End Sub

    Private Sub XfrmEditori_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub XfrmEditori_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When the MDI parent closes, the counter is left unchanged.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub XfrmEditori_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If CStr(e.KeyChar) = ChrW(Keys.Escape) Then Me.Close()
    End Sub

    Private Sub XfrmEditori_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' If the connection test fails, the form closes before any query runs.
        If Not TestConnessione() Then
            Me.Close()
            Exit Sub
        End If
        Carica_Griglia()
    End Sub


    Private Sub cerca_editore(ByVal nCodEd As Long)
        Dim objCmdSQLSERVER As SqlClient.SqlCommand
        Dim objCnxSQLSERVER As SqlClient.SqlConnection
        Dim objRecSQLSERVER As SqlClient.SqlDataReader = Nothing
        Dim strSQL As String

        Dim strCnxSQLSERVER As String = GetConnectionString()

        '### DICHIARATA CONNESSIONE ###
        objCnxSQLSERVER = New SqlClient.SqlConnection(strCnxSQLSERVER)

        '### DICHIARA COMANDO ###
        objCmdSQLSERVER = New SqlClient.SqlCommand

        ' The fields are blanked first, so NULL columns or a missing publisher leave empty editors
        ' rather than the previous publisher's values.
        Pulisci_Campi()

        '### APRI CONNESIONI ###
        Try
        objCnxSQLSERVER.Open()

        '### DICHIARA QUERY ###
        strSQL = "Select * From Editori Where CodEd=" & nCodEd


        objCmdSQLSERVER.CommandText = strSQL
        objCmdSQLSERVER.Connection = objCnxSQLSERVER
        objCmdSQLSERVER.CommandType = CommandType.Text


        objRecSQLSERVER = objCmdSQLSERVER.ExecuteReader

        If objRecSQLSERVER.HasRows Then
            ' If several rows share the code, each one overwrites the fields and the last row
            ' wins.
            Do While objRecSQLSERVER.Read()

                If Not IsDBNull(objRecSQLSERVER.Item("CodEd")) Then txtCodEd.Text = objRecSQLSERVER.Item("coded")
                If Not IsDBNull(objRecSQLSERVER.Item("Editore")) Then txtRagSoc.Text = objRecSQLSERVER.Item("Editore")
                If Not IsDBNull(objRecSQLSERVER.Item("Indi")) Then txtIndirizzo.Text = objRecSQLSERVER.Item("Indi")
                If Not IsDBNull(objRecSQLSERVER.Item("Cap")) Then txtCap.Text = objRecSQLSERVER.Item("CAP")
                If Not IsDBNull(objRecSQLSERVER.Item("Comune")) Then txtComune.Text = objRecSQLSERVER.Item("Comune")
                If Not IsDBNull(objRecSQLSERVER.Item("Pro")) Then txtPr.Text = objRecSQLSERVER.Item("Pro")
                If Not IsDBNull(objRecSQLSERVER.Item("Email")) Then txtEmail.Text = objRecSQLSERVER.Item("Email")
                If Not IsDBNull(objRecSQLSERVER.Item("Fax")) Then txtFax.Text = objRecSQLSERVER.Item("Fax")
                If Not IsDBNull(objRecSQLSERVER.Item("Internet")) Then txtSito.Text = objRecSQLSERVER.Item("Internet")
                If Not IsDBNull(objRecSQLSERVER.Item("Tel")) Then txtTel1.Text = objRecSQLSERVER.Item("Tel")
                If Not IsDBNull(objRecSQLSERVER.Item("Tel2")) Then txtTel2.Text = objRecSQLSERVER.Item("Tel2")
                If Not IsDBNull(objRecSQLSERVER.Item("Sigla")) Then txtSigla.Text = objRecSQLSERVER.Item("Sigla")

            Loop
        Else      '~~ Editore non presente ~~
            ' txtCodEd was already blanked by Pulisci_Campi, so clearing it again leaves the same
            ' result.
            MsgBox("Editore non presente con il codice selezionato", MsgBoxStyle.Critical, "Attenzione...")
            txtCodEd.Text = ""
        End If

        Finally
        '### CHIUDI RECORDSET  #
        If objRecSQLSERVER IsNot Nothing Then objRecSQLSERVER.Close()
        '### CHIUDI CONNESSIONE  #
        objCnxSQLSERVER.Close()
        End Try
    End Sub

    Private Sub Pulisci_Campi()
        Dim Ctl As Control

        ' Only direct children of grpDettaglio are visited; editors inside nested containers keep
        ' their text.
        For Each Ctl In grpDettaglio.Controls

            If TypeOf (Ctl) Is DevExpress.XtraEditors.TextEdit Then
                Dim ctlTxt As DevExpress.XtraEditors.TextEdit
                ctlTxt = CType(Ctl, DevExpress.XtraEditors.TextEdit)
                ctlTxt.Text = ""
            End If

            ' DateEdit derives from TextEdit, so a date editor is first blanked above and then
            ' given this text.
            If TypeOf (Ctl) Is DevExpress.XtraEditors.DateEdit Then
                Dim ctlDtm As DevExpress.XtraEditors.DateEdit
                ctlDtm = CType(Ctl, DevExpress.XtraEditors.DateEdit)
                ctlDtm.Text = "00/00/00"
            End If
        Next

    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub
End Class
