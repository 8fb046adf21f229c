' Shows a data table in an iGrid whose first row is a search row that filters the rows below it,
' with a column layout saved per user. Setting SetInterfaccia runs BindInterfaccia, which sets up
' the toolbar and starts BgW_Griglia. The worker's DoWork calls BindBaseDati to fill Dt, wraps Dt
' in Dw and filters it. RunWorkerCompleted then calls ConnettiGrid on the UI thread to fill the
' grid, insert the search row and apply the layout through ApplicaLayOut_2. Edits in the search
' row flow through AfterCommitEdit, HashColonne and ApplicaFiltra, and toolbar and grid events
' reach the host as RequestCommand with a GrigliaTemplate.Eventi value.
Option Compare Text
Imports CALRIRIA.COSTANTI.DATABASE.MAPPING.MAG
Imports CALRIRIA.DATABASE.Mapping.DATI.CNF
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.COSTANTI.DATABASE.MAPPING.DATI
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI.DOC
Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.DATABASE.Mapping.DATI.MAG
Imports CALRIRIA.COSTANTI.DATABASE.MAPPING
Imports CALRIRIA.DATABASE.Mapping.DATI.GIA
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.StampeGriglia
Imports System.Threading

Public Class UcGriglia
    ''' <summary>
    ''' Template id that selects the layout rows in both template caches; -1 means none, and
    ''' ResettaGriglia does nothing in that state.
    ''' </summary>
    Dim idtemplateGriglia As Integer = -1
    ''' <summary>
    ''' Key passed to the loaders for DOCENTI_SCUOLA and TITOLI_SCUOLA_PRIMO_LIVELLO; while it is
    ''' Nothing those interfaces load no table.
    ''' </summary>
    Dim idRiferimento As Object = Nothing
    Dim Dw As DataView = Nothing
    Dim Dt As DataTable = Nothing
    ''' <summary>
    ''' Maps each column caption, trimmed and upper-cased, to the search text typed for it; an empty
    ''' string means that column is not filtered.
    ''' </summary>
    Dim HashColonne As New Hashtable
    ''' <summary>
    ''' Same keys as HashColonne, mapped to the upper-cased .NET type name (for example
    ''' "SYSTEM.INT32"), which picks the clause form in ApplicaFiltra.
    ''' </summary>
    Dim HashTipi As New Hashtable
    ''' <summary>
    ''' Pending filter set by SetFiltroricerca; ConnettiGrid applies it once and then clears both
    ''' fields.
    ''' </summary>
    Dim ChiaveRicercaEsterna As String = ""
    Dim ValoreRicercaEsterna As String = ""
    ''' <summary>
    ''' Set while a filter is being applied, so the AfterCommitEdit raised by refilling the grid is
    ''' ignored.
    ''' </summary>
    Dim FlagStopEditing As Boolean = False
    ''' <summary>
    ''' Grid font size in points. ApplicaLayOut_2 reads it from the user row, the font buttons
    ''' change it, and SalvaConfigurazione writes it back.
    ''' </summary>
    Dim TagliaFontCaricato As Single = 9
    ''' <summary>
    ''' Signature of RequestCommand; sCommand tells the host which toolbar button or grid action
    ''' happened.
    ''' </summary>
    Public Delegate Sub RequestCommandHandler(ByVal sender As Object, ByVal sCommand As GrigliaTemplate.Eventi, ByVal e As EventArgs)
    Public Event RequestCommand As RequestCommandHandler
    Private _Interfaccia As TipoTabelle.Gestione
    ''' <summary>
    ''' Row to select after loading. RunWorkerCompleted uses it only when it is above 0, and it
    ''' counts the search row at index 0.
    ''' </summary>
    Private _indiceGriglia As Integer = -1
    Private _RecordTotali As Integer = 0
    Private _RecordFilter As Integer = 0
    ''' <summary>
    ''' Set to True when a load has finished, or when DoWork finds no table; DoWork resets it at the
    ''' start of each run.
    ''' </summary>
    Private _WorkerEND As Boolean = False
    ''' <summary>
    ''' Sets toolbar visibility for the current interface and then starts the background load.
    ''' Interfaces without a Case here keep whatever visibility earlier calls left.
    ''' </summary>
    Private Sub BindInterfaccia()
        TX_Speciale1.Visible = False
        TX_Speciale2.Visible = False
        TX_Speciale3.Visible = False

        If _Interfaccia = 0 Then
            Exit Sub
        End If
        Select Case _Interfaccia
            Case TipoTabelle.Gestione.SEDI_CHIUSE_PRIMO_LIVELLO
                DgvOggetto.GroupBox.Visible = True
                Sep_AddmodCan.Visible = True
                TX_Speciale1.Visible = False
                TX_Speciale2.Visible = False
                TX_Speciale3.Visible = False

            Case TipoTabelle.Gestione.DOCENTI_SCUOLA

                DgvOggetto.GroupBox.Visible = False
                TX_Cancella.Visible = False
                TX_Modifica.Visible = True
                Sep_AddmodCan.Visible = False
                TX_Speciale1.Visible = True
                TX_Speciale1.ForeColor = Color.Red
                TX_Speciale1.Text = " Sgancia Docente"
                TX_Speciale2.Visible = True
                TX_Speciale2.ForeColor = Color.Navy
                TX_Speciale2.Text = "Forza Invio Docenti A Server Remoto"


            Case TipoTabelle.Gestione.TITOLI_SCUOLA_PRIMO_LIVELLO

                DgvOggetto.GroupBox.Visible = False
                Tx_NuovaRiga.Visible = False
                TX_Cancella.Visible = False
                TX_Modifica.Visible = False
                Sep_AddmodCan.Visible = False
                TX_Speciale1.Visible = False
                TX_Speciale2.Visible = False

            Case TipoTabelle.Gestione.SEDI_SCOLASTICHE_SECONDO_LIVELLO
                DgvOggetto.GroupBox.Visible = False
                Tx_NuovaRiga.Visible = False
                TX_Cancella.Visible = False
                TX_Modifica.Visible = False
                Sep_AddmodCan.Visible = False
                TX_Speciale1.Visible = False
                TX_Speciale2.Visible = False


            Case TipoTabelle.Gestione.MATERIE

                DgvOggetto.GroupBox.Visible = False
                Tx_NuovaRiga.Visible = False
                TX_Cancella.Visible = False
                TX_Modifica.Visible = False
                Sep_AddmodCan.Visible = False
                TX_Speciale1.Visible = False
                TX_Speciale2.Visible = False
            Case TipoTabelle.Gestione.LISTINO_PREZZI_ADOZIONI_INFANZIA
                DgvOggetto.GroupBox.Visible = False
                Tx_NuovaRiga.Visible = False
                TX_Cancella.Visible = False
                TX_Modifica.Visible = False
                Sep_AddmodCan.Visible = False
                TX_Speciale1.Visible = False
                TX_Speciale2.Visible = False


            Case TipoTabelle.Gestione.MOVIMENTI_MAGAZZINO
                DgvOggetto.GroupBox.Visible = True
                Tx_NuovaRiga.Visible = False
                TX_Cancella.Visible = False
                TX_Modifica.Visible = False
                Sep_AddmodCan.Visible = False
                TX_Speciale1.Visible = False
                TX_Speciale2.Visible = False
        End Select

        ' If a load is already running, nothing new is queued, so a change of interface made
        ' during a load does not reload the data.
        If BgW_Griglia.IsBusy = True Then Exit Sub

        ' lancia il carico della tabella e del template di riferimento
        BgW_Griglia.WorkerSupportsCancellation = True
        BgW_Griglia.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Runs inside DoWork on the worker thread. Each Case sets the template id and fills Dt, mostly
    ''' from the shared caches under STRUTTURE.InfoDataTable. Some Cases take the cached table
    ''' itself, not a copy: for example SEDI points Dt at _DtSediScolastiche, so changes made
    ''' through Dt reach the cache.
    ''' </summary>
    Private Sub BindBaseDati()

        Errori._GenericError = ""
        Select Case _Interfaccia
            Case TipoTabelle.Gestione.OVH_TAVOLA_COMUNICAZIONI
                idtemplateGriglia = TemplateGriglia.IdTabella.OVH_TAVOLA_COMUNICAZIONI
                Dim S As String = ""

                CALRIRIA.CARICAMENTODATI.OVH.AgenzieAlnerel.CaricaAgenzieAlnerel(STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, _GenericError)
                If S.Trim.Length > 0 Then MessageBox.Show(S)
                Dt = STRUTTURE.InfoDataTable.OVH.AgenziaAlnerel.DtAgenzieAlnerel
                _RecordTotali = Dt.Rows.Count


            Case TipoTabelle.Gestione.SEDI_CHIUSE_PRIMO_LIVELLO
                idtemplateGriglia = TemplateGriglia.IdTabella.SEDI_CHIUSE_PRIMO_LIVELLO
                Dim S As String = ""
                CALRIRIA.CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(S)
                If S.Trim.Length > 0 Then MessageBox.Show(S)
                Dt = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche
                _RecordTotali = Dt.Rows.Count


            Case TipoTabelle.Gestione.SEDI_SCOLASTICHE_SECONDO_LIVELLO
                idtemplateGriglia = TemplateGriglia.IdTabella.SEDI_SCOLASTICHE_SECONDO_LIVELLO
                Dim S As String = ""
                CALRIRIA.CARICAMENTODATI.SediScolatiche.CaricaSediScolastiche(S)
                If S.Trim.Length > 0 Then MessageBox.Show(S)
                Dt = STRUTTURE.InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche
                _RecordTotali = Dt.Rows.Count


            Case TipoTabelle.Gestione.MATERIE
                idtemplateGriglia = TemplateGriglia.IdTabella.MATERIE
                Dim s As String = ""
                CALRIRIA.CARICAMENTODATI.MaterieMinisteriali.CaricaDati(True, s)
                If s.Trim.Length > 0 Then MessageBox.Show(s)
                Dt = STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali
                _RecordTotali = Dt.Rows.Count

            Case TipoTabelle.Gestione.DOCENTI_SCUOLA
                idtemplateGriglia = TemplateGriglia.IdTabella.DOCENTI_SCUOLA
                If idRiferimento IsNot Nothing Then
                    ' Teachers for the school in idRiferimento, newest first by modification date
                    ' and then by insertion date.
                    Dt = CARICAMENTODATI.Docenti.CaricaTuttiiDocentiByCodiceScuola(idRiferimento.ToString, " DataMod desc ,DataIns  desc")
                    _RecordTotali = Dt.Rows.Count
                Else
                    Dt = Nothing
                    _RecordTotali = 0
                End If


            Case TipoTabelle.Gestione.TITOLI_SCUOLA_PRIMO_LIVELLO
                idtemplateGriglia = TemplateGriglia.IdTabella.TITOLI_SCUOLA_PRIMO_LIVELLO
                If idRiferimento IsNot Nothing Then
                    Dt = CALRIRIA.CARICAMENTODATI.Scuole.BindPresidenzeGerarchiche(-1, -1, idRiferimento.ToString, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, False, True)
                    _RecordTotali = Dt.Rows.Count
                Else
                    Dt = Nothing
                    _RecordTotali = 0
                End If

            Case TipoTabelle.Gestione.LIBRI
                idtemplateGriglia = TemplateGriglia.IdTabella.LIBRI
                ' The book cache is loaded only on first use. Later loads reuse it until something
                ' else refreshes it.
                If STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri Is Nothing Then CALRIRIA.CARICAMENTODATI.Libri.CaricaTuttiIlibri()
                If idRiferimento IsNot Nothing Then


                Else
                    ' Resets the shared view to cover the whole cached table, so ToTable below
                    ' copies every book into a new table.
                    STRUTTURE.InfoDataTable.DATI.Libri._DwElencoLibri = STRUTTURE.InfoDataTable.DATI.Libri._DtElencoLibri.AsDataView()
                End If
                Dt = STRUTTURE.InfoDataTable.DATI.Libri._DwElencoLibri.ToTable
                _RecordTotali = Dt.Rows.Count

            Case TipoTabelle.Gestione.EDITORI
                idtemplateGriglia = TemplateGriglia.IdTabella.EDITORI
                If STRUTTURE.InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince Is Nothing Then CALRIRIA.CARICAMENTODATI.Editori.CaricaEditori()
                ' ToTable copies whatever filter the shared editor view holds at that moment, so
                ' rows filtered out elsewhere are missing here too.
                Dt = STRUTTURE.InfoDataTable.DATI.Editori._DwElencoEditoriAgenzieProvince.ToTable
                _RecordTotali = Dt.Rows.Count

            Case Is = TipoTabelle.Gestione.MOVIMENTI_MAGAZZINO
                idtemplateGriglia = TemplateGriglia.IdTabella.MOVIMENTI_MAGAZZINO
                CARICAMENTODATI.MAG.MOVIMENTI.CaricaDati(_GenericError)
                Dt = STRUTTURE.InfoDataTable.DATI.Magazzino.Movimenti._DwElencomovimenti.ToTable
                _RecordTotali = Dt.Rows.Count

            Case Is = TipoTabelle.Gestione.CATEGORIE_ARTICOLI_MAGAZZINO
                idtemplateGriglia = TemplateGriglia.IdTabella.CATEGORIE_ARTICOLI_MAGAZZINO
                CARICAMENTODATI.MAG.CATEGORIEARTICOLI.CaricaDati(_GenericError)


                Dt = STRUTTURE.InfoDataTable.DATI.Magazzino.CategorieArticoli._DwCategoriaArticoli.ToTable
                _RecordTotali = Dt.Rows.Count

            ' These two interfaces leave Dt and idtemplateGriglia as earlier calls left them.
            Case Is = TipoTabelle.Gestione.SCUOLE_USCITE

            Case Is = TipoTabelle.Gestione.LISTINO_PREZZI_FINANZIAMENTI

        End Select
        ' Fallback count for Cases that do not set it. When Dt is Nothing, the Rows access throws
        ' and the count becomes 0.
        Try
            If _RecordTotali = 0 Then _RecordTotali = Dt.Rows.Count
        Catch ex As Exception
            _RecordTotali = 0
        End Try

    End Sub
    Property SetIndicegriglia As Integer
        Set(value As Integer)
            _indiceGriglia = value
        End Set
        Get
            Return _indiceGriglia
        End Get
    End Property
    ''' <summary>
    ''' Parameterized property: indicegriglia is stored before binding so RunWorkerCompleted can
    ''' select that row. A value of 0 is only stored and starts no load.
    ''' </summary>
    Property SetInterfaccia(indicegriglia As Integer) As TipoTabelle.Gestione
        Set(value As TipoTabelle.Gestione)

            _Interfaccia = value
            SetIndicegriglia = indicegriglia
            If _Interfaccia = 0 Then Exit Property
            BindInterfaccia()
        End Set
        Get
            Return _Interfaccia
        End Get
    End Property
    ''' <summary>
    ''' True hides the add, edit and delete buttons. False shows them, even for interfaces where
    ''' BindInterfaccia hid them. No data is reloaded.
    ''' </summary>
    WriteOnly Property SetGrigliaInVisualizzazione() As Boolean
        Set(value As Boolean)
            TX_Cancella.Visible = Not value
            TX_Modifica.Visible = Not value
            Tx_NuovaRiga.Visible = Not value
        End Set
    End Property
    ''' <summary>
    ''' Stored only; ConnettiGrid applies it next time. The key is matched, trimmed and upper-cased,
    ''' against column captions, so it must name an existing column.
    ''' </summary>
    Public Sub SetFiltroricerca(ByVal ichiave As String, ByVal iValore As String)
        ChiaveRicercaEsterna = ichiave
        ValoreRicercaEsterna = iValore
    End Sub
    WriteOnly Property SetIdentificatoreRiferimento As Object
        Set(ByVal value As Object)
            idRiferimento = value
        End Set
    End Property
    ''' <summary>
    ''' Loads a caller-supplied table directly, without the worker or BindBaseDati. iDataTable must
    ''' not be Nothing, because AsDataView is called on it at once. HashColonne is rebuilt only
    ''' while empty, so search values from an earlier table stay.
    ''' </summary>
    Public Sub SetDataTable(ByVal iidtemplateGriglia As Integer, ByVal iDataTable As DataTable, ByVal iinterfaccia As TipoTabelle.Gestione)
        Dt = iDataTable
        Dw = Dt.AsDataView
        idtemplateGriglia = iidtemplateGriglia
        _Interfaccia = iinterfaccia
        ConnettiGrid()
        ApplicaLayOut_2()

    End Sub

    ReadOnly Property GetWorkerStopped() As Boolean
        Get
            Return _WorkerEND
        End Get

    End Property
    ''' <summary>
    ''' True while the worker runs and after it finishes; it is False only before the first load, or
    ''' for a moment at the start of a new run.
    ''' </summary>
    ReadOnly Property StatoWorker() As Boolean
        Get
            Return BgW_Griglia.IsBusy Or _WorkerEND
        End Get

    End Property
    ReadOnly Property GetRigaSelezionata() As iGRow
        Get
            If DgvOggetto.SelectedRows.Count = 0 Then
                Return Nothing
            Else
                Return DgvOggetto.SelectedRows(0)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Copies the selection into an array, growing it one slot per row; with no selection it
    ''' returns Nothing, not an empty array.
    ''' </summary>
    ReadOnly Property GetRigheSelezionate() As iGRow()
        Get
            If DgvOggetto.SelectedRows.Count = 0 Then
                Return Nothing
            Else
                If DgvOggetto.SelectedRows.Count = 0 Then
                    Return Nothing
                Else
                    Dim R() As iGRow = Nothing
                    Dim S As Integer = DgvOggetto.SelectedRows.Count - 1
                    For i As Integer = 0 To S
                        Array.Resize(R, i + 1)
                        R(i) = DgvOggetto.SelectedRows(i)
                    Next i
                    Return R
                End If

            End If
        End Get
    End Property
    ReadOnly Property GetRecordCountTabella() As Integer
        Get
            Return _RecordTotali
        End Get

    End Property
    ''' <summary>
    ''' Set to Dw.Count by ConnettiGrid, but to the grid row count minus the search row by
    ''' ApplicaFiltra. Above 999 matches these differ: 1500 matches show 499 grid rows.
    ''' </summary>
    ReadOnly Property GetRecordCountFilter() As Integer
        Get
            Return _RecordFilter
        End Get

    End Property
    ''' <summary>
    ''' The index counts the search row at 0, so the first data row returns 1.
    ''' </summary>
    ReadOnly Property GetIndiceRigaSelezionata() As Integer
        Get
            If DgvOggetto.SelectedRows.Count = 0 Then
                Return -1
            Else
                Return DgvOggetto.SelectedRows(0).Index
            End If
        End Get
    End Property
    ReadOnly Property GetDataViewGrid() As DataView
        Get
            Return Dw
        End Get
    End Property
    ReadOnly Property GetDataTable() As DataTable
        Get
            Return Dt
        End Get
    End Property
    Public Sub New()

        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()
        ' Whether this starts a background load depends on the numeric value of NONE: only 0 skips
        ' BindInterfaccia.
        SetInterfaccia(-1) = TipoTabelle.Gestione.NONE
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub
    ''' <summary>
    ''' Rebuilds the DataView RowFilter from the search values, joining the clauses with AND. Text
    ''' uses LIKE '%v%' with quotes doubled and *, %, [ and ] bracketed. Int16, Int32 and Double use
    ''' &gt;= as a lower bound and insert the value as typed, so it must be numeric text for RowFilter to
    ''' parse. Boolean compares with 1 or 0. Hashtable order is not fixed, so the clause order can vary.
    ''' </summary>
    Public Sub ApplicaFiltra(ByVal iFlagCaricaGriglia As Boolean)

        Dim rowfilter As String = ""
        ' Clearing first means that if the new filter string throws when assigned, the view is
        ' left unfiltered.
        Dw.RowFilter = "" : ' mi pulisce i filtri

        For Each Chiave As DictionaryEntry In HashColonne
            Dim Colonna As String = Chiave.Key.ToString
            Dim Valore As String = Chiave.Value
            ' Every key in HashColonne needs an entry in HashTipi; a missing type makes ToString
            ' on Nothing throw.
            Dim Tipo As String = HashTipi.Item(Colonna).ToString
            ' inizio con il costruire il filtro

            If Valore.Trim.Length > 0 Then
                Select Case Tipo.ToUpper.Trim
                    Case Is = "System.String".ToUpper.Trim

                        ' Example: a value of 50% becomes 50[%], giving " COL like '%50[%]%' AND",
                        ' so the percent sign is matched literally and not as a wildcard.
                        rowfilter &= " " & Colonna & " like '%" & System.Text.RegularExpressions.Regex.Replace(Valore, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND"
                    Case Is = "System.Int16".ToUpper.Trim
                        rowfilter &= " " & Colonna & " >= " & Valore & " AND"

                    Case Is = "System.Int32".ToUpper.Trim
                        rowfilter &= " " & Colonna & " >= " & Valore & " AND"
                    Case Is = "System.Double".ToUpper.Trim
                        rowfilter &= " " & Colonna & " >= " & Valore & " AND"
                    Case Is = "System.Boolean".ToUpper.Trim
                        rowfilter &= " " & Colonna & " = " & IIf(Valore.ToUpper.Trim = "TRUE" OrElse Valore.Trim = "1", 1, 0) & " AND"
                    Case Is = "System.DateTime".ToUpper.Trim
                        ' The typed text is parsed as a date with the current culture, then
                        ' written back as dd/MM/yyyy in quotes.
                        rowfilter &= " " & Colonna & " >= '" & CType(Valore, Date).ToString("dd/MM/yyyy") & "' AND"
                    Case Else
                        ' Any other type, Decimal among them, is converted to text and matched
                        ' with the same LIKE pattern as strings.
                        rowfilter &= " CONVERT(" & Colonna & ", 'System.String') like '%" & System.Text.RegularExpressions.Regex.Replace(Valore, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND"


                End Select

            End If
        Next
        If rowfilter.Trim.Length > 0 Then
            ' Removes the trailing " AND". The leading space makes the trimmed length one shorter
            ' than the string. For " X >= 5 AND" (length 11, trimmed 10), Substring(0, 7) leaves "
            ' X >= 5".
            rowfilter = rowfilter.Substring(0, rowfilter.Trim.Length - 3)
        End If

        Dw.RowFilter = rowfilter


        ' The worker passes False, because the grid may only be refilled on the UI thread, in
        ' RunWorkerCompleted.
        If iFlagCaricaGriglia = True Then
            ConnettiGrid()

        End If
        ' Minus one for the search row. Without a refill the grid still holds the earlier rows,
        ' and ConnettiGrid later overwrites this value with Dw.Count.
        _RecordFilter = DgvOggetto.Rows.Count - 1

        If iFlagCaricaGriglia = True Then

            Try
                ' With True, ConnettiGrid has already raised Carica, so the host gets it twice.
                RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.Carica, New System.EventArgs())
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Keys come from Caption, which for DataColumn defaults to ColumnName. Two captions that match
    ''' after trim and upper-case make Hashtable.Add throw.
    ''' </summary>
    Private Sub PopolaHashTable()
        If Dt Is Nothing Then Exit Sub
        HashColonne = New Hashtable()
        HashTipi = New Hashtable
        For i As Integer = 0 To Dt.Columns.Count - 1
            HashColonne.Add(Dt.Columns(i).Caption.ToString.Trim.ToUpper, "")
            HashTipi.Add(Dt.Columns(i).Caption.ToString.Trim.ToUpper, Dt.Columns(i).DataType.ToString.ToUpper)
        Next
    End Sub
    ''' <summary>
    ''' Order matters here. The pending external filter needs Dw and HashTipi, so the hashes are
    ''' built first when still empty. FlagStopEditing keeps the AfterCommitEdit handler out
    ''' while the filter is set.
    ''' </summary>
    Private Sub ConnettiGrid()




        If HashColonne.Count = 0 Then PopolaHashTable()
        If ChiaveRicercaEsterna.Trim.Length > 0 AndAlso ValoreRicercaEsterna.Trim.Length > 0 Then
            ' The Hashtable indexer adds the key if it is missing, but HashTipi would then lack
            ' it, and ApplicaFiltra would throw on it.
            HashColonne.Item(ChiaveRicercaEsterna.Trim.ToUpper) = ValoreRicercaEsterna
            ChiaveRicercaEsterna = ""
            ValoreRicercaEsterna = ""
            FlagStopEditing = True
            ' False keeps ApplicaFiltra from calling ConnettiGrid again, which would loop.
            ApplicaFiltra(False)
            FlagStopEditing = False

        End If

        If Dw Is Nothing Then
            If Dt Is Nothing Then Exit Sub
            Dw = Dt.AsDataView
        End If

        ' Above 999 visible rows, only the first 499 are copied into the grid. Dw.ToTable keeps
        ' the RowFilter, so those are the first 499 matches.
        If Dw.Count > 999 Then
            Dim TBPack As DataTable = Dw.ToTable.Rows.Cast(Of DataRow).Take(499).CopyToDataTable()
            DgvOggetto.FillWithData(TBPack)
        Else
            DgvOggetto.FillWithData(Dw)
        End If


        ' The search row looks up HashColonne by column key, so the hashes must exist before
        ' addEmptyRow runs.
        If HashColonne.Count = 0 Then PopolaHashTable()
        ' aggiungo la riga vuota di ricerca 
        addEmptyRow()
        ApplicaLayOut_2()

        DgvOggetto.Rows.ExpandAll()

        ' Totals are taken from the whole table and the filtered count from the view, whatever
        ' part of it the grid shows.
        _RecordTotali = Dt.Rows.Count
        _RecordFilter = Dw.Count
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.Carica, New System.EventArgs())
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Inserts the search row at index 0 and freezes it so it stays visible while scrolling. Every
    ''' data row moves down by one, which is why loops elsewhere start at 1 and row indices count
    ''' it.
    ''' </summary>
    Private Sub addEmptyRow()
        DgvOggetto.FrozenArea.RowCount = 1
        DgvOggetto.Rows.Insert(0)
        IGCellStyleRicerca.ReadOnly = iGBool.False
        For i As Integer = 0 To DgvOggetto.Cols.Count - 1
            DgvOggetto.Rows(0).Cells(i).ReadOnly = iGBool.False
            Dim key As String = DgvOggetto.Cols(i).Key.ToString.Trim.ToUpper
            Dim Indice As Integer = DgvOggetto.Cols(i).Index
            If HashColonne.Count = 0 Then PopolaHashTable()
            ' Each grid column key, upper-cased, must exist in HashColonne; a missing key returns
            ' Nothing and ToString throws. A stored search value is shown again after a refill.
            If HashColonne(key).ToString.Trim.Length > 0 Then
                DgvOggetto.Rows(0).Cells(Indice).Value = HashColonne(key).ToString.Trim
            End If

            'Integer               System.Int32 
            'Int16     System.Int16 
            'Decimal    System.Decimal 
            'Boolean    System.Boolean 
            'Date  System.DateTime

            Select Case HashTipi(key)
                ' Boolean columns get a checkbox search cell. All others take text, so numbers and
                ' dates arrive in the filter as typed strings.
                Case "System.Boolean".ToUpper
                    DgvOggetto.Rows(0).Cells(Indice).Type = iGCellType.Check
                    DgvOggetto.Rows(0).Cells(Indice).TextAlign = iGContentAlignment.MiddleCenter
                    DgvOggetto.Rows(0).Cells(Indice).ImageAlign = iGContentAlignment.MiddleCenter
                    DgvOggetto.Rows(0).Cells(Indice).EmptyStringAs = iGEmptyStringAs.Null
                    DgvOggetto.Rows(0).Cells(Indice).ValueType = Type.GetType("System.Boolean")
                Case Else
                    DgvOggetto.Rows(0).Cells(Indice).Type = iGCellType.Text
                    DgvOggetto.Rows(0).Cells(Indice).ValueType = Type.GetType("System.String")

            End Select
        Next

        DgvOggetto.Rows(0).CellStyle = IGCellStyleRicerca
    End Sub
    ''' <summary>
    ''' Applies the user's saved layout for idtemplateGriglia. It reloads both template caches and
    ''' finds the template row and this user's row. If their versions differ, the user row is
    ''' deleted and reloaded; if no user row exists, one is created from the template defaults. It
    ''' then applies layout, captions, per-interface colours and font, in that order. A template row
    ''' must exist for idtemplateGriglia, since the defaults are read from row 0.
    ''' </summary>
    Private Sub ApplicaLayOut_2()


        ' 0 Carica il template se esiste per accontentare l'utente 
        Dim CTempalteGrigliaUtenti As New CNF_TemplateGriglia_Utenti

        Dim iLayoutGriglia As String = ""
        Dim iTextGriglia As String = ""

        Errori._GenericError = ""
        ' 1 CARICO LE INFO PER LA GRIGLIA SelezionataGRiglia 
        CARICAMENTODATI.CNF.TemplateGriglia.CaricaTemplateGriglia()
        ' 2 carico le info template per gli utenti e le caratteristiche specifiche di ogni utente x la tabella 
        CARICAMENTODATI.CNF.TemplateGriglia_Utenti.CaricaTemplateGriglia(Utente.UtenteConnesso.IdLogin)

        '   3 carico le info per tabella che mi servono , con l'id salvato in Template griglia Utente 

        Dim DwFiltroInfoGriglia As DataView = STRUTTURE.InfoDataTable.CNF.TemplateGriglia.DatiGriglia._DtGriglia.AsDataView
        Dim DwFiltroInfoGrigliaUtente As DataView = STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia.AsDataView

        DwFiltroInfoGriglia.RowFilter = ""
        DwFiltroInfoGriglia.RowFilter = "id=" & idtemplateGriglia

        DwFiltroInfoGrigliaUtente.RowFilter = ""
        DwFiltroInfoGrigliaUtente.RowFilter = "id_TemplateGriglia=" & idtemplateGriglia & " and id_utente=" & Utente.UtenteConnesso.IdLogin
        ' controllo sulla versione
        'Se  la versione è cambiata sull'utente devo resettare la griglia
        If DwFiltroInfoGrigliaUtente.Count = 1 AndAlso DwFiltroInfoGriglia.Count = 1 Then

            ' Option Compare Text makes this String comparison case-insensitive, so versions
            ' differing only in letter case count as equal.
            If DwFiltroInfoGrigliaUtente(0)("Versione").ToString.Trim <> DwFiltroInfoGriglia(0)("Versione").ToString.Trim Then

                CTempalteGrigliaUtenti._DeleteRowByIdGriglia_E_Idutente(idtemplateGriglia, Utente.UtenteConnesso.IdLogin, _GenericError)
                ' ricarico i dati per gli utenti e per la griglia
                CALRIRIA.CARICAMENTODATI.CNF.TemplateGriglia.CaricaTemplateGriglia()
                CARICAMENTODATI.CNF.TemplateGriglia_Utenti.CaricaTemplateGriglia(Utente.UtenteConnesso.IdLogin)
                ' 4 caricol i dati filtrati
                DwFiltroInfoGrigliaUtente = STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia.AsDataView
                DwFiltroInfoGrigliaUtente.RowFilter = ""
                DwFiltroInfoGrigliaUtente.RowFilter = "id_TemplateGriglia=" & idtemplateGriglia & " and id_utente=" & Utente.UtenteConnesso.IdLogin


            End If

        End If


        If DwFiltroInfoGrigliaUtente.Count = 0 Then
            'Siamo all'atto della primissima visualizzazione e non abbiamo dati da caricare

            Dim TbTemplateGrigliaUtente As DataTable = Nothing
            InfoTemplateGriglia._cTemplateGrigliaUtenti._GetSchema(TbTemplateGrigliaUtente, _GenericError)
            Dim Riga_nuovaUTente As DataRow = TbTemplateGrigliaUtente.NewRow()
            Riga_nuovaUTente("id") = 0
            Riga_nuovaUTente("id_TemplateGriglia") = idtemplateGriglia
            Riga_nuovaUTente("id_Utente") = Utente.UtenteConnesso.IdLogin
            ' importo le caratteristiche di default 
            Riga_nuovaUTente("TipoFlusso") = DwFiltroInfoGriglia(0)("TipoFlusso").ToString
            ' A new user row takes the control's current font size, not a value from the template.
            Riga_nuovaUTente("DimensioneFont") = TagliaFontCaricato
            Riga_nuovaUTente("SubTipoFlusso") = DwFiltroInfoGriglia(0)("SubTipoFlusso").ToString
            Riga_nuovaUTente("ParametriGriglia") = DwFiltroInfoGriglia(0)("ParametriGriglia").ToString
            Riga_nuovaUTente("ParametriTextGriglia") = DwFiltroInfoGriglia(0)("ParametriTextGriglia").ToString
            Riga_nuovaUTente("Versione") = DwFiltroInfoGriglia(0)("Versione").ToString
            TbTemplateGrigliaUtente.Rows.Add(Riga_nuovaUTente)
            InfoTemplateGriglia._cTemplateGrigliaUtenti._InsertMassivo(TbTemplateGrigliaUtente, _GenericError)
            CALRIRIA.CARICAMENTODATI.CNF.TemplateGriglia_Utenti.CaricaTemplateGriglia(Utente.UtenteConnesso.IdLogin)
            DwFiltroInfoGrigliaUtente = STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia.AsDataView
            DwFiltroInfoGrigliaUtente.RowFilter = ""
            DwFiltroInfoGrigliaUtente.RowFilter = "id_TemplateGriglia=" & idtemplateGriglia & " and id_utente=" & Utente.UtenteConnesso.IdLogin


        End If




        'applico il layout x la griglia 

        iLayoutGriglia = DwFiltroInfoGrigliaUtente(0)("ParametriGriglia").ToString
        iTextGriglia = DwFiltroInfoGrigliaUtente(0)("ParametriTextGriglia").ToString
        ' Converted implicitly from text to Single, so text that does not parse as a number throws
        ' here.
        TagliaFontCaricato = DwFiltroInfoGrigliaUtente(0)("DimensioneFont").ToString


        If iLayoutGriglia.Trim.Length > 0 Then
            ' Takes the string saved in ParametriGriglia by SalvaConfigurazione; if it is empty,
            ' the grid keeps its current layout.
            DgvOggetto.LayoutObject.Text = iLayoutGriglia
        End If
        If iTextGriglia.Trim.Length > 0 Then

            ' Captions match columns by position. SalvaConfigurazione ends the string with ";", so
            ' "Codice;Nome;" splits into three parts and the empty third is skipped. If there are
            ' fewer parts than columns, the index error is caught for each extra column.
            Dim ColonneName() As String = iTextGriglia.Split(";")

            For i As Integer = 0 To DgvOggetto.cols.Count - 1
                Try
                    If Not String.IsNullOrEmpty(ColonneName(i)) Then
                        Dim index As Integer = DgvOggetto.Cols(i).index
                        Me.DgvOggetto.Cols(index).Text = ColonneName(i)
                    End If
                Catch ex As Exception

                End Try

            Next

        End If

        Select Case _Interfaccia
            Case TipoTabelle.Gestione.MOVIMENTI_MAGAZZINO
                Dim idx As Integer = 0
                Dim a2 As Integer = DgvOggetto.Rows.Count - 1
                ' The loop starts at 0, so the search row goes through the Else branch too. The
                ' Try skips rows where the column is missing.
                For idx = 0 To a2

                    Try
                        If DgvOggetto.Cells(idx, "Tipo_Movimimento").Value = "SCA" Then
                            DgvOggetto.Rows(idx).Cells("Tipo_Movimimento").BackColor = Color.DarkRed
                            DgvOggetto.Rows(idx).Cells("Tipo_Movimimento").ForeColor = Color.White
                            DgvOggetto.Rows(idx).Cells("Tipo_Movimimento").TextAlign = iGContentAlignment.MiddleCenter
                            DgvOggetto.Rows(idx).Cells("Tipo_Movimimento").Font = New Font("Tahoma", _
                            TagliaFontCaricato, FontStyle.Bold, GraphicsUnit.Point, System.Convert.ToByte(0))
                        Else

                            DgvOggetto.Rows(idx).Cells("Tipo_Movimimento").BackColor = Color.DarkGreen
                            DgvOggetto.Rows(idx).Cells("Tipo_Movimimento").ForeColor = Color.White
                            DgvOggetto.Rows(idx).Cells("Tipo_Movimimento").TextAlign = iGContentAlignment.MiddleCenter
                            DgvOggetto.Rows(idx).Cells("Tipo_Movimimento").Font = New Font("Tahoma", TagliaFontCaricato, FontStyle.Bold, GraphicsUnit.Point, System.Convert.ToByte(0))

                        End If
                    Catch ex As Exception

                    End Try


                Next

            Case TipoTabelle.Gestione.SEDI_CHIUSE_PRIMO_LIVELLO

                Dim idx As Integer = 0
                Dim a2 As Integer = DgvOggetto.Rows.Count - 1
                ' Starts at 1 to skip the search row. A row turns green when both counts are
                ' positive and equal: 3 and 3 turns green, 2 and 3 does not.
                For idx = 1 To a2
                    If _
                        DgvOggetto.Rows(idx).Cells("CONTA_DOC").Value.ToString.Trim.Length > 0 AndAlso _
                        DgvOggetto.Rows(idx).Cells("CONTA_DOC_TOT").Value.ToString.Trim.Length > 0 AndAlso _
                        DgvOggetto.Rows(idx).Cells("CONTA_DOC").Value > 0 AndAlso _
                        DgvOggetto.Rows(idx).Cells("CONTA_DOC_TOT").Value > 0 AndAlso _
                        DgvOggetto.Rows(idx).Cells("CONTA_DOC").Value = DgvOggetto.Rows(idx).Cells("CONTA_DOC_TOT").Value Then

                        DgvOggetto.Rows(idx).CellStyle.BackColor = Color.DarkGreen
                        DgvOggetto.Rows(idx).CellStyle.ForeColor = Color.White

                    End If

                Next


        End Select
        'backup automatico
        iGBackupManager.Backup(DgvOggetto)

        ' The font is set last, and AutoHeight resizes rows to the stored size inside one
        ' BeginUpdate/EndUpdate block.
        Dim fontX As New Font("Tahoma", TagliaFontCaricato, FontStyle.Regular, GraphicsUnit.Point, System.Convert.ToByte(0))
        DgvOggetto.BeginUpdate()
        DgvOggetto.Font = fontX
        DgvOggetto.Rows.AutoHeight()
        DgvOggetto.EndUpdate()
        DgvOggetto.Refresh()
    End Sub
    ''' <summary>
    ''' Blanks the layout and caption strings on the template row, which is found by template id
    ''' alone, so the change is not limited to this user. It then reloads that cache, reapplies the
    ''' layout and saves the result as this user's row.
    ''' </summary>
    Private Sub ResettaGriglia()
        'Uso il Backup Manager ma siccome mi inchioda il bacuckupManager.RestoreBaclup (dgvOggetto,iLayoutGriglia)
        ' devo a cancellare la riga relativa alla griglia 
        ' lancio un caricamento 
        If Me.idtemplateGriglia < 0 Then Exit Sub
        Errori._GenericError = ""
        Dim TemplateGrigliaFlusso As New CNF_TemplateGriglia(idtemplateGriglia, _GenericError)
        TemplateGrigliaFlusso.ParametriGriglia = ""
        TemplateGrigliaFlusso.ParametriTextGriglia = ""
        TemplateGrigliaFlusso._Modifica(TemplateGrigliaFlusso, _GenericError)

        ' ricarico tutto 
        CARICAMENTODATI.CNF.TemplateGriglia.CaricaTemplateGriglia()
        ' applico i dati di default
        ApplicaLayOut_2()
        SalvaConfigurazione()

    End Sub
    ''' <summary>
    ''' Replaces this user's row for the template: the old one is deleted and a new one is inserted
    ''' with the grid's current layout, captions and font. The other fields come from the template
    ''' row, which must exist.
    ''' </summary>
    Private Sub SalvaConfigurazione()

        Dim nConfigurazione As String = iGBackupManager.Backup(DgvOggetto)
        Dim TextColonne As String = ""
        For i As Integer = 0 To DgvOggetto.Cols.Count - 1
            ' Captions are joined with a trailing ";", the format ApplicaLayOut_2 splits by
            ' position.
            TextColonne += DgvOggetto.Cols(i).Text + ";"

        Next
        Errori._GenericError = ""
        If STRUTTURE.InfoDataTable.CNF.TemplateGriglia.DatiGriglia._DtGriglia Is Nothing Then CARICAMENTODATI.CNF.TemplateGriglia.CaricaTemplateGriglia()
        If STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia Is Nothing Then CARICAMENTODATI.CNF.TemplateGriglia_Utenti.CaricaTemplateGriglia(Utente.UtenteConnesso.IdLogin)
        Dim DwTemplateGriglia As DataView = STRUTTURE.InfoDataTable.CNF.TemplateGriglia.DatiGriglia._DtGriglia.AsDataView
        Dim DwTemplateGriglia_UTENTI As DataView = STRUTTURE.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia.AsDataView
        Errori._GenericError = ""
        DwTemplateGriglia.RowFilter = ""
        DwTemplateGriglia.RowFilter = "id=" & idtemplateGriglia
        DwTemplateGriglia_UTENTI.RowFilter = ""
        DwTemplateGriglia_UTENTI.RowFilter = "id_TemplateGriglia=" & idtemplateGriglia & " and id_utente=" & Utente.UtenteConnesso.IdLogin
        ' Deleting before inserting keeps at most one row per template and user; ApplicaLayOut_2
        ' reads only row 0 of that filter.
        If DwTemplateGriglia_UTENTI.Count > 0 Then
            ' cancello la riga relativa 
            InfoTemplateGriglia._cTemplateGrigliaUtenti._DeleteByid(DwTemplateGriglia_UTENTI(0)("id"), _GenericError)
        End If
        Dim TbTemplateGrigliaUtente As DataTable = Nothing
        InfoTemplateGriglia._cTemplateGrigliaUtenti._GetSchema(TbTemplateGrigliaUtente, _GenericError)

        Dim Riga_nuovaUTente As DataRow = TbTemplateGrigliaUtente.NewRow()
        Riga_nuovaUTente("id") = 0
        Riga_nuovaUTente("id_TemplateGriglia") = idtemplateGriglia
        Riga_nuovaUTente("id_Utente") = Utente.UtenteConnesso.IdLogin
        ' importo le caratteristiche di default 
        Riga_nuovaUTente("TipoFlusso") = DwTemplateGriglia(0)("TipoFlusso").ToString
        Riga_nuovaUTente("DimensioneFont") = TagliaFontCaricato

        Riga_nuovaUTente("SubTipoFlusso") = DwTemplateGriglia(0)("SubTipoFlusso").ToString
        Riga_nuovaUTente("ParametriGriglia") = nConfigurazione
        Riga_nuovaUTente("ParametriTextGriglia") = TextColonne
        Riga_nuovaUTente("Versione") = DwTemplateGriglia(0)("Versione").ToString
        TbTemplateGrigliaUtente.Rows.Add(Riga_nuovaUTente)
        InfoTemplateGriglia._cTemplateGrigliaUtenti._InsertMassivo(TbTemplateGrigliaUtente, _GenericError)
        ' Reloads the cache so that the next ApplicaLayOut_2 sees the row just inserted.
        CALRIRIA.CARICAMENTODATI.CNF.TemplateGriglia_Utenti.CaricaTemplateGriglia(Utente.UtenteConnesso.IdLogin)

    End Sub
    ''' <summary>
    ''' Clears the rows of Dt in place. When Dt is a shared cached table (the SEDI interfaces), the
    ''' cache is emptied too.
    ''' </summary>
    Public Sub SvuotaDataTable()
        If Dt IsNot Nothing Then
            Dt.Rows.Clear()
            Dw = Dt.AsDataView
            ConnettiGrid()
        End If
    End Sub
    Public Sub VaiUltimaRiga()
        With DgvOggetto
            .Focus()
            If .Rows.Count > 0 Then
                ' Scrolls only; the current row and the selection are not changed.
                .PerformAction(iGActions.ScrollToLastRow)


                .PerformAction(iGActions.ScrollToColumn)


            End If
            ' DoEvents lets pending paint and scroll messages run before the call returns.
            Application.DoEvents()
        End With
    End Sub
    Public Sub VaiPrimaRiga()
        With DgvOggetto
            .Focus()
            Dim INdice As Integer = 0
            If .Rows.Count > 0 Then
                .PerformAction(iGActions.ScrollToLastRow)
                .PerformAction(iGActions.ScrollToFirstRow)


                .PerformAction(iGActions.ScrollToColumn)
                ' Row 0 is the search row once addEmptyRow has run, so this selects the search
                ' row, not the first record.
                .CurRow = .Rows(INdice)
                .Rows(INdice).Selected = True

            End If
            Application.DoEvents()
        End With
    End Sub


    Public Sub VaiIEsimaRiga(ByVal indice As Integer)
        With DgvOggetto
            .Focus()

            ' Needs more than one row, meaning the search row plus data. indice counts the search
            ' row, so 1 is the first record, and an index past the end throws.
            If .Rows.Count > 1 Then
                .PerformAction(iGActions.ScrollToFirstRow)

                .CurRow = .Rows(indice)
                .Rows(indice).Selected = True
                For i As Integer = 0 To .Cols.Count - 1


                    ' Marks every cell of the row selected, not only the row.
                    .Cells(indice, i).Selected = True
                Next


            End If
            Application.DoEvents()
        End With
    End Sub

    ''' <summary>
    ''' Main filter path. The text committed in the current cell becomes the search value for that
    ''' column, and the view is filtered again. The grid is refilled, and focus goes back to the
    ''' same search cell.
    ''' </summary>
    Private Sub DgvOggetto_AfterCommitEdit(ByVal sender As Object, ByVal e As iGAfterCommitEditEventArgs) Handles DgvOggetto.AfterCommitEdit

        If FlagStopEditing = True Then Exit Sub
        If CType(sender, iGrid).CurCell.ColKey Is Nothing Then Exit Sub

        Dim Colonna As String = CType(sender, iGrid).CurCell.ColKey.ToString.Trim.ToUpper
        Dim ColonnaIndice As Integer = CType(sender, iGrid).CurCell.ColIndex
        ' Reads row 0 whatever row was edited. A Boolean search cell is set up as a checkbox
        ' again, since the refill may have reset it.
        If DgvOggetto.Rows(0).Cells(ColonnaIndice).ValueType.ToString.ToUpper.Contains("BOOL") Then
            DgvOggetto.Rows(0).Cells(ColonnaIndice).Type = iGCellType.Check
            DgvOggetto.Rows(0).Cells(ColonnaIndice).TextAlign = iGContentAlignment.MiddleCenter
            DgvOggetto.Rows(0).Cells(ColonnaIndice).ImageAlign = iGContentAlignment.MiddleCenter
            DgvOggetto.Rows(0).Cells(ColonnaIndice).EmptyStringAs = iGEmptyStringAs.Null
            DgvOggetto.Rows(0).Cells(ColonnaIndice).ValueType = Type.GetType("System.Boolean")
            ' Assigning the value to itself converts it under the Boolean value type just set.
            DgvOggetto.Rows(0).Cells(ColonnaIndice).Value = DgvOggetto.Rows(0).Cells(ColonnaIndice).Value

        End If

        Dim ValoreColonna As String = ""
        Try
            ' Upper-cased text. A Nothing value throws, the error is caught, and the empty string
            ' clears this column's filter.
            ValoreColonna = CType(sender, iGrid).CurCell.Value.ToString.Trim.ToUpper
        Catch ex As Exception

        End Try


        HashColonne.Item(Colonna) = ValoreColonna
        FlagStopEditing = True
        Try
            ' If the filter fails, for example with non-numeric text in an Int32 column, this
            ' column's value is cleared and the filter is applied again without it.
            ApplicaFiltra(True)
        Catch ex As Exception
            HashColonne.Item(Colonna) = ""
            ApplicaFiltra(True)
        End Try
        Dim y As Integer = ColonnaIndice
        ' The grid has been refilled, so the current cell is set back to the search cell of the
        ' column the user was typing in.
        DgvOggetto.CurCell = DgvOggetto.Rows(0).Cells(y)

        DgvOggetto.SetCurCell(0, y)
        DgvOggetto.Rows(0).Cells(y).Selected = True

        FlagStopEditing = False
    End Sub
    Private Sub DgvOggetto_AfterAutoGroupRowCreated(ByVal sender As Object, ByVal e As iGAfterAutoGroupRowCreatedEventArgs) Handles DgvOggetto.AfterAutoGroupRowCreated
        ' Cache accesses to cells
        Dim cRowText As iGCell = DgvOggetto.RowTextCol.Cells(e.AutoGroupRowIndex)
        Dim cGroupedCell As iGCell = DgvOggetto.Cells(e.GroupedRowIndex, e.GroupedColIndex)

        ' Makes the text cell of each auto-created group row editable.
        cRowText.ReadOnly = iGBool.[False]

    End Sub

    Private Sub DgvOggetto_ColHdrClick(ByVal sender As Object, ByVal e As iGColHdrClickEventArgs) Handles DgvOggetto.ColHdrClick
        Dim iCol As Integer = e.ColIndex

        ' Only clicks with column index -1 do anything; clicks on a real column header fall
        ' through.
        If iCol <> -1 Then
        Else
            If DgvOggetto.Rows.Count > 0 Then
                ' With nothing selected, or only some rows, it expands the selection. With every
                ' row selected, it scrolls to the top.
                If DgvOggetto.SelectedRows.Count = 0 Then

                    DgvOggetto.PerformAction(iGActions.ExpandSelected)
                    Exit Sub
                End If
                If DgvOggetto.SelectedRows.Count = DgvOggetto.Rows.Count Then
                    DgvOggetto.PerformAction(iGActions.ScrollToFirstRow)
                    Exit Sub
                End If
                DgvOggetto.PerformAction(iGActions.ExpandSelected)

            Else

            End If
        End If
    End Sub
    Private Sub DgvOggetto_SelectionChanged(sender As Object, e As EventArgs) Handles DgvOggetto.SelectionChanged
        ' Grid events go to the host through RequestCommand. Errors thrown by the host's handler
        ' are swallowed, so the grid keeps working.
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.SelectionChanged, e)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DgvOggetto_DoubleClick(sender As Object, e As EventArgs) Handles DgvOggetto.DoubleClick
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.DoubleClick, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Tx_NuovaRiga_Click(sender As Object, e As EventArgs) Handles Tx_NuovaRiga.Click
        ' Toolbar buttons only forward a command; the host does the add, edit, delete and special
        ' actions.
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.NuovaRiga, e)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TX_Cancella_Click(sender As Object, e As EventArgs) Handles TX_Cancella.Click
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.Cancella, e)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TX_Modifica_Click(sender As Object, e As EventArgs) Handles TX_Modifica.Click
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.Modifica, e)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TX_Speciale1_Click(sender As Object, e As EventArgs) Handles TX_Speciale1.Click
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.Speciale1, e)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TX_Speciale2_Click(sender As Object, e As EventArgs) Handles TX_Speciale2.Click
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.Speciale2, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TX_Speciale3_Click(sender As Object, e As EventArgs) Handles TX_Speciale3.Click
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.Speciale3, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Tx_AggiugiEliminaColonne_Click(sender As Object, e As EventArgs) Handles Tx_AggiugiEliminaColonne.Click
        ' Saves first so the dialog reads the current configuration. The layout is reapplied only
        ' if the dialog reports _Esito as True. Dw must already exist.
        SalvaConfigurazione()

        Dim sceltaColonne As New Frm_controllo_Griglia(idtemplateGriglia, Dw.Table)
        sceltaColonne.ShowDialog(Me)
        If sceltaColonne._Esito = False Then Exit Sub
        ApplicaLayOut_2()

    End Sub

    Private Sub Tx_salvaConfigurazione_Click(sender As Object, e As EventArgs) Handles Tx_salvaConfigurazione.Click
        SalvaConfigurazione()

    End Sub

    Private Sub Tx_ResettaGriglia_Click(sender As Object, e As EventArgs) Handles Tx_ResettaGriglia.Click
        ResettaGriglia()
        ' BindBaseDati runs here on the UI thread and replaces Dt; these calls do not rebuild Dw
        ' or the grid rows.
        BindBaseDati()
        ApplicaLayOut_2()


    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The wait label is the busy marker: a visible label means a load
    ''' is in progress, so the run only reports 1000, which ProgressChanged ignores. Stages report 1
    ''' to 4, then 4+i for each column i.
    ''' </summary>
    Private Sub BgW_Griglia_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BgW_Griglia.DoWork
        If LabelXWait.Visible = False Then
            _WorkerEND = False

            BgW_Griglia.ReportProgress(1)

            ' Each short pause gives the UI thread time to show the stage text.
            System.Threading.Thread.Sleep(10)

            BindBaseDati()
            BgW_Griglia.ReportProgress(2)
            System.Threading.Thread.Sleep(10)

            If Dt IsNot Nothing Then
                ' A new view over the new table drops any earlier RowFilter; ApplicaFiltra below
                ' applies the stored search values again.
                Dw = Dt.AsDataView()
            End If

            If Dt Is Nothing Then
                BgW_Griglia.ReportProgress(1000)
                _WorkerEND = True

            Else
                BgW_Griglia.ReportProgress(3)
                System.Threading.Thread.Sleep(10)
                ' On the first load both hashes are empty, so no clause is built and the view
                ' stays unfiltered.
                ApplicaFiltra(False)
                BgW_Griglia.ReportProgress(4)
                System.Threading.Thread.Sleep(10)

                ' Builds the hashes here when they are empty, so ConnettiGrid finds them filled.
                ' Progress 4+i shows the column count in the label.
                If HashColonne.Count = 0 Then

                    For i As Integer = 0 To Dt.Columns.Count - 1
                        HashColonne.Add(Dt.Columns(i).Caption.ToString.Trim.ToUpper, "")
                        HashTipi.Add(Dt.Columns(i).Caption.ToString.Trim.ToUpper, Dt.Columns(i).DataType.ToString.ToUpper)
                        BgW_Griglia.ReportProgress(4 + i)
                    Next


                End If
            End If

        Else

            BgW_Griglia.ReportProgress(1000)
        End If


    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork. It fills the grid, hides the wait indicators so a new
    ''' load can start, and tells the host the load is done.
    ''' </summary>
    Private Sub BgW_Griglia_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BgW_Griglia.RunWorkerCompleted
        ConnettiGrid()
        LabelXWait.Visible = False
        ProgressBar_Caricamento.Visible = False
        System.Threading.Thread.Sleep(15)

        BgW_Griglia.CancelAsync()
        _WorkerEND = True
        Try
            RaiseEvent RequestCommand(Me, GrigliaTemplate.Eventi.Carica, New System.EventArgs())
        Catch ex As Exception

        End Try

        ' Moves to the row given through SetInterfaccia. The index counts the search row, so 1 is
        ' the first record.
        If _indiceGriglia > 0 Then
            VaiIEsimaRiga(_indiceGriglia)
        End If


    End Sub

    Private Sub BgW_Griglia_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BgW_Griglia.ProgressChanged
        Select Case e.ProgressPercentage

            Case 1
                LabelXWait.Text = "richiesta dati al Server ..."
                LabelXWait.Visible = True
                ProgressBar_Caricamento.Visible = True
            Case 2
                LabelXWait.Text = "Dati In Arrivo dal Server..."
                LabelXWait.Visible = True
                ProgressBar_Caricamento.Visible = True
            Case 3
                LabelXWait.Text = "Sto Applicando i Filtri..."
                LabelXWait.Visible = True
                ProgressBar_Caricamento.Visible = True
            Case 4
                LabelXWait.Text = "Caricamento Griglia in corso ..."
                LabelXWait.Visible = True
                ProgressBar_Caricamento.Visible = True
            Case 5
                LabelXWait.Text = "Caricamento Dati Utente ..."
                LabelXWait.Visible = True
                ProgressBar_Caricamento.Visible = True
            Case 6
                LabelXWait.Text = "Caricamento Dati Utente ...."
                LabelXWait.Visible = True
                ProgressBar_Caricamento.Visible = True

            ' Column progress arrives as 4+i: 5 and 6 hit the Cases above, and 7 shows "(3)". A
            ' value of 1000 or more changes nothing.
            Case Else
                If e.ProgressPercentage < 1000 Then
                    LabelXWait.Text = "Caricamento Dati Utente ....(" & (e.ProgressPercentage - 4) & ")"
                    LabelXWait.Visible = True
                    ProgressBar_Caricamento.Visible = True
                End If

        End Select

    End Sub
    Private Sub ck_applicaExtraFiltri_CheckedChanged(sender As Object, e As EventArgs) Handles ck_applicaExtraFiltri.CheckedChanged
        ' Attaches the extra filter component to the grid while checked and detaches it when
        ' unchecked; the text colour shows the state.
        If ck_applicaExtraFiltri.Checked Then
            ck_applicaExtraFiltri.TextColor = Color.DarkGreen

            iFilter_Zonario.Grid = DgvOggetto
        Else
            ck_applicaExtraFiltri.TextColor = Color.Red
            iFilter_Zonario.Grid = Nothing
        End If
    End Sub
    Private Sub cmdPlusFont_Click(sender As Object, e As EventArgs) Handles cmdPlusFont.Click
        ' The new size is taken from the current grid font. It is stored so SalvaConfigurazione
        ' writes it to the user row.
        TagliaFontCaricato = Me.DgvOggetto.Font.Size + 1
        Dim fontX As New Font("Tahoma", TagliaFontCaricato, FontStyle.Regular, GraphicsUnit.Point, System.Convert.ToByte(0))
        DgvOggetto.BeginUpdate()
        DgvOggetto.Font = fontX
        DgvOggetto.Rows.AutoHeight()
        DgvOggetto.EndUpdate()
        DgvOggetto.Refresh()
    End Sub

    Private Sub cmdMinusFont_Click(sender As Object, e As EventArgs) Handles cmdMinusFont.Click
        ' There is no lower bound: going from 1 to 0 makes the Font constructor throw, because
        ' sizes must be above zero.
        TagliaFontCaricato = Me.DgvOggetto.Font.Size - 1
        Dim fontX As New Font("Tahoma", TagliaFontCaricato, FontStyle.Regular, GraphicsUnit.Point, System.Convert.ToByte(0))

        DgvOggetto.BeginUpdate()
        DgvOggetto.Font = fontX
        DgvOggetto.Rows.AutoHeight()
        DgvOggetto.EndUpdate()
        DgvOggetto.Refresh()

    End Sub
End Class
