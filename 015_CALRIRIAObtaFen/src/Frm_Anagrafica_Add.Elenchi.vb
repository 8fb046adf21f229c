' Sets up the lookup data and autocomplete sources for the teacher-entry form. Teacher,
' municipality and province tables are cached in the shared InfoDataTable structure and reused
' across calls. Title and subject tables are reloaded into form fields on each call. The
' CaricaDatiGruppoMaterie load must run before PopolaSLECattedre, which binds the table it fills.
' PopolaSLEpresidenze likewise binds the school table that CaricaPresidenze loads, and
' CaricaPresidenze prepends a placeholder row to that table.
Imports CALRIRIA.COSTANTI.TipiDati.Autcompletamento
Imports TipiComuni = CALRIRIA.COSTANTI.TipiDati.Autcompletamento.ObtaFen.Comuni.Tipo
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.ObtaFen.Autcompletamemto
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports CALRIRIA.ENTITA
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.ARCHIVI.ANAGRAFICADOCENTE
Imports CALRIRIA.DATABASE.Mapping.CMS
Imports CALRIRIA.DATABASE.Mapping.CMS.DIZ
Imports CALRIRIA.DATABASE.Mapping.ARCHIVI.TITOLIDIDATTICI
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.DATABASE.Mapping.DATI

Partial Public Class Frm_Anagrafica_Add
    Inherits OfficeForm

#Region "Dichiarazione Form Grafiche"


#End Region


#Region "Caricamento dati Autocomletamento"


    Private Sub CaricaDatiAutocompletamentoDocenti()
        ' The teacher table is fetched only when the shared cache is empty, so later forms reuse
        ' the first load.
        If STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti Is Nothing Then
            STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti = InfoDocenti._CDocenti._GetRecordMappaIstituti(InfoDocenti._CDocenti, False, "", Errori._GenericError)
        End If
        ' If the load returned Nothing, neither surname nor first-name autocomplete is wired, and
        ' the form still opens.
        If STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti IsNot Nothing Then
            Autcompletamemto.Docenti.GetAutcompletamento(STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti, "COGNOME", Me.Txtcognome)
        End If
        If STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti IsNot Nothing Then
            Autcompletamemto.Docenti.GetAutcompletamento(STRUTTURE.InfoDataTable.DATI.Docenti._DtDocenti, "NOME", Me.txtNome)
        End If

    End Sub
    Private Sub CaricaDatiAutocompletamentoTitoloDocenti()
        ' Unbinding first lets ValueMember and DisplayMember be set before the new table is
        ' attached, so the combo binds once with both members in place.
        DirectCast(Me.ComboTitoloDocenti, ComboBox).DataSource = Nothing
        ' Resets the shared error text so a message left by an earlier call is not read as coming
        ' from this load.
        Errori._GenericError = ""
        Me._cTitoloDocenti = New DIZ_TITOLIDOCENTI
        dtTitoloDocenti = Me._cTitoloDocenti._GetRecord(Me._cTitoloDocenti, False, Errori._GenericError)
        ' The same title table feeds the combo's autocomplete and the free-text box's
        ' autocomplete.
        Autcompletamemto.TitoloDocenti.GetAutcompletamento(Me.dtTitoloDocenti, Me.ComboTitoloDocenti)
        Autcompletamemto.TitoloDocenti.GetAutcompletamento(Me.dtTitoloDocenti, Me.Txt_TitoloDocenti)
        Me.ComboTitoloDocenti.ValueMember = "Descrizione"
        Me.ComboTitoloDocenti.DisplayMember = "Descrizione"
        DirectCast(Me.ComboTitoloDocenti, ComboBox).DataSource = Me.dtTitoloDocenti

        ' Any exception from the preselection is swallowed, leaving the combo on whatever the
        ' binding selected.
        Try
            Me.ComboTitoloDocenti.SelectedValue = 4
        Catch ex As Exception

        End Try

    End Sub

#Region "Autcompletamento dei Comuni"


    Private Sub CaricaDAtiAutoCompletamentoComuni()
        ' The literal 1 is cast to the TipiComuni enum to choose the municipality autocomplete
        ' mode.
        Autcompletamemto.Comuni.GetAutcompletamento(Me.Text_Comune, CType(1, TipiComuni))
        ' Reloads the province list when the cache is missing or has zero rows, so an empty table
        ' is treated like an unloaded one.
        If InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing OrElse _
            InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0 Then
            CaricaAgenzieProvinceElenco()
        End If
        ' The view is rebuilt on every call, so it always wraps the current cached table.
        DwProvince = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.AsDataView
    End Sub

#End Region

    Private Sub CaricaDatiGruppoMaterie()
        Errori._GenericError = ""
        Me._cGruppiMaterie = New TBL_MaterieMinisteriali
        ' Stores the result in DtMaterieMinisteriali, which PopolaSLECattedre binds; call this
        ' first or the popup gets no data.
        DtMaterieMinisteriali = _cGruppiMaterie._GetRecord(Me._cGruppiMaterie, "DESCRI", Errori._GenericError)

    End Sub

#End Region

    Private Sub PopolaSLECattedre()
        ' Clearing the columns and turning off auto-population means repeated calls show only the
        ' two columns added below, never duplicates or every table field.
        Me.SLE_Cattedra.Properties.PopupView.Columns.Clear()

        Me.SLE_Cattedra.Properties.ValueMember = "COD"
        Me.SLE_Cattedra.Properties.DisplayMember = "DESCRI"

        Me.SLE_Cattedra.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False

        Me.SLE_Cattedra.Properties.DataSource = Me.DtMaterieMinisteriali

        Dim colCODICE As DevExpress.XtraGrid.Columns.GridColumn = _
          Me.SLE_Cattedra.Properties.PopupView.Columns.AddField("COD")
        colCODICE.Caption = "Codice"
        colCODICE.VisibleIndex = 0
        colCODICE.Width = 35

        Dim colDESCRIZIONE As DevExpress.XtraGrid.Columns.GridColumn = _
          Me.SLE_Cattedra.Properties.PopupView.Columns.AddField("DESCRI")
        colDESCRIZIONE.Caption = "Cattedra"
        ' VisibleIndex only sets order, so 0 and 2 still place code first and description second.
        colDESCRIZIONE.VisibleIndex = 2


        ' Only the description column is auto-sized; the code column keeps its fixed width of 35.
        Me.SLE_Cattedra.Properties.PopupView.CalcColumnBestWidth(colDESCRIZIONE)
    End Sub

    Private Sub PopolaSLEpresidenze()
        Me.SLE_Presidenza.Properties.PopupView.Columns.Clear()

        Me.SLE_Presidenza.Properties.ValueMember = "CodSede"
        Me.SLE_Presidenza.Properties.DisplayMember = "NomeSede"

        Me.SLE_Presidenza.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False

        ' Binds the shared school table directly, so it must already be loaded, normally by
        ' CaricaPresidenze.
        Me.SLE_Presidenza.Properties.DataSource = InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche

        Dim colCODICE As DevExpress.XtraGrid.Columns.GridColumn = _
          Me.SLE_Presidenza.Properties.PopupView.Columns.AddField("CodSede")
        colCODICE.Caption = "Meccanografico"
        colCODICE.VisibleIndex = 0
        colCODICE.Width = 55

        Dim colDESCRIZIONE As DevExpress.XtraGrid.Columns.GridColumn = _
          Me.SLE_Presidenza.Properties.PopupView.Columns.AddField("NomeSede")
        colDESCRIZIONE.Caption = "Nome Sede"
        colDESCRIZIONE.VisibleIndex = 2


        Me.SLE_Presidenza.Properties.PopupView.CalcColumnBestWidth(colDESCRIZIONE)

    End Sub

    Private Sub CaricaPresidenze()
        CaricaSediScolastiche(Errori._GenericError)
        ' A load error is shown but does not stop the method; autocomplete is still wired with
        ' whatever the table holds.
        If Errori._GenericError.Trim.Length > 0 Then
            MessageBox.Show(Errori._GenericError)
        End If
        Autcompletamemto.SediScolastiche.GetAutcompletamento(InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche, txtCodMeccanografico)
        ' Code-based autocomplete is added only when no teacher code is set, i.e. a new record.
        If _CodiceDocente.Trim.Length = 0 Then
            Autcompletamemto.SediScolastiche.GetAutcompletamentoCodice(InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche, txtCodMeccanografico)
        End If
        ' The placeholder row goes at index 0 after autocomplete is wired, and only when the table
        ' has data.
        If InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche.Rows.Count > 0 Then
            Dim Riga As DataRow = InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche.NewRow
            Riga.Item("CODSEDE") = "XXX"
            Riga.Item("NOMESEDE") = "-- Effettuare Una Scelta -- "
            InfoDataTable.DATI.SediScolatistiche._DtSediScolastiche.Rows.InsertAt(Riga, 0)
        End If


    End Sub

End Class
