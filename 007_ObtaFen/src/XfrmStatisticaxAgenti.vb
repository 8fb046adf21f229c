' Builds a statistics report for agents and exports the same statistics to a spreadsheet file.
' Esegui_Stampa loads a Crystal Reports file, fills its formula fields from the form's options,
' and points every report table at the year database and the current user's table. It then either
' previews or prints the report. Esegui_Export builds a query from the checked fields and passes
' the result to ExportDatasetToCsv, which asks ChiediPercorsoExport for the target path and writes
' a semicolon-separated file.
Imports System.IO
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class XfrmStatisticaxAgenti
    Inherits DevExpress.XtraEditors.XtraForm

    'Struttura x definire quali campi esportare su foglio elettronico

    Private Sub Esegui_Stampa(ByVal FlagStampa As Int32, ByVal NomeReport As String, ByVal Titolo As String)

        Dim Report As New ReportDocument()
        Dim CurrReport As String
        Dim MyTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim MyLoc As TableLogOnInfo
        Dim MyTableTmp As CrystalDecisions.CrystalReports.Engine.Table
        Dim MyTables As Tables
        Dim f As New PrintDialog

        'Recupero del percorso dei report
        CurrReport = PercorsoReport & "\" & NomeReport

        ' Any failure while loading, setting formulas, logging on or printing is shown in a
        ' message box and is not rethrown.
        Try
            'Carico il report
            Report.Load(CurrReport)

            'Impostazioni alla stampa
            Report.DataDefinition.FormulaFields("Versione").Text() = "'Rel. " & System.Windows.Forms.Application.ProductVersion & "'"
            ' Crystal formula text must be a valid expression, so each value is wrapped in single
            ' quotes and passed as a string literal.
            Report.DataDefinition.FormulaFields("RagioneSociale").Text() = "'" & Apici(Agenzia.Ragionesociale) & "'"

            'Formule
            Report.DataDefinition.FormulaFields("Titolo").Text() = "'" & Titolo & "'"
            ' The numeric values become text in the current culture's format, so the report
            ' receives them as strings.
            Report.DataDefinition.FormulaFields("PercProvEE").Text() = "'" & numProvvigioneEE.Value & "'"
            Report.DataDefinition.FormulaFields("PercProvMM").Text() = "'" & numProvvigioneMM.Value & "'"
            Report.DataDefinition.FormulaFields("PercProvSU").Text() = "'" & numProvvigioneSU.Value & "'"


            ' Only index 1 gives SI; any other index, including -1 when nothing is selected, gives
            ' NO.
            If rdDefiscalizzazione.SelectedIndex = 1 Then
                Report.DataDefinition.FormulaFields("Defiscalizzazione").Text() = "'SI'"
            Else
                Report.DataDefinition.FormulaFields("Defiscalizzazione").Text() = "'NO'"
            End If

            If rdTrattenuta.SelectedIndex = 1 Then
                Report.DataDefinition.FormulaFields("Previdenziale").Text() = "'SI'"
                ' PercPrevidenza is set only when the deduction is active: type index 0 gives 6,
                ' any other index gives 3. When the deduction is off, the formula keeps whatever
                ' text the report file defines.
                If rdTipoAgente.SelectedIndex = 0 Then
                    Report.DataDefinition.FormulaFields("PercPrevidenza").Text() = "'6'"
                Else
                    Report.DataDefinition.FormulaFields("PercPrevidenza").Text() = "'3'"
                End If
            Else
                Report.DataDefinition.FormulaFields("Previdenziale").Text() = "'NO'"
            End If

            If chkSaltoPagina.Checked = True Then
                Report.DataDefinition.FormulaFields("SaltoPaginaAgente").Text() = "'SI'"
            Else
                Report.DataDefinition.FormulaFields("SaltoPaginaAgente").Text() = "'NO'"
            End If

            Dim myDBServerName As CrystalDecisions.Shared.ConnectionInfo
            myDBServerName = New CrystalDecisions.Shared.ConnectionInfo()

            With myDBServerName
                .ServerName = Serverdb
                ' The database name carries the year suffix, e.g. Nomedb X with AnnoSociale 5
                ' gives X_5.
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString()
                .UserID = Userdb
                .Password = PasswordDB
            End With

            MyTables = Report.Database.Tables
            For Each MyTableTmp In MyTables
                MyTable = MyTableTmp
                MyLoc = MyTable.LogOnInfo
                MyLoc.ConnectionInfo = myDBServerName
                ' The logon is applied before Location is changed, so the new location is resolved
                ' with the new connection.
                MyTable.ApplyLogOnInfo(MyLoc)
                ' Only the text after the last dot is kept, and every "_0" in it becomes the user
                ' id. For example, a location ending in qryStat_0, for user 12, becomes
                ' DatabaseName.dbo.qryStat_12.
                MyTable.Location = myDBServerName.DatabaseName & ".dbo." & Replace(MyTable.Location.Substring(MyTable.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next

            'Stampo il report
            If FlagStampa = 0 Then
                ' FlagStampa 0 shows a modal preview; any other value prints.
                My.Forms.frmPreview.rptViewer.ReportSource = Report
                My.Forms.frmPreview.rptViewer.Show()
                My.Forms.frmPreview.ShowDialog()
            Else
                ' If the dialog is cancelled, nothing is printed.
                If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Report.PrintOptions.PrinterName = f.PrinterSettings.PrinterName
                    Report.PrintOptions.PaperSize = PaperSize.PaperA4
                    Report.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    ' Copies come from the dialog, uncollated; start and end page 0 print all
                    ' pages.
                    Report.PrintToPrinter(f.PrinterSettings.Copies, False, 0, 0)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        End Try
    End Sub

    Private Sub Esegui_Export()

        'Apro la connessione al database
        Dim cn As New SqlClient.SqlConnection(GetConnectionString)
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Dim sql As String
        Dim campi As String = ""
        ds = New DataSet

        'Preparo la selecte per il data adapter con i campi checked
        For i As Integer = 0 To chkCampi.Items.Count - 1
            If chkCampi.GetItemChecked(i) = True Then
                ' strutturaExport is read at the same index as the checklist item, so both must
                ' list the fields in the same order.
                Dim x As MyStructure = CType(strutturaExport(i), MyStructure)
                campi = campi & x.Field & ","
            End If
        Next

        'Se non ha selezionato nessun campo esco
        If campi.Length = 0 Then
            ' The exit happens before the wait cursor is set, so the cursor needs no reset here.
            MsgBox("Attenzione nessun campo selezionato.", MsgBoxStyle.Critical, "Attenzione...")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' There is no Catch, so query or export errors reach the caller, while Finally still
        ' restores the cursor.
        Try
            ' Mid drops the trailing comma, and the view name is per user, e.g. user 7 reads
            ' qryStatAdozioniGen_7.
            sql = "Select " & Mid(campi, 1, Len(campi) - 1) & " From qryStatAdozioniGen_" & CStr(Utente.idUtente)
            da = New SqlClient.SqlDataAdapter(sql, cn)
            ' Fill opens the closed connection itself and closes it again afterwards.
            da.Fill(ds, "Statistica")
            ExportDatasetToCsv(ds)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Returns the chosen file name. On cancel or an empty name, it falls back to Temp under the
    ''' startup folder, named with the user id.
    ''' </summary>
    Private Function ChiediPercorsoExport() As String

        Dim dir As String = ""
        Dim saveFileDialog1 As New SaveFileDialog()

        saveFileDialog1.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = True
        saveFileDialog1.ShowHelp = True
        saveFileDialog1.Title = "Inserire percorso e nome file export"

        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            dir = saveFileDialog1.FileName
        End If

        If dir.Trim = "" Then
            dir = System.Windows.Forms.Application.StartupPath & "\Temp\Statistica_Agente_" & CStr(Utente.idUtente) & ".csv"
        End If

        Return dir

    End Function

    ''' <summary>
    ''' Every value is quoted with embedded quotes doubled, and every field, including the last one
    ''' on each line, ends with a semicolon.
    ''' </summary>
    Private Sub ExportDatasetToCsv(ByVal dataSource As DataSet)

        Dim dirExport As String = ChiediPercorsoExport()
        Dim fileCsvWriter As StreamWriter = Nothing

        Try
            For i As Integer = 0 To dataSource.Tables.Count - 1
                ' ImpostaprgBar receives the last row index here and 0 after the loop; each row
                ' then advances the progress bar by one step.
                ImpostaprgBar(dataSource.Tables(i).Rows.Count - 1)

                ' Both branches produce an empty file, because the existing file is opened without
                ' append.
                If Not File.Exists(dirExport) Then
                    fileCsvWriter = File.CreateText(dirExport)
                Else
                    fileCsvWriter = New StreamWriter(dirExport, False)
                End If

                For row As Integer = 0 To dataSource.Tables(i).Rows.Count - 1
                    My.Forms.frmInizio.stsProgressBar.PerformStep()
                    ' The header line is written only together with row 0, so a table with no rows
                    ' produces an empty file.
                    If row = 0 Then
                        For column As Integer = 0 To dataSource.Tables(i).Columns.Count - 1
                            If column < dataSource.Tables(i).Columns.Count - 1 Then
                                fileCsvWriter.Write("""" & dataSource.Tables(i).Columns(column).ColumnName & """" & ";")
                            Else
                                fileCsvWriter.WriteLine("""" & dataSource.Tables(i).Columns(column).ColumnName & """" & ";")
                            End If
                        Next
                    End If

                    For column As Integer = 0 To dataSource.Tables(i).Columns.Count - 1
                        If column < dataSource.Tables(i).Columns.Count - 1 Then
                            ' Concatenating with "" turns DBNull into an empty string. Quotes are
                            ' doubled, so ab"c is written as "ab""c";.
                            fileCsvWriter.Write("""" & Replace("" & dataSource.Tables(i).Rows(row)(column), """", """""") & """" & ";")
                        Else
                            fileCsvWriter.WriteLine("""" & Replace("" & dataSource.Tables(i).Rows(row)(column), """", """""") & """" & ";")
                        End If
                    Next
                Next
                ' Closing here flushes each table's file. The Finally block closes the writer
                ' again only if an exception left it open mid-loop; a second Close has no effect.
                fileCsvWriter.Close()
            Next
            ImpostaprgBar(0)
            MsgBox("File creato nella posizione:" & dirExport, MsgBoxStyle.Information, "Messaggio...")
        Catch ex As Exception
            ' The original error is rewrapped with only its message and rethrown, so it reaches
            ' Esegui_Export's caller.
            Throw New Exception("Errore durante la generazione del documento CSV. Messaggio dell'eccezione: " & ex.Message)
        Finally
            If fileCsvWriter IsNot Nothing Then
                fileCsvWriter.Close()
            End If
        End Try
    End Sub

End Class
