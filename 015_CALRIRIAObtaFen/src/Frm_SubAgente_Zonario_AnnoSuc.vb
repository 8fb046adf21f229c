' Lets the user assign schools to a chosen sub-agent's zone for the following social year, with
' two grids: the schools still to assign, and the schools already in the zone. A sub-agent picked
' through the search panel sets _IdSubAgenteSelezionato, and ChiamaCambiaSubAgente then reloads
' both grids with the school-type filter built from the EE, MM and SU check boxes. Assigning
' inserts the selected free schools. Removing deletes the whole zone and re-inserts the schools
' that were kept. The shared _InLoading flag stops the event handlers while the form or its text
' boxes are changed in code. Printing writes the per-type totals into every row of the zone table
' before opening a preview.
Option Compare Text
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.COSTANTI.AziendaOperativa
Imports CALRIRIA.COSTANTI.CostantiGlobali
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.InfoAzienda
Imports CALRIRIA.STRUTTURE.InfoAgenzia
Imports CALRIRIA.STRUTTURE.InfoPagine
Imports CALRIRIA.STRUTTURE.XmlConfig
Imports CALRIRIA.ENTITA
Imports CALRIRIA.COSTANTI
Imports CALRIRIA.BACKUP
Imports CALRIRIA.COSTANTI.Interfacce
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.STRUTTURE.InfoUtente
Imports System.Web.Services.Description
Imports CALRIRIA.STRUTTURE.Errori
Imports CALRIRIA.STRUTTURE.InfoDataTable


''' <summary>
''' Holds the selected sub-agent id and the last zone tables loaded, so the print routines reuse
''' what the zone grid is showing.
''' </summary>
Public Class Frm_SubAgente_Zonario_AnnoSuc
    ''' <summary>
    ''' Starts True so handlers fired while the form builds itself do nothing; Shown clears it on
    ''' every path, and code that sets text boxes sets it around the change.
    ''' </summary>
    Private _InLoading As Boolean = True
    Private _cMappaScuola As New TBL.TBL_MappaScuola
    Private _cZonario As New TBL.TBL_ZonaAgenti
    ''' <summary>
    ''' -1 means no sub-agent is selected; ConnettiZonarioAgente clears the zone grid and disables
    ''' the action buttons for any negative id.
    ''' </summary>
    Private _IdSubAgenteSelezionato As Int32 = -1
    ''' <summary>
    ''' One drag-and-drop manager is shared by both grids, so rows can be dragged between them and
    ''' also within a single grid.
    ''' </summary>
    Private fDragDropManager As New iGRowDragNDropManager()
    ''' <summary>
    ''' First-class data for the current sub-agent: it fills the zone grid, gives the first-class
    ''' totals, and is the data source of the single-agent print.
    ''' </summary>
    Private _DtZonarioAgente_Cl1 As DataTable
    ''' <summary>
    ''' Third-class data for the same sub-agent; it is never shown in a grid and is used only for
    ''' the third-class totals.
    ''' </summary>
    Private _DtZonarioAgente_Cl3 As DataTable

    Public Sub New()
        InitializeComponent()
        _IdSubAgenteSelezionato = -1
    End Sub

    ''' <summary>
    ''' Shows the year after AnnoSocialeGlobale in the title, loads the shared sub-agent list used
    ''' by the search panel, and registers both grids with the drag manager.
    ''' </summary>
    Private Sub Frm_SubAgente_Zonario_Load(sender As Object, e As EventArgs) Handles Me.Load
        LBL_TITOLO.Text = "ASSOCIA SUB AGENTE  " & (XmlConfig.ConnectionString.AnnoSocialeGlobale + 1).ToString & " USO PROVE "
        Call SubAgenti.CaricaTuttiiSubAgenti(True)
        fDragDropManager.AllowMoveWithinOneGrid = True
        fDragDropManager.Manage(IGrid_zonario, True, True)
        fDragDropManager.Manage(IGrid_DAassegnare, True, True)

    End Sub
    ''' <summary>
    ''' First loads the free schools filtered to EE only. If none come back, it ticks all three
    ''' types and reloads with no restriction. _InLoading is cleared only at the end, so ticking the
    ''' boxes here does not run the CheckedChanged handlers.
    ''' </summary>
    Private Sub Frm_SubAgente_Zonario_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim QueryTipoScuola As String

        Text = "Associa Sub Agente " & (XmlConfig.ConnectionString.AnnoSocialeGlobale + 1)
        ' With -1 the zone grid is emptied and its buttons disabled, because no sub-agent is
        ' selected yet.
        ConnettiZonarioAgente(-1)
        QueryTipoScuola = ElaboraSubQueryTipoScuola("EE")
        Call ConnettiElencoScuoleDaAssociare(-1, QueryTipoScuola)

        If IGrid_DAassegnare.Rows.Count = 0 Then
            CK_SUP.Checked = True : CK_SUP.TextColor = Color.DarkGreen
            CK_MM.Checked = True : CK_MM.TextColor = Color.DarkGreen
            CK_EE.Checked = True : CK_EE.TextColor = Color.DarkGreen
            QueryTipoScuola = ElaboraSubQueryTipoScuola("EE,MM,SU")
            Call ConnettiElencoScuoleDaAssociare(-1, QueryTipoScuola)
            _InLoading = False
        Else
            ' The choice made here decides whether the check boxes stay at their designer state or
            ' are all ticked before the handlers go live.
            If IGrid_DAassegnare.Rows.Count = 0 Then
                CK_SUP.Checked = True : CK_SUP.TextColor = Color.DarkGreen
                CK_MM.Checked = True : CK_MM.TextColor = Color.DarkGreen
                CK_EE.Checked = True : CK_EE.TextColor = Color.DarkGreen
                QueryTipoScuola = ElaboraSubQueryTipoScuola("EE,MM,SU")
                Call ConnettiElencoScuoleDaAssociare(-1, QueryTipoScuola)
                _InLoading = False
            Else
                _InLoading = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Turns the comma-joined list of ticked types into a school-type condition. Callers always
    ''' build the key in the order EE, MM, SU, so every combination matches one Case; for example,
    ''' EE and SU ticked give "EE,SU", which becomes "NOT tiposcuola = ('MM')". An empty key,
    ''' meaning nothing ticked, and the full list both give "*", which stands for no restriction. A
    ''' key with no matching Case returns "".
    ''' </summary>
    Private Function ElaboraSubQueryTipoScuola(ByVal iTipoString As String) As String
        Dim iStringaSql As String = ""

        Select Case iTipoString
            Case ""
                iStringaSql = "*"
            Case "EE"
                iStringaSql = " MappaScuola.tiposcuola ='EE'"
            Case "MM"
                iStringaSql = " MappaScuola.tiposcuola ='MM'"
            Case "SU"
                ' Any type other than EE or MM counts as SU, so a school with an unexpected type
                ' code appears under SU.
                iStringaSql = " NOT MappaScuola.tiposcuola IN ('EE','MM')"
            Case "EE,MM"
                iStringaSql = "  MappaScuola.tiposcuola IN ('EE','MM')"
            Case "EE,SU"
                iStringaSql = "  NOT MappaScuola.tiposcuola =('MM')"
            Case "MM,SU"
                iStringaSql = "  NOT MappaScuola.tiposcuola =('EE')"
            Case "EE,MM,SU" ' VALORE DI DEFAULT SICCOME NON CI SONO RESTRIZIONI
                iStringaSql = "*"
        End Select
        Return iStringaSql

    End Function
    ''' <summary>
    ''' Reloads the whole form after the sub-agent changes: it shows the wait label, empties both
    ''' grids, rebuilds the type filter, reloads both lists, and then sets the print and delete
    ''' buttons from the result.
    ''' </summary>
    Private Sub ChiamaCambiaSubAgente()
        Dim QueryFiltro As String
        Dim TipoScuolaFiltro As String = ""

        If _InLoading = True Then
            Exit Sub
        End If

        LabelXWait.Visible = True
        ProgressBar_Caricamento.Visible = True
        ' DoEvents lets the wait label and the progress bar repaint before the data loads block
        ' the UI thread.
        Application.DoEvents()

        If IGrid_zonario.Rows.Count > 0 Then
            IGrid_zonario.Rows.Clear()
        End If

        If IGrid_DAassegnare.Rows.Count > 0 Then
            IGrid_DAassegnare.Rows.Clear()
        End If

        QueryFiltro = ""
        If CK_EE.Checked = True Then QueryFiltro += "EE,"
        If CK_MM.Checked = True Then QueryFiltro += "MM,"
        If CK_SUP.Checked = True Then QueryFiltro += "SU,"
        ' Drops the trailing comma: "EE,MM," has length 6, and Substring(0, 5) gives "EE,MM". When
        ' nothing is ticked the string stays empty, and the filter becomes "*".
        If QueryFiltro.Trim.Length > 0 Then
            QueryFiltro = QueryFiltro.Substring(0, QueryFiltro.Trim.Length - 1)
        End If
        TipoScuolaFiltro = ElaboraSubQueryTipoScuola(QueryFiltro)

        Call ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, TipoScuolaFiltro)
        Call ConnettiZonarioAgente(_IdSubAgenteSelezionato)

        If IGrid_zonario.Rows.Count > 0 Then
            CmStampElenco_Agente.Enabled = True
        Else
            CmStampElenco_Agente.Enabled = False
        End If

        ' Delete is enabled only for ids above 1, so ids 0 and 1 and the -1 "none" value cannot be
        ' deleted from here.
        If _IdSubAgenteSelezionato > 1 Then
            cmdElimina.Enabled = True
        Else
            cmdElimina.Enabled = False
        End If

        LabelXWait.Visible = False
        ProgressBar_Caricamento.Visible = False
        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Places the shared search panel over the form, starting at the position of the tot_alunni1EE
    ''' label and nearly filling the form, then shows it with the caret at the end of the search
    ''' text. Only the SUBAGENTE case sets the position, size, data table and filter. For any other
    ''' type, Location and Size stay at their zero defaults.
    ''' </summary>
    Private Sub ApriRicercaSoggetti(ByVal iTipoRicerca As COSTANTI.Interfacce.TipoTabelle.Gestione)
        Dim iLocation As System.Drawing.Point = New System.Drawing.Point
        Dim iSize As System.Drawing.Size = New System.Drawing.Size

        Select Case iTipoRicerca
            Case COSTANTI.Interfacce.TipoTabelle.Gestione.SUBAGENTE
                URicerche.SetInterfaccia(STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti) = COSTANTI.Interfacce.TipoTabelle.Gestione.SUBAGENTE
                iLocation.X = tot_alunni1EE.Location.X
                iLocation.Y = tot_alunni1EE.Location.Y
                iSize.Width = Me.Width - 10
                iSize.Height = Me.Height - 40
                ' The text already typed in the sub-agent box is passed on as the starting filter,
                ' so typing a name and pressing Enter opens an already narrowed list.
                URicerche.SetFiltroricerca(TxtSubAgenzia.Text)

            Case COSTANTI.Interfacce.TipoTabelle.Gestione.COMUNI

            Case Else
        End Select
        URicerche.Location = iLocation
        URicerche.Size = iSize
        Application.DoEvents()
        URicerche.Visible = True
        URicerche.txtRicerca.SelectionStart = URicerche.txtRicerca.TextLength
        URicerche.txtRicerca.Focus()
    End Sub
    ''' <summary>
    ''' Loads the zone of one sub-agent into the zone grid, totals classes and pupils by school
    ''' type, and writes them to the summary labels. A negative id only clears the grid and disables
    ''' the assign, remove, delete and print buttons.
    ''' </summary>
    Private Sub ConnettiZonarioAgente(ByVal idAgente As Int32)
        If IGrid_zonario.Rows.Count > 0 Then
            IGrid_zonario.Rows.Clear()
        End If

        If idAgente < 0 Then
            cmdElimina.Enabled = False
            cmdDeassocia.Enabled = False
            cmdAssocia.Enabled = False
            CmStampElenco_Agente.Enabled = False

            Exit Sub
        End If

        Dim TotInsEE As Int32 = 0
        Dim TotInsEE_cl3 As Int32 = 0
        Dim TotInsMM As Int32 = 0
        Dim TotInsSU As Int32 = 0
        Dim TotSUCC_3_SU As Int32 = 0
        Dim TotClasiEE As Int32 = 0
        Dim TotClasiEE_cl3 As Int32 = 0
        Dim TotClasiMM As Int32 = 0
        Dim TotClasiSU As Int32 = 0
        Dim TotClasiSU_cl3 As Int32 = 0
        Dim TotSedi As Int32
        Dim Aus As DateTime


        Aus = Now

        ' When the DEBUG parameter is "SI", a message shows the time elapsed since Aus. The
        ' message is shown before the queries run, so it measures almost nothing; Aus is then
        ' reset.
        If _GetMyParameter("DEBUG") = "SI" Then
            Call CalririaMessageBox.ShowInformazione("DEBUG", ("INIZIO PROCEDURA - _GetMappaScuolaXSubAgenti_AnnoSuccessivo   :" + (Now.TimeOfDay - Aus.TimeOfDay).ToString))
            Aus = Now
        End If

        _GenericError = ""

        ' Both queries get the "*" type filter, so the zone always shows every school type
        ' whatever boxes are ticked; only the list of free schools follows the check boxes.
        _DtZonarioAgente_Cl1 = CType(_cMappaScuola._GetMappaScuolaXSubAgenti_AnnoSuccessivo(idAgente, True, "*", _DatiAziendali.GestioneAgenti, _GenericError), DataTable)
        _DtZonarioAgente_Cl3 = CType(_cMappaScuola._GetMappaScuolaXSubAgentiCL3_annoSuccessivo(idAgente, True, "*", _DatiAziendali.GestioneAgenti, _GenericError), DataTable)
        IGrid_zonario.FillWithData(_DtZonarioAgente_Cl1)


        TotClasiEE = 0
        TotClasiEE_cl3 = 0

        TotClasiMM = 0
        TotClasiSU = 0
        TotSUCC_3_SU = 0

        TotInsEE = 0
        TotInsEE_cl3 = 0
        TotInsMM = 0
        TotInsSU = 0

        TotClasiSU_cl3 = 0

        ' Each Compute is in its own Try because Sum over a filter that matches no row returns
        ' DBNull, and CInt of DBNull throws. The total then stays 0 and the other totals still
        ' run. The third-class sums run only when the first-class table has rows.
        If _DtZonarioAgente_Cl1.Rows.Count > 0 Then

            Try : TotClasiEE = CInt(_DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='EE'")) : Catch ex As Exception : End Try
            Try : TotInsEE = CInt(_DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='EE'")) : Catch ex As Exception : End Try
            Try : TotClasiEE_cl3 = CInt(_DtZonarioAgente_Cl3.Compute("Sum (Nclassi3)", " Tiposcuola='EE'")) : Catch ex As Exception : End Try
            Try : TotInsEE_cl3 = CInt(_DtZonarioAgente_Cl3.Compute("Sum (NAlunni)", " Tiposcuola='EE'")) : Catch ex As Exception : End Try
            Try : TotClasiMM = CInt(_DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='MM'")) : Catch ex As Exception : End Try
            Try : TotInsMM = CInt(_DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='MM'")) : Catch ex As Exception : End Try
            Try : TotClasiSU = CInt(_DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", "not TipoScuola in ('EE','MM')")) : Catch ex As Exception : End Try
            Try : TotInsSU = CInt(_DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')")) : Catch ex As Exception : End Try
            Try : TotClasiSU_cl3 = CInt(_DtZonarioAgente_Cl3.Compute("Sum (Nclassi3)", "not TipoScuola in ('EE','MM')")) : Catch ex As Exception : End Try
            Try : TotSUCC_3_SU = CInt(_DtZonarioAgente_Cl3.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')")) : Catch ex As Exception : End Try
        End If

        tot_Classi1EE.Text = CStr(TotClasiEE)
        tot_Classi3EE.Text = CStr(TotClasiEE_cl3)
        tot_Classi1mm.Text = CStr(TotClasiMM)
        tot_Classi1SU.Text = CStr(TotClasiSU)
        tot_Classi3su.Text = CStr(TotClasiSU_cl3)
        tot_alunni1EE.Text = CStr(TotInsEE)
        tot_alunni3EE.Text = CStr(TotInsEE_cl3)
        tot_alunni1mm.Text = CStr(TotInsMM)
        tot_alunni1su.Text = CStr(TotInsSU)
        tot_alunni3su.Text = CStr(TotSUCC_3_SU)

        ' Counts distinct codsede values. For example, rows with sedi A, A and B give 2. This
        ' number goes into the "Tot. Scuole" footer, while the grid's own Count aggregate counts
        ' every row as a plesso.
        TotSedi = _DtZonarioAgente_Cl1.AsDataView.ToTable(True, New String() {"codsede"}).Rows.Count

        LayOutZonario(TotSedi)

    End Sub

    ''' <summary>
    ''' Loads the schools not yet assigned for the next year, using the type condition built by
    ''' ElaboraSubQueryTipoScuola. It calls the same query as the zone, with -1 and False in place
    ''' of a sub-agent id and True. The selected id is not part of the query, so the list is the
    ''' same whichever sub-agent is chosen.
    ''' </summary>
    Private Sub ConnettiElencoScuoleDaAssociare(ByVal idAgente As Int32, iQueryTipoScuola As String)
        Dim TotSedi As Int32
        Dim DT As DataTable

        _GenericError = ""
        DT = _cMappaScuola._GetMappaScuolaXSubAgenti_AnnoSuccessivo(-1, False, iQueryTipoScuola, _DatiAziendali.GestioneAgenti, _GenericError)
        IGrid_DAassegnare.FillWithData(DT)


        ' ToTable with distinct True over codsede gives one row per sede; its row count is the
        ' school total shown in the footer.
        TotSedi = DT.AsDataView.Totable(True, "codsede").Rows.Count
        LayOutDaAssegnare(TotSedi)


    End Sub
    ''' <summary>
    ''' Headers are matched without regard to case against the column names that FillWithData takes
    ''' from the DataTable. Known columns are renamed and shown, and every other column is hidden.
    ''' If the query renames a field, that column disappears from the grid.
    ''' </summary>
    Private Sub LayOutZonario(ByVal iNumeroSedi As Integer)

        Dim iCont As Integer = 0

        For iCont = 0 To IGrid_zonario.Cols.Count - 1
            Select Case CStr(IGrid_zonario.Cols(iCont).Text).ToUpper
                Case "CODSEDE"
                    IGrid_zonario.Cols(iCont).Text = "Cod. Sede"
                    IGrid_zonario.Cols(iCont).Visible = True
                    IGrid_zonario.Cols(iCont).AutoWidth(True)
                Case "CODICE"
                    IGrid_zonario.Cols(iCont).Text = "CODICE"
                    IGrid_zonario.Cols(iCont).Visible = True
                    IGrid_zonario.Cols(iCont).AutoWidth(True)

                Case "NOMESCUOLA"
                    IGrid_zonario.Cols(iCont).Text = "Nome Scuola"
                    IGrid_zonario.Cols(iCont).Visible = True
                    IGrid_zonario.Cols(iCont).Width = 200
                    IGrid_zonario.Cols(iCont).CellStyle.ForeColor = Color.Navy
                Case "COMUNE"
                    IGrid_zonario.Cols(iCont).Text = "Comune"
                    IGrid_zonario.Cols(iCont).Visible = True
                    IGrid_zonario.Cols(iCont).Width = 150
                Case "PROVINCIA"
                    IGrid_zonario.Cols(iCont).Text = "Pr."
                    IGrid_zonario.Cols(iCont).Visible = True
                    IGrid_zonario.Cols(iCont).AutoWidth(True)
                Case Else
                    IGrid_zonario.Cols(iCont).Visible = False
            End Select
        Next
        IGrid_zonario.Rows.AutoHeight()
        ' The footer has two rows: labels in row 0 and values in row 1. Footer cells are addressed
        ' by column index, so they rely on CODSEDE and CODICE being the first two columns of the
        ' query.
        IGrid_zonario.Footer.Rows.Count = 2
        IGrid_zonario.Footer.Cells(0, 0).Value = "Tot. Scuole "
        IGrid_zonario.Footer.Cells(0, 1).Value = "Tot. Plessi "

        IGrid_zonario.Footer.Cells(1, 0).Value = iNumeroSedi
        IGrid_zonario.Footer.Cells(1, 1).AggregateFunction = iGAggregateFunction.Count

    End Sub
    ''' <summary>
    ''' Same layout as the zone grid, plus visible first-class and pupil columns. Their footer Sum
    ''' cells at indexes 6 and 7 assume those are the seventh and eighth columns returned by the
    ''' query.
    ''' </summary>
    Private Sub LayOutDaAssegnare(ByVal iNumeroSedi As Integer)
        Dim iCont As Integer = 0

        For iCont = 0 To IGrid_DAassegnare.Cols.Count - 1
            Select Case CStr(IGrid_DAassegnare.Cols(iCont).Text).ToUpper
                Case "CODSEDE"
                    IGrid_DAassegnare.Cols(iCont).Text = "Cod. Sede"
                    IGrid_DAassegnare.Cols(iCont).Visible = True
                    IGrid_DAassegnare.Cols(iCont).AutoWidth(True)
                Case "CODICE"
                    IGrid_DAassegnare.Cols(iCont).Text = "CODICE"
                    IGrid_DAassegnare.Cols(iCont).Visible = True
                    IGrid_DAassegnare.Cols(iCont).AutoWidth(True)

                Case "NOMESCUOLA"
                    IGrid_DAassegnare.Cols(iCont).Text = "Nome Scuola"
                    IGrid_DAassegnare.Cols(iCont).Visible = True
                    IGrid_DAassegnare.Cols(iCont).Width = 150
                    IGrid_DAassegnare.Cols(iCont).CellStyle.ForeColor = Color.Navy
                Case "COMUNE"
                    IGrid_DAassegnare.Cols(iCont).Text = "Comune"
                    IGrid_DAassegnare.Cols(iCont).Visible = True
                    IGrid_DAassegnare.Cols(iCont).Width = 120
                Case "PROVINCIA"
                    IGrid_DAassegnare.Cols(iCont).Text = "Pr."
                    IGrid_DAassegnare.Cols(iCont).Visible = True
                    IGrid_DAassegnare.Cols(iCont).AutoWidth(True)
                Case "NCLASSI1"
                    IGrid_DAassegnare.Cols(iCont).Text = "Classi 1"
                    IGrid_DAassegnare.Cols(iCont).Visible = True
                    IGrid_DAassegnare.Cols(iCont).AutoWidth(True)
                    IGrid_DAassegnare.Cols(iCont).CellStyle.ForeColor = Color.DarkBlue
                    IGrid_DAassegnare.Cols(iCont).ColHdrStyle.ForeColor = Color.DarkBlue
                    IGrid_DAassegnare.Cols(iCont).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    IGrid_DAassegnare.Cols(iCont).CellStyle.Font = New Font("Tahoma", 8.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                Case "NALUNNI"
                    IGrid_DAassegnare.Cols(iCont).Text = "Alunni"
                    IGrid_DAassegnare.Cols(iCont).CellStyle.ForeColor = Color.DarkBlue
                    IGrid_DAassegnare.Cols(iCont).ColHdrStyle.ForeColor = Color.DarkBlue
                    IGrid_DAassegnare.Cols(iCont).CellStyle.Font = New Font("Tahoma", 8.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
                    IGrid_DAassegnare.Cols(iCont).Visible = True
                    IGrid_DAassegnare.Cols(iCont).AutoWidth(True)
                    IGrid_DAassegnare.Cols(iCont).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                Case Else
                    IGrid_DAassegnare.Cols(iCont).Visible = False
            End Select
        Next
        IGrid_DAassegnare.Rows.AutoHeight()
        IGrid_DAassegnare.Footer.Rows.Count = 2
        IGrid_DAassegnare.Footer.Cells(0, 0).Value = "Tot. Scuole "
        IGrid_DAassegnare.Footer.Cells(0, 1).Value = "Tot. Plessi "
        IGrid_DAassegnare.Footer.Cells(0, 6).Value = "Tot. Cl (1°) "
        IGrid_DAassegnare.Footer.Cells(0, 7).Value = "Tot. Alunni "

        IGrid_DAassegnare.Footer.Cells(1, 0).Value = iNumeroSedi
        IGrid_DAassegnare.Footer.Cells(1, 1).AggregateFunction = iGAggregateFunction.Count
        IGrid_DAassegnare.Footer.Cells(1, 6).AggregateFunction = iGAggregateFunction.Sum
        IGrid_DAassegnare.Footer.Cells(1, 7).AggregateFunction = iGAggregateFunction.Sum
    End Sub
    ''' <summary>
    ''' Prepares _DtZonarioAgente_Cl1 for the single-agent report and opens its preview. The report
    ''' reads the totals from the rows, so the same ten totals are copied into every row.
    ''' </summary>
    Private Sub LanciaStampa()
        ' The added columns are the fields the report layout expects. If the table already has
        ' them from an earlier print, the first Add throws, the empty Catch skips the rest, and
        ' the rows are still filled below.
        Try
            _DtZonarioAgente_Cl1.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
            _DtZonarioAgente_Cl1.Columns.Add("Agenzia", Type.GetType("System.String"))
            _DtZonarioAgente_Cl1.Columns.Add("VersioneProgramma", Type.GetType("System.String"))

            _DtZonarioAgente_Cl1.Columns.Add("Classi3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("Alunni3", Type.GetType("System.Int32"))

            _DtZonarioAgente_Cl1.Columns.Add("Agente", Type.GetType("System.String"))

            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiEE_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiEE_3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiMM_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiSU_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleClassiSU_3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniEE_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniEE_3", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniMM_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniSU_1", Type.GetType("System.Int32"))
            _DtZonarioAgente_Cl1.Columns.Add("TotaleAlunniSU_3", Type.GetType("System.Int32"))

        Catch ex As Exception

        End Try
        Dim TotaleClassiEE_1 As Int32 = 0
        Dim TotaleClassiEE_3 As Int32 = 0
        Dim TotaleClassiMM_1 As Int32 = 0
        Dim TotaleClassiSU_1 As Int32 = 0
        Dim TotaleClassiSU_3 As Int32 = 0
        Dim TotaleAlunniEE_1 As Int32 = 0
        Dim TotaleAlunniEE_3 As Int32 = 0
        Dim TotaleAlunniMM_1 As Int32 = 0
        Dim TotaleAlunniSU_1 As Int32 = 0
        Dim TotaleAlunniSU_3 As Int32 = 0

        ' With no rows every total stays 0. Each pair shares a Try, so if the class sum fails the
        ' pupil sum of that pair is skipped as well and stays 0.
        If _DtZonarioAgente_Cl1.Rows.Count > 0 Then

            Try
                TotaleClassiEE_1 = CInt(_DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='EE'"))
                TotaleAlunniEE_1 = CInt(_DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='EE'"))
            Catch ex As Exception
            End Try
            Try
                TotaleClassiEE_3 = CInt(_DtZonarioAgente_Cl3.Compute("Sum (Nclassi3)", " Tiposcuola='EE'"))
                TotaleAlunniEE_3 = CInt(_DtZonarioAgente_Cl3.Compute("Sum (NAlunni)", " Tiposcuola='EE'"))
            Catch ex As Exception
            End Try
            Try
                TotaleClassiMM_1 = CInt(_DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='MM'"))
                TotaleAlunniMM_1 = CInt(_DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='MM'"))
            Catch ex As Exception
            End Try
            Try
                TotaleClassiSU_1 = CInt(_DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", "not TipoScuola in ('EE','MM')"))
                TotaleAlunniSU_1 = CInt(_DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')"))
            Catch ex As Exception
            End Try
            Try
                TotaleClassiSU_3 = CInt(_DtZonarioAgente_Cl3.Compute("Sum (Nclassi3)", "not TipoScuola in ('EE','MM')"))
                TotaleAlunniSU_3 = CInt(_DtZonarioAgente_Cl3.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')"))
            Catch ex As Exception
            End Try
        End If
        ' Agent, year, company name and program version are written per row, like the totals,
        ' because the report takes its header values from the data.
        For i As Integer = 0 To _DtZonarioAgente_Cl1.Rows.Count - 1
            _DtZonarioAgente_Cl1.Rows(i)("Agente") = TxtSubAgenzia.Text
            _DtZonarioAgente_Cl1.Rows(i)("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
            _DtZonarioAgente_Cl1.Rows(i)("Agenzia") = _DatiAziendali.RagSoc
            _DtZonarioAgente_Cl1.Rows(i)("VersioneProgramma") = InfoUtente.Version

            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiEE_1") = TotaleClassiEE_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiEE_3") = TotaleClassiEE_3
            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiMM_1") = TotaleClassiMM_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiSU_1") = TotaleClassiSU_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleClassiSU_3") = TotaleClassiSU_3
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniEE_1") = TotaleAlunniEE_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniEE_3") = TotaleAlunniEE_3
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniMM_1") = TotaleAlunniMM_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniSU_1") = TotaleAlunniSU_1
            _DtZonarioAgente_Cl1.Rows(i)("TotaleAlunniSU_3") = TotaleAlunniSU_3
        Next

        ' The preview is modal and is disposed right after it closes; "Stampa_Zonario_Agente"
        ' selects the report layout used for one agent.
        Dim FrmStampaMaterialeCliente As New FrmAntePrimaStampe("Stampa_Zonario_Agente", False, "", _DtZonarioAgente_Cl1.AsDataView, Nothing, False, False, "", "")
        FrmStampaMaterialeCliente.ShowDialog(Me)
        FrmStampaMaterialeCliente.Dispose()

    End Sub
    ''' <summary>
    ''' Builds one combined table for a grouped report of every sub-agent whose id is above 0. The
    ''' first pass loads each sub-agent's first-class and third-class zone into parallel arrays. The
    ''' second pass adds the report columns and the per-agent totals, and the tables are then merged
    ''' into DTFuso.
    ''' </summary>
    Private Sub LanciaStampaTUTTI()
        Dim DtSubAgenti As DataTable()
        Dim DtSubAgenti_cl3 As DataTable()

        Dim Cont As Integer
        Dim ContSubAgenzie As Integer = 0

        'aggiunta per i campi richiesti dalla stampa nuova
        Dim TotaleClassiEE_1 As Int32
        Dim TotaleClassiEE_3 As Int32
        Dim TotaleClassiMM_1 As Int32
        Dim TotaleClassiSU_1 As Int32
        Dim TotaleClassiSU_3 As Int32
        Dim TotaleAlunniEE_1 As Int32
        Dim TotaleAlunniEE_3 As Int32
        Dim TotaleAlunniMM_1 As Int32
        Dim TotaleAlunniSU_1 As Int32
        Dim TotaleAlunniSU_3 As Int32

        ' DTFuso is loaded with the fixed id 9999 and serves as the base the per-agent tables are
        ' merged into; its schema matches theirs because the same columns are added to both.
        Dim DTFuso As DataTable = CType(_cMappaScuola._GetMappaScuolaXSubAgenti_AnnoSuccessivo(9999, True, "*", _DatiAziendali.GestioneAgenti, _GenericError), DataTable)

        For Cont = 0 To STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows.Count - 1
            If CInt(STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(Cont)("id")) > 0 Then
            ContSubAgenzie += 1
            ' The arrays grow by one for each qualifying sub-agent, so index ContSubAgenzie - 1
            ' lines up with the position of that sub-agent among the rows with id above 0.
            ReDim Preserve DtSubAgenti(ContSubAgenzie - 1), DtSubAgenti_cl3(ContSubAgenzie - 1)

            DtSubAgenti(ContSubAgenzie - 1) = CType(_cMappaScuola._GetMappaScuolaXSubAgenti_AnnoSuccessivo(CInt(STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(Cont)("id")), True, "*", _DatiAziendali.GestioneAgenti, _GenericError), DataTable)
            DtSubAgenti_cl3(ContSubAgenzie - 1) = CType(_cMappaScuola._GetMappaScuolaXSubAgentiCL3_annoSuccessivo(CInt(STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(Cont)("id")), True, "*", _DatiAziendali.GestioneAgenti, _GenericError), DataTable)
            End If
        Next

        Try
            DTFuso.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
            DTFuso.Columns.Add("Agenzia", Type.GetType("System.String"))
            DTFuso.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
            DTFuso.Columns.Add("Classi3", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("Alunni3", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("Agente", Type.GetType("System.String"))

            DTFuso.Columns.Add("TotaleClassiEE_1", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("TotaleClassiEE_3", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("TotaleClassiMM_1", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("TotaleClassiSU_1", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("TotaleClassiSU_3", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("TotaleAlunniEE_1", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("TotaleAlunniEE_3", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("TotaleAlunniMM_1", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("TotaleAlunniSU_1", Type.GetType("System.Int32"))
            DTFuso.Columns.Add("TotaleAlunniSU_3", Type.GetType("System.Int32"))

        Catch ex As Exception

        End Try

        ' Every per-agent table gets the report columns before any value is written, and without a
        ' Try, because each table was just loaded and cannot already have them.
        For i As Integer = 0 To DtSubAgenti.Length - 1
            DtSubAgenti(i).Columns.Add("AnnoScolastico", Type.GetType("System.String"))
            DtSubAgenti(i).Columns.Add("Agenzia", Type.GetType("System.String"))
            DtSubAgenti(i).Columns.Add("VersioneProgramma", Type.GetType("System.String"))
            DtSubAgenti(i).Columns.Add("Classi3", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("Alunni3", Type.GetType("System.Int32"))

            DtSubAgenti(i).Columns.Add("Agente", Type.GetType("System.String"))
            DtSubAgenti(i).Columns.Add("TotaleClassiEE_1", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("TotaleClassiEE_3", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("TotaleClassiMM_1", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("TotaleClassiSU_1", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("TotaleClassiSU_3", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("TotaleAlunniEE_1", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("TotaleAlunniEE_3", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("TotaleAlunniMM_1", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("TotaleAlunniSU_1", Type.GetType("System.Int32"))
            DtSubAgenti(i).Columns.Add("TotaleAlunniSU_3", Type.GetType("System.Int32"))
        Next

        ' The counter is reset, and the loop below applies the same id > 0 test, so each sub-agent
        ' finds the table loaded for it in the first pass.
        ContSubAgenzie = 0

        For Cont = 0 To STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows.Count - 1
            If CInt(STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(Cont)("id")) > 0 Then
            ContSubAgenzie += 1
            Dim NomeSubAgente As String
            NomeSubAgente = CStr(STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti.Rows(Cont)("Denominazione"))

            ' Totals are reset for each sub-agent, so an agent whose sums fail or who has no rows
            ' shows 0 and not the previous agent's numbers.
            TotaleClassiEE_1 = 0
            TotaleClassiEE_3 = 0
            TotaleClassiMM_1 = 0
            TotaleClassiSU_1 = 0
            TotaleClassiSU_3 = 0
            TotaleAlunniEE_1 = 0
            TotaleAlunniEE_3 = 0
            TotaleAlunniMM_1 = 0
            TotaleAlunniSU_1 = 0
            TotaleAlunniSU_3 = 0


            If DtSubAgenti(ContSubAgenzie - 1).Rows.Count > 0 Then

                Try : TotaleClassiEE_1 = CInt(DtSubAgenti(ContSubAgenzie - 1).Compute("Sum (Nclassi1)", " Tiposcuola='EE'")) : Catch ex As Exception : End Try
                Try : TotaleAlunniEE_1 = CInt(DtSubAgenti(ContSubAgenzie - 1).Compute("Sum (NAlunni)", " Tiposcuola='EE'")) : Catch ex As Exception : End Try
                Try : TotaleClassiEE_3 = CInt(DtSubAgenti_cl3(ContSubAgenzie - 1).Compute("Sum (Nclassi3)", " Tiposcuola='EE'")) : Catch ex As Exception : End Try
                Try : TotaleAlunniEE_3 = CInt(DtSubAgenti_cl3(ContSubAgenzie - 1).Compute("Sum (NAlunni)", " Tiposcuola='EE'")) : Catch ex As Exception : End Try
                Try : TotaleClassiMM_1 = CInt(DtSubAgenti(ContSubAgenzie - 1).Compute("Sum (Nclassi1)", " Tiposcuola='MM'")) : Catch ex As Exception : End Try
                Try : TotaleAlunniMM_1 = CInt(DtSubAgenti(ContSubAgenzie - 1).Compute("Sum (NAlunni)", " Tiposcuola='MM'")) : Catch ex As Exception : End Try
                Try : TotaleClassiSU_1 = CInt(DtSubAgenti(ContSubAgenzie - 1).Compute("Sum (Nclassi1)", "not TipoScuola in ('EE','MM')")) : Catch ex As Exception : End Try
                Try : TotaleAlunniSU_1 = CInt(DtSubAgenti(ContSubAgenzie - 1).Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')")) : Catch ex As Exception : End Try
                Try : TotaleClassiSU_3 = CInt(DtSubAgenti_cl3(ContSubAgenzie - 1).Compute("Sum (Nclassi3)", "not TipoScuola in ('EE','MM')")) : Catch ex As Exception : End Try
                Try : TotaleAlunniSU_3 = CInt(DtSubAgenti_cl3(ContSubAgenzie - 1).Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')")) : Catch ex As Exception : End Try
            End If

            ' Writing the agent's name in every row gives the grouped report the field it groups
            ' on.
            For i As Integer = 0 To DtSubAgenti(ContSubAgenzie - 1).Rows.Count - 1
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("Agente") = NomeSubAgente
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("Agenzia") = _DatiAziendali.RagSoc
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("VersioneProgramma") = InfoUtente.Version

                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleClassiEE_1") = TotaleClassiEE_1
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleClassiEE_3") = TotaleClassiEE_3
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleClassiMM_1") = TotaleClassiMM_1
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleClassiSU_1") = TotaleClassiSU_1
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleClassiSU_3") = TotaleClassiSU_3
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleAlunniEE_1") = TotaleAlunniEE_1
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleAlunniEE_3") = TotaleAlunniEE_3
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleAlunniMM_1") = TotaleAlunniMM_1
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleAlunniSU_1") = TotaleAlunniSU_1
                DtSubAgenti(ContSubAgenzie - 1).Rows(i)("TotaleAlunniSU_3") = TotaleAlunniSU_3
            Next

            End If

        Next

        ' Merge adds each agent's rows to DTFuso in the order of the sub-agent list; all columns
        ' exist on both sides, so no schema is added.
        For Cont = 0 To DtSubAgenti.Length - 1
            DTFuso.Merge(DtSubAgenti(Cont))
        Next


        Dim FrmStampaMaterialeCliente As New FrmAntePrimaStampe("Stampa_Zonario_Agente_Groupby", False, "", DTFuso.AsDataView, Nothing, False, False, "", "")
        FrmStampaMaterialeCliente.ShowDialog(Me)
        FrmStampaMaterialeCliente.Dispose()

    End Sub

    ''' <summary>
    ''' Inserts one zone row for each selected free school, with the current sub-agent and
    ''' CodEditore 0, then reloads both grids with the current type filter. _GetSchema fills
    ''' iDatatable with the table's empty structure, so NewRow has the right columns.
    ''' </summary>
    Private Sub cmdAssocia_Click(sender As Object, e As EventArgs) Handles cmdAssocia.Click
        Dim iDatatable As DataTable = Nothing
        Dim RigaRecord As DataRow

        _GenericError = ""
        _cZonaAgentiSUCC._GetSchema(iDatatable, _GenericError)

        For I As Int32 = 0 To IGrid_DAassegnare.SelectedRows.Count - 1
            RigaRecord = iDatatable.NewRow
            RigaRecord.Item("CodMeccanografico") = IGrid_DAassegnare.SelectedRows(I).Cells("CODICE").Value
            RigaRecord.Item("IdSubAgente") = _IdSubAgenteSelezionato
            RigaRecord.Item("CodEditore") = 0
            iDatatable.Rows.Add(RigaRecord)
        Next

        If iDatatable.Rows.Count > 0 Then
            _GenericError = ""
            ' The bulk insert runs only when at least one school was selected, so clicking with an
            ' empty selection only refreshes the grids.
            _cZonaAgentiSUCC._InsertMassivo(iDatatable, _GenericError)
        End If

        Dim QueryFiltro As String
        QueryFiltro = ""
        If CK_EE.Checked = True Then QueryFiltro += "EE,"
        If CK_MM.Checked = True Then QueryFiltro += "MM,"
        If CK_SUP.Checked = True Then QueryFiltro += "SU,"
        If QueryFiltro.Trim.Length > 0 Then
            QueryFiltro = QueryFiltro.Substring(0, QueryFiltro.Trim.Length - 1)
        End If
        Dim TipoScuolaFiltro As String
        TipoScuolaFiltro = ElaboraSubQueryTipoScuola(QueryFiltro)

        Call ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, TipoScuolaFiltro)
        Call ConnettiZonarioAgente(_IdSubAgenteSelezionato)
        ' Print is enabled without checking the reloaded zone, on the assumption that the insert
        ' added at least one school.
        CmStampElenco_Agente.Enabled = True
    End Sub

    ''' <summary>
    ''' Removes the selected zone schools by deleting the sub-agent's whole zone and inserting again
    ''' every row that was not selected. For example, with 5 zone rows and 2 selected, all 5 are
    ''' deleted and 3 are written back. The delete must come first, or the kept rows would be
    ''' inserted on top of the existing ones. If the insert fails after the delete, the kept schools
    ''' are not written back.
    ''' </summary>
    Private Sub cmdDeassocia_Click(sender As Object, e As EventArgs) Handles cmdDeassocia.Click
        Dim iDatatable As DataTable = Nothing
        Dim RigaRecord As DataRow

        _GenericError = ""
        _cZonaAgentiSUCC._GetSchema(iDatatable, _GenericError)

        _GenericError = ""
        _cZonaAgentiSUCC._DeleteAll(_IdSubAgenteSelezionato, _GenericError)

        For I As Int32 = 0 To IGrid_zonario.Rows.Count - 1
            If Not IGrid_zonario.SelectedRows.Contains(IGrid_zonario.Rows(I)) Then
                ' Rows with an empty CODICE are left out of the re-insert, so they drop out of the
                ' zone.
                If IGrid_zonario.Rows(I).Cells("CODICE").Value.ToString.Trim.Length > 0 Then
                    RigaRecord = iDatatable.NewRow
                    RigaRecord.Item("CodMeccanografico") = IGrid_zonario.Rows(I).Cells("CODICE").Value
                    RigaRecord.Item("IdSubAgente") = _IdSubAgenteSelezionato
                    RigaRecord.Item("CodEditore") = 0
                    iDatatable.Rows.Add(RigaRecord)
                End If
            End If
        Next

        If iDatatable.Rows.Count > 0 Then
            _GenericError = ""
            _cZonaAgentiSUCC._InsertMassivo(iDatatable, _GenericError)
        End If

        Dim QueryFiltro As String
        QueryFiltro = ""
        If CK_EE.Checked = True Then QueryFiltro += "EE,"
        If CK_MM.Checked = True Then QueryFiltro += "MM,"
        If CK_SUP.Checked = True Then QueryFiltro += "SU,"
        If QueryFiltro.Trim.Length > 0 Then
            QueryFiltro = QueryFiltro.Substring(0, QueryFiltro.Trim.Length - 1)
        End If
        Dim TipoScuolaFiltro As String
        TipoScuolaFiltro = ElaboraSubQueryTipoScuola(QueryFiltro)


        Call ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, TipoScuolaFiltro)
        Call ConnettiZonarioAgente(_IdSubAgenteSelezionato)
    End Sub

    Private Sub cmdElimina_Click(sender As Object, e As EventArgs) Handles cmdElimina.Click
        ' The method stops only on an explicit No; any other answer goes on with the deletion.
        If CalririaMessageBox.ShowDomanda("sicuro", "Sicuro di volere Eliminare il Sub Agente " + TxtSubAgenzia.Text & "?") = vbNo Then Exit Sub

        LabelXWait.Visible = True
        ProgressBar_Caricamento.Visible = True
        Application.DoEvents()

        Dim _cAnagraficaSubAgente As New TBL.TBL_ANAGRAFICA_SUBAGENTE

        _GenericError = ""
        ' The zone rows are deleted before _storicizzaRipristina is called with True. The
        ' sub-agent list is then reloaded, no sub-agent is selected any more and the zone grid is
        ' cleared by passing -1.
        _cZonaAgentiSUCC._DeleteAll(_IdSubAgenteSelezionato, _GenericError)

        _GenericError = ""
        _cAnagraficaSubAgente._storicizzaRipristina(_IdSubAgenteSelezionato, True, _GenericError)

        SubAgenti.CaricaTuttiiSubAgenti(True)
        _IdSubAgenteSelezionato = -1
        ConnettiZonarioAgente(-1)

        LabelXWait.Visible = False
        ProgressBar_Caricamento.Visible = False
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Wraps the single-agent print with the wait label and a reset progress bar; DoEvents is
    ''' called before and after so the label appears and disappears around the blocking preview.
    ''' </summary>
    Private Sub CmStampElenco_Agente_Click(sender As Object, e As EventArgs) Handles CmStampElenco_Agente.Click

        LabelXWait.Visible = True
        ProgressBar_Caricamento.Visible = True
        ProgressBar_Caricamento.Value = 0
        Application.DoEvents()

        LanciaStampa()

        LabelXWait.Visible = False
        ProgressBar_Caricamento.Visible = False

        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Same wrapper as the single-agent print, for the grouped print of all sub-agents, which runs
    ''' two queries per sub-agent before the preview opens.
    ''' </summary>
    Private Sub CmStampElenco_Tutti_Click(sender As Object, e As EventArgs) Handles CmStampElenco_Tutti.Click
        LabelXWait.Visible = True
        ProgressBar_Caricamento.Visible = True
        ProgressBar_Caricamento.Value = 0
        Application.DoEvents()

        LanciaStampaTUTTI()

        LabelXWait.Visible = False
        ProgressBar_Caricamento.Visible = False

        Application.DoEvents()

    End Sub
    ''' <summary>
    ''' Close ends the form, and the Dispose call right after it frees its controls even if the form
    ''' was shown modally.
    ''' </summary>
    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
        Me.Dispose()
    End Sub



    ''' <summary>
    ''' Each type check box only turns its text green when ticked and red when cleared, then reloads
    ''' the list of free schools with the new combination; the zone grid is left unchanged, because
    ''' its queries ignore the type filter.
    ''' </summary>
    Private Sub CK_EE_CheckedChanged(sender As Object, e As EventArgs) Handles CK_EE.CheckedChanged
        If _InLoading = True Then
            Exit Sub
        End If

        Dim QueryFiltro As String
        Dim TipoScuolaFiltro As String = ""

        If CK_EE.Checked = True Then
            CK_EE.TextColor = Color.DarkGreen
        Else
            CK_EE.TextColor = Color.Red
        End If

        QueryFiltro = ""
        If CK_EE.Checked = True Then QueryFiltro += "EE,"
        If CK_MM.Checked = True Then QueryFiltro += "MM,"
        If CK_SUP.Checked = True Then QueryFiltro += "SU,"
        If QueryFiltro.Trim.Length > 0 Then
            QueryFiltro = QueryFiltro.Substring(0, QueryFiltro.Trim.Length - 1)
        End If
        TipoScuolaFiltro = ElaboraSubQueryTipoScuola(QueryFiltro)

        Call ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, TipoScuolaFiltro)

    End Sub
    Private Sub CK_MM_CheckedChanged(sender As Object, e As EventArgs) Handles CK_MM.CheckedChanged
        If _InLoading = True Then
            Exit Sub
        End If

        Dim QueryFiltro As String
        Dim TipoScuolaFiltro As String = ""

        If CK_MM.Checked = True Then
            CK_MM.TextColor = Color.DarkGreen
        Else
            CK_MM.TextColor = Color.Red
        End If

        QueryFiltro = ""
        If CK_EE.Checked = True Then QueryFiltro += "EE,"
        If CK_MM.Checked = True Then QueryFiltro += "MM,"
        If CK_SUP.Checked = True Then QueryFiltro += "SU,"
        If QueryFiltro.Trim.Length > 0 Then
            QueryFiltro = QueryFiltro.Substring(0, QueryFiltro.Trim.Length - 1)
        End If
        TipoScuolaFiltro = ElaboraSubQueryTipoScuola(QueryFiltro)

        Call ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, TipoScuolaFiltro)

    End Sub
    Private Sub CK_SUP_CheckedChanged(sender As Object, e As EventArgs) Handles CK_SUP.CheckedChanged
        If _InLoading = True Then
            Exit Sub
        End If

        Dim QueryFiltro As String
        Dim TipoScuolaFiltro As String = ""

        If CK_SUP.Checked = True Then
            CK_SUP.TextColor = Color.DarkGreen
        Else
            CK_SUP.TextColor = Color.Red
        End If

        QueryFiltro = ""
        If CK_EE.Checked = True Then QueryFiltro += "EE,"
        If CK_MM.Checked = True Then QueryFiltro += "MM,"
        If CK_SUP.Checked = True Then QueryFiltro += "SU,"
        If QueryFiltro.Trim.Length > 0 Then
            QueryFiltro = QueryFiltro.Substring(0, QueryFiltro.Trim.Length - 1)
        End If
        TipoScuolaFiltro = ElaboraSubQueryTipoScuola(QueryFiltro)

        Call ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, TipoScuolaFiltro)


    End Sub

    ''' <summary>
    ''' Typing while no sub-agent code is set opens the search panel. Clearing the name while a code
    ''' is set wipes both boxes; _InLoading is raised around that change so this handler does not
    ''' run again for the text it clears. The selected id itself is not reset here.
    ''' </summary>
    Private Sub TxtAgenzia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSubAgenzia.TextChanged
        If _InLoading = True Then Exit Sub

        ' sender.name is resolved late-bound at run time; the name check keeps the handler tied to
        ' the sub-agent box if it is ever attached to other text boxes.
        Select Case CStr(sender.name).Trim.ToUpper
            Case "TXTSUBAGENZIA"
                If txtCodSubAgenzia.Text.Trim.Length = 0 Then
                    Try
                        Call ApriRicercaSoggetti(TipoTabelle.Gestione.SUBAGENTE)
                    Catch ex As Exception
                    End Try
                Else
                    If TxtSubAgenzia.Text.Trim.Length = 0 Then
                        _InLoading = True
                        txtCodSubAgenzia.Text = "" : TxtSubAgenzia.Text = ""
                        _InLoading = False
                    End If
                End If
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Enter or F12 opens the search panel only when no code is set yet, so a chosen sub-agent must
    ''' first be cleared before searching again. The other key cases do nothing.
    ''' </summary>
    Private Sub TxtAgenzia_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TxtSubAgenzia.KeyDown
        ' A read-only box ignores the keys entirely, so the search cannot be opened while the
        ' field is locked.
        If sender.readonly = True Then
            Exit Sub
        End If

        Select Case e.KeyCode
            Case Keys.Enter, Keys.F12
                Select Case CStr(sender.name).Trim.ToUpper
                    Case "TXTSUBAGENZIA"
                        If txtCodSubAgenzia.Text.Trim.Length = 0 Then
                            Try
                                Call ApriRicercaSoggetti(TipoTabelle.Gestione.SUBAGENTE)
                            Catch ex As Exception
                            End Try
                        End If
                    Case Else
                End Select

            Case Keys.Tab
                Select Case CStr(sender.name).Trim.ToUpper
                    Case "TXTSUBAGENZIA"
                    Case Else
                End Select
            Case Keys.Back, Keys.Alt, Keys.Control, Keys.Shift
            Case Keys.Space
            Case Keys.Menu
            Case Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11, Keys.F12
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' The clear button removes the selection under the _InLoading guard, so the TextChanged
    ''' handler does not reopen the search. ChiamaCambiaSubAgente then runs with -1, which empties
    ''' the zone grid and disables its buttons.
    ''' </summary>
    Private Sub TxtAgenzia_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtSubAgenzia.ButtonCustomClick
        _InLoading = True
        txtCodSubAgenzia.Text = ""
        TxtSubAgenzia.Text = ""
        _IdSubAgenteSelezionato = -1
        _InLoading = False
        ChiamaCambiaSubAgente()
    End Sub

    ''' <summary>
    ''' Assign is enabled only when a sub-agent is selected and at least one free school is
    ''' highlighted.
    ''' </summary>
    Private Sub IGrid_DAassegnare_SelectionChanged(sender As Object, e As EventArgs) Handles IGrid_DAassegnare.SelectionChanged
        If _InLoading = True Then
            Exit Sub
        End If

        If _IdSubAgenteSelezionato < 0 Then
            cmdAssocia.Enabled = False
        Else
            If IGrid_DAassegnare.SelectedRows.Count > 0 Then
                cmdAssocia.Enabled = True
            Else
                cmdAssocia.Enabled = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Remove follows the same rule on the zone grid: a sub-agent must be selected and at least one
    ''' zone row highlighted.
    ''' </summary>
    Private Sub IGrid_zonario_SelectionChanged(sender As Object, e As EventArgs) Handles IGrid_zonario.SelectionChanged
        If _InLoading = True Then
            Exit Sub
        End If

        If _IdSubAgenteSelezionato < 0 Then
            cmdDeassocia.Enabled = False
        Else
            If IGrid_zonario.SelectedRows.Count > 0 Then
                cmdDeassocia.Enabled = True
            Else
                cmdDeassocia.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the click that reports column index -1 is handled. It toggles the selection: when every
    ''' row is already selected it clears the selection, and in every other case, none or some
    ''' selected, it selects all cells. With no rows nothing happens.
    ''' </summary>
    Private Sub IGrid_DAassegnare_ColHdrClick(sender As Object, e As iGColHdrClickEventArgs) Handles IGrid_DAassegnare.ColHdrClick

        If _InLoading = True Then
            Exit Sub
        End If

        Dim _Col As Int32 = e.ColIndex

        Select Case _Col
            Case -1
                If IGrid_DAassegnare.Rows.Count > 0 Then
                    If IGrid_DAassegnare.SelectedRows.Count = 0 Then
                        IGrid_DAassegnare.PerformAction(iGActions.SelectAllCells)
                    ElseIf IGrid_DAassegnare.SelectedRows.Count = IGrid_DAassegnare.Rows.Count Then
                        IGrid_DAassegnare.PerformAction(iGActions.ClearSelection)
                    Else
                        IGrid_DAassegnare.PerformAction(iGActions.SelectAllCells)
                    End If
                Else

                End If
            Case Else
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Handles the search panel's commands. Cancel hides it and puts focus back on the sub-agent
    ''' box. Selected copies the name and ID from the chosen row into the two boxes and the selected
    ''' id, then reloads the form for that sub-agent.
    ''' </summary>
    Private Sub URicerche_RequestCommand(ByVal sender As Object, ByVal sCommand As COSTANTI.Interfacce.GrigliaTemplate.Eventi, ByVal e As System.EventArgs) Handles URicerche.RequestCommand
        Select Case sCommand
            Case Grigliatemplate.Eventi.Cancel
                URicerche.Visible = False
                Select Case URicerche.GetInterfaccia
                    Case TipoTabelle.Gestione.SUBAGENTE
                        TxtSubAgenzia.Focus()
                    Case Else
                End Select

            Case Grigliatemplate.Eventi.Selected
                Select Case URicerche.GetInterfaccia
                    Case TipoTabelle.Gestione.SUBAGENTE
                        ' The guard keeps TextChanged from reopening the search while the two
                        ' boxes are filled; it is lowered before ChiamaCambiaSubAgente, which
                        ' returns at once while _InLoading is True.
                        _InLoading = True
                        TxtSubAgenzia.Text = CStr(URicerche.GetRigaSelezionata.Cells("denominazione").Value).ToString
                        txtCodSubAgenzia.Text = CStr(URicerche.GetRigaSelezionata.Cells("ID").Value).ToString
                        ' The id is read back from the code box just filled; CInt throws if the ID
                        ' cell holds text that is not a number.
                        _IdSubAgenteSelezionato = CInt(txtCodSubAgenzia.Text)
                        TxtSubAgenzia.ButtonCustom.Enabled = True
                        URicerche.Visible = False
                        Application.DoEvents()
                        _InLoading = False

                        ChiamaCambiaSubAgente()
                    Case Else
                End Select
            Case Else
        End Select
    End Sub
End Class
