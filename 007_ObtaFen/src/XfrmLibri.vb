' Shows a filterable grid of books with their adoption counts, plus a detail panel for the
' selected book, all read from SQL Server. On load the form tests the connection and fills the
' publisher and subject checked combos. The Filtra button builds one SELECT from the filter text
' boxes, the "only adopted" check box and the combo selections, then binds the result to the grid.
' Focusing or clicking a grid row copies that row's values into the shared RigaGriglia list. The
' second value, the ISBN, is passed to cerca, which refills the detail text boxes and reads a
' second adoption count through the remote connection string.
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Drawing
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository

Public Class XfrmLibri

#Region " - Gestione Chiusura Form "
    ''' <summary>
    ''' Runs on every activation, so the form goes back to maximized even after the user restores
    ''' it; the position set on load holds only until then.
    ''' </summary>
    Private Sub XfrmLibri_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub
    ''' <summary>
    ''' The shared child counter is lowered whenever this form closes, except when the close reason
    ''' is the MDI parent closing.
    ''' </summary>
    Private Sub XfrmAgenzie_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber = m_ChildFormNumber - 1
        End If
    End Sub
    Private Sub XfrmLibri_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview, set in the designer, lets the form see the key before the
        ' focused control does.
        If CStr(e.KeyChar) = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Puts the form at the top-left corner before the first activation maximizes it.
    ''' </summary>
    Private Sub XfrmAgenzie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' Close does not end this method, so it returns at once after a failed connection
        ' test.
        If TestConnessione() = False Then
            Me.Close()
            Exit Sub
        End If

        ' The combos are filled only after a passing connection test; the grid stays empty until
        ' Filtra is pressed.
        Call CaricaCombo()


    End Sub

    'Procedura per caricare e avvalorare la griglia
    Private Sub Carica_Griglia()
        ' Builds the grid query in three steps: a fixed SELECT, then a WHERE made from every
        ' active filter, each ending in " And ", then the trailing "And " cut off.
        Dim StrSql As String
        Dim stringa As String = ""
        Dim StrCondizione As String = ""
        ' For Each converts each checked combo value to Long, which matches the int codes that
        ' CaricaCombo loads into the combos.
        Dim i As Long

        Dim j As Long
        Me.Cursor = Cursors.WaitCursor

        ' Column order matters: ShowDataRow reads values by position, and the ISBN used for the
        ' detail lookup is the second column.
        StrSql = "SELECT Distinct Libri.CdPar,Libri.CodISBN, Libri.CDPAR, Libri.Autore, Libri.DEPAR AS Titolo, Libri.CODMAT, Materie.DESCRI AS Materia, Libri.CODED, Editori.Editore, Libri.CodOpe, Libri.VOL, "
        StrSql = StrSql & " Libri.VOLB, Libri.EURO AS Prezzo, Libri.DATPRE, Libri.DATA, Libri.PAGINE, Libri.PAGINE1, "
        ' Turns the two-digit edition year into four digits. For example, 95 gives 1995 and 05
        ' gives 2005; NULL, '0' or an empty string give NULL.
        StrSql = StrSql & " Novita=(case when cast(Novita as integer)>90 then cast(Novita as integer)+1900 else case when isnull(Novita,'0')<>'0' and Novita<>'' then cast(Novita as integer)+2000 else null end end ),"
        StrSql = StrSql & " (SELECT COUNT(*) AS TotAdo FROM Adozioni "
        ' An adoption counts only for class 1 in school types EE, E1, MM and M1, and for class 1
        ' or 3 in any other school type.
        StrSql = StrSql & "  WHERE ((Adozioni.CodTipoScuola IN ('EE','E1','MM','M1') AND Adozioni.Classe='1') OR (Adozioni.CodTipoScuola Not IN ('EE','E1','MM','M1') AND Adozioni.Classe IN ('1','3'))) And Libri.CodISBN = Adozioni.CodISBN"
        ' The count is nonzero only for books whose publisher code appears in AgenzieProvince.
        StrSql = StrSql & " And Libri.CODED in (Select CodEd from AgenzieProvince)"
        StrSql = StrSql & ") As TotAdo"
        ' The left join to a second copy of Adozioni adds a row per adoption with no selected
        ' column from it, so Distinct collapses the copies back to one row per book.
        StrSql = StrSql & " FROM Libri left JOIN Adozioni AS Adozioni_1 ON Libri.CodISBN = Adozioni_1.CodISBN "
        StrSql = StrSql & " INNER JOIN Materie ON Libri.CODMAT = Materie.COD "
        StrSql = StrSql & " INNER JOIN Editori ON Libri.CODED = Editori.CODED"

        ' Each text filter matches anywhere in the field. The typed text is sent as a parameter,
        ' and the wildcards are added inside SQL.
        If Trim(txtFiltroAutore.Text) <> "" Then
            StrCondizione = StrCondizione & " Libri.Autore Like '%' + @FiltroAutore + '%' And "
        End If

        If Trim(txtFiltroTitolo.Text) <> "" Then
            StrCondizione = StrCondizione & " Libri.Depar Like '%' + @FiltroTitolo + '%' And "
        End If

        If Trim(txtFiltroISBN.Text) <> "" Then
            StrCondizione = StrCondizione & " Libri.CodISBN Like '%' + @FiltroISBN + '%' And "
        End If


        ' Repeats the TotAdo count as a condition, keeping only books with at least one adoption.
        ' Inside the subquery the unqualified CodISBN refers to Adozioni.
        If chkSoloAdottati.Checked = True Then
            StrCondizione = StrCondizione & " (SELECT COUNT(*) AS TotAdo FROM Adozioni WHERE ((Adozioni.CodTipoScuola IN ('EE','E1','MM','M1') AND Adozioni.Classe='1') OR (Adozioni.CodTipoScuola Not IN ('EE','E1','MM','M1') AND Adozioni.Classe IN ('1','3'))) And Libri.CodISBN = CodISBN And Libri.CODED in (Select CodEd from AgenzieProvince))<>0  And "
        End If

        ' A publisher filter is added only when some but not all publishers are checked, because
        ' checking none or all means no restriction. For example, codes 3 and 7 give " Libri.CodEd
        ' in (3,7) And ".
        If cmbEditori.Properties.Items.GetCheckedValues.Count > 0 And cmbEditori.Properties.Items.GetCheckedValues.Count <> cmbEditori.Properties.Items.Count Then
            stringa = " Libri.CodEd in ("
            For Each i In cmbEditori.Properties.Items.GetCheckedValues
                stringa = stringa & i.ToString & ","
            Next
            ' Drops the comma left after the last code.
            stringa = Mid(stringa, 1, Len(stringa) - 1)
            stringa = stringa & ") And "
        End If
        StrCondizione = StrCondizione & stringa

        ' Same rule as the publisher filter, applied to subject codes.
        If cmbMaterie.Properties.Items.GetCheckedValues.Count > 0 And cmbMaterie.Properties.Items.GetCheckedValues.Count <> cmbMaterie.Properties.Items.Count Then
            stringa = " Libri.CodMat in ("
            For Each j In cmbMaterie.Properties.Items.GetCheckedValues
                stringa = stringa & j.ToString & ","
            Next
            stringa = Mid(stringa, 1, Len(stringa) - 1)
            stringa = stringa & ") And "
        End If
        StrCondizione = StrCondizione & stringa

        If Trim(StrCondizione) <> "" Then
            ' Cuts the final four characters "And " from the last condition, leaving only a
            ' trailing space before ORDER BY.
            StrSql = StrSql & " Where " & Mid(StrCondizione, 1, Len(StrCondizione) - 4)
        End If

        StrSql = StrSql & " ORDER BY Titolo"

        ' Focus is reset to the first row before the new data source is bound.
        grdVista.FocusedRowHandle = 0

        Try
            Dim myDataSet As New DataSet
            Dim myDataAdapter As New SqlDataAdapter(StrSql, GetConnectionString)
            ' All three parameters are added even when their filter is blank, so the same
            ' parameter set serves any combination of clauses.
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@FiltroAutore", Trim(txtFiltroAutore.Text))
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@FiltroTitolo", Trim(txtFiltroTitolo.Text))
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@FiltroISBN", Trim(txtFiltroISBN.Text))
            myDataAdapter.Fill(myDataSet, "Libri")
            gridVista.DataSource = myDataSet.Tables("Libri")

        Catch ex As Exception
            ' On failure only the message is shown, and the grid keeps its previous data source.
            MsgBox(ex.Message)
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub grdVista_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles grdVista.FocusedRowChanged
        ' Skips the detail lookup when the grid has no rows.
        If grdVista.RowCount <> 0 Then
            ShowDataRow(grdVista.GetDataRow(grdVista.FocusedRowHandle), "", Color.White)
            ' Index 1 is the CodISBN column of the grid query. A missing row leaves the list
            ' empty, so no lookup runs.
            If RigaGriglia.Count > 1 Then
                Call cerca(RigaGriglia(1))
            End If

        End If
    End Sub

    Private Sub ShowDataRow(ByVal dr As System.Data.DataRow, ByVal fs As String, ByVal c As Color)

        Dim i As Integer
        ' The list is cleared first, so a Nothing row leaves it empty for the caller's Count
        ' check.
        RigaGriglia.Clear()

        If IsNothing(dr) Then Exit Sub

        ' The loop runs over the grid's column count but reads the data row by position, so
        ' RigaGriglia follows the query's column order.
        For i = 0 To grdVista.Columns.Count - 1
            RigaGriglia.Add(dr(i).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Loads one book by ISBN into the detail text boxes, then asks the remote connection for that
    ''' ISBN's adoption count with no agency restriction.
    ''' </summary>
    Private Sub cerca(ByVal strCodice As String)
        Dim con As New SqlConnection(GetConnectionString)
        Dim concons As New SqlConnection(GetRemoteConnectionString)

        'Procedura per la ricerca del Codice inserito
        Dim cmd As New SqlCommand
        Dim dr As SqlDataReader
        Dim StrSql As String
        ' A blank code returns before the cursor changes and before either connection is opened.
        If strCodice.Trim = "" Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Try
        con.Open()


        StrSql = "SELECT distinct Libri.CodISBN, Libri.Autore, Libri.DEPAR as Titolo, Libri.CodMat, Materie.DESCRI as Materia, Libri.CodEd, Editori.Editore, "
        ' TitoloOpera is the title of the book whose ISBN is stored in CodOpe, or '' when CodOpe
        ' is empty or matches nothing.
        StrSql = StrSql & " Libri.CodOpe, isnull((Select Top 1 DEPAR From Libri as LibriOpera Where Libri.CODOPE=LibriOpera.CodISBN And ISNULL(Libri.CODOPE,'')<>'' ),'') as TitoloOpera ,"
        StrSql = StrSql & " Libri.Vol, Libri.VolB, Libri.Euro as Prezzo, Libri.DatPre, Libri.Data, "
        StrSql = StrSql & " Libri.Pagine, Libri.Pagine1, "
        StrSql = StrSql & " Novita=(case when cast(Novita as integer)>90 then cast(Novita as integer)+1900 else case when isnull(Novita,'0')<>'0'and Novita<>'' then cast(Novita as integer)+2000 else null end end ),"
        StrSql = StrSql & " Cl1, Cl2, Cl3, Cl4, Cl5, TipScu1, TipScu2, TipScu3, Controllo, Esaurito, TipScu, TipLib, "
        ' This TotAdo has no AgenzieProvince condition, unlike the grid's count. It is shown in
        ' txtAdoAgenzia.
        StrSql = StrSql & " (SELECT COUNT(*) AS TotAdo FROM Adozioni WHERE ((Adozioni.CodTipoScuola IN ('EE','E1','MM','M1') AND Adozioni.Classe='1') OR (Adozioni.CodTipoScuola Not IN ('EE','E1','MM','M1') AND Adozioni.Classe IN ('1','3'))) And Libri.CodISBN = CodISBN) As TotAdo"

        StrSql = StrSql & " From Libri LEFT OUTER JOIN Materie ON Libri.CODMAT = Materie.COD "
        StrSql = StrSql & " LEFT OUTER JOIN Editori ON Libri.CODED = Editori.CODED"

        StrSql = StrSql & " Where CodISBN=@CodISBN"

        cmd.CommandText = StrSql
        cmd.Connection = con
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@CodISBN", strCodice)

        dr = cmd.ExecuteReader()
        ' Every detail field is emptied before reading, so a NULL column or a missing book leaves
        ' blanks instead of the previous book's values.
        Call Pulisci_Campi()
        If dr.HasRows = True Then
            ' If the query returns more than one row, each later row overwrites the fields set by
            ' the one before.
            While dr.Read

                ' A NULL column leaves the field empty, because the fields are cleared before
                ' loading.
                If Not IsDBNull(dr("CodISBN")) Then
                    txtCodISBN.Text = dr("CodISBN")
                End If

                If Not IsDBNull(dr("CodOpe")) Then
                    txtCodOpera.Text = dr("CodOpe")
                End If

                If Not IsDBNull(dr("TitoloOpera")) Then
                    txtTitoloOpera.Text = dr("TitoloOpera")
                End If

                If Not IsDBNull(dr("Titolo")) Then
                    txtTitolo.Text = dr("Titolo")
                End If

                If Not IsDBNull(dr("Autore")) Then
                    txtAutore.Text = dr("Autore")
                End If

                If Not IsDBNull(dr("Materia")) Then
                    txtMateria.Text = dr("Materia")
                End If

                If Not IsDBNull(dr("Editore")) Then
                    txtEditore.Text = dr("Editore")
                End If

                If Not IsDBNull(dr("Vol")) Then
                    txtVol.Text = dr("Vol")
                End If

                If Not IsDBNull(dr("VolB")) Then
                    txtVol2.Text = dr("VolB")
                End If

                If Not IsDBNull(dr("Prezzo")) Then
                    ' Two decimals with a leading zero, parentheses for negative amounts and
                    ' grouped thousands.
                    txtPrezzo.Text = FormatCurrency(dr("Prezzo"), 2, TriState.True, TriState.True, TriState.True)
                End If

                If Not IsDBNull(dr("DatPre")) Then
                    txtDataPrezzo.Text = dr("DatPre")
                End If

                If Not IsDBNull(dr("Pagine")) Then
                    txtPagine.Text = dr("Pagine")
                End If

                If Not IsDBNull(dr("Pagine1")) Then
                    txtPagine2.Text = dr("Pagine1")
                End If

                If Not IsDBNull(dr("Novita")) Then
                    txtAnnoEdizione.Text = dr("Novita")
                End If

                If Not IsDBNull(dr("Cl1")) Then
                    txtCl1.Text = dr("cl1")
                End If

                If Not IsDBNull(dr("Cl2")) Then
                    txtCl2.Text = dr("cl2")
                End If

                If Not IsDBNull(dr("Cl3")) Then
                    txtCl3.Text = dr("cl3")
                End If

                If Not IsDBNull(dr("Cl4")) Then
                    txtCl4.Text = dr("cl4")
                End If

                If Not IsDBNull(dr("Cl5")) Then
                    txtCl5.Text = dr("cl5")
                End If

                If Not IsDBNull(dr("TipScu1")) Then
                    txtSpe1.Text = dr("TipScu1")
                End If

                If Not IsDBNull(dr("TipScu2")) Then
                    txtSpe2.Text = dr("TipScu2")
                End If

                If Not IsDBNull(dr("TipScu3")) Then
                    txtSpe3.Text = dr("TipScu3")
                End If

                If Not IsDBNull(dr("Controllo")) Then
                    txtControllo.Text = dr("Controllo")
                End If

                If Not IsDBNull(dr("Esaurito")) Then
                    txtEsaurito.Text = dr("Esaurito")
                End If

                If Not IsDBNull(dr("TotAdo")) Then
                    txtAdoAgenzia.Text = dr("TotAdo")
                End If

                If Not IsDBNull(dr("TipScu")) Then
                    ' Only "E" and "M" have their own labels; every other code, including
                    ' unexpected ones, is shown as upper secondary school.
                    Select Case dr("TipScu")
                        Case "E"
                            txtTipScu.Text = "Scuola Elementare"
                        Case "M"
                            txtTipScu.Text = "Scuola Media"
                        Case Else
                            txtTipScu.Text = "Scuola Superiore"
                    End Select

                End If

                If Not IsDBNull(dr("TipLib")) Then
                    ' Codes outside 0 to 9 leave the field as cleared before loading.
                    Select Case dr("TipLib")
                        Case "0"
                            txtTipLib.Text = "Scuola Materna"
                        Case "1"
                            txtTipLib.Text = "Scolastica"
                        Case "2"
                            txtTipLib.Text = "Parascolastica"
                        Case "3"
                            txtTipLib.Text = "Varia"
                        Case "4"
                            txtTipLib.Text = "Dizionari"
                        Case "5"
                            txtTipLib.Text = "Atlanti"
                        Case "6"
                            txtTipLib.Text = "Narrativa"
                        Case "7"
                            txtTipLib.Text = "Univarsitaria"
                        Case "8"
                            txtTipLib.Text = "Elementari"
                        Case "9"
                            txtTipLib.Text = "Elementari Parascolastica"
                    End Select
                End If
            End While
            ' The reader is closed before the same command object is given new text and a new
            ' connection.
            dr.Close()
            If strCodice.Trim <> "" Then
                concons.Open()
                cmd.CommandText = "SELECT COUNT(*) AS TotAdo FROM Adozioni WHERE ((Adozioni.CodTipoScuola IN ('EE','E1','MM','M1') AND Adozioni.Classe='1') OR (Adozioni.CodTipoScuola Not IN ('EE','E1','MM','M1') AND Adozioni.Classe IN ('1','3'))) And Adozioni.CodISBN =@CodISBN"
                ' The old @CodISBN parameter is removed so the name is not added twice.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CodISBN", strCodice.Trim)
                cmd.Connection = concons
                cmd.CommandType = CommandType.Text
                ' The national count is filled only when the book was found on the main
                ' connection.
                txtAdoNaz.Text = cmd.ExecuteScalar()
                concons.Close()
            End If
        Else
            ' When no row is found, the message appears and the detail fields stay cleared.
            MsgBox("Libro non presente in archivio.", MsgBoxStyle.Critical, "Attenzione...")
        End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Both connections are closed whatever happened; closing the remote one is harmless
            ' even when it was never opened.
            con.Close()
            concons.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Empties every TextEdit that is a direct child of grpDettaglio; editors nested inside other
    ''' containers are not reached.
    ''' </summary>
    Private Sub Pulisci_Campi()
        Dim c As Control
        Dim T As DevExpress.XtraEditors.TextEdit
        For Each c In grpDettaglio.Controls
            If TypeOf (c) Is DevExpress.XtraEditors.TextEdit Then
                T = c
                T.Text = ""
            End If
        Next
    End Sub

    Private Sub btnFiltra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltra.Click
        Me.Cursor = Cursors.WaitCursor
        ' Carica_Griglia resets the cursor itself, so the cursor is already default before this
        ' line sets it again.
        Call Carica_Griglia()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the publisher and subject checked combos from one DataSet over one open connection;
    ''' their value codes feed the IN lists built in Carica_Griglia.
    ''' </summary>
    Private Sub CaricaCombo()

        Dim con As New SqlConnection(GetConnectionString)
        Dim StrSql As String
        Dim adapter As SqlDataAdapter

        Dim myDataSet As New DataSet

        StrSql = ""
        Try
            con.Open()

            ' Codes are cast to int so the checked values are plain numbers for the IN list. Code
            ' 0 is excluded and the list is sorted by name.
            StrSql = "SELECT Distinct Cast(CodEd as int) as CodEd,Editore" & _
                     " FROM Editori" & _
                     " where Cast(CodEd as int)<>0 Order By Editore"
            adapter = New SqlDataAdapter(StrSql, con)
            adapter.Fill(myDataSet, "Editori")

            StrSql = "SELECT Distinct cast(Cod as int) as CodMateria,Descri" & _
                     " FROM Materie Where cast(Cod as int)<>0 Order By Descri"
            adapter = New SqlDataAdapter(StrSql, con)
            adapter.Fill(myDataSet, "Materie")

            With cmbEditori
                .Properties.DataSource = myDataSet.Tables("Editori")
                .Properties.DisplayMember = "Editore"
                ' ValueMember decides what GetCheckedValues returns: the numeric code, not the
                ' name.
                .Properties.ValueMember = "CodEd"
            End With

            With cmbMaterie
                .Properties.DataSource = myDataSet.Tables("Materie")
                .Properties.DisplayMember = "Descri"
                .Properties.ValueMember = "CodMateria"
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Runs after the Try block as well, so the connection is closed even when loading failed.
        con.Close()

    End Sub

    ''' <summary>
    ''' Clicking the row that already has focus raises no focus change, so this handler reloads the
    ''' detail for that case too.
    ''' </summary>
    Private Sub grdVista_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles grdVista.RowClick

        If grdVista.RowCount <> 0 Then
            ShowDataRow(grdVista.GetDataRow(e.RowHandle), "", Color.White)
            If RigaGriglia.Count > 1 Then
                Call cerca(RigaGriglia(1))
            End If
        End If
    End Sub

End Class
