' Prints three lists of schools: all of them split by whether a Protocollo row exists, only those
' with one, or only those without. Each Stampa_ method builds a SQL string from the filters on the
' form and passes it to Esegui_Stampa. Esegui_Stampa turns it into a per-user view and points a
' Crystal Reports document at that view. The filter state lives in the Tag of the text boxes:
' province and town IDs as numeric strings, where "0" means no filter, and the school-type list as
' a string. The lookup buttons fill these Tags through the shared grid dialog frmGriglia and its
' RigaGriglia result.
Imports DevExpress.XtraEditors.Controls

Public Class XfrmListaScuolePervenute

    ''' <summary>
    ''' Report heading, set by each Stampa_ method just before calling Esegui_Stampa and passed to
    ''' it as an argument, where a parameter of the same name shadows this field.
    ''' </summary>
    Private Titolo As String
    ''' <summary>
    ''' Builds the list of schools that have a Protocollo entry, reached through Adozioni, with town
    ''' and province names added by left joins so that a missing lookup still keeps the row.
    ''' </summary>
    Private Sub Stampa_ScuolePervenute()
        Dim strWhere As String = ""
        Dim strQuery As String = "SELECT DISTINCT Protocollo.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Cap, Comuni.Comune, Province.Provincia, Protocollo.NumProtocollo"
        strQuery += " FROM (Protocollo RIGHT JOIN Adozioni ON Protocollo.CodScuola = Adozioni.CodScuola) LEFT JOIN ((Scuole LEFT JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) LEFT JOIN Province ON Scuole.IdProvincia = Province.IDProvincia) ON Protocollo.CodScuola = Scuole.CodScuola"

        ' Each checked box excludes one institute type. Every fragment ends with a four-character
        ' "And " or "AND " so that a single cut at the end removes the last connector.
        If chkXX.Checked = True Then strWhere += "TipoIstituto<>'XX' And "
        If chk1M.Checked = True Then strWhere += "TipoIstituto<>'1M' And "
        If chk1E.Checked = True Then strWhere += "TipoIstituto<>'1E' And "

        ' Tag holds the ID picked in the lookup, or "0" after pulisciForm. CLng both tests it and
        ' writes it into the SQL as a plain number.
        If CLng(txtProvincia.Tag) <> 0 Then strWhere += " Scuole.idProvincia=" & CLng(txtProvincia.Tag) & " AND "
        If CLng(txtComune.Tag) <> 0 Then strWhere += "Scuole.idComune=" & CLng(txtComune.Tag) & " AND "

        ' The Tag holds a list of type codes from the lookup. CharIndex keeps a row only when its
        ' TipoIstituto occurs inside that list: with "1M1E", a row of type 1E gives 3 and stays,
        ' and a row of type XX gives 0 and is dropped. Single quotes are doubled so that the
        ' literal stays closed.
        If txtTipiScuola.Tag <> "" Then strWhere += " CharIndex(TipoIstituto,'" & Replace(Trim(txtTipiScuola.Tag), "'", "''") & "')<>0 And "

        ' Drops the trailing connector. With only XX checked, strWhere is "TipoIstituto<>'XX' And
        ' " (23 characters), and Mid keeps the first 19, "TipoIstituto<>'XX' ".
        If Trim(strWhere) <> "" Then
            strQuery += " Where " & Mid(strWhere, 1, Len(strWhere) - 4)
        End If
        Titolo = "Lista scuole protocollate anno " & AnnoSociale
        ' FlagStampa 0 sends the report to the on-screen preview.
        Esegui_Stampa("rptScuoleProtocollate.rpt", "qryScuoleProtocollate", strQuery, 0, Titolo)
    End Sub

    ''' <summary>
    ''' Starts from Scuole, keeps only schools whose province appears in AgenzieProvince (inner
    ''' join) and, through the left join on Protocollo, only those with no matching protocol row.
    ''' </summary>
    Private Sub Stampa_ScuoleNonPervenute()
        Dim strWhere As String = ""
        ' The constant 0 AS NumProtocollo gives this query the same columns as the protocolled
        ' list, so it can fill the same view name qryScuoleProtocollate.
        Dim strQuery As String = "SELECT DISTINCT Scuole.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Cap, Comuni.Comune, Province.Provincia,(0) AS NumProtocollo"
        strQuery += " FROM (((Scuole LEFT JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) LEFT JOIN Province ON Scuole.IdProvincia = Province.IDProvincia) INNER JOIN AgenzieProvince ON Scuole.IdProvincia = AgenzieProvince.IdProvincia) LEFT JOIN Protocollo ON Scuole.CodScuola = Protocollo.CodScuola"
        strQuery += " WHERE isnull(Protocollo.CodScuola,'')=''"

        If chkXX.Checked = True Then strWhere += "TipoIstituto<>'XX' And "
        If chk1M.Checked = True Then strWhere += "TipoIstituto<>'1M' And "
        If chk1E.Checked = True Then strWhere += "TipoIstituto<>'1E' And "

        If CLng(txtProvincia.Tag) <> 0 Then strWhere += " Scuole.idProvincia=" & CLng(txtProvincia.Tag) & " AND "
        If CLng(txtComune.Tag) <> 0 Then strWhere += "Scuole.idComune=" & CLng(txtComune.Tag) & " AND "

        If txtTipiScuola.Tag <> "" Then strWhere += " CharIndex(TipoIstituto,'" & Replace(Trim(txtTipiScuola.Tag), "'", "''") & "')<>0 And "

        If Trim(strWhere) <> "" Then
            ' The base query already ends in a WHERE clause, so the filters are joined with And
            ' instead of opening a new Where.
            strQuery += " And " & Mid(strWhere, 1, Len(strWhere) - 4)
        End If
        Titolo = "Lista scuole non protocollate anno " & AnnoSociale
        Esegui_Stampa( _
                        "rptScuoleNoAdozioni.rpt", "qryScuoleProtocollate", _
                        strQuery, 0, Titolo)
    End Sub

    ''' <summary>
    ''' Builds a UNION ALL of two branches with identical columns: schools without a protocol get
    ''' Pervenuta 0 and those with one get 1. The union is wrapped as derived table tmp, so the
    ''' outer filters can use bare column names such as idProvincia and idComune.
    ''' </summary>
    Private Sub Stampa_Completa()
        Dim strWhere As String = ""
        Dim strQuery As String = "SELECT TipoIstituto, CodSede, NomeSede, ComuneSede,ProvinciaSede,CodScuola, NomeScuola, Indirizzo, Cap, IdComune , Comune , IdProvincia , Provincia , Pervenuta"
        strQuery += " FROM ("
        strQuery += " SELECT DISTINCT Scuole.TipoIstituto, "
        ' Each Sede column falls back to the school's own value. A school whose CodSede is empty
        ' or null gets its own CodScuola, so it forms a seat of its own, and a seat with no name
        ' or town takes the school's name or town.
        strQuery += " (Case When IsNull(Scuole.CodSede,'')<>'' Then Scuole.CodSede else Scuole.CodScuola end) as CodSede,"
        strQuery += " (Case When IsNull(SediScolastiche.NomeSede,'')<>'' Then SediScolastiche.NomeSede Else Scuole.NomeScuola End) AS NomeSede, "
        strQuery += " (Case When Isnull(Comuni_1.Comune,'')<>'' Then Comuni_1.Comune Else Comuni.Comune End)  As ComuneSede, "
        strQuery += " (Case When IsNull(Province_1.Provincia,'')<>'' Then Province_1.Provincia Else Province.Provincia End) As ProvinciaSede, Scuole.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, "
        strQuery += " Scuole.Cap, Comuni.IDComune, Comuni.Comune, Province.IDProvincia, Province.Provincia, (0) AS Pervenuta"
        strQuery += " FROM ((((((Scuole LEFT JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) LEFT JOIN Province ON Scuole.IdProvincia = Province.IDProvincia) "
        strQuery += " INNER JOIN AgenzieProvince ON Scuole.IdProvincia = AgenzieProvince.IdProvincia) LEFT JOIN Protocollo ON Scuole.CodScuola = Protocollo.CodScuola) LEFT JOIN SediScolastiche ON Scuole.CodSede = SediScolastiche.CodSede) LEFT JOIN Comuni AS Comuni_1 ON SediScolastiche.IdComune = Comuni_1.IDComune) LEFT JOIN Province AS Province_1 ON SediScolastiche.IdProvincia = Province_1.IDProvincia"
        ' This first branch keeps only schools with no protocol row and marks them Pervenuta 0.
        strQuery += " Where IsNull(Protocollo.CodScuola,'')=''"
        strQuery += " Union All"
        strQuery += " SELECT DISTINCT Scuole.TipoIstituto, "
        strQuery += " (Case When IsNull(Scuole.CodSede,'')<>'' Then Scuole.CodSede Else Scuole.CodScuola end) AS CodSede, "
        strQuery += " (Case When IsNull(SediScolastiche.NomeSede,'')<>'' Then SediScolastiche.NomeSede else Scuole.NomeScuola end) AS NomeSede, "
        strQuery += " (Case When Isnull(Comuni_1.Comune,'')<>'' Then Comuni_1.Comune else Comuni.Comune End) As ComuneSede , "
        strQuery += " (Case When Isnull(Province_1.Provincia,'')<>'' Then Province_1.Provincia Else Province.Provincia End) as ProvinciaSede, Scuole.CodScuola, Scuole.NomeScuola,Scuole.Indirizzo, Scuole.Cap, Comuni.IDComune, Comuni.Comune, Province.IDProvincia, Province.Provincia, (1) AS Pervenuta"
        ' The second branch repeats the same joins without parentheses. Its condition below keeps
        ' the protocolled schools and marks them Pervenuta 1.
        strQuery += " FROM Scuole LEFT JOIN Comuni ON Scuole.IdComune = Comuni.IDComune LEFT JOIN Province ON Scuole.IdProvincia = Province.IDProvincia INNER JOIN AgenzieProvince ON Scuole.IdProvincia = AgenzieProvince.IdProvincia LEFT JOIN Protocollo ON Scuole.CodScuola = Protocollo.CodScuola LEFT JOIN SediScolastiche ON Scuole.CodSede = SediScolastiche.CodSede LEFT JOIN Comuni AS Comuni_1 ON SediScolastiche.IdComune = Comuni_1.IDComune LEFT JOIN Province AS Province_1 ON SediScolastiche.IdProvincia = Province_1.IDProvincia"
        ' The closing parenthesis ends the derived table, named tmp, that the outer SELECT reads
        ' from.
        strQuery += " Where IsNull(Protocollo.CodScuola,'')<>'') As tmp"

        Titolo = "Lista Scuole Anno " & AnnoSociale
        If chkXX.Checked = True Then strWhere += "TipoIstituto<>'XX' And "
        If chk1M.Checked = True Then strWhere += "TipoIstituto<>'1M' And "
        If chk1E.Checked = True Then strWhere += "TipoIstituto<>'1E' And "

        If CLng(txtProvincia.Tag) <> 0 Then
            ' There is no Scuole prefix here because the outer query sees only the columns of tmp,
            ' where IDProvincia comes from Province.
            strWhere += " idProvincia=" & CLng(txtProvincia.Tag) & " AND "
            Titolo = Titolo + " per la provincia: " & txtProvincia.Text
        End If
        If CLng(txtComune.Tag) <> 0 Then
            strWhere += " idComune=" & CLng(txtComune.Tag) & " AND "
            If CLng(txtProvincia.Tag) <> 0 Then
                Titolo = Titolo + " e per il comune: " & txtComune.Text
            Else
                Titolo = Titolo + " per il comune: " & txtComune.Text
            End If
        End If

        If txtTipiScuola.Tag <> "" Then
            Titolo = Titolo + " per tipo: " & Trim(txtTipiScuola.Text)
            strWhere += " CharIndex(TipoIstituto,'" & Replace(Trim(txtTipiScuola.Tag), "'", "''") & "')<>0 And "
        End If

        ' The outer query has no WHERE clause of its own, so the filters open one here.
        If Trim(strWhere) <> "" Then
            strQuery += " Where " & Mid(strWhere, 1, Len(strWhere) - 4)
        End If
        Titolo = "Lista scuole pervenute e non pervenute anno " & AnnoSociale
        Esegui_Stampa( _
                        "rptScuolePervenute.rpt", "qryScuoleProtocollate", _
                        strQuery, 0, Titolo)
    End Sub

    ''' <summary>
    ''' Turns the SQL into a per-user view and runs a Crystal report on it. The view name is qryNome
    ''' plus "_" plus the user's id, which is the same suffix the table relocation below writes into
    ''' the report.
    ''' </summary>
    Private Sub Esegui_Stampa( _
    ByVal NomeReport As String, ByVal qryNome As String, _
    ByVal qrySelect As String, ByVal FlagStampa As Integer, ByVal Titolo As String)

        Dim repStamp As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim crConnectionInfo As CrystalDecisions.Shared.ConnectionInfo
        Dim Imp As New PrintDialog
        Dim myView As Long
        Dim rp As String
        'Verifica se esistono dati da stampare

        CreateView(qrySelect, qryNome & "_" & Utente.idUtente, myView)
        ' The code treats a myView of zero after CreateView as "no rows" and returns before any
        ' report is loaded.
        If myView = 0 Then
            MsgBox("Attenzione! Nessun dato trovato per i filtri selezionati", MsgBoxStyle.Information, "Messaggio...")
            Exit Sub
        End If
        rp = PercorsoReport + "\" + NomeReport

        Try
            repStamp.Load(rp)
            ' Crystal formula text is a formula, so string values are wrapped in single quotes to
            ' make them literals.
            repStamp.DataDefinition.FormulaFields("Versione").Text = "'Rel. " & Application.ProductVersion & "'"
            repStamp.DataDefinition.FormulaFields("AnnoGestione").Text = "'Anno " + AnnoSociale + "'"
            repStamp.DataDefinition.FormulaFields("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"
            repStamp.DataDefinition.FormulaFields("Titolo").Text = "'" + Titolo + "'"

            ' The database name combines Nomedb, "_" and AnnoSociale, so each year is read from
            ' its own database.
            crConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo
            With crConnectionInfo
                .ServerName = Serverdb
                .DatabaseName = Nomedb + "_" + AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With

            myTables = repStamp.Database.Tables
            For Each myTable In myTables
                myTableLogonInfo = myTable.LogOnInfo
                myTableLogonInfo.ConnectionInfo = crConnectionInfo
                myTable.ApplyLogOnInfo(myTableLogonInfo)
                ' Keeps only the object name after the last dot and swaps "_0" for the user's
                ' suffix. For user 12, a location ending in "qryScuoleProtocollate_0" becomes
                ' "<db>.dbo.qryScuoleProtocollate_12", the view created above. Replace changes
                ' every "_0" in the name, not only the last one.
                myTable.Location = crConnectionInfo.DatabaseName & ".dbo." & Replace(myTable.Location.Substring(myTable.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next

            ' 0 opens the modal preview. Any other value asks for a printer and prints A4 portrait
            ' with the number of copies chosen in the dialog.
            If FlagStampa = 0 Then
                frmPreview.rptViewer.ReportSource = repStamp
                frmPreview.rptViewer.Show()
                frmPreview.ShowDialog()
            Else
                If Imp.ShowDialog() = DialogResult.OK Then
                    repStamp.PrintOptions.PrinterName = Imp.PrinterSettings.PrinterName
                    repStamp.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                    repStamp.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                    repStamp.PrintToPrinter(Imp.PrinterSettings.Copies, False, 0, 0)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            ' Runs whether the report succeeds or fails, so the loaded report is always closed and
            ' disposed once Try has been entered.
            repStamp.Close()
            repStamp.Dispose()
        End Try
    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        ' Radio values map to reports as follows: 1 gives the combined list, 2 the protocolled
        ' schools and 3 the schools without a protocol.
        Select Case rdSceltaStampa.EditValue
            Case 1
                Stampa_Completa()
            Case 2
                Stampa_ScuolePervenute()
            Case 3
                Stampa_ScuoleNonPervenute()
            Case Else
                MsgBox("Attenzione! Nessun tipo stampa selezionata", MsgBoxStyle.Information, "Messaggio...")
        End Select
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub XfrmListaScuolePervenute_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The shared child-form counter goes down only when the form closes on its own. When the
        ' MDI parent is closing, the counter is left unchanged.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub XfrmListaScuolePervenute_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape).ToString Then
            Me.Close()
        End If
    End Sub

    Private Sub XfrmListaScuolePervenute_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' If TestConnessione fails, the form closes straight away. SelectedIndex 0 preselects the
        ' first report choice.
        If Not TestConnessione() Then
            Me.Close()
        End If
        rdSceltaStampa.SelectedIndex = 0
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        pulisciForm()
    End Sub

    ''' <summary>
    ''' Restores the "no filter" values the Stampa_ methods check for: "0" in both ID Tags and an
    ''' empty type list.
    ''' </summary>
    Private Sub pulisciForm()
        txtComune.Text = ""
        txtProvincia.Text = ""
        txtTipiScuola.Text = ""
        txtComune.Tag = "0"
        txtProvincia.Tag = "0"
        txtTipiScuola.Tag = ""
    End Sub

    Private Sub txtTipiScuola_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
        Handles txtTipiScuola.ButtonClick
        ' Defines the columns of the shared lookup grid, by position, before it is shown modally.
        ' RigaGriglia then holds the selected row.
        AddColumnsGridRicerca(0, "Tipo", "CodTipoSc", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Descrizione", "DescTipoScuola", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Elenco", "ElencoTipiScuola", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        Dim strQuery As String = "SELECT * FROM TipiScuola Order By CodTipoSc"
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strQuery
        frmGriglia.nomefileVisualizzazione = "lstTipiScuola"
        frmGriglia.ShowDialog()

        ' A "0" in RigaGriglia(0) is treated as no selection. Otherwise the list in column 2
        ' becomes the filter Tag and the description in column 1 becomes the visible text.
        If RigaGriglia(0) <> "0" Then
            txtTipiScuola.Tag = RigaGriglia(2)
            txtTipiScuola.Text = RigaGriglia(1)
        End If
    End Sub

    Private Sub txtComune_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
   Handles txtComune.ButtonClick
        AddColumnsGridRicerca(0, "idComune", "idComune", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Comune", "Comune", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Sigla", "CodiceComuneDiNascita", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Cap", "CAP", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Provincia", "NomeProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(5, "Regione", "Regione", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Dim strQuery As String = "SELECT Distinct Comuni.IDComune, Comuni.IDProvincia, Comuni.Comune, Comuni.CodiceComuneDiNascita, Comuni.CAP, Province.NomeProvincia, Regioni.Regione, Regioni.IDRegione"
        strQuery += " FROM ((Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia) INNER JOIN Regioni ON Province.IDRegione = Regioni.IDRegione) "
        strQuery += " INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"

        ' When a province is already chosen, the town list is limited to that province.
        If CLng(txtProvincia.Tag) <> 0 Then
            strQuery = strQuery + " Where Comuni.IDProvincia=" & CLng(txtProvincia.Tag)
        End If
        strQuery = strQuery + " ORDER BY Comuni.Comune;"
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strQuery
        frmGriglia.nomefileVisualizzazione = "lstComuni"
        frmGriglia.ShowDialog()
        ' RigaGriglia follows the SELECT column order: 0 is IDComune, 1 is IDProvincia, 2 is
        ' Comune and 5 is NomeProvincia. Picking a town also sets the matching province, which
        ' keeps the two filters consistent.
        If RigaGriglia(0) <> "0" Then
            txtProvincia.Text = RigaGriglia(5)
            txtComune.Text = RigaGriglia(2)
            txtProvincia.Tag = RigaGriglia(1)
            txtComune.Tag = RigaGriglia(0)
        End If
    End Sub

    Private Sub txtProvincia_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) _
    Handles txtProvincia.ButtonClick
        AddColumnsGridRicerca(0, "id", "IdProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Dim strQuery As String = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia"

        ' Only provinces listed in AgenzieProvince are offered, the same restriction the report
        ' queries apply through their inner join.
        strQuery += " FROM Province INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"

        strQuery = strQuery + " ORDER BY Province.NomeProvincia"
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strQuery
        frmGriglia.nomefileVisualizzazione = "lstAgenzie"
        frmGriglia.ShowDialog()
        If RigaGriglia(0) <> "0" Then
            ' A different province clears the chosen town, which belongs to the old one.
            If CStr(txtProvincia.Tag) <> CStr(RigaGriglia(0)) Then
                txtComune.Text = ""
                txtComune.Tag = "0"
            End If
            ' The text shows NomeProvincia (column 2) and the Tag stores the IDProvincia (column
            ' 0) that the report filters read.
            txtProvincia.Text = RigaGriglia(2)
            txtProvincia.Tag = RigaGriglia(0)
        End If
    End Sub

End Class
