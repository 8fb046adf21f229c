' Shows and edits the licensed agency's record for the current AnnoSociale. On load the form
' checks the database connection and closes itself if that fails; otherwise Leggi_Dati fills the
' labels, text boxes, numeric fields and combo from AgenziaLicenzataria. btnSalva writes back only
' the editable values (VAT number, user number, import counters, agent management choice) for the
' same year. btnStampa prints a Crystal report whose tables are pointed at the licence database
' and at per-user tables. Closing the form lowers the shared child-form counter unless the MDI
' parent is closing it.
Imports System.Data.SqlClient

Public Class XfrmVisualizzaLicenza

    Private Sub XfrmVisualizzaLicenza_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The counter is lowered only when this form closes on its own, not when the MDI parent's
        ' shutdown closes it.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If

    End Sub
    Private Sub XfrmVisualizzaLicenza_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' A failed connection test closes the form before any query runs, so Leggi_Dati never runs
        ' against an unreachable server.
        If TestConnessione() = False Then
            Me.Close()
            Exit Sub
        End If

        Leggi_Dati()
    End Sub
    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills controls from the rows matching the global AnnoSociale. A column is copied only when
    ''' it is not null, so a null leaves the control's previous value. If several rows match, each
    ''' one overwrites the last and the final row's values remain. No rows leaves every control
    ''' unchanged.
    ''' </summary>
    Private Sub Leggi_Dati()
        Dim cn As New SqlConnection(GetConnectionStringLicenzaSql)
        Dim cmd As New SqlCommand
        Dim rd As SqlClient.SqlDataReader
        Dim StrSql As String
        Try
            cn.Open()
            StrSql = "SELECT  * From AgenziaLicenzataria Where AnnoSociale=@AnnoSociale"
            cmd.CommandText = StrSql
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@AnnoSociale", AnnoSociale)
            rd = cmd.ExecuteReader
            If rd.HasRows Then
                While rd.Read
                    If IsDBNull(rd("IdAgenzia")) = False Then
                        txtNumUtente.Text = rd("IdAgenzia")
                    End If

                    If IsDBNull(rd("RagSoc")) = False Then
                        lblRagSoc.Text = rd("RagSoc")
                    End If
                    If IsDBNull(rd("Cap")) = False Then
                        lblCap.Text = rd("Cap")
                    End If
                    If IsDBNull(rd("Indirizzo")) = False Then
                        lblIndirizzo.Text = rd("Indirizzo")
                    End If
                    If IsDBNull(rd("Citta")) = False Then
                        lblComune.Text = rd("Citta")
                    End If
                    If IsDBNull(rd("Provincia")) = False Then
                        lblPr.Text = rd("Provincia")
                    End If
                    If IsDBNull(rd("Email")) = False Then
                        lblMail.Text = rd("Email")
                    End If
                    If IsDBNull(rd("TelUff1")) = False Then
                        lblTel1.Text = rd("TelUff1")
                    End If
                    If IsDBNull(rd("TelUff2")) = False Then
                        lblTel2.Text = rd("TelUff2")
                    End If
                    If IsDBNull(rd("TelFax")) = False Then
                        lblFax.Text = rd("TelFax")
                    End If
                    If IsDBNull(rd("Sito")) = False Then
                        lblWeb.Text = rd("Sito")
                    End If
                    If IsDBNull(rd("Part_Iva")) = False Then
                        txtPartitaIva.Text = rd("Part_Iva")
                    End If

                    If IsDBNull(rd("ContImport")) = False Then
                        numImport.Value = CDec(rd("ContImport"))
                    End If
                    If IsDBNull(rd("ContImportTrend")) = False Then
                        numImportTrend.Value = CDec(rd("ContImportTrend"))
                    End If

                    If IsDBNull(rd("GestioneAgenti")) = False Then
                        ' The stored integer is used directly as the combo position: 0 selects the
                        ' first entry and 1 the second, matching what btnSalva writes.
                        cmbSubAgenti.SelectedIndex = CType(rd("GestioneAgenti"), Integer)
                    End If


                End While

            End If
            rd.Close()
            cn.Close()
            ' Exit Sub still runs Finally, which closes the connection again; closing an already
            ' closed SqlConnection has no effect.
            Exit Sub
        Catch ex As Exception
            ' On error the message is shown and the form stays open with whatever fields were
            ' already filled.
            MsgBox(ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub Esegui_Stampa()
        Dim rpDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim M As CrystalDecisions.CrystalReports.Engine.Table
        Dim logOnInfoMult As CrystalDecisions.Shared.TableLogOnInfo
        Dim appo As CrystalDecisions.CrystalReports.Engine.Tables
        Dim reportpath As String
        reportpath = "rptSchedaRegistrazione.rpt"
        ' The report file is looked up inside the PercorsoReport folder, e.g. "C:\Rpt" gives
        ' "C:\Rpt\rptSchedaRegistrazione.rpt".
        reportpath = PercorsoReport & "\" & reportpath
        Try
            rpDoc.Load(reportpath)
            ' Server and credentials come from shared globals, while the database name is fixed.
            ' The same ConnectionInfo is applied to every table in the report.
            Dim ci As New CrystalDecisions.Shared.ConnectionInfo()
            With ci
                .ServerName = Serverdb
                .DatabaseName = "dbObtaFenLicenza"
                .UserID = Userdb
                .Password = PasswordDB
            End With
            appo = rpDoc.Database.Tables

            For Each M In appo
                logOnInfoMult = M.LogOnInfo
                logOnInfoMult.ConnectionInfo = ci
                M.ApplyLogOnInfo(logOnInfoMult)

                ' Keeps only the table name after the last dot and swaps "_0" for "_" plus the
                ' user id, so with idUtente 7 a table "Scheda_0" becomes
                ' "dbObtaFenLicenza.dbo.Scheda_7". The logon info is applied first, so the new
                ' location resolves on that server.
                M.Location = ci.DatabaseName & ".dbo." & Replace(M.Location.Substring(M.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString())
            Next

            ' Formula text must be a Crystal string literal, so each value is wrapped in single
            ' quotes: a code ABC becomes 'ABC'.
            rpDoc.DataDefinition.FormulaFields("CodKey").Text = "'" & lblCodice.Text & "'"
            rpDoc.DataDefinition.FormulaFields("AnnoSociale").Text = "'" & AnnoSociale & "'"

            frmPreview.rptViewer.ReportSource = rpDoc
            frmPreview.rptViewer.Show()
            ' ShowDialog blocks until the preview is closed, so Finally closes and disposes the
            ' report only after the user is done with it.
            frmPreview.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            rpDoc.Close()
            rpDoc.Dispose()
        End Try
    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Esegui_Stampa()
    End Sub

    Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        Dim cn As New SqlConnection(GetConnectionStringLicenzaSql)
        Dim cmd As New SqlCommand
        Dim StrSql As String
        ' Answering No leaves the stored data untouched.
        If MsgBox("Attenzione!Confermi il salvataggio dei dati del licenzatario?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Messaggio...") = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            cn.Open()
            StrSql = "Update AgenziaLicenzataria Set "
            StrSql = StrSql & "Part_Iva=@PartIva,"
            ' Val reads only the leading number, so "12a" gives 12 and an empty box gives 0. The
            ' same value goes to both NumUtente and IdAgenzia, which keeps them equal.
            StrSql = StrSql & "NumUtente=" & Val(txtNumUtente.Text) & ","
            StrSql = StrSql & "IdAgenzia=" & Val(txtNumUtente.Text) & ","
            StrSql = StrSql & "ContImport=" & numImport.Value & ","
            StrSql = StrSql & "ContImportTrend=" & numImportTrend.Value & ","
            StrSql = StrSql & "GestioneAgenti=" & cmbSubAgenti.SelectedIndex
            ' Every row for the year is updated, but only these six columns change. Name, address
            ' and contact fields shown in labels are never written back.
            StrSql = StrSql & " where AnnoSociale=@AnnoSociale"

            cmd.CommandText = StrSql
            cmd.Connection = cn
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@PartIva", txtPartitaIva.Text)
            cmd.Parameters.AddWithValue("@AnnoSociale", AnnoSociale)
            ' The affected row count is not checked, so if no row exists for the year nothing
            ' changes and no message appears.
            cmd.ExecuteNonQuery()
            cn.Close()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            cn.Close()
        End Try
    End Sub
End Class
