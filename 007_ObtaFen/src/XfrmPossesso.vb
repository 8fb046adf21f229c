' Loads the school adoptions in one agent's zone and lets the user flip each row's PossessoAgenti
' flag between "S" and "N", then writes only the changed rows back to Adozioni. Load fills the
' agent and province combos, btnCarica runs CaricaGriglia to fill the grid, cell clicks edit the
' grid's table, and btnSalva compares two copies of the flag column to decide which rows to
' update. The grid table and the column ordinals 9, 10 and 11 are shared between loading, clicking
' and saving, so a grid must be loaded before saving has anything to write. With no table loaded,
' saving runs no updates and still reports success.
Imports System.Data.SqlClient
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Repository
Imports Ionic.Zip
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraSplashScreen

Public Class XfrmPossesso
    Private Sub XfrmPossesso_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' m_ChildFormNumber is decremented for a close the user starts, but not when the MDI parent is
    ''' closing.
    ''' </summary>
    Private Sub XfrmPossesso_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub XfrmPossesso_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub XfrmPossesso_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Top = 0
        Me.Left = 0

        ' If the connection test fails the form closes before any combo is filled.
        If Not TestConnessione() Then
            Me.Close()
            Exit Sub
        End If

        Dim strsql As String

        ' The UNION adds a placeholder row with id 0 ahead of the real agents, so every combo
        ' holds at least one row even when AnagraficaSubAgente is empty.
        strsql = "Select 0 as id,'+ Selezionare Agente ' as Agente union All SELECT AnagraficaSubAgente.Id," & _
                  "(isnull(AnagraficaSubAgente.Cognome,'') + ' ' + isnull(AnagraficaSubAgente.Nome,'')) as Agente"

        strsql += " FROM AnagraficaSubAgente order by Agente"

        LoadCombo(cmbAgenti, "Agenti", strsql, "Agente", "Id")

        ' Provinces are limited to those linked to the current agency; DISTINCT collapses a
        ' province linked more than once. The placeholder id 0 makes CaricaGriglia skip the
        ' province filter.
        strsql = "Select 0 as idProvincia,'+ Selezionare Provincia ' as NomeProvincia union All SELECT DISTINCT Province.IDProvincia, Province.NomeProvincia"
        strsql += " FROM AgenzieProvince INNER JOIN Province ON AgenzieProvince.IdProvincia = Province.IDProvincia"
        strsql += " Where AgenzieProvince.IdAgenzia =" & Agenzia.IdAgenzia

        strsql += " Order By NomeProvincia"

        LoadCombo(cmbProvince, "NomeProvincia", strsql, "NomeProvincia", "IdProvincia")

        ' Selects the first row of the list as sorted by NomeProvincia.
        cmbProvince.SelectedIndex = 0

    End Sub

    Private Sub CaricaGriglia()

        Dim strsql As String

        strsql = "SELECT Editori.EDITORE,"
        ' SQL Server "+" concatenation yields NULL if any part is NULL, so a row with a missing
        ' author, title or price gets a NULL Libro.
        strsql += "(Adozioni.CodISBN +' - '+ Libri.AUTORE +' - '+ Libri.DEPAR +'  €.'+ cast(Libri.EURO as varchar)) as Libro ,"
        strsql += "(Adozioni.CodScuola +' - '+Scuole.NomeScuola+' - '+Comuni.Comune) as Scuola, "
        strsql += "Adozioni.Classe, "
        strsql += "Adozioni.Sezione, "
        strsql += "Adozioni.CodSperimentazione, "
        strsql += "Adozioni.CodSpecializzazione, "
        strsql += "Adozioni.Consigliato, "
        strsql += "Adozioni.DaAcquistare,"
        ' The flag is selected twice: ExPossessoAgenti (ordinal 9) keeps the loaded value and
        ' PossessoAgenti (ordinal 10) is the one edited. btnSalva updates a row only when they
        ' differ. ISNULL maps a NULL flag to '' so an untouched NULL row compares equal.
        strsql += "isnull(Adozioni.PossessoAgenti,'') As ExPossessoAgenti,"
        strsql += "isnull(Adozioni.PossessoAgenti,'') As PossessoAgenti,"
        strsql += "Adozioni.IdAdozioni "
        strsql += " FROM  Adozioni LEFT JOIN"
        strsql += " Scuole ON Adozioni.CodScuola = Scuole.CodScuola LEFT JOIN"
        strsql += " Libri ON Adozioni.CodISBN = Libri.CodISBN LEFT JOIN"
        strsql += " Comuni ON Scuole.IdComune = Comuni.IDComune LEFT JOIN"
        strsql += " CombinazioniTipoSprSpe ON Adozioni.CodSperimentazione = CombinazioniTipoSprSpe.CodSpr AND "
        strsql += " Adozioni.CodSpecializzazione = CombinazioniTipoSprSpe.CodSpe AND Adozioni.CodTipoScuola = CombinazioniTipoSprSpe.CodTipoSc LEFT JOIN"
        strsql += " Editori ON Libri.CODED = Editori.CODED"

        ' The agent id is concatenated into the query. With the placeholder selected, the filter
        ' becomes IdSubAgente=0.
        strsql += " Where Adozioni.CodScuola in (Select CodMeccanografico From ZonaAgenti Where IdSubAgente=" & cmbAgenti.SelectedValue & ")"
        strsql += " And Libri.CODED in (Select Distinct CodEd from AgenzieProvince "
        ' A publisher is kept only if some AgenzieProvince row for it has a positive counter for
        ' the school type. EE and 1E use ScuoleEE, MM and 1M use ScuoleMM, and other listed-out
        ' types use ScuoleSU.
        strsql += " where (case when Adozioni.CodTipoScuola IN ('EE','1E') then AgenzieProvince.ScuoleEE else case when Adozioni.CodTipoScuola IN ('MM','1M') then AgenzieProvince.ScuoleMM else case when Adozioni.CodTipoScuola not in ('EE','E1','MM','1M') then AgenzieProvince.ScuoleSU end end end )>0)"

        If cmbProvince.SelectedValue <> 0 Then
            strsql += " And Scuole.IdProvincia=" & cmbProvince.SelectedValue
        End If

        If txtCodiceScuola.Text <> "" Then
            strsql += " And Adozioni.CodScuola=@CodScuola"
        End If

        ' The wait form is closed in Finally, so it also goes away when the query fails.
        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)

        Try

            Dim ds As New DataSet
            Dim da As New SqlClient.SqlDataAdapter(strsql, GetConnectionString)
            If txtCodiceScuola.Text <> "" Then
                da.SelectCommand.Parameters.AddWithValue("@CodScuola", txtCodiceScuola.Text)
            End If
            da.Fill(ds, "griglia")
            gridVista.DataSource = ds.Tables("griglia")

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SplashScreenManager.CloseForm(False)
        End Try

        ' Expands every group after loading so grouped rows are visible without clicking.
        grdVista.ExpandAllGroups()

    End Sub

    Private Sub btnCarica_Click(sender As System.Object, e As System.EventArgs) Handles btnCarica.Click
        Call CaricaGriglia()
    End Sub

    ''' <summary>
    ''' A click on the PossessoAgenti cell toggles the value in column index 10 of the focused row.
    ''' "S" becomes "N", and anything else becomes "S", including '' from a NULL and "N". The change
    ''' lands in the bound DataTable that btnSalva reads.
    ''' </summary>
    Private Sub grdVista_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles grdVista.RowCellClick

        If e.Column.FieldName = "PossessoAgenti" Then

            If grdVista.GetRowCellValue(grdVista.FocusedRowHandle, grdVista.Columns(10)) = "S" Then

                grdVista.SetRowCellValue(grdVista.FocusedRowHandle, grdVista.Columns(10), "N")

            Else

                grdVista.SetRowCellValue(grdVista.FocusedRowHandle, grdVista.Columns(10), "S")

            End If

            grdVista.MakeColumnVisible(grdVista.Columns(10))

        End If

    End Sub

    ''' <summary>
    ''' Copies the first N fields of dr into RigaGriglia as strings, where N is grdVista's column
    ''' count. A Nothing row leaves RigaGriglia unchanged.
    ''' </summary>
    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As Color)

        If IsNothing(dr) Then
        Else
            Dim i As Integer
            RigaGriglia.Clear()
            For i = 0 To grdVista.Columns.Count - 1
                RigaGriglia.Add(dr(i).ToString)
            Next

        End If

    End Sub

    Private Sub btnEsci_Click(sender As System.Object, e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub btnSalva_Click(sender As System.Object, e As System.EventArgs) Handles btnSalva.Click

        ' One connection and one command are reused for every update. Parameters are cleared per
        ' row, so values never carry over between rows.
        Dim conn As New SqlConnection(GetConnectionString())
        Dim cmd As New SqlClient.SqlCommand
        Dim listaQuery As String = ""
        Dim bError As Boolean = False

        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)

        Me.Cursor = Cursors.WaitCursor

        cmd.Connection = conn
        cmd.CommandType = CommandType.Text

        Dim dt As DataTable = TryCast(gridVista.DataSource, DataTable)

        Try

            conn.Open()

            ' Every row of the loaded table is visited, including rows hidden by collapsed
            ' groups or by a filter.
            For i As Integer = 0 To If(dt Is Nothing, 0, dt.Rows.Count) - 1
                ' A failing row sets bError and the loop goes on. With no transaction, rows
                ' already updated stay written.
                Try
                    ' Example: ExPossessoAgenti "N" and PossessoAgenti "S" gives an update setting
                    ' "S" on that IdAdozioni. Column 9 is not refreshed after saving, so saving
                    ' again re-sends the same rows until the grid is reloaded.
                    If dt.Rows(i)(9).ToString <> dt.Rows(i)(10).ToString Then
                        listaQuery = "Update Adozioni Set PossessoAgenti=@PossessoAgenti Where IdAdozioni=@IdAdozioni"
                        cmd.CommandText = listaQuery
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@PossessoAgenti", dt.Rows(i)(10).ToString)
                        cmd.Parameters.AddWithValue("@IdAdozioni", dt.Rows(i)(11))
                        cmd.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    bError = True
                End Try

            Next


        Catch ex As SqlException

            bError = True

            MsgBox(ex.Message)

        Finally

            Me.Cursor = Cursors.Default
            SplashScreenManager.CloseForm(False)

            ' The result message depends only on bError, so a partial save still reports an error.
            If bError Then
                MsgBox("Errore in fase di aggiornamento tabella ", vbCritical, "Messaggio...")
            Else
                MsgBox("Aggiornamento avvenuto con successo", vbInformation, "Messaggio...")
            End If

            conn.Close()


        End Try


    End Sub

    ''' <summary>
    ''' Each branch sets info and returns. Finally always assigns it to e.Info, so Nothing means no
    ''' tooltip for that spot.
    ''' </summary>
    Private Sub toolTipController1_GetActiveObjectInfo(ByVal sender As System.Object, ByVal e As DevExpress.Utils.ToolTipControllerGetActiveObjectInfoEventArgs) Handles ToolTipController1.GetActiveObjectInfo

        ' Only the gridVista control gets tooltips, so gridControl below is never Nothing.
        If e.SelectedControl IsNot gridVista Then Return

        Dim gridControl As DevExpress.XtraGrid.GridControl
        gridControl = TryCast(e.SelectedControl, DevExpress.XtraGrid.GridControl)

        Dim info As DevExpress.Utils.ToolTipControlInfo = Nothing

        Try
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView

            view = TryCast(gridControl.GetViewAt(e.ControlMousePosition), DevExpress.XtraGrid.Views.Grid.GridView)
            If view Is Nothing Then Return

            Dim hitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(e.ControlMousePosition)

            If hitInfo.InRowCell Then
                ' Cell tooltips take their text from GetCellHintText, which returns an empty
                ' string for every column except PossessoAgenti.
                info = New DevExpress.Utils.ToolTipControlInfo(New DevExpress.XtraGrid.Views.Base.CellToolTipInfo(hitInfo.RowHandle, hitInfo.Column, "cell"), GetCellHintText(view, hitInfo.RowHandle, hitInfo.Column))
                Return
            End If
            If hitInfo.Column IsNot Nothing Then
                info = New DevExpress.Utils.ToolTipControlInfo(hitInfo.Column, GetColumnHintText(hitInfo.Column))
                Return
            End If
            If hitInfo.HitTest = DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.GroupPanel Then
                info = New DevExpress.Utils.ToolTipControlInfo(hitInfo.HitTest, "Group panel")
                Return
            End If
            If hitInfo.HitTest = DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.RowIndicator Then
                ' The object key joins the hit type and row handle, so each row indicator counts
                ' as a separate tooltip target.
                info = New DevExpress.Utils.ToolTipControlInfo(hitInfo.HitTest.ToString() & hitInfo.RowHandle.ToString(), "Row Handle: " & hitInfo.RowHandle.ToString())
                Return
            End If
        Finally
            e.Info = info
        End Try


    End Sub


    Private Function GetCellHintText(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal rowHandle As Integer, ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As String

        Dim hintText As String = ""

        If column.FieldName = "PossessoAgenti" Then
            hintText = "Gestione Acquisto" & vbCrLf
            hintText += "Cliccare con il tasto dx del mouse per cambiare il valore della colonna."

        End If

        Return hintText

    End Function


    ''' <summary>
    ''' With an empty body the function returns Nothing for every column.
    ''' </summary>
    Private Function GetColumnHintText(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As String

    End Function

    Private Sub txtCodiceScuola_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCodiceScuola.ButtonClick


        Dim strsql As String
        Dim strWhere As String = ""

        strsql = "SELECT distinct Scuole.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Comuni.Comune, Province.Provincia"
        strsql += " FROM ((AgenzieProvince INNER JOIN Scuole ON AgenzieProvince.IdProvincia = Scuole.IdProvincia) INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) INNER JOIN Province ON Comuni.IDProvincia = Province.IDProvincia"

        If Trim(txtCodiceScuola.Text) <> "" Then
            ' Single quotes are doubled before the code is placed inside the literal.
            strWhere += " Scuole.CodScuola='" & Replace(Trim(txtCodiceScuola.Text), "'", "''") & "' And "
        End If

        ' Generic users only see schools in their own zone, keyed by their user id.
        If Utente.TipoUtente = TipoUtente.UtenteGenerico Then
            strWhere += " Scuole.CodScuola In (Select Distinct CodMeccanografico From ZonaAgenti Where IdSubAgente=" & Utente.idUtente & ") And "
        End If

        If strWhere.Trim <> "" Then
            ' Every clause ends in " And ", and Mid keeps all but the last four characters to drop
            ' the final "And ". Example: " Scuole.CodScuola='X' And " becomes "
            ' Scuole.CodScuola='X' ".
            strsql += " Where " & Mid(strWhere, 1, strWhere.Length - 4)
        End If

        strsql += " Order By Scuole.CodScuola"

        ' The five search-grid columns match the five fields selected above, by field name.
        AddColumnsGridRicerca(0, "Codice", "CodScuola", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Denominazione", "NomeScuola", 250, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Indirizzo", "Indirizzo", 120, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Comune", "Comune", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Pr", "Provincia", 50, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        'Setto i parametri del form 
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strsql
        frmGriglia.nomefileVisualizzazione = "lstScuole"

        frmGriglia.ShowDialog()

        ' After the dialog closes, the first item of RigaGriglia holds the chosen code. A "0"
        ' leaves the text box unchanged.
        If RigaGriglia.Item(0) <> "0" Then
            txtCodiceScuola.Text = RigaGriglia.Item(0)
        End If


    End Sub
End Class
