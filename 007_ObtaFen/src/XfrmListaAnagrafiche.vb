' Builds and prints list reports of publishers, agencies, members and schools, filtered by the
' province, town and section the user picks. Each picker button loads columns and a SQL query into
' the shared lookup dialog frmGriglia, shows it, then reads the chosen row from RigaGriglia,
' keeping the display name in Text and the numeric id in Tag. The print button runs one Stampa_
' routine per checked option, and each builds a SELECT from those Tags or Texts and hands it to
' Esegui_Stampa. That routine turns the query into a per-user view, points every Crystal table at
' it, and previews or prints the report.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class XfrmListaAnagrafiche

    Private Sub txtProvincia_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtProvincia.ButtonClick
        Dim strSql As String

        AddColumnsGridRicerca(0, "id", "IdProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        strSql = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia"
        strSql = strSql & " FROM Province  ORDER BY Province.NomeProvincia"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strSql
        frmGriglia.nomefileVisualizzazione = "lstAgenzie"
        frmGriglia.ShowDialog()

        ' A first column of "0" is treated as no row chosen, so the current selection stays as it
        ' was.
        If RigaGriglia(0) <> "0" Then
            ' A different province clears the chosen town, which belongs to the old one.
            If CStr(txtProvincia.Tag) <> CStr(RigaGriglia(0)) Then
                txtComune.Text = ""
                txtComune.Tag = "0"
            End If
            ' Text gets the province code (query column 1) and Tag gets its id (column 0). Most
            ' reports filter on the Tag, but Stampa_Editori matches on the Text.
            txtProvincia.Text = RigaGriglia(1)
            txtProvincia.Tag = RigaGriglia(0)
        End If
    End Sub

    Private Sub txtComune_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtComune.ButtonClick
        Dim strSql As String

        AddColumnsGridRicerca(0, "idComune", "idComune", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Comune", "Comune", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Sigla", "CodiceComuneDiNascita", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Cap", "CAP", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Provincia", "Provincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(5, "Regione", "Regione", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        strSql = "SELECT Distinct Comuni.IDComune, Comuni.IDProvincia, Comuni.Comune, Comuni.CodiceComuneDiNascita, Comuni.CAP, Province.Provincia, Regioni.Regione, Regioni.IDRegione"
        strSql = strSql & " FROM ((Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia) INNER JOIN Regioni ON Province.IDRegione = Regioni.IDRegione) "
        ' With a province chosen, only its towns are listed, and a Tag of 0 lists every town. CLng
        ' needs a numeric Tag, and every reset in this form writes "0".
        If CLng(txtProvincia.Tag) <> 0 Then strSql = strSql & " Where Comuni.IDProvincia=" & CLng(txtProvincia.Tag)
        strSql = strSql & " ORDER BY Comuni.Comune;"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strSql
        frmGriglia.nomefileVisualizzazione = "lstComuni"
        frmGriglia.ShowDialog()

        If RigaGriglia(0) <> "0" Then
            ' Picking a town also sets the province, so both fields stay consistent. The indices
            ' follow the SELECT column order: 0 IDComune, 1 IDProvincia, 2 Comune, 5 Provincia.
            txtProvincia.Text = RigaGriglia(5)
            txtComune.Text = RigaGriglia(2)
            txtProvincia.Tag = RigaGriglia(1)
            txtComune.Tag = RigaGriglia(0)
        End If
    End Sub

    Private Sub txtSezione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSezione.Click
        Dim strSql As String

        AddColumnsGridRicerca(0, "IdSezAlnerel", "IdSezAlnerel", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Sezione", "RagSoc", 280, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        strSql = "SELECT IdSezAlnerel ,RagSoc FROM Sezioni ORDER BY RagSoc"

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strSql
        frmGriglia.nomefileVisualizzazione = "lstSezioni"
        frmGriglia.ShowDialog()

        If RigaGriglia(0) <> "0" Then
            ' Text shows the section name (RagSoc) and Tag keeps IdSezAlnerel, which Stampa_Soci
            ' filters on.
            txtSezione.Text = RigaGriglia(1)
            txtSezione.Tag = RigaGriglia(0)
        End If
    End Sub

    ''' <summary>
    ''' Runs qrySelect into a view named after qryNome plus the user id, then opens NomeReport from
    ''' PercorsoReport against it. FlagStampa 0 shows the preview form. Any other value asks for a
    ''' printer and prints A4 portrait with the number of copies chosen there. Nothing is shown when
    ''' the view holds no rows.
    ''' </summary>
    Private Sub Esegui_Stampa(ByVal NomeReport As String, ByVal qryNome As String, ByVal qrySelect As String, ByVal FlagStampa As Integer)
        Dim oRpt As ReportDocument = New ReportDocument
        Dim TotRec As Long
        Dim crTable As Table
        Dim crLogonInfo As TableLogOnInfo
        Dim crTables As Tables
        Dim crConnectionInfo As ConnectionInfo
        Dim ReportPath As String
        Dim prnDialog As New PrintDialog

        ' CreateView returns the row count through TotRec. The view name carries Utente.idUtente,
        ' matching the table names set in the loop below.
        CreateView(qrySelect, qryNome & "_" & Utente.idUtente, TotRec)
        If TotRec = 0 Then MsgBox("Attenzione! Nessun dato trovato per i filtri selezionati", MsgBoxStyle.Information, "Messaggio...") : Exit Sub

        ReportPath = PercorsoReport & "\" & NomeReport

        Try
            oRpt.Load(ReportPath)

            ' The report must define a formula field named Versione, which receives the
            ' application version as a quoted Crystal string literal.
            oRpt.DataDefinition.FormulaFields("Versione").Text = "'Rel. " & Application.ProductVersion & "'"

            crConnectionInfo = New ConnectionInfo()
            With crConnectionInfo
                .ServerName = Serverdb
                ' Data sits in one database per social year, named Nomedb followed by an
                ' underscore and AnnoSociale.
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With

            crTables = oRpt.Database.Tables

            For Each crTable In crTables
                crLogonInfo = crTable.LogOnInfo
                crLogonInfo.ConnectionInfo = crConnectionInfo
                crTable.ApplyLogOnInfo(crLogonInfo)
                ' Keeps only the table name after the last dot, swaps "_0" for the user suffix,
                ' then prefixes the database and dbo. For user 17, a table saved as
                ' X.dbo.qryEditori_0 becomes the per-year database's dbo.qryEditori_17, the view
                ' CreateView just built. Every "_0" in the name is replaced, not only the last.
                crTable.Location = crConnectionInfo.DatabaseName & ".dbo." & Replace(crTable.Location.Substring(crTable.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next

            If FlagStampa = 0 Then
                frmPreview.rptViewer.ReportSource = oRpt
                frmPreview.rptViewer.Show()
                frmPreview.ShowDialog()
            Else
                If prnDialog.ShowDialog = DialogResult.OK Then
                    oRpt.PrintOptions.PrinterName = prnDialog.PrinterSettings.PrinterName
                    oRpt.PrintOptions.PaperSize = PaperSize.PaperA4
                    oRpt.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    ' The arguments are the copies from the dialog, no collation, and start and
                    ' end page 0, which Crystal treats as all pages.
                    oRpt.PrintToPrinter(prnDialog.PrinterSettings.Copies, False, 0, 0)
                End If
            End If

        Catch se As CrystalDecisions.Shared.CrystalReportsException
            ' Only Crystal exceptions are caught here, and others reach the caller after Finally
            ' runs.
            MsgBox(se.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            ' Runs on every exit from the Try, releasing the report engine's resources.
            oRpt.Close()
            oRpt.Dispose()
        End Try
    End Sub

    Private Sub Stampa_Editori(ByVal TipoStampa As Integer)
        Dim qrySelect As String
        Dim FiltroComune As String = ""

        qrySelect = "SELECT Editori.CODED, Editori.EDITORE, Editori.INDI, Editori.CAP, Editori.COMUNE, Editori.PRO"
        qrySelect = qrySelect & " FROM Editori"

        ' Publishers are matched on the displayed town and province names rather than ids, with
        ' quotes doubled to keep the SQL literal intact. Each condition ends with " and  ", which
        ' is trimmed below.
        If txtComune.Text <> "" Then FiltroComune = FiltroComune & " Editori.COMUNE='" & Replace(txtComune.Text, "'", "''") & "' and  "
        If txtProvincia.Text <> "" Then FiltroComune = FiltroComune & " Editori.PRO='" & Replace(txtProvincia.Text, "'", "''") & "' and  "

        If FiltroComune <> "" Then
            ' Mid from Len-5 returns the last six characters. For "A=1 and  " (length 9) that is "
            ' and  ", and keeping the first 4 characters leaves "A=1 " with the trailing
            ' conjunction gone.
            If UCase(Mid(FiltroComune, Len(FiltroComune) - 5, Len(FiltroComune))) = " AND  " Then FiltroComune = Mid(FiltroComune, 1, Len(FiltroComune) - 5)
        End If

        If FiltroComune <> "" Then qrySelect = qrySelect & " Where " & FiltroComune

        Esegui_Stampa("rptAnagEditori.rpt", "qryEditori", qrySelect, 0)
    End Sub

    Private Sub Stampa_Agenzie(ByVal TipoStampa As Integer)
        Dim qrySelect As String
        Dim FiltroComune As String = ""

        qrySelect = "SELECT AgenzieAlnerel.RagSoc,AgenzieAlnerel.Indirizzo,AgenzieAlnerel.Cap,"
        qrySelect = qrySelect & " Regioni.Regione, Province.Provincia,Comuni.Comune From "
        qrySelect = qrySelect & " ((AgenzieAlnerel AgenzieAlnerel INNER JOIN Regioni Regioni ON "
        qrySelect = qrySelect & " AgenzieAlnerel.IdRegione = Regioni.IDRegione) "
        qrySelect = qrySelect & " INNER JOIN Province Province ON AgenzieAlnerel.IdProvincia = Province.idProvincia)"
        qrySelect = qrySelect & " INNER JOIN Comuni Comuni ON AgenzieAlnerel.IdComune = Comuni.iDComune "

        ' Filters by id from the Tags, and a Tag of "0" compares equal to 0 and adds no condition.
        If txtComune.Tag <> 0 Then FiltroComune = FiltroComune & " AgenzieAlnerel.IdComune=" & CLng(txtComune.Tag) & " and  "
        If txtProvincia.Tag <> 0 Then FiltroComune = FiltroComune & " AgenzieAlnerel.IdProvincia=" & CLng(txtProvincia.Tag) & " and  "

        If FiltroComune <> "" Then
            If UCase(Mid(FiltroComune, Len(FiltroComune) - 5, Len(FiltroComune))) = " AND  " Then FiltroComune = Mid(FiltroComune, 1, Len(FiltroComune) - 5)
        End If

        If FiltroComune <> "" Then qrySelect = qrySelect & " Where " & FiltroComune

        Esegui_Stampa("rptAnagAgenzie.rpt", "qryAgenzie", qrySelect, 0)

    End Sub

    Private Sub Stampa_Soci(ByVal TipoStampa As Integer)
        Dim qrySelect As String
        Dim FiltroComune As String = ""

        qrySelect = "SELECT Sezioni.IdSezAlnerel, Sezioni.RagSoc, SocioAlnerel.Cognome, SocioAlnerel.Nome, SocioAlnerel.NumTessera"
        qrySelect = qrySelect & " FROM SocioAlnerel INNER JOIN Sezioni ON SocioAlnerel.IdSezione = Sezioni.IdSezAlnerel"
        ' Cancelled members, with Annullato equal to 'A', are always left out, and a NULL
        ' Annullato counts as active.
        qrySelect = qrySelect & " Where isnull(Annullato,'')<>'A'"

        If txtSezione.Tag <> 0 Then FiltroComune = FiltroComune & " Sezioni.IdSezAlnerel =" & CLng(txtSezione.Tag) & " and  "
        If txtComune.Tag <> 0 Then FiltroComune = FiltroComune & " SocioAlnerel.IdComuneNasc=" & CLng(txtComune.Tag) & " and  "
        If txtProvincia.Tag <> 0 Then FiltroComune = FiltroComune & " SocioAlnerel.IdProvinciaNasc=" & CLng(txtProvincia.Tag) & " and  "

        If FiltroComune <> "" Then
            If UCase(Mid(FiltroComune, Len(FiltroComune) - 5, Len(FiltroComune))) = " AND  " Then FiltroComune = Mid(FiltroComune, 1, Len(FiltroComune) - 5)
        End If

        ' The base query already has a WHERE, so extra filters join with And.
        If FiltroComune <> "" Then qrySelect = qrySelect & " And " & FiltroComune

        Esegui_Stampa("rptAnagSoci.rpt", "qrySoci", qrySelect, 0)
    End Sub

    Private Sub Stampa_Scuole(ByVal TipoStampa As Integer)

        Dim qrySelect As String
        Dim FiltroComune As String = ""

        ' The schools list requires a province, and without one nothing is built or printed.
        If txtProvincia.Tag = 0 Then MsgBox("Attenzione! Campo Provincia obbligatorio!", MsgBoxStyle.Information, "Messaggio...") : Exit Sub

        qrySelect = "SELECT Scuole.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Cap, Scuole.IdComune,Comuni.Comune, Scuole.IdProvincia,Province.Provincia"
        qrySelect = qrySelect & " FROM (Scuole INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) INNER JOIN Province ON Scuole.IdProvincia = Province.IDProvincia"

        If txtComune.Tag <> 0 Then FiltroComune = FiltroComune & " Scuole.IdComune=" & CLng(txtComune.Tag) & " and  "
        If txtProvincia.Tag <> 0 Then FiltroComune = FiltroComune & " Scuole.IdProvincia=" & CLng(txtProvincia.Tag) & " and  "

        If FiltroComune <> "" Then
            If UCase(Mid(FiltroComune, Len(FiltroComune) - 5, Len(FiltroComune))) = " AND  " Then FiltroComune = Mid(FiltroComune, 1, Len(FiltroComune) - 5)
        End If

        If FiltroComune <> "" Then qrySelect = qrySelect & " Where " & FiltroComune

        ' TipoStampa is passed through here, so a non-zero value would print instead of preview.
        ' btnStampa passes 0.
        Esegui_Stampa("rptAnagScuole.rpt", "qryScuole", qrySelect, TipoStampa)

    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click

        ' Each checked option runs its report in turn, and with none checked nothing prints. Every
        ' call passes 0, the preview mode.
        If rdTipoStampa1.Checked = True Then
            Stampa_Editori(0)
        End If
        If rdTipoStampa2.Checked = True Then
            Stampa_Agenzie(0)
        End If
        If rdTipoStampa3.Checked = True Then
            Stampa_Soci(0)
        End If
        If rdTipoStampa4.Checked = True Then
            Stampa_Scuole(0)
        End If

    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        ' Resets all filters, setting every Tag back to "0", the value the Stampa_ routines read
        ' as no filter.
        txtComune.Text = ""
        txtComune.Tag = "0"
        txtProvincia.Tag = "0"
        txtProvincia.Text = ""
        txtSezione.Tag = "0"
        txtSezione.Text = ""
    End Sub

    Private Sub rdTipoStampa4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdTipoStampa4.Click
        ' The section filter is enabled only for the agencies and members options.
        txtSezione.Enabled = False
    End Sub

    Private Sub rdTipoStampa3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdTipoStampa3.Click
        txtSezione.Enabled = True
    End Sub

    Private Sub rdTipoStampa2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdTipoStampa2.Click
        txtSezione.Enabled = True
    End Sub

    Private Sub rdTipoStampa1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdTipoStampa1.Click
        txtSezione.Enabled = False
    End Sub

    Private Sub XfrmListaAnagrafiche_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' m_ChildFormNumber is decremented by one on close, except when the MDI parent is closing.
        If e.CloseReason <> CloseReason.MdiFormClosing Then m_ChildFormNumber -= 1
    End Sub

    Private Sub XfrmListaAnagrafiche_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Pressing Escape closes the form.
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub XfrmListaAnagrafiche_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Places the form at position 0,0 each time it loads.
        Me.Top = 0
        Me.Left = 0
    End Sub

End Class
