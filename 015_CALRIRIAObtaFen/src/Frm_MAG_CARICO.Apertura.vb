' Drives the form for adding or modifying a warehouse load (CARICO) against one header id. The
' constructor stores the header id and mode and builds two movement tables from the same schema,
' Load sets the title, and Shown fills the shared cached lookup tables only when missing, binds
' the combos and then clears _InLoading. Document-type code, numbering and causale come from the
' shared document-type view, whose RowFilter each user resets before applying its own. Grid edits
' are copied row by row into the load table, and ControllaValidataInserimento checks the header
' before saving. Option Compare Text makes literal comparisons such as "--" case-insensitive.
Option Compare Text

Imports CALRIRIA.COSTANTI
Imports CALRIRIA.GRIGLIA.UTILITY
Imports CALRIRIA.DATABASE
Imports CALRIRIA.ENTITA
Imports CALRIRIA.DATABASE.Mapping.DATI.MAG
Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.ENTITA.DIZ
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.DIZ
Imports CALRIRIA.DATABASE.Mapping.ALT
Imports CALRIRIA.ENTITA.DATI
Imports CALRIRIA.UTILITY.NUMERO
Imports CALRIRIA.ENTITA.COMMESSA
Imports CALRIRIA.UTILITY.NUMERICHE

Partial Public Class Frm_MAG_CARICO
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Campi"
    Private _TipoTabellaSoggetto As String = "GruppiEditoriali"
    ''' <summary>
    ''' Stays True until Shown has bound every combo, so ScriviCausale ignores the change events
    ''' raised by that binding.
    ''' </summary>
    Private _InLoading As Boolean = True
    ''' <summary>
    ''' Keeps -1 unless the constructor receives a header id.
    ''' </summary>
    Private _IdTestata As Integer = -1
    Private _cMovimenti As MAG_MOVIMENTI_MAG = New MAG_MOVIMENTI_MAG()
    Friend _Esito As Boolean = False
#End Region

#Region "Costruttore"
    Public Sub New(ByVal iidTestata As Integer, ByVal itipoOperazione As CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione)

        ' This call is required by the designer.
        InitializeComponent()
        _IdTestata = iidTestata
        _TipoOperazione = itipoOperazione
        ' GetSchemaSQL is called once per table, so the load and unload tables each come from
        ' their own call; any error text lands in Errori._GenericError.
        _DtMovimentoCARICO = _cMovimenti.GetSchemaSQL(STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)
        _DtMovimentoSCARICO = _cMovimenti.GetSchemaSQL(STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, Errori._GenericError)
    End Sub

#End Region

#Region "Tasti"

    Private Sub Frm_MAG_CARICO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any mode other than insert or modify leaves the designer title unchanged.
        Select Case _TipoOperazione
            Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Inserimento
                Me.Text = "A G G I U N G I   C A R I C O   M A G A Z Z I N O"
            Case CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Modifica
                Me.Text = "M O D I F I C A   C A R I C O   M A G A Z Z I N O"
        End Select


    End Sub

    Private Sub Frm_MAG_CARICO_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' DoEvents lets the wait label and progress bar paint before the blocking loads below run
        ' on the UI thread.
        LabelXWait.Visible = True
        ProgressBar_Caricamento.Visible = True
        Windows.Forms.Application.DoEvents()

        ' Articles are loaded only on first use, while the warehouse decode tables below are
        ' reloaded every time the form is shown.
        If STRUTTURE.InfoDataTable.DATI.Magazzino.Articoli._DtElencoArticoli Is Nothing Then
            Errori._GenericError = ""
            CARICAMENTODATI.MAG.ARTICOLI.CaricaDati(Errori._GenericError)
        End If

        Errori._GenericError = ""
        CARICAMENTODATI.CNF.DecodificaTabelleMagazzino.CaricaDati(Errori._GenericError)

        caricaComboTipoDoc()

        CaricaComboMagazzini()


        LabelXWait.Visible = False
        ProgressBar_Caricamento.Visible = False
        Windows.Forms.Application.DoEvents()
        ComboMagazzinoCarico.Focus()
        ' The unload warehouse combo is filled but left disabled, so only the load warehouse can
        ' be chosen here.
        Label_magazzinoSCarico.Enabled = False
        ComboMagazzinoScarico.Enabled = False


        _InLoading = False
    End Sub


    Private Sub caricaComboTipoDoc()
        Dim MydtDocumenti As DataTable

        If STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DtElencoDocumenti Is Nothing Then
            CARICAMENTODATI.MAG.TIPO_DOCUMENTI.CaricaDati(Errori._GenericError)
        End If
        STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.RowFilter = ""


        ' Only documents of type ACQUISTO are offered; ToTable copies the filtered rows so the
        ' placeholder insert does not touch the shared table.
        STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.RowFilter = "Tipo = 'ACQUISTO'"
        MydtDocumenti = STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.ToTable()

        ' The placeholder code "--" is what ControllaNumerazioneDoc and
        ' ControllaValidataInserimento treat as no selection.
        Dim row As DataRow = MydtDocumenti.NewRow
        row("codice") = "--"
        row("descrizione") = "-- SELEZIONARE TIPO DOCUMENTO --"
        MydtDocumenti.Rows.InsertAt(row, 0)

        comboTipoDoc.ValueMember = "codice"
        comboTipoDoc.DisplayMember = "DESCRIZIONE"
        comboTipoDoc.DataSource = MydtDocumenti


    End Sub

    Private Sub CaricaComboMagazzini()
        ' Both combos read the same cached view, so it is loaded once before either is bound.
        If STRUTTURE.InfoDataTable.DATI.Anagrafica_Magazzino._DtElencoMagazzini Is Nothing Then
            CARICAMENTODATI.MAG.ANAGRAFICA_MAGAZZINI.CaricaDati(Errori._GenericError)
        End If

        CaricaComboMagazzinoCarico()
        CaricaComboMagazzinoScarico()
    End Sub

    Private Sub CaricaComboMagazzinoCarico()
        Dim dtMagazzini As DataTable = STRUTTURE.InfoDataTable.DATI.Anagrafica_Magazzino._DwElencoMagazzini.ToTable()

        ' The "Selezionare una Voce" row is added only with two or more warehouses; with exactly
        ' one, that warehouse is selected directly.
        If dtMagazzini IsNot Nothing AndAlso dtMagazzini.Rows.Count > 0 AndAlso Not dtMagazzini.Rows.Count = 1 Then
            Dim row As DataRow = dtMagazzini.NewRow
            row("id") = "-1"
            row("descrizione") = "Selezionare una Voce"
            row("FkTipo") = -1
            dtMagazzini.Rows.InsertAt(row, 0)
        End If

        ComboMagazzinoCarico.ValueMember = "id"
        ComboMagazzinoCarico.DisplayMember = "DESCRIZIONE"
        ComboMagazzinoCarico.DataSource = dtMagazzini

        If dtMagazzini IsNot Nothing AndAlso dtMagazzini.Rows.Count = 1 Then
            ComboMagazzinoCarico.SelectedIndex = 0
        Else
            ' Picks the first warehouse whose FkTipo is 0; the placeholder has FkTipo -1, so it is
            ' skipped. With three warehouses whose FkTipo values are 1, 0, 0, the placeholder
            ' takes index 0 and index 2 is selected.
            For i As Integer = 0 To dtMagazzini.Rows.Count - 1
                If dtMagazzini.Rows(i)("Fktipo") = 0 Then
                    ComboMagazzinoCarico.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub CaricaComboMagazzinoScarico()
        Dim dtMagazzini As DataTable = STRUTTURE.InfoDataTable.DATI.Anagrafica_Magazzino._DwElencoMagazzini.ToTable()

        If dtMagazzini IsNot Nothing AndAlso dtMagazzini.Rows.Count > 0 AndAlso Not dtMagazzini.Rows.Count = 1 Then
            Dim row As DataRow = dtMagazzini.NewRow
            row("id") = "-1"
            row("descrizione") = "Selezionare una Voce"
            row("FkTipo") = -1
            dtMagazzini.Rows.InsertAt(row, 0)
        End If

        ComboMagazzinoScarico.ValueMember = "id"
        ComboMagazzinoScarico.DisplayMember = "DESCRIZIONE"
        ComboMagazzinoScarico.DataSource = dtMagazzini

        If dtMagazzini IsNot Nothing AndAlso dtMagazzini.Rows.Count = 1 Then
            ComboMagazzinoScarico.SelectedIndex = 0
        Else
            For i As Integer = 0 To dtMagazzini.Rows.Count - 1
                If dtMagazzini.Rows(i)("Fktipo") = 0 Then
                    ComboMagazzinoScarico.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

#End Region

    Private Sub CaricaRicerca(ByVal idt As DataTable, ByVal iTipoInterfaccia As COSTANTI.Interfacce.TipoTabelle.Gestione)
        Dim ipoint As Point = New Point
        Dim ipointsize As Size = New Size


        ' The grid contents and interface type are set before position and size, which are applied
        ' after the Select below.
        URicerca.SetInterfaccia(idt) = iTipoInterfaccia

        ' Only the registry and subject types and the book search set a position and size. For
        ' any other type, ipoint and ipointsize keep their zero defaults.
        Select Case iTipoInterfaccia
            Case COSTANTI.Interfacce.TipoTabelle.Gestione.Libri
                ipoint.X = PanelInfo.Location.X
                ipoint.Y = 0
                ipointsize.Width = Me.PanelInfo.Width - 20
                ipointsize.Height = Me.Height - 40

            Case COSTANTI.Interfacce.TipoTabelle.Gestione.Anagrafica_Agente, _
                 COSTANTI.Interfacce.TipoTabelle.Gestione.Anagrafica_Vettore, _
                 COSTANTI.Interfacce.TipoTabelle.Gestione.Anagrafica_Fornitori, _
                 COSTANTI.Interfacce.TipoTabelle.Gestione.GruppoEditoriale, _
                 COSTANTI.Interfacce.TipoTabelle.Gestione.Editori, _
                 COSTANTI.Interfacce.TipoTabelle.Gestione.SubAgenti


                ipoint.X = PanelInfo.Location.X
                ipoint.Y = 0

                ipointsize.Width = Me.PanelInfo.Width - 20
                ipointsize.Height = Me.Height - 40

                ' For the registry types the search box starts pre-filtered with whatever is typed
                ' in TxtFornitore.
                URicerca.SetFiltroricerca(Me.TxtFornitore.Text)

        End Select


        URicerca.Location = ipoint
        URicerca.Size = ipointsize

        ' DoEvents before showing the search panel lets pending layout finish; the caret is then
        ' put after the existing filter text.
        Windows.Forms.Application.DoEvents()
        URicerca.Visible = True
        URicerca.txtRicerca.SelectionStart = URicerca.txtRicerca.TextLength
        URicerca.txtRicerca.Focus()
    End Sub

    Private Sub ScriviCausale()
        If _InLoading = True Then Exit Sub
        ' The combo's Text is its displayed description. With number 42 the result reads
        ' "<description> 42 del dd/MM/yyyy  : <trimmed description>".
        TxtCausale.Text = Me.comboTipoDoc.Text + " " + Me.txtNumerazione.Text + " del " & DDataDoc.Value.ToString("dd/MM/yyyy") & "  : " + Me.comboTipoDoc.SelectedItem("Descrizione").ToString().Trim()
    End Sub

    Private Sub RicalcolaRiga(ByVal indiceColonna As Integer, ByVal indiceRiga As Integer)
        ' The column key decides which value changed, and the total is recomputed either way: QTA
        ' 3 and PrezzoUnitario 2.5 give PrezzoTot 7.5.
        Select Case iGridBanco.Rows(indiceRiga).Cells(indiceColonna).ColKey.ToString().Trim().ToUpper
            Case "QTA"
                iGridBanco.Rows(indiceRiga).Cells("PrezzoTot").Value = iGridBanco.Rows(indiceRiga).Cells("QTA").Value * iGridBanco.Rows(indiceRiga).Cells("PrezzoUnitario").Value
                ' The grid row index is used directly as the row index of _DtMovimentoCARICO, so
                ' both must hold the same rows in the same order.
                _DtMovimentoCARICO.Rows(indiceRiga)("PrezzoTot") = iGridBanco.Rows(indiceRiga).Cells("PrezzoTot").Value
                _DtMovimentoCARICO.Rows(indiceRiga)("QTA") = iGridBanco.Rows(indiceRiga).Cells("QTA").Value


            Case "PREZZOUNITARIO"
                iGridBanco.Rows(indiceRiga).Cells("PrezzoTot").Value = iGridBanco.Rows(indiceRiga).Cells("QTA").Value * iGridBanco.Rows(indiceRiga).Cells("PrezzoUnitario").Value
                _DtMovimentoCARICO.Rows(indiceRiga)("PrezzoTot") = iGridBanco.Rows(indiceRiga).Cells("PrezzoTot").Value
                _DtMovimentoCARICO.Rows(indiceRiga)("PrezzoUnitario") = iGridBanco.Rows(indiceRiga).Cells("PrezzoUnitario").Value
        End Select
    End Sub

    Private Sub ControllaNumerazioneDoc(ByVal iCheckScrivi As Boolean)
        ' Automatic numbering runs only when manual numbering is unchecked and its checkbox is
        ' enabled; otherwise the number typed by the user is kept.
        If Check_Doc_Man.Checked = False Then
            If Me.Check_Doc_Man.Enabled = False Then
                Exit Sub
            End If
            '#### Controlliamo se il documento ha la numerazione da flaggare e la numerazione ###
            If comboTipoDoc.SelectedValue = Nothing Then
                Exit Sub
            End If

            Dim CodiceTipoDoc As String = CType(Me.comboTipoDoc.SelectedValue, String)
            If CodiceTipoDoc.Trim = "--" Then
                Exit Sub
            End If

            STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.RowFilter = ""
            ' Single quotes in the code are doubled so the code cannot break the RowFilter
            ' expression. This filter stays on the shared view after return.
            STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti.RowFilter = "CODICE='" + CodiceTipoDoc.Replace("'", "''") + "'"

            ' Reads the last used number from the first matching row; a stored value of 41 puts 42
            ' in txtNumerazione.
            Dim NumerazioneIniziale As Integer = Convert.ToInt32(STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti(0).Item("numerazione").ToString)
            'IncrementiamoNumerazione
            Me.txtNumerazione.Text = NumerazioneIniziale + 1

            ' The causale is rebuilt with the new number; during loading ScriviCausale does
            ' nothing.
            ScriviCausale()

            Dim ipGroupNumerazione As String = STRUTTURE.InfoDataTable.DATI.TipoDocumenti._DwElencoDocumenti(0).Item("GroupNumerazione").ToString
            ' Only with iCheckScrivi True is the counter of the numbering group written through
            ' _UpdateNumerazione; with False the next number is only shown.
            If iCheckScrivi = True Then
                Dim clDiz As CALRIRIA.DATABASE.Mapping.DATI.DIZ.DIZ_TIPODOCUMENTO = New CALRIRIA.DATABASE.Mapping.DATI.DIZ.DIZ_TIPODOCUMENTO
                clDiz._UpdateNumerazione(ipGroupNumerazione, Errori._GenericError)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows a message, focuses the
    ''' offending field and returns False.
    ''' </summary>
    Private Function ControllaValidataInserimento() As Boolean
        'Cliccato salva testata

        If _TipoOperazione = CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Inserimento Then
            ' An id of -1 is the placeholder row added when several warehouses exist.
            If Me.ComboMagazzinoCarico.SelectedItem("id") = -1 Then
                MessageBox.Show("Selezionare il Magazzino di Carico", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboMagazzinoCarico.Focus()
                Return False
            End If
        End If


        If _TipoOperazione = CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione.Inserimento Then
            ' An empty code or "-1" means no supplier has been chosen.
            If TxtCodFornitore.Text.Trim.Length = 0 OrElse TxtCodFornitore.Text.Trim = "-1" Then
                MessageBox.Show("Selezionare Il Fornitore  ", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtFornitore.Focus()
                Return False
            End If
        End If

        ' This check and the causale check apply in both insert and modify mode.
        If Me.comboTipoDoc.SelectedItem("Codice") = "--" Then
            MessageBox.Show("Selezionare il Tipo Documento ", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.comboTipoDoc.Focus()
            Return False
        End If


        If TxtCausale.Text.Trim.Length = 0 Then
            MessageBox.Show("Inserire una Causale", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TxtCausale.Focus()
            Return False
        End If

        Return True

    End Function

End Class
