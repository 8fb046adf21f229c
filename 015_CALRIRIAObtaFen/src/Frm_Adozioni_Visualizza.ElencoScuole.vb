' Shows the schools for the current social year in a grouped iGrid and narrows them with text
' filters. Shown sets up province autocomplete and calls AvviaRicerca. BindPresidenze loads a
' fresh DataTable and wraps it in the iDwPresidenze view. ApplicaFiltri rebuilds that view's
' RowFilter from scratch on each call and clears both detail grids. ConnettiGrigliaPresidenze
' binds the view, relabels the columns, then groups and sorts by SEDE or DATAPROTOCOLLO depending
' on ck_RaggrSede. The _inLoading flag is shared and is toggled around these steps.
Option Compare Text

Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.COSTANTI.Interfacce.TipoTabelle


Imports EvteRio.Windows.iGridLib
Imports AMMSottoscorta
Imports CALRIRIA.STAMPE


Partial Public Class Frm_Adozioni_Visualizza

    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Codice generato da Progettazione Windows Form "
    ''' <summary>
    ''' WithEvents lets handlers in other parts of this partial class attach to these controls
    ''' through Handles clauses.
    ''' </summary>
    Private WithEvents CK_EV_LIBRI_DIGITALI As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Private WithEvents TxtSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtCodSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LayoutControl1 As DevComponents.DotNetBar.Layout.LayoutControl
    Private WithEvents lc_EV_RICONFERME As DevComponents.DotNetBar.Layout.LayoutControlItem
    Private WithEvents LC_EV_NUOVE_ADZ As DevComponents.DotNetBar.Layout.LayoutControlItem
    Private WithEvents LC_EV_NUOVE_ADZ_ALTRI As DevComponents.DotNetBar.Layout.LayoutControlItem
    Private WithEvents LC_EV_LIBRI_DIGITALI As DevComponents.DotNetBar.Layout.LayoutControlItem
    Private WithEvents ck_RaggrSede As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents ck_raggr_DataProt As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents CmdInfoSostituzione As DevComponents.DotNetBar.ButtonX
    Private WithEvents CmdInfoClassiCancellate As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdStampaFoglioSc_Toscana As DevComponents.DotNetBar.ButtonX
#End Region


    Dim cProvince As New DATABASE.Mapping.DATI.TBL.TBL_Province
    ''' <summary>
    ''' BindPresidenze replaces this with a new instance on every call.
    ''' </summary>
    Private cPresidenze As New DATABASE.Mapping.DATI.TBL.TBL_Scuole

    ''' <summary>
    ''' BindPresidenze replaces this table as a whole, and iDwPresidenze is then rebuilt as a view
    ''' over the new table.
    ''' </summary>
    Dim iDtPresidenze As New DataTable("PRESIDENZE")

    ''' <summary>
    ''' Shown sets this to the row count of iDwPresidenze, read after the first search has run.
    ''' </summary>
    Dim numRigheDataViewVisualizzate As Integer = 0

    ''' <summary>
    ''' ApplicaFiltri resets these two to -1 and the empty string at the start of every filtering
    ''' pass.
    ''' </summary>
    Dim iIdProvinciaSelezionata As Integer = -1
    Dim iTipoScuolaSelezionato As String = ""

    Private _FlagClickProvinceSvuotato As Boolean = False
    Private _FlagClickComuneSvuotatot As Boolean = False


#Region " --------------------------------------------------------------- Apertura maschera "
    ''' <summary>
    ''' _inLoading is set before InitializeComponent, so code that reads the flag while the controls
    ''' are being created sees the form as still loading.
    ''' </summary>
    Public Sub New()

        ' Added by DatabaseMappingNet2005.
        _inLoading = True

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata InitializeComponent.
        Errori._GenericError = ""

    End Sub


    ''' <summary>
    ''' Initialized True and kept True throughout construction; Shown clears it only after the first
    ''' search has been run.
    ''' </summary>
    Private _inLoading As Boolean = True

    ''' <summary>
    ''' The wait form is opened only when none is visible yet, and it is closed the same way at the
    ''' end. _inLoading is False while AvviaRicerca runs and True again while the row count is read
    ''' and focus is set.
    ''' </summary>
    Private Sub Frm_Adozioni_Visualizza_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()

        StackPanel_AGENTI.Controls.Clear()
        ConnettiProvince()
        _inLoading = False

        AvviaRicerca()

        _inLoading = True

        ' The count is taken after the search, so it reflects whatever RowFilter that search left
        ' on the view.
        numRigheDataViewVisualizzate = iDwPresidenze.Count


        Text_Ricerca_Province.Focus()

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
        _inLoading = False

    End Sub


    ''' <summary>
    ''' The province list is loaded only when it is Nothing or has no rows, so the cached table is
    ''' reused on later openings.
    ''' </summary>
    Private Sub ConnettiProvince()
        If DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing OrElse DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0 Then _
            CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()

        Autcompletamemto.Province.GetAutcompletamento(DATI.AgenzieProvincia._DtAgenzieProvinceElenco, Me.Text_Ricerca_Province)

    End Sub

    ''' <summary>
    ''' The comune suggestions depend on the province id passed in, so this must be called again
    ''' whenever the province changes.
    ''' </summary>
    Private Sub ConnettiComuni(ByVal iidProvincia As Integer)

        Autcompletamemto.Comuni.GetAutcompletamento(iidProvincia, Me.Text_Ricerca_Comuni)

    End Sub


#End Region


    ''' <summary>
    ''' Opens the URicerche lookup panel over the filter area. Its top-left corner is placed at
    ''' PanelFiltriRicerca, and its size is the form's size minus 30 by 50 pixels; a 1000x700 form
    ''' gives 970x650.
    ''' </summary>
    Private Sub ApriRicerca(ByVal iTipoRicerca As COSTANTI.Interfacce.TipoTabelle.Gestione)

        Dim iPoint As New System.Drawing.Point
        Dim SzSize As New System.Drawing.Size

        Select Case iTipoRicerca

            Case Gestione.TipiScuola
                ' SetInterfaccia is a property that takes the source table and is assigned the
                ' lookup type.
                Me.URicerche.SetInterfaccia(DATI.TipiScuola._DttTipiScuola) = iTipoRicerca
                iPoint.X = Me.PanelFiltriRicerca.Location.X
                iPoint.Y = Me.PanelFiltriRicerca.Location.Y

                SzSize.Width = Me.Width - 30
                SzSize.Height = Me.Height - 50

                ' The lookup opens already filtered by whatever the user has typed in the
                ' school-type box.
                Me.URicerche.SetFiltroricerca(Text_Ricerca_TipoScuola.Text)

            Case Gestione.SubAgentiConZonario
                ' The sub-agent list is loaded only when it is Nothing. If it is still missing or
                ' empty after loading, a message is shown and the panel is never displayed.
                If DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing Then
                    CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenticonZonario(True)
                    If DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing OrElse DATI.AgenzieSubAgenti._DtSubAgentiConZonario.Rows.Count = 0 Then
                        MessageBox.Show("ATTENZIONE !!!Non esiste nessun Agente Con zonario." & vbCrLf & "Inserire Almeno uno Zonario per un Agente per accedere a questa Funzionalita", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                End If
                Me.URicerche.SetInterfaccia(DATI.AgenzieSubAgenti._DtSubAgentiConZonario) = iTipoRicerca
                iPoint.X = Me.PanelFiltriRicerca.Location.X
                iPoint.Y = Me.PanelFiltriRicerca.Location.Y

                SzSize.Width = Me.Width - 30
                SzSize.Height = Me.Height - 50

                Me.URicerche.SetFiltroricerca(Me.TxtSubAgenzia.Text)


        End Select


        URicerche.Location = iPoint
        URicerche.Size = SzSize

        ' Processes pending window messages so the new location and size are applied before the
        ' panel becomes visible.
        Application.DoEvents()

        URicerche.Visible = True

        ' Placing the caret at the end means further typing is appended to the filter text already
        ' there.
        Me.URicerche.txtRicerca.SelectionStart = Me.URicerche.txtRicerca.TextLength
        Me.URicerche.txtRicerca.Focus()

    End Sub


    ''' <summary>
    ''' Every clause ends in AND, and the trailing AND is cut off before the filter is applied. For
    ''' example, "CODSCUOLA LIKE '%RM%' AND " becomes "CODSCUOLA LIKE '%RM%'".
    ''' </summary>
    Private Sub ApplicaFiltri()
        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()
        iIdProvinciaSelezionata = -1
        iTipoScuolaSelezionato = ""

        ' Clearing the filter first means that if no clause is built, the view shows all rows.
        iDwPresidenze.RowFilter = ""

        Dim rowfilter As String = ""

        If Me.txtCodScuola.Text.Trim.Length > 0 Then
            ' The regex wraps [, ], * and % in brackets so that LIKE treats them literally, and
            ' single quotes are doubled for the string literal. For example, the input A%B'
            ' becomes LIKE '%A[%]B''%'.
            rowfilter = rowfilter & "CODSCUOLA" & " LIKE '%" & System.Text.RegularExpressions.Regex.Replace(Me.txtCodScuola.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If

        If Me.txtCodSede.Text.Trim.Length > 0 Then
            rowfilter = rowfilter & "CODSEDE" & " LIKE '%" & System.Text.RegularExpressions.Regex.Replace(Me.txtCodSede.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If


        ' The comune is only filtered once at least three non-blank characters have been typed;
        ' the other text boxes filter from the first character.
        If Me.Text_Ricerca_Comuni.Text.Trim.Length >= 3 Then
            rowfilter = rowfilter & "COMUNESCUOLA" & " LIKE '%" & System.Text.RegularExpressions.Regex.Replace(Me.Text_Ricerca_Comuni.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If

        If Me.Text_Ricerca_Province.Text.Trim.Length > 0 Then
            rowfilter = rowfilter & "ProvinciaScuola like '%" & System.Text.RegularExpressions.Regex.Replace(Me.Text_Ricerca_Province.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
        End If

        If Me.TxtIstituto.Text.Trim.Length > 0 Then
            ' The institute text is matched against either the name or the SEDE column. The
            ' parentheses keep this OR inside a single clause so that the AND joins stay correct.
            rowfilter = rowfilter & " (" & "NOMESCUOLA" & " LIKE '%" & System.Text.RegularExpressions.Regex.Replace(Me.TxtIstituto.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' OR " & "SEDE" & "" & " LIKE'%" & System.Text.RegularExpressions.Regex.Replace(Me.TxtIstituto.Text, "[\[\]*%]", "[$0]").Replace("'", "''") & "%') AND "
        End If

        ' The school type must be longer than three characters after trimming. The SUPERIORI TUTTE
        ' value instead excludes codes whose third and fourth characters (SUBSTRING is 1-based)
        ' are in the listed pairs.
        If Me.Text_Ricerca_TipoScuola.Text.Trim.Length > 3 Then
            If Me.Text_Ricerca_TipoScuola.Text.Trim.ToUpper() = "SUPERIORI TUTTE" Then
                rowfilter = rowfilter & " SUBSTRING(codscuola,3,2) NOT  in ('1E','EE','1M','MM') AND"
            Else
                rowfilter = rowfilter & " DEscTIPOscuola" & " LIKE '%" & System.Text.RegularExpressions.Regex.Replace(Me.Text_Ricerca_TipoScuola.Text.Trim, "[\[\]*%]", "[$0]").Replace("'", "''") & "%' AND "
            End If


        End If

        ' The sub-agent id is appended unquoted into the zonario filter. If it has no zonario, the
        ' wait form is closed and the method exits, leaving the view's RowFilter cleared from
        ' above without rebinding the grid.
        If Me.txtCodSubAgenzia.Text.Trim.Length > 0 Then
            Dim stringasubagenzia As String = ""
            If Me.txtCodSubAgenzia.Text.Trim.Length > 0 Then

                CARICAMENTODATI.Zonario.CaricaDatiTutti(XmlConfig.ConnectionString.AnnoSocialeGlobale)
                ' Clearing the filter before setting it discards any filter left on the shared
                ' zonario view by earlier code.
                InfoDataTable.DATI.Zonario._DwZonario.RowFilter = ""
                InfoDataTable.DATI.Zonario._DwZonario.RowFilter = " idSubagente=" & Me.txtCodSubAgenzia.Text
                If DATI.Zonario._DwZonario.Count = 0 Then
                    If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()
                    Call CalririaMessageBox.ShowInformazione("Attenzione", "L'agente " & Me.TxtSubAgenzia.Text & " Non ha nessuno zonario associato")
                    _inLoading = False
                    Exit Sub
                End If
                'INSERISCONO i CODICISCUOLA  x SUBAGENTI

                For index As Integer = 0 To DATI.Zonario._DwZonario.Count - 1

                    ' Builds a quoted list such as 'RMIC1','RMIC2', and the trailing comma is
                    ' removed just below.
                    stringasubagenzia = stringasubagenzia & "'" & DATI.Zonario._DwZonario.Item(index)("CODmeccanografico").ToString & "',"

                Next

                stringasubagenzia = stringasubagenzia.Substring(0, stringasubagenzia.Trim.Length - 1)
            End If
            If stringasubagenzia.Trim.Length > 0 Then
                ' Restricts the schools to the meccanographic codes in the sub-agent's zonario.
                rowfilter = rowfilter & " codscuola in (" & stringasubagenzia & ")  AND "
            End If

        End If

        ' The trim works whether or not the last clause ends in a space. Trim.Length drops the
        ' final space and any leading one, and cutting three more characters removes AND while
        ' keeping the rest of the clause intact.
        If rowfilter.Contains("AND") Then
            rowfilter = rowfilter.Substring(0, rowfilter.Trim.Length - 3)
        End If

        If rowfilter.Trim.Length > 0 Then
            iDwPresidenze.RowFilter = rowfilter

        End If

        ' The rebinding changes the school list, so the class map and the adoption detail grids
        ' are cleared and their labels reset to the placeholder.
        ConnettiGrigliaPresidenze(iDwPresidenze)

        If IGridMappa.Rows.Count > 0 Then
            Me.IGridMappa.Rows.Clear()
            Me.lblMappaScuola.Text = "Mappa Classi : ---"
        End If

        If IGridElencoLibri.Rows.Count > 0 Then
            Me.IGridElencoLibri.Rows.Clear()
            Me.lblelencoLibri.Text = "Dettaglio Adozioni : ---"
        End If

        If WaitManager.IsSplashFormVisible Then WaitManager.CloseWaitForm()

    End Sub
    ''' <summary>
    ''' Loads a new table for the given province, comune and global social year, with grouping by
    ''' protocol date taken from the checkbox. The filter panel is shown only when rows exist.
    ''' </summary>
    Private Sub BindPresidenze(ByVal idProvincia As Integer, ByVal idComune As Integer)

        Dim riconfermeAbilitate As Boolean = True
        Errori._GenericError = ""
        Dim Select_adozione_sub As String = ""
        cPresidenze = New DATABASE.Mapping.DATI.TBL.TBL_Scuole


        Dim isUtenteSubAgente As Boolean = Utente.UtenteConnesso.isSubAgente
        If isUtenteSubAgente = False Then
            Select_adozione_sub = ""
        Else
            If isUtenteSubAgente = riconfermeAbilitate Then
                Select_adozione_sub = " and  Scuole.CodScuola IN (                           Select CodMeccanografico                              from ZonaAgenti                             where IdSubAgente=" & Utente.UtenteConnesso.IdLogin & ")  "
            End If

        End If

        iDtPresidenze = CARICAMENTODATI.Scuole.BindPresidenzeGerarchiche(idProvincia, idComune, "", XmlConfig.ConnectionString.AnnoSocialeGlobale, ck_raggr_DataProt.Checked, True)


        If iDtPresidenze.Rows.Count > 0 Then
            PanelFiltriRicerca.Visible = True
        Else
            PanelFiltriRicerca.Visible = False
        End If


        ' Replacing the view discards any RowFilter set earlier, so ApplicaFiltri has to run again
        ' to narrow the new data.
        iDwPresidenze = iDtPresidenze.AsDataView

        ConnettiGrigliaPresidenze(iDwPresidenze)

    End Sub

    ''' <summary>
    ''' Layout runs after FillWithData because it walks the grid's columns by header text. Grouping
    ''' and sorting both use the same column, SEDE or DATAPROTOCOLLO.
    ''' </summary>
    Private Sub ConnettiGrigliaPresidenze(ByVal idw As DataView)

        Me.DgvOggetto.FillWithData(idw)
        ModificaLayoutDataGrid()

        Me.DgvOggetto.GroupObject.Clear()
        If ck_RaggrSede.Checked Then
            Me.DgvOggetto.GroupObject.Add("SEDE")

        Else
            Me.DgvOggetto.GroupObject.Add("DATAPROTOCOLLO")

        End If

        Me.DgvOggetto.GroupBox.HintForeColor = Color.Blue
        Me.DgvOggetto.Group()

        Me.DgvOggetto.SortObject.Clear()
        If ck_RaggrSede.Checked Then
            Me.DgvOggetto.SortObject.Add("SEDE")
        Else
            Me.DgvOggetto.SortObject.Add("DATAPROTOCOLLO")
        End If
        ' Index 0 is valid here because exactly one sort key was added just above.
        Me.DgvOggetto.SortObject.Item(0).SortType = EvteRio.Windows.iGridLib.iGSortType.Default
        Me.DgvOggetto.SortObject.Item(0).SortOrder = EvteRio.Windows.iGridLib.iGSortOrder.Ascending

        Me.DgvOggetto.Sort()


        If ck_RaggrSede.Checked Then
            ' Groups by sede are shown expanded, while groups by protocol date start collapsed.
            Me.DgvOggetto.Rows.ExpandAll()
        Else
            Me.DgvOggetto.Rows.CollapseAll()
        End If

        Me.DgvOggetto.Rows.AutoHeight()

    End Sub

    ''' <summary>
    ''' Each column is matched by its header text in upper case and then given a caption, width and
    ''' display order. Any column not listed here is hidden.
    ''' </summary>
    Private Sub ModificaLayoutDataGrid()
        For i As Integer = 0 To Me.DgvOggetto.Cols.Count - 1
            Dim colonna As String = DgvOggetto.Cols.Item(i).Text.ToString.ToUpper

            Select Case colonna
                Case "SEDE"
                    Me.DgvOggetto.Cols(i).Text = "Sede"
                    Me.DgvOggetto.Cols(i).Visible = True
                    Me.DgvOggetto.Cols(i).Width = 100
                    ' NoPrefix makes an ampersand in the data show as-is instead of being read as
                    ' a mnemonic marker.
                    Me.DgvOggetto.Cols(i).CellStyle.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.NoPrefix
                    Me.DgvOggetto.Cols(i).Order = 0

                Case "CODSCUOLA"
                    Me.DgvOggetto.Cols(i).Text = "Codice ist."
                    Me.DgvOggetto.Cols(i).Visible = True
                    Me.DgvOggetto.Cols(i).Width = 80
                    Me.DgvOggetto.Cols(i).CellStyle.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.NoPrefix
                    Me.DgvOggetto.Cols(i).Order = 1

                Case "NOMESCUOLA"
                    Me.DgvOggetto.Cols(i).Text = "Istituto"
                    Me.DgvOggetto.Cols(i).Visible = True
                    ' When grouping by protocol date, the institute and comune columns are
                    ' narrowed to make room for the Data Arrivo column.
                    If ck_raggr_DataProt.Checked Then
                        Me.DgvOggetto.Cols(i).Width = 98
                    Else
                        Me.DgvOggetto.Cols(i).Width = 220
                    End If
                    Me.DgvOggetto.Cols(i).CellStyle.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.NoPrefix
                    Me.DgvOggetto.Cols(i).Order = 2

                Case "COMUNESCUOLA"
                    Me.DgvOggetto.Cols(i).Text = "Comune"
                    Me.DgvOggetto.Cols(i).Visible = True
                    If ck_raggr_DataProt.Checked Then
                        Me.DgvOggetto.Cols(i).Width = 74
                    Else
                        Me.DgvOggetto.Cols(i).Width = 100
                    End If

                    Me.DgvOggetto.Cols(i).CellStyle.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.NoPrefix
                    Me.DgvOggetto.Cols(i).Order = 3

                Case "PROVSCUOLA"
                    Me.DgvOggetto.Cols(i).Text = "Pr."
                    Me.DgvOggetto.Cols(i).Visible = True
                    Me.DgvOggetto.Cols(i).Width = 38
                    Me.DgvOggetto.Cols(i).CellStyle.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.NoPrefix
                    Me.DgvOggetto.Cols(i).Order = 4

                Case "NEWISBN"
                    Me.DgvOggetto.Cols(i).Text = "New"
                    Me.DgvOggetto.Cols(i).Visible = True
                    Me.DgvOggetto.Cols(i).Width = 40

                    Me.DgvOggetto.Cols(i).CellStyle.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.NoPrefix
                    Me.DgvOggetto.Cols(i).CellStyle.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
                    Me.DgvOggetto.Cols(i).Order = 5

                Case "TOTLIBRIPRIMA"
                    Me.DgvOggetto.Cols(i).Text = "Prima"
                    Me.DgvOggetto.Cols(i).Visible = True
                    Me.DgvOggetto.Cols(i).Width = 45
                    Me.DgvOggetto.Cols(i).CellStyle.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.NoPrefix
                    Me.DgvOggetto.Cols(i).CellStyle.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
                    Me.DgvOggetto.Cols(i).Order = 6

                Case "TOTLIBRIDOPO"
                    Me.DgvOggetto.Cols(i).Text = "Dopo"
                    Me.DgvOggetto.Cols(i).Visible = True
                    Me.DgvOggetto.Cols(i).Width = 45
                    Me.DgvOggetto.Cols(i).CellStyle.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.NoPrefix
                    Me.DgvOggetto.Cols(i).CellStyle.TextAlign = EvteRio.Windows.iGridLib.iGContentAlignment.MiddleCenter
                    Me.DgvOggetto.Cols(i).Order = 7

                Case "DATAPROTOCOLLO"
                    Me.DgvOggetto.Cols(i).Text = "Data Arrivo"
                    Me.DgvOggetto.Cols(i).Visible = True
                    Me.DgvOggetto.Cols(i).Width = 75
                    Me.DgvOggetto.Cols(i).CellStyle.TextFormatFlags = EvteRio.Windows.iGridLib.iGStringFormatFlags.NoPrefix
                    ' The d format shows the protocol date in the current culture's short date
                    ' pattern.
                    Me.DgvOggetto.Cols(i).CellStyle.FormatString = "{0:d}"
                    Me.DgvOggetto.Cols(i).Order = 5

                Case Else
                    Me.DgvOggetto.Cols(i).Visible = False

            End Select
        Next

    End Sub


End Class
