' Builds a warehouse issue document and, for sub-agents, a matching receipt. The user picks a
' subject through the URicerca search overlay, which can be a sub-agent, a school head office or a
' teacher. Then the user picks a document type and warehouses and scans barcodes into iGridBanco,
' which shows the rows of _DtMovimentoSCARICO. On save the issue rows, plus receipt rows copied
' from them into _DtMovimentoCARICO when the subject is a sub-agent, get a new header id and are
' bulk-inserted. _InLoading stops change handlers from reacting while code sets fields, and
' several methods refilter the shared cached InfoDataTable views. Errors pass through the shared
' Errori._GenericError string.
Option Compare Text

Imports System.Windows.Forms
Imports DevComponents.Editors
Imports DevComponents.DotNetBar
Imports DevComponents.Editors.DateTimeAdv
Imports System.Drawing
Imports EvteRio.Windows.iGridLib
Imports DevComponents.AdvTree
Imports CALRIRIA.COSTANTI.Interfacce.GrigliaTemplate
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.Utente.UtenteConnesso
Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.STRUTTURE.Utility


Public Class FRM_MAG_SCARICO

    ''' <summary>
    ''' Names the subject table that each movement row is tagged with. The checkbox handler switches
    ''' it to "SediScolastiche" or "Tbl_Docente". InserisciRiga also uses it as the Codice filter to
    ''' read the DecodificaTabella text.
    ''' </summary>
    Private _TipoTabellaSoggetto As String = "AnagraficaSubAgente"
    ''' <summary>
    ''' Stays True until Shown has finished loading. It is set again briefly around programmatic
    ''' text changes, so that TextChanged, Validated, CheckedChanged, AfterCommitEdit and
    ''' ScriviCausale do nothing during those changes.
    ''' </summary>
    Private _InLoading As Boolean = True
    ''' <summary>
    ''' Header id passed in by the caller and written into each new row. On an AGGIUNGI save it is
    ''' overwritten in every row by GetMaxIdTestata + 1.
    ''' </summary>
    Private _IdTestata As Integer = -1

    ''' <summary>
    ''' Issue rows being edited, bound to iGridBanco. A row's index here must match its grid row
    ''' index, because RicalcolaRiga writes back by index.
    ''' </summary>
    Private _DtMovimentoSCARICO As DataTable
    ''' <summary>
    ''' Receipt rows, built only at save time from the issue rows and only when the subject is a
    ''' sub-agent.
    ''' </summary>
    Private _DtMovimentoCARICO As DataTable
    Private _cMovimenti As DATABASE.Mapping.DATI.MAG.MAG_MOVIMENTI_MAG = New DATABASE.Mapping.DATI.MAG.MAG_MOVIMENTI_MAG()
    Private _TipoOperazione As COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione
    ''' <summary>
    ''' Result read by the caller after the form closes: set True only after a successful AGGIUNGI
    ''' save, and False on Esci.
    ''' </summary>
    Public _Esito As Boolean = False


    ''' <summary>
    ''' Both movement tables get their schema here, before any handler runs, so InserisciRiga can
    ''' fill named columns. Schema errors land in Errori._GenericError and are not checked here.
    ''' </summary>
    Public Sub New(iidTestata As Integer, itipoOperazione As COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione)

        InitializeComponent()
        Me._IdTestata = iidTestata
        Me._TipoOperazione = itipoOperazione

        _DtMovimentoCARICO = _cMovimenti.GetSchemaSQL(XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)
        _DtMovimentoSCARICO = _cMovimenti.GetSchemaSQL(XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)

    End Sub
    ''' <summary>
    ''' Sets only the caption for the add and modify modes; any other mode keeps the caption from
    ''' the designer.
    ''' </summary>
    Private Sub FRM_MAG_SCARICO_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Select Case _TipoOperazione
            Case COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.AGGIUNGI
                Me.Text = "A G G I U N G I  S C A R I C O   M A G A Z Z I N O"
            Case COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.MODIFICA
                Me.Text = "M O D I F I C A  S C A R I C O   M A G A Z Z I N O"
        End Select

    End Sub

    ''' <summary>
    ''' Loading is deferred until the form is visible so that DoEvents can paint the wait label and
    ''' progress bar first. Articles load only when the cache is empty, while the warehouse decode
    ''' tables reload every time the form is shown.
    ''' </summary>
    Private Sub FRM_MAG_SCARICO_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        LabelXWait.Visible = True
        ProgressBar_Caricamento.Visible = True
        Application.DoEvents()

        If InfoDataTable.DATI.Magazzino.Articoli._DtElencoArticoli Is Nothing Then
            Errori._GenericError = ""
            CARICAMENTODATI.MAG.ARTICOLI.CaricaDati(Errori._GenericError)
        End If

        Errori._GenericError = ""
        CARICAMENTODATI.CNF.DecodificaTabelleMagazzino.CaricaDati(Errori._GenericError)

        ' Selecting the default "DDTPC" after binding fires SelectedValueChanged, so
        ' ControllaNumerazioneDoc fills the next number. ScriviCausale still returns early because
        ' _InLoading is True at that point.
        caricaComboTipoDoc()
        CaricaComboMagazzini()

        'imposto il tipo documenti sullo Default : DDT VENDITA
        comboTipoDoc.SelectedValue = "DDTPC"

        LabelXWait.Visible = False
        ProgressBar_Caricamento.Visible = False
        Application.DoEvents()

        TxtFornitore.Focus()
        ' Cleared last, so that the focus call and the combo selections above cannot open a
        ' subject search or rewrite the causale.
        _InLoading = False
    End Sub
    
#Region "METODI PRIVATI"

    ''' <summary>
    ''' Clears the shared document-type view filter, then narrows it to 'VENDITA' types. ToTable
    ''' copies the filtered rows, so the "--" placeholder inserted at index 0 never reaches the
    ''' cache. The shared view stays filtered afterwards.
    ''' </summary>
    Private Sub caricaComboTipoDoc()
        If InfoDataTable.DATI.TipoDocumenti._DtElencoDocumenti Is Nothing Then
            CARICAMENTODATI.MAG.TIPO_DOCUMENTI.CaricaDati(Errori._GenericError)
        End If
        InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.RowFilter = ""
        InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.RowFilter = "Tipo = 'VENDITA'"
        Dim dt As DataTable = InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.ToTable()
        Dim newRow As DataRow = dt.NewRow()
        newRow.Item("codice") = "--"
        newRow.Item("descrizione") = "-- SELEZIONARE TIPO DOCUMENTO --"
        dt.Rows.InsertAt(newRow, 0)
        ' With ValueMember "codice", SelectedValue is the document code; the placeholder yields
        ' "--", which ControllaNumerazioneDoc and the validation treat as no selection.
        comboTipoDoc.ValueMember = "codice"
        comboTipoDoc.DisplayMember = "DESCRIZIONE"
        comboTipoDoc.DataSource = dt

    End Sub

    ''' <summary>
    ''' Loads the warehouse cache only if it is missing, then fills both combos from the same cached
    ''' view.
    ''' </summary>
    Private Sub CaricaComboMagazzini()
        If InfoDataTable.DATI.Anagrafica_Magazzino._DtElencoMagazzini Is Nothing Then
            CARICAMENTODATI.MAG.ANAGRAFICA_MAGAZZINI.CaricaDati(Errori._GenericError)
        End If

        CaricaComboMagazzinoCarico()
        CaricaComboMagazzinoScarico()
    End Sub

    ''' <summary>
    ''' Fills the receipt warehouse combo from a copy of the cached view. A placeholder row (id -1,
    ''' FkTipo -1) is added only when there are at least two warehouses. With one row, that row is
    ''' selected. Otherwise the first row with FkTipo 0 is selected; for rows [placeholder -1, A 1,
    ''' B 0] that is index 2. If no row has FkTipo 0, the selection the binding made is kept.
    ''' </summary>
    Private Sub CaricaComboMagazzinoCarico()

        Dim dt As DataTable = InfoDataTable.DATI.Anagrafica_Magazzino._DwElencoMagazzini.ToTable()

        ' Rows.Count > 0 and <> 1 means at least two rows, so a single warehouse never gets a
        ' placeholder in front of it.
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso dt.Rows.Count <> 1 Then
            Dim newRow As DataRow = dt.NewRow()
            newRow.Item("id") = "-1"
            newRow.Item("descrizione") = "Selezionare una Voce"
            newRow.Item("FkTipo") = -1
            dt.Rows.InsertAt(newRow, 0)
        End If

        ComboMagazzinoCarico.ValueMember = "id"
        ComboMagazzinoCarico.DisplayMember = "DESCRIZIONE"
        ComboMagazzinoCarico.DataSource = dt
        If dt IsNot Nothing AndAlso dt.Rows.Count = 1 Then
            ComboMagazzinoCarico.SelectedIndex = 0
        Else
            For i As Integer = 0 To dt.Rows.Count - 1
                ' The placeholder's FkTipo of -1 never matches here, so the default is always a
                ' real warehouse of type 0.
                If dt.Rows(i).Item("Fktipo") = 0 Then
                    ComboMagazzinoCarico.SelectedIndex = i
                    Exit For
                End If

            Next
        End If


    End Sub
    ''' <summary>
    ''' Same rules as the receipt combo. ControllaValidataInserimento later rejects the placeholder
    ''' id -1 for this combo in AGGIUNGI mode.
    ''' </summary>
    Private Sub CaricaComboMagazzinoScarico()

        Dim dt As DataTable = InfoDataTable.DATI.Anagrafica_Magazzino._DwElencoMagazzini.ToTable()

        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso dt.Rows.Count <> 1 Then
            Dim newRow As DataRow = dt.NewRow()
            newRow.Item("id") = "-1"
            newRow.Item("descrizione") = "Selezionare una Voce"
            newRow.Item("FkTipo") = -1
            dt.Rows.InsertAt(newRow, 0)
        End If
        ComboMagazzinoScarico.ValueMember = "id"
        ComboMagazzinoScarico.DisplayMember = "DESCRIZIONE"
        ComboMagazzinoScarico.DataSource = dt
        If dt IsNot Nothing AndAlso dt.Rows.Count = 1 Then
            ComboMagazzinoScarico.SelectedIndex = 0
        Else
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("Fktipo") = 0 Then
                    ComboMagazzinoScarico.SelectedIndex = i
                    Exit For
                End If

            Next
        End If


    End Sub
    ''' <summary>
    ''' Opens the URicerca overlay on the given table and interface kind. The chosen row comes back
    ''' later through URicerca_RequestCommand, where GetInterfaccia tells which kind was open.
    ''' </summary>
    Private Sub CaricaRicerca(idt As DataTable, iTipoInterfaccia As COSTANTI.Interfacce.TipoTabelle.Gestione)

        Dim objLoc As Point = New Point()
        Dim objSize As Size = New Size()
        URicerca.SetInterfaccia(idt) = iTipoInterfaccia
        ' Only the subject-search and book-search kinds set a position and size; any other kind
        ' keeps the Point and Size built above.
        Select Case iTipoInterfaccia
            Case COSTANTI.Interfacce.TipoTabelle.Gestione.SODOGGETTARTICOLI_LIBRI
                objLoc.X = PanelInfo.Location.X
                objLoc.Y = 0
                objSize.Width = PanelInfo.Width - 20
                objSize.Height = Me.Height - 40
            Case COSTANTI.Interfacce.TipoTabelle.Gestione.SODOGGETTARTICOLI, COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_Presidenza, COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_SubAgente
                objLoc.X = PanelInfo.Location.X
                objLoc.Y = 0
                objSize.Width = PanelInfo.Width - 20
                objSize.Height = Me.Height - 40
                ' Subject searches start filtered by what the user has already typed in the
                ' subject box.
                URicerca.SetFiltroricerca(TxtFornitore.Text)

        End Select
        URicerca.Location = objLoc
        URicerca.Size = objSize
        Application.DoEvents()
        URicerca.Visible = True
        ' Puts the caret after any pre-filled filter text so that typing continues it.
        URicerca.txtRicerca.SelectionStart = URicerca.txtRicerca.TextLength
        URicerca.txtRicerca.Focus()

    End Sub


    ''' <summary>
    ''' Builds the causale as "&lt;type text&gt; &lt;number&gt; del dd/MM/yyyy  :
    ''' &lt;Descrizione&gt;"; with number 15 it reads "&lt;type text&gt; 15 del &lt;date&gt;  :
    ''' &lt;Descrizione&gt;". Rows copy TxtCausale when they are created, so rows added earlier keep
    ''' the old text.
    ''' </summary>
    Private Sub ScriviCausale()

        If _InLoading Then Exit Sub

        TxtCausale.Text = comboTipoDoc.Text & " " & txtNumerazione.Text & " del " & DDataDoc.Value.ToString("dd/MM/yyyy") & "  : " & comboTipoDoc.SelectedItem("Descrizione").ToString.Trim
    End Sub
    ''' <summary>
    ''' Recomputes PrezzoTot = QTA × PrezzoUnitario in the grid when the given column is QTA or
    ''' PREZZOUNITARIO. For example, quantity 3 and unit price 4.50 give 13.50. It then copies the
    ''' edited value and the total into the table row with the same index. Any other column is
    ''' ignored.
    ''' </summary>
    Private Sub RicalcolaRiga(indiceColonna As Integer, indiceRiga As Integer)

        ' The column key, not the index, picks the case. InserisciRiga passes the table's "qta"
        ' ordinal, which reaches QTA only when the grid columns follow the table's column order.
        Dim iNomeColonna As String = iGridBanco.Rows(indiceRiga).Cells(indiceColonna).ColKey.ToString

        Select Case iNomeColonna.Trim.ToUpper
            Case "QTA"

                iGridBanco.Rows(indiceRiga).Cells("PrezzoTot").Value = iGridBanco.Rows(indiceRiga).Cells("QTA").Value * iGridBanco.Rows(indiceRiga).Cells("PrezzoUnitario").Value
                _DtMovimentoSCARICO.Rows(indiceRiga).Item("PrezzoTot") = iGridBanco.Rows(indiceRiga).Cells("PrezzoTot").Value
                _DtMovimentoSCARICO.Rows(indiceRiga).Item("QTA") = iGridBanco.Rows(indiceRiga).Cells("QTA").Value

            Case "PREZZOUNITARIO"

                iGridBanco.Rows(indiceRiga).Cells("PrezzoTot").Value = iGridBanco.Rows(indiceRiga).Cells("QTA").Value * iGridBanco.Rows(indiceRiga).Cells("PrezzoUnitario").Value
                _DtMovimentoSCARICO.Rows(indiceRiga).Item("PrezzoTot") = iGridBanco.Rows(indiceRiga).Cells("PrezzoTot").Value
                _DtMovimentoSCARICO.Rows(indiceRiga).Item("PrezzoUnitario") = iGridBanco.Rows(indiceRiga).Cells("PrezzoUnitario").Value

        End Select

        Exit Sub

    End Sub
    ''' <summary>
    ''' Works only in automatic numbering, when Check_Doc_Man is unchecked. It looks up the selected
    ''' type, shows the stored numerazione + 1 as the next number (stored 41 gives 42) and rebuilds
    ''' the causale. Only the save path passes True, which makes it call _UpdateNumerazione for the
    ''' type's GroupNumerazione.
    ''' </summary>
    Private Sub ControllaNumerazioneDoc(iCheckScrivi As Boolean)
        If Check_Doc_Man.Checked = False Then

            ' Exits while no value is selected yet, for example while the DataSource is being
            ' bound.
            If comboTipoDoc.SelectedValue = Nothing Then
                Exit Sub
            End If

            Dim idTipoCombo As String = comboTipoDoc.SelectedValue
            If idTipoCombo.Trim = "--" Then
                Exit Sub
            End If

            InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.RowFilter = ""
            ' Leaves the shared view filtered to this one code; caricaComboTipoDoc resets the
            ' filter before its own use. The code must exist in the view, because row 0 is read
            ' without a check.
            InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.RowFilter = "CODICE='" & idTipoCombo & "'"
            Dim idValore As Integer = Convert.ToInt32(InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti(0)("numerazione").ToString) + 1
            txtNumerazione.Text = idValore
            ScriviCausale()

            Dim idGroup As String = InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti(0)("GroupNumerazione").ToString

            If iCheckScrivi Then
                Dim ctipoDoc As New DIZ.DIZ_TIPODOCUMENTO()
                ctipoDoc._UpdateNumerazione(idGroup, Errori._GenericError)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows a message, focuses the offending
    ''' control and returns False. The warehouse and subject checks apply only in AGGIUNGI mode; the
    ''' document type and causale checks apply in every mode. It is called before each row is added,
    ''' not at save.
    ''' </summary>
    Private Function ControllaValidataInserimento() As Boolean


        If _TipoOperazione = COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.AGGIUNGI Then
            ' SelectedItem is the bound row; when there is only one warehouse there is no -1
            ' placeholder, so this check passes.
            If Me.ComboMagazzinoScarico.SelectedItem("id") = -1 Then
                MessageBox.Show("Selezionare il Magazzino di Scarico", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.ComboMagazzinoScarico.Focus()
                Return False
            End If

        End If


        If _TipoOperazione = COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.AGGIUNGI Then
            ' A subject code is set only when a search result is picked, so a name typed by hand
            ' with no pick fails here.
            If TxtCodFornitore.Text.Trim.Length = 0 OrElse TxtCodFornitore.Text.Trim = "-1" Then
                MessageBox.Show("Selezionare Il Cliente  ", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtFornitore.Focus()
                Return False
            End If
        End If

        If comboTipoDoc.SelectedItem("Codice") = "--" Then
            MessageBox.Show("Selezionare il Tipo Documento ", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            comboTipoDoc.Focus()
            Return False
        End If

        If TxtCausale.Text.Trim.Length = 0 Then
            MessageBox.Show("Inserire una Causale", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtCausale.Focus()
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Adds the scanned barcode as an issue row, or adds its quantity to an existing row with the
    ''' same barcode, and then rebuilds the grid from the table. It returns False only when
    ''' validation fails. When zero or several articles match, it still returns True, and the caller
    ''' then clears the inputs.
    ''' </summary>
    Private Function InserisciRiga() As Boolean
        If ControllaValidataInserimento() = False Then Return False

        InfoDataTable.DATI.Magazzino.Articoli._DwElencoArticoli.RowFilter = ""
        ' The article cache view is refiltered to the exact barcode text; this filter stays set
        ' afterwards.
        InfoDataTable.DATI.Magazzino.Articoli._DwElencoArticoli.RowFilter = "CODICEBARRA='" & txtIsbn.Text & "'"

        InfoDataTable.CNF.DecodificaTabelleMagazzino.Decodica._DwDecodicaTabelle.RowFilter = ""
        InfoDataTable.CNF.DecodificaTabelleMagazzino.Decodica._DwDecodicaTabelle.RowFilter = "Codice='" & _TipoTabellaSoggetto & "'"
        TXTCODCATEGORIA.Text = "LIBRO"

        ' Reads row 0 without a check, so a decode row whose Codice equals _TipoTabellaSoggetto
        ' must exist.
        Dim idDecodificaTabella As String = InfoDataTable.CNF.DecodificaTabelleMagazzino.Decodica._DwDecodicaTabelle(0)("Descrizione").ToString
        Dim DevoInserire As Boolean = False

        Dim idRiga As Integer = -1


        ' A row is added or merged only when exactly one article has this barcode.
        If InfoDataTable.DATI.Magazzino.Articoli._DwElencoArticoli.Count = 1 Then

            If _DtMovimentoSCARICO.Rows.Count = 0 Then
                DevoInserire = True
            Else
                DevoInserire = True
                ' Linear search for the same article code; the first match is the row that gets
                ' merged.
                For i As Integer = 0 To _DtMovimentoSCARICO.Rows.Count - 1
                    If _DtMovimentoSCARICO.Rows(i).Item("codiceArticolo") = txtIsbn.Text Then
                        DevoInserire = False
                        idRiga = i
                        Exit For
                    End If
                Next
            End If

            If DevoInserire Then

                Dim newRow As DataRow = _DtMovimentoSCARICO.NewRow()
                newRow("id") = 0
                newRow("idTestata") = _IdTestata
                ' Numbers rows from 1 by counting before the Add, so the third row added gets
                ' NumRiga 3.
                newRow("NumRiga") = (_DtMovimentoSCARICO.Rows.Count + 1)
                newRow("TabellaSoggetto") = _TipoTabellaSoggetto
                newRow("DecodificaTabella") = idDecodificaTabella
                newRow("CodiceSoggetto") = TxtCodFornitore.Text
                newRow("DenominazioneSoggetto") = TxtFornitore.Text
                newRow("Fk_Magazzino") = ComboMagazzinoScarico.SelectedValue
                newRow("Magazzino") = ComboMagazzinoScarico.Text
                ' "SCA" marks issue rows; InserisciRighe_CARICO marks receipt rows "CAR".
                newRow("Tipo_Movimimento") = "SCA"
                newRow("Fk_TipoDocumento") = comboTipoDoc.SelectedValue
                newRow("TipoDocumento") = comboTipoDoc.Text
                newRow("CbMovimento") = ""
                newRow("codiceArticolo") = txtIsbn.Text
                newRow("CodiceCategoria") = TXTCODCATEGORIA.Text
                newRow("Articolo") = InfoDataTable.DATI.Magazzino.Articoli._DwElencoArticoli(0)("DESCRIZIONE").ToString
                newRow("Qta") = Me.iQtaInt.Value
                newRow("PrezzoUnitario") = InfoDataTable.DATI.Magazzino.Articoli._DwElencoArticoli(0)("IMPONIBILE_VENDITA").ToString
                ' The total here uses PREZZO_VENDITA × quantity, so price 10 with quantity 2 gives
                ' 20, while PrezzoUnitario above holds IMPONIBILE_VENDITA. A later QTA or price
                ' edit makes RicalcolaRiga recompute the total from PrezzoUnitario.
                newRow("PrezzoTot") = InfoDataTable.DATI.Magazzino.Articoli._DwElencoArticoli(0)("PREZZO_VENDITA").ToString * Me.iQtaInt.Value
                newRow("DataDocumento") = DDataDoc.Value
                newRow("NumeroDocumento") = txtNumerazione.Text
                newRow("Causale") = TxtCausale.Text

                ' With no carrier text, Fk_Vettore is -1 and Vettore is empty.
                If TxtVettore.Text.Trim.Length > 0 Then
                    newRow("Fk_Vettore") = TxtCodVettore.Text
                    newRow("Vettore") = TxtVettore.Text
                Else
                    newRow("Fk_Vettore") = -1
                    newRow("Vettore") = ""
                End If

                newRow("DataIns") = Now()
                newRow("DataMod") = Now()

                newRow("Idutente") = UtenteConnesso.IdLogin
                newRow("utente") = UtenteConnesso.Denominazione
                newRow("IdutenteMod") = UtenteConnesso.IdLogin
                newRow("UtenteMod") = UtenteConnesso.Denominazione

                Me._DtMovimentoSCARICO.Rows.Add(newRow)
            Else


                ' Merging adds the entered quantity (for example 2 + 1 = 3) but leaves PrezzoTot
                ' alone; RicalcolaRiga updates it after the grid is refilled.
                Dim riga As DataRow = _DtMovimentoSCARICO.Rows(idRiga)
                With riga
                    riga.Item("Qta") += Me.iQtaInt.Value
                End With
            End If

            ' Rebuilding the grid from the table keeps grid row indexes equal to table row
            ' indexes, which RicalcolaRiga relies on.
            Me.iGridBanco.FillWithData(_DtMovimentoSCARICO, True)

            ' Only merged rows need a recalculation, because new rows already carry a total.
            If DevoInserire = False AndAlso idRiga >= 0 Then
                RicalcolaRiga(_DtMovimentoSCARICO.Columns("qta").Ordinal, idRiga)
            End If

        End If
        Return True
    End Function
    ''' <summary>
    ''' Mirrors each issue row into a new receipt row. The article, category, quantity, prices and
    ''' DecodificaTabella are copied from the issue row. The warehouse comes from the receipt combo,
    ''' and the header fields are read again from the form. Rows are appended, so the caller must
    ''' clear _DtMovimentoCARICO first, as CmdSalva does. It returns True in every case.
    ''' </summary>
    Private Function InserisciRighe_CARICO()
        For i As Integer = 0 To _DtMovimentoSCARICO.Rows.Count - 1

            Dim newRow As DataRow = _DtMovimentoCARICO.NewRow()
            newRow("id") = 0
            newRow("idTestata") = _IdTestata
            ' Receipt numbering continues after the issue rows: with 3 issue rows, the receipt
            ' rows get NumRiga 4, 5 and 6.
            newRow("NumRiga") = (_DtMovimentoSCARICO.Rows.Count + 1 + i)
            ' TabellaSoggetto comes from the current subject kind, not from the issue row.
            newRow("TabellaSoggetto") = _TipoTabellaSoggetto
            newRow("DecodificaTabella") = _DtMovimentoSCARICO.Rows(i).Item("DecodificaTabella")
            newRow("CodiceSoggetto") = TxtCodFornitore.Text
            newRow("DenominazioneSoggetto") = TxtFornitore.Text
            newRow("Fk_Magazzino") = ComboMagazzinoCarico.SelectedValue
            newRow("Magazzino") = ComboMagazzinoCarico.Text
            newRow("Tipo_Movimimento") = "CAR"
            newRow("Fk_TipoDocumento") = comboTipoDoc.SelectedValue
            newRow("TipoDocumento") = comboTipoDoc.Text
            newRow("CbMovimento") = ""
            newRow("CodiceCategoria") = _DtMovimentoSCARICO.Rows(i).Item("CodiceCategoria")
            newRow("codiceArticolo") = _DtMovimentoSCARICO.Rows(i).Item("codiceArticolo")
            newRow("Articolo") = _DtMovimentoSCARICO.Rows(i).Item("Articolo")
            newRow("Qta") = _DtMovimentoSCARICO.Rows(i).Item("Qta")
            newRow("PrezzoUnitario") = _DtMovimentoSCARICO.Rows(i).Item("PrezzoUnitario")
            newRow("PrezzoTot") = _DtMovimentoSCARICO.Rows(i).Item("PrezzoTot")
            newRow("DataDocumento") = DDataDoc.Value
            newRow("NumeroDocumento") = txtNumerazione.Text
            newRow("Causale") = TxtCausale.Text

            If TxtVettore.Text.Trim.Length > 0 Then
                newRow("Fk_Vettore") = TxtCodVettore.Text
                newRow("Vettore") = TxtVettore.Text
            Else
                newRow("Fk_Vettore") = -1
                newRow("Vettore") = ""
            End If

            newRow("DataIns") = Now()
            newRow("DataMod") = Now()

            newRow("Idutente") = UtenteConnesso.IdLogin
            newRow("utente") = UtenteConnesso.Denominazione
            newRow("IdutenteMod") = UtenteConnesso.IdLogin
            newRow("UtenteMod") = UtenteConnesso.Denominazione

            Me._DtMovimentoCARICO.Rows.Add(newRow)

        Next

        Return True
    End Function


#End Region


#Region "EVENTI "


    ''' <summary>
    ''' The clear button empties both the subject name and code with _InLoading set, so the emptied
    ''' text does not open a search. The next typed character does open one.
    ''' </summary>
    Private Sub TxtFornitore_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtFornitore.ButtonCustomClick
        _InLoading = True
        TxtFornitore.Text = ""
        TxtCodFornitore.Text = ""
        _InLoading = False
    End Sub
    ''' <summary>
    ''' Opens a subject search only while no subject code is set; once a result is picked the code
    ''' is filled, and typing no longer searches until the subject is cleared. The checkboxes are
    ''' tested in order: head offices, then teachers, then sub-agents. Each source table is loaded
    ''' on first use, and any exception is swallowed.
    ''' </summary>
    Private Sub TxtFornitore_TextChanged(sender As Object, e As EventArgs) Handles TxtFornitore.TextChanged
        If _InLoading Then Exit Sub
        If TxtCodFornitore.Text.Trim.Length = 0 Then
            Try

                If Ck_Ana_Presidenze.Checked Then
                    If InfoDataTable.DATI.SediScolatistiche._DtPresidenze Is Nothing Then
                        CARICAMENTODATI.SediScolatiche.BindPresidenze(-1, -1)
                    End If
                    CaricaRicerca(InfoDataTable.DATI.SediScolatistiche._DtPresidenze, COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_Presidenza)
                    Exit Sub
                End If


                If Ck_Ana_docente.Checked Then
                    If InfoDataTable.DATI.Docenti._DtDocenti Is Nothing Then
                        CARICAMENTODATI.Docenti.CaricaTuttiiDocenti("")
                    End If
                    CaricaRicerca(InfoDataTable.DATI.Docenti._DtDocenti, COSTANTI.Interfacce.TipoTabelle.Gestione.SODOGGETTARTICOLI)
                    Exit Sub
                End If

                If ck_Ana_SubAgente.Checked Then
                    If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti Is Nothing Then
                        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(False)
                    End If
                    CaricaRicerca(InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti, COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_SubAgente)
                    Exit Sub
                End If

            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Ignores keys when the box is read-only. Tab moves to the document type; Enter or F12 opens
    ''' the same subject search, in the same priority order, as TextChanged. Other keys do nothing.
    ''' </summary>
    Private Sub TxtFornitore_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtFornitore.KeyDown
        If sender.readonly = True Then Exit Sub

        Select Case e.KeyCode
            Case Keys.Menu

            Case Keys.Tab
                Dim sName As String = sender.name.ToString.Trim.ToUpper
                If sName = "TXTFORNITORE" Then
                    comboTipoDoc.Focus()
                End If
            Case Keys.Return, Keys.F12

                Dim sName As String = sender.name.ToString.Trim.ToUpper
                If sName = "TXTFORNITORE" Then
                    If TxtCodFornitore.Text.Trim.Length = 0 Then
                        Try
                            If Ck_Ana_Presidenze.Checked Then
                                If InfoDataTable.DATI.SediScolatistiche._DtPresidenze Is Nothing Then
                                    CARICAMENTODATI.SediScolatiche.BindPresidenze(-1, -1)
                                End If
                                CaricaRicerca(InfoDataTable.DATI.SediScolatistiche._DtPresidenze, COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_Presidenza)
                                Exit Sub
                            End If
                            If Ck_Ana_docente.Checked Then
                                If InfoDataTable.DATI.Docenti._DtDocenti Is Nothing Then
                                    CARICAMENTODATI.Docenti.CaricaTuttiiDocenti("")
                                End If
                                CaricaRicerca(InfoDataTable.DATI.Docenti._DtDocenti, COSTANTI.Interfacce.TipoTabelle.Gestione.SODOGGETTARTICOLI)
                                Exit Sub
                            End If

                            If ck_Ana_SubAgente.Checked Then
                                If InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti Is Nothing Then
                                    CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(False)
                                End If
                                CaricaRicerca(InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti, COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_SubAgente)
                                Exit Sub
                            End If

                        Catch ex As Exception
                        End Try
                    End If

                End If

            Case Keys.Back, Keys.Space, Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11
                Exit Select
            Case Keys.Shift, Keys.Control, Keys.Alt
                Exit Select


        End Select

    End Sub

    ''' <summary>
    ''' Tab moves to the title box, and F12 opens the book search over the cached book list. Enter
    ''' adds the row and, on success, clears the article inputs with _InLoading set, resets the
    ''' quantity to 1 and moves focus to the quantity box for the next scan.
    ''' </summary>
    Private Sub txtIsbn_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIsbn.KeyDown

        Select Case e.KeyCode

            Case Keys.Back, Keys.Menu, Keys.Space, Keys.PageUp, Keys.PageDown, Keys.Left, Keys.Up, Keys.Right, Keys.Down
                Exit Select
            Case Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11
                Exit Select
            Case Keys.Shift, Keys.Control, Keys.Alt
                Exit Select
            Case Keys.Tab
                Txt_Libro.Focus()
            Case Keys.F12
                CaricaRicerca(InfoDataTable.DATI.Libri._DtElencoLibri, COSTANTI.Interfacce.TipoTabelle.Gestione.SODOGGETTARTICOLI_LIBRI)


            Case Keys.Enter
                If InserisciRiga() Then
                    _InLoading = True

                    txtIsbn.Text = ""
                    Txt_Libro.Text = ""
                    TXTCODCATEGORIA.Text = ""
                    iQtaInt.Value = 1

                    _InLoading = False
                    iQtaInt.Focus()

                End If

        End Select


    End Sub
    ''' <summary>
    ''' When checked, the number can be typed; ControllaNumerazioneDoc then does nothing and the
    ''' save skips the group counter update.
    ''' </summary>
    Private Sub Check_Doc_Man_CheckedChanged(sender As Object, e As EventArgs) Handles Check_Doc_Man.CheckedChanged
        If Check_Doc_Man.Checked Then
            Check_Doc_Man.TextColor = Color.DarkGreen
            txtNumerazione.Enabled = True
        Else
            Check_Doc_Man.TextColor = Color.Red
            txtNumerazione.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' One handler for all three subject checkboxes, tested in order: sub-agent, then head office,
    ''' then teacher; if none is checked nothing changes. Only a sub-agent enables the receipt
    ''' warehouse and forces type "DDTPC", because only then does the save create receipt rows.
    ''' </summary>
    Private Sub ck_Ana_SubAgente_CheckedChanged(sender As Object, e As EventArgs) Handles ck_Ana_SubAgente.CheckedChanged, Ck_Ana_docente.CheckedChanged, Ck_Ana_Presidenze.CheckedChanged
        If _InLoading Then Exit Sub

        If ck_Ana_SubAgente.Checked Then
            Me.Label_magazzinoCarico.Enabled = True
            Me.Label_magazzinoCarico.ForeColor = Color.DarkGreen
            comboTipoDoc.SelectedValue = "DDTPC"
            ComboMagazzinoCarico.Enabled = True
            _TipoTabellaSoggetto = "AnagraficaSubAgente"
            ck_Ana_SubAgente.TextColor = Color.DarkGreen
            Ck_Ana_Presidenze.TextColor = Color.Red
            Ck_Ana_docente.TextColor = Color.Red

        Else

            If Ck_Ana_Presidenze.Checked Then

                Me.Label_magazzinoCarico.Enabled = False
                Me.Label_magazzinoCarico.ForeColor = Color.Silver
                ComboMagazzinoCarico.Enabled = False
                ' Index 0 is the "--" placeholder, so the user must pick a type again;
                ' ControllaNumerazioneDoc exits on it.
                comboTipoDoc.SelectedIndex = 0
                _TipoTabellaSoggetto = "SediScolastiche"
                ck_Ana_SubAgente.TextColor = Color.Red
                Ck_Ana_Presidenze.TextColor = Color.DarkGreen
                Ck_Ana_docente.TextColor = Color.Red

            Else
                If Ck_Ana_docente.Checked Then

                    Me.Label_magazzinoCarico.Enabled = False
                    Me.Label_magazzinoCarico.ForeColor = Color.Silver
                    ComboMagazzinoCarico.Enabled = False
                    comboTipoDoc.SelectedIndex = 0
                    _TipoTabellaSoggetto = "Tbl_Docente"
                    ck_Ana_SubAgente.TextColor = Color.Red
                    Ck_Ana_Presidenze.TextColor = Color.Red
                    Ck_Ana_docente.TextColor = Color.DarkGreen
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving and with _Esito False.
    ''' </summary>
    Private Sub CmdEsci_Click(sender As Object, e As EventArgs) Handles CmdEsci.Click
        _Esito = False
        Me.Close()

    End Sub
    ''' <summary>
    ''' Save order matters. The new header id is read first, then both row sets are stamped with it,
    ''' then issue rows are inserted before receipt rows. Errors go to the shared
    ''' Errori._GenericError and are checked once, after the inserts.
    ''' </summary>
    Private Sub CmdSalva_Click(sender As Object, e As EventArgs) Handles CmdSalva.Click

        LabelXWait.Visible = True
        ProgressBar_Caricamento.Visible = True
        Application.DoEvents()
        Errori._GenericError = ""

        Select Case _TipoOperazione
            Case COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.AGGIUNGI

                ' Max header id + 1 becomes the new header; a max of 120 gives 121. It replaces
                ' the _IdTestata given to the constructor.
                Dim iNewId As Integer = _cMovimenti.GetMaxIdTestata(Errori._GenericError) + 1

                If ck_Ana_SubAgente.Checked Then
                    ' Clearing first means a retry after a failed save does not duplicate receipt
                    ' rows.
                    _DtMovimentoCARICO.Clear()
                    InserisciRighe_CARICO()
                    For z As Integer = 0 To _DtMovimentoCARICO.Rows.Count - 1
                        _DtMovimentoCARICO.Rows(z).Item("idTestata") = iNewId
                    Next
                End If

                For z As Integer = 0 To _DtMovimentoSCARICO.Rows.Count - 1
                    _DtMovimentoSCARICO.Rows(z).Item("idTestata") = iNewId
                Next

                _cMovimenti._InsertMassivo(_DtMovimentoSCARICO, Errori._GenericError)
                ' A failed issue insert skips the receipt insert, whose success would clear the error.
                If ck_Ana_SubAgente.Checked AndAlso Errori._GenericError.Trim.Length = 0 Then
                    _cMovimenti._InsertMassivo(_DtMovimentoCARICO, Errori._GenericError)
                End If

                ' On error the form stays open with its rows, so the user can retry, and _Esito
                ' stays False.
                If Errori._GenericError.Trim.Length > 0 Then
                    MessageBox.Show(Errori._GenericError)
                    LabelXWait.Visible = False
                    ProgressBar_Caricamento.Visible = False
                    Application.DoEvents()
                    Exit Sub
                End If
            ' No rows are written in this mode.
            Case COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.MODIFICA
                Exit Sub
        End Select
        ' The group counter is advanced once the document is saved, after its rows took the number.
        If Not Check_Doc_Man.Checked Then
            ControllaNumerazioneDoc(True)
        End If
        ' Success path: the wait indicators are hidden, _Esito is set True and the form closes.
        MessageBox.Show("OPERAZIONE TERMIANTA CON SUCCESSO", "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
        LabelXWait.Visible = False
        ProgressBar_Caricamento.Visible = False
        Application.DoEvents()
        _Esito = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the causale after the user edits the number by hand.
    ''' </summary>
    Private Sub txtNumerazione_Validated(sender As Object, e As EventArgs) Handles txtNumerazione.Validated
        If _InLoading Then Exit Sub
        ScriviCausale()
    End Sub

    ''' <summary>
    ''' Rebuilds the causale after the document date changes.
    ''' </summary>
    Private Sub DDataDoc_Validated(sender As Object, e As EventArgs) Handles DDataDoc.Validated
        If _InLoading Then Exit Sub
        ScriviCausale()
    End Sub

    ''' <summary>
    ''' Not guarded by _InLoading, so it also runs while the combo is being bound and reset. It
    ''' passes False, so the stored counter is never touched from here.
    ''' </summary>
    Private Sub comboTipoDoc_SelectedValueChanged(sender As Object, e As EventArgs) Handles comboTipoDoc.SelectedValueChanged
        ControllaNumerazioneDoc(False)
    End Sub

    ''' <summary>
    ''' Handles the overlay's callbacks. On close, a subject search returns focus to the subject box
    ''' and enables its clear button only when text is present. On a selection, the chosen row's
    ''' name and code are copied with _InLoading set, and the column names differ by source:
    ''' EDITORE/CodSede, RAGGEDIT/Codice, or denominazione/id.
    ''' </summary>
    Private Sub URicerca_RequestCommand(sender As Object, sCommand As Interfacce.GrigliaTemplate.Eventi, e As EventArgs) Handles URicerca.RequestCommand

        Select Case sCommand

            Case Interfacce.GrigliaTemplate.Eventi.OnCloseGrid
                URicerca.Visible = False

                Select Case URicerca.GetInterfaccia
                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.SODOGGETTARTICOLI, COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_Presidenza, COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_SubAgente
                        TxtFornitore.Focus()
                        If TxtFornitore.Text.Trim.Length > 0 Then
                            TxtFornitore.ButtonCustom.Enabled = True
                        Else
                            TxtFornitore.ButtonCustom.Enabled = False
                        End If
                End Select


            Case Interfacce.GrigliaTemplate.Eventi.OnSendTextendValue

                Select Case URicerca.GetInterfaccia

                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_Presidenza
                        _InLoading = True
                        TxtFornitore.Text = URicerca.GetRigaSelezionata.Cells("EDITORE").Value.ToString
                        TxtCodFornitore.Text = URicerca.GetRigaSelezionata.Cells("CodSede").Value.ToString
                        TxtFornitore.ButtonCustom.Enabled = True
                        URicerca.Visible = False
                        _InLoading = False

                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.SODOGGETTARTICOLI
                        _InLoading = True
                        TxtFornitore.Text = URicerca.GetRigaSelezionata.Cells("RAGGEDIT").Value.ToString
                        TxtCodFornitore.Text = URicerca.GetRigaSelezionata.Cells("Codice").Value.ToString
                        TxtFornitore.ButtonCustom.Enabled = True
                        URicerca.Visible = False
                        _InLoading = False
                    Case COSTANTI.Interfacce.TipoTabelle.Gestione.SodoggettArticoli_SubAgente
                        _InLoading = True

                        TxtCodFornitore.Text = URicerca.GetRigaSelezionata.Cells("id").Value.ToString
                        TxtFornitore.Text = URicerca.GetRigaSelezionata.Cells("denominazione").Value.ToString

                        'IMPLEMENTAZIONE LATO MAGAZZINO DI SUB AGENTI SE PRESENTI O MENO
                        Dim dvMAgNAZZINO As DataView = InfoDataTable.DATI.Anagrafica_Magazzino._DtElencoMagazzini.AsDataView()
                        ' A new DataView over the cached table is filtered here, so the shared
                        ' _DwElencoMagazzini filter stays untouched.
                        dvMAgNAZZINO.RowFilter = "CodiceEsterno='" & TxtCodFornitore.Text & "'"
                        ' A sub-agent with no warehouse whose CodiceEsterno matches its id gets
                        ' one created, named after the sub-agent.
                        If dvMAgNAZZINO.Count = 0 Then
                            Dim MagazzinoNew As New DATABASE.Mapping.DATI.MAG.MAG_ANAGRAFICA_MAGAZZINI()
                            MagazzinoNew.Descrizione = TxtFornitore.Text
                            ' FKTIPO 1 keeps the new warehouse from being picked as the default,
                            ' since the combo loaders default to FkTipo 0.
                            MagazzinoNew.FKTIPO = 1
                            MagazzinoNew.TIPO = "SUB AGENTE"
                            MagazzinoNew.CodiceEsterno = TxtCodFornitore.Text
                            Errori._GenericError = "" 'creo il magazzino 
                            MagazzinoNew._inserisci(MagazzinoNew, Errori._GenericError)

                            'ricarico la collection in memoria e poi la combo
                            CARICAMENTODATI.MAG.ANAGRAFICA_MAGAZZINI.CaricaDati(Errori._GenericError)
                            ' Only the receipt combo is rebuilt; the issue combo keeps its earlier
                            ' list.
                            CaricaComboMagazzinoCarico()
                            dvMAgNAZZINO = InfoDataTable.DATI.Anagrafica_Magazzino._DtElencoMagazzini.AsDataView()
                            dvMAgNAZZINO.RowFilter = "CodiceEsterno='" & TxtCodFornitore.Text & "'"
                            ' Reads row 0 of the refreshed filter, so the warehouse just inserted
                            ' must appear after the reload.
                            ComboMagazzinoCarico.SelectedValue = dvMAgNAZZINO(0).Item("id")

                        Else
                            ComboMagazzinoCarico.SelectedValue = dvMAgNAZZINO(0).Item("id")
                        End If

                        TxtFornitore.ButtonCustom.Enabled = True
                        URicerca.Visible = False
                        _InLoading = False

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Skipped while loading. Column keys are compared in upper case, and only quantity or
    ''' unit-price edits recompute the row total and write it back to the table.
    ''' </summary>
    Private Sub iGridBanco_AfterCommitEdit(sender As Object, e As iGAfterCommitEditEventArgs) Handles iGridBanco.AfterCommitEdit


        If _InLoading Then Exit Sub
        Dim curCol As String = sender.CurCell.ColKey.ToString.Trim.ToUpper
        Dim idCol As Integer = sender.CurCell.ColIndex
        Dim idRow As Integer = sender.CurCell.RowIndex

        Select Case curCol

            Case "QTA"
                RicalcolaRiga(idCol, idRow)

            Case "PREZZOUNITARIO"
                RicalcolaRiga(idCol, idRow)


        End Select

    End Sub

    Private Sub iGridBanco_BeforeCommitEdit(sender As Object, e As iGBeforeCommitEditEventArgs) Handles iGridBanco.BeforeCommitEdit

    End Sub


#End Region

End Class
