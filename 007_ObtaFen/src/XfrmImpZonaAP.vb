Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient

Public Class XfrmImpZonaAP

    Dim AnnoPrecedente As String
    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub XfrmImpZonaAP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The child form counter is decremented only when this form closes on its own, not when
        ' the MDI parent is closing.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber = m_ChildFormNumber - 1
        End If
    End Sub

    Private Sub XfrmImpZonaAP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        ' Close does not end this handler, so the line below still runs.
        If Not TestConnessione() Then
            Me.Close()
        End If
        ' The previous year is derived from AnnoSociale and kept as text for the database name and
        ' the licence query.
        AnnoPrecedente = Val(AnnoSociale) - 1

    End Sub

    Private Sub Carica_Tabella_Agenti()
        ' Contenimento anomalie.
        Dim Sql As String

        Dim myCmd As New SqlCommand
        Dim myReader As SqlClient.SqlDataReader
        Dim myConnection As New SqlClient.SqlConnection(GetConnectionString)

        Try
            ' Last year's data lives in a separate database named after the year, and the USE
            ' switches to it on the current connection.
            Sql = "Use [dbObtaFen_" & AnnoPrecedente & "];"
            Sql += "SELECT  distinct AnagraficaSubAgente.Id,  AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome"
            Sql += " FROM ZonaAgenti INNER JOIN  AnagraficaSubAgente ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id"
            Sql += " ORDER BY AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome;"

            myConnection.Open()
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConnection
                myReader = .ExecuteReader
            End With

            If Not myReader.HasRows Then
                MsgBox("Nessun abbinamento nell'archivio dell'anno " & AnnoPrecedente, MsgBoxStyle.Critical, "Messaggio...")
                Exit Sub
            End If

            While myReader.Read
                ' The Id is left-padded to 7 so the import can read it back with Left(…, 7). The
                ' list has Sorted on, so items appear in the order of this text, that is by Id,
                ' not in the query's surname order.
                chkListAgenti.Items.Add(myReader("id").ToString.PadLeft(7) & " - " & myReader("Cognome").ToString.PadRight(30) & " " & myReader("Nome"))
            End While
            myReader.Close()
            myConnection.Close()
            myReader = Nothing
            myConnection = Nothing
        Catch ex As SqlException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try
    End Sub

    Private Sub btnCarica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarica.Click
        Carica_Tabella_Agenti()
    End Sub

    Private Sub btnSeleziona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleziona.Click
        Dim x As Integer
        For x = 0 To chkListAgenti.Items.Count - 1
            chkListAgenti.SetItemCheckState(x, CheckState.Checked)
        Next
    End Sub

    Private Sub btnDeseleziona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeseleziona.Click
        Dim x As Integer
        For x = 0 To chkListAgenti.Items.Count - 1
            chkListAgenti.SetItemCheckState(x, CheckState.Unchecked)
        Next
    End Sub

    Private Sub Importa_Dati_Agenti()
        Dim myCmd As New SqlCommand
        Dim myCmdComp As New SqlCommand
        Dim Sql As String, myReader As SqlClient.SqlDataReader, myReaderEditor As SqlClient.SqlDataReader
        Dim myConnectionInsert As SqlClient.SqlConnection = New SqlClient.SqlConnection(GetConnectionString)
        Dim myConnectionEditor As SqlClient.SqlConnection = New SqlClient.SqlConnection(GetConnectionString)
        Dim myConnectionComp As New SqlClient.SqlConnection(GetConnectionString)
        Dim myConnectionsAP As SqlClient.SqlConnection = New SqlClient.SqlConnection(GetConnectionStringAP)
        Dim SqlCommand As SqlCommand = New SqlCommand
        Dim myScuola As String = ""
        Dim gestAgente As Integer = 0
        Dim Contanomalie As Integer
        Dim strPercorsoFileLog As String = PercorsoTmp & AnnoSociale.ToString() & "_log_importAgente.xml"
        Dim myXmlWriter As XmlTextWriter
        Dim iPos As Integer

        ' 3 means the user refused to align the management mode, so nothing is deleted. 2 splits
        ' each school by publisher. Any other value copies each row with its own CodEditore.
        gestAgente = CTRL_GestioneAgenti()
        If gestAgente = 3 Then
            Exit Sub
        End If

        ' This is the last chance to back out; the deletes happen below for each checked agent.
        If MsgBox("Attenzione! L'import cancellerà gli abbinamenti attuali. Continuo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Attenzione...") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The log is rebuilt on each import. Esegui_Stampa reads the same path, so it always
        ' prints the latest run.
        If File.Exists(strPercorsoFileLog) Then
            File.Delete(strPercorsoFileLog)
        End If

        myXmlWriter = New XmlTextWriter(strPercorsoFileLog, System.Text.Encoding.UTF8)
        myXmlWriter.WriteStartDocument(True)
        myXmlWriter.Formatting = Formatting.Indented
        myXmlWriter.Indentation = 2
        myXmlWriter.WriteStartElement("Table")

        ' myConnectionComp works on the current year, while myConnectionsAP reads last year.
        myConnectionComp.Open()
        myConnectionsAP.Open()

        Contanomalie = 0
        For iPos = 0 To chkListAgenti.Items.Count - 1
            If chkListAgenti.GetItemChecked(iPos) Then
                ' Clears this agent's current-year assignments before the copy. The Id comes from
                ' the first 7 characters of the list item, which Carica_Tabella_Agenti pads to
                ' exactly that width.
                EseguiComandoSql(myConnectionComp, "Delete from ZonaAgenti Where IdSubAgente=" & CLng(Strings.Left(chkListAgenti.Items(iPos).ToString, 7)))
                Sql = "SELECT distinct  ZonaAgenti.IdSubAgente, AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome,ZonaAgenti.CodMeccanografico,Scuole.CodSede , Scuole.NomeScuola, Scuole.Indirizzo,  "
                ' Rows with no publisher come across as CodEditore 0.
                Sql += "Comuni.Comune, Province.Provincia, isnull(ZonaAgenti.CodEditore,0) as CodEditore"
                Sql += " FROM  AnagraficaSubAgente INNER JOIN ZonaAgenti ON AnagraficaSubAgente.Id = ZonaAgenti.IdSubAgente LEFT OUTER JOIN"
                Sql += " Scuole ON ZonaAgenti.CodMeccanografico = Scuole.CodScuola LEFT OUTER JOIN"
                Sql += " Comuni ON Scuole.IdComune = Comuni.IDComune LEFT OUTER JOIN"
                Sql += " Province ON Scuole.IdProvincia = Province.IDProvincia"
                Sql += " Where ZonaAgenti.IdSubAgente=" & CLng(Strings.Left(chkListAgenti.Items(iPos).ToString, 7))
                myCmd.CommandText = Sql
                myCmd.CommandType = CommandType.Text
                myCmd.Connection = myConnectionsAP
                myReader = myCmd.ExecuteReader
                While myReader.Read
                    myScuola = myReader("CodMeccanografico")
                    If myReader("Cognome") IsNot DBNull.Value Then
                        lblAgente.Text = myReader("Cognome") & " "
                    End If
                    If myReader("Nome") IsNot DBNull.Value Then
                        lblAgente.Text = Trim(lblAgente.Text) & " " & myReader("Nome")
                    End If
                    lblScuola.Text = "Import scuola: " & myScuola & " " & myReader("NomeScuola")
                    ' The loop runs on the UI thread, so the labels are repainted explicitly to
                    ' show progress.
                    lblAgente.Refresh()
                    lblScuola.Refresh()
                    If TrovaScuola(myScuola) Then
                        If gestAgente = 2 Then
                            'Recupero editori da abbinare.
                            Sql = "SELECT DISTINCT CAST(Editori.CODED AS int) AS CodEd"
                            Sql += " FROM Editori INNER JOIN AgenzieProvince ON Editori.CODED = AgenzieProvince.CodEd"
                            Sql += " WHERE (CAST(Editori.CODED AS int) <> 0)"
                            ' Characters 3 and 4 of the school code (Mid is 1-based) choose which
                            ' AgenzieProvince flag must be 1: EE or 1E, MM or 1M, otherwise
                            ' ScuoleSU.
                            If Mid(myReader("CodMeccanografico").ToString, 3, 2) = "EE" Or Mid(myReader("CodMeccanografico").ToString, 3, 2) = "1E" Then
                                Sql += " AND AgenzieProvince.ScuoleEE =1"
                            End If
                            If Mid(myReader("CodMeccanografico").ToString, 3, 2) = "MM" Or Mid(myReader("CodMeccanografico").ToString, 3, 2) = "1M" Then
                                Sql += " AND AgenzieProvince.ScuoleMM =1"
                            End If
                            If Mid(myReader("CodMeccanografico").ToString, 3, 2) <> "EE" And Mid(myReader("CodMeccanografico").ToString, 3, 2) <> "MM" _
                            And Mid(myReader("CodMeccanografico").ToString, 3, 2) <> "1E" And Mid(myReader("CodMeccanografico").ToString, 3, 2) <> "1M" Then
                                Sql += " AND AgenzieProvince.ScuoleSU =1"
                            End If
                            myConnectionEditor.Open()
                            SqlCommand.CommandText = Sql
                            SqlCommand.CommandType = CommandType.Text
                            SqlCommand.Connection = myConnectionEditor
                            myReaderEditor = SqlCommand.ExecuteReader

                            myConnectionInsert.Open()
                            ' One row is written per publisher found, and last year's CodEditore
                            ' is not used here. If no publisher matches, the school gets no row
                            ' and is not logged as an anomaly.
                            While myReaderEditor.Read
                                Sql = "Insert Into ZonaAgenti([CodMeccanografico],[IdSubAgente],[CodEditore]) Values("
                                Sql += "@CodMeccanografico,"
                                Sql += "@IdSubAgente,"
                                Sql += "@CodEditore)"
                                myCmdComp.CommandText = Sql
                                myCmdComp.CommandType = CommandType.Text
                                myCmdComp.Connection = myConnectionInsert
                                myCmdComp.Parameters.Clear()
                                myCmdComp.Parameters.AddWithValue("@CodMeccanografico", myScuola)
                                myCmdComp.Parameters.AddWithValue("@IdSubAgente", myReader("IdSubAgente"))
                                myCmdComp.Parameters.AddWithValue("@CodEditore", myReaderEditor("CodEd"))
                                myCmdComp.ExecuteNonQuery()
                            End While
                            myConnectionEditor.Close()
                            myReaderEditor.Close()
                            myConnectionInsert.Close()
                        Else
                            Sql = "Insert Into ZonaAgenti([CodMeccanografico],[IdSubAgente],[CodEditore]) Values("
                            Sql += "@CodMeccanografico,"
                            Sql += "@IdSubAgente,"
                            Sql += "@CodEditore)"
                            myCmdComp.CommandText = Sql
                            myCmdComp.CommandType = CommandType.Text
                            myCmdComp.Connection = myConnectionInsert
                            myCmdComp.Parameters.Clear()
                            myCmdComp.Parameters.AddWithValue("@CodMeccanografico", myScuola)
                            myCmdComp.Parameters.AddWithValue("@IdSubAgente", myReader("IdSubAgente"))
                            myCmdComp.Parameters.AddWithValue("@CodEditore", myReader("CodEditore"))
                            myConnectionInsert.Open()
                            myCmdComp.ExecuteNonQuery()
                            myConnectionInsert.Close()
                        End If
                    Else
                        ' Schools missing from the current year are not copied. They go to the XML
                        ' log with a running number.
                        Contanomalie = Contanomalie + 1
                        createNode(Contanomalie, myReader("Cognome").ToString, myReader("CodMeccanografico").ToString, myReader("CodSede").ToString, myReader("NomeScuola").ToString, myReader("Comune").ToString, myReader("Provincia").ToString, myXmlWriter)
                    End If
                End While
                myReader.Close()
            End If
        Next
        myXmlWriter.WriteEndElement()
        myXmlWriter.WriteEndDocument()
        myXmlWriter.Close()
        myConnectionsAP.Close()
        lblAgente.Text = ""
        lblScuola.Text = ""
        ' The log is offered for printing only when some school was skipped.
        If Contanomalie > 0 Then
            If MsgBox("Importazione avvenuta con successo." & "Vuoi stampare il log?", vbQuestion + vbYesNo, "Messaggio...") = MsgBoxResult.No Then Exit Sub
            Esegui_Stampa()
        Else
            MsgBox("Importazione avvenuta con successo.", MsgBoxStyle.Information, "Messaggio...")
        End If
    End Sub

    Private Function CTRL_GestioneAgenti() As Integer
        Dim myConnection As New SqlClient.SqlConnection(GetConnectionStringLicenzaSql)
        Dim myCmd As New SqlCommand
        Dim sSql As String = ""
        Dim myLetto As Integer
        Dim myLettoAP As Integer
        Dim myRes As Integer = 0
        Try
            myConnection.Open()
            sSql = "Select GestioneAgenti From AgenziaLicenzataria Where AnnoSociale=@AnnoSociale"
            myCmd.Connection = myConnection
            myCmd.CommandType = CommandType.Text
            myCmd.CommandText = sSql
            myCmd.CommandTimeout = 0
            myCmd.Parameters.AddWithValue("@AnnoSociale", CStr(AnnoSociale))
            ' A year with no row gives Nothing, which reads as 0.
            myLetto = myCmd.ExecuteScalar
            sSql = "Select GestioneAgenti From AgenziaLicenzataria Where AnnoSociale=@AnnoSociale"
            myCmd.CommandText = sSql
            myCmd.CommandTimeout = 0
            ' Same statement and parameter; only the year changes.
            myCmd.Parameters("@AnnoSociale").Value = AnnoPrecedente
            myLettoAP = myCmd.ExecuteScalar
            ' Compares the current year's GestioneAgenti with last year's. If it is lower now, the
            ' user may adopt last year's mode, which writes 1. If it is higher now, the result is
            ' 2, per publisher. If they are equal, the shared value is returned.
            If myLetto < myLettoAP Then
                If MsgBox("Attenzione: Per l'anno corrente non è stata attivata la gestione con dettaglio per editore." & vbNewLine &
                          "Si desidera procedere per l'anno corrente come lo scorso anno?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Attenzione...") = MsgBoxResult.Yes Then
                    EseguiComandoSql(myConnection, "Update AgenziaLicenzataria set GestioneAgenti=1")
                    myRes = 1
                Else
                    myRes = 3
                End If
            ElseIf myLetto = myLettoAP Then
                myRes = myLetto
            ElseIf myLetto > myLettoAP Then
                myRes = 2
            End If

            myCmd.Dispose()
            myConnection.Close()
        Catch ex As Exception
            ' On any error myRes stays 0, so the import goes on and copies each row as it is.
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
        Return myRes
    End Function

    Private Sub createNode(ByVal pID As String, ByVal pCognome As String, ByVal pMeccanografico As String, ByVal pMeccanograficoSede As String, ByVal pScuola As String, ByVal pComune As String, ByVal pProvincia As String, ByVal writer As XmlTextWriter)
        ' Writes one Abbinamento element per skipped school, inside the root Table element.
        writer.WriteStartElement("Abbinamento")
        writer.WriteStartElement("Prog")
        writer.WriteString(pID)
        writer.WriteEndElement()
        writer.WriteStartElement("Agente")
        writer.WriteString(pCognome)
        writer.WriteEndElement()
        writer.WriteStartElement("CodiceSede")
        writer.WriteString(pMeccanograficoSede)
        writer.WriteEndElement()
        writer.WriteStartElement("CodiceMeccanografico")
        writer.WriteString(pMeccanografico)
        writer.WriteEndElement()
        writer.WriteStartElement("Denominazione")
        writer.WriteString(pScuola)
        writer.WriteEndElement()
        writer.WriteStartElement("Comune")
        writer.WriteString(pComune)
        writer.WriteEndElement()
        writer.WriteStartElement("Provincia")
        writer.WriteString(pProvincia)
        writer.WriteEndElement()
        writer.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Returns True when the code matches a current-year school either as CodScuola or as ExCodice.
    ''' </summary>
    Private Function TrovaScuola(ByVal CodMeccanografico As String) As Boolean
        Dim myCmd As New SqlCommand
        Dim myConnection As New SqlClient.SqlConnection(GetConnectionString)
        Dim myOk As Boolean = False
        Dim myReader As SqlClient.SqlDataReader

        myConnection.Open()
        With myCmd
            .CommandType = CommandType.Text
            .Connection = myConnection
            .CommandText = "Select Distinct CodScuola From Scuole Where CodScuola=@CodMeccanografico Or ExCodice=@CodMeccanografico"
            .Parameters.AddWithValue("@CodMeccanografico", If(CodMeccanografico, ""))
            myReader = .ExecuteReader
        End With
        While myReader.Read
            ' CodMeccanografico is ByVal, so the caller still inserts the code read from last
            ' year, even when the match came through ExCodice.
            If myReader("CodScuola") <> CodMeccanografico Then
                CodMeccanografico = myReader("CodScuola")
            End If
            myOk = True
        End While
        If Not myReader.IsClosed Then
            myReader.Close()
        End If
        myConnection.Close()
        Return myOk
    End Function

    Private Sub btnImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImporta.Click
        Importa_Dati_Agenti()
    End Sub

    Private Sub Esegui_Stampa()
        Dim MyReport As ReportDocument = New ReportDocument
        Dim ConInfo As ConnectionInfo
        Dim Tabella As Table
        Dim TableLogOnInfo As TableLogOnInfo
        Dim Tabelle As Tables
        Dim element As Object

        Dim strPercorsoFileLog As String = PercorsoTmp & AnnoSociale.ToString() & "_log_importAgente.xml"
        Dim nomeReport As String
        ' There is nothing to print before the first import.
        If Not File.Exists(strPercorsoFileLog) Then
            Exit Sub
        End If

        nomeReport = PercorsoReport & "\rptLogAgente.rpt"
        Try
            ConInfo = New ConnectionInfo
            With ConInfo
                ' The report's tables are pointed at the XML log file instead of a database.
                .DatabaseName = strPercorsoFileLog
            End With
            MyReport.Load(nomeReport)
            Tabelle = MyReport.Database.Tables
            For Each element In Tabelle
                Tabella = element
                TableLogOnInfo = Tabella.LogOnInfo()
                TableLogOnInfo.ConnectionInfo = ConInfo
                Tabella.ApplyLogOnInfo(TableLogOnInfo)
                Tabella.Location = strPercorsoFileLog
            Next
            frmPreview.rptViewer.ReportSource = MyReport
            frmPreview.rptViewer.Show()
            frmPreview.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            MyReport.Close()
            MyReport.Dispose()
        End Try

    End Sub

    Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click
        Esegui_Stampa()
    End Sub
End Class
