' Option Compare Text makes every string comparison in this file case-insensitive, including the
' Select Case in ElaboraSubQueryTipoScuola and the checks of Errori._GenericError against an empty
' string. The form lets the user pick a sub-agent, shows the schools already in that sub-agent's
' zone next to the schools still available, totals first-year and third-year classes and pupils by
' school type, and deletes a sub-agent. The school-type checkboxes are turned into a comma list
' such as "EE,SU". ElaboraSubQueryTipoScuola maps that list to a filter fragment, which
' ConnettiZonarioAgente and ConnettiElencoScuoleDaAssociare pass to the _cMappaScuola loaders. All
' these methods share _IdSubAgenteSelezionato, Errori._GenericError and WaitManager.
Option Compare Text

Partial Public Class Frm_SubAgente_Zonario_v2
    Inherits DevComponents.DotNetBar.OfficeForm


    'popola la search look up edit dei sub agenti

    Private Sub PopolaSleSubAgente()
        ' Reloads the shared sub-agent list before binding, because the next steps bind the
        ' control directly to the shared _DtSubAgenti table.
        Call CALRIRIA.CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(False)

        ' Old columns are cleared and auto-population is turned off, so the popup shows only the
        ' Denominazione column added below. The editor's value is the row's Id, and its displayed
        ' text is Denominazione.
        Call SLE_SubAgente.Properties.PopupView.Columns.Clear()
        SLE_SubAgente.Properties.ValueMember = "Id"
        SLE_SubAgente.Properties.DisplayMember = "Denominazione"
        SLE_SubAgente.Properties.PopupView.OptionsBehavior.AutoPopulateColumns = False
        SLE_SubAgente.Properties.DataSource = CALRIRIA.STRUTTURE.InfoDataTable.DATI.AgenzieSubAgenti._DtSubAgenti

        ' This is the only column added, and its width is fitted to its content.
        Dim ColDen As DevExpress.XtraGrid.Columns.GridColumn = SLE_SubAgente.Properties.PopupView.Columns.AddField("Denominazione")
        ColDen.Caption = "Sub. Agente"
        ColDen.VisibleIndex = 2
        SLE_SubAgente.Properties.PopupView.CalcColumnBestWidth(ColDen)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the sub-agent's zone rows, archives the sub-agent, reloads
    ''' the shared list, clears the zone grid and sends the sub-agent data to the remote server.
    ''' </summary>
    Private Sub CancellaAgente()
        'EliminaAgente.jpg ed Elimina Zonario Associato

        Dim _Messaggio As String = "Sicuro di volere Eliminare il Sub Agente <b>" + SLE_SubAgente.Text + "</b>?"

        Dim chiave As CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo
        chiave = CALRIRIA.COSTANTI.Interfacce.Messaggio.Tipo.Question


        ' Only a No answer stops the procedure; any other dialog result goes on with the deletion.
        If CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me,
                                                       "Cancellazione Agente",
                                                       _Messaggio,
                                                       chiave) = Windows.Forms.DialogResult.No Then Exit Sub

        ' An open wait form is closed before a new one is shown, so that only one is displayed at
        ' a time.
        If Me.WaitManager.IsSplashFormVisible = True Then Me.WaitManager.CloseWaitForm()
        Me.WaitManager.ShowWaitForm()

        Dim cSubAgente As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE

        ' The shared error text is cleared first, because any non-empty value after the delete is
        ' treated as a failure.
        Errori._GenericError = ""
        Me.WaitManager.SetWaitFormDescription("Cancellazione in Corso")
        ' Steps run in this order. The sub-agent's zone rows are deleted, then the sub-agent is
        ' archived through _storicizzaRipristina, then the shared list is reloaded with True
        ' before the remote sync. Errors land in Errori._GenericError; after the delete and after
        ' the archive a non-empty text is shown to the user and the procedure stops.
        InfoAgenzia._cZonaAgenti._DeleteAll_ByIdSubAgente(_IdSubAgenteSelezionato, Errori._GenericError)
        If Errori._GenericError <> "" Then
            If Me.WaitManager.IsSplashFormVisible = True Then Me.WaitManager.CloseWaitForm()
            MsgBox(Errori._GenericError, MsgBoxStyle.Critical, "Cancellazione Agente")
            Exit Sub
        End If
        Me.WaitManager.SetWaitFormDescription("Storicizzazione in Corso")
        cSubAgente._storicizzaRipristina(_IdSubAgenteSelezionato, True, Errori._GenericError)
        If Errori._GenericError <> "" Then
            If Me.WaitManager.IsSplashFormVisible = True Then Me.WaitManager.CloseWaitForm()
            MsgBox(Errori._GenericError, MsgBoxStyle.Critical, "Cancellazione Agente")
            Exit Sub
        End If
        ' The list is reloaded with True only after a successful archive, so the picker no longer
        ' offers the removed sub-agent.
        CALRIRIA.CARICAMENTODATI.SubAgenti.CaricaTuttiiSubAgenti(True)

        If Me.WaitManager.IsSplashFormVisible = True Then Me.WaitManager.CloseWaitForm()

        ' With id -1, ConnettiZonarioAgente clears the zone grid, disables the delete, associate,
        ' dissociate and print buttons, and returns before using the two filter arguments.
        Call ConnettiZonarioAgente(idAgente:=-1, iQueryTipoScuola:="*", iQueryParitarie:="")
        Me.WaitManager.ShowWaitForm()

        ' The error text is cleared again before the three remote syncs. They run in sequence with
        ' the same agency id and write into the same error variable.
        Errori._GenericError = ""
        Me.WaitManager.SetWaitFormDescription("invio Dati Server Remoto in Corso")
        CALRIRIA.CARICAMENTODATI.CLASSI.REMOTO.AnagraficaSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        CALRIRIA.CARICAMENTODATI.CLASSI.REMOTO.ProvvigioniSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        CALRIRIA.CARICAMENTODATI.CLASSI.REMOTO.ZonarioSubAgenti.InviaSincronizzaAgenti_ToRemoto(InfoAzienda._DatiAziendali.Idagenzia, Errori._GenericError)
        If Me.WaitManager.IsSplashFormVisible = True Then Me.WaitManager.CloseWaitForm()

    End Sub

    ''' <summary>
    ''' Maps a comma list of school types, always built in the order EE, MM, SU, to a filter
    ''' fragment on MappaScuola.tiposcuola. For example, EE and SU checked give "EE,SU", which maps
    ''' to a NOT = 'MM' condition. An empty list and all three types both return "*". A value
    ''' matching no Case returns an empty string.
    ''' </summary>
    Private Function ElaboraSubQueryTipoScuola(iTipoString As String) As String
        Dim Ristmp As String = ""
        Select Case iTipoString
            Case ""
                Ristmp = "*"
            Case "EE" : Ristmp = " MappaScuola.tiposcuola ='EE'"
            Case "MM" : Ristmp = " MappaScuola.tiposcuola ='MM'"
            Case "SU" : Ristmp = " NOT MappaScuola.tiposcuola IN ('EE','MM')"
            Case "EE,MM" : Ristmp = "  MappaScuola.tiposcuola IN ('EE','MM')"
            Case "EE,SU" : Ristmp = "  NOT MappaScuola.tiposcuola =('MM')"
            Case "MM,SU" : Ristmp = "  NOT MappaScuola.tiposcuola =('EE')"
            Case "EE,MM,SU" : Ristmp = "*"
        End Select
        Return Ristmp
    End Function

    ''' <summary>
    ''' Refreshes both grids for the selected sub-agent using the current checkbox filters. It does
    ''' nothing while _InLoading is True.
    ''' </summary>
    Private Sub ChiamaCambiaSubAgente()
        If _InLoading = True Then Exit Sub

        If Me.WaitManager.IsSplashFormVisible = True Then Me.WaitManager.CloseWaitForm()
        Me.WaitManager.ShowWaitForm()
        ' Both grids are emptied first, so stale rows from the previous sub-agent are never shown
        ' while loading.
        If Me.uGridZonario.GetRowCount > 0 Then Me.uGridZonario.PulisciGriglia()
        If Me.uGridDaAssegnare.GetRowCount > 0 Then Me.uGridDaAssegnare.PulisciGriglia()


        'crea la stringa della scuola x gli agenti
        Dim queryTipoScuola_DaAssegnare As String = ""
        If CK_EE_DAASSEGNARE.Checked = True Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare & "EE,"
        If CK_MM_DAASSEGNARE.Checked = True Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare & "MM,"
        If CK_SUP_DAASSEGNARE.Checked = True Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare & "SU,"
        ' Drops the trailing comma. For example, "EE,MM," has length 6, and Substring(0, 5) gives
        ' "EE,MM". No spaces are ever appended, so Trim does not change the length.
        If queryTipoScuola_DaAssegnare.Trim.Length > 0 Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare.Substring(0, queryTipoScuola_DaAssegnare.Trim.Length - 1)

        Dim query_Tipo_Scuola_StrCharQue As String = ElaboraSubQueryTipoScuola(queryTipoScuola_DaAssegnare)
        Dim queryParitarieDaassegnare As String = ""
        ' On this path the private-school filter is written on scuolastatale with no leading AND.
        ' checkDaAssociareCambiato builds a tipoIstituto fragment from the same checkboxes
        ' instead. If the first checkbox is unchecked, no private-school filter is applied.
        If ck_PA_Paritarie_DAASSEGNARE.Checked = True Then
            If Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked = True Then
                queryParitarieDaassegnare = "isnull(scuolastatale,1)=1 "
            Else
                queryParitarieDaassegnare = "isnull(scuolastatale,1)=0 "
            End If
        End If


        Dim queryTipoScuola_GiaAssociato As String = ""
        If CK_EE_ZONARIO.Checked = True Then queryTipoScuola_GiaAssociato = queryTipoScuola_GiaAssociato & "EE,"
        If CK_MM_ZONARIO.Checked = True Then queryTipoScuola_GiaAssociato = queryTipoScuola_GiaAssociato & "MM,"
        If CK_SUP_ZONARIO.Checked = True Then queryTipoScuola_GiaAssociato = queryTipoScuola_GiaAssociato & "SU,"
        If queryTipoScuola_GiaAssociato.Trim.Length > 0 Then queryTipoScuola_GiaAssociato = queryTipoScuola_GiaAssociato.Substring(0, queryTipoScuola_GiaAssociato.Trim.Length - 1)

        Dim query_Tipo_Scuola_StrCharQue_zonario As String = ElaboraSubQueryTipoScuola(queryTipoScuola_GiaAssociato)

        Call ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, query_Tipo_Scuola_StrCharQue, queryParitarieDaassegnare)
        ' The zone grid gets an empty private-school filter here, so the ZONARIO private-school
        ' checkboxes take effect only through checkZonarioCambiato.
        Call ConnettiZonarioAgente(_IdSubAgenteSelezionato, query_Tipo_Scuola_StrCharQue_zonario, "")

        ' Printing the list is enabled only when the zone grid holds rows after loading.
        If Me.uGridZonario.GetRowCount > 0 Then
            Me.CmStampElenco_Agente.Enabled = True
        Else
            Me.CmStampElenco_Agente.Enabled = False
        End If


        ' Deleting is allowed only for ids greater than 1, so ids 1, 0 and negative ids cannot be
        ' deleted from this form.
        If _IdSubAgenteSelezionato > 1 Then
            Me.cmdCancellaAgente.Enabled = True
        Else
            Me.cmdCancellaAgente.Enabled = False
        End If

        If Me.WaitManager.IsSplashFormVisible = True Then Me.WaitManager.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' Loads four tables for the sub-agent, binds a distinct list of schools to the zone grid and
    ''' fills the total labels. A negative id only clears the grid and disables the action buttons.
    ''' </summary>
    Private Sub ConnettiZonarioAgente(idAgente As Integer, iQueryTipoScuola As String, iQueryParitarie As String)

        If Me.uGridZonario.GetRowCount > 0 Then Call Me.uGridZonario.PulisciGriglia()

        If idAgente < 0 Then
            Me.cmdCancellaAgente.Enabled = False
            Me.cmdDeassocia.Enabled = False
            Me.cmdAssocia.Enabled = False
            Me.CmStampElenco_Agente.Enabled = False
            Exit Sub
        End If

        Errori._GenericError = ""

        ' When GestioneAgenti is 0, the plain loaders are used. Any other value switches to the
        ' _XMarchio variants, which take an extra False argument and, unlike the plain CL3 and CL4
        ' loaders, also receive the private-school filter.
        If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then


            _DtzonarioAgente = CType(_cMappaScuola._GetMappaScuolaXSubAgenti(idAgente, True, iQueryTipoScuola, iQueryParitarie, False, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError), DataTable)
            _DtZonarioAgente_Cl1 = CType(_cMappaScuola._GetMappaScuolaXSubAgenti(idAgente, True, iQueryTipoScuola, iQueryParitarie, True, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError), DataTable)
            ' The error text is reset between loads. This method itself never reads it, so each
            ' load runs whatever the previous one reported.
            Errori._GenericError = ""
            _DtZonarioAgente_Cl3 = CType(_cMappaScuola._GetMappaScuolaXSubAgentiCL3(idAgente, True, iQueryTipoScuola, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError), DataTable)
            _DtZonarioAgente_Cl4 = CType(_cMappaScuola._GetMappaScuolaXSubAgentiCL4(idAgente, True, iQueryTipoScuola, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError), DataTable)

        Else
            Errori._GenericError = ""


            _DtzonarioAgente = CType(_cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio(idAgente, True, iQueryTipoScuola, iQueryParitarie, False, InfoAzienda._DatiAziendali.GestioneAgenti, False, Errori._GenericError), DataTable)
            Errori._GenericError = ""
            _DtZonarioAgente_Cl1 = CType(_cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio(idAgente, True, iQueryTipoScuola, iQueryParitarie, True, InfoAzienda._DatiAziendali.GestioneAgenti, False, Errori._GenericError), DataTable)
            Errori._GenericError = ""
            _DtZonarioAgente_Cl3 = CType(_cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio_CL3(idAgente, True, iQueryTipoScuola, iQueryParitarie, True, InfoAzienda._DatiAziendali.GestioneAgenti, False, Errori._GenericError), DataTable)
            Errori._GenericError = ""
            _DtZonarioAgente_Cl4 = CType(_cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio_CL4(idAgente, True, iQueryTipoScuola, iQueryParitarie, True, InfoAzienda._DatiAziendali.GestioneAgenti, False, Errori._GenericError), DataTable)
        End If

        ' ToTable with True keeps one row for each distinct combination of these six columns, so
        ' duplicate rows of the same school collapse before binding.
        Dim _dtMappaScuolaDistintaXIdScuola As DataTable = _DtzonarioAgente.AsDataView.ToTable(True, _
                                                                        "CODSEDE", _
                                                                        "codice", _
                                                                       "Nomescuola", _
                                                                       "comune", _
                                                                       "Provincia", _
                                                                       "Paritaria"
                                                                       )
        Me.uGridZonario.SetTipoSelezione = True

        Call Me.uGridZonario.ConnettiGriglieConFiltri(_dtMappaScuolaDistintaXIdScuola, CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.MappaScuola, True)
        Call Me.uGridZonario.ClearSelection()

        ' Every sum starts at 0. Compute returns DBNull when no row matches, and converting that
        ' to Integer throws. The empty Catch then leaves the remaining sums of that block at 0. A
        ' value already computed earlier in the same block keeps its value.
        Dim SommaClassi1EE, SommaClassi1MM, SommaClassi1SU, SommaClassi3SU As Integer
        Dim SommaClassi3EE As Integer
        Dim SommaAlunni1EE, SommaAlunni1MM, SommaAlunni1SU, SommaAlunni3SU As Integer
        Dim SommaAlunni3EE As Integer
        ' The class tables are summed only when the main zone table has rows; otherwise every
        ' label shows 0.
        If _DtzonarioAgente.Rows.Count > 0 Then
            Try
                ' Example: Cl1 rows with Tiposcuola EE and Nclassi1 values 2 and 3 give
                ' SommaClassi1EE = 5.
                SommaClassi1EE = CType(_DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='EE'"), Integer)
                SommaAlunni1EE = CType(_DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='EE'"), Integer)
            Catch ex As Exception
            End Try

            Try
                ' Third-year primary (EE) totals come from the CL4 table, while third-year SU
                ' totals below come from CL3.
                SommaClassi3EE = CType(_DtZonarioAgente_Cl4.Compute("Sum (Nclassi3)", " Tiposcuola='EE'"), Integer)
                SommaAlunni3EE = CType(_DtZonarioAgente_Cl4.Compute("Sum (NAlunni)", " Tiposcuola='EE'"), Integer)
            Catch ex As Exception
            End Try

            Try
                SommaClassi1MM = CType(_DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", " Tiposcuola='MM'"), Integer)
                SommaAlunni1MM = CType(_DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " Tiposcuola='MM'"), Integer)
            Catch ex As Exception
            End Try

            Try
                ' SU means any school type other than EE or MM, the same rule
                ' ElaboraSubQueryTipoScuola uses for "SU".
                SommaClassi1SU = CType(_DtZonarioAgente_Cl1.Compute("Sum (Nclassi1)", "not TipoScuola in ('EE','MM')"), Integer)
                SommaAlunni1SU = CType(_DtZonarioAgente_Cl1.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')"), Integer)
            Catch ex As Exception
            End Try

            Try
                SommaClassi3SU = CType(_DtZonarioAgente_Cl3.Compute("Sum (Nclassi3)", "not TipoScuola in ('EE','MM')"), Integer)
                SommaAlunni3SU = CType(_DtZonarioAgente_Cl3.Compute("Sum (NAlunni)", " not TipoScuola in ('EE','MM')"), Integer)
            Catch ex As Exception
            End Try

        End If

        ' Integer values are assigned directly to Text and depend on implicit conversion.
        Me.tot_Classi1EE.Text = SommaClassi1EE
        Me.tot_Classi3EE.Text = SommaClassi3EE

        Me.tot_Classi1mm.Text = SommaClassi1MM
        Me.tot_Classi1SU.Text = SommaClassi1SU

        Me.tot_Classi3su.Text = SommaClassi3SU


        Me.tot_alunni1EE.Text = SommaAlunni1EE
        Me.tot_alunni3EE.Text = SommaAlunni3EE

        Me.tot_alunni1mm.Text = SommaAlunni1MM
        Me.tot_alunni1su.Text = SommaAlunni1SU

        Me.tot_alunni3su.Text = SommaAlunni3SU


        Dim _dtMappaScuolaDistintaXIdScuolaNew As DataTable = _DtZonarioAgente_Cl1.AsDataView.ToTable(True, "codsede")

    End Sub

    ''' <summary>
    ''' Rebuilds only the zone grid from the ZONARIO checkboxes. Here the private-school filter is
    ''' an AND fragment on tipoIstituto codes: the exclude-all checkbox selects NOT IN, otherwise
    ''' IN.
    ''' </summary>
    Private Sub checkZonarioCambiato()
        Dim queryTipoScuola_DaAssegnare As String = ""
        If CK_EE_ZONARIO.Checked = True Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare & "EE,"
        If CK_MM_ZONARIO.Checked = True Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare & "MM,"
        If CK_SUP_ZONARIO.Checked = True Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare & "SU,"
        Dim queryParitarieZonafrio As String = ""
        If ck_PA_Paritarie_ZONARIO.Checked = True Then
            If Ck_Escludi_Tutte_Paritarie_ZONARIO.Checked = True Then
                queryParitarieZonafrio = queryParitarieZonafrio & " AND   tipoIstituto NOT IN  ('1E','1M','XX')"
            Else
                queryParitarieZonafrio = queryParitarieZonafrio & " AND   tipoIstituto IN  ('1E','1M','XX')"
            End If

        End If

        ' The trailing comma is dropped after the private-school text is built. The two steps are
        ' independent, so their order does not matter.
        If queryTipoScuola_DaAssegnare.Trim.Length > 0 Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare.Substring(0, queryTipoScuola_DaAssegnare.Trim.Length - 1)

        Dim query_Tipo_Scuola_StrCharQue_zonario As String = ElaboraSubQueryTipoScuola(queryTipoScuola_DaAssegnare)
        Call ConnettiZonarioAgente(_IdSubAgenteSelezionato, query_Tipo_Scuola_StrCharQue_zonario, queryParitarieZonafrio)
    End Sub

    ''' <summary>
    ''' Rebuilds only the available-schools grid from the DAASSEGNARE checkboxes, using the same
    ''' tipoIstituto fragment rule as checkZonarioCambiato.
    ''' </summary>
    Private Sub checkDaAssociareCambiato()

        'crea la stringa della scuola x gli agenti
        Dim queryTipoScuola_DaAssegnare As String = ""
        If CK_EE_DAASSEGNARE.Checked = True Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare & "EE,"
        If CK_MM_DAASSEGNARE.Checked = True Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare & "MM,"
        If CK_SUP_DAASSEGNARE.Checked = True Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare & "SU,"

        Dim queryParitarieDaassegnare As String = ""
        If ck_PA_Paritarie_DAASSEGNARE.Checked = True Then
            If Ck_Escludi_Tutte_Paritarie_DAASSEGNARE.Checked = True Then
                queryParitarieDaassegnare = queryParitarieDaassegnare & " AND   tipoIstituto NOT IN  ('1E','1M','XX')"
            Else
                queryParitarieDaassegnare = queryParitarieDaassegnare & " AND   tipoIstituto IN  ('1E','1M','XX')"
            End If

        End If


        If queryTipoScuola_DaAssegnare.Trim.Length > 0 Then queryTipoScuola_DaAssegnare = queryTipoScuola_DaAssegnare.Substring(0, queryTipoScuola_DaAssegnare.Trim.Length - 1)

        Dim query_Tipo_Scuola_StrCharQue As String = ElaboraSubQueryTipoScuola(queryTipoScuola_DaAssegnare)

        Call ConnettiElencoScuoleDaAssociare(_IdSubAgenteSelezionato, query_Tipo_Scuola_StrCharQue, queryParitarieDaassegnare)


    End Sub

    ''' <summary>
    ''' Loads the schools still available for assignment and binds them to uGridDaAssegnare. Every
    ''' loader here is called with id -1 and False, not with idAgente.
    ''' </summary>
    Private Sub ConnettiElencoScuoleDaAssociare(idAgente As Integer, iQueryTipoScuola As String, iQueryPartirarie As String)
        Errori._GenericError = ""
        Dim _DtAgenziaSubAgenteDaAssociare As DataTable

        If InfoAzienda._DatiAziendali.GestioneAgenti = 0 Then
            _DtAgenziaSubAgenteDaAssociare = CType(_cMappaScuola._GetMappaScuolaXSubAgenti_inizioCiclo(-1, False, iQueryTipoScuola, iQueryPartirarie, False, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError), DataTable)

            Dim _DtAgenziaSubAgenteDaAssociare_SOLO_SPEZZONE As Object
            Errori._GenericError = ""
            _DtAgenziaSubAgenteDaAssociare_SOLO_SPEZZONE = _cMappaScuola._GetMappaxsubAgente_Spezzone(-1, False, iQueryTipoScuola, iQueryPartirarie, False, InfoAzienda._DatiAziendali.GestioneAgenti, Errori._GenericError)
            ' Spezzone rows are merged into the main table only when both results exist and the
            ' spezzone result has rows. Its row count is read through late binding, because the
            ' variable is typed Object.
            If Not _DtAgenziaSubAgenteDaAssociare_SOLO_SPEZZONE Is Nothing AndAlso Not _DtAgenziaSubAgenteDaAssociare Is Nothing AndAlso _DtAgenziaSubAgenteDaAssociare_SOLO_SPEZZONE.rows.count > 0 Then _DtAgenziaSubAgenteDaAssociare.Merge(CType(_DtAgenziaSubAgenteDaAssociare_SOLO_SPEZZONE, DataTable))


        Else
            ' On this path no spezzone rows are loaded or merged.
            _DtAgenziaSubAgenteDaAssociare = CType(_cMappaScuola._GetMappaScuolaXSubAgenti_XMarchio(-1, False, iQueryTipoScuola, iQueryPartirarie, False, InfoAzienda._DatiAziendali.GestioneAgenti, False, Errori._GenericError), DataTable)
        End If

        Me.uGridDaAssegnare.SetTipoSelezione = True
        ' The grid is bound with the school-selection layout for this list, and any selection is
        ' cleared afterwards.
        Call Me.uGridDaAssegnare.ConnettiGriglieConFiltri(_DtAgenziaSubAgenteDaAssociare, CALRIRIA.COSTANTI.Interfacce.XtraGrid.TipoMaschera.Gestione.DaAssociareScuolaInizioCiclo, True)


        Dim iNumScuole = _DtAgenziaSubAgenteDaAssociare.AsDataView.ToTable(True, "codsede")
        Call Me.uGridDaAssegnare.ClearSelection()


    End Sub

End Class
