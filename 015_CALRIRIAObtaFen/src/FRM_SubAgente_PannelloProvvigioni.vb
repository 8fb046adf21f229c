' Commission panel for sub-agents. It refuses to open unless some sub-agent has a zonario, and
' otherwise loads the commission parameters and labels each one's action as ESCLUDI or ABBATTI.
' Load resets the inputs and the selection, then Shown loads the data and clears _InLoading only
' at its very end. ApriRicerca binds a chosen data table to the URicerche search control, places
' and sizes it against txtCodSubAgenzia and the form, then shows it with the caret at the end of
' its filter text. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports CALRIRIA.COSTANTI.Interfacce
Imports CALRIRIA.STRUTTURE.InfoDataTable

Partial Public Class Frm_SubAgente_PannelloProvvigioni
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Starts True and becomes False only after Shown has finished loading; on the early exit for
    ''' no zonario it stays True.
    ''' </summary>
    Dim _InLoading As Boolean = True
    ''' <summary>
    ''' -1 means no sub-agent is selected; Load sets it back to -1.
    ''' </summary>
    Dim _IdSubAgenteSelezionato As Integer = -1

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Load fires before Shown, so these resets happen before any data is loaded.
    ''' </summary>
    Private Sub Frm_SubAgente_PannelloProvvigioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ck_defiscalizzazione.Checked = False
        ck_monomandatario.Checked = False
        ck_trattenuta.Checked = False

        dProvEE.Value = 0
        dProvMM.Value = 0
        dProvSU.Value = 0
        d_Abbattimento.Value = 0

        _IdSubAgenteSelezionato = -1

    End Sub


    Private Sub Frm_SubAgente_PannelloProvvigioni_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        'devo prioma caricare i sub Agenti solo se quelli con zonario
        CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenticonZonario(True)


        ' Both a missing table and an empty one count as having no sub-agent with a zonario.
        If DATI.AgenzieSubAgenti._DtSubAgentiConZonario Is Nothing OrElse DATI.AgenzieSubAgenti._DtSubAgentiConZonario.Rows.Count = 0 Then
            MessageBox.Show("ATTENZIONE !!!Non esiste nessun Agente Con zonario." + vbCrLf + "Inserire Almeno uno Zonario per un Agente per accedere a questa Funzionalita", "attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)


            Me.Dispose()
            Me.Close()

            ' Returning here skips the commission load and leaves _InLoading True.
            Return
        End If

        ' CaricaProvvigioni must come first, because SubAggiungiDettaglioAzione reads
        ' _DtParametriProvvigioni and adds a column to it.
        Call CARICAMENTODATI.SubAgenti.CaricaProvvigioni()
        Call SubAggiungiDettaglioAzione()

        _InLoading = False

    End Sub

    ''' <summary>
    ''' Columns.Add with only a name creates a String column, filled row by row from Azione. For
    ''' example, Azione 1 gives ABBATTI, and any value other than 0 or 1 leaves TipoAzione as
    ''' DBNull.
    ''' </summary>
    Private Sub SubAggiungiDettaglioAzione()
        '-da valori predefinite alle provigioni che sono prresenti sul DB

        DATI.AgenzieSubAgenti._DtParametriProvvigioni.Columns.Add("TipoAzione")


        Dim IX As Integer
        ' With zero rows the loop does not run, and the table just gains an empty TipoAzione
        ' column.
        For IX = 0 To DATI.AgenzieSubAgenti._DtParametriProvvigioni.Rows.Count - 1

            '<COMBO REDDITIVITA Codice="0">ESCLUDI</COMBO>
            '<COMBO REDDITIVITA Codice="1">ABBATTI</COMBO>

            Select Case DATI.AgenzieSubAgenti._DtParametriProvvigioni.Rows(IX)("Azione")

                Case 0
                    DATI.AgenzieSubAgenti._DtParametriProvvigioni.Rows(IX)("TipoAzione") = "ESCLUDI"
                Case 1
                    DATI.AgenzieSubAgenti._DtParametriProvvigioni.Rows(IX)("TipoAzione") = "ABBATTI"

            End Select

        Next

    End Sub

#Region "FUNZIONI"

    ''' <summary>
    ''' Each Case binds a different table and sets the filter; every listed Case uses the same
    ''' position and size.
    ''' </summary>
    Private Sub ApriRicerca(ByVal iTipoRicerca As TipoTabelle.Gestione)

        Dim P As New Point
        Dim S As New Size

        Select Case iTipoRicerca

            ' Only this case pre-fills the filter, taking it from TxtSubAgenzia; the other cases
            ' clear it.
            Case TipoTabelle.Gestione.Filtra_per_SubAgenti

                URicerche.SetInterfaccia(DATI.AgenzieSubAgenti._DtSubAgentiConZonario) = iTipoRicerca

                P.X = txtCodSubAgenzia.Location.X
                P.Y = txtCodSubAgenzia.Location.Y

                ' The control is 10 px narrower and 40 px shorter than the form, so an 800x600
                ' form gives 790x560.
                S.Width = Me.Width - 10
                S.Height = Me.Height - 40

                URicerche.SetFiltroricerca(TxtSubAgenzia.Text)

            Case TipoTabelle.Gestione.Ricerca_Cap


                URicerche.SetInterfaccia(DATI.AgenzieSubAgenti._DtSubAgentiConZonario) = iTipoRicerca

                P.X = txtCodSubAgenzia.Location.X
                P.Y = txtCodSubAgenzia.Location.Y

                S.Width = Me.Width - 10
                S.Height = Me.Height - 40

                URicerche.SetFiltroricerca("")

            Case TipoTabelle.Gestione.FiltraDisciplineByEditoreChiuso, TipoTabelle.Gestione.Modifica


                Dim T As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ADOZIONI
                ' The disciplines table is fetched again on every call with empty arguments, and
                ' errors go to _GenericError.
                Dim Dt As DataTable = T._GetDisciplineAdottate_X_Prov("", "", "", _GenericError)

                URicerche.SetInterfaccia(Dt) = iTipoRicerca

                P.X = txtCodSubAgenzia.Location.X
                P.Y = txtCodSubAgenzia.Location.Y
                S.Width = Me.Width - 10
                S.Height = Me.Height - 40

                URicerche.SetFiltroricerca("")

            Case TipoTabelle.Gestione.Filtra_per_ProvinceFiltratePerAgenzia

                URicerche.SetInterfaccia(DATI.AgenzieProvincia._DtAgenzieProvinceElencoDistint) = iTipoRicerca

                P.X = txtCodSubAgenzia.Location.X
                P.Y = txtCodSubAgenzia.Location.Y

                S.Width = Me.Width - 10
                S.Height = Me.Height - 40
                URicerche.SetFiltroricerca("")

            Case TipoTabelle.Gestione.Filtra_per_EditoreAgenzie

                URicerche.SetInterfaccia(DATI.Editori._DtElencoEditoriAgenzieProvince) = iTipoRicerca

                P.X = txtCodSubAgenzia.Location.X
                P.Y = txtCodSubAgenzia.Location.Y
                S.Width = Me.Width - 10
                S.Height = Me.Height - 40

                URicerche.SetFiltroricerca("")

            Case TipoTabelle.Gestione.Filtra_per_DescrizioneZonario

                ' Agency school types are loaded only if the table has never been created.
                If DATI.TipiScuola._DttTipiScuolaAgenzia Is Nothing Then
                    CARICAMENTODATI.TipiScuola.CaricaDatiAgenzia()
                End If

                URicerche.SetInterfaccia(DATI.TipiScuola._DttTipiScuolaAgenzia) = iTipoRicerca

                P.X = txtCodSubAgenzia.Location.X
                P.Y = txtCodSubAgenzia.Location.Y

                S.Width = Me.Width - 10
                S.Height = Me.Height - 40
                URicerche.SetFiltroricerca("")

            Case TipoTabelle.Gestione.Filtra_per_IsbnAgenzieProvince

                ' Unlike the school-type case, an empty ISBN table also triggers a reload.
                If DATI.CodIsbn._DtCodIsbnAgenzieProvince Is Nothing OrElse DATI.CodIsbn._DtCodIsbnAgenzieProvince.Rows.Count = 0 Then
                    CARICAMENTODATI.Libri.CaricaLibriAgenziaProvincia()
                End If

                URicerche.SetInterfaccia(DATI.CodIsbn._DtCodIsbnAgenzieProvince) = iTipoRicerca

                P.X = txtCodSubAgenzia.Location.X
                P.Y = txtCodSubAgenzia.Location.Y

                S.Width = Me.Width - 10
                S.Height = Me.Height - 40
                URicerche.SetFiltroricerca("")

        End Select

        ' If iTipoRicerca matches no Case, P stays at 0,0 and S at 0x0, and no table is bound.
        URicerche.Location = P
        URicerche.Size = S
        Application.DoEvents()
        URicerche.Visible = True

        ' The caret goes after any pre-filled filter text, so typing adds to it.
        URicerche.txtRicerca.SelectionStart = URicerche.txtRicerca.TextLength
        URicerche.txtRicerca.Focus()


    End Sub

#End Region


End Class
