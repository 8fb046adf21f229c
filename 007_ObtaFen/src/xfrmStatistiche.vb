' Builds adoption statistics by publisher, by school or for competing publishers, then previews
' them, prints them or exports them to CSV. The form first loads its filter lists from SQL Server.
' StampaAdozioni turns the user's filters into database views whose names end in the user's id,
' builds a WHERE clause from the agent, date, province, publisher and school-type filters, and
' passes the result to Esegui_Stampa, to Stampa_Riepilogo or to the export panel. Esegui_Stampa
' points each report table at these per-user views by rewriting the "_0" suffix. The export relies
' on strutturaExport, which CreaArray fills at load in the same order as the checklist shown
' later.
Imports System.IO
Imports System.Data.SqlTypes
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraSplashScreen


Public Class XfrmStatistiche
    ''' <summary>
    ''' Pairs of caption and column used by the CSV export. StampaAdozioni adds the captions to
    ''' chkCampi in this order, and Esegui_Export maps checklist position i back to entry i, so both
    ''' orders must match.
    ''' </summary>
    Dim strutturaExport As New ArrayList
    ''' <summary>
    ''' Printer chosen in btnStampa_Click. Esegui_Stampa reads it only on the printer path, when
    ''' FlagStampa is not 0.
    ''' </summary>
    Private deviceName As String
    ''' <summary>
    ''' Number of copies, set together with deviceName just before StampaAdozioni(1).
    ''' </summary>
    Private NumCopieStampa As Integer

    ''' <summary>
    ''' Joins the caption shown to the user (Campo) with the column name placed in the export SELECT
    ''' (Field).
    ''' </summary>
    Private Structure MyStructure
        Private _Campo As String
        Private _Field As String

        Public Property Campo() As String
            Get
                Return _Campo
            End Get
            Set(ByVal Value As String)
                _Campo = Value
            End Set
        End Property
        Public Property Field() As String
            Get
                Return _Field
            End Get
            Set(ByVal Value As String)
                _Field = Value
            End Set
        End Property
        Public Sub New(ByRef Campo As String, ByRef Field As String)
            _Field = Field
            _Campo = Campo
        End Sub
    End Structure

    ''' <summary>
    ''' Runs on every activation, so the window is maximized again each time it regains focus.
    ''' </summary>
    Private Sub XfrmStatistiche_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub XfrmStatistiche_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The shared child counter goes down only when this form closes on its own. When the MDI
        ' parent is closing, the counter is left unchanged.
        If e.CloseReason <> CloseReason.MdiFormClosing Then
            m_ChildFormNumber -= 1

        End If
    End Sub

    Private Sub XfrmStatistiche_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then Me.Close() 'Esce con il tasto ESC
    End Sub

    ''' <summary>
    ''' If the connection test fails the form closes before any list is loaded. CreaArray runs once
    ''' per form instance, so the export entries are never added twice.
    ''' </summary>
    Private Sub XfrmStatistiche_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 0
        Me.Left = 0

        'Controllo la connessione al database
        If Not TestConnessione() Then Me.Close() : Exit Sub
        CreaArray()
        ' Carica il combo con le date di protocollo presenti sul dbase
        CaricaCombo()
    End Sub

    ''' <summary>
    ''' Fills three pickers: protocol dates with their school counts, the provinces of the current
    ''' agency, and the sub-agents. Where "all" is meant, each list gets a leading synthetic row
    ''' with id 0, and the rest of the form treats index 0 as that row. Errors appear in a message
    ''' box and do not stop the form from opening.
    ''' </summary>
    Private Sub CaricaCombo()
        Dim strQuery As String = ""

        Dim cnnScuola As SqlConnection
        Dim dtaScuola As SqlDataAdapter
        Dim dtRs As DataSet

        Try

            cnnScuola = New SqlConnection(GetConnectionString())
            dtRs = New DataSet

            ' CARICO IL COMBOBOX ADOZIONI
            strQuery = "Select convert(char(10),cast(DataProtocollo as Datetime),103) As DataProtocollo ,TotScuole from "
            strQuery += " ("
            ' The substrings take characters 7-10, 4-5 and 1-2 of the stored dd/mm/yyyy text and
            ' join them as yyyymmdd. Grouping on that text counts protocol rows per day. The outer
            ' query casts yyyymmdd to a datetime and formats it with style 103, which turns it
            ' back into dd/mm/yyyy.
            strQuery += " Select convert(char(10),substring(DataProtocollo,7,4)+substring(DataProtocollo,4,2)+substring(DataProtocollo,1,2) ,103) as DataProtocollo " _
                + " ,count(CodScuola) as TotScuole "
            strQuery += " From Protocollo"
            strQuery += " group by convert(char(10),substring(DataProtocollo,7,4)+substring(DataProtocollo,4,2)+substring(DataProtocollo,1,2),103) "
            strQuery += " ) as tmp"
            strQuery += " order by convert(char(10),DataProtocollo,103) desc"
            dtaScuola = New SqlDataAdapter(strQuery, cnnScuola)
            dtaScuola.Fill(dtRs, "DataProtocollo")

            ' Display and value are both the dd/mm/yyyy text. StampaAdozioni compares this value
            ' with DataArrivo, which is formatted the same way, so the two formats must stay
            ' aligned.
            With Me.cmbDataAdozioni
                .Properties.DataSource = dtRs.Tables("DataProtocollo")
                .Properties.DisplayMember = "DataProtocollo"
                .Properties.ValueMember = "DataProtocollo"
            End With


            ' CARICO IL COMBOBOX PROVINCE

            strQuery = "Select 0 as IdProvincia,'+Tutte le Province' as NomeProvincia"
            ' The fixed row with IdProvincia 0 becomes index 0, the "all provinces" entry.
            ' StampaAdozioni loops from index 1 over the real provinces, and Carica_Editori adds a
            ' province condition only for indexes above 0.
            strQuery += " Union All"
            strQuery += " SELECT Distinct Province.IdProvincia,Province.NomeProvincia"
            strQuery += " FROM Province INNER JOIN (AgenzieAlnerel INNER JOIN AgenzieProvince ON AgenzieAlnerel.IdAgenziaAlnerel = AgenzieProvince.IdAgenzia) ON Province.IDProvincia = AgenzieProvince.IdProvincia"
            ' Only provinces linked to the current agency are listed.
            strQuery += " Where AgenzieProvince.IdAgenzia=" & Agenzia.IdAgenzia

            dtaScuola = New SqlDataAdapter(strQuery, cnnScuola)
            dtaScuola.Fill(dtRs, "Province")

            With Me.lstProvincie
                .DataSource = dtRs.Tables("Province")
                .DisplayMember = "NomeProvincia"
                .ValueMember = "IdProvincia"
            End With
            cnnScuola.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Carica il combo dei subagenti
        strQuery = "SELECT '+ Tutti i sub-Agenti' as NomeAgente, 0 as Id  Union All "
        ' The fixed row with Id 0 must land at index 0, because the form reads
        ' cmbAgenti.SelectedIndex 0 as "all sub-agents". ORDER BY NomeAgente sorts the whole
        ' union, so that row's name has to sort before every real name.
        strQuery += "SELECT Distinct (AnagraficaSubAgente.Cognome +' '+ AnagraficaSubAgente.Nome) as NomeAgente, AnagraficaSubAgente.Id"
        strQuery += " FROM AnagraficaSubAgente INNER JOIN ZonaAgenti ON ZonaAgenti.IdSubAgente= AnagraficaSubAgente.Id ORDER BY NomeAgente"

        Dim cnnLocal As SqlConnection
        Dim dtaLocal As SqlDataAdapter
        Dim dtsLocal As DataSet

        Try
            cnnLocal = New SqlConnection(GetConnectionString())
            ' The adapter gets the connection string itself, so Fill opens and closes its own
            ' connection.
            dtaLocal = New SqlDataAdapter(strQuery, GetConnectionString())
            dtsLocal = New DataSet

            dtaLocal.Fill(dtsLocal, "Agenti")

            With Me.cmbAgenti
                .DataSource = dtsLocal.Tables("Agenti")
                .DisplayMember = "NomeAgente"
                .ValueMember = "Id"
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' The publisher list is reloaded first because its contents depend on whether a competition
    ''' report (index 4, 5 or 6) is selected. The code then enables only the options that apply. The
    ''' school page break and the single-school code are available only for the valorized list. CSV
    ''' export and agent change are turned off for competition reports. Index 2, and any index not
    ''' listed, leaves the controls as they are.
    ''' </summary>
    Private Sub rdTipoStampa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTipoStampa.SelectedIndexChanged

        Carica_Editori()

        Select Case rdTipoStampa.SelectedIndex

            Case 0 'ELENCO ADOZIONI X EDITORE
                ' Clearing the checkbox matters as well as disabling it: Esegui_Stampa applies the
                ' page break only when the box is both checked and enabled.
                Me.chkCambioScuola.Checked = False
                Me.chkCambioScuola.Enabled = False
                Me.txtCodScuola.Text = ""
                Me.txtCodScuola.Enabled = False
                Me.btnExport.Enabled = True
                cmbAgenti.Enabled = True
                chkCambioAgente.Enabled = True

            Case 1 ' ELENCO ADOZIONI VALORIZZATE
                Me.chkCambioScuola.Enabled = True
                Me.txtCodScuola.Enabled = True
                Me.btnExport.Enabled = True
                cmbAgenti.Enabled = True
                chkCambioAgente.Enabled = True

            Case 3 ' TOTALI X EDITORE
                Me.chkCambioScuola.Checked = False
                Me.chkCambioScuola.Enabled = False
                Me.txtCodScuola.Text = ""
                Me.txtCodScuola.Enabled = False
                Me.btnExport.Enabled = True
                cmbAgenti.Enabled = True
                chkCambioAgente.Enabled = True

            Case 4 'CONCORRENZA X EDITORE
                Me.chkCambioScuola.Checked = False
                Me.chkCambioScuola.Enabled = False
                Me.txtCodScuola.Text = ""
                Me.txtCodScuola.Enabled = False
                Me.btnExport.Enabled = False
                cmbAgenti.Enabled = True
                chkCambioAgente.Enabled = False

            Case 5 'CONCORRENZA X SCUOLA
                Me.chkCambioScuola.Checked = False
                Me.chkCambioScuola.Enabled = False
                Me.txtCodScuola.Text = ""
                Me.txtCodScuola.Enabled = False
                Me.btnExport.Enabled = False
                cmbAgenti.Enabled = True
                chkCambioAgente.Enabled = False

            Case 6 ' TOTALI X CONCORRENZA
                Me.chkCambioScuola.Checked = False
                Me.chkCambioScuola.Enabled = False
                Me.txtCodScuola.Text = ""
                Me.txtCodScuola.Enabled = False
                Me.btnExport.Enabled = False
                cmbAgenti.Enabled = True
                chkCambioAgente.Enabled = False
            Case Else
                'non succede nulla 
        End Select
    End Sub

    ''' <summary>
    ''' Opens the shared lookup grid on school types. After the modal dialog, RigaGriglia(0) = "0"
    ''' is treated as "no choice". Otherwise the description in column 1 is shown, and the type list
    ''' in column 2 goes into Tag. StampaAdozioni reads the Tag, not the Text, for its charindex
    ''' filter.
    ''' </summary>
    Private Sub txtTipoScuola_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtTipoScuola.ButtonClick
        AddColumnsGridRicerca(0, "Tipo", "CodTipoSc", 180, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Descrizione", "DescTipoScuola", 400, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Elenco", "ElencoTipiScuola", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        Dim strQuery As String = "SELECT * FROM TipiScuola Order By CodTipoSc"
        With frmGriglia
            .cnnGriglia = GetConnectionString()
            .queryGriglia = strQuery
            .nomefileVisualizzazione = "lstTipiScuola"
            .ShowDialog()
        End With
        If RigaGriglia(0) <> "0" Then
            txtTipoScuola.Tag = RigaGriglia(2)
            txtTipoScuola.Text = RigaGriglia(1)
        End If
    End Sub

    ''' <summary>
    ''' Book lookup. The chosen ISBN (column 0) becomes txtLibro.Text, which StampaAdozioni matches
    ''' exactly against Adozioni.CodISBN.
    ''' </summary>
    Private Sub txtLibro_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtLibro.ButtonClick
        Me.Cursor = Cursors.WaitCursor
        AddColumnsGridRicerca(0, "ISBN", "CodISBN", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Autore", "Autore", 120, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Titolo", "Titolo", 200, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Materia", "Materia", 120, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(5, "Editore", "Editore", 120, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(6, "Prezzo", "Prezzo", 50, DevExpress.Utils.FormatType.Custom, "c", DevExpress.XtraGrid.ColumnSortMode.Value, True, False, 2)

        Dim strQuery As String = "SELECT Libri.CodISBN, Libri.CdPar, Libri.Autore, Libri.DEPAR as Titolo, Libri.CodMat, Materie.DESCRI as Materia, Libri.CodEd, Editori.Editore, "
        strQuery += " Libri.CodOpe, Libri.Vol, Libri.VolB, Libri.Euro as Prezzo, Libri.DatPre, Libri.Data, Libri.Pagine, Libri.Pagine1, Libri.Novita"
        strQuery += " FROM  Libri LEFT OUTER JOIN"
        strQuery += " Materie ON Libri.CODMAT = Materie.COD LEFT OUTER JOIN"
        strQuery += " Editori ON Libri.CODED = Editori.CODED"
        strQuery += " Order By Depar"
        With frmGriglia
            .cnnGriglia = GetConnectionString()
            .queryGriglia = strQuery
            .nomefileVisualizzazione = "lstLibri"
            .ShowDialog()
        End With
        Me.Cursor = Cursors.Default
        If RigaGriglia(0) <> "0" Then txtLibro.Text = RigaGriglia(0)
    End Sub

    ''' <summary>
    ''' School lookup across provinces that appear in AgenzieProvince, with municipality and
    ''' province shown.
    ''' </summary>
    Private Sub txtCodScuola_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCodScuola.ButtonClick


        Me.Cursor = Cursors.WaitCursor

        Dim strQuery As String

        strQuery = "SELECT distinct Scuole.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Comuni.Comune, Province.Provincia"
        strQuery += " FROM ((AgenzieProvince INNER JOIN Scuole ON AgenzieProvince.IdProvincia = Scuole.IdProvincia) INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) INNER JOIN Province ON Comuni.IDProvincia = Province.IDProvincia"

        ' if utente subAgente
        If Utente.TipoUtente = TipoUtente.UtenteGenerico Then
            ' Sub-agent users see only the schools of their own zone.
            strQuery += " Where Scuole.CodScuola In (Select Distinct CodMeccanografico From ZonaAgenti Where IdSubAgente=" & Utente.idUtente & ")"
        End If

        strQuery += " Order By Scuole.CodScuola"

        AddColumnsGridRicerca(0, "Codice", "CodScuola", 80, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(1, "Denominazione", "NomeScuola", 250, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(2, "Indirizzo", "Indirizzo", 120, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(3, "Comune", "Comune", 100, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)
        AddColumnsGridRicerca(4, "Pr", "Provincia", 50, DevExpress.Utils.FormatType.None, "", DevExpress.XtraGrid.ColumnSortMode.DisplayText, True, False, 0)

        With frmGriglia
            .cnnGriglia = GetConnectionString()
            .queryGriglia = strQuery
            .nomefileVisualizzazione = "lstScuole"
            .ShowDialog()
        End With

        ' Same "0 means no choice" rule as the other lookups. The chosen code is then checked by
        ' txtCodScuola_Validated.
        If RigaGriglia(0) <> "0" Then txtCodScuola.Text = RigaGriglia(0)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Publishers depend on the selected province, so each click reloads them.
    ''' </summary>
    Private Sub lstProvincie_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lstProvincie.Click

        Carica_Editori()

    End Sub

    ''' <summary>
    ''' Fills lstEditori, using CodEd as the value. For competition reports (4 to 6) it lists
    ''' publishers from Editori. When a real province is selected, it excludes the publishers the
    ''' current agency represents there, which leaves the competitors. For every other report it
    ''' lists only publishers the agency represents, either in every province or in the selected
    ''' one. Index 0 (the "all" row) and -1 (nothing selected) add no province condition.
    ''' </summary>
    Private Sub Carica_Editori()

        Dim strQuery As String

        If rdTipoStampa.SelectedIndex = 4 Or rdTipoStampa.SelectedIndex = 5 Or rdTipoStampa.SelectedIndex = 6 Then
            strQuery = "SELECT DISTINCT CodEd, EDITORE from Editori"
            If lstProvincie.SelectedIndex > 0 Then
                strQuery += " WHERE CodEd not in (Select AgenzieProvince.CodEd From AgenzieProvince Where AgenzieProvince.IdProvincia=" & lstProvincie.SelectedValue & " AND AgenzieProvince.IdAgenzia=" & Agenzia.IdAgenzia & ")"
            End If
        Else
            If lstProvincie.SelectedIndex = 0 Then
                strQuery = "SELECT DISTINCT AgenzieProvince.CodEd, Editori.EDITORE"
            Else
                strQuery = "SELECT DISTINCT AgenzieProvince.CodEd, Editori.EDITORE"
            End If
            strQuery += " FROM (Province INNER JOIN (AgenzieAlnerel INNER JOIN AgenzieProvince ON AgenzieAlnerel.IdAgenziaAlnerel = AgenzieProvince.IdAgenzia) ON Province.IDProvincia = AgenzieProvince.IdProvincia) INNER JOIN Editori ON AgenzieProvince.CodEd = Editori.CODED"
            strQuery += " Where AgenzieProvince.IdAgenzia=" & Agenzia.IdAgenzia

            If lstProvincie.SelectedIndex > 0 Then

                strQuery += " And AgenzieProvince.IdProvincia =" & lstProvincie.SelectedValue

            End If

        End If

        LoadList(lstEditori, "Editori", strQuery, "Editore", "CodEd")

    End Sub

    ''' <summary>
    ''' TipoStampa 0 previews, 1 prints to the chosen printer, and 2 opens the export panel. The
    ''' method builds helper views, assembles the filter, creates the general view, then the
    ''' per-school average view, and finally the report view. Everything runs only when at least one
    ''' publisher is checked.
    ''' </summary>
    Private Sub StampaAdozioni(ByVal TipoStampa As Integer)

        Dim cnnScuola As New SqlConnection(GetConnectionString())
        Dim strQuery As String
        Dim strQueryVicino As String
        Dim lngInizio As Integer
        Dim LngFine As Integer
        Dim NumCampi As Integer
        Dim NumRec As Long
        Dim NomeReport As String
        Dim TitoloStampa As String = ""
        Dim SottoTitolo As String = "Gestione Integrata ADozioni Alnerel: ANNO " + AnnoSociale
        Dim strQueryDataArrivoLibro As String
        Dim strPrinc As String
        Dim strSecondaria As String
        Dim TitoloEditore As String

        strPrinc = ""
        TitoloEditore = ""
        If lstEditori.CheckedItems.Count = 0 Then
            MsgBox("Attenzione! Nessun editore selezionato", MsgBoxStyle.Critical, "Messaggio...")

        Else
            Me.Cursor = Cursors.WaitCursor
            SplashScreenManager.ShowForm(Me, GetType(xfrmWait), True, True, False)
            ' Quotes are doubled because Esegui_Stampa puts the title inside a single-quoted
            ' Crystal formula string. The province text is read here, before the loops below
            ' change the selection.
            TitoloEditore = "  per la provincia di (" & Replace(lstProvincie.Text, "'", "''") & ")"

            ' Conditions are joined with " and " after this opening "(". A value of exactly "("
            ' later therefore means no condition was added.
            strSecondaria = "("
            ' The five steps match the five PerformStep calls on the print path. The export path
            ' performs only four of them.
            ImpostaprgBar(5)
            'carica la determinazione della data ultimo protocollo e la creazione della vista x il recupero dei dati
            strQueryDataArrivoLibro = "SELECT DISTINCT CodScuola, convert(char(10),cast(Max(substring(DataProtocollo,7,4)+substring(DataProtocollo,4,2)+substring(DataProtocollo,1,2)) as Datetime),103) AS DataArrivo From Protocollo GROUP BY codScuola;"


            ' Creates a per-school view holding the latest protocol date. Max runs on the yyyymmdd
            ' text, so it picks the latest day, and the result is then formatted as dd/mm/yyyy.
            ' Each view name ends in the user's id, so each user has separate views.
            CreateView(strQueryDataArrivoLibro, "qryDataArrivoAdozioni_" & Utente.idUtente, 0)
            frmInizio.stsProgressBar.PerformStep()

            'carica la determinazione dello sub agente e la creazione della vista x l'agente scuola corrente
            strQueryVicino = "SELECT DISTINCT CodMeccanografico, ZonaAgenti.idSubAgente, (AnagraficaSubAgente.Cognome +' '+AnagraficaSubAgente.Nome) as RagSocAgente "
            strQueryVicino += " From ZonaAgenti inner join AnagraficaSubAgente on ZonaAgenti.idSubAgente=AnagraficaSubAgente.id"
            ' Maps each school code to its sub-agent. The ckAgenti query joins this view as %4.
            CreateView(strQueryVicino, "qryZonaAgenti_" & Utente.idUtente, 0)
            frmInizio.stsProgressBar.PerformStep()
            cnnScuola.Open()

            ' With ckAgenti on, the inner join on the zone view keeps only schools that have a
            ' sub-agent and adds the agent columns. Without it, IdSubAgente is a constant 0 and
            ' there is no RagSocAgente column. That is why the export leaves out the last
            ' strutturaExport entry in that case.
            If ckAgenti.EditValue Then

                ' %3 and %4 stay as placeholders until the whole WHERE clause is built, because
                ' the agent filter text also uses %4.
                strQuery = "SELECT DISTINCT %4.idSubAgente,%4.RagSocAgente,%3.DataArrivo, Adozioni.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Cap, Comuni.Comune, Libri.NOVITA, Adozioni.Classe, "
                strQuery += " Adozioni.Sezione, Adozioni.CodTipoScuola, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione, Adozioni.CodISBN, Libri.AUTORE, Libri.DEPAR, Editori.EDITORE, "
                strQuery += " Adozioni.Disciplina As Materia, "
                strQuery += " Libri.EURO, Adozioni.Consigliato, Adozioni.DaAcquistare, Adozioni.NuovaAdozione, CombinazioniTipoSprSpe.Descrizione, (Adozioni.Classe+'-'+Adozioni.Sezione+'-'+Adozioni.CodTipoScuola+'-'+Adozioni.CodSperimentazione+'-'+Adozioni.CodSpecializzazione+'-'+CombinazioniTipoSprSpe.Descrizione) AS Raggruppamento, "
                strQuery += " MappaScuola.Alunni, Province.Provincia,Adozioni.AnnoAdo,Adozioni.Tipologia,(Libri.Depar+'-'+Adozioni.CodISBN) As RaggStatistico "
                strQuery += " from Scuole INNER JOIN"
                strQuery += " Adozioni ON Scuole.CodScuola = Adozioni.CodScuola LEFT OUTER JOIN"
                strQuery += " Libri ON Adozioni.CodISBN = Libri.CodISBN LEFT OUTER JOIN"
                strQuery += " Editori ON Libri.CODED = Editori.CODED LEFT OUTER JOIN"
                strQuery += " MappaScuola ON Adozioni.CodScuola = MappaScuola.CodScuola AND Adozioni.Classe = MappaScuola.Classe AND Adozioni.Sezione = MappaScuola.Sezione AND "
                strQuery += " Adozioni.CodSpecializzazione = MappaScuola.CodSpe AND Adozioni.CodSperimentazione = MappaScuola.CodSpr AND "
                strQuery += " Adozioni.CodTipoScuola = MappaScuola.TipoScuola INNER JOIN"
                strQuery += " Comuni ON Scuole.IdComune = Comuni.IDComune INNER JOIN"
                strQuery += " %4 ON Scuole.CodScuola = %4.CodMeccanografico LEFT OUTER JOIN"
                strQuery += " Province ON Comuni.IDProvincia = Province.IDProvincia LEFT OUTER JOIN"
                strQuery += " CombinazioniTipoSprSpe ON Adozioni.Combinazione = CombinazioniTipoSprSpe.Descrizione AND "
                strQuery += " Adozioni.CodTipoScuola = CombinazioniTipoSprSpe.CodTipoSc LEFT OUTER JOIN"
                strQuery += " %3 ON Scuole.CodScuola = %3.CodScuola"

                ' Index 0 is the "all sub-agents" row, so no agent condition is added for it.
                If cmbAgenti.SelectedIndex <> 0 Then
                    strSecondaria += "%4.idSubAgente=" & cmbAgenti.SelectedValue & " and "
                End If
            Else

                strQuery = "SELECT DISTINCT 0 as IdSubAgente,%3.DataArrivo, Adozioni.CodScuola, Scuole.NomeScuola, Scuole.Indirizzo, Scuole.Cap, Comuni.Comune, Libri.NOVITA, Adozioni.Classe, Adozioni.Sezione, Adozioni.CodTipoScuola, Adozioni.CodSperimentazione, Adozioni.CodSpecializzazione, Adozioni.CodISBN, Libri.AUTORE, Libri.DEPAR, Editori.EDITORE, Adozioni.Disciplina As Materia, "
                strQuery += " Libri.EURO, Adozioni.Consigliato, Adozioni.DaAcquistare, Adozioni.NuovaAdozione, CombinazioniTipoSprSpe.Descrizione, (Adozioni.Classe+'-'+Adozioni.Sezione+'-'+Adozioni.CodTipoScuola+'-'+Adozioni.CodSperimentazione+'-'+Adozioni.CodSpecializzazione+'-'+CombinazioniTipoSprSpe.Descrizione) AS Raggruppamento, MappaScuola.Alunni, Province.Provincia,Adozioni.AnnoAdo,Adozioni.Tipologia,(Libri.Depar+'-'+Adozioni.CodISBN) As RaggStatistico "

                strQuery += " FROM (((((((Scuole INNER JOIN Adozioni ON Scuole.CodScuola = Adozioni.CodScuola) LEFT JOIN Libri ON Adozioni.CodISBN = Libri.CodIsbn) LEFT JOIN Editori ON Libri.CODED = Editori.CODED) LEFT JOIN MappaScuola ON (Adozioni.CodScuola = MappaScuola.CodScuola) AND (Adozioni.Classe = MappaScuola.Classe) AND (Adozioni.Sezione = MappaScuola.Sezione) "
                strQuery += " AND (Adozioni.CodSpecializzazione = MappaScuola.CodSpe) AND (Adozioni.CodSperimentazione = MappaScuola.CodSpr) AND (Adozioni.CodTipoScuola = MappaScuola.TipoScuola)) INNER JOIN Comuni ON Scuole.IdComune = Comuni.IDComune) LEFT JOIN Province ON Comuni.IDProvincia = Province.IDProvincia) LEFT JOIN CombinazioniTipoSprSpe ON (Adozioni.Combinazione = CombinazioniTipoSprSpe.Descrizione) AND (Adozioni.CodTipoScuola = CombinazioniTipoSprSpe.CodTipoSc)) LEFT JOIN %3 ON Scuole.CodScuola = %3.CodScuola "
            End If

            If Not IsNothing(cmbDataAdozioni.EditValue) Then

                ' DataArrivo in the %3 view is already ten-character dd/mm/yyyy text, and the
                ' combo value has the same format. The exact match keeps adoptions from schools
                ' whose latest protocol falls on the chosen day.
                strSecondaria += "Convert(char(10),DataArrivo,103)= '" & Convert.ToString(cmbDataAdozioni.EditValue).Replace("'", "''") & "' and "
            End If


            ' The default range, 1 to Count-1, covers every real province and skips the "all" row.
            ' For example, four rows (the "all" row plus three provinces) give a loop from 1 to 3.
            lngInizio = 1
            LngFine = lstProvincie.Items.Count - 1
            ' A typed school code with no province selected is treated as "all provinces".
            If Trim(txtCodScuola.Text) <> "" And lstProvincie.SelectedIndex = -1 Then lstProvincie.SelectedIndex = 0

            ' When one real province is selected, the loop runs for that province only.
            If lstProvincie.SelectedIndex > 0 Then
                lngInizio = lstProvincie.SelectedIndex
                LngFine = lstProvincie.SelectedIndex
            End If

            If lstEditori.CheckedItems.Count > 0 Then
                For i As Integer = lngInizio To LngFine
                    ' Each row is selected in turn so that SelectedValue returns that province's
                    ' id.
                    lstProvincie.SelectedIndex = i

                    For j As Integer = 0 To lstEditori.CheckedItems.Count - 1
                        If rdTipoStampa.SelectedIndex = 4 Or rdTipoStampa.SelectedIndex = 5 Or rdTipoStampa.SelectedIndex = 6 Then
                            ' Competition reports filter only on province and publisher. The other
                            ' reports also limit school types through Cerca_TipoScuola. Every term
                            ' ends with " Or ", which is trimmed below.
                            strPrinc += " (Scuole.IdProvincia=" & lstProvincie.SelectedValue & " And Libri.CodEd = " & CStr(CType(lstEditori.CheckedItems(j), DataRowView).Row.ItemArray(0)) & ") Or "
                        Else
                            ' Cerca_TipoScuola runs its query on cnnScuola, which was opened
                            ' above.
                            strPrinc += Cerca_TipoScuola(lstProvincie.SelectedValue, CType(lstEditori.CheckedItems(j), DataRowView).Row.ItemArray(0), cnnScuola)
                        End If

                    Next j
                Next i
            Else
                If Trim(txtLibro.Text) = "" Then
                    For i As Integer = lngInizio To LngFine
                        lstProvincie.SelectedIndex = i

                        For j As Integer = 0 To lstEditori.CheckedItems.Count - 1

                            If rdTipoStampa.SelectedIndex = 4 Or rdTipoStampa.SelectedIndex = 5 Or rdTipoStampa.SelectedIndex = 6 Then
                                strPrinc += " (Scuole.IdProvincia=" & lstProvincie.SelectedValue & " And Libri.CodEd = " & CType(lstEditori.CheckedItems(j), DataRowView).Row.ItemArray(0) & ") Or "
                            Else
                                strPrinc += Cerca_TipoScuola(lstProvincie.SelectedValue, CType(lstEditori.CheckedItems(j), DataRowView).Row.ItemArray(0), cnnScuola)
                            End If

                        Next j
                    Next i
                End If
            End If
            cnnScuola.Close()
            ' Drops the trailing four characters. For example, "(%4.idSubAgente=7 and " becomes
            ' "(%4.idSubAgente=7 ". Then " And (", the OR terms without their final " Or ", and
            ' "))" are appended. The last ")" closes the " Where (" added later. When only OR
            ' terms exist, the lone "(" is replaced by those terms followed by ")".
            If Len(strSecondaria) > 1 Then
                strSecondaria = Mid(strSecondaria, 1, Len(strSecondaria) - 4) & ")"
                If Len(strPrinc) > 1 Then strSecondaria += " And (" & Mid(strPrinc, 1, Len(strPrinc) - 4) & "))"

            Else
                If Len(strPrinc) > 1 Then
                    strSecondaria = Mid(strPrinc, 1, Len(strPrinc) - 4) & ")"
                End If
            End If

            ' A chosen date sets the title. Without a date, only indexes 0 to 2 get a title here.
            If Not IsNothing(cmbDataAdozioni.EditValue) Then
                TitoloStampa = "Stampa Adozioni Pervenute il " & cmbDataAdozioni.Text
            Else
                Select Case rdTipoStampa.SelectedIndex
                    Case 0
                        TitoloStampa = "St.Adozioni x Editore"
                    Case 1
                        TitoloStampa = "St.Adozioni Valorizzate x Scuola"
                    Case 2
                        TitoloStampa = "St.Adozioni Compatte x Scuola"
                End Select
            End If

            ' The "not in possession" choice keeps only rows with DaAcquistare='S' and changes the
            ' title to match.
            If rdTipoAdozione.SelectedIndex = 2 Then
                If Len(Trim(strSecondaria)) = 0 Then
                    strSecondaria += " Adozioni.DaAcquistare='S'"
                Else
                    strSecondaria += " And Adozioni.DaAcquistare='S'"
                End If
                If Not IsNothing(cmbDataAdozioni.EditValue) Then
                    TitoloStampa = "Stampa Adozioni Pervenute: NON IN POSSESSO il " & cmbDataAdozioni.Text
                Else
                    TitoloStampa = "Stampa Adozioni Pervenute: NON IN POSSESSO "
                End If
            End If

            ' WHERE is added only when some condition exists. The school, type and book filters
            ' below use the same "(" test to choose between " And " and " Where ".
            If strSecondaria <> "(" Then strQuery += " Where (" + strSecondaria

            If Trim(txtCodScuola.Text) <> "" Then

                If strSecondaria <> "(" Then
                    strQuery += " And Adozioni.CodScuola='" + txtCodScuola.Text.Replace("'", "''") + "'"
                Else
                    strQuery += " Where Adozioni.CodScuola='" + txtCodScuola.Text.Replace("'", "''") + "'"
                End If
            End If

            If Trim(txtTipoScuola.Text) <> "" Then

                If strSecondaria <> "(" Then
                    ' charindex looks for the adoption's type code inside the type list stored in
                    ' Tag. For example, with a Tag of "EE,1E", a row of type 'EE' returns 1 and is
                    ' kept, while 'MM' returns 0 and is dropped.
                    strQuery += " And charindex(Adozioni.CodTipoScuola,'" & Trim(txtTipoScuola.Tag).Replace("'", "''") & "')<>0 "
                Else
                    strQuery += " Where charindex(Adozioni.CodTipoScuola,'" & Trim(txtTipoScuola.Tag).Replace("'", "''") & "')<>0 "
                End If
            End If

            If Trim(txtLibro.Text) <> "" Then

                If strSecondaria <> "(" Then
                    strQuery += " And Adozioni.CodISBN='" + txtLibro.Text.Replace("'", "''") + "'"
                Else
                    strQuery += " Where Adozioni.CodISBN='" + txtLibro.Text.Replace("'", "''") + "'"
                End If
            End If


            ' Replace with a start of 1 and no count replaces every occurrence, including those in
            ' the agent filter.
            strQuery = Replace(strQuery, "%4", "qryZonaAgenti_" & Utente.idUtente, 1)
            strQuery = Replace(strQuery, "%3", "qryDataArrivoAdozioni_" & Utente.idUtente, 1)
            ' This general view is also the source of the CSV export. Exported rows therefore
            ' carry the filters above, but not the cycle-start or new-adoption filters applied
            ' below.
            CreateView(strQuery, "qryStatAdozioniGen_" & Utente.idUtente, 0)
            frmInizio.stsProgressBar.PerformStep()
            ' Averages the class Alunni per school. The valorized and compact reports join this
            ' average back as Media.
            strQuery = "Select CodScuola,AVG(Alunni) as Media From qryStatAdozioniGen_" & Utente.idUtente & " Group By CodScuola"
            CreateView(strQuery, "qryMediaAlunni_" & Utente.idUtente, 0)
            frmInizio.stsProgressBar.PerformStep()

            If rdTipoAdozione.SelectedIndex = 1 And Len(Trim(strSecondaria)) <> 0 Then
                If IsNothing(cmbDataAdozioni.EditValue) Then
                    TitoloStampa = "Stampa Adozioni Pervenute: INIZIO CICLO"
                Else
                    TitoloStampa = "Stampa Adozioni Pervenute: INIZIO CICLO il " & cmbDataAdozioni.Text
                End If

                If rdTipoStampa.SelectedIndex = 0 Then
                    ' Cycle start keeps classes 1 and 4 for EE/1E, class 1 for MM/1M, and classes
                    ' 1 and 3 for every other type. For example, a class 4 EE row is kept and a
                    ' class 4 MM row is dropped.
                    strQuery = "SELECT %1.*, %2.Media"
                    strQuery += " FROM %1 INNER JOIN %2 ON %1.CodScuola = %2.CodScuola "
                    strQuery += " Where (Classe in ('1','4') And CodTipoScuola in ('EE','1E')) OR (Classe='1' And CodTipoScuola in ('MM','1M')) OR (Classe in ('1','3') And CodTipoScuola not In ('MM' ,'EE', '1E','1M'))"
                Else
                    strQuery = "Select * from %1 "
                    strQuery += " Where (Classe in ('1','4') And CodTipoScuola in ('EE','1E')) OR (Classe='1' And CodTipoScuola in ('MM','1M')) OR (Classe in ('1','3') And CodTipoScuola not In ('MM' ,'EE', '1E','1M'))"
                End If

            Else
                If rdTipoAdozione.SelectedIndex = 3 And Len(Trim(strSecondaria)) <> 0 Then
                    If IsNothing(cmbDataAdozioni.EditValue) Then
                        TitoloStampa = "Stampa Adozioni Pervenute: NUOVE"
                    Else
                        TitoloStampa = "Stampa Adozioni Pervenute: NUOVE il " & cmbDataAdozioni.Text
                    End If
                    ' For new adoptions, only the valorized (1) and compact (2) reports join the
                    ' Media average.
                    If rdTipoStampa.SelectedIndex = 1 Or rdTipoStampa.SelectedIndex = 2 Then
                        strQuery = "SELECT %1.*, %2.Media"
                        strQuery += " FROM %1 INNER JOIN %2 ON %1.CodScuola = %2.CodScuola "
                        strQuery += " Where NuovaAdozione='S'"
                    Else

                        strQuery = "Select * from %1 Where NuovaAdozione='S'"
                    End If
                Else
                    If rdTipoStampa.SelectedIndex = 1 Or rdTipoStampa.SelectedIndex = 2 Then

                        strQuery = "SELECT %1.*, %2.Media"
                        strQuery += " FROM %1 INNER JOIN %2 ON %1.CodScuola = %2.CodScuola "
                    Else
                        strQuery = "Select * from %1 "

                    End If
                End If
            End If
            ' The view names go in last, after all text containing %1 and %2 is in place.
            strQuery = Replace(strQuery, "%2", "qryMediaAlunni_" & Utente.idUtente, 1)
            strQuery = Replace(strQuery, "%1", "qryStatAdozioniGen_" & Utente.idUtente, 1)
            Me.Cursor = Cursors.Default

            ' The export path only fills the checklist and shows the panel. The actual export
            ' happens on btnEseguiEsport and reads the general view.
            If TipoStampa = 2 Then
                chkCampi.Items.Clear()
                NumCampi = strutturaExport.Count

                ' Without ckAgenti, the count drops by one so that the last entry (sub-agent) is
                ' not offered.
                If Not (ckAgenti.Checked) Then
                    NumCampi = NumCampi - 1
                End If
                For j As Integer = 1 To NumCampi
                    chkCampi.Items.Add(CType(strutturaExport.Item(j - 1), MyStructure).Campo)

                Next

                SplashScreenManager.CloseForm(False)

                grpExport.Visible = True

            Else
                ' Reports 0 and 4 use the publisher layout and 2 uses the compact layout. All
                ' other indexes use the school layout, although 3 and 6 go to the summary instead.
                If rdTipoStampa.SelectedIndex = 0 Or rdTipoStampa.SelectedIndex = 4 Then
                    NomeReport = "rptStatAdoEditore.rpt"
                Else
                    If rdTipoStampa.SelectedIndex = 2 Then
                        NomeReport = "rptStatAdoScuolaTot.rpt"
                    Else
                        NomeReport = "rptStatAdoScuola.rpt"
                    End If
                End If

                ' The report reads this final view through the "_0" to user-id rewrite in
                ' Esegui_Stampa. NumRec is tested right after.
                CreateView(strQuery, "qryStatisticaAdozioni_" & Utente.idUtente, NumRec)
                frmInizio.stsProgressBar.PerformStep()
                SplashScreenManager.CloseForm(False)
                TitoloStampa = TitoloStampa & TitoloEditore
                If NumRec > 0 Then
                    ' totali per editore o totali per concorrenza, imposta la stampa a riepilogo

                    If rdTipoStampa.SelectedIndex = 3 Or rdTipoStampa.SelectedIndex = 6 Then

                        ' Totals reports (3 and 6) are printed as a summary grouped by book and
                        ' province.
                        Stampa_Riepilogo(TipoStampa)
                    Else
                        ' ckAgenti_CheckedChanged resets cmbAgenti to index 0 when agents are
                        ' turned off, so this title test cannot name an agent that was not
                        ' filtered.
                        If cmbAgenti.SelectedIndex <> 0 Then
                            TitoloStampa += " per l''agente " & cmbAgenti.Text.Replace("'", "''")
                        Else
                            If ckAgenti.Checked Then
                                TitoloStampa += " per tutti i sub-agenti "
                            End If
                        End If
                        Esegui_Stampa(TipoStampa, NomeReport, TitoloStampa, SottoTitolo)
                    End If
                Else
                    MsgBox("Attenzione!Nessun record presente", vbCritical, "Messaggio...")

                End If
            End If

            ImpostaprgBar(0)
            Me.Cursor = Cursors.Default
            ' The province loop leaves its last row selected, so after a multi-province run the
            ' "all" row is selected again.
            If lngInizio <> LngFine Then lstProvincie.SelectedIndex = 0
        End If
    End Sub


    ''' <summary>
    ''' Builds one OR term for a province and publisher pair, limiting school types to the levels
    ''' the agency covers there. It returns "" when AgenzieProvince has no row for the pair, so that
    ''' pair adds nothing to the filter.
    ''' </summary>
    Private Function Cerca_TipoScuola(ByVal IdProv As Long, ByVal CodEd As Long, ByVal cnnScuola As SqlConnection) As String

        Dim cnnVicino As New SqlConnection(GetConnectionString())
        Dim cmdComando As New SqlCommand
        Dim AllEE As Boolean
        Dim AllMM As Boolean
        Dim AllSU As Boolean
        Dim strQuery As String = ""
        Dim drReader As SqlDataReader
        Dim strWhere As String
        Dim strTipoScuola As String

        strTipoScuola = ""
        strWhere = ""
        ' se non ci sono rappresentanze di editore esce

        strQuery = "SELECT AgenzieProvince.IdAgenzia,sum(convert(int,AgenzieProvince.ScuoleSU)) AS SU,sum(convert(int,AgenzieProvince.ScuoleMM)) AS MM,sum(convert(int,AgenzieProvince.ScuoleEE)) AS EE"
        ' The flags are converted to int so they can be summed. Agency and province are both fixed
        ' and are the grouping keys, so the query returns at most one row.
        strQuery += " From AgenzieProvince "
        strQuery += " Where AgenzieProvince.IdAgenzia=" & Agenzia.IdAgenzia
        strQuery += " And AgenzieProvince.IdProvincia=" & IdProv
        strQuery += " And AgenzieProvince.CodEd=" & CodEd
        strQuery += " GROUP BY AgenzieProvince.IdAgenzia,AgenzieProvince.IdProvincia"

        cmdComando.CommandType = CommandType.Text
        cmdComando.CommandText = strQuery
        cmdComando.CommandTimeout = 120
        cmdComando.Connection = cnnScuola

        drReader = cmdComando.ExecuteReader()

        'scorro tutte le scuole dell'agenzia x la provincia e l'editore (codice)
        If drReader.HasRows Then
            Do While drReader.Read()

                'ci sono scuole elementari

                If drReader.Item("EE") > 0 Then
                    AllEE = True
                Else
                    AllEE = False
                End If

                'ci sono scuole medie

                If drReader.Item("MM") > 0 Then
                    AllMM = True
                Else
                    AllMM = False
                End If

                'ci sono scuole medie superiori

                If drReader.Item("SU") > 0 Then
                    AllSU = True
                Else
                    AllSU = False
                End If
                ' se ci stanno tutte e 3 le rappresentanze
                If AllEE = True And AllMM = True And AllSU = True Then
                    ' When all three levels are covered, the term only gets its closing ")" and no
                    ' type filter.
                    strTipoScuola = ")"
                End If

                ' ci stanno solo elementari e medie
                If AllEE = True And AllMM = True And AllSU = False Then
                    strTipoScuola = " And CodTipoScuola In ('EE','MM','1E','1M'))"
                End If

                ' ci stanno solo elementari e superiori
                If AllEE = True And AllMM = False And AllSU = True Then
                    strTipoScuola = " And CodTipoScuola not in ('MM','1M'))"
                End If

                ' ci stanno solo elementari
                If AllEE = True And AllMM = False And AllSU = False Then
                    strTipoScuola = " And CodTipoScuola In ('EE','1E'))"
                End If

                ' ci stanno solo medie e superiori
                If AllEE = False And AllMM = True And AllSU = True Then
                    strTipoScuola = " And CodTipoScuola not in ('EE','1E'))"
                End If

                ' ci stanno solo medie
                If AllEE = False And AllMM = True And AllSU = False Then
                    strTipoScuola = " And CodTipoScuola in ('MM','1M'))"
                End If

                ' ci stanno solo superiori
                If AllEE = False And AllMM = False And AllSU = True Then
                    strTipoScuola = " And CodTipoScuola Not In('EE','1E' ,'MM','1M'))"
                End If

                ' non ci sta niente
                If AllEE = False And AllMM = False And AllSU = False Then
                    ' With no level covered, the term matches only the literal code '$$'.
                    strTipoScuola = " And CodTipoScuola In('$$'))"
                End If

                ' Example: IdProv 12, CodEd 34, EE 2, MM 0, SU 1 gives " (Scuole.IdProvincia=12
                ' And Libri.CodEd = 34 And CodTipoScuola not in ('MM','1M')) Or ". The value is
                ' assigned, not appended, which holds because there is at most one row.
                strWhere = " (Scuole.IdProvincia=" & IdProv & " And Libri.CodEd = " & CodEd & strTipoScuola & " Or "

            Loop
        End If
        ' The reader runs on the caller's open connection and must be closed before the caller
        ' sends its next command on that connection.
        drReader.Close()
        drReader.Dispose()
        Return strWhere
    End Function

    ''' <summary>
    ''' Loads a Crystal report from PercorsoReport and sets its title formulas. It points every
    ''' table at the yearly database and the user's views, then shows a modal preview when
    ''' FlagStampa is 0 or prints otherwise. Errors appear in a message box.
    ''' </summary>
    Private Sub Esegui_Stampa(ByVal FlagStampa As Integer, ByVal NomeReport As String, ByVal Titolo As String, ByVal TitoloSuperiore As String)

        Dim rptStampa As New ReportDocument
        Dim myConInfo As ConnectionInfo
        Dim TableObj As Table
        Dim TableLogonInfo As New TableLogOnInfo
        Dim Tabelle As Tables
        Dim PercRep As String

        PercRep = PercorsoReport & "\" & NomeReport

        Try

            ' apre report
            rptStampa.Load(PercRep)

            ' These formula fields must exist in the .rpt. Text values are wrapped in single
            ' quotes as Crystal string literals, which is why callers double any embedded quotes.
            rptStampa.DataDefinition.FormulaFields("Versione").Text = "'Rel. " & Application.ProductVersion & "'"
            rptStampa.DataDefinition.FormulaFields("RagioneSociale").Text = "'" & Apici(Agenzia.Ragionesociale) & "'"
            rptStampa.DataDefinition.FormulaFields("Titolo").Text = "'" & Titolo & "'"
            rptStampa.DataDefinition.FormulaFields("AnnoGestione").Text = "'" & AnnoSociale & "'"

            If TitoloSuperiore <> "" Then
                rptStampa.DataDefinition.FormulaFields("TitoloSuperiore").Text = "'" & TitoloSuperiore & "'"
            End If

            ' Both conditions are needed. rdTipoStampa disables the option for reports that have
            ' no school grouping.
            If chkCambioScuola.Checked = True And chkCambioScuola.Enabled = True Then
                rptStampa.DataDefinition.FormulaFields("SaltoPaginaScuola").Text = "1"
            End If

            myConInfo = New ConnectionInfo

            With myConInfo

                .ServerName = ServerDB
                ' Each year has its own database, named NomeDB followed by "_" and AnnoSociale.
                .DatabaseName = NomeDB & "_" & AnnoSociale.ToString
                .UserID = UserDB
                .Password = PasswordDB

            End With

            Tabelle = rptStampa.Database.Tables
            For Each TableObj In Tabelle
                TableLogonInfo = TableObj.LogOnInfo
                TableLogonInfo.ConnectionInfo = myConInfo
                TableObj.ApplyLogOnInfo(TableLogonInfo)
                ' Keeps only the table name after the last dot and replaces every "_0" in it with
                ' "_" plus the user id. For example, "qryStatisticaAdozioni_0" for user 15 becomes
                ' "<NomeDB>_<year>.dbo.qryStatisticaAdozioni_15", the view just created for that
                ' user.
                TableObj.Location = myConInfo.DatabaseName & ".dbo." + Replace(TableObj.Location.Substring(TableObj.Location.LastIndexOf(".") + 1), "_0", "_" & Utente.idUtente.ToString)
            Next


            ' stampa su preview
            If FlagStampa = 0 Then
                With frmPreview

                    .rptViewer.ReportSource = rptStampa
                    .rptViewer.Show()
                    .ShowDialog()


                End With
            Else
                rptStampa.PrintOptions.PrinterName = deviceName
                rptStampa.PrintOptions.PaperSize = PaperSize.PaperA4
                rptStampa.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                ' Prints NumCopieStampa copies, uncollated. The page range 0, 0 prints all pages.
                rptStampa.PrintToPrinter(NumCopieStampa, False, 0, 0)

            End If
            rptStampa.Close()
            rptStampa.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Attenzione...")
        End Try
    End Sub

    ''' <summary>
    ''' Counts adoptions per book, province and publisher from the final report view. It filters
    ''' again by the adoption type, stores the result in a per-user summary view, and prints it with
    ''' only an upper title.
    ''' </summary>
    Private Sub Stampa_Riepilogo(ByVal TipoStampa As Integer)
        Dim strQuery As String
        Dim strWhere As String
        Dim NomeReport As String
        Dim TitoloSup As String
        strWhere = ""
        strQuery = "SELECT %1.CodISBN, Libri.AUTORE, Libri.DEPAR, Libri.VOL, Count(%1.CodISBN) AS NumAdo, Scuole.IdProvincia, Province.Provincia, Editori.EDITORE"
        strQuery += " FROM (%1 LEFT JOIN (Scuole LEFT JOIN Province ON Scuole.IdProvincia = Province.IDProvincia) ON %1.CodScuola = Scuole.CodScuola) LEFT JOIN (Libri LEFT JOIN Editori ON Libri.CODED = Editori.CODED) ON %1.CodISBN = Libri.CodIsbn"

        If rdTipoAdozione.SelectedIndex = 2 Then
            ' Each condition ends in " And ". Mid below drops the last four characters, "And ".
            strWhere += " %1.DaAcquistare='S' And "
        End If
        If rdTipoAdozione.SelectedIndex = 1 Then
            strWhere += " (%1.Classe in ('1','4') And %1.CodTipoScuola in ('EE','1E')) or (%1.Classe='1' And %1.CodTipoScuola in ('MM','1M')) or (%1.Classe IN ('1','3') And %1.CodTipoScuola NOT IN ('MM','EE','1E','1M')) And "
        End If

        If rdTipoAdozione.SelectedIndex = 3 Then
            strWhere += " %1.NuovaAdozione='S' And "
        End If

        If Trim(strWhere) <> "" Then
            strQuery += " Where (" + Mid(strWhere, 1, Len(strWhere) - 4) & ")"
        End If
        strQuery += " GROUP BY %1.CodISBN, Libri.AUTORE, Libri.DEPAR, Libri.VOL, Scuole.IdProvincia, Province.Provincia, Editori.EDITORE;"
        NomeReport = "rptRiepAdozioni.rpt"
        TitoloSup = "Gestione Integrata ADozioni Alnerel: ANNO " & AnnoSociale & " Statistica x editore -"
        If rdTipoAdozione.SelectedIndex = 0 Then
            TitoloSup += " GENERALE"

        Else
            If rdTipoAdozione.SelectedIndex = 1 Then
                TitoloSup += " INIZI CICLO"

            Else
                If rdTipoAdozione.SelectedIndex = 2 Then
                    TitoloSup += " NON IN POSSESSO"

                Else
                    If rdTipoAdozione.SelectedIndex = 3 Then
                        TitoloSup += " NUOVE ADOZIONI"

                    End If
                End If
            End If
        End If
        ' Replace without a count replaces every %1.
        strQuery = Replace(strQuery, "%1", "qryStatisticaAdozioni_" & Utente.idUtente)
        CreateView(strQuery, "qryRiepilogo_" & Utente.idUtente, 0)
        ' The main title is empty, and TitoloSup carries the adoption type.
        Esegui_Stampa(TipoStampa, NomeReport, "", TitoloSup)
    End Sub

    ''' <summary>
    ''' Checks every publisher in the list.
    ''' </summary>
    Private Sub btnEditoriAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditoriAdd.Click
        For i As Integer = 0 To lstEditori.Items.Count - 1
            lstEditori.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    ''' <summary>
    ''' Unchecks every publisher that is currently checked.
    ''' </summary>
    Private Sub btnEditoriDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditoriDel.Click
        Dim Index As Integer
        For Each Index In lstEditori.CheckedIndices.OfType(Of Integer)()
            lstEditori.SetItemCheckState(Index, CheckState.Unchecked)
        Next
    End Sub

    ''' <summary>
    ''' The order here is the order of chkCampi, and Esegui_Export relies on it. The sub-agent entry
    ''' must stay last, since StampaAdozioni drops the last entry when agents are off.
    ''' </summary>
    Private Sub CreaArray()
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
        strutturaExport.Add(New MyStructure("sub-Agente", "RagSocAgente"))

    End Sub

    Private Sub btnEseguiEsport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEseguiEsport.Click
        Esegui_Export()
    End Sub

    ''' <summary>
    ''' Builds a SELECT from the checked export fields, reads the user's general view, and writes it
    ''' to CSV. If nothing is checked, it shows a message and stops.
    ''' </summary>
    Private Sub Esegui_Export()
        Dim cnnScuola As New SqlConnection(GetConnectionString())
        Dim strQuery As String = ""
        Dim strSelect As String = ""
        Dim lngNumRec As Long
        Dim i As Integer
        Dim myDataSet As DataSet
        Dim myDataAdapter As SqlDataAdapter

        myDataSet = New DataSet
        lngNumRec = chkCampi.Items.Count - 1
        For i = 0 To lngNumRec

            If chkCampi.GetItemChecked(i) = True Then

                ' Checklist position i is taken as strutturaExport entry i.
                strSelect += CType(strutturaExport.Item(i), MyStructure).Field + ","

            End If

        Next

        If strSelect.Length = 0 Then
            MsgBox("Attenzione nessun campo selezionato.", MsgBoxStyle.Critical, "Attenzione...")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Mid removes the trailing comma. For example, "CodScuola,Classe," becomes
        ' "CodScuola,Classe".
        strQuery = "Select " & Mid(strSelect, 1, Len(strSelect) - 1) & " From " & "qryStatAdozioniGen_" & Utente.idUtente

        myDataAdapter = New SqlDataAdapter(strQuery, cnnScuola)
        myDataAdapter.Fill(myDataSet, "Statistica")
        ExportDatasetToCsv(myDataSet)
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnChiudiExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudiExport.Click
        grpExport.Visible = False
    End Sub

    ''' <summary>
    ''' Returns the file name from the save dialog. A cancel or a blank name falls back to a file
    ''' named with the user id under the Temp folder of the application's startup path.
    ''' </summary>
    Private Function ChiediPercorsoExport() As String
        Dim nomeFileCsv As String = ""
        Dim frm As SaveFileDialog = New SaveFileDialog()
        frm.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
        frm.FilterIndex = 1
        frm.RestoreDirectory = True
        frm.ShowHelp = True
        frm.Title = "Inserire percorso e nome file export"
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            nomeFileCsv = frm.FileName
        End If
        If nomeFileCsv.Trim = "" Then
            nomeFileCsv = Application.StartupPath & "\Temp\Statistica_Adozioni_" & Utente.idUtente.ToString & ".csv"
        End If
        Return nomeFileCsv
    End Function

    ''' <summary>
    ''' Writes each table to the same file with ";" as the separator, a header line from the column
    ''' names, and ";" at the end of every line. A progress bar step is taken per row.
    ''' </summary>
    Private Sub ExportDatasetToCsv(dataSource As DataSet)
        Dim _nomeFileCsv As String = ChiediPercorsoExport()
        Dim i As Integer
        Dim r As Integer
        Dim j As Integer
        Dim t As Integer
        Dim objWriter As StreamWriter
        Try
            For t = 0 To dataSource.Tables.Count - 1
                ImpostaprgBar(dataSource.Tables(t).Rows.Count - 1)
                ' Both branches start an empty file, so an existing file is overwritten.
                If Not File.Exists(_nomeFileCsv) Then
                    objWriter = File.CreateText(_nomeFileCsv)
                Else
                    objWriter = New StreamWriter(_nomeFileCsv, False)
                End If
                For i = 0 To dataSource.Tables(t).Rows.Count - 1
                    frmInizio.stsProgressBar.PerformStep()
                    ' The header is written together with the first row, so a table with no rows
                    ' produces an empty file.
                    If i = 0 Then
                        For j = 0 To dataSource.Tables(t).Columns.Count - 1
                            If j < dataSource.Tables(t).Columns.Count - 1 Then
                                objWriter.Write(dataSource.Tables(t).Columns(j).ColumnName & ";")
                            Else
                                objWriter.WriteLine(dataSource.Tables(t).Columns(j).ColumnName & ";")
                            End If
                        Next
                    End If
                    For r = 0 To dataSource.Tables(t).Columns.Count - 1
                        If r < dataSource.Tables(t).Columns.Count - 1 Then
                            objWriter.Write(dataSource.Tables(t).Rows(i)(r) & ";")
                        Else
                            objWriter.WriteLine(dataSource.Tables(t).Rows(i)(r) & ";")
                        End If
                    Next
                Next
                objWriter.Close()
            Next
            ImpostaprgBar(0)
            MsgBox("File creato nella posizione:" & _nomeFileCsv, MsgBoxStyle.Information, "Messaggio...")
        Catch ex As Exception
            ' The original error is rethrown with a prefixed message, so the caller gets the
            ' message and the export stops.
            Throw New Exception("Errore durante la generazione del documento CSV. Messaggio dell'eccezione: " & ex.Message)
        Finally
            ' objWriter is Nothing if the file was never opened. Closing a StreamWriter that is
            ' already closed does nothing.
            If objWriter IsNot Nothing Then objWriter.Close()
        End Try
    End Sub

    'COnvalida l'inserimento del codice della scuola tramite chiamata a database
    Private Sub txtCodScuola_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodScuola.Validated
        Dim CodMecc As String
        ' An empty code also clears the Tag and skips the database check.
        If Trim(txtCodScuola.Text) = "" Then txtCodScuola.Tag = "" : Exit Sub
        CodMecc = txtCodScuola.Text
        ' A code that Trova_Scuola rejects is cleared, and focus returns to the box.
        If Trova_Scuola(CodMecc, "") = False Then
            MsgBox("Scuola non presente in archivio o codice meccanografico errato.", MsgBoxStyle.Critical, "Messaggio...")
            txtCodScuola.Text = ""
            txtCodScuola.Focus()
        End If
    End Sub

    Private Sub btnAddCeck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCeck.Click
        ' Checks every export field.
        For i As Integer = 0 To chkCampi.Items.Count - 1
            chkCampi.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    Private Sub btnRemoveCeck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveCeck.Click
        ' Unchecks every export field.
        For i As Integer = 0 To chkCampi.Items.Count - 1
            chkCampi.SetItemCheckState(i, CheckState.Unchecked)
        Next
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        ' Clears the single-school, type, book and date filters. The Tag is cleared as well,
        ' because the type filter reads the Tag.
        txtCodScuola.Text = ""
        txtTipoScuola.Tag = ""
        txtTipoScuola.Text = ""
        txtLibro.Text = ""
        cmbDataAdozioni.EditValue = Nothing
    End Sub

    Private Sub ckAgenti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckAgenti.CheckedChanged
        If ckAgenti.EditValue Then
            grpAgenti.Enabled = True
        Else
            ' Resetting to index 0 keeps the title in StampaAdozioni from naming an agent when
            ' agents are off.
            grpAgenti.Enabled = False
            cmbAgenti.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' 2 sends StampaAdozioni down the export path.
        StampaAdozioni(2)
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        Dim frmStampa As New frmSceltaStampante
        Dim esito As Integer = frmStampa.ShowDialog()
        ' DialogResult OK prints to the chosen printer and No cancels. Any other result,
        ' Cancel included, opens the preview.
        If esito = Windows.Forms.DialogResult.OK Then
            Me.deviceName = frmStampa.cmbStampanti.SelectedItem.ToString()
            ' The copy count comes from the dialog's text and is converted implicitly to Integer.
            Me.NumCopieStampa = frmStampa.numCopie.Text
            StampaAdozioni(1)


        ElseIf esito = Windows.Forms.DialogResult.No Then
            Return
        Else
            StampaAdozioni(0)

        End If
    End Sub
End Class
