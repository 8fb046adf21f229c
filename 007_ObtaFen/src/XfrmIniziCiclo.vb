' Builds class-count listings for the school zones assigned to sub-agents and shows them as
' Crystal Reports. On load the form fills a sub-agent combo. Stampa_Elenco then assembles a UNION
' ALL query from the checked school-band boxes, wraps it in an aggregating query and passes it to
' CreateView under the name qryConteggioClassi_ plus the user's idUtente. Esegui_Stampa loads a
' .rpt file and rewrites each table location so the report reads that per-user view in the current
' AnnoSociale database. So the view must exist before Esegui_Stampa runs, and both methods share
' the naming rule based on Utente.idUtente.
Imports System.Environment
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine

Public Class XfrmIniziCiclo

    ''' <summary>
    ''' Loads the named report from PercorsoReport, fills its header formulas and points every table
    ''' at the current year's database. It then either previews the report (FlagStampa = 0) or sends
    ''' it to a printer chosen in a dialog; both calls in this form pass 0. Errors go to a message
    ''' box, and the report is closed and disposed in every case.
    ''' </summary>
    Private Sub Esegui_Stampa(ByVal FlagStampa As Integer, ByVal NomeReport As String, ByVal Titolo As String)
        Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
        Dim crConnInfo As ConnectionInfo
        Dim pDialog As New PrintDialog
        Dim FileReport As String

        FileReport = PercorsoReport & "\" & NomeReport
        Try

            Report.Load(FileReport)
            ' Crystal formula text must be a string literal, hence the single quotes around each
            ' value; the company name goes through Apici first, while Titolo and the version are
            ' inserted unchanged.
            Report.DataDefinition.FormulaFields.Item("Versione").Text = "'Rel. " & Application.ProductVersion & "'"
            Report.DataDefinition.FormulaFields.Item("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"
            Report.DataDefinition.FormulaFields.Item("Titolo").Text = "'" & Titolo & "'"

            crConnInfo = New ConnectionInfo

            With crConnInfo
                .ServerName = Serverdb
                ' The database name is Nomedb, an underscore and the business year, so each
                ' AnnoSociale has its own database; for example Nomedb "Gest" with AnnoSociale N
                ' gives "Gest_N".
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With

            ' Every table gets the same logon info, replacing whatever server and credentials were
            ' saved in the .rpt file.
            For Each crTable As CrystalDecisions.CrystalReports.Engine.Table In Report.Database.Tables
                Dim crTableLogonInfo As TableLogOnInfo = crTable.LogOnInfo
                crTableLogonInfo.ConnectionInfo = crConnInfo
                crTable.ApplyLogOnInfo(crTableLogonInfo)
                ' The saved location is cut to the part after its last dot, every "_0" in it
                ' becomes "_" plus idUtente, and the result is prefixed with the database and the
                ' dbo schema. For example, a saved "qryConteggioClassi_0" with idUtente 7 becomes
                ' "<database>.dbo.qryConteggioClassi_7", which is the view Stampa_Elenco creates
                ' for that user.
                crTable.Location = crConnInfo.DatabaseName & ".dbo." & Replace(crTable.Location.Substring(crTable.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next

            ' 0 shows the report in the shared frmPreview viewer; ShowDialog blocks, so the
            ' Finally block disposes the report only after the preview is closed.
            If FlagStampa = 0 Then
                frmPreview.rptViewer.ReportSource = Report
                frmPreview.rptViewer.Show()
                frmPreview.ShowDialog()
            Else
                ' Printing happens only when the user confirms the dialog; on Cancel nothing is
                ' printed and control goes straight to the Finally block.
                If pDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Report.PrintOptions.PrinterName = pDialog.PrinterSettings.PrinterName
                    Report.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                    Report.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait

                    ' Paper is fixed to A4 portrait whatever the dialog chose. The number of
                    ' copies comes from the dialog, uncollated, and start and end pages of 0 ask
                    ' for all pages.
                    Report.PrintToPrinter(CType(pDialog.PrinterSettings.Copies, Integer), False, 0, 0)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            Report.Close()
            Report.Dispose()
        End Try


    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Stampa_Elenco()
    End Sub

    Private Sub XfrmIniziCiclo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When the MDI parent is closing the counter is left unchanged; on any other close reason
        ' m_ChildFormNumber is decreased by one.
        If e.CloseReason = CloseReason.MdiFormClosing Then
            Exit Sub
        End If

        m_ChildFormNumber -= 1
    End Sub

    Private Sub XfrmIniziCiclo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Pressing Escape closes the form.
        If e.KeyChar = Chr(Keys.Escape).ToString() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The form is placed at the parent's top-left corner. If TestConnessione fails it closes at
    ''' once and the combo is never filled.
    ''' </summary>
    Private Sub XfrmIniziCiclo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Sql As String

        Me.Top = 0
        Me.Left = 0

        If Not TestConnessione() Then
            Me.Close()
            Exit Sub
        End If


        ' The first row is a fixed entry with id 0 standing for every sub-agent. The union adds
        ' only sub-agents that appear in ZonaAgenti, with the name built as surname plus name and
        ' nulls treated as empty. Stampa_Elenco treats id 0 as no filter.
        Sql = "Select 0 as id,'+ Tutti i sub-Agenti ' as NomeAgente union All " & _
              "SELECT AnagraficaSubAgente.Id,(isnull(AnagraficaSubAgente.Cognome,'') + ' ' + isnull(AnagraficaSubAgente.Nome,'')) as NomeAgente"
        Sql &= " FROM AnagraficaSubAgente Where AnagraficaSubAgente.Id in (Select Distinct idSubAgente from ZonaAgenti)"

        ' Binds the query to cmbAgenti, showing NomeAgente and using Id as the value.
        LoadCombo(cmbAgenti, "Agenti", Sql, "NomeAgente", "Id")

        ' Users other than the administrator are locked to the sub-agent whose Id equals their
        ' idUtente.
        If Utente.TipoUtente <> TipoUtente.Amministratore Then
            cmbAgenti.SelectedValue = Utente.idUtente
            cmbAgenti.Enabled = False
        End If
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' rdTipoStampa index 0 gives one row per sub-agent (rptConteggioClassi.rpt). Any other index
    ''' gives one row per sub-agent and school, with school name, comune and provincia
    ''' (rptConteggioClassiDett.rpt). A wait form stays up while the query and view are built.
    ''' </summary>
    Private Sub Stampa_Elenco()
        Dim Sql As String = ""
        Dim SqlCommand As String = ""
        ' Vista starts at 0 and is passed to CreateView, and the report opens only if it is above
        ' 0 afterwards. With no box checked CreateView is skipped and the no-results message
        ' appears.
        Dim Vista As Long = 0

        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(CType(Me, System.Windows.Forms.Form), GetType(xfrmWait), True, True, False)

        If rdTipoStampa.SelectedIndex = 0 Then
            SqlCommand = ""

            Try

                Sql = " Select IdSubAgente ,"
                ' TotSezioni counts rows whose Sezione is neither null nor empty, and NumAlunni
                ' sums Alunni, both per band. For example, two EE1 rows for sub-agent 3 with
                ' Sezione 'A' and 'B' and Alunni 20 and 18 give TotSezioniEE1 = 2 and NumAlunniEE1
                ' = 38, while the other bands add only zeros and empty strings.
                Sql &= "sum((case when isnull(SezioniEE1,'')<>'' then +1 else 0 end)) as TotSezioniEE1,"
                Sql &= "isnull(sum(AlunniEE1),0) as NumAlunniEE1,"
                Sql &= "sum((case when isnull(SezioniEE4,'')<>'' then +1 else 0 end)) as TotSezioniEE4,"
                Sql &= "isnull(sum(AlunniEE4),0) as NumAlunniEE4,"
                Sql &= "sum((case when isnull(SezioniMM,'')<>'' then +1 else 0 end)) as TotSezioniMM,"
                Sql &= "isnull(sum(AlunniMM),0) as NumAlunniMM,"
                Sql &= "sum((case when isnull(SezioniSS1,'')<>'' then +1 else 0 end)) as TotSezioniSS1,"
                Sql &= "isnull(sum(AlunniSS1),0) as NumAlunniSS1,"
                Sql &= "sum((case when isnull(SezioniSS3,'')<>'' then +1 else 0 end)) as TotSezioniSS3,"
                Sql &= "isnull(sum(AlunniSS3),0) as NumAlunniSS3 "
                Sql &= " From "
                Sql &= " ("
                '------------------------------------------------------------------------------------------------------------
                If chkElementare1.Checked Then
                    ' Each band's SELECT lists the same columns in the same order, filling only
                    ' its own Alunni and Sezioni columns and putting zero or empty elsewhere. That
                    ' lets UNION ALL stack the bands while the outer sums keep them apart.
                    ' DISTINCT removes duplicate rows within one band only; UNION ALL keeps every
                    ' row across bands.
                    SqlCommand &= " SELECT DISTINCT ZonaAgenti.IdSubAgente,('') as CodSpr,('') as CodSpe , MappaScuola.CodScuola,MappaScuola.Alunni as AlunniEE1 ,Mappascuola.Sezione as SezioniEE1, 0 as AlunniEE4 ,'' as SezioniEE4, 0 as AlunniMM ,'' as SezioniMM, 0 as AlunniSS1,'' as SezioniSS1, 0 as AlunniSS3,'' as SezioniSS3"
                    SqlCommand &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
                    ' Band EE1 is class 1 of school types EE and 1E. EE4 is class 4 of the same
                    ' types, MM is class 1 of MM and 1M, and SS1 and SS3 are classes 1 and 3 of
                    ' every other type.
                    SqlCommand &= " WHERE  MappaScuola.Classe = '1'  and MappaScuola.TipoScuola in ('EE','1E')"
                    SqlCommand &= " Union All "
                End If

                '------------------------------------------------------------------------------------------------------------
                If chkElementare4.Checked Then
                    SqlCommand &= " SELECT DISTINCT ZonaAgenti.IdSubAgente ,('') as CodSpr,('') as CodSpe,MappaScuola.CodScuola, 0 as AlunniEE1 ,'' as SezioniEE1, MappaScuola.Alunni as AlunniEE4 ,Mappascuola.Sezione as SezioniEE4, 0 as AlunniMM ,'' as SezioniMM, 0 as AlunniSS1,'' as SezioniSS1, 0 as AlunniSS3,'' as SezioniSS3"
                    SqlCommand &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
                    SqlCommand &= " WHERE  MappaScuola.Classe = '4'  and MappaScuola.TipoScuola in ('EE','1E')"
                    SqlCommand &= " Union All "
                End If

                '------------------------------------------------------------------------------------------------------------
                If chkMedie.Checked Then
                    SqlCommand &= " SELECT DISTINCT ZonaAgenti.IdSubAgente ,('') as CodSpr,('') as CodSpe ,MappaScuola.CodScuola, 0 as AlunniEE1 ,'' as SezioniEE1, 0 as AlunniEE4 ,'' as SezioniEE4,MappaScuola.Alunni as AlunniMM ,Mappascuola.Sezione as SezioniMM, 0 as AlunniSS1,'' as SezioniSS1, 0 as AlunniSS3,'' as SezioniSS3"
                    SqlCommand &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
                    SqlCommand &= " WHERE  MappaScuola.Classe = '1'  and MappaScuola.TipoScuola in ('MM','1M')"
                    SqlCommand &= " Union All "
                End If

                '------------------------------------------------------------------------------------------------------------
                If chkSup1.Checked Then
                    SqlCommand &= " SELECT DISTINCT ZonaAgenti.IdSubAgente ,MappaScuola.CodSpr,MappaScuola.CodSpe, MappaScuola.CodScuola,0 as AlunniEE1 ,'' as SezioniEE1, 0 as AlunniEE4 ,'' as SezioniEE4,0 as AlunniMM,'' as SezioniMM,MappaScuola.Alunni as AlunniSS1,Mappascuola.Sezione As SezioniSS1, 0 as AlunniSS3,'' as SezioniSS3"
                    SqlCommand &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
                    SqlCommand &= " WHERE (MappaScuola.Classe = '1') AND (MappaScuola.TipoScuola NOT IN ('EE', '1E', 'MM', '1M'))"
                    SqlCommand &= " Union all"
                End If

                '------------------------------------------------------------------------------------------------------------
                If chkSup3.Checked Then
                    SqlCommand &= " SELECT DISTINCT ZonaAgenti.IdSubAgente,MappaScuola.CodSpr,MappaScuola.CodSpe, MappaScuola.CodScuola,0 as AlunniEE1 ,'' as SezioniEE1, 0 as AlunniEE4 ,'' as SezioniEE4 , 0 as AlunniMM,'' as SezioniMM, 0 as AlunniSS1,'' as SezioniSS1,MappaScuola.Alunni as AlunniSS3 ,Mappascuola.Sezione as SezioniSS3"
                    SqlCommand &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
                    SqlCommand &= " WHERE (MappaScuola.Classe = '3') AND (MappaScuola.TipoScuola NOT IN ('EE', '1E', 'MM', '1M'))"
                    SqlCommand &= " Union All "
                End If

                If SqlCommand.Length > 1 Then
                    ' Drops the trailing union keyword, with Mid$ counting from 1. Removing 10
                    ' characters from " Union All " leaves only its leading space, while from "
                    ' Union all" it removes the whole separator.
                    Sql &= Mid$(SqlCommand, 1, SqlCommand.Length - 10)
                End If

                Sql &= " ) as tmp"

                ' SelectedValue 0 is the all-sub-agents row, so the filter is added only for a
                ' real Id. That Id is taken from column 0 of the selected row and concatenated as
                ' a number.
                If cmbAgenti.SelectedValue > 0 Then
                    Sql += " Where IdSubAgente= " & CType(cmbAgenti.SelectedItem, DataRowView).Row.ItemArray(0)
                End If

                ' Grouping only by IdSubAgente folds every school and band into one row per
                ' sub-agent.
                Sql &= " group by IdSubAgente "

                ' CreateView is called only when at least one band was checked, since otherwise
                ' the inner query would be empty.
                If SqlCommand.Length > 1 Then
                    ' This view name matches the one Esegui_Stampa builds from "_0" in the
                    ' report's table location.
                    CreateView(Sql, "qryConteggioClassi_" & Utente.idUtente, Vista)
                End If

                ' The wait form is closed before either the preview or the message box appears,
                ' and also in the Catch when the build fails.
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

                If Vista > 0 Then
                    Esegui_Stampa(0, "rptConteggioClassi.rpt", "Elenco Conteggio Inizi Ciclo Anno " & AnnoSociale)
                Else
                    MsgBox("Attenzione!Nessun risultato trovato per la stampa selezionata", MsgBoxStyle.Information, "Messaggio...")
                End If
            Catch ex1 As Exception
                DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
                MsgBox(ex1.Message, MsgBoxStyle.Critical, "Attenzione...")
            End Try

            ' Ends here so the detail branch below runs only for other rdTipoStampa indexes.
            Exit Sub
        End If

        SqlCommand = ""

        Try

            ' Uses the same per-band sums as the summary, plus the school columns that the detail
            ' query groups by.
            Sql = " Select IdSubAgente ,"
            Sql &= "sum((case when isnull(SezioniEE1,'')<>'' then +1 else 0 end)) as TotSezioniEE1,"
            Sql &= "isnull(sum(AlunniEE1),0) as NumAlunniEE1,"
            Sql &= "sum((case when isnull(SezioniEE4,'')<>'' then +1 else 0 end)) as TotSezioniEE4,"
            Sql &= "isnull(sum(AlunniEE4),0) as NumAlunniEE4,"
            Sql &= "sum((case when isnull(SezioniMM,'')<>'' then +1 else 0 end)) as TotSezioniMM,"
            Sql &= "isnull(sum(AlunniMM),0) as NumAlunniMM,"
            Sql &= "sum((case when isnull(SezioniSS1,'')<>'' then +1 else 0 end)) as TotSezioniSS1,"
            Sql &= "isnull(sum(AlunniSS1),0) as NumAlunniSS1,"
            Sql &= "sum((case when isnull(SezioniSS3,'')<>'' then +1 else 0 end)) as TotSezioniSS3,"
            Sql &= "isnull(sum(AlunniSS3),0) as NumAlunniSS3,CodScuola, NomeScuola, Comune, Provincia "
            Sql &= " From "
            Sql &= " ("

            '#####################################################################################################################################
            '################################################## SELEZIONE I CICLO ################################################################
            If chkElementare1.Checked Then
                ' The detail SELECTs join Scuole, Comuni and Province to add school code, name,
                ' comune and provincia. These inner joins drop any school missing from those
                ' tables.
                SqlCommand &= " Select DISTINCT"
                SqlCommand &= " ZonaAgenti.IdSubAgente, MappaScuola.Alunni as AlunniEE1 ,MappaScuola.Sezione as SezioniEE1, 0 as AlunniEE4 ,'' as SezioniEE4 , 0 AS AlunniMM, '' AS SezioniMM, 0 AS AlunniSS1, '' AS SezioniSS1, 0 AS AlunniSS3, "
                SqlCommand &= " '' AS SezioniSS3, Scuole.CodScuola, Scuole.NomeScuola, Comuni.Comune, Province.Provincia"
                SqlCommand &= " FROM ZonaAgenti INNER JOIN"
                SqlCommand &= " MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
                SqlCommand &= " Scuole ON MappaScuola.CodScuola = Scuole.CodScuola INNER JOIN"
                SqlCommand &= " Comuni ON Scuole.IdComune = Comuni.IDComune INNER JOIN"
                SqlCommand &= " Province ON Comuni.IDProvincia = Province.IDProvincia"
                SqlCommand &= " WHERE  MappaScuola.Classe = '1'  and MappaScuola.TipoScuola in ('EE','1E')"
                SqlCommand &= " Union All "
            End If

            '#####################################################################################################################################
            '################################################## SELEZIONE V CICLO ################################################################
            If chkElementare4.Checked Then
                SqlCommand &= " Select DISTINCT"
                SqlCommand &= " ZonaAgenti.IdSubAgente, 0 as AlunniEE1 ,'' as SezioniEE1, MappaScuola.Alunni as AlunniEE4 ,MappaScuola.Sezione as SezioniEE4 , 0 AS AlunniMM, '' AS SezioniMM, 0 AS AlunniSS1, '' AS SezioniSS1, 0 AS AlunniSS3, "
                SqlCommand &= " '' AS SezioniSS3, Scuole.CodScuola, Scuole.NomeScuola, Comuni.Comune, Province.Provincia"
                SqlCommand &= " FROM ZonaAgenti INNER JOIN"
                SqlCommand &= " MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
                SqlCommand &= " Scuole ON MappaScuola.CodScuola = Scuole.CodScuola INNER JOIN"
                SqlCommand &= " Comuni ON Scuole.IdComune = Comuni.IDComune INNER JOIN"
                SqlCommand &= " Province ON Comuni.IDProvincia = Province.IDProvincia"
                SqlCommand &= " WHERE  MappaScuola.Classe = '4'  and MappaScuola.TipoScuola in ('EE','1E')"
                SqlCommand &= " Union All "
            End If

            '#####################################################################################################################################
            '################################################## SELEZIONE I MEDIA ################################################################
            If chkMedie.Checked Then
                SqlCommand &= " Select DISTINCT"
                SqlCommand &= " ZonaAgenti.IdSubAgente, 0 as AlunniEE1 ,'' as SezioniEE1, 0 as AlunniEE4 ,'' as SezioniEE4 , MappaScuola.Alunni AS AlunniMM, MappaScuola.Sezione AS SezioniMM, 0 AS AlunniSS1, '' AS SezioniSS1, 0 AS AlunniSS3, "
                SqlCommand &= " '' AS SezioniSS3, Scuole.CodScuola, Scuole.NomeScuola, Comuni.Comune, Province.Provincia"
                SqlCommand &= " FROM ZonaAgenti INNER JOIN"
                SqlCommand &= " MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
                SqlCommand &= " Scuole ON MappaScuola.CodScuola = Scuole.CodScuola INNER JOIN"
                SqlCommand &= " Comuni ON Scuole.IdComune = Comuni.IDComune INNER JOIN"
                SqlCommand &= " Province ON Comuni.IDProvincia = Province.IDProvincia"
                SqlCommand &= " WHERE  MappaScuola.Classe = '1'  and MappaScuola.TipoScuola in ('MM','1M')"
                SqlCommand &= " Union All "
            End If

            '#####################################################################################################################################
            '############################### SELEZIONE I SUPERIORE |##############################################################################
            If chkSup1.Checked Then
                SqlCommand &= " Select DISTINCT"
                SqlCommand &= " ZonaAgenti.IdSubAgente, 0 as AlunniEE1 ,'' as SezioniEE1, 0 as AlunniEE4 ,'' as SezioniEE4 , 0 As AlunniMM,'' as SezioniMM,MappaScuola.Alunni AS AlunniSS1, MappaScuola.Sezione AS SezioniSS1, 0 AS AlunniSS3, "
                SqlCommand &= " '' AS SezioniSS3, Scuole.CodScuola, Scuole.NomeScuola, Comuni.Comune, Province.Provincia"
                SqlCommand &= " FROM ZonaAgenti INNER JOIN"
                SqlCommand &= " MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
                SqlCommand &= " Scuole ON MappaScuola.CodScuola = Scuole.CodScuola INNER JOIN"
                SqlCommand &= " Comuni ON Scuole.IdComune = Comuni.IDComune INNER JOIN"
                SqlCommand &= " Province ON Comuni.IDProvincia = Province.IDProvincia"
                SqlCommand &= " WHERE (MappaScuola.Classe = '1') AND (MappaScuola.TipoScuola NOT IN ('EE', '1E', 'MM', '1M'))"
                SqlCommand &= " Union all"
            End If

            '#####################################################################################################################################
            '############################### SELEZIONE III SUPERIORE |##############################################################################
            If chkSup3.Checked Then
                SqlCommand &= " Select DISTINCT"
                SqlCommand &= " ZonaAgenti.IdSubAgente, 0 as AlunniEE1 ,'' as SezioniEE1, 0 as AlunniEE4 ,'' as SezioniEE4 , 0 As AlunniMM,'' as SezioniMM,0 As AlunniSS1,'' as SezioniSS1,MappaScuola.Alunni AS AlunniSS3, MappaScuola.Sezione AS SezioniSS3, "
                SqlCommand &= " Scuole.CodScuola, Scuole.NomeScuola, Comuni.Comune, Province.Provincia"
                SqlCommand &= " FROM ZonaAgenti INNER JOIN"
                SqlCommand &= " MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
                SqlCommand &= " Scuole ON MappaScuola.CodScuola = Scuole.CodScuola INNER JOIN"
                SqlCommand &= " Comuni ON Scuole.IdComune = Comuni.IDComune INNER JOIN"
                SqlCommand &= " Province ON Comuni.IDProvincia = Province.IDProvincia"
                SqlCommand &= " WHERE (MappaScuola.Classe = '3') AND (MappaScuola.TipoScuola NOT IN ('EE', '1E', 'MM', '1M'))"
                SqlCommand &= " Union All "

            End If
            '-------------------------------------------------------------------------------------------------------------

            If SqlCommand.Length > 1 Then
                ' Same trim of the trailing union keyword as in the summary branch.
                Sql &= Mid$(SqlCommand, 1, SqlCommand.Length - 10)
            End If


            Sql &= " ) as tmp"

            ' Same filter as the summary: id 0 keeps every sub-agent.
            If cmbAgenti.SelectedValue > 0 Then
                Sql += " Where IdSubAgente= " & CType(cmbAgenti.SelectedItem, DataRowView).Row.ItemArray(0)
            End If

            ' Grouping also by the school columns gives one row per sub-agent per school, so each
            ' band count covers only that school's classes.
            Sql &= " group by IdSubAgente ,CodScuola, NomeScuola, Comune, Provincia"

            ' Without any checked band the view is not created, Vista stays 0 and the no-results
            ' message is shown instead.
            If SqlCommand.Length > 1 Then
                CreateView(Sql, "qryConteggioClassi_" & Utente.idUtente, Vista)
            End If

            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

            ' Opens the detail report with the same title used by the summary report.
            If Vista > 0 Then
                Esegui_Stampa(0, "rptConteggioClassiDett.rpt", "Elenco Conteggio Inizi Ciclo Anno " & AnnoSociale)
            Else
                MsgBox("Attenzione!Nessun risultato trovato per la stampa selezionata", MsgBoxStyle.Information, "Messaggio...")
            End If
        Catch ex1 As Exception
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            MsgBox(ex1.Message, MsgBoxStyle.Critical, "Attenzione...")
        End Try

    End Sub

End Class
