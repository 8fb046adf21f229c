' Loads and copies the commission settings kept per agent in the Parametri_Provvigioni table and
' shows them on the form. CaricaParametri reads the rows of the agent chosen in cmbAgente and
' fills the shared option controls and the per-position rows of the Disciplina, Editori,
' Provincia, ISBN and TipoScuola panels. A change of agent triggers that load. btnDuplica lets the
' user pick another agent that has settings, replaces the current agent's rows with a copy of that
' agent's rows, and then reloads them. rdTrattenuta decides whether rdTipoAgente can be edited.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors


Partial Public Class XfrmStampaProvvigioni
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Metodi Privati"

    ''' <summary>
    ''' Ripristina_Campi runs first, before any row is read, so the form starts from its reset state
    ''' on every load.
    ''' </summary>
    Private Sub CaricaParametri()
        Dim connection As New SqlConnection(GetConnectionString())
        Dim command As New SqlCommand
        Dim reader As SqlDataReader
        Dim IdAgente As Long

        Dim strTipoFiltro As String
        Dim strScelta As String
        Dim strClasse As String
        Dim bytProg As Integer
        Dim bytAzione As Integer

        Ripristina_Campi()

        Try
            ' If SelectedValue cannot be converted to Long, the query runs for IdAgente 0.
            IdAgente = cmbAgente.SelectedValue
        Catch ex As Exception
            IdAgente = 0
        End Try


        ' Rows come sorted by filter type and then by Prog, so each panel is filled position by
        ' position.
        command.CommandText = "Select * from Parametri_Provvigioni Where IdAgente=" & IdAgente & " order by [TipoFiltro],[Prog] "
        command.CommandType = CommandType.Text
        command.CommandTimeout = 0
        command.Connection = connection

        connection.Open()

        reader = command.ExecuteReader()
        If reader.HasRows Then
            Try
                While reader.Read()
                    ' These per-row values decide which panel control the row is written to.
                    strTipoFiltro = reader("TipoFiltro")
                    bytProg = reader("Prog")
                    strScelta = reader("Scelta")
                    strClasse = reader("Classe")
                    bytAzione = reader("Azione")
                    ' The settings from here down to TipoTrattenuta are written again on every
                    ' row, so the last row read sets what the form shows.
                    If reader("Possesso") = 0 Then
                        chkPossesso.Checked = False
                    Else
                        chkPossesso.Checked = True
                    End If
                    numPercentuale.Value = reader("Abbattimento")
                    numProvvigioneEE.Value = reader("ProvvigioneEE")
                    numProvvigioneMM.Value = reader("ProvvigioneMM")
                    numProvvigioneSU.Value = reader("ProvvigioneSU")

                    ' Each stored integer is used directly as a radio index. Setting rdTrattenuta
                    ' can raise its SelectedIndexChanged handler, which enables or disables
                    ' rdTipoAgente.
                    rdDefiscalizzazione.SelectedIndex = reader("Defiscalizzazione")
                    rdTrattenuta.SelectedIndex = reader("Trattenuta")
                    rdTipoAgente.SelectedIndex = reader("TipoTrattenuta")
                    Select Case strTipoFiltro
                        Case "D"
                            ' Positions above 3 first call the matching CaricaControllo routine.
                            ' The controls are found by name, such as cmbDisciplina4 for Prog 4.
                            ' If no control has that name, CType returns Nothing and setting a
                            ' member on it throws, which the Catch below turns into a message.
                            If bytProg > 3 Then
                                CaricaControlloDisciplina()
                            End If
                            '设置对应的第 bytProg 个专业下拉框（cmbDisciplina{bytProg}）的选中值为 strScelta，并设置对应的单选按钮组（rdTipoDisciplina{bytProg}）的选中索引为 bytAzione
                            CType(pnlDisciplina.Controls("cmbDisciplina" & bytProg), ComboBox).Text = strScelta
                            CType(pnlDisciplina.Controls("rdTipoDisciplina" & bytProg), RadioGroup).SelectedIndex = bytAzione
                        Case "E"
                            If bytProg > 3 Then
                                CaricaControlloEditori()
                            End If
                            ' Editori and Provincia rows select by SelectedValue, while Disciplina
                            ' and TipoScuola rows match by display Text.
                            CType(pnlEditori.Controls("cmbEditore" & bytProg), ComboBox).SelectedValue = strScelta
                            CType(pnlEditori.Controls("rdEditori" & bytProg), RadioGroup).SelectedIndex = bytAzione
                        Case "P"
                            If bytProg > 3 Then
                                CaricaControlloProvincia()
                            End If
                            CType(pnlProvincia.Controls("cmbProvincia" & bytProg), ComboBox).SelectedValue = strScelta
                            CType(pnlProvincia.Controls("rdTipoProvincia" & bytProg), RadioGroup).SelectedIndex = bytAzione
                        Case "I"
                            If bytProg > 3 Then
                                CaricaControlloISBN()
                            End If
                            CType(pnlISBN.Controls("txtISBN" & bytProg), TextBox).Text = strScelta
                            CType(pnlISBN.Controls("rdISBN" & bytProg), RadioGroup).SelectedIndex = bytAzione
                        Case "S"
                            If bytProg > 3 Then
                                CaricaControlloScuole()
                            End If
                            CType(pnlTipoScuola.Controls("cmbTipoScuola" & bytProg), ComboBox).Text = strScelta
                            CType(pnlTipoScuola.Controls("rdTipoScuola" & bytProg), RadioGroup).SelectedIndex = bytAzione
                            ' Only school rows use the Classe column.
                            CType(pnlTipoScuola.Controls("txtClasse" & bytProg), TextBox).Text = strClasse
                    End Select
                End While

                connection.Close()

            Catch ex As Exception
                ' When a row fails, the message is shown, reading stops there, and the rows
                ' already applied stay on the form.
                MsgBox(ex.Message)
                reader.Close()
                connection.Close()
            End Try
        Else
            connection.Close()
        End If

    End Sub

#End Region


#Region "Gestione Eventi Controlli sul Form"


    ''' <summary>
    ''' Each change of agent reloads that agent's settings into the form.
    ''' </summary>
    Private Sub cmbAgente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAgente.SelectedIndexChanged
        CaricaParametri()
    End Sub

    Private Sub rdTrattenuta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rdTrattenuta.SelectedIndexChanged
        ' Index 1 is the only choice that lets the user pick a TipoTrattenuta.
        If rdTrattenuta.SelectedIndex = 1 Then
            rdTipoAgente.Enabled = True
        Else
            rdTipoAgente.Enabled = False
        End If
    End Sub

#End Region

    Private Sub btnDuplica_Click(sender As Object, e As EventArgs) Handles btnDuplica.Click
        Dim strSQL As String = ""
        Dim IdAgenteDest As Long = 0


        ' DISTINCT is needed because the join returns one row per parameter row. It keeps one
        ' entry for each other agent that has any settings.
        strSQL = "SELECT DISTINCT AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome, AnagraficaSubAgente.Id"
        strSQL = strSQL & " FROM AnagraficaSubAgente inner join Parametri_Provvigioni on id=idAgente"
        strSQL = strSQL & " Where idAgente <>" & cmbAgente.SelectedValue
        strSQL = strSQL & " ORDER BY AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome;"

        ' The column order 0, 1, 2 matches the indexes read from RigaGriglia below, where index 2
        ' is Id.
        AddColumnsGridRicerca(0, "Cognome", "Cognome", 300, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Nome", "Nome", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Id", "Id", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = strSQL
        frmGriglia.nomefileVisualizzazione = "lstAgenti"
        frmGriglia.ShowDialog()

        ' A value of "0" in RigaGriglia(0) is treated as no selection, so nothing is copied.
        If RigaGriglia(0) <> "0" Then
            IdAgenteDest = RigaGriglia(2)
        End If

        If IdAgenteDest > 0 Then

            'Elimina l'agente di destinazione
            Dim connection As New SqlConnection(GetConnectionString())
            Dim command As New SqlCommand

            connection.Open()
            command.CommandText = "Delete from [Parametri_Provvigioni] Where IdAgente=@IdAgente"
            ' The rows deleted are those of the agent selected in cmbAgente, not those of the
            ' agent picked in the grid.
            command.Parameters.AddWithValue("@IdAgente", cmbAgente.SelectedValue)
            command.CommandType = CommandType.Text
            command.CommandTimeout = 0
            command.Connection = connection
            command.ExecuteNonQuery()

            strSQL = "INSERT INTO [Parametri_Provvigioni] ([IdAgente],[TipoFiltro],[Prog],[Scelta]"
            strSQL = strSQL & ",[Classe],[Azione],[Abbattimento],[Possesso] ,[Defiscalizzazione],[Trattenuta] ,[TipoTrattenuta]"
            strSQL = strSQL & ",[ProvvigioneEE],[ProvvigioneMM],[ProvvigioneSU])"
            strSQL = strSQL & " Select @IdAgente,[TipoFiltro],[Prog],[Scelta]"
            strSQL = strSQL & ",[Classe],[Azione],[Abbattimento],[Possesso] ,[Defiscalizzazione],[Trattenuta] ,[TipoTrattenuta]"
            strSQL = strSQL & ",[ProvvigioneEE],[ProvvigioneMM],[ProvvigioneSU] from [Parametri_Provvigioni] "
            strSQL = strSQL & " Where IdAgente=" & IdAgenteDest

            ' The same command object still holds the @IdAgente parameter added for the delete.
            ' The copied rows are therefore stored under the current agent, while the SELECT reads
            ' them from IdAgenteDest.
            command.CommandText = strSQL
            command.CommandType = CommandType.Text
            command.CommandTimeout = 0
            command.Connection = connection

            command.ExecuteNonQuery()
            connection.Close()

            'Ricarica i parametri delle provvigioni
            CaricaParametri()

        End If

    End Sub

End Class
