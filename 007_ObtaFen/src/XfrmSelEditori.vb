' Fills a checked list of publishers when the form loads and offers buttons to check or uncheck
' every entry. The list comes from the database, narrowed by the school type chosen on the
' XfrmAssociazioneAgenteScuola form, so that choice is read at load time.
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.LookAndFeel

Public Class XfrmSelEditori

    Private Sub CaricaCombo()
        Dim dsEd As New DataSet
        Dim Conn As New SqlConnection(GetConnectionString)
        Dim DaEd As SqlDataAdapter, strSql As String = ""

        Try
            Conn.Open()
            
            ' DISTINCT collapses the repeated rows the join yields when a publisher has several
            ' AgenzieProvince rows; the cast makes CodEd an integer and lets code 0 be excluded.
            strSql = "SELECT DISTINCT CAST(Editori.CODED AS int) AS CodEd, Editori.Editore"
            strSql &= " FROM Editori INNER JOIN AgenzieProvince ON Editori.CODED = AgenzieProvince.CodEd"
            strSql &= " WHERE (CAST(Editori.CODED AS int) <> 0)"

            ' Indexes 0, 1 and 2 each add one school-type filter; any other index, such as -1 with
            ' nothing chosen, adds none and lists every linked publisher.
            If XfrmAssociazioneAgenteScuola.rdTipoScuole.SelectedIndex = 0 Then strSql &= " AND AgenzieProvince.ScuoleEE =1"
            If XfrmAssociazioneAgenteScuola.rdTipoScuole.SelectedIndex = 1 Then strSql &= " AND AgenzieProvince.ScuoleMM =1"
            If XfrmAssociazioneAgenteScuola.rdTipoScuole.SelectedIndex = 2 Then strSql &= " AND AgenzieProvince.ScuoleSU =1"

            strSql &= " ORDER BY Editori.Editore"

            DaEd = New SqlDataAdapter(strSql, Conn)
            DaEd.Fill(dsEd, "Editori")
            With Me.lstEditori
                .DataSource = dsEd.Tables("Editori")
                .DisplayMember = "Editore"
                .ValueMember = "CodEd"
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Also reached after the Catch, because errors are only shown in a message box.
        Conn.Close()
    End Sub
    Private Sub XfrmSelEditori_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        Dim xCount As Integer
        For i As Integer = 0 To lstEditori.ItemCount - 1
            If lstEditori.GetItemChecked(i) Then xCount += 1
        Next
    End Sub

    Private Sub XfrmSelEditori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CaricaCombo() 
    End Sub

    Private Sub btnSeleziona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleziona.Click
        For i As Integer = 0 To lstEditori.ItemCount - 1
            lstEditori.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    Private Sub btnDeseleziona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeseleziona.Click
        For i As Integer = 0 To lstEditori.ItemCount - 1
            lstEditori.SetItemCheckState(i, CheckState.Unchecked)
        Next
    End Sub

End Class
