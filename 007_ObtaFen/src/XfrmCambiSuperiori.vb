' Builds a per-user SQL Server work table that summarises textbook adoptions for the chosen school
' types and classes, then previews it through a Crystal Reports layout. The user first picks a
' filter mode with rdMamm: school code, agent, or province/comune. The matching lookup fields are
' filled through modal frmGriglia searches, which put display text in Text and ids in Tag.
' btnStampa then runs Crea_Tabella_Mamm, which recreates the user's table through CreaTabella,
' inserts one distinct row per school/subject/book/class/course, and reads the detailed adoptions
' to append each section to one of five year columns. Esegui_Stampa then points every report table
' at that user's table and yearly database before showing the preview.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Public Class XfrmCambiSuperiori
    ''' <summary>
    ''' deviceName and NumCopieStampa are read only by the printer branch of Esegui_Stampa.
    ''' Crea_Tabella_Mamm always passes 0 there, so that branch isn't reached from this form's own
    ''' handlers.
    ''' </summary>
    Dim deviceName As String
    Dim NumCopieStampa As Integer

    ''' <summary>
    ''' Only direct children of grpStampaMAMM that are TextEdit controls are cleared; lookup editors
    ''' count because DevExpress ButtonEdit derives from TextEdit. Tag is reset as well as Text
    ''' because the report filters read the agent, province and comune ids from Tag, so a stale id
    ''' would otherwise keep filtering.
    ''' </summary>
    Private Sub Pulisci_Campi()
        For Each ctrl As Control In grpStampaMAMM.Controls
            If TypeOf ctrl Is TextEdit Then
                Dim txtEdit As TextEdit = CType(ctrl, TextEdit)
                txtEdit.Text = ""
                txtEdit.Tag = Nothing
            End If
        Next
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        Pulisci_Campi()
    End Sub

    Private Sub XfrmCambiSuperiori_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The shared child-form counter is decremented on every close except when the MDI parent
        ' is closing.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber = m_ChildFormNumber - 1
        End If
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub XfrmCambiSuperiori_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub XfrmCambiSuperiori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0

        ' When TestConnessione fails, Close is requested, but the next line still runs.
        If Not TestConnessione() Then Me.Close()
        ' Setting index 0 raises SelectedIndexChanged when the index actually changes, which
        ' clears the fields and enables the school-code editors.
        rdMamm.SelectedIndex = 0
    End Sub

    Private Sub rdMamm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdMamm.SelectedIndexChanged
        Pulisci_Campi()
        ' Each mode enables only the editors whose values it uses. Indices follow rdMamm: 0 is
        ' school code, 1 is agent, 2 is province/comune.
        Select Case rdMamm.SelectedIndex
            Case 0
                txtCodScuola.Enabled = True
                txtDescScuola.Enabled = True
            Case 1
                txtAgente.Enabled = True
            Case 2
                txtComune.Enabled = True
                txtPr.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Does all its work in one try block: validation, table rebuild, summary insert, a row count
    ''' for the progress bar, and a per-adoption update loop. The insert, the count and the reader
    ''' query each rebuild the same WHERE text from the same controls, so the progress bar's step
    ''' count matches the rows the reader returns. Any failure, including one rethrown by
    ''' CreaTabella, ends in one message box.
    ''' </summary>
    Private Sub Crea_Tabella_Mamm(ByVal FlagStampa As Integer)
        Dim sWhere As String = ""
        Dim connMAMM As New SqlConnection(GetConnectionString)
        Dim connUpdate As New SqlConnection(GetConnectionString)
        Dim sqlCmm As New SqlCommand
        Dim sqlCmmUpd As New SqlCommand
        Dim sqlStringa As String = ""
        Dim ultimorecord As Long = 0
        Dim sDescFiltro As String = ""
        ' One table per user id keeps concurrent users from overwriting each other's data.
        ' Esegui_Stampa relies on this same suffix.
        Dim NomeTabella As String = "tmpMammSuperiori_" & Utente.idUtente

        'prima di tutto, controllo se sia stato selezionato almeno un tipo scuala)
        If chkElementari.Checked = False And chkMedie.Checked = False And chkSuperiori.Checked = False Then
            MsgBox("Attenzione selezionare almeno un tipo scuola.", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        ' Agent mode needs an id in txtAgente.Tag because it is concatenated into the subquery.
        ' CStr of a Nothing Tag gives "", so an agent that was never chosen stops the run here.
        If rdMamm.SelectedIndex = 1 AndAlso Trim(CStr(txtAgente.Tag)) = "" Then
            MsgBox("Attenzione selezionare un agente.", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            connMAMM.Open()
            sqlCmm.Connection = connMAMM
            ' The parameter is added once and stays on sqlCmm for all three commands, whether or
            ' not their text references it. SQL Server accepts parameters that go unused.
            sqlCmm.Parameters.AddWithValue("@CodScuola", txtCodScuola.Text)

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            '*******INSERIMENTO RECORDSET IN TABELLA*********
            Call CreaTabella(NomeTabella)

            ' Anno1 to Anno5 start as '' rather than NULL. The later updates append text with +,
            ' and a NULL column would stay NULL under the default SQL Server concatenation rules.
            sqlStringa = "Insert Into " & NomeTabella & " (CodScuola,Materia,CodISBN,Titolo,Autore,Editore,Classe,Corso,Anno1,Anno2,Anno3,Anno4,Anno5)"
            sqlStringa += " SELECT distinct Adozioni.CodScuola , Adozioni.Disciplina , Adozioni.CodISBN, Libri.DEPAR , Libri.AUTORE AS Autore,Editori.EDITORE , Adozioni.Classe,Adozioni.Combinazione,'','','','',''"
            sqlStringa += " FROM (((Adozioni INNER JOIN Scuole ON Adozioni.CodScuola = Scuole.CodScuola) INNER JOIN Libri ON Adozioni.CodISBN = Libri.CodISBN) INNER JOIN Editori ON Libri.CODED = Editori.CODED) INNER JOIN Materie ON Libri.CODMAT = Materie.COD"
            ' The school-type clauses are ORed inside one bracket and are keyed on characters 3
            ' and 4 of CodScuola. The first two types each add an allowed set of classes. The
            ' third type takes every code that is not in the first two sets, with classes 1 and 3.
            sWhere = " where ("
            If chkElementari.Checked = True Then sWhere += " (substring(ADOZIONI.CodScuola,3,2) In ('EE','1E') And Adozioni.Classe In ('1','4')) OR "
            If chkMedie.Checked = True Then sWhere += " (substring(ADOZIONI.CodScuola,3,2) In ('MM','1M') And Adozioni.Classe In ('1'))  OR "
            If chkSuperiori.Checked = True Then sWhere += " (substring(ADOZIONI.CodScuola,3,2) not in ('EE','1E','MM','1M') and Adozioni.Classe In ('1','3')) OR "
            ' Mid with Len minus 4 removes the trailing " OR ". With only chkMedie checked, "...In
            ' ('1'))  OR " becomes "...In ('1')) ", and then ") And " closes the bracket. The
            ' check at the top of the method guarantees at least one clause exists to trim.
            sWhere = Mid(sWhere, 1, Len(sWhere) - 4) & ") And "
            If rdMamm.SelectedIndex = 0 Then
                sDescFiltro = "Filtro x CodMeccanografico"
                ' An empty school code adds no condition, so every school of the selected types is
                ' included.
                If Trim(txtCodScuola.Text) <> "" Then sWhere += " (Adozioni.CodScuola=@CodScuola) And "
            End If
            If rdMamm.SelectedIndex = 1 Then
                sDescFiltro = "Filtro x Agente"
                ' Restricts to the school codes that ZonaAgenti lists for the chosen IdSubAgente.
                sWhere += " Adozioni.CodScuola in (Select Distinct CodMeccanografico From ZonaAgenti Where IdSubAgente=" & txtAgente.Tag & ") And "
            End If
            If rdMamm.SelectedIndex = 2 Then
                ' When neither Tag evaluates to a non-zero number, no location condition is added
                ' and sDescFiltro stays empty. The report title is then blank.
                If (Val(txtPr.Tag) <> 0) Or (Val(txtComune.Tag) <> 0) Then
                    sDescFiltro = "Filtro x Provincia/Comune"
                    If Val(txtPr.Tag) <> 0 Then sWhere += " Scuole.IdProvincia = " & Val(txtPr.Tag) & " And "
                    If Val(txtComune.Tag) <> 0 Then sWhere += " Scuole.IdComune = " & Val(txtComune.Tag) & " And "
                End If
            End If
            sqlStringa = sqlStringa & Mid(sWhere, 1, Len(sWhere) - 4)
            sqlCmm.CommandText = sqlStringa
            sqlCmm.CommandType = Data.CommandType.Text
            sqlCmm.CommandTimeout = 300
            sqlCmm.ExecuteNonQuery()

            'query per il prgBar
            sqlStringa = "SELECT count(*) FROM (((Adozioni INNER JOIN Scuole ON Adozioni.CodScuola = Scuole.CodScuola) INNER JOIN Libri ON Adozioni.CodISBN = Libri.CodISBN) INNER JOIN Editori ON Libri.CODED = Editori.CODED) INNER JOIN Materie ON Libri.CODMAT = Materie.COD"
            sWhere = " where ("
            If chkElementari.Checked = True Then sWhere += " (substring(ADOZIONI.CodScuola,3,2) In ('EE','1E') And Adozioni.Classe In ('1','4')) OR "
            If chkMedie.Checked = True Then sWhere += " (substring(ADOZIONI.CodScuola,3,2) In ('MM','1M') And Adozioni.Classe In ('1'))  OR "
            If chkSuperiori.Checked = True Then sWhere += " (substring(ADOZIONI.CodScuola,3,2) not in ('EE','1E','MM','1M') and Adozioni.Classe In ('1','3')) OR "
            sWhere = Mid(sWhere, 1, Len(sWhere) - 4) & ") And "
            If rdMamm.SelectedIndex = 0 Then
                sDescFiltro = "Filtro x CodMeccanografico"
                If Trim(txtCodScuola.Text) <> "" Then sWhere += " (Adozioni.CodScuola=@CodScuola) And "
            End If
            If rdMamm.SelectedIndex = 1 Then
                sDescFiltro = "Filtro x Agente"
                sWhere += " Adozioni.CodScuola in (Select Distinct CodMeccanografico From ZonaAgenti Where IdSubAgente=" & txtAgente.Tag & ") And "
            End If
            If rdMamm.SelectedIndex = 2 Then
                If (Val(txtPr.Tag) <> 0) Or (Val(txtComune.Tag) <> 0) Then
                    sDescFiltro = "Filtro x Provincia/Comune"
                    If Val(txtPr.Tag) <> 0 Then sWhere += " Scuole.IdProvincia = " & Val(txtPr.Tag) & " And "
                    If Val(txtComune.Tag) <> 0 Then sWhere += " Scuole.IdComune = " & Val(txtComune.Tag) & " And "
                End If
            End If
            sqlStringa = sqlStringa & Mid(sWhere, 1, Len(sWhere) - 4)
            sqlCmm.CommandText = sqlStringa
            sqlCmm.CommandType = Data.CommandType.Text
            sqlCmm.CommandTimeout = 300
            ultimorecord = CType(sqlCmm.ExecuteScalar(), Long)

            sqlStringa = "SELECT Adozioni.CodScuola , Adozioni.CodISBN, Adozioni.Classe,Adozioni.Sezione,Adozioni.Combinazione AS Corso, "
            ' Adoption years older than AnnoSociale minus 4, and NULL years, which become 0, are
            ' clamped to AnnoSociale minus 5. With AnnoSociale N, a NULL AnnoAdo gives N-5, which
            ' the check before ExecuteNonQuery then skips.
            sqlStringa = sqlStringa & " AnnoAdozione=(CASE WHEN isnull(AnnoAdo,0) < " & CType(AnnoSociale, Double) - 4 & " THEN " & CType(AnnoSociale, Double) - 5 & " ELSE AnnoAdo END) "
            sqlStringa = sqlStringa & " FROM (((Adozioni INNER JOIN Scuole ON Adozioni.CodScuola = Scuole.CodScuola) INNER JOIN Libri ON Adozioni.CodISBN = Libri.CodISBN) INNER JOIN Editori ON Libri.CODED = Editori.CODED) INNER JOIN Materie ON Libri.CODMAT = Materie.COD"
            sWhere = " where ("
            If chkElementari.Checked = True Then sWhere += " (substring(ADOZIONI.CodScuola,3,2) In ('EE','1E') And Adozioni.Classe In ('1','4')) OR "
            If chkMedie.Checked = True Then sWhere += " (substring(ADOZIONI.CodScuola,3,2) In ('MM','1M') And Adozioni.Classe In ('1'))  OR "
            If chkSuperiori.Checked = True Then sWhere += " (substring(ADOZIONI.CodScuola,3,2) not in ('EE','1E','MM','1M') and Adozioni.Classe In ('1','3')) OR "
            sWhere = Mid(sWhere, 1, Len(sWhere) - 4) & ") And "
            If rdMamm.SelectedIndex = 0 Then
                sDescFiltro = "Filtro x CodMeccanografico"
                If Trim(txtCodScuola.Text) <> "" Then sWhere += " (Adozioni.CodScuola=@CodScuola) And "
            End If
            If rdMamm.SelectedIndex = 1 Then
                sDescFiltro = "Filtro x Agente"
                sWhere += " Adozioni.CodScuola in (Select Distinct CodMeccanografico From ZonaAgenti Where IdSubAgente=" & txtAgente.Tag & ") And "
            End If
            If rdMamm.SelectedIndex = 2 Then
                If (Val(txtPr.Tag) <> 0) Or (Val(txtComune.Tag) <> 0) Then
                    sDescFiltro = "Filtro x Provincia/Comune"
                    If Val(txtPr.Tag) <> 0 Then sWhere += " Scuole.IdProvincia = " & Val(txtPr.Tag) & " And "
                    If Val(txtComune.Tag) <> 0 Then sWhere += " Scuole.IdComune = " & Val(txtComune.Tag) & " And "
                End If
            End If
            sqlStringa = sqlStringa & Mid(sWhere, 1, Len(sWhere) - 4)
            ' Ordering by class and then section makes the section letters append to each year
            ' column in section order.
            sqlStringa += " Order By Adozioni.Classe,Adozioni.Sezione"
            sqlCmm.CommandText = sqlStringa
            sqlCmm.CommandType = Data.CommandType.Text

            sqlCmm.CommandTimeout = 300
            ' The reader keeps connMAMM busy until it is closed, so the updates inside the loop
            ' run on the separate connUpdate.
            Dim objReader As SqlDataReader = sqlCmm.ExecuteReader()

            ImpostaprgBar(ultimorecord)

            connUpdate.Open()

            Do While objReader.Read
                frmInizio.stsProgressBar.PerformStep()
                '*************************************
                sqlStringa = "Update " & NomeTabella & " Set "
                ' Maps the adoption year to a column. N goes to Anno1, N-1 to Anno2, and so on
                ' down to N-4 in Anno5, where N is AnnoSociale.
                Select Case objReader("AnnoAdozione")
                    Case AnnoSociale
                        ' This is string concatenation, not addition. If sections A and B of the
                        ' same book, class and course were both adopted in year N, Anno1 ends up
                        ' as "AB".
                        sqlStringa += " Anno1=Anno1+@Sezione"
                    Case AnnoSociale - 1
                        sqlStringa += " Anno2=Anno2+@Sezione"
                    Case AnnoSociale - 2
                        sqlStringa += " Anno3=Anno3+@Sezione"
                    Case AnnoSociale - 3
                        sqlStringa += " Anno4=Anno4+@Sezione"
                    Case AnnoSociale - 4
                        sqlStringa += " Anno5=Anno5+@Sezione"
                End Select
                sqlStringa += " Where CodScuola=@CodScuola And Classe=@Classe And CodISBN=@CodISBN And Corso=@Corso"
                sqlCmmUpd.Connection = connUpdate
                ' The same command object is reused for every row, so old parameters must be
                ' cleared before the five new ones are added.
                sqlCmmUpd.Parameters.Clear()
                sqlCmmUpd.Parameters.AddWithValue("@Sezione", objReader("Sezione").ToString())
                sqlCmmUpd.Parameters.AddWithValue("@CodScuola", objReader("CodScuola").ToString())
                sqlCmmUpd.Parameters.AddWithValue("@Classe", objReader("Classe").ToString())
                sqlCmmUpd.Parameters.AddWithValue("@CodISBN", objReader("CodISBN").ToString())
                sqlCmmUpd.Parameters.AddWithValue("@Corso", objReader("Corso").ToString())
                sqlCmmUpd.CommandText = sqlStringa
                sqlCmmUpd.CommandType = Data.CommandType.Text
                sqlCmmUpd.CommandTimeout = 300
                ' Rows clamped to N-5 by the CASE are not written, so adoptions older than five
                ' years leave every year column unchanged.
                If objReader("AnnoAdozione") > AnnoSociale - 5 Then sqlCmmUpd.ExecuteNonQuery()
            Loop
            ' connUpdate is closed before the report opens, because the report reads the finished
            ' table through its own connection.
            If connUpdate.State = ConnectionState.Open Then connUpdate.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default

            ' Always asks for preview mode (0). The layout file name is fixed, and the filter
            ' description becomes the report title.
            Esegui_Stampa(0, "rptMammSuperiori.rpt", sDescFiltro)

        Catch ex As Exception
            ' Errors rethrown by CreaTabella arrive here too, so a failed table rebuild shows one
            ' message and skips the report.
            MsgBox("Errore:" & ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            If connMAMM.State = Data.ConnectionState.Open Then connMAMM.Close()
            If connUpdate.State = Data.ConnectionState.Open Then connUpdate.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            ' Passing 0 resets the progress bar whether the run succeeded or failed.
            Call ImpostaprgBar(0)
        End Try
    End Sub

    ''' <summary>
    ''' Drops the named user table if it exists and creates it again with fixed columns, all as one
    ''' batch. Classe holds a single character, and every column is nullable nvarchar, including the
    ''' year columns.
    ''' </summary>
    Private Sub CreaTabella(ByVal NomeTabella As String)
        Dim sqlStringa As String = ""
        Dim connTabella As New SqlConnection(GetConnectionString)
        Dim sqlCmm As New SqlCommand

        Try
            connTabella.Open()
            ' OBJECT_ID with type 'U' limits the DROP to a user table under that name in dbo.
            sqlStringa = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[" & NomeTabella & "]') AND type in (N'U')) DROP TABLE [dbo].[" & NomeTabella & "];"
            sqlStringa += "SET ANSI_NULLS ON;"
            sqlStringa += "SET QUOTED_IDENTIFIER ON;"
            sqlStringa += "CREATE TABLE " & NomeTabella & " ("
            sqlStringa += "[CodScuola] [nvarchar](10) NULL,"
            sqlStringa += "[Materia] [nvarchar](50) NULL,"
            sqlStringa += "[CodISBN] [nvarchar](13) NULL,"
            sqlStringa += "[Titolo] [nvarchar](50) NULL,"
            sqlStringa += "[Autore] [nvarchar](50) NULL,"
            sqlStringa += "[editore] [nvarchar](50) NULL,"
            sqlStringa += "[Classe] [nvarchar](1) NULL,"
            sqlStringa += "[Corso] [nvarchar](70) NULL,"
            sqlStringa += "[Anno1] [nvarchar](50) NULL,"
            sqlStringa += "[Anno2] [nvarchar](50) NULL,"
            sqlStringa += "[Anno3] [nvarchar](50) NULL,"
            sqlStringa += "[Anno4] [nvarchar](50) NULL,"
            sqlStringa += "[Anno5] [nvarchar](50) NULL"
            sqlStringa += ") ON [PRIMARY];"
            sqlCmm.Connection = connTabella
            sqlCmm.CommandText = sqlStringa
            sqlCmm.CommandType = Data.CommandType.Text
            sqlCmm.CommandTimeout = 300
            sqlCmm.ExecuteNonQuery()
        Catch ex As Exception
            ' Rethrows unchanged so the caller's handler reports the error. The Finally block
            ' still closes the connection.
            Throw
        Finally
            If connTabella.State = ConnectionState.Open Then connTabella.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the layout from PercorsoReport and sets its formula fields. It then redirects every
    ''' table to this user's work table and either previews the report modally or prints it,
    ''' depending on FlagStampa.
    ''' </summary>
    Private Sub Esegui_Stampa(ByVal FlagStampa As Integer, ByVal NomeReport As String, ByVal Titolo As String)
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim crtableLogoninfo As New CrystalDecisions.Shared.TableLogOnInfo
        Dim crConnectionInfo As CrystalDecisions.Shared.ConnectionInfo
        Dim crTables As CrystalDecisions.CrystalReports.Engine.Tables
        Dim crTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim nomeReportLayout As String
        nomeReportLayout = PercorsoReport & "\" & NomeReport
        Try
            report.Load(nomeReportLayout)

            ' Crystal formula text must be a string literal, so each value is wrapped in single
            ' quotes. The company name first passes through Apici.
            report.DataDefinition.FormulaFields("Versione").Text = "'Rel. " & Application.ProductVersion & "'"
            report.DataDefinition.FormulaFields("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"
            report.DataDefinition.FormulaFields("Titolo").Text = "'" & Titolo & "'"
            report.DataDefinition.FormulaFields("AnnoGestione").Text = "'" & AnnoSociale & "'"
            If chkSaltoPagina.Checked = True Then
                report.DataDefinition.FormulaFields("SaltoPagina").Text = "'SI'"
            Else
                report.DataDefinition.FormulaFields("SaltoPagina").Text = "'NO'"
            End If

            'oggetto di connessione
            crConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo
            With crConnectionInfo
                .ServerName = Serverdb
                ' The database name is Nomedb plus an underscore plus AnnoSociale, so each year
                ' reads its own database.
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With

            'passo alle tabelle della connessione
            crTables = report.Database.Tables
            For Each crTable In crTables
                crtableLogoninfo = crTable.LogOnInfo
                crtableLogoninfo.ConnectionInfo = crConnectionInfo
                crTable.ApplyLogOnInfo(crtableLogoninfo)
                ' Keeps only the part after the last dot and replaces "_0" with this user's
                ' suffix. With idUtente 7, a location ending in tmpMammSuperiori_0 becomes the
                ' yearly database name, then .dbo., then tmpMammSuperiori_7.
                crTable.Location = crConnectionInfo.DatabaseName & ".dbo." & Replace(crTable.Location.Substring(crTable.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next

            ' 0 gives a modal preview. Any other value prints A4 portrait to deviceName with
            ' NumCopieStampa copies.
            If FlagStampa = 0 Then
                frmPreview.rptViewer.ReportSource = report
                frmPreview.rptViewer.Show()
                frmPreview.ShowDialog()
            Else
                report.PrintOptions.PrinterName = deviceName
                report.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
                report.PrintOptions.PaperOrientation = CrystalDecisions.Shared.PaperOrientation.Portrait
                report.PrintToPrinter(NumCopieStampa, False, 0, 0)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            ' The preview is shown modally, so the report is closed and disposed only after the
            ' preview window returns.
            report.Close()
            report.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the sub-agents that have zones. The chosen IdSubAgente goes into Tag for the report
    ''' filter, and "surname name" goes into Text for display.
    ''' </summary>
    Private Sub txtAgente_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAgente.ButtonClick
        Dim Q1 As String
        Q1 = "SELECT DISTINCT AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome, ZonaAgenti.IdSubAgente"
        Q1 += " FROM AnagraficaSubAgente INNER JOIN ZonaAgenti ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id"
        Q1 += " ORDER BY AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome;"
        Call AddColumnsGridRicerca(0, "Cognome", "Cognome", 300, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(1, "Nome", "Nome", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(2, "IdSubAgente", "IdSubAgente", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        With frmGriglia
            .cnnGriglia = GetConnectionString()
            .queryGriglia = Q1
            .nomefileVisualizzazione = "lstAgenti"
            .ShowDialog()
        End With

        ' A first value of "0" in RigaGriglia is treated as no selection, which leaves the current
        ' text and Tag untouched.
        If RigaGriglia(0) <> "0" Then
            txtAgente.Tag = RigaGriglia(2)
            txtAgente.Text = Trim(RigaGriglia(0)) & " " & Trim(RigaGriglia(1))
        End If
    End Sub
    ''' <summary>
    ''' Comune lookup, limited to provinces linked in AgenzieProvince.
    ''' </summary>
    Private Sub txtComune_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtComune.ButtonClick
        Call AddColumnsGridRicerca(0, "idComune", "idComune", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        Call AddColumnsGridRicerca(1, "Comune", "Comune", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(2, "Sigla", "CodiceComuneDiNascita", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(3, "Cap", "CAP", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(4, "Provincia", "NomeProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(5, "Regione", "Regione", 150, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        Dim Q1 As String
        Q1 = "SELECT Distinct Comuni.IDComune, Comuni.IDProvincia, Comuni.Comune, Comuni.CodiceComuneDiNascita, Comuni.CAP, Province.NomeProvincia, Regioni.Regione, Regioni.IDRegione"
        Q1 += " FROM ((Province INNER JOIN Comuni ON Province.IDProvincia = Comuni.IDProvincia) INNER JOIN Regioni ON Province.IDRegione = Regioni.IDRegione) "
        Q1 += " INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia"
        ' CType of a Nothing Tag gives 0, so without a chosen province every comune is listed.
        ' With a province chosen, only its comuni appear.
        If CType(txtPr.Tag, Long) <> 0 Then
            Q1 += " Where Comuni.IDProvincia=" & CType(txtPr.Tag, Long)
        End If
        Q1 += " ORDER BY Comuni.Comune;"

        With frmGriglia
            .cnnGriglia = GetConnectionString()
            .queryGriglia = Q1
            .nomefileVisualizzazione = "lstComuni"
            .ShowDialog()
        End With

        ' The id in RigaGriglia(0) goes to Tag, which Crea_Tabella_Mamm reads. RigaGriglia(2)
        ' becomes the displayed text.
        If RigaGriglia(0) <> "0" Then
            txtComune.Text = RigaGriglia(2)
            txtComune.Tag = RigaGriglia(0)
        End If
    End Sub
    ''' <summary>
    ''' Province lookup, limited to provinces present in AgenzieProvince. The id goes to Tag and
    ''' RigaGriglia(1) to the text.
    ''' </summary>
    Private Sub txtPr_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPr.ButtonClick
        Call AddColumnsGridRicerca(0, "id", "IdProvincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, False, False, 0)
        Call AddColumnsGridRicerca(1, "Provincia", "Provincia", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(2, "NomeProvincia", "NomeProvincia", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        Dim Q1 As String
        Q1 = "SELECT Distinct Province.IDProvincia, Province.Provincia, Province.NomeProvincia "
        Q1 += " FROM Province INNER JOIN AgenzieProvince ON Province.IDProvincia = AgenzieProvince.IdProvincia "
        Q1 += " Order By Province.Provincia ASC"

        With frmGriglia
            .cnnGriglia = GetConnectionString()
            .queryGriglia = Q1
            .nomefileVisualizzazione = "lstAgenzie"
            .ShowDialog()
        End With

        If RigaGriglia(0) <> "0" Then
            txtPr.Text = RigaGriglia(1)
            txtPr.Tag = RigaGriglia(0)
        End If
    End Sub


    ''' <summary>
    ''' Builds a WHERE fragment from the XfrmFiltraScuole dialog and passes it to Carica_Scuole.
    ''' Cancelling the dialog skips the school search entirely. The dialog is disposed in both
    ''' cases.
    ''' </summary>
    Private Sub txtCodScuola_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCodScuola.ButtonClick
        Dim filtraScuole As XfrmFiltraScuole = New XfrmFiltraScuole
        Dim sql_where As String = ""
        If filtraScuole.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            sql_where = ""
            If filtraScuole.chkXX.Checked Then sql_where += "TipoIstituto<>'XX' And "
            If filtraScuole.chk1M.Checked Then sql_where += "TipoIstituto<>'1M' And "
            If filtraScuole.chk1E.Checked Then sql_where += "TipoIstituto<>'1E' And "
            ' A province list is added only when some, but not all, provinces are checked.
            ' Checking all of them means no restriction, just as checking none does.
            If filtraScuole.cmbProvince.Properties.Items.GetCheckedValues.Count > 0 And filtraScuole.cmbProvince.Properties.Items.GetCheckedValues.Count <> filtraScuole.cmbProvince.Properties.Items.Count Then
                Dim idProvincia As Long

                sql_where += " Scuole.idProvincia in ("

                For Each idProvincia In filtraScuole.cmbProvince.Properties.Items.GetCheckedValues
                    sql_where += idProvincia.ToString + ","
                Next

                ' Drops the trailing comma. With ids 4, 9 and 12 checked, the fragment is "
                ' Scuole.idProvincia in (4,9,12) And ".
                sql_where = Mid(sql_where, 1, Len(sql_where) - 1) + ") And "
            End If
            If CType(filtraScuole.txtComune.Tag, Long) <> 0 Then sql_where += "Scuole.idComune=" & filtraScuole.txtComune.Tag & " AND "
            ' CharIndex keeps a school only when its TipoIstituto appears somewhere inside the Tag
            ' string.
            If filtraScuole.txtTipiScuola.Tag <> "" Then
                sql_where += " CharIndex(TipoIstituto,'" & Trim(filtraScuole.txtTipiScuola.Tag) & "')<>0 And "
            End If
            ' Each piece ends in "And " or "AND ", so cutting 4 characters removes the last
            ' connector. If no option was set, the empty filter lists every school.
            If sql_where <> "" Then sql_where = Mid(sql_where, 1, Len(sql_where) - 4)
            Call Carica_Scuole(sql_where)
        End If
        filtraScuole.Dispose()

    End Sub

    Private Sub Carica_Scuole(ByVal sFiltro As String)
        Dim Q1 As String = ""

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Call AddColumnsGridRicerca(0, "Codice", "CodScuola", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(1, "Denominazione", "NomeScuola", 250, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(2, "Cap", "Cap", 60, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(3, "Comune", "Comune", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Call AddColumnsGridRicerca(4, "Pr", "Provincia", 50, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        Q1 = "SELECT Scuole.CodScuola, Scuole.NomeScuola, Scuole.Cap, Comuni.Comune, Province.Provincia "
        ' LEFT JOINs keep schools that have no matching comune or province, showing empty cells
        ' instead of dropping them.
        Q1 += " FROM Scuole LEFT JOIN Comuni ON Scuole.IdComune=Comuni.IdComune left join Province on Scuole.IDProvincia = Province.IDProvincia "
        If Trim(sFiltro) <> "" Then Q1 += " Where " & sFiltro
        Q1 += " Order By NomeScuola"

        With frmGriglia
            .cnnGriglia = GetConnectionString()
            .queryGriglia = Q1
            .nomefileVisualizzazione = "lstScuole"
            .ShowDialog()
        End With
        Me.Cursor = System.Windows.Forms.Cursors.Default

        If RigaGriglia(0) <> "0" Then
            txtCodScuola.Text = RigaGriglia(0)
            txtDescScuola.Text = RigaGriglia(1)
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts the whole table build and report preview. The argument 0 is passed to
    ''' Crea_Tabella_Mamm's FlagStampa.
    ''' </summary>
    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Call Crea_Tabella_Mamm(0)
    End Sub

End Class
