' The form moves every ZonaAgenti row from one sub-agent id to another. Two lookup buttons fill
' the id and name boxes through the shared search grid frmGriglia. The first lookup lists only
' sub-agents that already appear in ZonaAgenti. The second lists every sub-agent except the first
' one chosen. Save checks both ids and asks for confirmation, then runs one parameterized UPDATE
' inside a transaction and clears the fields.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Public Class XfrmSostituzioneAgente
    Private Sub XfrmSostituzioneAgente_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The shared child-form counter goes down on every close except when the MDI parent is
        ' closing, when no decrement is made.
        If e.CloseReason <> CloseReason.MdiFormClosing Then m_ChildFormNumber -= 1
    End Sub
    Private Sub XfrmSostituzioneAgente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then Me.Close()
    End Sub
    Private Sub XfrmSostituzioneAgente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0

        ' The form closes straight away when TestConnessione returns False.
        If TestConnessione() = False Then
            Me.Close()
        End If
    End Sub

    Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        Dim conn As New SqlConnection(GetConnectionString)
        Dim comm As New SqlCommand
        Dim Tr As SqlTransaction
        Dim errsql As SqlException

        ' Only the two id boxes are checked. The description boxes are filled only as a side
        ' effect of the lookups.
        If Trim(txtSubAgente1.Text) = "" Or Trim(txtSubAgente2.Text) = "" Then
            MsgBox("Attenzione! Mancano i dati per eseguire la sostituzione", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        If MsgBox("Attenzione! Sei sicuro di voler sostituire l'agente " + txtDescAgente1.Text + " con l'agente " + txtDescAgente2.Text + " ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Messaggio...") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            conn.Open()
            ' The transaction wraps a single statement. For example, old id 12 and new id 30 turn
            ' every ZonaAgenti row with IdSubAgente 12 into 30. If no row matches, the update
            ' still commits.
            Tr = conn.BeginTransaction
            comm.CommandText = "Update ZonaAgenti Set IdSubAgente=@IdNuovo Where IdSubAgente=@IdVecchio"
            comm.Parameters.AddWithValue("@IdNuovo", CLng(txtSubAgente2.Text))
            comm.Parameters.AddWithValue("@IdVecchio", CLng(txtSubAgente1.Text))
            comm.CommandType = CommandType.Text
            comm.Connection = conn
            comm.Transaction = Tr
            comm.ExecuteNonQuery()
            Tr.Commit()

            conn.Close()
            MsgBox("Sostituzione agente eseguito con successo", MsgBoxStyle.Information, "Messaggio...")

        Catch errsql

            ' If conn.Open throws, no transaction has begun and Tr is still Nothing, so the
            ' rollback is skipped.
            If Tr IsNot Nothing Then Tr.Rollback()
            conn.Close()
            comm.Dispose()
            MsgBox("Errore in fase di aggiornamento archivio." + errsql.Message, MsgBoxStyle.Information, "Messaggio...")

        End Try
        Me.Cursor = Cursors.Default

        ' This runs after both a commit and a caught SqlException, so the fields are cleared
        ' either way.
        Pulisci_Form()
    End Sub
    Private Sub Pulisci_Form()
        txtDescAgente1.Text = ""
        txtDescAgente2.Text = ""
        txtSubAgente1.Text = ""
        txtSubAgente2.Text = ""
    End Sub
    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
    Private Sub txtSubAgente1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSubAgente1.ButtonClick
        Dim sql As String

        ' The inner join keeps only sub-agents that appear in ZonaAgenti. DISTINCT reduces an
        ' agent who holds several zones to one row.
        sql = "SELECT DISTINCT AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome, ZonaAgenti.IdSubAgente"
        sql = sql & " FROM AnagraficaSubAgente INNER JOIN ZonaAgenti ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id"
        sql = sql & " ORDER BY AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome;"

        ' Column indexes 0 to 2 follow the SELECT order, and RigaGriglia is read back by those
        ' same indexes.
        AddColumnsGridRicerca(0, "Cognome", "Cognome", 300, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Nome", "Nome", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "IdSubAgente", "IdSubAgente", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = sql
        frmGriglia.nomefileVisualizzazione = "lstAgenti"
        frmGriglia.ShowDialog()

        ' RigaGriglia is filled by the grid dialog. The boxes change only when its first cell is
        ' not "0".
        If RigaGriglia(0) <> "0" Then
            txtSubAgente1.Text = RigaGriglia(2)
            txtDescAgente1.Text = Trim(RigaGriglia(0)) & " " & Trim(RigaGriglia(1))
        End If
    End Sub
    Private Sub txtSubAgente2_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSubAgente2.ButtonClick
        Dim sql As String

        sql = "SELECT DISTINCT AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome, AnagraficaSubAgente.Id"
        sql = sql & " FROM AnagraficaSubAgente "
        ' Val turns empty or non-numeric text into 0, so before a first pick only Id 0 is
        ' excluded. With a first id of 12, agent 12 cannot be chosen as its own replacement.
        sql = sql & " Where Id<>" & Val(txtSubAgente1.Text)
        sql = sql & " ORDER BY AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome;"

        AddColumnsGridRicerca(0, "Cognome", "Cognome", 300, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Nome", "Nome", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Id", "Id", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = sql
        frmGriglia.nomefileVisualizzazione = "lstAgenti"
        frmGriglia.ShowDialog()

        ' This uses the same selection check as the first lookup, but the id comes from
        ' AnagraficaSubAgente.Id.
        If RigaGriglia(0) <> "0" Then
            txtSubAgente2.Text = RigaGriglia(2)
            txtDescAgente2.Text = Trim(RigaGriglia(0)) & " " & Trim(RigaGriglia(1))
        End If
    End Sub
End Class
