' Lets the connected user rename and show or hide the columns of one grid template and saves the
' result as that user's own layout. On Shown, ConnettiGriglia takes the user's saved row for the
' template, fills iGridDettagli from the source table, and applies the stored layout and captions.
' InserisciNomiColonne then lists every column as one editable row in DgvOggetto. Each committed
' edit is copied back to the matching iGridDettagli column. CmdSalva writes a new user row and
' reloads the user templates; Option Compare Text makes the key match case-insensitive.
Option Compare Text

Imports CALRIRIA.STRUTTURE
Imports CALRIRIA
Imports CALRIRIA.DATABASE
Imports EvteRio.Windows.iGridLib


Partial Public Class Frm_controllo_Griglia

    ''' <summary>
    ''' Set to True only at the end of a save; the exit button leaves it False, so a caller can read
    ''' it after the form closes to know whether anything was stored.
    ''' </summary>
    Public _Esito As Boolean = False
    ''' <summary>
    ''' Holds one row per iGridDettagli column (key, caption, visibility). Its schema is built in
    ''' the constructor, and the table is also returned by GetTabellaParemtriGriglia.
    ''' </summary>
    Public _DtParametriGriglia As New System.Data.DataTable("Parametri")
    Public _DtTestoColonneGriglia As System.Data.DataTable = Nothing

    Dim _idGriglia As Integer
    ''' <summary>
    ''' Id of the user's saved row, read in ConnettiGriglia and deleted by CmdSalva before the new
    ''' row is inserted; it stays -1 until ConnettiGriglia has run.
    ''' </summary>
    Dim _idgrigliaUtente As Integer = -1
    Dim fLayoutString As String = ""
    Dim fCaptionString As String = ""
    Dim _dataTablesorgente As New DataTable("Sorgente")
    ''' <summary>
    ''' Filtered in ConnettiGriglia to the user's row for this template. CmdSalva copies TipoFlusso,
    ''' DimensioneFont, SubTipoFlusso and Versione from its first row, so a save depends on the
    ''' Shown handler having run.
    ''' </summary>
    Dim _DwGrigliatemplateUtentiSwap As DataView

    Public ReadOnly Property GetTabellaParemtriGriglia() As DataTable
        Get
            Return _DtParametriGriglia
        End Get
    End Property


    ''' <summary>
    ''' The three parameter columns are defined here, so they exist before InserisciNomiColonne adds
    ''' rows.
    ''' </summary>
    Public Sub New(ByVal iIdGriglia As Integer, ByVal idataTablesorgente As DataTable)
        ' Chiamata richiesta da Progettazione Win Form.
        InitializeComponent()
        ' Specificare le eventuali inizializzazioni dopo la chiamata a InitializeComponent().
        _idGriglia = iIdGriglia
        _dataTablesorgente = idataTablesorgente

        _DtParametriGriglia.Columns.Add("KEY", GetType(System.String))
        _DtParametriGriglia.Columns.Add("DESCRIZIONE", GetType(System.String))
        _DtParametriGriglia.Columns.Add("Visualizza", GetType(System.Boolean))

    End Sub

    Private Sub Frm_controllo_Griglia_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ConnettiGriglia()
    End Sub


    Private Sub InserisciNomiColonne()

        For Each itm As EvteRio.Windows.iGridLib.iGCol In iGridDettagli.Cols
            Dim row As DataRow = _DtParametriGriglia.NewRow
            ' DataTable column lookup ignores case when names are unique, so "key" reaches the KEY
            ' column.
            row("key") = itm.Key
            row("DESCRIZIONE") = itm.Text
            row("Visualizza") = itm.Visible
            _DtParametriGriglia.Rows.Add(row)
        Next


        ' ApplicaLayOut must run after FillWithData, because it finds the columns that
        ' FillWithData created by their header text.
        DgvOggetto.FillWithData(_DtParametriGriglia)
        ApplicaLayOut()

    End Sub

    Private Sub ApplicaLayOut()
        ' SET LAYOUT DELLA GRIGLIA
        For i As Integer = 0 To DgvOggetto.Cols.Count - 1
            ' Headers come from the data column names; any column other than the three known ones
            ' is hidden.
            Select Case DgvOggetto.Cols(i).Text.ToString.ToUpper
                Case "KEY"
                    DgvOggetto.Cols(i).Text = "Chiave"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150
                    DgvOggetto.Cols(i).CellStyle.TextAlign = iGContentAlignment.MiddleLeft
                    DgvOggetto.Cols(i).CellStyle.ReadOnly = iGBool.True
                    DgvOggetto.Cols(i).Order = 0
                Case "DESCRIZIONE"
                    DgvOggetto.Cols(i).Text = "Nome Colonna"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 230
                    DgvOggetto.Cols(i).CellStyle.TextAlign = iGContentAlignment.MiddleLeft
                    DgvOggetto.Cols(i).CellStyle.ReadOnly = iGBool.False
                    DgvOggetto.Cols(i).Order = 0

                Case "VISUALIZZA"
                    DgvOggetto.Cols(i).Text = "Visualizza/Nasacondi"
                    DgvOggetto.Cols(i).Visible = True
                    DgvOggetto.Cols(i).Width = 150

                    DgvOggetto.Cols(i).CellStyle.Type = EvteRio.Windows.iGridLib.iGCellType.Check
                    DgvOggetto.Cols(i).CellStyle.TextAlign = iGContentAlignment.MiddleCenter
                    DgvOggetto.Cols(i).CellStyle.ReadOnly = iGBool.False
                    DgvOggetto.Cols(i).Order = 1
                Case Else
                    DgvOggetto.Cols(i).Visible = False
            End Select
        Next
    End Sub

    Private Sub ConnettiGriglia()

        _DwGrigliatemplateUtentiSwap = Strutture.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia.AsDataView
        _DwGrigliatemplateUtentiSwap.RowFilter = ""
        ' The view is re-filtered on the shared cached table, and row 0 is taken as the user's
        ' saved layout.
        _DwGrigliatemplateUtentiSwap.RowFilter = "id_TemplateGriglia=" & _idGriglia & " and id_utente=" & Strutture.Utente.UtenteConnesso.IdLogin

        _idgrigliaUtente = _DwGrigliatemplateUtentiSwap(0)("id")
        fLayoutString = _DwGrigliatemplateUtentiSwap(0)("ParametriGriglia").ToString
        fCaptionString = _DwGrigliatemplateUtentiSwap(0)("ParametriTextGriglia").ToString

        iGridDettagli.FillWithData(_dataTablesorgente)
        ' The layout is assigned only after FillWithData, so it applies to columns that already
        ' exist.
        iGridDettagli.LayoutObject.Text = fLayoutString
        ' Captions are saved with a trailing separator, so three columns stored as "A;B;C;" split
        ' into four items; the loop reads only the first three.
        Dim strText() As String = fCaptionString.Split(";"c)
        For i As Integer = 0 To iGridDettagli.Cols.Count - 1
            Dim idx As Integer = iGridDettagli.Cols(i).Index
            iGridDettagli.Cols(idx).Text = strText(i)
            iGridDettagli.Cols(idx).Visible = iGridDettagli.Cols(i).Visible
        Next
        InserisciNomiColonne()
    End Sub


    Private Sub CmdSalva_Click(sender As Object, e As EventArgs) Handles CmdSalva.Click

        ' This string goes to ParametriGriglia and is later assigned to LayoutObject.Text by
        ' ConnettiGriglia.
        fLayoutString = iGBackupManager.Backup(iGridDettagli)
        fCaptionString = ""
        For i As Integer = 0 To iGridDettagli.Cols.Count - 1
            ' Builds the same form that ConnettiGriglia splits, for example "Codice;Nome;" for two
            ' columns.
            fCaptionString += iGridDettagli.Cols(i).Text & ";"
        Next

        ' Loads the cached template tables on demand so that the views below have data.
        If Strutture.InfoDataTable.CNF.TemplateGriglia.DatiGriglia._DtGriglia Is Nothing Then
            CaricamentoDati.CNF.TemplateGriglia.CaricaTemplateGriglia()
        End If
        If Strutture.InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia Is Nothing Then
            CaricamentoDati.CNF.TemplateGriglia_Utenti.CaricaTemplateGriglia(Strutture.Utente.UtenteConnesso.IdLogin)
        End If

        Dim _DwGrigliaTemplate As DataView
        Dim _DwGrigliaTemplateUtenti As DataView

        _DwGrigliaTemplate = InfoDataTable.CNF.TemplateGriglia.DatiGriglia._DtGriglia.AsDataView
        _DwGrigliaTemplateUtenti = InfoDataTable.CNF.TemplateGriglia_UTENTI.DatiGriglia._DtGriglia.AsDataView

        _DwGrigliaTemplate.RowFilter = ""
        _DwGrigliaTemplate.RowFilter = "id=" & _idGriglia


        _DwGrigliaTemplateUtenti.RowFilter = ""
        _DwGrigliaTemplateUtenti.RowFilter = "id_TemplateGriglia=" & _idGriglia & " and id_utente=" & Strutture.Utente.UtenteConnesso.IdLogin

        ' Removes the user's current row for this template, if the refreshed view finds one.
        If (_DwGrigliaTemplateUtenti.Count > 0) Then
            InfoTemplateGriglia._cTemplateGrigliaUtenti._DeleteByid(_DwGrigliaTemplateUtenti(0)("id"), Errori._GenericError)
        End If

        Dim _DtCopiaTemplateGrigliaUtenti As DataTable = Nothing

        InfoTemplateGriglia._cTemplateGrigliaUtenti._GetSchema(_DtCopiaTemplateGrigliaUtenti, Errori._GenericError)

        Dim _Row As DataRow

        _Row = _DtCopiaTemplateGrigliaUtenti.NewRow()

        _Row("id") = 0
        _Row("id_TemplateGriglia") = _idGriglia
        _Row("id_Utente") = Strutture.Utente.UtenteConnesso.IdLogin
        ' These values are carried over unchanged from the row loaded when the form opened; only
        ' the layout and the captions change.
        _Row("TipoFlusso") = _DwGrigliatemplateUtentiSwap(0)("TipoFlusso").ToString
        _Row("DimensioneFont") = _DwGrigliatemplateUtentiSwap(0)("DimensioneFont").ToString
        _Row("SubTipoFlusso") = _DwGrigliatemplateUtentiSwap(0)("SubTipoFlusso").ToString
        _Row("ParametriGriglia") = fLayoutString
        _Row("ParametriTextGriglia") = fCaptionString
        _Row("Versione") = _DwGrigliatemplateUtentiSwap(0)("Versione").ToString

        _DtCopiaTemplateGrigliaUtenti.Rows.Add(_Row)

        ' Deletes the row read at load time by its remembered id before the single new row is
        ' inserted.
        InfoTemplateGriglia._cTemplateGrigliaUtenti._DeleteByid(_idgrigliaUtente, Errori._GenericError)

        InfoTemplateGriglia._cTemplateGrigliaUtenti._InsertMassivo(_DtCopiaTemplateGrigliaUtenti, Errori._GenericError)
        ' Reloads the user templates so the cached table, which ConnettiGriglia reads, includes
        ' the new row.
        CaricamentoDati.CNF.TemplateGriglia_Utenti.CaricaTemplateGriglia(Strutture.Utente.UtenteConnesso.IdLogin)
        _Esito = True
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub CMDESCI_Click(sender As Object, e As EventArgs) Handles CMDESCI.Click
        Dim _Messaggio As New FrmMessageBox("Attenzione", "Si sta uscendo dalla maschera, in tal modo le modifiche apportate <b>andranno perse</b>.<br/> Continuare?", "QUESTION_BOX_YESNO")

        ' Only an explicit No keeps the form open; any other result closes it without saving.
        If _Messaggio.DialogResult = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        _Esito = False
        Me.Close()

    End Sub

    Private Sub DgvOggetto_AfterCommitEdit(sender As Object, e As EvteRio.Windows.iGridLib.iGAfterCommitEditEventArgs) Handles DgvOggetto.AfterCommitEdit
        ' Edits on cells without a column key are ignored.
        If (CType(sender, EvteRio.Windows.iGridLib.iGrid).CurCell.ColKey Is Nothing) Then Exit Sub

        Dim nomeColonna As String = ""

        Dim _idx As Integer = CType(sender, EvteRio.Windows.iGridLib.iGrid).CurCell.ColIndex
        Dim _idxkey As Integer = CType(sender, EvteRio.Windows.iGridLib.iGrid).CurCell.RowIndex
        ' The KEY cell identifies the iGridDettagli column to update; under Option Compare Text
        ' the match below ignores case.
        nomeColonna = DgvOggetto.Rows(_idxkey).Cells("KEY").Value.ToString
        For j As Integer = 0 To iGridDettagli.Cols.Count - 1
            If iGridDettagli.Cols(j).Key = nomeColonna Then
                iGridDettagli.Cols(j).Text = DgvOggetto.Rows(_idxkey).Cells("descrizione").Value.ToString
                ' The check value goes through Int16 before Boolean, so a stored 1 shows the
                ' column and 0 hides it.
                iGridDettagli.Cols(j).Visible = Convert.ToBoolean(Convert.ToInt16(DgvOggetto.Rows(_idxkey).Cells("VISUALIZZA").Value))
                Exit For
            End If
        Next

    End Sub

End Class
