' Drives a maximized child form that searches schools with recorded adoptions, lists each school's
' classes, and previews or prints Crystal Reports of their adopted books. Load fills the province,
' agent and protocol-date filters and reads the agency's district list into form fields.
' btnCerca_Click turns the filters into SQL, hands it to CreateView under a per-user name and
' binds the school grid to a select over that name. Clicking a school fills RigaGriglia and
' ScuolaCorrente and loads its classes, and clicking a class fills RigaClasse. The print buttons
' store the chosen printer in deviceName and NumCopieStampa; Stampa_Adozioni or
' Stampa_Adozioni_Multipla then rebuild tmpspecializzazioni, Legenda and a per-user query,
' Esegui_Stampa binds the report to it, and Protocollo.Stampato is set afterwards.
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Public Class XfrmAdozioni
    ''' <summary>
    ''' Set by Determina_Distretti when the agency has a district list for province 79. While True,
    ''' btnCerca_Click joins Distretti and restricts the search to the codes held in Distretti.
    ''' </summary>
    Dim VerificaDistretti As Boolean
    ''' <summary>
    ''' Slots 1 to 30 hold district codes read from columns Dist001 to Dist030, and slot 0 is never
    ''' used. btnCerca_Click skips empty slots when it builds the IN list.
    ''' </summary>
    Dim Distretti(30) As String
    ''' <summary>
    ''' Cells of the last clicked class row, in the column order of the LoadGridexScuole query: 1
    ''' school type, 2 section, 3 class, 4 combination. ShowDataRow clears it, so after picking
    ''' another school a class print has no class filter until a class is clicked again.
    ''' </summary>
    Dim RigaClasse As New ArrayList
    ''' <summary>
    ''' School code of the row last shown from the school grid; Stampa_Adozioni prints this school.
    ''' It stays empty until a row is shown and is not reset by a new search.
    ''' </summary>
    Dim ScuolaCorrente As String = ""
    ''' <summary>
    ''' Legend of numbered specialization/experimentation pairs, rebuilt before each school print
    ''' and passed to the report only when rdTipoStampa is 1.
    ''' </summary>
    Dim Legenda As String = ""
    ''' <summary>
    ''' Printer name and copy count from the last frmSceltaStampante dialog. Both report methods
    ''' read them only on the printing path, not when previewing.
    ''' </summary>
    Dim deviceName As String
    Dim NumCopieStampa As Integer
    Private Sub XfrmAdozioni_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub XfrmAdozioni_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close caused by the MDI parent shutting down leaves the child-form counter untouched;
        ' every other close decrements it.
        If e.CloseReason = CloseReason.MdiFormClosing Then Exit Sub
        m_ChildFormNumber -= 1
    End Sub

    Private Sub XfrmAdozioni_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form through the normal path, so FormClosing still updates the
        ' counter.
        If e.KeyChar = Chr(Keys.Escape).ToString Then Me.Close()
    End Sub

    Private Sub XfrmAdozioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Top = 0
        Me.Left = 0
        ' Without a working connection the form closes before any query runs, so none of the
        ' combos is filled.
        If TestConnessione() = False Then
            Me.Close()
            Exit Sub
        End If
        Dim connection As New SqlClient.SqlConnection(GetConnectionString())
        Dim dta As SqlDataAdapter
        Dim dts As New DataSet
        ' Must run before any search, because it sets VerificaDistretti and Distretti, which
        ' btnCerca_Click reads.
        Determina_Distretti()
        ' The UNION ALL adds a placeholder row with id 0. Index 0 is treated elsewhere as no
        ' province filter, which holds while that placeholder sorts first under ORDER BY
        ' NomeProvincia.
        Dim StrSql As String = "Select 0 as idProvincia,'+ Selezionare Provincia ' as NomeProvincia union All SELECT DISTINCT Province.IDProvincia, Province.NomeProvincia"
        StrSql = StrSql & " FROM AgenzieProvince INNER JOIN Province ON AgenzieProvince.IdProvincia = Province.IDProvincia"
        StrSql = StrSql & " Where AgenzieProvince.IdAgenzia =" & Agenzia.IdAgenzia
        StrSql = StrSql & " Order By NomeProvincia"
        LoadCombo(cmbProvince, "NomeProvincia", StrSql, "NomeProvincia", "IdProvincia")
        cmbProvince.SelectedIndex = 0

        ' Same placeholder pattern: id 0 stands for all agents, and btnCerca_Click adds the
        ' ZonaAgenti filter only when the selected index is above 0.
        Dim str_Agenti As String = "Select 0 as id,'+ Tutti gli Agenti ' as Agente union All SELECT AnagraficaSubAgente.Id,(isnull(AnagraficaSubAgente.Cognome,'') + ' ' + isnull(AnagraficaSubAgente.Nome,'')) as Agente"
        str_Agenti = str_Agenti & " FROM AnagraficaSubAgente order by Agente"
        LoadCombo(cmbAgenti, "Agenti", str_Agenti, "Agente", "Id")

        ' The replacement-report button is shown only when AdoSostituzione finds rows in
        ' tmpSostituzione.
        btnSostituzione.Visible = AdoSostituzione()
        StrSql = "Select convert(char(10),cast(DataProtocollo as Datetime),103) As DataProtocollo,TotScuole from "
        StrSql = StrSql & " ("
        ' Protocol dates are read as text: characters 7-10, 4-5 and 1-2 are joined into year,
        ' month, day order, so a dd/mm/yyyy value becomes yyyymmdd. The outer query casts that to
        ' datetime and writes it back with style 103 as dd/mm/yyyy, and grouping on it counts the
        ' schools per protocol date.
        StrSql = StrSql & " Select convert(char(10),substring(DataProtocollo,7,4)+substring(DataProtocollo,4,2)+substring(DataProtocollo,1,2) ,103) as DataProtocollo  ,count(CodScuola) as TotScuole "
        StrSql = StrSql & " From Protocollo"
        StrSql = StrSql & " group by convert(char(10),substring(DataProtocollo,7,4)+substring(DataProtocollo,4,2)+substring(DataProtocollo,1,2),103) "
        StrSql = StrSql & " ) as tmp"
        StrSql = StrSql & " order by convert(char(10),DataProtocollo,103) desc"
        connection.Open()
        dta = New SqlDataAdapter(StrSql, connection)
        dta.Fill(dts, "DataProtocollo")

        With cmbDataAdozioni
            ' Display and value are the same dd/mm/yyyy text, and btnCerca_Click compares
            ' EditValue directly with Protocollo.DataProtocollo converted with style 103.
            .Properties.DataSource = dts.Tables("DataProtocollo")
            .Properties.DisplayMember = "DataProtocollo"
            .Properties.ValueMember = "DataProtocollo"
        End With
        connection.Close()

    End Sub
    ''' <summary>
    ''' Walks the agency's rows in AgenzieAlnerel; for a row of province 79 whose FlagDistretti is 0
    ''' it copies the agency's district codes for province 79 into Distretti and sets
    ''' VerificaDistretti. An error is shown in a message box, and the search then runs with
    ''' whatever VerificaDistretti holds at that moment.
    ''' </summary>
    Private Sub Determina_Distretti()
        Dim SQLConnection As New SqlClient.SqlConnection(GetConnectionString())
        Dim cmd, cmd1 As New SqlClient.SqlCommand
        Dim SqlRead, SqlRead1 As SqlDataReader
        Dim i As Short
        Dim StrSql As String

        VerificaDistretti = False
        Try
            StrSql = "Select * From AgenzieAlnerel Where IdAgenziaAlnerel=" & Agenzia.IdAgenzia
            cmd.CommandText = StrSql
            cmd.CommandType = CommandType.Text
            cmd.Connection = SQLConnection
            SQLConnection.Open()
            SqlRead = cmd.ExecuteReader
            While SqlRead.Read
                If SqlRead("idProvincia") = 79 Then
                    If SqlRead("FlagDistretti") = 0 Then
                        cmd1.CommandText = "Select * From AgenzieDistretti Where IdProvincia=79 And IdAgenzia=" & Agenzia.IdAgenzia
                        cmd1.CommandType = CommandType.Text
                        cmd1.Connection = SQLConnection
                        ' The inner reader is opened on the same connection while SqlRead is still
                        ' open, which SqlClient accepts only when the connection string enables
                        ' multiple active result sets.
                        SqlRead1 = cmd1.ExecuteReader
                        While SqlRead1.Read()
                            ' Each AgenzieDistretti row overwrites all 30 slots, so with several
                            ' rows the last one read wins. Format(i, "000") builds the column
                            ' name, e.g. i = 7 reads Dist007, and a numeric value such as 5 is
                            ' stored padded as 005.
                            For i = 1 To 30
                                Distretti(i) = Format(SqlRead1("Dist" & Format(i, "000")), "000")
                            Next
                        End While
                        SqlRead1.Close()
                        VerificaDistretti = True
                    End If
                End If
            End While
            SqlRead.Close()
        Catch ex As Exception
            MsgBox("Errore in fase di lettura distretti" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        End Try
        SQLConnection.Close()
    End Sub
    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
    Private Sub txtCodiceScuola_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCodiceScuola.ButtonClick
        Dim StrSql As String
        ' The join to AgenzieProvince keeps only schools whose province appears there, and
        ' DISTINCT removes the duplicates produced when one province is linked to several
        ' agencies.
        StrSql = "SELECT distinct Scuole.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Comuni.Comune, Province.Provincia"
        StrSql = StrSql & " FROM ((AgenzieProvince INNER JOIN Scuole ON AgenzieProvince.IdProvincia = Scuole.IdProvincia) INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) INNER JOIN Province ON Comuni.IDProvincia = Province.IDProvincia"
        ' Generic users see only the schools of their own zone in ZonaAgenti.
        If Utente.TipoUtente = TipoUtente.UtenteGenerico Then
            StrSql = StrSql & " Where Scuole.CodScuola " & _
                    "In (Select Distinct CodMeccanografico From ZonaAgenti " & _
                        "Where IdSubAgente=" & Utente.idUtente & ")"
        End If
        StrSql = StrSql & " Order By Scuole.CodScuola"
        ' The five column definitions must name the same fields as the select list, since the
        ' lookup grid shows the query result through them.
        AddColumnsGridRicerca(0, "Codice", "CodScuola", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Denominazione", "NomeScuola", 250, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Indirizzo", "Indirizzo", 120, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Comune", "Comune", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Pr", "Provincia", 50, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = StrSql
        frmGriglia.nomefileVisualizzazione = "lstScuole"
        frmGriglia.ShowDialog()
        ' RigaGriglia holds the row picked in the lookup; a first item of "0" leaves the code
        ' unchanged, otherwise item 0, the CodScuola field, becomes the text.
        If RigaGriglia.Item(0) <> "0" Then
            txtCodiceScuola.Text = RigaGriglia.Item(0)
        End If
    End Sub

    Private Sub txtTipoScuola_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipoScuola.Click
        Dim StrSql As String
        AddColumnsGridRicerca(0, "Tipo", "CodTipoSc", 30, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Descrizione", "DescTipoScuola", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Elenco", "ElencoTipiScuola", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        StrSql = "SELECT CodTipoSc,DescTipoScuola,ElencoTipiScuola FROM TipiScuola Order By CodTipoSc"
        frmGriglia.cnnGriglia = GetConnectionString()
        frmGriglia.queryGriglia = StrSql
        frmGriglia.nomefileVisualizzazione = "lstTipiScuola"
        frmGriglia.ShowDialog()
        If RigaGriglia.Item(0) <> "0" Then
            ' Tag keeps the ElencoTipiScuola list (item 2) and Text the description (item 1).
            ' btnCerca_Click filters on the Tag with CharIndex, so a school is accepted when its
            ' TipoIstituto occurs anywhere in that list.
            txtTipoScuola.Tag = RigaGriglia.Item(2)
            txtTipoScuola.Text = RigaGriglia.Item(1)
        End If
    End Sub

    ''' <summary>
    ''' Works in two stages: the first query, built from province, comune, date, district, agent and
    ''' printed-state filters, goes to CreateView as qryScuoleAdottate_&lt;user id&gt;; the second
    ''' selects from that name with the type, code and generic-user filters and fills the grid. Both
    ''' stages collect conditions ending in ' AND ' or ' OR ' and then cut the last four characters.
    ''' </summary>
    Private Sub btnCerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerca.Click
        Dim StrSql As String
        Dim SQLcommand As SqlClient.SqlCommand
        Dim SQLConnection As New SqlClient.SqlConnection(GetConnectionString())
        Dim dtrScuole As SqlDataReader
        Dim StrSez As String = ""
        Dim StrComune As String
        Dim ScuoleSU, ScuoleEE, ScuoleMM As Boolean
        Dim IdProvincia, Nrec As Long
        SQLcommand = New SqlCommand

        StrComune = ""
        Cursor = Cursors.WaitCursor   'clessidra come puntatore
        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
        Try
            'Cancella l'infierior GridClassi
            AzzeraGridClassi()

            'Effettua il reset e formattazione dello stile/formato griglia 
            ImpostaGrigliaScuola()

            'Determina il tipo scuola per la stampa con ruotine particolari
            StrSql = "SELECT AgenzieProvince.IdAgenzia,AgenzieProvince.IdProvincia, sum(convert(int,AgenzieProvince.ScuoleSU)) AS SU,sum(convert(int,AgenzieProvince.ScuoleMM)) AS MM,sum(convert(int,AgenzieProvince.ScuoleEE)) AS EE"
            StrSql = StrSql & " From AgenzieProvince"
            StrSql = StrSql & " Where AgenzieProvince.IdAgenzia =" & Agenzia.IdAgenzia
            If cmbProvince.SelectedIndex > 0 Then
                StrSql = StrSql & " And AgenzieProvince.IdProvincia=" & cmbProvince.SelectedValue
            End If
            StrSql = StrSql & " GROUP BY AgenzieProvince.IdAgenzia,AgenzieProvince.IdProvincia"


            SQLConnection.Open()
            SQLcommand.CommandType = CommandType.Text
            SQLcommand.CommandText = StrSql
            SQLcommand.Connection = SQLConnection
            dtrScuole = SQLcommand.ExecuteReader
            If dtrScuole.HasRows Then
                While dtrScuole.Read
                    IdProvincia = dtrScuole("idProvincia")
                    If dtrScuole("EE") > 0 Then
                        ScuoleEE = True
                    Else
                        ScuoleEE = False
                    End If

                    If dtrScuole("MM") > 0 Then
                        ScuoleMM = True
                    Else
                        ScuoleMM = False
                    End If

                    If dtrScuole("SU") > 0 Then
                        ScuoleSU = True
                    Else
                        ScuoleSU = False
                    End If

                    ' Seven flag combinations map to a TipoIstituto rule: all three flags take the
                    ' whole province, EE alone keeps only types EE and 1E, MM alone only MM and
                    ' 1M. With no flag set no condition is added for that province, but the
                    ' separator still is.
                    If ScuoleEE = True And ScuoleMM = True And ScuoleSU = True Then
                        StrComune = StrComune & " Scuole.IdProvincia=" & IdProvincia
                    ElseIf ScuoleEE = True And ScuoleMM = True And ScuoleSU = False Then
                        StrComune = StrComune & " (Scuole.IdProvincia=" & IdProvincia
                        StrComune = StrComune & " And TipoIstituto IN ('EE','1E','MM','1M'))"
                    ElseIf ScuoleEE = True And ScuoleMM = False And ScuoleSU = True Then
                        StrComune = StrComune & " (Scuole.IdProvincia=" & IdProvincia
                        StrComune = StrComune & " And TipoIstituto Not In('MM','1M'))"
                    ElseIf ScuoleEE = True And ScuoleMM = False And ScuoleSU = False Then
                        StrComune = StrComune & " (Scuole.IdProvincia=" & IdProvincia
                        StrComune = StrComune & " And TipoIstituto IN ('EE','1E'))"
                    ElseIf ScuoleEE = False And ScuoleMM = True And ScuoleSU = True Then
                        StrComune = StrComune & " (Scuole.IdProvincia=" & IdProvincia
                        StrComune = StrComune & " And TipoIstituto not in ('EE','1E'))"
                    ElseIf ScuoleEE = False And ScuoleMM = True And ScuoleSU = False Then
                        StrComune = StrComune & " (Scuole.IdProvincia=" & IdProvincia
                        StrComune = StrComune & " And TipoIstituto In ('MM','1M'))"
                    ElseIf ScuoleEE = False And ScuoleMM = False And ScuoleSU = True Then
                        StrComune = StrComune & " (Scuole.IdProvincia=" & IdProvincia
                        StrComune = StrComune & " And TipoIstituto not IN ('EE','1E' ,'MM','1M'))"
                    End If

                    ' Added once per province row, right after that province's condition and
                    ' before its separator.
                    If chkNonStampate.Checked = True Then StrComune = StrComune & " AND Protocollo.Stampato=0 "

                    ' With one province chosen the separator is ' AND ', so the comune and later
                    ' conditions must hold too; with all provinces it is ' OR '. Example:
                    ' provinces 3 and 5, both with all flags, give ' Scuole.IdProvincia=3 OR
                    ' Scuole.IdProvincia=5 OR '.
                    If cmbProvince.SelectedIndex > 0 Then
                        StrComune = StrComune & " AND "
                    Else
                        StrComune = StrComune & " OR "
                    End If
                End While
                ' A lone ' OR ', produced by a single province row with no flags and no province
                ' chosen, trims to 'OR' and is dropped, so no empty condition reaches the Where.
                If Trim(StrComune) <> "" And Trim(StrComune) <> "OR" Then StrSez = StrSez & StrComune
                StrComune = ""
            End If

            'Visualizza Elenco Scuole selezionate
            StrSql = "SELECT DISTINCT isnull(Scuole.CodSede + ' ' + SediScolastiche.NomeSede + ' (' + Comuni.Comune + ')','') As NomeSede, Adozioni.CodScuola, Scuole.NomeScuola , Scuole.TipoIstituto"

            ' Stampato and DataArrivo enter the select only with their check boxes. DataArrivo is
            ' the latest protocol date per school, which needs the Group By added further down,
            ' and ImpostaGrigliaScuola adds its column only when grouping is on.
            If chkNonStampate.Checked = True Then StrSql += ", Protocollo.Stampato"
            If chkRaggruppamento.Checked = True Then StrSql += ", convert(char(10),max(convert(datetime,Protocollo.DataProtocollo,103)),103) as DataArrivo"
            ' With a district list the Distretti table is inner-joined on CodScuola, so only
            ' schools that have a district row remain.
            If VerificaDistretti = False Then
                StrSql += " FROM (Comuni RIGHT JOIN ((Scuole INNER JOIN Adozioni ON Scuole.CodScuola = Adozioni.CodScuola) LEFT JOIN SediScolastiche ON Scuole.CodSede = SediScolastiche.CodSede) ON Comuni.IDComune = SediScolastiche.IdComune)"
                StrSql += " INNER JOIN Protocollo ON Scuole.CodScuola = Protocollo.CodScuola "

            Else
                StrSql += " FROM ((Comuni RIGHT JOIN ((Scuole INNER JOIN Adozioni ON Scuole.CodScuola = Adozioni.CodScuola) LEFT JOIN SediScolastiche ON Scuole.CodSede = SediScolastiche.CodSede) ON Comuni.IDComune = SediScolastiche.IdComune) "
                StrSql += " INNER JOIN Protocollo ON Scuole.CodScuola = Protocollo.CodScuola) INNER JOIN Distretti ON Scuole.CodScuola = Distretti.CodScuola"
            End If
            ' The comune filter applies only when no school code is typed and a comune other than
            ' the 'all' placeholder is chosen; item 0 of the selected row is its IdComune, and the
            ' condition ends in ' AND ' like the province ones.
            If txtCodiceScuola.Text = "" Then
                If cmbComune.SelectedIndex > 0 Then
                    StrSez = StrSez & " Scuole.IdProvincia=" & cmbProvince.SelectedValue & " And Scuole.IdComune=" & CType(cmbComune.SelectedItem, DataRowView).Row.ItemArray(0) & " AND "
                End If
            End If
            If Trim(StrSez) <> "" Then
                ' Left(StrSez, Len - 4) removes the last separator: ' OR ' goes entirely, while of
                ' ' AND ' only 'AND ' goes and a space remains. Example: ' Scuole.IdProvincia=3
                ' AND ' becomes ' Scuole.IdProvincia=3 '.
                StrSql = StrSql & " Where (" & Strings.Left(StrSez, Len(StrSez) - 4) & ")"
                'Se cerco per data
                If IsNothing(cmbDataAdozioni.EditValue) = False Then
                    ' The chosen date text is compared with the stored date converted with style
                    ' 103, the same dd/mm/yyyy form the date combo shows; quotes in it are doubled
                    ' before embedding.
                    StrSql += " And (Convert(char(10),Protocollo.DataProtocollo,103)= '" & cmbDataAdozioni.EditValue.ToString.Replace("'", "''") & "')"
                End If
            Else
                If IsNothing(cmbDataAdozioni.EditValue) = False Then
                    StrSql += " Where Convert(char(10),Protocollo.DataProtocollo,103)= '" & cmbDataAdozioni.EditValue.ToString.Replace("'", "''") & "'"
                End If
            End If
            'Distretti
            If (VerificaDistretti = True) Then
                ' Slots 1 to 29 each add a quoted code with a trailing comma; when slot 30 is
                ' empty the last comma is cut before the list is closed. Example: slots 1 and 2
                ' holding 004 and 012 give ' And (Distretti.CodDistretto in ('004','012') And
                ' Scuole.IdProvincia=79)'.
                StrSql = StrSql & " And (Distretti.CodDistretto in ("
                For i As Integer = 1 To 29
                    If Distretti(i) <> "" Then
                        StrSql = StrSql & "'" & Distretti(i) & "',"
                    End If
                Next
                If Distretti(30) <> "" Then
                    StrSql = StrSql & "'" & Distretti(30) & "') And Scuole.IdProvincia=79)"
                Else
                    If StrSql.EndsWith(",") Then StrSql = StrSql.Substring(0, StrSql.Length - 1)
                    StrSql = StrSql & ") And Scuole.IdProvincia=79)"
                End If
            End If

            ' Keeps only schools that ZonaAgenti links to the selected agent id.
            If cmbAgenti.SelectedIndex > 0 Then
                StrSql += " And Scuole.CodScuola in (Select Distinct CodMeccanografico From ZonaAgenti where IdSubAgente=" & cmbAgenti.SelectedValue & ")"
            End If

            ' With grouping on, the Group By lets max(DataProtocollo) yield one arrival date per
            ' school; every other selected column is listed here, Protocollo.Stampato included.
            If chkRaggruppamento.Checked = True Then
                StrSql += " Group by (Scuole.CodSede + ' ' + SediScolastiche.NomeSede + ' (' + Comuni.Comune + ')') , Adozioni.CodScuola, Scuole.NomeScuola, Protocollo.Stampato,TipoIstituto"
            End If

            ' The query is stored under a name carrying the user id, so the second stage of each
            ' user reads that user's own result.
            CreateView(StrSql, "qryScuoleAdottate_" & Utente.idUtente, Nrec)
            StrSez = ""
            If chkRaggruppamento.Checked = False Then
                ' Schools whose sede parts are missing get an empty NomeSede from the isnull in
                ' the first query, and the CASE then shows their own code, so they form a group of
                ' their own.
                StrSql = "Select (Case when Nomesede<>'' then Nomesede Else CodScuola end) as NomeSede,CodScuola,NomeScuola,TipoIstituto From qryScuoleAdottate_" & Utente.idUtente
            Else
                StrSql = "Select (Case when Nomesede<>'' then Nomesede Else CodScuola end) as NomeSede,CodScuola,NomeScuola,TipoIstituto,DataArrivo From qryScuoleAdottate_" & Utente.idUtente
            End If
            ' The type list takes precedence: a typed school code filters only when no type is
            ' chosen. CharIndex(TipoIstituto, list) is non-zero when the type occurs in the list,
            ' e.g. type BB in 'AA BB' gives 4.
            If Trim(txtTipoScuola.Text) <> "" Then
                StrSez = " CharIndex(TipoIstituto,'" & Trim(txtTipoScuola.Tag).Replace("'", "''") & "')<>0 AND "
            ElseIf Trim(txtCodiceScuola.Text) <> "" Then
                StrSez = "CodScuola='" & txtCodiceScuola.Text.Replace("'", "''") & "' AND "
            End If
            ' Generic users see only the schools listed for them in ZonaAgenti, the same rule as in
            ' the school lookup.
            If Utente.TipoUtente = TipoUtente.UtenteGenerico Then
                StrSez = StrSez & "CodScuola In (Select Distinct CodMeccanografico From ZonaAgenti Where IdSubAgente=" & Utente.idUtente & ") AND "
            End If
            If Trim(StrSez) <> "" Then
                StrSql += " Where " & Strings.Left(StrSez, Len(StrSez) - 4)
            End If

            ' Binds the result to gridScuole, whose columns from ImpostaGrigliaScuola pick their
            ' fields by name, then opens every group.
            InitData(StrSql)
            grdScuole.ExpandAllGroups()

        Finally
            ' The Finally closes the connection and the wait form even when a query throws; the
            ' exception itself is not caught in this method.
            SQLConnection.Close()
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills a new DataSet from the query and makes its table the grid source; a failing query
    ''' shows its message and leaves the previous source bound.
    ''' </summary>
    Private Sub InitData(ByVal qryData As String)
        Try
            Dim dta As SqlDataAdapter
            Dim dts As New DataSet
            dta = New SqlDataAdapter(qryData, GetConnectionString)
            dta.Fill(dts, "Scuole")
            gridScuole.DataSource = dts.Tables("Scuole")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies each cell of the row into RigaGriglia by position, in the order of the search select
    ''' (NomeSede, CodScuola, NomeScuola, TipoIstituto, then DataArrivo when grouped), so item 1 is
    ''' the school code kept in ScuolaCorrente. RigaClasse is cleared so no class of a previous
    ''' school survives. A null row changes nothing.
    ''' </summary>
    Private Sub ShowDataRow(ByVal dr As DataRow, ByVal fs As String, ByVal c As Color)
        If IsNothing(dr) Then Exit Sub
        Dim cont As Integer

        RigaGriglia.Clear()
        RigaClasse.Clear()
        For cont = 0 To grdScuole.Columns.Count - 1
            RigaGriglia.Add(dr(cont).ToString())
        Next cont
        ScuolaCorrente = RigaGriglia.Item(1).ToString

        LoadGridexScuole()

    End Sub
    ''' <summary>
    ''' Loads the classes of the school in RigaGriglia item 1 into gridClassi through a
    ''' parameterized query; the order of its select list gives RigaClasse its positions.
    ''' </summary>
    Private Sub LoadGridexScuole()
        Dim StrSql As String
        lblScuola.Text = "Dettaglio della scuola : " & RigaGriglia.Item(1).ToString & "  " & RigaGriglia.Item(2).ToString()

        StrSql = " SELECT DISTINCT Adozioni.CodScuola, Adozioni.CodTipoScuola, Max(Adozioni.Sezione) AS Sez, Adozioni.Classe, Adozioni.Combinazione as Descrizione, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione"
        StrSql = StrSql & " From Adozioni"
        StrSql = StrSql & " Where Adozioni.CodScuola=@CodScuola"
        StrSql = StrSql & " GROUP BY Adozioni.CodScuola, Adozioni.CodTipoScuola, Adozioni.Classe, Adozioni.Sezione, Adozioni.Combinazione, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione;"


        Try
            Dim dta As SqlDataAdapter
            Dim dts As New DataSet

            dta = New SqlDataAdapter(StrSql, GetConnectionString)
            dta.SelectCommand.Parameters.AddWithValue("@CodScuola", RigaGriglia.Item(1).ToString)
            dta.Fill(dts, "Classi")
            gridClassi.DataSource = dts.Tables("Classi")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Codes whose third and fourth characters are EE or 1E, e.g. AB EE in 'ABEE123', cannot
        ' use layout 1: that option is disabled and layout 0 selected, matching the rptAdozioniEE
        ' choice in the print methods.
        If Mid(RigaGriglia.Item(1).ToString, 3, 2) = "EE" Or Mid(RigaGriglia.Item(1).ToString, 3, 2) = "1E" Then
            rdTipoStampa.Properties.Items(1).Enabled = False
            rdTipoStampa.SelectedIndex = 0
        Else
            rdTipoStampa.Properties.Items(1).Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Clears the class grid and caption before a new search; RigaClasse is left as it was.
    ''' </summary>
    Private Sub AzzeraGridClassi()
        lblScuola.Text = ""
        gridClassi.DataSource = Nothing
    End Sub

    Private Sub txtTipoScuola_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTipoScuola.Validating
        ' Clearing the type text also clears its Tag, so no stale type list reaches a later
        ' search.
        If Trim(txtTipoScuola.Text) = "" Then txtTipoScuola.Tag = ""
    End Sub

    ''' <summary>
    ''' An empty code clears the Tag and passes. Any other code must be found by Trova_Scuola;
    ''' otherwise a message is shown, the text emptied and focus put back on the box.
    ''' </summary>
    Private Sub txtCodiceScuola_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCodiceScuola.Validating
        If Trim(txtCodiceScuola.Text) = "" Then
            txtCodiceScuola.Tag = ""
            Exit Sub
        End If
        Dim codicemeccanografico As String = txtCodiceScuola.Text
        Dim Nome As String = ""
        If Trova_Scuola(codicemeccanografico, Nome) = False Then
            MsgBox("Scuola non presente in archivio o codice meccanografico errato.", MsgBoxStyle.Critical, "Messaggio...")
            txtCodiceScuola.Text = ""
            txtCodiceScuola.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the school grid columns by field name, with NomeSede and TipoIstituto hidden and
    ''' CodScuola and NomeScuola shown; the names must match the aliases of the second select in
    ''' btnCerca_Click.
    ''' </summary>
    Private Sub ImpostaGrigliaScuola()
        grdScuole.Columns.Clear()
        grdScuole.Columns.AddVisible("NomeSede", "Sede")
        grdScuole.Columns(grdScuole.Columns.Count - 1).Width = 50
        grdScuole.Columns(grdScuole.Columns.Count - 1).Visible = False
        grdScuole.Columns(grdScuole.Columns.Count - 1).SortMode = (DevExpress.XtraGrid.ColumnSortMode.DisplayText)
        grdScuole.Columns(grdScuole.Columns.Count - 1).DisplayFormat.FormatType = (DevExpress.Utils.FormatType.None)

        grdScuole.Columns.AddVisible("CodScuola", "CodScuola")
        grdScuole.Columns(grdScuole.Columns.Count - 1).Width = 120
        grdScuole.Columns(grdScuole.Columns.Count - 1).Visible = True
        grdScuole.Columns(grdScuole.Columns.Count - 1).SortMode = (DevExpress.XtraGrid.ColumnSortMode.DisplayText)
        grdScuole.Columns(grdScuole.Columns.Count - 1).DisplayFormat.FormatType = (DevExpress.Utils.FormatType.None)

        grdScuole.Columns.AddVisible("NomeScuola", "NomeScuola")
        grdScuole.Columns(grdScuole.Columns.Count - 1).Width = 320
        grdScuole.Columns(grdScuole.Columns.Count - 1).Visible = True
        grdScuole.Columns(grdScuole.Columns.Count - 1).SortMode = (DevExpress.XtraGrid.ColumnSortMode.DisplayText)
        grdScuole.Columns(grdScuole.Columns.Count - 1).DisplayFormat.FormatType = (DevExpress.Utils.FormatType.None)

        grdScuole.Columns.AddVisible("TipoIstituto", "TipoIstituto")
        grdScuole.Columns(grdScuole.Columns.Count - 1).Width = 50
        grdScuole.Columns(grdScuole.Columns.Count - 1).Visible = False
        grdScuole.Columns(grdScuole.Columns.Count - 1).SortMode = (DevExpress.XtraGrid.ColumnSortMode.DisplayText)
        grdScuole.Columns(grdScuole.Columns.Count - 1).DisplayFormat.FormatType = (DevExpress.Utils.FormatType.None)

        ' With grouping on, rows are grouped by arrival date first and sede second; otherwise by
        ' sede only.
        If chkRaggruppamento.Checked Then
            grdScuole.Columns.AddVisible("DataArrivo", "DataArrivo")
            grdScuole.Columns(grdScuole.Columns.Count - 1).Width = 50
            grdScuole.Columns(grdScuole.Columns.Count - 1).Visible = True
            grdScuole.Columns(grdScuole.Columns.Count - 1).SortMode = (DevExpress.XtraGrid.ColumnSortMode.Value)
            grdScuole.Columns(grdScuole.Columns.Count - 1).DisplayFormat.FormatType = (DevExpress.Utils.FormatType.DateTime)
            grdScuole.Columns("DataArrivo").GroupIndex = 0
            grdScuole.Columns("NomeSede").GroupIndex = 1

        Else
            grdScuole.Columns("NomeSede").Group()
        End If

    End Sub

    ''' <summary>
    ''' Previews or prints the adoptions of ScuolaCorrente. TipoStampa 0 previews and 1 prints;
    ''' TipoAdozioni 1 restricts to the class in RigaClasse and leaves the printed flag alone, any
    ''' other value prints the whole school and then sets Protocollo.Stampato. StampaCopertina
    ''' reaches the report as 'SI' or 'NO'.
    ''' </summary>
    Private Sub Stampa_Adozioni(ByVal TipoStampa As Integer, ByVal TipoAdozioni As Integer, ByVal StampaCopertina As String)

        Dim StrSql, PuntatoreCodice, PuntatoreSezione, Sezione As String
        Dim Combinazione As String
        Dim SQLcommand As SqlClient.SqlCommand
        Dim SQLConnection As New SqlClient.SqlConnection(GetConnectionString())
        Dim dtrLista As SqlDataReader
        Dim Nrec As Long
        Dim NomeReport As String = ""
        Dim ScuolaSel As String
        SQLcommand = New SqlCommand

        ScuolaSel = ScuolaCorrente
        ' A school already flagged in Protocollo asks for confirmation first, and No stops before
        ' any table or view is touched.
        If ScuolaStampata(ScuolaSel) Then
            If MsgBox("Attenzione ! Scuola già stampata.Ristampo?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Messaggio...") = MsgBoxResult.No Then Exit Sub
        End If

        If Trim(ScuolaSel) = "" Then
            MsgBox("Attenzione Scuola non Selezionata", MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End If
        ' Stores the school's highest protocol number and latest protocol date under
        ' qryNumProtocollo_<user id>, one of the per-user names the report tables are bound to.
        StrSql = "Select Max(NumProtocollo) as  Protocollo ,convert(char(10),Max(convert(datetime,dataProtocollo,103)),103) as Data  from Protocollo Where CodScuola='" & ScuolaSel.Replace("'", "''") & "'"
        CreateView(StrSql, "qryNumProtocollo_" & Utente.idUtente, Nrec)


        ' tmpspecializzazioni has one name for every user and is dropped and rebuilt on each
        ' print, so Progressivo restarts at 1 for the school being printed.
        StrSql = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[tmpspecializzazioni]') AND type in (N'U')) DROP TABLE [dbo].[tmpspecializzazioni];"
        StrSql = StrSql & " CREATE TABLE [tmpspecializzazioni]("
        StrSql = StrSql & " [Progressivo] [int] IDENTITY(1,1) NOT NULL,"
        StrSql = StrSql & " [Specializzazione] [nvarchar](6) NULL,"
        StrSql = StrSql & " [Sperimentazione] [nvarchar](6) NULL,"
        StrSql = StrSql & " [Combinazione] [nvarchar](50) NULL,"
        StrSql = StrSql & " ) ON [PRIMARY];"

        SQLConnection.Open()
        SQLcommand.CommandType = CommandType.Text
        SQLcommand.CommandText = StrSql
        SQLcommand.Connection = SQLConnection
        SQLcommand.ExecuteNonQuery()

        ' Each distinct specialization, experimentation and combination of the school gets the
        ' next Progressivo; layout 1 joins on these three columns to show that number. The
        ' @CodScuola parameter added here stays on the command and is reused by the final Update.
        StrSql = "INSERT INTO tmpSpecializzazioni ( Specializzazione,Sperimentazione,Combinazione ) SELECT DISTINCT Adozioni.CodSpecializzazione,Adozioni.CodSperimentazione,Adozioni.Combinazione from Adozioni "
        StrSql = StrSql & " Where Adozioni.CodScuola=@CodScuola"
        SQLcommand.Parameters.AddWithValue("@CodScuola", ScuolaSel)
        SQLcommand.CommandType = CommandType.Text
        SQLcommand.CommandText = StrSql
        SQLcommand.Connection = SQLConnection
        SQLcommand.ExecuteNonQuery()

        SQLcommand.CommandType = CommandType.Text
        SQLcommand.CommandText = "Select * From tmpSpecializzazioni"
        SQLcommand.Connection = SQLConnection
        dtrLista = SQLcommand.ExecuteReader

        Legenda = ""
        ' Each row adds ' n=spec sper ', a '.' value counting as empty. Example: Progressivo 1
        ' with spec AB and sper '.' adds ' 1=AB '. The whole text is then cut to 250 characters.
        While dtrLista.Read
            Legenda += " " & dtrLista("Progressivo").ToString & "=" & IIf(dtrLista("Specializzazione").ToString = ".", "", dtrLista("Specializzazione").ToString) & IIf(dtrLista("Sperimentazione").ToString = ".", "", " " & dtrLista("Sperimentazione").ToString) & " "
        End While
        If Len(Legenda) > 250 Then Legenda = Strings.Left(Legenda, 250)

        ' The reader must be closed before the same connection can run the final Update.
        dtrLista.Close()

        ' Layout 0 selects the full adoption detail with class data from MappaScuola and groups by
        ' class, section, type and combination; layout 1 selects a shorter list carrying
        ' Progressivo from tmpspecializzazioni and groups by class and subject.
        Select Case rdTipoStampa.EditValue
            Case 0
                StrSql = "SELECT DISTINCT Adozioni.IdAdozioni, Adozioni.CodScuola, Scuole.NomeScuola, Adozioni.Classe, Adozioni.Sezione, Adozioni.CodTipoScuola, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione, Adozioni.Disciplina AS Materia, Adozioni.CodISBN, Libri.AUTORE, Libri.DEPAR, Editori.EDITORE, Libri.EURO, Adozioni.Consigliato, Adozioni.DaAcquistare, CombinazioniTipoSprSpe.Descrizione, Adozioni.NuovaAdozione, (Adozioni.Classe+'-'+Adozioni.Sezione+'-'+Adozioni.CodTipoScuola+'-'+IsNull(CombinazioniTipoSprSpe.Descrizione,'')) AS Raggruppamento, MappaScuola.Alunni, Anagrafica_sforamenti.DESCRIZIONE as DescSforamento, MappaScuola.TipoInserimento, MappaScuola.NumDelibera, MappaScuola.DataDelibera,MappaScuola.Spesa, MappaScuola.TettoSpesa, MappaScuola.FlagTetto, MappaScuola.TestoMotivo , Adozioni.AnnoAdo,Adozioni.Tipologia"
                StrSql = StrSql & " FROM (((((Scuole INNER JOIN Adozioni ON Scuole.CodScuola = Adozioni.CodScuola) LEFT JOIN Libri ON Adozioni.CodISBN = Libri.CodISBN) LEFT JOIN Editori ON Libri.CODED = Editori.CODED) LEFT JOIN CombinazioniTipoSprSpe ON (Adozioni.CodTipoScuola = CombinazioniTipoSprSpe.CodTipoSc) AND (Adozioni.Combinazione = CombinazioniTipoSprSpe.Descrizione)) LEFT JOIN MappaScuola ON (Adozioni.CodScuola = MappaScuola.CodScuola) AND (Adozioni.Classe = MappaScuola.Classe) AND (Adozioni.Sezione = MappaScuola.Sezione) AND (Adozioni.CodSperimentazione = MappaScuola.CodSpr) AND (Adozioni.CodTipoScuola = MappaScuola.TipoScuola) AND (Adozioni.CodSpecializzazione = MappaScuola.CodSpe)) LEFT JOIN Anagrafica_sforamenti ON MappaScuola.CausaleSforamento = Anagrafica_sforamenti.CAUSFO"
            Case 1
                StrSql = "SELECT DISTINCT Adozioni.CodTipoScuola, Adozioni.CodScuola, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione,Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Cap, Comuni.Comune, " & _
                        "Adozioni.Disciplina AS Materia, Adozioni.CodISBN, Adozioni.Classe, Adozioni.Sezione, tmpspecializzazioni.Progressivo, Adozioni.Combinazione, " & _
                        "IsNull(Libri.AUTORE,'') AS Autore, Libri.DEPAR, Editori.EDITORE, Libri.EURO, Adozioni.Consigliato, Adozioni.NuovaAdozione, " & _
                        "Adozioni.DaAcquistare, Adozioni.AnnoAdo,Adozioni.Tipologia,(Adozioni.Classe + ' - ' + Adozioni.Disciplina) AS Raggruppamento"
                StrSql = StrSql & " FROM ((((Adozioni INNER JOIN Libri ON Adozioni.CodISBN = Libri.CodISBN) INNER JOIN Scuole ON Adozioni.CodScuola = Scuole.CodScuola) LEFT JOIN Editori ON Libri.CODED = Editori.CODED) INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) " & _
                        "LEFT JOIN tmpspecializzazioni ON (Adozioni.CodSpecializzazione = tmpspecializzazioni.Specializzazione) AND (Adozioni.CodSperimentazione = tmpspecializzazioni.Sperimentazione) AND (Adozioni.Combinazione = tmpspecializzazioni.Combinazione)"
        End Select

        StrSql = StrSql & " Where Adozioni.CodScuola='" & ScuolaSel.Replace("'", "''") & "'"
        ' The class filter applies only to a class print with a clicked class; with RigaClasse
        ' empty the whole school is printed. Positions 3, 2, 1 and 4 give class, section, school
        ' type and combination, and each empty value except the class adds no condition.
        If TipoAdozioni = 1 And RigaClasse.Count > 0 Then
            PuntatoreSezione = RigaClasse.Item(3).ToString
            If Trim(PuntatoreSezione) = "" Then
                MsgBox("Attenzione Selezionare Una Classe", MsgBoxStyle.Critical, "Messaggio...")
                SQLConnection.Close()
                Exit Sub
            End If
            Sezione = RigaClasse.Item(2).ToString
            PuntatoreCodice = RigaClasse.Item(1).ToString
            Combinazione = RigaClasse.Item(4).ToString
            If Trim(PuntatoreSezione) <> "" Then
                StrSql = StrSql & " And Adozioni.Classe='" & PuntatoreSezione.Replace("'", "''") & "'"
            End If
            If Trim(Sezione) <> "" Then
                StrSql = StrSql & " And Adozioni.Sezione='" & Sezione.Replace("'", "''") & "'"
            End If
            If Trim(PuntatoreCodice) <> "" Then
                StrSql = StrSql & " And Adozioni.CodTipoScuola='" & PuntatoreCodice.Replace("'", "''") & "'"
            End If
            If Trim(Combinazione) <> "" Then
                StrSql = StrSql & " And Adozioni.Combinazione='" & Combinazione.Replace("'", "''") & "'"
            End If
        End If
        ' Codes with EE or 1E in positions 3-4 use rptAdozioniEE.rpt; the others use report A for
        ' layout 0 and B for layout 1.
        If Mid(ScuolaSel, 3, 2) = "EE" Or Mid(ScuolaSel, 3, 2) = "1E" Then
            NomeReport = "rptAdozioniEE.rpt"
        Else
            Select Case rdTipoStampa.EditValue
                Case 0
                    NomeReport = "rptAdozioniA.rpt"
                Case 1
                    NomeReport = "rptAdozioniB.rpt"
            End Select
        End If

        ' Esegui_Stampa stores the query as qryAdozioni_<user id>, the name the report tables are
        ' bound to.
        Esegui_Stampa(NomeReport, "qryAdozioni_" & Utente.idUtente, StrSql, TipoStampa, StampaCopertina)

        ' Esegui_Stampa returns no status, so the flag is set after a preview, a print or an empty
        ' result alike; the Update relies on the @CodScuola parameter added before the INSERT.
        If TipoAdozioni <> 1 Then
            SQLcommand.CommandType = CommandType.Text
            SQLcommand.CommandText = "Update Protocollo set Stampato=1 Where CodScuola=@CodScuola"
            SQLcommand.Connection = SQLConnection
            SQLcommand.ExecuteNonQuery()
        End If
        SQLConnection.Close()

    End Sub
    ''' <summary>
    ''' ExecuteScalar returns the first column of the first Protocollo row flagged printed for the
    ''' school, or Nothing when there is none, which converts to 0; a value above 0 counts as
    ''' printed.
    ''' </summary>
    Private Function ScuolaStampata(ByVal ScuolaSel As String) As Boolean
        Dim SQLcommand As SqlCommand
        Dim SQLConnection As New SqlClient.SqlConnection(GetConnectionString())
        SQLcommand = New SqlCommand
        SQLConnection.Open()
        SQLcommand.CommandText = "Select * From Protocollo Where CodScuola=@CodScuola And Stampato=1"
        SQLcommand.Parameters.AddWithValue("@CodScuola", ScuolaSel)
        SQLcommand.CommandType = CommandType.Text
        SQLcommand.Connection = SQLConnection
        Dim Nrec As Long = SQLcommand.ExecuteScalar
        SQLConnection.Close()
        If Nrec > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Copies the clicked class row into RigaClasse by column position; a negative index shows a
    ''' message and keeps the previous selection.
    ''' </summary>
    Private Sub gridClassi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridClassi.Click
        Dim IndiceRiga As Integer

        If grdClassi.RowCount <= 0 Then Exit Sub
        IndiceRiga = RilevaIndiceToGrid(grdClassi.GetSelectedRows)
        If IndiceRiga >= 0 Then
            If IsNothing(grdClassi.GetDataRow(IndiceRiga)) Then Exit Sub
            Dim cont As Integer
            RigaClasse.Clear()

            For cont = 0 To grdClassi.Columns.Count - 1
                RigaClasse.Add(grdClassi.GetDataRow(IndiceRiga)(cont).ToString())
            Next cont
        Else
            MsgBox("Attenzione!Selezionare Riga Valida", MsgBoxStyle.Critical, "Messaggio...")
        End If

    End Sub
    ''' <summary>
    ''' Stores the query under qryNome through CreateView and stops with a message when RecNr is
    ''' still 0; otherwise it loads the report from PercorsoReport, fills the formula fields of the
    ''' report and of its cover subreport, binds every table to the yearly database under per-user
    ''' names, and previews or prints.
    ''' </summary>
    Private Sub Esegui_Stampa(ByVal NomeReport As String, ByVal qryNome As String, ByVal qrySelect As String, ByVal TipoStampa As Integer, ByVal StampaCopertina As String)
        Dim RecNr As Long
        Dim ReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim ReportDocument1 As New ReportDocument
        Dim RTable As Table
        Dim ConInfo As New TableLogOnInfo
        Dim NomeFile As String

        CreateView(qrySelect, qryNome, RecNr)

        If RecNr = 0 Then
            MsgBox("Attenzione! Nessun dato trovato per i filtri selezionati", MsgBoxStyle.Information, "Messaggio...")
            Exit Sub
        End If

        NomeFile = PercorsoReport & "\" & NomeReport

        Try
            ReportDocument.Load(NomeFile)
            ' Formula texts are Crystal string literals, hence the surrounding single quotes;
            ' Titolo shows AnnoSociale and the following year, e.g. N gives 'N-(N+1)'.
            ReportDocument.DataDefinition.FormulaFields("Versione").Text = "'Rel. " & System.Windows.Forms.Application.ProductVersion & "'"
            ReportDocument.DataDefinition.FormulaFields("StampaCopertina").Text = "'" & StampaCopertina & "'"
            ReportDocument.DataDefinition.FormulaFields("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"
            ReportDocument.DataDefinition.FormulaFields("Titolo").Text = "'" & AnnoSociale & "-" & CStr(AnnoSociale + 1) & "'"
            ReportDocument.DataDefinition.FormulaFields("AnnoGestione").Text = "'" & AnnoSociale & "'"
            If rdTipoStampa.EditValue = 1 Then ReportDocument.DataDefinition.FormulaFields("Legenda").Text = "'" & Strings.Left(Legenda, 250) & "'"

            'Imposta Connessioni File Copertina
            ReportDocument1 = ReportDocument.OpenSubreport("rptCopertinaAdo.rpt")
            ReportDocument1.DataDefinition.FormulaFields("Titolo").Text = "' ANNO SCOLASTICO " & AnnoSociale & "-" & CStr(AnnoSociale + 1) & "'"
            ReportDocument1.DataDefinition.FormulaFields("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"

            Dim crConnectionInfo As New ConnectionInfo
            With crConnectionInfo
                .ServerName = Serverdb
                ' The database name is Nomedb, an underscore and AnnoSociale, so each year's data
                ' is read from its own database.
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With


            For Each RTable In ReportDocument.Database.Tables
                ConInfo = RTable.LogOnInfo
                ConInfo.ConnectionInfo = crConnectionInfo
                RTable.ApplyLogOnInfo(ConInfo)
                ' Only the part after the last dot of the designed location is kept, and '_0' in
                ' it becomes '_' plus the user id. Example: a table designed as qryAdozioni_0,
                ' read by user 12, becomes <database>.dbo.qryAdozioni_12, the object CreateView
                ' stored under qryNome.
                RTable.Location = crConnectionInfo.DatabaseName & ".dbo." & Replace(RTable.Location.Substring(RTable.Location.LastIndexOf(".") + 1), "_0", "_" + Utente.idUtente.ToString)
            Next

            'Imposta Connessioni Tabelle SubReport Copertina
            For Each RTable In ReportDocument1.Database.Tables
                ConInfo = RTable.LogOnInfo
                ConInfo.ConnectionInfo = crConnectionInfo
                RTable.ApplyLogOnInfo(ConInfo)
                ' The cover subreport's tables receive the same connection and per-user renaming
                ' as the main report's tables.
                RTable.Location = crConnectionInfo.DatabaseName & ".dbo." & Replace(RTable.Location.Substring(RTable.Location.LastIndexOf(".") + 1), "_0", "_" + Utente.idUtente.ToString)
            Next

            ' TipoStampa 0 opens the modal preview; any other value prints NumCopieStampa
            ' uncollated copies on A4 to deviceName, where start and end page 0 mean all pages.
            If TipoStampa = 0 Then
                frmPreview.rptViewer.ReportSource = ReportDocument
                frmPreview.rptViewer.Show()
                frmPreview.ShowDialog()
            Else
                'Applica Stampante Selezionata
                ReportDocument.PrintOptions.PrinterName = deviceName
                ReportDocument.PrintOptions.PaperSize = PaperSize.PaperA4
                ReportDocument.PrintToPrinter(NumCopieStampa, False, 0, 0)
            End If

            ReportDocument.Close()
            ReportDocument1.Close()
            ReportDocument1.Dispose()
            ReportDocument.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' The printer dialog result decides the path: OK prints to the chosen printer with the chosen
    ''' copies, No cancels, and any other result previews. The copy count text converts implicitly
    ''' to Integer.
    ''' </summary>
    Private Sub btnStampaScuola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampaScuola.Click
        Dim StampaCopertina As String = "NO"
        If chkCopertina.Checked = True Then StampaCopertina = "SI"
        Dim frmSceltaStampante As New frmSceltaStampante
        Dim r As Integer = frmSceltaStampante.ShowDialog()
        If r = Windows.Forms.DialogResult.OK Then
            'Deve Contenere il nome della stampante Prescelta
            Me.deviceName = frmSceltaStampante.cmbStampanti.SelectedItem.ToString
            Me.NumCopieStampa = frmSceltaStampante.numCopie.Text
            Stampa_Adozioni(1, 0, StampaCopertina)
        ElseIf r = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            'Visualizzazzione  Anteprima su monitor
            Stampa_Adozioni(0, 0, StampaCopertina)
        End If
    End Sub
    ''' <summary>
    ''' Prints every grid row that has a school code, with no preview and no already-printed
    ''' question; only an OK dialog result starts the loop, and any other result does nothing.
    ''' </summary>
    Private Sub btnStampaTutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampaTutto.Click
        Dim StampaCopertina As String
        If MsgBox("Attenzione: Questa funzione genera una sequenza di stampe senza anteprima di tutte le scuole selezionate, anche di quelle già stampate in precedenza", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Messaggio...") = MsgBoxResult.Cancel Then Exit Sub

        StampaCopertina = "NO"
        If chkCopertina.Checked = True Then StampaCopertina = "SI"
        Dim frmSceltaStampante As New frmSceltaStampante
        Dim r As Integer = frmSceltaStampante.ShowDialog()
        If r = Windows.Forms.DialogResult.OK Then
            'Deve Contenere il nome della stampante Prescelta
            Me.deviceName = frmSceltaStampante.cmbStampanti.SelectedItem.ToString
            Me.NumCopieStampa = frmSceltaStampante.numCopie.Text
            For i As Integer = 0 To grdScuole.DataRowCount - 1
                If grdScuole.GetDataRow(i)("CodScuola").ToString <> "" Then
                    Stampa_Adozioni_Multipla(grdScuole.GetDataRow(i)("CodScuola").ToString, StampaCopertina)
                End If
            Next
        ElseIf r = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Class print with TipoAdozioni 1 and no cover, so Stampa_Adozioni never sets the printed flag
    ''' on this path.
    ''' </summary>
    Private Sub btnStampaClasse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampaClasse.Click
        Dim frmSceltaStampante As New frmSceltaStampante
        Dim r As Integer = frmSceltaStampante.ShowDialog()
        If r = Windows.Forms.DialogResult.OK Then
            'Deve Contenere il nome della stampante Prescelta
            Me.deviceName = frmSceltaStampante.cmbStampanti.SelectedItem.ToString
            Me.NumCopieStampa = frmSceltaStampante.numCopie.Text
            Stampa_Adozioni(1, 1, "NO")
        ElseIf r = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            'Visualizzazzione  Anteprima su monitor

            Stampa_Adozioni(0, 1, "NO")
        End If
    End Sub
    ''' <summary>
    ''' Prints or previews rptAdoSostituzione.rpt with the same OK, No and other handling as the
    ''' school print; no query or view is prepared first.
    ''' </summary>
    Private Sub btnSostituzione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSostituzione.Click
        Dim frmSceltaStampante As New frmSceltaStampante
        Dim r As Integer = frmSceltaStampante.ShowDialog()
        If r = Windows.Forms.DialogResult.OK Then
            'Deve Contenere il nome della stampante Prescelta
            Me.deviceName = frmSceltaStampante.cmbStampanti.SelectedItem.ToString
            Me.NumCopieStampa = frmSceltaStampante.numCopie.Text
            Esegui_Stampa_ASostituzione("rptAdoSostituzione.rpt", 1)
        ElseIf r = Windows.Forms.DialogResult.No Then
            Exit Sub
        Else
            'Visualizzazzione  Anteprima su monitor

            Esegui_Stampa_ASostituzione("rptAdoSostituzione.rpt", 0)
        End If

    End Sub
    ''' <summary>
    ''' Loads the report and rebinds its tables the same way as Esegui_Stampa, without formula
    ''' fields or a record check; the Finally closes and disposes the document even when loading or
    ''' printing throws.
    ''' </summary>
    Private Sub Esegui_Stampa_ASostituzione(ByVal NomeReport As String, ByVal TipoStampa As Integer)
        Dim RTable As Table
        Dim ConInfo As New TableLogOnInfo
        Dim NomeFile As String
        Dim ReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        NomeFile = PercorsoReport & "\" & NomeReport

        Try
            ReportDocument.Load(NomeFile)

            Dim crConnectionInfo As New ConnectionInfo
            With crConnectionInfo
                .ServerName = Serverdb
                .DatabaseName = Nomedb & "_" & AnnoSociale.ToString
                .UserID = Userdb
                .Password = PasswordDB
            End With

            For Each RTable In ReportDocument.Database.Tables
                ConInfo = RTable.LogOnInfo
                ConInfo.ConnectionInfo = crConnectionInfo
                RTable.ApplyLogOnInfo(ConInfo)
                RTable.Location = crConnectionInfo.DatabaseName & ".dbo." & Replace(RTable.Location.Substring(RTable.Location.LastIndexOf(".") + 1), "_0", "_" + Utente.idUtente.ToString)
            Next

            If TipoStampa = 0 Then
                frmPreview.rptViewer.ReportSource = ReportDocument
                frmPreview.rptViewer.Show()
                frmPreview.ShowDialog()
            Else
                'Applica Stampante Selezionata
                ReportDocument.PrintOptions.PrinterName = deviceName
                ReportDocument.PrintOptions.PaperSize = PaperSize.PaperA4
                ReportDocument.PrintToPrinter(NumCopieStampa, False, 0, 0)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        Finally
            ReportDocument.Close()
            ReportDocument.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' IndiceRiga is a String compared with 0 as a number: an index above 0 shows that row, while 0
    ''' or a negative one falls back to the focused row, and a focused handle below 0 passes
    ''' Nothing, which ShowDataRow ignores.
    ''' </summary>
    Private Sub gridScuole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridScuole.Click
        Dim IndiceRiga As String
        If grdScuole.RowCount <= 0 Then Exit Sub
        IndiceRiga = RilevaIndiceToGrid(grdScuole.GetSelectedRows)
        If IndiceRiga > 0 Then
            ShowDataRow(grdScuole.GetDataRow(IndiceRiga), "", Color.White)
        Else
            If grdScuole.FocusedRowHandle >= 0 Then
                ShowDataRow(grdScuole.GetDataRow(grdScuole.FocusedRowHandle), "Focused Row: ", Color.Yellow)
            Else
                ShowDataRow(Nothing, "Riga non selezionata", Color.DeepSkyBlue)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Prints one given school like Stampa_Adozioni does, but without preview and without asking
    ''' about reprinting. Each step opens and closes its own connection; the table steps stop with a
    ''' message on error, and the school is marked once the report step returns.
    ''' </summary>
    Private Sub Stampa_Adozioni_Multipla(ByVal Scuola As String, ByVal Copertina As String)
        Dim StrSql As String
        Dim SQLcommand As SqlClient.SqlCommand
        Dim SQLConnection As New SqlClient.SqlConnection(GetConnectionString())
        Dim dtrLista As SqlDataReader
        Dim Nrec As Long
        Dim NomeReport As String = ""
        SQLcommand = New SqlCommand

        StrSql = "Select Max(NumProtocollo) as  Protocollo ,convert(char(10),Max(convert(datetime,dataProtocollo,103)),103) as Data  from Protocollo Where CodScuola='" & Scuola.Replace("'", "''") & "'"

        CreateView(StrSql, "qryNumProtocollo_" & Utente.idUtente, Nrec)
        Try
            SQLConnection.Open()
            StrSql = "IF  EXISTS (SELECT * FROM sys.objects WHERE object_id = OBJECT_ID(N'[dbo].[tmpspecializzazioni]') AND type in (N'U')) DROP Table [dbo].[tmpspecializzazioni];"
            StrSql += "CREATE TABLE tmpspecializzazioni (Progressivo int IDENTITY(1,1) NOT NULL, Specializzazione VARCHAR(6),Sperimentazione VARCHAR(6),Combinazione VARCHAR(50));"
            SQLcommand.CommandText = StrSql
            SQLcommand.CommandType = CommandType.Text
            SQLcommand.Connection = SQLConnection
            SQLcommand.ExecuteNonQuery()
            SQLConnection.Close()
        Catch ex As Exception
            MsgBox("Errore in fase di creazione tabella." & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End Try

        StrSql = "INSERT INTO tmpSpecializzazioni ( Specializzazione,Sperimentazione,Combinazione ) SELECT DISTINCT Adozioni.CodSpecializzazione,Adozioni.CodSperimentazione,Adozioni.Combinazione from Adozioni "
        StrSql = StrSql & " Where Adozioni.CodScuola=@CodScuola"
        ' The parameter stays on SQLcommand and is reused by the legend read and by the final
        ' Update.
        SQLcommand.Parameters.AddWithValue("@CodScuola", Scuola)
        Try
            SQLConnection.Open()
            SQLcommand.CommandText = StrSql
            SQLcommand.CommandType = CommandType.Text
            SQLcommand.Connection = SQLConnection
            SQLcommand.ExecuteNonQuery()
            SQLConnection.Close()
        Catch ex As Exception
            MsgBox("Errore in fase di creazione stampa multipla." & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
            Exit Sub
        End Try

        Legenda = ""
        SQLcommand.CommandType = CommandType.Text
        SQLcommand.CommandText = "Select * From tmpSpecializzazioni"
        SQLcommand.Connection = SQLConnection
        SQLConnection.Open()
        dtrLista = SQLcommand.ExecuteReader
        While dtrLista.Read
            Legenda += " " & dtrLista("Progressivo").ToString & "=" & IIf(dtrLista("Specializzazione").ToString = ".", "", dtrLista("Specializzazione").ToString) & IIf(dtrLista("Sperimentazione").ToString = ".", "", " " & dtrLista("Sperimentazione").ToString) & " "
        End While
        If Len(Legenda) > 250 Then Legenda = Strings.Left(Legenda, 250)

        SQLConnection.Close()
        dtrLista.Close()

        Select Case rdTipoStampa.EditValue
            Case 0
                StrSql = "SELECT DISTINCT Adozioni.IdAdozioni, Adozioni.CodScuola, Scuole.NomeScuola, Adozioni.Classe, Adozioni.Sezione, Adozioni.CodTipoScuola, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione, Adozioni.Disciplina AS Materia, Adozioni.CodISBN, Libri.AUTORE, Libri.DEPAR, Editori.EDITORE, Libri.EURO, Adozioni.Consigliato, Adozioni.DaAcquistare, CombinazioniTipoSprSpe.Descrizione, Adozioni.NuovaAdozione, (Adozioni.Classe+'-'+Adozioni.Sezione+'-'+Adozioni.CodTipoScuola+'-'+IsNull(CombinazioniTipoSprSpe.Descrizione,'')) AS Raggruppamento, MappaScuola.Alunni, Anagrafica_sforamenti.DESCRIZIONE as DescSforamento, MappaScuola.TipoInserimento, MappaScuola.NumDelibera, MappaScuola.DataDelibera,MappaScuola.Spesa, MappaScuola.TettoSpesa, MappaScuola.FlagTetto, MappaScuola.TestoMotivo , Adozioni.AnnoAdo,Adozioni.Tipologia"
                StrSql = StrSql & " FROM (((((Scuole INNER JOIN Adozioni ON Scuole.CodScuola = Adozioni.CodScuola) LEFT JOIN Libri ON Adozioni.CodISBN = Libri.CodISBN) LEFT JOIN Editori ON Libri.CODED = Editori.CODED) LEFT JOIN CombinazioniTipoSprSpe ON (Adozioni.CodTipoScuola = CombinazioniTipoSprSpe.CodTipoSc) AND (Adozioni.Combinazione = CombinazioniTipoSprSpe.Descrizione)) LEFT JOIN MappaScuola ON (Adozioni.CodScuola = MappaScuola.CodScuola) AND (Adozioni.Classe = MappaScuola.Classe) AND (Adozioni.Sezione = MappaScuola.Sezione) AND (Adozioni.CodSperimentazione = MappaScuola.CodSpr) AND (Adozioni.CodTipoScuola = MappaScuola.TipoScuola) AND (Adozioni.CodSpecializzazione = MappaScuola.CodSpe)) LEFT JOIN Anagrafica_sforamenti ON MappaScuola.CausaleSforamento = Anagrafica_sforamenti.CAUSFO"
            Case 1
                StrSql = "SELECT DISTINCT Adozioni.CodTipoScuola, Adozioni.CodScuola, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione,Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Cap, Comuni.Comune, " & _
                        "Adozioni.Disciplina AS Materia, Adozioni.CodISBN, Adozioni.Classe, Adozioni.Sezione, tmpspecializzazioni.Progressivo, Adozioni.Combinazione, " & _
                        "IsNull(Libri.AUTORE,'') AS Autore, Libri.DEPAR, Editori.EDITORE, Libri.EURO, Adozioni.Consigliato, Adozioni.NuovaAdozione, " & _
                        "Adozioni.DaAcquistare, Adozioni.AnnoAdo,Adozioni.Tipologia,(Adozioni.Classe + ' - ' + Adozioni.Disciplina) AS Raggruppamento"
                StrSql = StrSql & " FROM ((((Adozioni INNER JOIN Libri ON Adozioni.CodISBN = Libri.CodISBN) INNER JOIN Scuole ON Adozioni.CodScuola = Scuole.CodScuola) LEFT JOIN Editori ON Libri.CODED = Editori.CODED) INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) " & _
                        "LEFT JOIN tmpspecializzazioni ON (Adozioni.CodSpecializzazione = tmpspecializzazioni.Specializzazione) AND (Adozioni.CodSperimentazione = tmpspecializzazioni.Sperimentazione) AND (Adozioni.Combinazione = tmpspecializzazioni.Combinazione)"


        End Select
        StrSql = StrSql & " Where Adozioni.CodScuola='" & Scuola.Replace("'", "''") & "'"

        If Mid(Scuola, 3, 2) = "EE" Or Mid(Scuola, 3, 2) = "1E" Then
            NomeReport = "rptAdozioniEE.rpt"
        Else
            ' Here any layout other than 0 selects report B.
            If rdTipoStampa.EditValue = 0 Then
                NomeReport = "rptAdozioniA.rpt"
            Else
                NomeReport = "rptAdozioniB.rpt"
            End If
        End If

        ' TipoStampa is fixed at 1, so every school goes to the printer and copy count chosen
        ' before the loop.
        Esegui_Stampa(NomeReport, "qryAdozioni_" & Utente.idUtente, StrSql, 1, Copertina)

        ' An error while marking the school as printed is shown, and the school stays unmarked.
        Try
            SQLConnection.Open()

            SQLcommand.CommandType = CommandType.Text
            SQLcommand.CommandText = "Update Protocollo set Stampato=1 Where CodScuola=@CodScuola"
            SQLcommand.Connection = SQLConnection
            SQLcommand.ExecuteNonQuery()
            SQLConnection.Close()
        Catch ex As Exception
            SQLConnection.Close()
            MsgBox("Errore in fase di aggiornamento stato stampa." & ex.Message, MsgBoxStyle.Critical, "Messaggio...")
        End Try


    End Sub
    ''' <summary>
    ''' Resets the school, type, province, comune and date filters and empties both grids; the agent
    ''' combo and the check boxes keep their state, and ScuolaCorrente and RigaClasse still hold the
    ''' last selection.
    ''' </summary>
    Private Sub btnNuovaRicerca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaRicerca.Click
        txtCodiceScuola.Text = ""
        txtCodiceScuola.Tag = ""
        txtTipoScuola.Text = ""
        txtTipoScuola.Tag = ""
        cmbProvince.SelectedIndex = 0
        cmbComune.DataSource = Nothing
        gridScuole.DataSource = Nothing
        gridClassi.DataSource = Nothing
        cmbDataAdozioni.EditValue = Nothing

    End Sub

    ''' <summary>
    ''' Choosing the placeholder at index 0 keeps the previous comune list. The new list starts with
    ''' id 0 for all comuni, which btnCerca_Click treats as no comune filter.
    ''' </summary>
    Private Sub cmbProvince_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbProvince.SelectedIndexChanged
        If cmbProvince.SelectedIndex <= 0 Then Exit Sub
        LoadCombo(cmbComune, "Comuni", "Select 0 as idComune,'+ Tutti i Comuni ' as Comune union All Select IdComune,Comune From Comuni Where IdProvincia=" & cmbProvince.SelectedValue.ToString & " order By Comune", "Comune", "IdComune")
    End Sub
    ''' <summary>
    ''' Any error while counting tmpSostituzione is swallowed and leaves Nrec at 0, so the caller
    ''' hides the button.
    ''' </summary>
    Private Function AdoSostituzione() As Boolean
        Dim SQLcommand As SqlCommand
        Dim SQLConnection As New SqlClient.SqlConnection(GetConnectionString())
        SQLcommand = New SqlCommand
        Dim Nrec As Long
        Try
            SQLConnection.Open()
            SQLcommand.CommandText = "Select count(*) From tmpSostituzione"
            SQLcommand.CommandType = CommandType.Text
            SQLcommand.Connection = SQLConnection
            Nrec = SQLcommand.ExecuteScalar
            SQLConnection.Close()
        Catch ex As Exception

        End Try

        If Nrec > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Uses the two-call pattern of GetPrinter at level 2: the first call with an empty buffer only
    ''' reports the needed size in pcbNeeded, the second fills a buffer of that size, which is then
    ''' marshalled into PRINTER_INFO_2. Errors are shown and the function returns Nothing, a default
    ''' structure.
    ''' </summary>
    Private Function GetPrinterInfo(ByVal sName As String) As PRINTER_INFO_2
        Dim hPrinter As IntPtr = IntPtr.Zero
        Dim pcbNeeded As Integer
        Dim pPrinter As IntPtr = IntPtr.Zero
        pcbNeeded = -1
        Dim cbBuf2 As Integer = -1
        Dim pi2 As PRINTER_INFO_2
        Try
            If Not OpenPrinter(sName, hPrinter, IntPtr.Zero) Then
                Marshal.ThrowExceptionForHR(Marshal.GetHRForLastWin32Error())
            End If
            ' The inner Try starts only after OpenPrinter succeeded, so ClosePrinter runs only on
            ' an opened handle; the buffer is freed after PtrToStructure has already built managed
            ' strings from it.
            Try
                GetPrinter(hPrinter, 2, IntPtr.Zero, 0, pcbNeeded)
                pPrinter = Marshal.AllocHGlobal(pcbNeeded)
                cbBuf2 = pcbNeeded
                If Not GetPrinter(hPrinter, 2, pPrinter, cbBuf2, pcbNeeded) Then
                    Marshal.ThrowExceptionForHR(Marshal.GetHRForLastWin32Error())
                End If
                pi2 = CType(Marshal.PtrToStructure(pPrinter, GetType(PRINTER_INFO_2)), PRINTER_INFO_2)
                Return pi2
            Catch ex As Exception
                MessageBox.Show("Errore: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ClosePrinter(hPrinter)
                Marshal.FreeHGlobal(pPrinter)
            End Try
        Catch ex As Exception
            MessageBox.Show("Errore: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return Nothing
    End Function
#Region "printer classes"

#Region "APIs"
    ''' <summary>
    ''' SetLastError lets the failures in GetPrinterInfo be turned into exceptions through
    ''' GetHRForLastWin32Error.
    ''' </summary>
    <DllImport("winspool.drv", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function OpenPrinter(ByVal pPrinterName As String, ByRef hPrinter As IntPtr, ByVal pDefault As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <DllImport("winspool.drv", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function GetPrinter(ByVal hPrinter As IntPtr, ByVal dwLevel As Integer, ByVal pPrinter As IntPtr, ByVal cbBuf As Integer, ByRef pcbNeeded As Integer) As Boolean
    End Function

#End Region

    ''' <summary>
    ''' Stampanti opzioni
    ''' </summary>
    ''' <remarks></remarks>
    <StructLayoutAttribute(LayoutKind.Sequential)> _
        Private Structure PRINTER_INFO_2
        ''' <summary>
        ''' Fields follow the native PRINTER_INFO_2 order with sequential layout, so PtrToStructure
        ''' maps the buffer onto them; reordering or removing one shifts every field after it.
        ''' </summary>
        Public pServerName As String
        Public pPrinterName As String
        Public pShareName As String
        Public pPortName As String
        Public pDriverName As String
        Public pComment As String
        Public pLocation As String
        Public pDevMode As IntPtr
        Public pSepFile As String
        Public pPrintProcessor As String
        Public pDatatype As String
        Public pParameters As String
        Public pSecurityDescriptor As IntPtr
        Public Attributes As Int32
        Public Priority As Int32
        Public DefaultPriority As Int32
        Public StartTime As Int32
        Public UntilTime As Int32
        Public Status As Int32
        Public cJobs As Int32
        Public AveragePPM As Int32
    End Structure

#End Region

#Region "Statistiche"

    Private Sub txtCodiceScuola_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodiceScuola.EditValueChanged


    End Sub

#End Region
End Class
