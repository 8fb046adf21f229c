' Lists schools that have no agent assigned in ZonaAgenti, either as a Crystal report or as a
' semicolon-separated CSV file. The lookup buttons fill the province, town and school-type boxes
' and keep the chosen key in each box's Tag. ComponiFiltro turns those Tags and the three
' exclusion checkboxes into a SQL WHERE fragment. Stampa_Scuole_Non_Associate wraps that fragment
' in a query and saves it through CreateView as a per-user view named qryListaSuole_ plus the user
' id. Both the print path and the export path read that view, so it is rebuilt before either one
' runs.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text
Imports System.IO

Public Class XfrmScuolenonAssegnate

    ''' <summary>
    ''' Builds the WHERE fragment without the WHERE keyword. Each active condition is appended with
    ''' a trailing "And " or " AND ", and the final four characters are cut at the end.
    ''' </summary>
    Private Function ComponiFiltro()

        Dim filtro As String = ""

        ' A ticked checkbox excludes that school-type code; an unticked one adds no condition.
        If chkXX.Checked = True Then
            filtro = filtro & "TipoIstituto<>'XX' And "
        End If

        If chk1M.Checked = True Then
            filtro = filtro & "TipoIstituto<>'1M' And "
        End If

        If chk1E.Checked = True Then
            filtro = filtro & "TipoIstituto<>'1E' And "
        End If

        ' A Tag of 0, as set by pulisciForm, means no province or town was chosen, so no condition
        ' is added.
        If CLng(txtProvincia.Tag) <> 0 Then
            filtro += " Scuole.idProvincia" & "=" & txtProvincia.Tag & " AND "
        End If

        If CLng(txtComune.Tag) <> 0 Then
            filtro += "Scuole.idComune" & "=" & txtComune.Tag & " AND "
        End If

        If txtTipiScuola.Tag <> "" Then
            ' SQL Server CHARINDEX returns the position of the school's TipoIstituto inside the
            ' list kept in the Tag. A non-zero result means the code appears somewhere in that
            ' list.
            filtro = filtro & " CharIndex(TipoIstituto,'" & Trim(txtTipiScuola.Tag) & "')<>0 And "
        End If

        ' Every appended condition ends in a four-character connector, so cutting four characters
        ' removes the last one. For example, with only chk1M ticked, "TipoIstituto<>'1M' And "
        ' becomes "TipoIstituto<>'1M' ". An empty filter is shorter than four characters and stays
        ' empty.
        If Len(filtro) >= 4 Then
            filtro = (Mid(filtro, 1, Len(filtro) - 4))
        End If

        Return filtro

    End Function


    ''' <summary>
    ''' Rebuilds the per-user view that the report and the CSV export both read. The form filter is
    ''' combined in brackets with the condition returned by Imposta_Scuole.
    ''' </summary>
    Private Sub Stampa_Scuole_Non_Associate(ByVal strFiltro As String)

        Dim filtro As String = ""
        Dim newNumRecord As Long = 0
        Dim Query As String

        ' The chain starts from AgenzieProvince, so only schools in provinces listed there are
        ' reached. The agent's name is joined from ZonaAgenti and AnagraficaSubAgente.
        Query = "SELECT DISTINCT Scuole.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Comuni.Comune, Province.Provincia, (AnagraficaSubAgente.Cognome + ' ' +  AnagraficaSubAgente.Nome) As Agente"
        Query = Query & " FROM (((AgenzieProvince LEFT JOIN Scuole ON AgenzieProvince.IdProvincia = Scuole.IdProvincia) LEFT JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) LEFT JOIN Province ON Comuni.IDProvincia = Province.IDProvincia) LEFT JOIN (ZonaAgenti LEFT JOIN AnagraficaSubAgente ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id) ON Scuole.CodScuola = ZonaAgenti.CodMeccanografico"

        Dim strAgenzieProvince As String = Imposta_Scuole()
        If strAgenzieProvince <> "" And strFiltro <> "" Then
            filtro = " (" & strFiltro & ") And " & "(" & strAgenzieProvince & ")"
        ElseIf strAgenzieProvince <> "" Then
            filtro = strAgenzieProvince
        End If

        If Trim(filtro) <> "" Then
            Query = Query & " Where " & filtro
        End If

        ' The NOT IN subquery keeps only schools whose code has no row in ZonaAgenti, which is
        ' what makes the list "not assigned".
        Query = Query & " And Scuole.CodScuola Not In (Select CodMeccanografico From ZonaAgenti)"

        ' The view name carries the user id, so each user's run writes to its own view.
        CreateView(Query, "qryListaSuole_" & Utente.idUtente, newNumRecord)

    End Sub

    ''' <summary>
    ''' FlagStampa 0 opens a modal preview; any other value asks for a printer and prints on A4
    ''' portrait paper.
    ''' </summary>
    Private Sub Esegui_Stampa(ByVal FlagStampa As Integer, ByVal NomeReport As String)

        Dim Report As New ReportDocument
        Dim Rpt_Table As Table
        Dim Rpt_TableLogon As TableLogOnInfo
        Dim Rpt_Tables As Tables
        Dim NomeFileReport As String
        Dim infoConnessione As ConnectionInfo
        Dim PrintDialog As New PrintDialog

        NomeFileReport = PercorsoReport & "\" & NomeReport

        Try
            Report.Load(NomeFileReport)

            ' Crystal formula text must be a string literal, so each value is wrapped in single
            ' quotes.
            Report.DataDefinition.FormulaFields("Versione").Text = "'" & "Rel. " & Application.ProductVersion & "'"
            Report.DataDefinition.FormulaFields("AnnoGestione").Text = "'" & "Anno " & AnnoSociale & "'"
            Report.DataDefinition.FormulaFields("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"

            infoConnessione = New ConnectionInfo
            With infoConnessione
                .ServerName = Serverdb
                ' The database name is the base name plus the year, e.g. Nomedb "Gest" and
                ' AnnoSociale 2023 give "Gest_2023".
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With

            Rpt_Tables = Report.Database.Tables
            For Each Rpt_Table In Rpt_Tables
                Rpt_TableLogon = Rpt_Table.LogOnInfo
                Rpt_TableLogon.ConnectionInfo = infoConnessione
                Rpt_Table.ApplyLogOnInfo(Rpt_TableLogon)
                ' Keeps only the table name after the last dot and swaps "_0" for the user id.
                ' With database "Gest_2023" and user 12, "qryListaSuole_0" becomes
                ' "Gest_2023.dbo.qryListaSuole_12", which is the view just built.
                Rpt_Table.Location = (infoConnessione.DatabaseName & ".dbo." & Replace(Rpt_Table.Location.Substring(Rpt_Table.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString))
            Next

            If FlagStampa = 0 Then
                frmPreview.rptViewer.ReportSource = Report
                frmPreview.rptViewer.Show()
                frmPreview.ShowDialog()
            Else
                If PrintDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Report.PrintOptions.PrinterName = PrintDialog.PrinterSettings.PrinterName
                    Report.PrintOptions.PaperSize = PaperSize.PaperA4
                    Report.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    ' Collation is off, and start and end pages of 0 print the whole report.
                    Report.PrintToPrinter(PrintDialog.PrinterSettings.Copies, False, 0, 0)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            ' Because the preview's ShowDialog is modal, the report is closed and disposed only
            ' after the user leaves the preview.
            Report.Close()
            Report.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the per-user view into a DataTable and writes it as a CSV file named after the user.
    ''' The Temp folder under the startup path must already exist; otherwise the error message from
    ''' the Catch block is shown.
    ''' </summary>
    Private Sub Esegui_Export()

        Dim conn As New SqlClient.SqlConnection(GetConnectionString)
        Dim da As SqlClient.SqlDataAdapter
        Dim NomeFileExport As String = Application.StartupPath & "\Temp\Export_Scuole_" & Utente.idUtente & ".csv"

        Try
            Dim Query As String
            Using ds As New DataSet
                Cursor = Cursors.WaitCursor

                Using dt As New DataTable("dtExport")
                    ' This reads the view built by Stampa_Scuole_Non_Associate, so that call has
                    ' to come first.
                    Query = "SELECT CodScuola,NomeScuola,Indirizzo,Comune,Provincia FROM " & "qryListaSuole_" & Utente.idUtente
                    da = New SqlClient.SqlDataAdapter
                    da.SelectCommand = New SqlClient.SqlCommand(Query, conn)
                    da.FillSchema(dt, SchemaType.Mapped)
                    da.Fill(dt)
                    ds.Tables.Add(dt)

                    'definisco il mio csv
                    Dim _sb As New StringBuilder
                    'creo l'intestazione

                    Dim _intes As String = ""
                    ' The header joins the column captions with ';', and the last separator is
                    ' then removed. With this five-column query, the header reads
                    ' CodScuola;NomeScuola;Indirizzo;Comune;Provincia.
                    For Each column As DataColumn In ds.Tables("dtExport").Columns
                        _intes = _intes & column.Caption & ";"
                    Next

                    'aggiungo rimuovendo l'ultimo ';'
                    _intes = _intes.Substring(0, _intes.Length - 1)
                    _sb.AppendFormat("{0}{1}", _intes, Environment.NewLine)
                    'ciclo le righe
                    For Each row As DataRow In ds.Tables("dtExport").Rows
                        'aggiungo di riga in riga
                        _sb.AppendFormat("{0};{1};{2};{3};{4};{5}", row("CodScuola"), row("NomeScuola"), row("Indirizzo"), row("Comune"), row("Provincia"), Environment.NewLine)
                    Next

                    'scrivo nell'ouput
                    Using _w As New StreamWriter(NomeFileExport, False)
                        ' StreamWriter is opened with append set to False, so each export replaces
                        ' the previous file for the same user.
                        _w.WriteLine(_sb.ToString)
                    End Using
                End Using
            End Using

            Cursor = Cursors.Default

            ' The message shows the same file name and folder that were built in NomeFileExport.
            MsgBox("Esportazione eseguita con successo del file Export_Scuole_" & Utente.idUtente & ".csv" & vbCrLf & "nel percorso:" & Application.StartupPath & "\Temp\", MsgBoxStyle.Information, "Messaggio...")

        Catch ex As Exception
            MsgBox("Errore in fase di esportazione." & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        pulisciForm()
    End Sub

    ''' <summary>
    ''' Restores the Tag values that ComponiFiltro reads as "no filter": 0 for town and province,
    ''' empty for school types. The checkboxes keep their state.
    ''' </summary>
    Private Sub pulisciForm()
        txtComune.Text = ""
        txtProvincia.Text = ""
        txtTipiScuola.Text = ""
        txtComune.Tag = "0"
        txtProvincia.Tag = "0"
        txtTipiScuola.Tag = ""
    End Sub

    ''' <summary>
    ''' The view is rebuilt with the current filter before the report opens, because the report's
    ''' tables point at that view.
    ''' </summary>
    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Cursor = Cursors.WaitCursor
        Stampa_Scuole_Non_Associate(ComponiFiltro)
        Cursor = Cursors.Default
        Esegui_Stampa(0, "rptListaScuoleNoAgenti.rpt")
    End Sub

    ''' <summary>
    ''' Export follows the same order as printing: the view is rebuilt first, then read into the
    ''' CSV.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Cursor = Cursors.WaitCursor
        Stampa_Scuole_Non_Associate(ComponiFiltro)
        Cursor = Cursors.WaitCursor
        Esegui_Export()
    End Sub

    ''' <summary>
    ''' Opens the search grid on towns, and picking a town also fills the province box.
    ''' </summary>
    Private Sub txtComune_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtComune.ButtonClick

        AddColumnsGridRicerca(0, "idComune", "idComune", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Comune", "Comune", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Sigla", "CodiceComuneDiNascita", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Cap", "CAP", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Provincia", "NomeProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(5, "Regione", "Regione", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        Dim Query As String

        Query = "SELECT Distinct Comuni.IDComune, Comuni.IDProvincia, Comuni.Comune, Comuni.CodiceComuneDiNascita, Comuni.CAP, Province.NomeProvincia, Regioni.Regione, Regioni.IDRegione"
        Query = Query & " FROM ((Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia) INNER JOIN Regioni ON Province.IDRegione = Regioni.IDRegione) "
        Query = Query & " INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"

        ' When a province is already chosen, only its towns are offered.
        If CLng(txtProvincia.Tag) <> 0 Then
            Query = Query & " Where Comuni.IDProvincia=" & CLng(txtProvincia.Tag)
        End If

        Query = Query & " ORDER BY Comuni.Comune;"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = Query
        frmGriglia.nomefileVisualizzazione = "lstComuni"
        frmGriglia.ShowDialog()

        ' A first value of "0" after the dialog closes is treated as no selection. Indices 0, 1, 2
        ' and 5 follow the query's column order: IDComune, IDProvincia, Comune, NomeProvincia.
        If RigaGriglia(0) <> "0" Then
            txtProvincia.Text = RigaGriglia(5)
            txtComune.Text = RigaGriglia(2)
            txtProvincia.Tag = RigaGriglia(1)
            txtComune.Tag = RigaGriglia(0)
        End If

    End Sub

    ''' <summary>
    ''' Offers only provinces that have a row in AgenzieProvince, in the same way as the town
    ''' lookup.
    ''' </summary>
    Private Sub txtProvincia_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtProvincia.ButtonClick

        AddColumnsGridRicerca(0, "id", "IdProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        Dim Query As String

        Query = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia"
        Query = Query & " FROM Province INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"
        Query = Query & " ORDER BY Province.NomeProvincia"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = Query
        frmGriglia.nomefileVisualizzazione = "lstAgenzie"
        frmGriglia.ShowDialog()

        ' Index 0 is IDProvincia and index 2 is NomeProvincia in the query's column order.
        If RigaGriglia(0) <> "0" Then
            ' A different province clears the chosen town, which belongs to the old one.
            If CStr(txtProvincia.Tag) <> CStr(RigaGriglia(0)) Then
                txtComune.Text = ""
                txtComune.Tag = "0"
            End If
            txtProvincia.Text = RigaGriglia(2)
            txtProvincia.Tag = RigaGriglia(0)
        End If

    End Sub

    ''' <summary>
    ''' The Tag receives element 2 of the chosen row, and ComponiFiltro searches that value with
    ''' CHARINDEX. The Text shows element 1.
    ''' </summary>
    Private Sub txtTipiScuola_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTipiScuola.ButtonClick
        AddColumnsGridRicerca(0, "Tipo", "CodTipoSc", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Descrizione", "DescTipoScuola", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Elenco", "ElencoTipiScuola", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Dim Query As String
        Query = "SELECT * FROM TipiScuola Order By CodTipoSc"
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = Query
        frmGriglia.nomefileVisualizzazione = "lstTipiScuola"
        frmGriglia.ShowDialog()
        If RigaGriglia(0) <> "0" Then
            txtTipiScuola.Tag = RigaGriglia(2)
            txtTipiScuola.Text = RigaGriglia(1)
        End If
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The shared m_ChildFormNumber is decremented on every close except one caused by the MDI
    ''' parent closing.
    ''' </summary>
    Private Sub XfrmScuolenonAssegnate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub XfrmScuolenonAssegnate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Escape)
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The form is docked at the top-left corner and closes at once if TestConnessione returns
    ''' False.
    ''' </summary>
    Private Sub XfrmScuolenonAssegnate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        If TestConnessione = False Then
            Me.Close()
        End If
    End Sub
End Class
