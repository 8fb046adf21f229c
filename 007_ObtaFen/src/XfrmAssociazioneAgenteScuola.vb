' Lets the user assign schools to a sub-agent. grid lists schools still open for assignment, and
' gridScuoleAgente lists those held by the agent chosen in cmbAgenti. Selecting rows in either
' grid stores their row handles as a semicolon list in lblSelezione or lblSelezioneDaEliminare.
' The add and remove buttons read that list back, insert or delete ZonaAgenti rows, then reload
' both grids and the totals. The filter dialog's result is kept as a SQL condition in
' lblFiltroAttivo.Tag, so every later reload of the open-schools grid reuses it. When gesSubAgenti
' is not 0, assignments are made per editor, the per-type editor counts read at load decide when a
' school counts as fully covered, and the detail print first builds a per-user totals table that
' the Crystal report reads.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraSplashScreen
Public Class XfrmAssociazioneAgenteScuola
    Dim ColumnHints() As String = {"Cod.Sede", "Codice Plesso", "Nome Scuola", "Comune", "Pr", "Classi Prime", "Alunni x Classi prime"} 'dichiara le colonne delle quali mi interessa il tooltip
    ''' <summary>
    ''' Last filter built from the filter dialog, as a SQL condition with the trailing And cut off.
    ''' It is kept across dialog runs, so a cancelled dialog reloads the grid with the previous
    ''' condition.
    ''' </summary>
    Dim FiltroScuole As String = ""
    ''' <summary>
    ''' Per school type (EE, MM, and every other type, here called SU), how many editors a school
    ''' must have in ZonaAgenti before it leaves the open grid and shows as complete. Set once on
    ''' load: 1 each without sub-agent management, otherwise counted from AgenzieProvince.
    ''' </summary>
    Dim NumEditoriDistribuitiEE As Integer
    Dim NumEditoriDistribuitiMM As Integer
    Dim NumEditoriDistribuitiSU As Integer
    Private Sub XfrmAssociazioneAgenteScuola_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form returns to maximized each time it regains focus.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub XfrmAssociazioneAgenteScuola_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The counter in m_ChildFormNumber is lowered only when the form closes on its own; closes
        ' caused by the MDI parent closing leave it unchanged.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1
        End If
    End Sub

    Private Sub XfrmAssociazioneAgenteScuola_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The form sees Esc before the focused control because KeyPreview is
        ' set in the designer.
        If CStr(e.KeyChar) = ChrW(Keys.Escape).ToString Then
            Me.Close()
        End If
    End Sub

    Private Sub XfrmAssociazioneAgenteScuola_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0

        Dim strCombo As String
        Dim i As Integer
        ' When TestConnessione reports False, the form closes and the handler returns before
        ' anything else is loaded.
        If Not TestConnessione() Then
            Me.Close()
            Exit Sub
        End If

        If gesSubAgenti = 0 Then 'se la gestione del SubAgente non è attivata allora 
            'imposto 1 editore x ogni tipoScuola
            NumEditoriDistribuitiEE = 1
            ' With management on, a type whose count comes back 0 has its radio option disabled
            ' just below. This includes a failed count, since RilevaNumEditoriDistribuiti returns
            ' 0 on error.
            NumEditoriDistribuitiMM = 1
            NumEditoriDistribuitiSU = 1
        Else
            NumEditoriDistribuitiEE = RilevaNumEditoriDistribuiti(1)
            NumEditoriDistribuitiMM = RilevaNumEditoriDistribuiti(2)
            NumEditoriDistribuitiSU = RilevaNumEditoriDistribuiti(3)
        End If
        'se gestione abilitata ma se NumEditoriDitribuitiXXX=0 => imposto ad enable=false
        'del radiobutton XX della griglia
        If NumEditoriDistribuitiEE = 0 Then rdTipoScuole.Properties.Items.Item(0).Enabled = False
        If NumEditoriDistribuitiMM = 0 Then rdTipoScuole.Properties.Items.Item(1).Enabled = False
        If NumEditoriDistribuitiSU = 0 Then rdTipoScuole.Properties.Items.Item(2).Enabled = False
        ' Selects the first enabled school type in the order EE, MM, other. Setting SelectedIndex
        ' raises rdTipoScuole_SelectedIndexChanged, whose reload only runs when cmbAgenti has
        ' text.
        For i = 0 To 2
            If rdTipoScuole.Properties.Items.Item(i).Enabled Then
                rdTipoScuole.SelectedIndex = i
                Exit For
            End If
        Next


        ' The union adds a placeholder row with id 0 and shows names as surname then first name,
        ' with nulls turned into empty text. The handlers treat SelectedIndex below 1 as no agent
        ' chosen, and CreaTotaliStampaDettaglio checks for id 0.
        strCombo = "Select 0 as id,'+ Selezionare Agente ' as Agente union All " _
            & "SELECT AnagraficaSubAgente.Id,(isnull(AnagraficaSubAgente.Cognome,'') + ' ' + isnull(AnagraficaSubAgente.Nome,'')) as Agente"
        strCombo = strCombo & " FROM AnagraficaSubAgente order by Agente"

        LoadCombo(cmbAgenti, "Agenti", strCombo, "Agente", "Id")

    End Sub

    Private Sub btnFiltraScuole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltraScuole.Click
        'Chiamata modale alla maschera per il settaggio dei filtri
        'in realtà non filtra la griglia ma in base a quanto impostato ricaricherà la griglia

        Dim FrmFiltroScuole As New XfrmFiltraScuole
        Dim Idprovincia As Long
        Dim Result As Boolean
        ' Cancelling the dialog skips the rebuild, yet the grid is still reloaded below with the
        ' previous FiltroScuole.
        If FrmFiltroScuole.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Every clause is appended with a trailing And, and the last 4 characters are cut at
            ' the end. Example: only chkXX checked gives "TipoIstituto<>'XX' And ", trimmed to
            ' "TipoIstituto<>'XX' ".
            FiltroScuole = ""
            lblFiltroAttivo.Text = ""
            'Verifico Filtro sui diversi tipi di scuola [XX,MM,EE]
            If FrmFiltroScuole.chkXX.Checked Then
                FiltroScuole &= "TipoIstituto<>'XX' And "
                lblFiltroAttivo.Text = "Escludi Paritarie Sup.,"
            End If
            If FrmFiltroScuole.chk1M.Checked Then
                FiltroScuole &= "TipoIstituto<>'1M' And "
                lblFiltroAttivo.Text &= "Escludi Paritarie Medie,"
            End If
            If FrmFiltroScuole.chk1E.Checked Then
                FiltroScuole &= "TipoIstituto<>'1E' And "
                lblFiltroAttivo.Text &= "Escludi Paritarie Elem.,"
            End If
            'verifico filtro su Provincia
            If (FrmFiltroScuole.cmbProvince.Properties.Items.GetCheckedValues.Count > 0 And FrmFiltroScuole.cmbProvince.Properties.Items.GetCheckedValues.Count <> FrmFiltroScuole.cmbProvince.Properties.Items.Count) Then
                lblFiltroAttivo.Text &= "per la Provincia di " & FrmFiltroScuole.cmbProvince.Text & ","
                FiltroScuole &= " Scuole.idProvincia in ("
                ' Ids are joined with commas, and the last comma is then replaced by the closing
                ' bracket: ids 5 and 12 give " Scuole.idProvincia in (5,12) And ".
                For Each Idprovincia In FrmFiltroScuole.cmbProvince.Properties.Items.GetCheckedValues
                    FiltroScuole &= Idprovincia.ToString & ","
                Next
                FiltroScuole = Mid(FiltroScuole, 1, Len(FiltroScuole) - 1) & ") And "
            End If
            'Verifico se esiste il filtro sul comune
            If Not CLng(Val(FrmFiltroScuole.txtComune.Tag)) = 0 Then
                FiltroScuole += "Scuole.idComune=" & CLng(Val(FrmFiltroScuole.txtComune.Tag)).ToString & " AND "
                lblFiltroAttivo.Text &= "per il Comune di " & FrmFiltroScuole.txtComune.Text & ","
            End If
            'Verifico tipi scuola impostati
            If Not FrmFiltroScuole.txtTipiScuola.Tag = "" Then
                ' CHARINDEX looks for the school's TipoIstituto inside the tag string, so a tag
                ' such as "EE,MM" keeps schools whose type is EE or MM. Single quotes in the tag
                ' are doubled so they stay inside the SQL literal.
                FiltroScuole &= " CharIndex(TipoIstituto,'" & Replace(Trim(FrmFiltroScuole.txtTipiScuola.Tag), "'", "''") & "')<>0 And "
                lblFiltroAttivo.Text &= "Tipo Istituti " & FrmFiltroScuole.txtTipiScuola.Text & ","
            End If
            ' A length over 4 means at least one clause was added; with none, the filter stays an
            ' empty string.
            If FiltroScuole.Length > 4 Then
                FiltroScuole = Mid(FiltroScuole, 1, Len(FiltroScuole) - 4)
            End If
            ' The Tag keeps the SQL condition while Text shows the readable summary. The add,
            ' remove and school-type handlers reload the open grid from this Tag.
            lblFiltroAttivo.Tag = FiltroScuole

        End If
        FrmFiltroScuole.Dispose()

        'ricarico la griglia con il nuovo Filtro Attivo
        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
        Me.Cursor = Cursors.WaitCursor
        Try
            Result = Carica_Scuole_Non_Associate(FiltroScuole)
        Finally
            Me.Cursor = Cursors.Default
            SplashScreenManager.CloseForm(False)
            If Not Result Then MsgBox("Nessuna scuola trovata per i filtri selezionati", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Messaggio...")
        End Try
    End Sub
    ''' <summary>
    ''' Fills grid with schools still open for assignment; on zero rows it returns False and leaves
    ''' the grid empty. The inner query builds one row per school with its first-class counts and an
    ''' Editori status. The outer query keeps only schools not yet fully covered and of the type
    ''' chosen in rdTipoScuole.
    ''' </summary>
    Private Function Carica_Scuole_Non_Associate(strFiltro As String) As Boolean
        Dim dad As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Dim strSQL As String
        Dim strFiltro2 As String = ""
        Dim strFiltro3 As String = ""

        grid.DataSource = Nothing
        ' CodSede shows the site code and name when the school has a site, otherwise the school's
        ' own code and name, joined by two spaces.
        strSQL = "Select CodSede,CodScuola,NomeScuola,Comune,Provincia,NumPrime,NumAlunni,Editori From ("
        strSQL &= "SELECT DISTINCT (CASE WHEN isnull(Scuole.CodSede, '') = '' THEN Scuole.CodScuola ELSE Scuole.CodSede END)+ '  ' +(CASE WHEN isnull(SediScolastiche.NomeSede, '') = '' THEN Scuole.NomeScuola  ELSE SediScolastiche.NomeSede END) as CodSede "
        strSQL &= " ,Scuole.CodScuola, Scuole.NomeScuola, Comuni.Comune, Province.Provincia "
        ' NumPrime counts MappaScuola rows with Classe '1' for the school. NumAlunni sums their
        ' pupils, giving 0 when there are none.
        strSQL &= " ,(select COUNT(*) from MappaScuola as ClassiPrime where ClassiPrime.Classe='1' and ClassiPrime.CodScuola=Scuole.CodScuola) as NumPrime"
        strSQL &= " ,isnull((select sum(Alunni) from MappaScuola as AlunniClassiPrime where AlunniClassiPrime.Classe='1' and AlunniClassiPrime.CodScuola=Scuole.CodScuola),0) as NumAlunni"
        ' Editori drives the cell tooltip. It is 'C' without sub-agent management; otherwise it is
        ' 'P1' when the school has any ZonaAgenti row for any agent, else 'C'.
        If gesSubAgenti = 0 Then
            strSQL &= " ,('C') as Editori"
        Else
            strSQL &= " ,(CASE WHEN (Select COUNT(*) From ZonaAgenti " _
                & "Where ZonaAgenti.CodMeccanografico=Scuole.CodScuola) <> 0 THEN 'P1'" _
                & " ELSE 'C' END) as Editori"
        End If

        strSQL &= " FROM SediScolastiche RIGHT OUTER JOIN"
        strSQL &= " Scuole ON SediScolastiche.CodSede = Scuole.CodSede LEFT OUTER JOIN"
        strSQL &= " Comuni ON Scuole.IdComune = Comuni.IDComune LEFT OUTER JOIN"
        strSQL &= " Province ON Comuni.IDProvincia = Province.IDProvincia RIGHT OUTER JOIN"
        strSQL &= " AgenzieProvince ON Scuole.IdProvincia = AgenzieProvince.IdProvincia"
        strSQL &= " Where ("
        strSQL &= " (Scuole.TipoIstituto in ('EE','1E') "
        strSQL &= " Or Scuole.TipoIstituto in ('MM','1M') "
        strSQL &= " Or Scuole.TipoIstituto not in ('EE','1E','MM','1M'))"
        strSQL &= " ) "

        ' When both the caller's filter and the fragment from Imposta_Scuole have text, each is
        ' bracketed and they are joined with And. When only Imposta_Scuole returns text, that text
        ' alone is used.
        strFiltro2 = Imposta_Scuole()
        If strFiltro2 <> "" And strFiltro <> "" Then
            strFiltro3 = " (" & strFiltro & ") And (" & strFiltro2 & ")"
        Else
            If strFiltro2 <> "" Then strFiltro3 = strFiltro2
        End If
        If Trim(strFiltro3) <> "" Then
            strSQL &= " And " & strFiltro3
        End If
        ' Wrapping the query as tmp lets the outer conditions refer to the output column
        ' CodScuola.
        strSQL &= ") as tmp Where 1=1 "
        ' Without sub-agent management, one ZonaAgenti row of any agent removes a school from this
        ' grid. Otherwise a school stays while its ZonaAgenti count is below its type's editor
        ' count: with NumEditoriDistribuitiEE 3, an EE school with 2 rows stays and one with 3
        ' drops out.
        If gesSubAgenti = 0 Then
            strSQL &= " And CodScuola Not In (Select Distinct CodMeccanografico From ZonaAgenti)"
        Else
            ' Each count only sees rows when the school's code is of that type, so for schools of
            ' other types it is 0 and the condition holds. A type whose editor count is 0 adds no
            ' condition.
            If NumEditoriDistribuitiEE > 0 Then
                strSQL &= " And (Select COUNT(*) From ZonaAgenti " _
                    & " Where ZonaAgenti.CodMeccanografico=CodScuola and substring(codscuola,3,2) in('EE','1E')) <" & NumEditoriDistribuitiEE
            End If
            If NumEditoriDistribuitiMM > 0 Then
                strSQL &= " And (Select COUNT(*) From ZonaAgenti " _
                    & " Where ZonaAgenti.CodMeccanografico=CodScuola and substring(codscuola,3,2) in('MM','1M')) <" & NumEditoriDistribuitiMM
            End If
            If NumEditoriDistribuitiSU > 0 Then
                strSQL &= " And (Select COUNT(*) From ZonaAgenti " _
                    & " Where ZonaAgenti.CodMeccanografico=CodScuola and substring(codscuola,3,2) not in('EE','1E','MM','1M')) <" & NumEditoriDistribuitiSU
            End If
        End If
        ' Characters 3 and 4 of the school code give its type, so a code like AB1E0001 yields 1E
        ' and is listed under EE. With no option selected, the condition 1=0 returns no rows and
        ' the function returns False.
        strSQL &= " And "
        If rdTipoScuole.SelectedIndex = 0 Then strSQL &= " substring(codscuola,3,2) in ('EE','1E') "
        If rdTipoScuole.SelectedIndex = 1 Then strSQL &= " substring(codscuola,3,2) in ('MM','1M') "
        If rdTipoScuole.SelectedIndex = 2 Then strSQL &= " substring(codscuola,3,2) not in ('EE','1E','MM','1M')"
        If rdTipoScuole.SelectedIndex < 0 Then strSQL &= " 1=0 "
        strSQL &= " Order By CodSede,Comune"

        ' The adapter opens and closes its own connection during Fill.
        dad = New SqlClient.SqlDataAdapter(strSQL, GetConnectionString)
        ds = New DataSet
        dad.Fill(ds, "Scuole")

        ' On an empty result the DataSource stays Nothing as set at the start, so no stale rows
        ' remain visible.
        If ds.Tables("Scuole").Rows.Count <= 0 Then
            Return False
        Else
            grid.DataSource = ds.Tables("Scuole")
            Return True
        End If
    End Function
    ''' <summary>
    ''' Clears the agent, the ten total boxes, both grids and the stored filter. Setting the combo
    ''' to index 0 raises cmbAgenti_SelectedIndexChanged, which returns at once for that index.
    ''' </summary>
    Private Sub AzzeraForm()
        cmbAgenti.SelectedIndex = 0

        txtTotEE.Text = ""
        txtTotEEAlunni.Text = ""
        txtTotK1.Text = ""
        txtTotK1Alunni.Text = ""
        txtTotMM.Text = ""
        txtTotMMAlunni.Text = ""
        txtTot3K1.Text = ""
        txtTotK13Alunni.Text = ""
        txtTotEE4.Text = ""
        txtTotEE4Alunni.Text = ""

        grid.DataSource = Nothing
        gridScuoleAgente.DataSource = Nothing

        lblFiltroAttivo.Text = ""
        lblFiltroAttivo.Tag = ""

    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        AzzeraForm()
    End Sub

    ''' <summary>
    ''' Adds every school selected in grd to the chosen agent, then reloads both grids and the
    ''' totals. Without sub-agent management each school gets one ZonaAgenti row with CodEditore 0.
    ''' With it, each school gets one row per editor checked in XfrmSelEditori, skipping school and
    ''' editor pairs already present.
    ''' </summary>
    Private Sub btnAddScuoleNonAssociate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddScuoleNonAssociate.Click

        Dim ArrayEditoriSelezionati As New ArrayList
        Dim FrmSelEditori As XfrmSelEditori
        Dim Comando As SqlClient.SqlCommand
        Dim idx As Integer
        Dim RecordSet As String
        Dim ArrayRecordSetSelezionati As Array

        Dim CodRigaSelezionataN As Integer
        Dim codRigaSelezionataS As String
        Dim cnn As SqlClient.SqlConnection
        Dim j As Integer
        Dim ScuoleA As Boolean
        Dim ScuoleNA As Boolean

        ' lblSelezione holds the selected row handles written by ShowSelection; an empty text
        ' means nothing is selected.
        If lblSelezione.Text.Trim = "" Then Exit Sub
        If MsgBox("Attenzione! Sei sicuro di voler aggiungere le scuole selezionate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Messaggio...") = MsgBoxResult.No Then
            Exit Sub
        End If

        If cmbAgenti.SelectedIndex < 1 Then
            MsgBox("Attenzione! Manca il subAgente.", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If

        FrmSelEditori = New XfrmSelEditori
        ' Cancelling the editor dialog leaves ArrayEditoriSelezionati empty, so the per-editor
        ' loop inserts nothing, but the grids are still reloaded afterwards.
        If gesSubAgenti = 1 Then
            If FrmSelEditori.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                For idx = 0 To FrmSelEditori.lstEditori.ItemCount - 1
                    If FrmSelEditori.lstEditori.GetItemChecked(idx) Then
                        ArrayEditoriSelezionati.Add(FrmSelEditori.lstEditori.GetItemValue(idx).ToString)
                    End If
                Next
            End If
        End If
        cnn = New SqlClient.SqlConnection(GetConnectionString)
        Comando = New SqlClient.SqlCommand
        RecordSet = ""



        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
        Try

            cnn.Open()
            'Ciclo sulla selezione
            ArrayRecordSetSelezionati = lblSelezione.Text.Split(";")
            For CodRigaSelezionataN = 0 To ArrayRecordSetSelezionati.Length - 1
                codRigaSelezionataS = ArrayRecordSetSelezionati.GetValue(CodRigaSelezionataN)
                ShowDataRow(grd.GetDataRow(codRigaSelezionataS), "", Color.White)
                If gesSubAgenti = 0 Then
                    SplashScreenManager.Default.SetWaitFormDescription("Sto associando il codice meccanografico: " & RigaGriglia(1).ToString)
                    System.Threading.Thread.Sleep(25)
                    ' The agent id goes into the SQL text as a number from CLng, while the school
                    ' code goes through a parameter. Parameters.Clear is needed because the same
                    ' command object is reused for every row.
                    RecordSet = "Insert Into ZonaAgenti (IdSubAgente,codMeccanografico,CodEditore) Values(" _
                        & CLng(cmbAgenti.SelectedValue) & ",@CodMeccanografico,0)"
                    Comando.CommandType = CommandType.Text
                    Comando.CommandText = RecordSet
                    Comando.Parameters.Clear()
                    Comando.Parameters.AddWithValue("@CodMeccanografico", RigaGriglia(1).ToString)
                    Comando.Connection = cnn
                    Comando.ExecuteNonQuery()
                Else
                    For j = 0 To ArrayEditoriSelezionati.Count - 1
                        SplashScreenManager.Default.SetWaitFormDescription("Codice " & RigaGriglia(1).ToString & " in associazione per l'editore: " & ArrayEditoriSelezionati(j).ToString)
                        System.Threading.Thread.Sleep(25)
                        'Verifico che l'associazione Agente/Editore non sia già presente in ZonaAgenti
                        If CTRL_Assegnazione_Editore(RigaGriglia(1).ToString, ArrayEditoriSelezionati(j).ToString) = False Then
                            RecordSet = "Insert Into ZonaAgenti (IdSubAgente,codMeccanografico,CodEditore) Values(" _
                            & CLng(cmbAgenti.SelectedValue) & ",@CodMeccanografico,@CodEditore)"
                            Comando.CommandType = CommandType.Text
                            Comando.CommandText = RecordSet
                            Comando.Parameters.Clear()
                            Comando.Parameters.AddWithValue("@CodMeccanografico", RigaGriglia(1).ToString)
                            Comando.Parameters.AddWithValue("@CodEditore", CLng(ArrayEditoriSelezionati(j).ToString))
                            Comando.Connection = cnn
                            Comando.ExecuteNonQuery()
                        End If
                    Next
                End If
            Next
            cnn.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Messaggio...")
        Finally
            SplashScreenManager.CloseForm(False)
            cnn.Close()
        End Try

        'Ricarico le griglie
        Me.Cursor = Cursors.WaitCursor
        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
        Try
            ScuoleA = CaricaScuoleAssociate()
            ScuoleNA = Carica_Scuole_Non_Associate(lblFiltroAttivo.Tag)
            CaricaTotaliAgente()
        Finally
            SplashScreenManager.CloseForm(False)
            Me.Cursor = Cursors.Default
            If ScuoleA = False Then MsgBox("Nessuna scuola associata all'agente selezionato", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Messaggio...")
            If ScuoleNA = False Then MsgBox("Nessuna scuola trovata per i filtri selezionati", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Messaggio...")
        End Try

    End Sub
    ''' <summary>
    ''' Returns True when ZonaAgenti already has at least one row for this school and editor,
    ''' whoever the agent. The editor code is written into the SQL as a number and the school code
    ''' is a parameter. CommandTimeout 0 lets the count run with no time limit.
    ''' </summary>
    Private Function CTRL_Assegnazione_Editore(ByVal codMeccanografico As String, ByVal CodEditore As Long) As Boolean
        'Controllo se l'editore è già stato associato per il codice meccanografico
        Dim cnn As SqlClient.SqlConnection
        Dim Comando As SqlClient.SqlCommand
        Dim Sql As String
        Dim Num As Long
        Dim Res As Boolean = False
        cnn = New SqlClient.SqlConnection(GetConnectionString)
        Comando = New SqlClient.SqlCommand
        Num = 0
        Sql = "Select count(*) from ZonaAgenti Where codMeccanografico=@CodMeccanografico And codEditore=" & CodEditore
        Try
            cnn.Open()
            Comando.CommandText = Sql
            Comando.Parameters.AddWithValue("@CodMeccanografico", codMeccanografico)
            Comando.CommandType = CommandType.Text
            Comando.Connection = cnn
            Comando.CommandTimeout = 0
            Num = Comando.ExecuteScalar
            ' If the query throws, the exception is caught and the result stays False.
            If Num > 0 Then Res = True
        Catch ex As Exception
        Finally
            cnn.Close()
            Comando = Nothing
            cnn = Nothing
        End Try
        Return Res
    End Function
    ''' <summary>
    ''' Fills gridScuoleAgente with the schools the chosen agent holds; when there are none it
    ''' returns False and leaves the grid empty. Rows come only from school types that
    ''' AgenzieProvince enables for the school's province.
    ''' </summary>
    Private Function CaricaScuoleAssociate() As Boolean
        Dim dad As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Dim strSQL As String
        gridScuoleAgente.DataSource = Nothing
        strSQL = "SELECT Distinct (CASE WHEN isnull(Scuole.CodSede, '') = '' THEN Scuole.CodScuola ELSE Scuole.CodSede END)+ '  ' +(CASE WHEN isnull(SediScolastiche.NomeSede, '') = '' THEN Scuole.NomeScuola  ELSE SediScolastiche.NomeSede END) as CodSede "
        strSQL &= " ,Scuole.CodScuola, Scuole.NomeScuola, Comuni.Comune, Province.Provincia "
        strSQL &= " ,(select COUNT(*) from MappaScuola as ClassiPrime where ClassiPrime.Classe='1' and ClassiPrime.CodScuola=Scuole.CodScuola) as NumPrime"
        strSQL &= " ,isnull((select sum(Alunni) from MappaScuola as AlunniClassiPrime where AlunniClassiPrime.Classe='1' and AlunniClassiPrime.CodScuola=Scuole.CodScuola),0) as NumAlunni"
        ' With management on, Editori is 'P' when the school's ZonaAgenti count over all agents
        ' differs from its type's editor count, else 'C'. Example: with NumEditoriDistribuitiMM 2,
        ' an MM school with 1 row is 'P' and one with 2 rows is 'C'. 'P' makes the CodScuola
        ' tooltip list the editors this agent holds.
        If gesSubAgenti = 0 Then
            strSQL &= " ,('C') as Editori"
        Else
            strSQL &= " ,(CASE WHEN substring(Scuole.CodScuola,3,2) in ('EE','1E') And (Select COUNT(*) From ZonaAgenti Where ZonaAgenti.CodMeccanografico=Scuole.CodScuola and substring(ZonaAgenti.CodMeccanografico,3,2) in ('EE','1E')) <> " & NumEditoriDistribuitiEE & " THEN 'P' "
            strSQL &= " ELSE "
            strSQL &= "  CASE WHEN substring(Scuole.CodScuola,3,2) in ('MM','1M') And (Select COUNT(*) From ZonaAgenti Where ZonaAgenti.CodMeccanografico=Scuole.CodScuola and substring(ZonaAgenti.CodMeccanografico,3,2) in ('MM','1M')) <> " & NumEditoriDistribuitiMM & " THEN 'P' "
            strSQL &= " ELSE "
            strSQL &= "  CASE WHEN substring(Scuole.CodScuola,3,2) not in ('EE','1E','MM','1M') And (Select COUNT(*) From ZonaAgenti Where ZonaAgenti.CodMeccanografico=Scuole.CodScuola and substring(ZonaAgenti.CodMeccanografico,3,2) not in ('EE','1E','MM','1M')) <> " & NumEditoriDistribuitiSU & " THEN 'P' "
            strSQL &= " ELSE 'C' END END END ) as Editori"
        End If
        strSQL &= " FROM SediScolastiche right JOIN"
        strSQL &= " Scuole ON SediScolastiche.CodSede = Scuole.CodSede RIGHT OUTER JOIN"
        strSQL &= " AgenzieProvince ON Scuole.IdProvincia = AgenzieProvince.IdProvincia LEFT OUTER JOIN"
        strSQL &= " Comuni ON Scuole.IdComune = Comuni.IDComune LEFT OUTER JOIN"
        strSQL &= " Province ON Comuni.IDProvincia = Province.IDProvincia"
        strSQL &= " Where ((Scuole.TipoIstituto in ('MM','1M') and AgenzieProvince.ScuoleMM=1) Or (Scuole.TipoIstituto in ('EE','1E') and AgenzieProvince.ScuoleEE=1) or (Scuole.TipoIstituto not in ('EE','1E','MM','1M') and AgenzieProvince.ScuoleSU=1))"
        ' The agent is matched through the school code. A school with several rows for this agent
        ' still appears once because of Distinct.
        strSQL &= " And Scuole.CodScuola In (Select CodMeccanografico From ZonaAgenti Where IdSubAgente=" & CLng(cmbAgenti.SelectedValue) & ")"
        dad = New SqlClient.SqlDataAdapter(strSQL, GetConnectionString)
        ds = New DataSet
        dad.Fill(ds, "Scuole")
        If ds.Tables("Scuole").Rows.Count <= 0 Then
            Return False
        Else
            gridScuoleAgente.DataSource = ds.Tables("Scuole")
            Return True
        End If
    End Function

    ''' <summary>
    ''' After confirmation, deletes every ZonaAgenti row of the chosen agent. The form is then
    ''' cleared whether or not the delete succeeded.
    ''' </summary>
    Private Sub btnEliminaAgente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminaAgente.Click
        Dim Comando As SqlClient.SqlCommand
        Dim cnn As SqlClient.SqlConnection
        Dim Sql As String
        Dim ex As Exception

        If cmbAgenti.SelectedIndex < 1 Then Exit Sub
        If MsgBox("Attenzione! Sei sicuro di voler rimuovere completamente gli abbinamenti per l'agente selezionato?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Messaggio...") = MsgBoxResult.No Then
            Exit Sub
        End If
        cnn = New SqlClient.SqlConnection(GetConnectionString)
        Comando = New SqlClient.SqlCommand
        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
        Try
            cnn.Open()
            Sql = "Delete From ZonaAgenti where IdSubAgente=" & CLng(cmbAgenti.SelectedValue)
            Comando.CommandType = CommandType.Text
            Comando.CommandText = Sql
            Comando.Connection = cnn
            Comando.ExecuteNonQuery()
            cnn.Close()
            SplashScreenManager.CloseForm(False)
            MsgBox("Rimozione degli abbinamenti per l'agente riuscita con successo", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Messaggio...")
        Catch ex
            SplashScreenManager.CloseForm(False)
            cnn.Close()
            MsgBox("Errore in fase di rimozione degli abbinamenti agente." & ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Messaggio...")
        End Try

        AzzeraForm()
    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Esegui_Stampa(0, 0)
        '0 apri pre-view
    End Sub
    ''' <summary>
    ''' Loads a Crystal report, then previews or prints it. FlagStampa 0 opens the preview; any
    ''' other value asks for a printer and prints A4 portrait. TipoStampa 0 picks the agent's school
    ''' list, filtered by agent: the totals layout without sub-agent management, the detail layout
    ''' with it. Any other value picks the per-editor totals report built by
    ''' CreaTotaliStampaDettaglio.
    ''' </summary>
    Private Sub Esegui_Stampa(FlagStampa As Integer, TipoStampa As Integer)
        Dim objR As New ReportDocument
        Dim objC As ConnectionInfo
        Dim tbs As Table
        Dim lInfo As TableLogOnInfo
        Dim tbss As Tables
        Dim Srpt As String
        Dim f As New PrintDialog
        Dim ex As Exception

        'controlli
        If cmbAgenti.SelectedIndex < 1 Then Exit Sub

        'procedo

        If TipoStampa = 0 Then
            If gesSubAgenti = 0 Then
                Srpt = PercorsoReport & "\rptListaZonaAgentiTot.rpt"
            Else
                Srpt = PercorsoReport & "\rptListaZonaAgentiDet.rpt"
            End If
        Else
            Srpt = PercorsoReport & "\rptTotaliEditori.rpt"
        End If

        Try
            ' The database name is Nomedb, an underscore and AnnoSociale. Every report table is
            ' pointed at it with these credentials in the loop below.
            objC = New ConnectionInfo
            With objC
                .ServerName = Serverdb
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With

            objR.Load(Srpt)
            ' Formula values are set as quoted string literals. The class and pupil figures come
            ' from the text boxes that CaricaTotaliAgente fills, so they reflect the last load for
            ' the agent.
            objR.DataDefinition.FormulaFields.Item("Versione").Text = "'Rel. " & Application.ProductVersion & "'"
            objR.DataDefinition.FormulaFields.Item("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"
            If TipoStampa = 0 Then
                objR.DataDefinition.FormulaFields.Item("AnnoGestione").Text = "'Anno " & AnnoSociale & "'"
                objR.DataDefinition.FormulaFields.Item("ClassiE").Text = "'" & txtTotEE.Text & "'"
                objR.DataDefinition.FormulaFields.Item("ClassiM").Text = "'" & txtTotMM.Text & "'"
                objR.DataDefinition.FormulaFields.Item("ClassiS").Text = "'" & txtTotK1.Text & "'"
                objR.DataDefinition.FormulaFields.Item("AlunniE").Text = "'" & txtTotEEAlunni.Text & "'"
                objR.DataDefinition.FormulaFields.Item("AlunniM").Text = "'" & txtTotMMAlunni.Text & "'"
                objR.DataDefinition.FormulaFields.Item("AlunniS").Text = "'" & txtTotK1Alunni.Text & "'"

            Else
                objR.DataDefinition.FormulaFields.Item("NomeAgente").Text = "'" & Apici(cmbAgenti.Text) & "'"
            End If

            tbss = objR.Database.Tables
            For Each tbs In tbss
                lInfo = tbs.LogOnInfo
                lInfo.ConnectionInfo = objC
                tbs.ApplyLogOnInfo(lInfo)
                ' Keeps only the table name after the last dot, replaces "_0" with "_" plus the
                ' user id, and prefixes the database and dbo. Example: tmpTotaliEditore_0 becomes
                ' <database>.dbo.tmpTotaliEditore_7 for user 7, the table
                ' CreaTotaliStampaDettaglio created. Every "_0" in the name is replaced.
                tbs.Location = objC.DatabaseName & ".dbo." & Replace(tbs.Location.Substring(tbs.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next

            ' The selection formula limits the list report to the chosen agent. The totals report
            ' reads a table already built for that agent.
            If TipoStampa = 0 Then objR.RecordSelectionFormula = "{ZonaAgenti.IdSubAgente}=" & Val(cmbAgenti.SelectedValue)
            If FlagStampa = 0 Then
                ' ShowDialog blocks until the preview closes, so the report is only closed and
                ' disposed in Finally after the user has finished with it.
                frmPreview.rptViewer.ReportSource = objR
                frmPreview.rptViewer.Show()
                frmPreview.ShowDialog()
            Else
                If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    objR.PrintOptions.PrinterName = f.PrinterSettings.PrinterName
                    objR.PrintOptions.PaperSize = PaperSize.PaperA4
                    objR.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                    ' Prints the number of copies chosen in the dialog, uncollated. Start and end
                    ' page 0 print the whole report.
                    objR.PrintToPrinter(f.PrinterSettings.Copies, False, 0, 0)
                End If

            End If

        Catch ex
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            objR.Close()
            objR.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Removes from the chosen agent every school selected in gridScuoleAgente, deleting all of
    ''' that agent's editor rows for the school and leaving other agents' rows untouched. It then
    ''' reloads both grids and the totals. An error closes the wait form and the connection without
    ''' a message, and the reload still runs.
    ''' </summary>
    Private Sub btnRimuoviAssociate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRimuoviAssociate.Click
        Dim Cmdo As SqlClient.SqlCommand
        Dim Cnn As SqlClient.SqlConnection
        Dim strSQL As String
        Dim ar As Array
        Dim elemento As String
        Dim k As Integer
        Dim ex As Exception
        Dim ScuoleA As Boolean
        Dim ScuoleNA As Boolean
        If lblSelezioneDaEliminare.Text.Trim = "" Then Exit Sub

        If MsgBox("Attenzione! Sei sicuro di voler rimuovere le scuole selezionate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Messaggio...") = MsgBoxResult.No Then
            Exit Sub
        End If
        Cnn = New SqlClient.SqlConnection(GetConnectionString)
        Cmdo = New SqlClient.SqlCommand
        strSQL = ""
        Try

            SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
            Cnn.Open()
            ar = lblSelezioneDaEliminare.Text.Split(";")
            For k = 0 To ar.Length - 1
                elemento = ar.GetValue(k)
                ' Row handles of grdScuoleAgente become DataRows, and ShowDataRow fills
                ' RigaGriglia. Index 1 is CodScuola, matching the column order of
                ' CaricaScuoleAssociate.
                ShowDataRow(grdScuoleAgente.GetDataRow(elemento), "", Color.White)
                strSQL = "Delete from ZonaAgenti Where IdSubAgente=" & CLng(cmbAgenti.SelectedValue) & " And codMeccanografico=@CodMeccanografico"
                SplashScreenManager.Default.SetWaitFormDescription("Sto eliminando il codice meccanografico: " & RigaGriglia(1).ToString)
                System.Threading.Thread.Sleep(25)

                Cmdo.CommandType = CommandType.Text
                Cmdo.CommandText = strSQL
                Cmdo.Parameters.Clear()
                Cmdo.Parameters.AddWithValue("@CodMeccanografico", RigaGriglia(1).ToString)
                Cmdo.Connection = Cnn
                Cmdo.ExecuteNonQuery()
            Next

            SplashScreenManager.CloseForm(False)
            Cnn.Close()
        Catch ex
            SplashScreenManager.CloseForm(False)
            Cnn.Close()
        End Try

        Me.Cursor = Cursors.WaitCursor
        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
        Try
            ScuoleA = CaricaScuoleAssociate()
            ScuoleNA = Carica_Scuole_Non_Associate(lblFiltroAttivo.Tag)

            CaricaTotaliAgente()
        Finally
            SplashScreenManager.CloseForm(False)
            Me.Cursor = Cursors.Default
            If ScuoleA = False Then MsgBox("Nessuna scuola associata all'agente selezionato", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Messaggio...")
            If ScuoleNA = False Then MsgBox("Nessuna scuola trovata per i filtri selezionati", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Messaggio...")
        End Try
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Fills the five class and pupil totals for the agent. Errors are swallowed and clear the
    ''' boxes.
    ''' </summary>
    Private Sub CaricaTotaliAgente()
        ' All five queries share one connection and one command. Each reader is closed before the
        ' next ExecuteReader, since the connection cannot run another command while a reader is
        ' open.
        Dim Cnn As New SqlClient.SqlConnection(GetConnectionString)
        Dim Cmdo As New SqlClient.SqlCommand
        Dim DtR As SqlClient.SqlDataReader
        Dim Sql As String
        Dim Classi As Integer = 0
        Dim Alunni As Integer = 0
        Dim ex As Exception
        Try
            Cnn.Open()
            'Carica totali in classi prime EE
            Sql = "Select count(*) as TotClassi,isnull(sum(Alunni),0) as NumAlunni From "
            Sql &= "(SELECT Distinct Mappascuola.CodScuola ,MappaScuola.Alunni ,Mappascuola.Sezione"
            Sql &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
            Sql &= " WHERE  MappaScuola.Classe = '1' and MappaScuola.TipoScuola in ('EE','1E') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue) & ") as tmp"
            Cmdo.CommandType = CommandType.Text
            Cmdo.CommandText = Sql
            Cmdo.Connection = Cnn
            DtR = Cmdo.ExecuteReader
            ' An aggregate with no GROUP BY returns exactly one row, so the loop body runs once.
            If DtR.HasRows Then
                Do While DtR.Read
                    txtTotEE.Text = DtR.Item("TotClassi")
                    txtTotEEAlunni.Text = DtR.Item("NumAlunni")
                Loop
            End If
            DtR.Close()

            ' Same count for fourth classes of EE and 1E schools, written to the EE4 boxes.
            Sql = "Select count(*) as TotClassi,isnull(sum(Alunni),0) as NumAlunni From "
            Sql &= "(SELECT Distinct Mappascuola.CodScuola ,MappaScuola.Alunni ,Mappascuola.Sezione"
            Sql &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
            Sql &= " WHERE  MappaScuola.Classe = '4' and MappaScuola.TipoScuola in ('EE','1E') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue) & ") as tmp"
            Cmdo.CommandType = CommandType.Text
            Cmdo.CommandText = Sql
            Cmdo.Connection = Cnn
            DtR = Cmdo.ExecuteReader
            If DtR.HasRows Then
                Do While DtR.Read
                    txtTotEE4.Text = DtR.Item("TotClassi")
                    txtTotEE4Alunni.Text = DtR.Item("NumAlunni")
                Loop
            End If
            DtR.Close()


            'Carica totale in classi prime MM
            Sql = "Select count(*) as TotClassi,isnull(sum(Alunni),0) as NumAlunni From "
            Sql &= "(SELECT Distinct Mappascuola.CodScuola ,MappaScuola.Alunni ,Mappascuola.Sezione"
            Sql &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
            Sql &= " WHERE  MappaScuola.Classe = '1' and MappaScuola.TipoScuola in ('MM','1M') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue) & ") as tmp"
            ' Connection and command type were set on the shared command above, so only the text
            ' changes here.
            Cmdo.CommandText = Sql
            DtR = Cmdo.ExecuteReader
            If DtR.HasRows Then
                Do While DtR.Read
                    txtTotMM.Text = DtR.Item("TotClassi")
                    txtTotMMAlunni.Text = DtR.Item("NumAlunni")
                Loop
            End If
            DtR.Close()

            'Carico totale K1 (prime, terze)
            Sql = "Select count(*) as TotClassi,isnull(sum(Alunni),0) as NumAlunni From "
            ' For the other school types the distinct key also includes TipoScuola, CodSpr and
            ' CodSpe, so rows that differ in any of these count as separate classes.
            Sql &= "(SELECT Distinct Mappascuola.CodScuola ,MappaScuola.Alunni ,Mappascuola.Sezione,MappaScuola.TipoScuola, MappaScuola.CodSpr, MappaScuola.CodSpe"
            Sql &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
            Sql &= " WHERE  MappaScuola.Classe = '1' and MappaScuola.TipoScuola not in ('EE', '1E','MM','1M') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue) & ") as tmp"
            Cmdo.CommandText = Sql
            DtR = Cmdo.ExecuteReader
            If DtR.HasRows Then
                Do While DtR.Read
                    Classi += DtR.Item("TotClassi")
                    Alunni += DtR.Item("NumAlunni")
                Loop
            End If
            DtR.Close()
            ' Classi and Alunni hold the single result row and are reset to 0 before the
            ' third-class query reuses them.
            txtTotK1.Text = Classi
            txtTotK1Alunni.Text = Alunni
            Alunni = 0
            Classi = 0

            Sql = "Select count(*) as TotClassi,isnull(sum(Alunni),0) as NumAlunni From "
            Sql &= "(SELECT Distinct Mappascuola.CodScuola ,MappaScuola.Alunni ,Mappascuola.Sezione,MappaScuola.TipoScuola, MappaScuola.CodSpr, MappaScuola.CodSpe"
            Sql &= " FROM   ZonaAgenti INNER JOIN MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola"
            Sql &= " WHERE  MappaScuola.Classe = '3' and MappaScuola.TipoScuola not in ('EE', '1E','MM','1M') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue) & ") as tmp"
            Cmdo.CommandText = Sql
            DtR = Cmdo.ExecuteReader
            If DtR.HasRows Then
                Do While DtR.Read
                    Classi += DtR.Item("TotClassi")
                    Alunni += DtR.Item("NumAlunni")
                Loop
            End If
            DtR.Close()
            txtTot3K1.Text = Classi
            txtTotK13Alunni.Text = Alunni
            Cnn.Close()
        Catch ex
            ' On any error all ten boxes are emptied, including those already filled by earlier
            ' queries.
            txtTotEE.Text = ""
            txtTotEEAlunni.Text = ""
            txtTotK1.Text = ""
            txtTotK1Alunni.Text = ""
            txtTotMM.Text = ""
            txtTotMMAlunni.Text = ""
            txtTot3K1.Text = ""
            txtTotK13Alunni.Text = ""
            txtTotEE4.Text = ""
            txtTotEE4Alunni.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the per-user table tmpTotaliEditore_&lt;user id&gt; with class and pupil totals per
    ''' editor for the chosen agent, then opens the totals report on it. Returns at once for the
    ''' placeholder agent id 0.
    ''' </summary>
    Private Sub CreaTotaliStampaDettaglio()
        Dim Sql As String
        Dim Cnn As New SqlClient.SqlConnection(GetConnectionString)
        Dim Comando As New SqlClient.SqlCommand
        Dim tmpTotali As String = "tmpTotaliEditore_" & Utente.idUtente.ToString 'nome della tabella che dovrà essere creata e popolata

        If CLng(cmbAgenti.SelectedValue) = 0 Then Exit Sub

        Try
            Cnn.Open()
            EseguiComandoSql(Cnn, "Drop Table " & tmpTotali)         'elimina tabella se esiste
            ' SELECT INTO creates the table from the result, which is why any earlier copy is
            ' dropped first. The five branches tag descrizione 1 to 5: EE first classes, EE fourth
            ' classes, MM first classes, first classes of other types, and third classes of other
            ' types.
            Sql = " SELECT COUNT(*) AS TotClassi, ISNULL(SUM(tmp.Alunni), 0) AS NumAlunni,descrizione, tmp.CodEditore, Editori.EDITORE"
            Sql &= " Into " & tmpTotali & " FROM ("
            Sql &= " Select DISTINCT '1' as descrizione,MappaScuola.CodScuola, MappaScuola.Alunni, MappaScuola.Sezione, ZonaAgenti.CodEditore"
            ' Joining Adozioni and Libri keeps a class only when its school adopts at least one
            ' book of the editor the row is assigned to. DISTINCT then counts each class once,
            ' however many books match. Example: editor 9 with an adopted book in two EE schools,
            ' each with one first class of 18 pupils, gives a row with descrizione 1, TotClassi 2
            ' and NumAlunni 36.
            Sql &= " FROM ZonaAgenti INNER JOIN  MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
            Sql &= " Adozioni ON MappaScuola.CodScuola = Adozioni.CodScuola INNER JOIN"
            Sql &= " Libri ON Adozioni.CodISBN = Libri.CodISBN AND ZonaAgenti.CodEditore = Libri.CODED"
            Sql &= " WHERE  MappaScuola.Classe = '1' and MappaScuola.TipoScuola in ('EE','1E') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue)
            Sql &= " union all"
            Sql &= " Select DISTINCT '2' as descrizione,MappaScuola.CodScuola, MappaScuola.Alunni, MappaScuola.Sezione, ZonaAgenti.CodEditore"
            Sql &= " FROM ZonaAgenti INNER JOIN  MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
            Sql &= " Adozioni ON MappaScuola.CodScuola = Adozioni.CodScuola INNER JOIN"
            Sql &= " Libri ON Adozioni.CodISBN = Libri.CodISBN AND ZonaAgenti.CodEditore = Libri.CODED"
            Sql &= " WHERE  MappaScuola.Classe = '4' and MappaScuola.TipoScuola in ('EE','1E') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue)
            Sql &= " union all"
            Sql &= " Select DISTINCT '3' as descrizione,MappaScuola.CodScuola, MappaScuola.Alunni, MappaScuola.Sezione, ZonaAgenti.CodEditore"
            Sql &= " FROM ZonaAgenti INNER JOIN  MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
            Sql &= " Adozioni ON MappaScuola.CodScuola = Adozioni.CodScuola INNER JOIN"
            Sql &= " Libri ON Adozioni.CodISBN = Libri.CodISBN AND ZonaAgenti.CodEditore = Libri.CODED"
            Sql &= " WHERE  MappaScuola.Classe = '1' and MappaScuola.TipoScuola in ('MM','1M') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue)
            Sql &= " union all"
            Sql &= " Select DISTINCT '4' as descrizione,MappaScuola.CodScuola, MappaScuola.Alunni, MappaScuola.Sezione, ZonaAgenti.CodEditore"
            Sql &= " FROM ZonaAgenti INNER JOIN  MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
            Sql &= " Adozioni ON MappaScuola.CodScuola = Adozioni.CodScuola INNER JOIN"
            Sql &= " Libri ON Adozioni.CodISBN = Libri.CodISBN AND ZonaAgenti.CodEditore = Libri.CODED"
            Sql &= " WHERE  MappaScuola.Classe = '1' and MappaScuola.TipoScuola not in ('EE','1E','MM','1M') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue)
            Sql &= " union all"
            Sql &= " Select DISTINCT '5' as descrizione,MappaScuola.CodScuola, MappaScuola.Alunni, MappaScuola.Sezione, ZonaAgenti.CodEditore"
            Sql &= " FROM ZonaAgenti INNER JOIN  MappaScuola ON ZonaAgenti.CodMeccanografico = MappaScuola.CodScuola INNER JOIN"
            Sql &= " Adozioni ON MappaScuola.CodScuola = Adozioni.CodScuola INNER JOIN"
            Sql &= " Libri ON Adozioni.CodISBN = Libri.CodISBN AND ZonaAgenti.CodEditore = Libri.CODED"
            Sql &= " WHERE  MappaScuola.Classe = '3' and MappaScuola.TipoScuola not in ('EE','1E','MM','1M') And IdSubAgente=" & CLng(cmbAgenti.SelectedValue)
            Sql &= " ) as tmp Inner Join"
            ' The inner join with Editori drops editor codes that have no Editori row and supplies
            ' the EDITORE name the report groups by.
            Sql &= " Editori ON tmp.CodEditore = Editori.CODED"
            Sql &= " GROUP BY descrizione,tmp.CodEditore, Editori.EDITORE"

            Comando.CommandText = Sql
            Comando.Connection = Cnn
            Comando.CommandType = CommandType.Text
            Comando.ExecuteNonQuery()
            Cnn.Close()
            'Chiamo la Stampa passando dei parametri specifici :(0,aa)
            '0 conferma preview
            'AA = Report da Aprire
            '       1=rptTotaliEditori

            Esegui_Stampa(0, 1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        End Try

    End Sub
    ''' <summary>
    ''' Joins the integers with semicolons: {3, 7, 12} gives "3;7;12". An empty array gives an empty
    ''' string, and Nothing gives the text "Vuoto...".
    ''' </summary>
    Public Shared Function ArrayToString(ByVal arr() As Integer) As String
        Dim s As String = ""
        If arr Is Nothing Then
            s = "Vuoto..."
        Else
            For Each i As Integer In arr
                If s = "" Then
                    s += "" & i.ToString()
                Else
                    s &= ";" & i.ToString()
                End If
            Next
        End If
        Return s
    End Function

    Private Sub grd_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles grd.SelectionChanged
        ShowSelection()
    End Sub
    ''' <summary>
    ''' Runs when either grid's selection changes and refreshes both counters and both handle lists.
    ''' The add and remove buttons later read these handle lists.
    ''' </summary>
    Private Sub ShowSelection()
        txtRigheSelezionate.Text = grd.SelectedRowsCount.ToString
        lblSelezione.Text = ArrayToString(grd.GetSelectedRows())
        txtRigheDaEliminare.Text = grdScuoleAgente.SelectedRowsCount.ToString
        lblSelezioneDaEliminare.Text = ArrayToString(grdScuoleAgente.GetSelectedRows())
    End Sub
    ''' <summary>
    ''' Copies the values of dr into the list RigaGriglia, which the add and remove loops read right
    ''' after the call. The loop bound is grd's column count, while values are taken from dr's
    ''' columns by position. A Nothing row returns early and leaves the list as it was.
    ''' </summary>
    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As System.Drawing.Color)
        Dim i As Integer
        If IsNothing(dr) Then Exit Sub
        RigaGriglia.Clear()
        For i = 0 To grd.Columns.Count - 1
            RigaGriglia.Add(dr(i).ToString)
        Next
    End Sub


    Private Sub grdScuoleAgente_SelectionChanged(ByVal sender As Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles grdScuoleAgente.SelectionChanged
        ShowSelection()
    End Sub

    ''' <summary>
    ''' Counts distinct editor codes in AgenzieProvince enabled for the school type given by Flag.
    ''' Example: rows (province A, editor 5), (province B, editor 5) and (province A, editor 9), all
    ''' with ScuoleEE=1, give 2 for Flag 1. Any exception is caught and the result stays 0.
    ''' </summary>
    Private Function RilevaNumEditoriDistribuiti(ByVal Flag As Integer)
        'RilevaNumEditori per gruppo di Scuole [EE,MM,SU]
        'I possibili valori di Flag = [1,2,3] Rispettivamente EE,MM,SU
        'Dichiarazione conenssioni, comandi sql e datareader
        Dim Cnn As New SqlClient.SqlConnection(GetConnectionString)
        Dim Comando As New SqlClient.SqlCommand
        'Altre Variabili locali alla funzione
        Dim Ret As Integer = 0
        'Dichiarazione Oggetto Exception
        Dim Exc As Exception

        Try

            Cnn.Open()
            Select Case Flag
                Case 1
                    Comando.CommandText = "select COUNT(*) as NumEditori from (SELECT distinct ScuoleEE,[CodEd] FROM [AgenzieProvince] Where ScuoleEE=1) as tmp"
                Case 2
                    Comando.CommandText = "select COUNT(*) as NumEditori from (SELECT distinct ScuoleMM,[CodEd] FROM [AgenzieProvince] Where ScuoleMM=1) as tmp"
                Case 3
                    Comando.CommandText = "select COUNT(*) as NumEditori from (SELECT distinct ScuoleSU,[CodEd] FROM [AgenzieProvince] Where ScuoleSU=1) as tmp"
            End Select
            Comando.CommandType = CommandType.Text
            Comando.Connection = Cnn
            Ret = Comando.ExecuteScalar

        Catch Exc
        End Try
        If Cnn.State = ConnectionState.Open Then Cnn.Close()
        Return Ret
    End Function

    Private Sub toolTipController1_GetActiveObjectInfo(ByVal sender As Object, ByVal e As DevExpress.Utils.ToolTipControllerGetActiveObjectInfoEventArgs) Handles ToolTipController1.GetActiveObjectInfo
        ' Tooltips are produced only for grid and gridScuoleAgente; for every other control the
        ' handler leaves e.Info untouched.
        If e.SelectedControl IsNot gridScuoleAgente And e.SelectedControl IsNot grid Then 'solo queste griglie
            Exit Sub
        End If
        Dim gridControl As DevExpress.XtraGrid.GridControl = CType(e.SelectedControl, DevExpress.XtraGrid.GridControl)
        Dim toolTipInfo As DevExpress.Utils.ToolTipControlInfo = Nothing
        Try
            'Usando DevExpress.XtraGrid.GridControl.GetViewAt,determino in quale view si trova il puntatore del mouse. 
            'SelectedControl restituisce la griglia. 
            'È necessario calcolare esplicitamente la view appropriata.
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(gridControl.GetViewAt(e.ControlMousePosition), DevExpress.XtraGrid.Views.Grid.GridView)
            ' Every exit, including these Returns, passes through Finally, which assigns
            ' toolTipInfo. When it is left Nothing, no tooltip is shown.
            If view Is Nothing Then Return
            'View.CalcHitInfo,che calcola le informazioni sul puntamento corrente
            Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(e.ControlMousePosition)
            'il mouse si trova sopra un una cella???
            If info.InRowCell Then
                ' The text for a cell comes from GetCellHintText, keyed by row handle and column.
                toolTipInfo = New DevExpress.Utils.ToolTipControlInfo(New DevExpress.XtraGrid.Views.Base.CellToolTipInfo(info.RowHandle, info.Column, "cell"), GetCellHintText(view, info.RowHandle, info.Column))
                Return
            End If
            'cosa visualizzare sopra le colonne configurate nella griglia
            If info.Column IsNot Nothing Then
                toolTipInfo = New DevExpress.Utils.ToolTipControlInfo(info.Column, GetColumnHintText(info.Column))
                Return
            End If
            If info.HitTest = DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.GroupPanel Then toolTipInfo = New DevExpress.Utils.ToolTipControlInfo(info.HitTest, "Group panel")
            ' The object key for the row indicator includes the row handle, so each row's
            ' indicator is a separate tooltip object.
            If info.HitTest = DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.RowIndicator Then toolTipInfo = New DevExpress.Utils.ToolTipControlInfo(DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitTest.RowIndicator.ToString & info.RowHandle.ToString, "Row Handle: " & info.RowHandle.ToString)
        Finally
            'DevExpress.Utils.ToolTipControllerGetActiveObjectInfoEventArgs.Info per fornire un proprio tooltip. 
            e.Info = toolTipInfo
        End Try
    End Sub

    ''' <summary>
    ''' Builds the cell tooltip. For CodScuola cells, a status of P lists the editors this agent
    ''' holds and P1 lists the editors still open, each under a heading chosen by whether the view
    ''' is grdScuoleAgente. A C cell gives empty text, and cells in other columns show their own
    ''' display text.
    ''' </summary>
    Private Function GetCellHintText(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal rowHandle As Integer, ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As String
        Dim CodScuola As String = view.GetRowCellDisplayText(rowHandle, column)
        Dim Editori As String = view.GetRowCellDisplayText(rowHandle, "Editori") 'es.(P=parziale,P1=Parziale x tipoScuola,C=completo)
        Dim Output As String = "Editori associati" & vbNewLine
        'grdScuoleAgente ritorna Editori Associati
        'grd Ritorna editori NON Associati
        If (Not view.Name = "grdScuoleAgente") Then Output = "Editori non associati" & vbNewLine
        If column.FieldName = "CodScuola" And Editori = "P" Then
            Output &= LeggiDettaglioEditori(CodScuola, 1)
        ElseIf column.FieldName = "CodScuola" And Editori = "P1" Then
            Output &= LeggiDettaglioEditori(CodScuola, 2)
        ElseIf column.FieldName = "CodScuola" Then
            If Editori = "P" Then
                Output = "Tutti gli editori sono associati al codice scuola " & CodScuola
            Else
                Output = ""

            End If

        Else
            Output = view.GetRowCellDisplayText(rowHandle, column)
        End If
        Return Output

    End Function


    Private Function GetColumnHintText(ByVal column As DevExpress.XtraGrid.Columns.GridColumn) As String
    End Function
    ''' <summary>
    ''' Returns one editor name per line, or an empty string when gesSubAgenti is not 1. Azione 1
    ''' lists the editors the chosen agent holds for the school. Any other value lists editors
    ''' enabled for the school's province and type that no agent holds for it, then a section naming
    ''' the editors already held and who holds each. Errors are shown in a message box, and the text
    ''' gathered so far is returned.
    ''' </summary>
    Private Function LeggiDettaglioEditori(ByVal codicescuola As String, ByVal Azione As Integer) As String
        'Restituisce sotto forma di stringa, un elenco degli editori distribuiti per la singola scuola
        Dim cnn As New SqlClient.SqlConnection(GetConnectionString)
        Dim cmd As New SqlClient.SqlCommand
        Dim DtR As SqlClient.SqlDataReader
        Dim Sql As String = ""
        Dim Out As String = ""
        Dim ex As Exception


        If gesSubAgenti = 1 Then
            'Azione=1 => Editori Associati 
            'Azione=2 => Editori Non Associati ancora
            Try
                cnn.Open()
                If Azione = 1 Then 'Azione=1 => Righe della Griglia Associata 
                    Sql = "SELECT Distinct ZonaAgenti.CodEditore, Editori.EDITORE"
                    Sql &= " FROM ZonaAgenti INNER JOIN Editori ON ZonaAgenti.CodEditore = Editori.CODED"
                    Sql &= " Where ZonaAgenti.CodMeccanografico=@CodScuola And ZonaAgenti.IdSubAgente=" & CLng(cmbAgenti.SelectedValue)
                    Sql &= " Order by Editore Asc"
                Else 'Azione=2 => Righe della Griglia Non Associata
                    Sql = "Select Distinct Editori.EDITORE "
                    Sql &= " FROM  Scuole INNER JOIN AgenzieProvince ON Scuole.IdProvincia = AgenzieProvince.IdProvincia INNER JOIN Editori ON AgenzieProvince.CodEd = Editori.CODED"
                    Sql &= " WHERE Scuole.CodScuola= @CodScuola and Editori.CodEd not in (Select ZonaAgenti.CodEditore From ZonaAgenti Where CodMeccanografico=@CodScuola)"

                    ' Characters 3 and 4 of the code pick the AgenzieProvince flag: EE or 1E use
                    ' ScuoleEE, MM or 1M use ScuoleMM, and anything else uses ScuoleSU.
                    If Mid(codicescuola, 3, 2) = "EE" Or Mid(codicescuola, 3, 2) = "1E" Then
                        Sql = Sql & " And AgenzieProvince.ScuoleEE=1"
                    ElseIf Mid(codicescuola, 3, 2) = "MM" Or Mid(codicescuola, 3, 2) = "1M" Then
                        Sql = Sql & " And AgenzieProvince.ScuoleMM=1"
                    Else
                        Sql = Sql & " And AgenzieProvince.ScuoleSU=1"
                    End If
                    Sql = Sql & " ORDER BY Editori.EDITORE"

                End If
                cmd.CommandText = Sql
                cmd.CommandType = CommandType.Text
                cmd.Connection = cnn
                ' @CodScuola appears several times in the query text but is added once. The same
                ' parameter also serves the second query, which reuses this command.
                cmd.Parameters.AddWithValue("@CodScuola", codicescuola)


                DtR = cmd.ExecuteReader
                Do While DtR.Read
                    Out = Out & DtR("Editore") & vbNewLine
                Loop
                DtR.Close()
                If Azione = 2 Then 'Editori NON Associati 
                    'Elenco degli editori già assegnati ad altri agenti
                    Sql = "SELECT DISTINCT Editori.EDITORE, AnagraficaSubAgente.Cognome, AnagraficaSubAgente.Nome FROM Scuole INNER JOIN"
                    Sql &= "  AgenzieProvince ON Scuole.IdProvincia = AgenzieProvince.IdProvincia INNER JOIN Editori ON AgenzieProvince.CodEd = Editori.CODED INNER JOIN"
                    Sql &= "  ZonaAgenti ON AgenzieProvince.CodEd = ZonaAgenti.CodEditore INNER JOIN AnagraficaSubAgente ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id"
                    Sql &= " WHERE ZonaAgenti.CodMeccanografico =@CodScuola And  Scuole.CodScuola= @CodScuola and Editori.CodEd in (Select ZonaAgenti.CodEditore From ZonaAgenti Where CodMeccanografico=@CodScuola)"

                    If Mid(codicescuola, 3, 2) = "EE" Or Mid(codicescuola, 3, 2) = "1E" Then
                        Sql = Sql & " And AgenzieProvince.ScuoleEE=1"
                    ElseIf Mid(codicescuola, 3, 2) = "MM" Or Mid(codicescuola, 3, 2) = "1M" Then
                        Sql = Sql & " And AgenzieProvince.ScuoleMM=1"
                    Else
                        Sql = Sql & " And AgenzieProvince.ScuoleSU=1"
                    End If
                    Sql = Sql & " ORDER BY Cognome"

                    cmd.CommandText = Sql
                    cmd.CommandType = CommandType.Text
                    cmd.Connection = cnn
                    DtR = cmd.ExecuteReader
                    Out &= vbNewLine & "Editori già associati:" & vbNewLine
                    Do While DtR.Read
                        Out = Out & DtR("Editore") & " (" & DtR("Cognome") & " " & DtR("Nome") & ")" & vbNewLine
                    Loop
                    DtR.Close()
                End If

            Catch ex
                MsgBox(ex.Message)
            End Try
            cnn.Close()
        End If
        Return Out
    End Function

    Private Sub cmbAgenti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAgenti.SelectedIndexChanged
        'Al cambio del sub-agente:
        '1 - Devo ricaricare la griglia delle scuole associate
        '2 - Controllare se ci sono scuole associate x aggiornare i quadro dei totali agente, x altro le scuole non associate le carico solo se 
        'Se ci sono dei criteri di filtri attivi
        Dim Ris As Boolean
        ' The placeholder row exits here. Because the filter is reset, the open grid reloads
        ' unfiltered, and only an empty list of held schools triggers a message.
        If cmbAgenti.SelectedIndex < 1 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Ris = False
        SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
        Try
            grid.DataSource = Nothing
            gridScuoleAgente.DataSource = Nothing
            lblFiltroAttivo.Text = ""
            lblFiltroAttivo.Tag = ""
            Ris = CaricaScuoleAssociate()
            CaricaTotaliAgente()
            Carica_Scuole_Non_Associate("")
        Finally
            SplashScreenManager.CloseForm(False)
            Me.Cursor = Cursors.Default
            If Ris = False Then MsgBox("Nessuna scuola associata all'agente selezionato", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Messaggio...")
        End Try
    End Sub


    Private Sub rdTipoScuole_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTipoScuole.SelectedIndexChanged
        'Devo ricaricare la tabella di sotto SOLO le scuole non associate con i nuovi filtri e l'agente corrente
        'ricarico la griglia con il nuovo Filtro Attivo
        If cmbAgenti.Text <> "" Then Carica_Scuole_Non_Associate(lblFiltroAttivo.Tag)
    End Sub

    Private Sub btnStampaDettaglio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampaDettaglio.Click
        ' Builds the per-user totals table and, if that succeeds, opens the totals report in
        ' preview.
        CreaTotaliStampaDettaglio()
    End Sub
End Class
