' Loads the filter controls of the per-agent adoption statistics form and restores an agent's
' saved filter parameters into them. Load checks the connection, builds the export column list,
' and fills three province, discipline, publisher and school-type combos plus the agent combo.
' CaricaParametri then reads the Parametri_Provvigioni rows for the chosen agent and writes them
' into those combos and radio groups, using the CaricaControllo helpers to add a fourth or later
' filter row when a saved row needs one. Stampa_Adozioni_old builds per-user SQL views in two
' stages, then either passes a .rpt name to Esegui_Stampa or shows the export panel, whose
' checklist CreaArray fills.
Imports System.Data.SqlClient

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress

Imports DevExpress.Export
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Export
Imports DevExpress.XtraPrinting.Export.Pdf






Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D

Partial Public Class XfrmStatisticaxAgenti
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Places the form in the top-left corner. When TestConnessione returns False the form is
    ''' closed and Load exits at once, so no combo is filled.
    ''' </summary>
    Private Sub XfrmStatisticaxAgenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0
        If TestConnessione() = False Then
            Me.Close()
            Exit Sub
        End If

        ' CreaArray runs before the Try, so the export checklist is built even if a combo fails to
        ' load.
        CreaArray()

        Try
            ' Each category has three filter rows, and each row gets its own LoadCombo call on the
            ' same source; SelectedIndex 0 picks the first item. Discipline and school-type combos
            ' pass an empty value member, so CaricaParametri restores those two through Text
            ' rather than SelectedValue.
            LoadCombo(cmbProvincia1, "NomeProvincia", CaricaProvince(), "NomeProvincia", "IdProvincia")
            cmbProvincia1.SelectedIndex = 0
            LoadCombo(cmbProvincia2, "NomeProvincia", CaricaProvince(), "NomeProvincia", "IdProvincia")
            cmbProvincia2.SelectedIndex = 0
            LoadCombo(cmbProvincia3, "NomeProvincia", CaricaProvince(), "NomeProvincia", "IdProvincia")
            cmbProvincia3.SelectedIndex = 0

            LoadCombo(cmbDisciplina1, "Disciplina", CaricaDisciplina(), "Disciplina", "")
            cmbDisciplina1.SelectedIndex = 0
            LoadCombo(cmbDisciplina2, "Disciplina", CaricaDisciplina(), "Disciplina", "")
            cmbDisciplina2.SelectedIndex = 0
            LoadCombo(cmbDisciplina3, "Disciplina", CaricaDisciplina(), "Disciplina", "")
            cmbDisciplina3.SelectedIndex = 0

            LoadCombo(cmbEditore1, "Editori", CaricaEditori(), "Editore", "CodEd")
            cmbEditore1.SelectedIndex = 0
            LoadCombo(cmbEditore2, "Editori", CaricaEditori(), "Editore", "CodEd")
            cmbEditore2.SelectedIndex = 0
            LoadCombo(cmbEditore3, "Editori", CaricaEditori(), "Editore", "CodEd")
            cmbEditore3.SelectedIndex = 0

            LoadCombo(cmbTipoScuola1, "TipiScuola", CaricaTipiScuole(), "DescTipoScuola", "")
            cmbTipoScuola1.SelectedIndex = 0
            LoadCombo(cmbTipoScuola2, "TipiScuola", CaricaTipiScuole(), "DescTipoScuola", "")
            cmbTipoScuola2.SelectedIndex = 0
            LoadCombo(cmbTipoScuola3, "TipiScuola", CaricaTipiScuole(), "DescTipoScuola", "")
            cmbTipoScuola3.SelectedIndex = 0


            ' A fixed row with id 0 is unioned ahead of the agents found in ZonaAgenti.
            ' Stampa_Adozioni_old reads id 0 as "no agent filter". isnull turns a missing surname
            ' or name into an empty string, so the concatenation never yields NULL. The ORDER BY
            ' sorts the whole union, so the position of the 0 row depends on its text.
            Dim Varsql As String = "Select 0 as id,'+ Tutti i sub-agenti ' as NomeAgente union All " & _
                                    "SELECT AnagraficaSubAgente.Id,(isnull(AnagraficaSubAgente.Cognome,'') + ' ' + isnull(AnagraficaSubAgente.Nome,'')) as NomeAgente"
            Varsql = Varsql & " FROM AnagraficaSubAgente Where AnagraficaSubAgente.Id in (Select Distinct idSubAgente from ZonaAgenti) order by NomeAgente"
            LoadCombo(cmbAgenti, "Agenti", Varsql, "NomeAgente", "Id")

            ' Both statements after Then belong to the single-line If. Users other than the
            ' administrator are fixed to their own id and cannot change agent.
            If Utente.TipoUtente <> TipoUtente.Amministratore Then cmbAgenti.SelectedValue = Utente.idUtente : cmbAgenti.Enabled = False

        Catch Err As Exception
            ' Any failure while filling the combos is shown and Load goes on, so the form can stay
            ' open with some lists unfilled and without the non-administrator lock.
            MsgBox("Errore:" & Err.Message)
        End Try

        ' Per-user table name in square brackets: for example, idUtente 12 gives [12_Adozioni]. It
        ' sits after the Try, so it is assigned even when a combo failed.
        tmpAdozioni = "[" & Utente.idUtente & "_Adozioni]"
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Binds cmbAgenti directly to a DataSet table. The id 0 row comes first, then each distinct
    ''' surname-plus-name of agents joined to ZonaAgenti, with no ordering. Unlike Load, Cognome and
    ''' Nome are not wrapped in isnull here, so an agent missing either part gets a NULL name.
    ''' </summary>
    Private Sub CaricaCombo()
        Dim cn As SqlConnection
        Dim da As SqlDataAdapter
        Dim ds As DataSet

        Dim strsql As String = ""

        strsql = "SELECT '+ Tutti i sub-agenti' as NomeAgente, 0 as Id " & _
                 " Union All "
        strsql = strsql & "SELECT Distinct (AnagraficaSubAgente.Cognome +' '+ AnagraficaSubAgente.Nome) as NomeAgente, AnagraficaSubAgente.Id"
        strsql = strsql & " FROM AnagraficaSubAgente INNER JOIN ZonaAgenti ON ZonaAgenti.IdSubAgente= AnagraficaSubAgente.Id"

        Try
            cn = New SqlConnection(GetConnectionString())


            da = New SqlDataAdapter(strsql, GetConnectionString)
            ds = New DataSet
            da.Fill(ds, "Agenti")
            With cmbAgenti
                .DataSource = ds.Tables("Agenti")
                .DisplayMember = "NomeAgente"
                .ValueMember = "Id"
            End With

        Catch err As Exception
            MsgBox(err.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Two-stage report. The first CreateView stores the joined adoption rows in a per-user view,
    ''' filtered by agent and optionally by DaAcquistare. The second selects from that view by
    ''' adoption type into qryStatisticaAdozioni_ plus the user id. ImpostaprgBar(2) is called
    ''' first, and the bar is stepped once after each stage.
    ''' </summary>
    Private Sub Stampa_Adozioni_old(ByVal TipoStampa As Int16)
        Dim reportpath As String
        Dim strsql As String = ""
        Dim varFiltro As String = ""
        reportpath = ""

        Dim Didascalie As String = ""

        Dim contaRec As Long = 0

        DevExpress.XtraSplashScreen.SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)

        ImpostaprgBar(2)

        ' DISTINCT collapses identical rows produced by the joins. DataArrivo is a constant empty
        ' column.
        strsql = "Select DISTINCT "
        strsql = strsql & ("'' AS DataArrivo, ZonaAgenti.IdSubAgente, (isnull(AnagraficaSubAgente.Cognome,'')+ ' '+isnull(AnagraficaSubAgente.Nome,'')) As NomeAgente, Adozioni.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, ")
        strsql = strsql & (" Scuole.Cap, Comuni.Comune, Libri.NOVITA, Adozioni.Classe, Adozioni.Sezione, Adozioni.CodTipoScuola, Adozioni.CodSperimentazione, ")
        strsql = strsql & (" Adozioni.CodSpecializzazione, Adozioni.CodISBN, Libri.AUTORE, Libri.DEPAR, Editori.EDITORE, Libri.EURO, Adozioni.Consigliato, Adozioni.DaAcquistare, ")
        strsql = strsql & (" Adozioni.NuovaAdozione, CombinazioniTipoSprSpe.Descrizione, ")
        ' Raggruppamento and RaggStatistico are joined with +. Under SQL Server's default null
        ' handling, one NULL part, such as a Libri column on an unmatched left join, makes the
        ' whole value NULL.
        strsql = strsql & (" Adozioni.Classe + '-' + Adozioni.Sezione + '-' + Adozioni.CodTipoScuola + '-' + Adozioni.CodSperimentazione + '-' + Adozioni.CodSpecializzazione + '-' + CombinazioniTipoSprSpe.Descrizione")
        strsql = strsql & (" AS Raggruppamento, Adozioni.Disciplina AS Materia, MappaScuola.Alunni, Province.Provincia, Adozioni.AnnoAdo, Adozioni.Tipologia, ")
        strsql = strsql & (" Libri.DEPAR + '-' + Adozioni.CodISBN AS RaggStatistico")
        strsql = strsql & (" FROM Scuole INNER JOIN")
        strsql = strsql & (" Adozioni ON Scuole.CodScuola = Adozioni.CodScuola LEFT OUTER JOIN")
        strsql = strsql & (" Libri ON Adozioni.CodISBN = Libri.CodISBN LEFT OUTER JOIN")
        strsql = strsql & (" Editori ON Libri.CODED = Editori.CODED LEFT OUTER JOIN")
        strsql = strsql & (" MappaScuola ON Adozioni.CodTipoScuola = MappaScuola.TipoScuola AND Adozioni.CodSperimentazione = MappaScuola.CodSpr AND ")
        strsql = strsql & (" Adozioni.CodSpecializzazione = MappaScuola.CodSpe AND Adozioni.Sezione = MappaScuola.Sezione AND Adozioni.Classe = MappaScuola.Classe AND ")
        strsql = strsql & (" Adozioni.CodScuola = MappaScuola.CodScuola INNER JOIN")
        strsql = strsql & (" Comuni ON Scuole.IdComune = Comuni.IDComune LEFT OUTER JOIN")
        strsql = strsql & (" Province ON Comuni.IDProvincia = Province.IDProvincia INNER JOIN")
        strsql = strsql & (" ZonaAgenti ON Scuole.CodScuola = ZonaAgenti.CodMeccanografico INNER JOIN")
        strsql = strsql & (" AnagraficaSubAgente ON ZonaAgenti.IdSubAgente = AnagraficaSubAgente.Id INNER JOIN")
        strsql = strsql & (" CombinazioniTipoSprSpe ON MappaScuola.TipoScuola = CombinazioniTipoSprSpe.CodTipoSc AND MappaScuola.CodSpr = CombinazioniTipoSprSpe.CodSpr AND ")
        strsql = strsql & (" MappaScuola.CodSpe = CombinazioniTipoSprSpe.CodSpe INNER JOIN")
        strsql = strsql & (" AgenzieProvince ON Editori.CODED = AgenzieProvince.CodEd AND Scuole.IdProvincia = AgenzieProvince.IdProvincia")


        ' SelectedValue 0 is the "all sub-agents" row, so only a real agent adds a condition. Each
        ' condition ends in " And " so that conditions can be chained.
        If cmbAgenti.SelectedValue > 0 Then
            varFiltro = varFiltro + ("ZonaAgenti.IdSubAgente= " & cmbAgenti.SelectedValue & " And ")
        End If

        Didascalie = "Stampa Adozioni Generale anno: " & AnnoSociale
        'Controllo Checkbox Adozioni Pervenute !Non in Posseso!

        If rdTipoAdozione3.Checked = True Then
            ' The non-possession option restricts the view to DaAcquistare='S' and replaces the
            ' caption set above.
            varFiltro += " Adozioni.DaAcquistare='S' And "
            Didascalie = "Stampa Adozioni Pervenute anno " & AnnoSociale & " : NON IN POSSESSO "
        End If

        'Fine Controllo
        If Not Trim(varFiltro) = "" Then
            ' Mid drops the trailing "And " (4 characters): "ZonaAgenti.IdSubAgente= 5 And "
            ' becomes "ZonaAgenti.IdSubAgente= 5 ". With no condition at all, no WHERE is added.
            strsql = strsql & " Where " & Mid(varFiltro, 1, varFiltro.Length - 4)
        End If

        ' ----------------- NON DEFINITIVA(CICLO = FALSO)
        Cursor = Cursors.WaitCursor
        ' The view name carries the user id, for example qryStatAdozioniGen_12. contaRec is read
        ' after the call, and 0 ends the run with a message instead of the second stage.
        CreateView(strsql, "qryStatAdozioniGen_" & Utente.idUtente, contaRec)
        Cursor = Cursors.Default

        frmInizio.stsProgressBar.PerformStep()

        If contaRec = 0 Then
            ' On the empty path the splash screen is closed and the progress bar reset before the
            ' message box appears.
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)
            ImpostaprgBar(0)
            MsgBox("Attenzione!Nessun risultato trovato per la stampa selezionata", MsgBoxStyle.Information, "Messaggio...")
        Else
            ' ----------------- SELEZIONE (CICLO = VERO)
            'Adozioni pervenute Inizo ciclo
            If rdTipoAdozione2.Checked = True Then
                Didascalie = "Stampa Adozioni Pervenute anno " & AnnoSociale & " : INIZIO CICLO"
                ' Inizio ciclo keeps classes 1 and 4 for school types EE and 1E, class 1 for MM
                ' and 1M, and classes 1 and 3 for every other type. %1 is replaced with the view
                ' name below.
                strsql = "Select * from %1  Where (Classe in ('1','4') And CodTipoScuola in ('EE','1E')) Or (Classe='1' And CodTipoScuola in ('MM','1M')) Or (CodTipoScuola not in ('MM','EE','1E','1M') AND Classe in ('1','3')) "
            Else
                'Adozioni pervenute Nuove
                If rdTipoAdozione4.Checked = True Then
                    Didascalie = "Stampa Adozioni Pervenute anno " & AnnoSociale & " : NUOVE"
                    strsql = "Select * from %1 Where NuovaAdozione='S'"
                Else
                    strsql = "Select * from %1 "
                End If
            End If

            ' Points the second query at the first-stage view: for user 12, %1 becomes
            ' qryStatAdozioniGen_12.
            strsql = Replace(strsql, "%1", "qryStatAdozioniGen_" & Utente.idUtente)

            Cursor = Cursors.WaitCursor
            CreateView(strsql, "qryStatisticaAdozioni_" & Utente.idUtente, contaRec)
            Cursor = Cursors.Default

            frmInizio.stsProgressBar.PerformStep()
            DevExpress.XtraSplashScreen.SplashScreenManager.CloseForm(False)

            ' TipoStampa 2 shows the export panel instead of printing. Any other value prints,
            ' using the report file chosen by rdTipoStampa1.
            If TipoStampa = 2 Then
                grpExport.Visible = True
            Else
                If rdTipoStampa1.Checked = True Then
                    reportpath = "rptStatAdoEditoreAgente.rpt"
                Else
                    reportpath = "rptStatAdoScuolaAgente.rpt"
                End If

                Esegui_Stampa(0, reportpath, Didascalie)

            End If

            ImpostaprgBar(0)
        End If

    End Sub

    ''' <summary>
    ''' Loads the selected agent's saved parameters into the filter controls first, then runs the
    ''' print routine in export mode (TipoStampa 2).
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        CaricaParametri()
        Stampa_Adozioni(2)
    End Sub

    ''' <summary>
    ''' Fills strutturaExport with label and view-column pairs in the order the export offers them.
    ''' It then adds each entry's Campo to chkCampi in that same order, so checklist index i matches
    ''' strutturaExport item i. The list is appended to, not cleared, so this relies on the single
    ''' call from Load.
    ''' </summary>
    Private Sub CreaArray()
        Dim Temp As MyStructure
        strutturaExport.Add(New MyStructure("Codice Meccanografico", "CodScuola"))
        strutturaExport.Add(New MyStructure("Denominazione Scuola", "NomeScuola"))
        strutturaExport.Add(New MyStructure("Indirizzo", "Indirizzo"))
        strutturaExport.Add(New MyStructure("Cap", "Cap"))
        strutturaExport.Add(New MyStructure("Comune", "Comune"))
        strutturaExport.Add(New MyStructure("Provincia", "Provincia"))
        strutturaExport.Add(New MyStructure("Combinazione", "Descrizione"))
        strutturaExport.Add(New MyStructure("Materia", "Materia"))
        strutturaExport.Add(New MyStructure("ISBN", "CodISBN"))
        strutturaExport.Add(New MyStructure("Autore", "Autore"))
        strutturaExport.Add(New MyStructure("Titolo", "DEPAR"))
        strutturaExport.Add(New MyStructure("Editore", "Editore"))
        strutturaExport.Add(New MyStructure("Prezzo", "Euro"))
        strutturaExport.Add(New MyStructure("Classe", "Classe"))
        strutturaExport.Add(New MyStructure("Sezione", "Sezione"))
        strutturaExport.Add(New MyStructure("Alunni", "Alunni"))
        strutturaExport.Add(New MyStructure("Consigliato", "Consigliato"))
        strutturaExport.Add(New MyStructure("Nuova Adozione", "NuovaAdozione"))
        strutturaExport.Add(New MyStructure("Da Acquistare", "DaAcquistare"))
        strutturaExport.Add(New MyStructure("Anno Adozione", "AnnoAdo"))
        strutturaExport.Add(New MyStructure("Tipologia", "Tipologia"))
        strutturaExport.Add(New MyStructure("Agente", "NomeAgente"))

        For i As Integer = 1 To strutturaExport.Count
            Temp = strutturaExport.Item(i - 1)
            chkCampi.Items.Add(Temp.Campo)
        Next
    End Sub

    Private Sub btnChiudiExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudiExport.Click
        grpExport.Visible = False
    End Sub

    Private Sub btnEseguiEsport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEseguiEsport.Click
        Esegui_Export()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click

    End Sub

    ''' <summary>
    ''' Checks every field in the export checklist; btnRemoveCeck below unchecks every field in the
    ''' same way.
    ''' </summary>
    Private Sub btnAddCeck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCeck.Click
        Dim x As Integer

        For x = 0 To chkCampi.Items.Count - 1
            chkCampi.SetItemCheckState(x, CheckState.Checked)
        Next
    End Sub

    Private Sub btnRemoveCeck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCeck.Click
        Dim x As Integer

        For x = 0 To chkCampi.Items.Count - 1
            chkCampi.SetItemCheckState(x, CheckState.Unchecked)
        Next x
    End Sub

    ''' <summary>
    ''' Reads every saved filter row of the selected agent, ordered by TipoFiltro and then Prog.
    ''' Each row is written into the control set named by its TipoFiltro letter plus Prog: D
    ''' discipline, E publisher, P province, I ISBN, S school type. With no rows, the controls keep
    ''' whatever Ripristina_Campi left.
    ''' </summary>
    Private Sub CaricaParametri()
        '----------------------------------------------
        '---- Carica i parametri Statistica Per Agenti
        '---- 
        '----------------------------------------------

        Dim Connessione As New SqlConnection(GetConnectionString())
        Dim Scelta As String = ""
        Dim Classe As String
        Dim Prog As Integer
        Dim Azione As Integer
        Dim IdAgente As Long
        Dim Cmd As New SqlCommand
        Dim dr As SqlDataReader

        ' Runs before any saved row is applied, so values from the rows override whatever it sets.
        Ripristina_Campi()

        Try
            ' If SelectedValue cannot be converted to Long, the parameters stored for IdAgente 0
            ' are read instead.
            IdAgente = cmbAgenti.SelectedValue
        Catch ex As Exception
            IdAgente = 0
        End Try

        Cmd.CommandText = "Select * from Parametri_Provvigioni Where IdAgente=" & IdAgente & " order by [TipoFiltro],[Prog] "
        Cmd.CommandType = CommandType.Text
        ' A CommandTimeout of 0 lets the query wait without a time limit.
        Cmd.CommandTimeout = 0
        Cmd.Connection = Connessione

        Connessione.Open()

        dr = Cmd.ExecuteReader
        If dr.HasRows Then
            Try
                While dr.Read
                    Dim TipoFiltro As String = dr("TipoFiltro")
                    Prog = dr("Prog")
                    Scelta = dr("Scelta")
                    Classe = dr("Classe")
                    Azione = dr("Azione")

                    ' Possesso and the numeric and radio values below are written on every row, so
                    ' the last row read decides them.
                    If dr("Possesso") = 0 Then
                        chkPossesso.Checked = False
                    Else
                        chkPossesso.Checked = True
                    End If

                    numPercentuale.Value = dr("Abbattimento")
                    numProvvigioneEE.Value = dr("ProvvigioneEE")
                    numProvvigioneMM.Value = dr("ProvvigioneMM")
                    numProvvigioneSU.Value = dr("ProvvigioneSU")
                    rdDefiscalizzazione.SelectedIndex = dr("Defiscalizzazione")
                    rdTrattenuta.SelectedIndex = dr("Trattenuta")
                    rdTipoAgente.SelectedIndex = dr("TipoTrattenuta")

                    Select Case TipoFiltro
                        Case "D"
                            ' Rows arrive sorted by Prog, so Prog 4, 5 and so on come in order,
                            ' and each one adds a filter row before the lookup by name. Prog 1 to
                            ' 3 use the controls already on the panel.
                            If Prog > 3 Then CaricaControlloDisciplina()

                            ' Discipline combos have no value member, so Scelta is restored as
                            ' text. The publisher and province combos below restore it as
                            ' SelectedValue (CodEd or IdProvincia). Azione is the index of the
                            ' paired radio group.
                            CType(Me.pnlDisciplina.Controls("cmbDisciplina" & Prog), ComboBox).Text = Scelta
                            CType(Me.pnlDisciplina.Controls("rdTipoDisciplina" & Prog), DevExpress.XtraEditors.RadioGroup).SelectedIndex = Azione
                        Case "E"
                            If Prog > 3 Then CaricaControlloEditori()

                            CType(Me.pnlEditori.Controls("cmbEditore" & Prog), ComboBox).SelectedValue = Scelta
                            CType(Me.pnlEditori.Controls("rdEditori" & Prog), DevExpress.XtraEditors.RadioGroup).SelectedIndex = Azione
                        Case "P"
                            If Prog > 3 Then CaricaControlloProvincia()

                            CType(Me.pnlProvincia.Controls("cmbProvincia" & Prog), ComboBox).SelectedValue = Scelta
                            CType(Me.pnlProvincia.Controls("rdTipoProvincia" & Prog), DevExpress.XtraEditors.RadioGroup).SelectedIndex = Azione
                        Case "I"
                            If Prog > 3 Then CaricaControlloISBN()

                            CType(Me.pnlISBN.Controls("txtISBN" & Prog), TextBox).Text = Scelta
                            CType(Me.pnlISBN.Controls("rdISBN" & Prog), DevExpress.XtraEditors.RadioGroup).SelectedIndex = Azione

                        Case "S"
                            If Prog > 3 Then CaricaControlloScuole()

                            CType(Me.pnlTipoScuola.Controls("cmbTipoScuola" & Prog), ComboBox).Text = Scelta
                            CType(Me.pnlTipoScuola.Controls("rdTipoScuola" & Prog), DevExpress.XtraEditors.RadioGroup).SelectedIndex = Azione
                            ' School-type rows also carry Classe, which goes into the matching
                            ' txtClasse box.
                            CType(Me.pnlTipoScuola.Controls("txtClasse" & Prog), TextBox).Text = Classe

                    End Select
                End While

                Connessione.Close()
            Catch err As Exception
                MsgBox(err.Message)
            Finally
                Connessione.Close()
            End Try

        Else
            '------ NON CI SONO PARAMETRI SALVATI !
            Connessione.Close()
        End If


    End Sub

    ''' <summary>
    ''' Adds a discipline combo and radio group to pnlDisciplina through AggiungiControllo, finds
    ''' the combo by name plus ContatoreDisciplina, fills it, and selects its first entry. For
    ''' example, counter 4 gives cmbDisciplina4 and the label "N° Filtri: (4)".
    ''' </summary>
    Private Sub CaricaControlloDisciplina()
        AggiungiControllo(ContatoreDisciplina, "cmbDisciplina", "rdTipoDisciplina", pnlDisciplina)

        Dim cmb As ComboBox = CType(pnlDisciplina.Controls("cmbDisciplina" & ContatoreDisciplina), ComboBox)
        LoadCombo(cmb, "Disciplina", CaricaDisciplina(), "Disciplina", "")
        cmb.SelectedIndex = 0

        lblTotDiscipline.Text = "N° Filtri: (" & ContatoreDisciplina & ")"

    End Sub

    ''' <summary>
    ''' Same steps for publishers. The value member CodEd is what lets CaricaParametri restore a
    ''' saved publisher through SelectedValue.
    ''' </summary>
    Private Sub CaricaControlloEditori()
        AggiungiControllo(ContatoreEditori, "cmbEditore", "rdEditori", pnlEditori)

        Dim cmb As ComboBox = CType(pnlEditori.Controls("cmbEditore" & ContatoreEditori), ComboBox)
        LoadCombo(cmb, "Editore", CaricaEditori(), "Editore", "CodEd")
        cmb.SelectedIndex = 0

        lblTotEditori.Text = "N° Filtri: (" & ContatoreEditori & ")"
    End Sub

    ''' <summary>
    ''' Same steps for provinces, with IdProvincia as the value that CaricaParametri sets from
    ''' Scelta.
    ''' </summary>
    Private Sub CaricaControlloProvincia()
        AggiungiControllo(ContatoreProvincia, "cmbProvincia", "rdTipoProvincia", pnlProvincia)

        Dim cmb As ComboBox = CType(pnlProvincia.Controls("cmbProvincia" & ContatoreProvincia), ComboBox)
        LoadCombo(cmb, "NomeProvincia", CaricaProvince(), "NomeProvincia", "IdProvincia")
        cmb.SelectedIndex = 0

        lblTotProvincie.Text = "N° Filtri: (" & ContatoreProvincia & ")"
    End Sub

    ''' <summary>
    ''' Same steps for school types. The new row's txtClasse box is expected to be created by
    ''' AggiungiControllo, since CaricaParametri writes Classe to it by name.
    ''' </summary>
    Private Sub CaricaControlloScuole()
        AggiungiControllo(ContatoreTipoScuola, "cmbTipoScuola", "rdTipoScuola", pnlTipoScuola)

        Dim cmb As ComboBox = CType(pnlTipoScuola.Controls("cmbTipoScuola" & ContatoreTipoScuola), ComboBox)
        LoadCombo(cmb, "TipiScuola", CaricaTipiScuole(), "DescTipoScuola", "")
        cmb.SelectedIndex = 0

        lblTotScuole.Text = "N° Filtri: (" & ContatoreTipoScuola & ")"
    End Sub

End Class
