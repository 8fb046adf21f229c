' Validates and fills a teacher-entry form. ValidataDati checks the required fields, can generate
' a placeholder tax code from a database counter, and looks up an existing teacher by denomination
' plus the SLE_Cattedra value. DtMappaDocente receives school rows from the two InserisciRigaMappa
' methods and is shown through DwMappaDocente by BindGrigliaIstituti, while BindMappaClassi loads
' class rows for _CodiceDocente, _CodiceFiscale and _CodiceSede into DtClassiDocente for
' IGridMappa. Event handlers react to the school code, look up the municipality to fill province
' and postal code, add titles, and colour timetable cells. Option Compare Text makes every = and
' Select Case string comparison here case-insensitive.
Option Compare Text
Imports CALRIRIA.COSTANTI1
Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.ENTITA
Imports CALRIRIA.ORDINI

Partial Public Class Frm_Anagrafica_Add
  Inherits DevComponents.DotNetBar.OfficeForm


#Region "Private Method"
  ''' <summary>
  ''' Effetua I Controlli dell'Inserimento 
  ''' </summary>
  ''' <returns>Booleano che Identifica eventuali Errori </returns>
  ''' <remarks></remarks>
  Private Function ValidataDati() As Boolean
    ' Each failed check appends one HTML paragraph, so all problems are shown together in a single
    ' alarm at the end instead of one dialog per field.
    Dim ilistMessage As String = "Attenzione i Seguenti Campi Sono obbligatori :<br/>"
    'Cosi Posso Condizionare l'inserimento 
    Dim CondizioneResult As Boolean = True
    'Controllo Se e Valorizzato il tipo Personale
    If String.IsNullOrEmpty(SLE_Cattedra.EditValue) OrElse String.IsNullOrEmpty(SLE_Cattedra.Text) Then
      ' Both the EditValue and the displayed Text must be non-empty, so a value with no visible
      ' text still fails.
      ilistMessage = ilistMessage & "<p> <b>Cattedra</b> Campo obbligatorio</p>"
      CondizioneResult = False
    End If
    ' Trimmed length is used, so a name made only of spaces counts as missing.
    If Txtcognome.Text.Trim.Length = 0 Then
      ilistMessage = ilistMessage & "<p> <b>Cognome</b> Campo obbligatorio</p>"
      CondizioneResult = False
    End If
    If txtNome.Text.Trim.Length = 0 Then
      ilistMessage = ilistMessage & "<p> <b>Nome</b> Campo obbligatorio</p>"
      CondizioneResult = False
    End If
    ' No trimming here, unlike the name checks, so a tax code made only of spaces passes this
    ' test.
    If String.IsNullOrEmpty(Text_CodiceFiscale.Text) Then
      ' Answering No records the field as missing; any other answer generates a placeholder code,
      ' and the form can proceed without a real tax code.
      If CalririaMessageBox.ShowDomanda("Attenzione", "Il Codice Fiscale non puo Essere vuoto.Si desidera Generare un Codice Fittizio?") = Windows.Forms.DialogResult.No Then
        ilistMessage = ilistMessage & "<p> <b>Cod. Fis.</b> Campo obbligatorio</p>"
        CondizioneResult = False
      Else
        Dim c As New Database.Mapping.DATI.CNF.CNF_OPZIONICONTATORI
        ' The counter is incremented before the record is read, so the value taken from row 0
        ' below is the one after the increment.
        c._AggiornaContatoreCFDocenti(_GenericError)
        Dim dtC As DataTable = c._GetRecord(_GenericError)
        ' Example: counter 42 gives "*0000042-" followed by the timestamp; FFF drops trailing zero
        ' fractions, so that part is 14 to 17 digits long.
        Text_CodiceFiscale.Text = "*" + dtC.Rows(0)("ContatoreCFDocenti").ToString.PadLeft(7, "0"c) + "-" + DateTime.Now.ToString("yyyyMMddHHmmssFFF")
      End If
    End If
    'Controllo ma non abitualmente  valorizzo non abitualmente uso il Codice fiscale 
    If _CodiceDocente.Trim.Length = 0 AndAlso Not String.IsNullOrEmpty(SLE_Cattedra.EditValue) Then
      ' Runs only while no teacher code exists yet and SLE_Cattedra has a value; denomination
      ' "ABC" with value "x1" gives the key "ABCX1".
      Dim cheky As String = Text_Denominazione.Text.Trim + SLE_Cattedra.EditValue.ToString().Trim.ToUpper
      Dim NewDoce As New Database.Mapping.DATI.TBL.TBL_DOCENTE(cheky, _GenericError)
      ' A non-empty Codice after construction is treated as an existing teacher with the same key.
      If NewDoce.Codice.Trim.Length > 0 Then
        'Cerco il Collegamneto Con quello Esistente 
        Dim MappaDocente As New Database.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
        ' Searches for a map row that links the found teacher to the school code typed in
        ' txtCodMeccanografico.
        MappaDocente.Codice_Docenti = NewDoce.Codice
        MappaDocente.CodSede_Scuole = txtCodMeccanografico.Text.Trim
        Dim dtMAppaDocente As DataTable = MappaDocente._GetRecord(MappaDocente, False, _GenericError)
        ' No link to this school: the existing teacher code and this school code are adopted, so
        ' later rows attach to that teacher, and validation still passes.
        If dtMAppaDocente.Rows.Count = 0 Then
          'Il Docente puo esistere ma e associato a Un altra Armeccanografico e Non apare Corretto
          _CodiceDocente = NewDoce.Codice
          _CodiceSede = txtCodMeccanografico.Text
          ilistMessage = ilistMessage + "<p> <b>Docente : </b>" + Text_Denominazione.Text + "  Già esistente in un altro Istituto (Cliccare <b>OK</b> Per Continuare)</p>"
          ' This notice is shown here only when all earlier checks passed; otherwise it becomes
          ' part of the final combined alarm.
          If CondizioneResult Then CalririaMessageBox.ShowAllarme("Attenzione", ilistMessage)
        Else
          ' A link to this school already exists, so the entry is a duplicate and validation
          ' fails.
          ilistMessage = ilistMessage & "<p> <b>Codice</b> Già esistente </p>"
          CondizioneResult = False
        End If
      End If
    End If

    ' One combined alarm covers all failures; when validation passes, nothing is shown here.
    If Not CondizioneResult Then
      CalririaMessageBox.ShowAllarme("Attenzione", ilistMessage)
    End If
    Return CondizioneResult
  End Function
  ''' <summary>
  ''' Consente l'Inserimento allvinterno della mappa Docenti 
  ''' </summary>
  ''' <remarks></remarks>
  Private Function InserisciRigaMappaScuola(ByVal isIstitutoPrimario As Boolean, ByVal iCodSede As String,
                                            ByVal InomeSede As String, ByVal iCodiceGruppoMaterie As String,
                                            ByVal iMateria As String) As Boolean
    ' A blank school name adds no row and returns False.
    If InomeSede.Trim.Length = 0 OrElse InomeSede.Trim.Length = 0 Then
      Return False
    End If
    ' A primary insert clears the whole map first. After clearing, the duplicate check below
    ' cannot match, so a primary call with a non-blank name always adds its row.
    If isIstitutoPrimario Then
      'Solo l'Istiuto Primario 
      If DtMappaDocente.Rows.Count > 0 Then
        DtMappaDocente.Rows.Clear()
      End If
    End If
    Dim dw As DataView = DtMappaDocente.AsDataView
    dw.RowFilter = ""
    ' The filter is reset and then set to the school code; an existing row makes the call return
    ' False, with a message only for non-primary inserts.
    dw.RowFilter = "CodSede_Scuole='" + iCodSede + "'"
    If dw.Count > 0 Then
      If Not isIstitutoPrimario Then
        'Per l'istituto Primario Non comparira'
        CalririaMessageBox.ShowInformazione("Attenzione", "Istituto Gia presente in Griglia")
      End If
      Return False
    End If
    'Imposta la Riga 
    Dim nuovariga As DataRow = DtMappaDocente.NewRow
    'ID,Codice_Docenti,CodScuole_Scuole,CodSede_Scuole,Istituto,
    'Cod_Materie,Disciplina,CodiceGruppoMaterie,Materia,
    'Classe,Sezione,CodiceSperim_Mappa,CodiceSpecializ_Mappa,
    'isScuolaPrincipale,TipoIstituto_Scuole
    nuovariga("ID") = -1 'Rappresenta la Nuova Riga 

    ' The row takes the current _CodiceDocente, which may still be empty for a new teacher or may
    ' have been adopted from an existing record by ValidataDati.
    nuovariga("Codice_Docenti") = _CodiceDocente
    nuovariga("CodScuole_Scuole") = ""
    nuovariga("CodSede_Scuole") = iCodSede
    nuovariga("Istituto") = InomeSede
    nuovariga("CodiceGruppoMaterie") = iCodiceGruppoMaterie
    nuovariga("Materia") = iMateria
    ' Classe is stored as DBNull, while the other optional text columns get empty strings.
    nuovariga("Classe") = DBNull.Value
    nuovariga("Sezione") = ""
    nuovariga("TipoIstituto_Scuole") = ""
    nuovariga("CodiceSperim_Mappa") = ""
    nuovariga("CodiceSpecializ_Mappa") = ""
    nuovariga("Cod_Materie") = ""
    nuovariga("Disciplina") = ""
    ' Records whether this row was added as the primary school.
    nuovariga("isScuolaPrincipale") = isIstitutoPrimario
    ' Audit columns take the logged-in user and the current time for both the insert and the
    ' modification stamp.
    nuovariga("IdUtente") = Utente.UtenteConnesso.IdLogin
    nuovariga("Utente") = Utente.UtenteConnesso.Denominazione
    nuovariga("DAtaIns") = Now
    nuovariga("DataMod") = Now
    DtMappaDocente.Rows.Add(nuovariga)
    ' DwMappaDocente is rebuilt so that BindGrigliaIstituti shows the added row.
    DwMappaDocente = DtMappaDocente.AsDataView

    Return True
  End Function
  ''' <summary>
  ''' Adds a non-primary map row without checks: unlike InserisciRigaMappaScuola, it neither rejects
  ''' blank names nor looks for a duplicate school code, it sets no ID, and it leaves the optional
  ''' columns DBNull instead of empty strings.
  ''' </summary>
  Private Sub InserisciRigaMappaScuolaSecondaria(ByVal iCodiceSede As String, ByVal iNomeSede As String, ByVal iCodiceGruppoMaterie As String,
                                                 ByVal iMateria As String)
    'Imposta la Riga 
    Dim nuovariga As DataRow = DtMappaDocente.NewRow
    'ID,Codice_Docenti,CodScuole_Scuole,CodSede_Scuole,Istituto,
    'Cod_Materie,Disciplina,CodiceGruppoMaterie,Materia,
    'Classe,Sezione,CodiceSperim_Mappa,CodiceSpecializ_Mappa,
    'isScuolaPrincipale,TipoIstituto_Scuole

    nuovariga("Codice_Docenti") = _CodiceDocente
    nuovariga("CodScuole_Scuole") = ""
    nuovariga("CodSede_Scuole") = iCodiceSede
    nuovariga("Istituto") = iNomeSede
    nuovariga("CodiceGruppoMaterie") = iCodiceGruppoMaterie
    nuovariga("Materia") = iMateria
    nuovariga("Classe") = DBNull.Value
    nuovariga("Sezione") = ""
    nuovariga("TipoIstituto_Scuole") = DBNull.Value
    nuovariga("CodiceSperim_Mappa") = DBNull.Value
    nuovariga("CodiceSpecializ_Mappa") = DBNull.Value
    nuovariga("Cod_Materie") = DBNull.Value
    nuovariga("Disciplina") = DBNull.Value
    nuovariga("isScuolaPrincipale") = False
    nuovariga("IdUtente") = Utente.UtenteConnesso.IdLogin
    nuovariga("Utente") = Utente.UtenteConnesso.Denominazione
    nuovariga("DAtaIns") = Now
    nuovariga("DataMod") = Now
    DtMappaDocente.Rows.Add(nuovariga)
    DwMappaDocente = DtMappaDocente.AsDataView
  End Sub
  ''' <summary>
  ''' Imposta Le Cols nella griglia 
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub BindGrigliaIstituti()
    ' Nothing to show until a map view exists.
    If DwMappaDocente Is Nothing Then Exit Sub
    'Colonne  
    DwMappaDocente.RowFilter = ""
    ' The filter is cleared first, so the grid gets every map row, reduced to the school code and
    ' name columns.
    dgvIstituti.FillWithData(DwMappaDocente.ToTable(False, "CodSede_Scuole", "Istituto"))
    dgvIstituti.Cols("CodSede_Scuole").Text = "Cod. Scuola"
    dgvIstituti.Cols("CodSede_scuole").AutoWidth()
    dgvIstituti.Cols("Istituto").AutoWidth()
  End Sub
  ''' <summary>
  ''' Classi di un Nuovo  Plesso 
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub BindMappaClassi()
    ' Classes are read from the database only when DtClassiDocente is missing or empty; otherwise
    ' the existing rows are only redisplayed. The load path calls DtClassiDocente.NewRow, so the
    ' table must already have its columns.
    If DtClassiDocente Is Nothing OrElse DtClassiDocente.Rows.Count = 0 Then
      _CMappaDocenteClassi = New Database.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI
      _CMappaDocenteClassi.Codice_Docenti = _CodiceDocente
      _CMappaDocenteClassi.codfis_docenti = _CodiceFiscale
      _CMappaDocenteClassi.CodSede_Scuole = _CodiceSede
      _GenericError = ""
      ' The query filters on teacher code, tax code and school code from the form state and sorts
      ' by Classe and Sezione.
      Dim dtMappe As DataTable = _CMappaDocenteClassi._GetRecord(_CMappaDocenteClassi, "Classe ,Sezione ", False, _GenericError)
      If dtMappe.Rows.Count > 0 Then
        ' Per Classe e Sezione Devo Subito Verificare le Sperimentazione 
        Dim dwCMbinazioni As DataView
        ' The dictionary collapses rows with the same four values: Add throws on a repeated key
        ' and the empty Catch skips it, so only the first row of each combination is kept, and
        ' keys come out in sorted order.
        Dim ListaOrdinati As New SortedDictionary(Of String, String)
        For ix = 0 To dtMappe.Rows.Count - 1
          Try
            ' Key example: Classe 1 and Sezione A with both codes empty give "1#A###".
            ListaOrdinati.Add(dtMappe.Rows(ix)("Classe").ToString + "#" + dtMappe.Rows(ix)("Sezione").ToString + "#" + dtMappe.Rows(ix)("CodiceSperim_Mappa").ToString + "#" + dtMappe.Rows(ix)("CodiceSpecializ_Mappa").ToString + "#", (ix + 1).ToString)
          Catch ex As Exception
          End Try
        Next
        'Creo Le Righe 
        'Nell F.L.1 Ce nella Tabella  Docente  2 Righe Simili Auqneste dovebbero essere accorpate 

        For ix = 0 To ListaOrdinati.Count - 1
          'Controllo se la classe e Stata gia inserita nel datatable Docente classi 
          Dim InsMassivo As Boolean = True
          'Cerco la Riga Orginale e Modifico SE E possibile 
          Dim Chiave As String = ListaOrdinati.Keys(ix).ToString

          ' Rows added earlier in this loop are already in the table, so each key is checked
          ' against the codice column before it is inserted.
          If DtClassiDocente.Rows.Count > 0 Then
            dwCMbinazioni = New DataView(DtClassiDocente)
            dwCMbinazioni.RowFilter = "codice='" + Chiave + "'"
            If dwCMbinazioni.Count > 0 Then
              'Gia esiste Per adesso lo consideriamo doppio 
              'da Verificare Presumibilmemte e un Errore Grave
              InsMassivo = False
            Else
              InsMassivo = True
            End If
          End If
          If InsMassivo Then

            ' A key made only of separators means all four values were empty, so no row is
            ' created.
            If Not Chiave.Trim = "####" Then
              Dim valori() As String = Chiave.Split("#"c)

              'Tipifica Le Classi In validando e Controllando 
              Dim nuovariga As DataRow = DtClassiDocente.NewRow()
              Dim chiaveSper As String = ""

              ' The key is stored trimmed and upper-cased as codice;
              ' ChiamaCancellazioneRigheSelezionate later finds rows by this value.
              nuovariga("codice") = Chiave.Trim.ToUpper

              ' Empty parts become DBNull, so a blank Classe or Sez shows as null, not as empty
              ' text.
              If valori(0).Trim.Length = 0 Then
                nuovariga("Classe") = DBNull.Value
              Else
                nuovariga("Classe") = valori(0)
              End If
              If valori(1).Trim.Length = 0 Then
                nuovariga("Sez") = DBNull.Value
              Else
                nuovariga("Sez") = valori(1)
              End If
              If valori(2).Trim.Length = 0 Then
                nuovariga("CodSperimentazione") = DBNull.Value
              Else
                nuovariga("CodSperimentazione") = valori(2)
                ' A code of "." is stored but left out of the lookup filter.
                If nuovariga("CodSperimentazione").ToString.Trim.Length > 0 AndAlso nuovariga("CodSperimentazione").ToString.Trim <> "." Then
                  chiaveSper = " CodSpe ='" + valori(2).Trim + "'"
                End If
              End If
              If valori(3).Trim.Length = 0 Then
                nuovariga("CodSpecializzazione") = DBNull.Value
              Else
                nuovariga("CodSpecializzazione") = valori(3)
                If nuovariga("CodSpecializzazione").ToString.Trim.Length > 0 AndAlso nuovariga("CodSpecializzazione").ToString.Trim <> "." Then
                  ' Codes X and Y give the filter " CodSpe ='X' AND CodSpr ='Y'"; only one usable
                  ' code gives a single condition.
                  If chiaveSper.Trim.Length > 0 Then
                    chiaveSper = chiaveSper & " AND CodSpr ='" + valori(3).Trim + "'"
                  Else
                    chiaveSper = " CodSpr ='" + valori(3).Trim + "'"
                  End If
                End If
              End If
              'Controllo se e Diverso se no Do' un Filtro 
              If chiaveSper.Trim.Length > 0 Then
                ' The shared combinations view is filtered, and the first match's description
                ' fills TipoSpecializzazine; no match gives an empty string. With no usable codes,
                ' the column is not assigned.
                InfoDataTable.DATI.CombinazioniSprimentazioni._DwCombinazioni.RowFilter = ""
                InfoDataTable.DATI.CombinazioniSprimentazioni._DwCombinazioni.RowFilter = chiaveSper
                If InfoDataTable.DATI.CombinazioniSprimentazioni._DwCombinazioni.Count > 0 Then
                  nuovariga("TipoSpecializzazine") = InfoDataTable.DATI.CombinazioniSprimentazioni._DwCombinazioni(0)("Descrizione").ToString
                Else
                  nuovariga("TipoSpecializzazine") = ""
                End If
              End If
              DtClassiDocente.Rows.Add(nuovariga)
            End If
          End If
        Next
      End If
    End If
    ' The grid is refreshed on both paths, including when the rows were already there.
    IGridMappa.FillWithData(DtClassiDocente, True)
    ' Clears the shared view's filter so that later users of _DwCombinazioni see all rows again.
    InfoDataTable.DATI.CombinazioniSprimentazioni._DwCombinazioni.RowFilter = ""
  End Sub
  ''' <summary>
  ''' Maps timetable text to a background colour: blank or "_" gives white, "F" red, "#" green, and
  ''' anything else navy. Only the first test trims, so " F" is navy, while Option Compare Text
  ''' makes "f" red.
  ''' </summary>
  Private Function CambiaColoreOrario(ByVal IValoreText As String) As System.Drawing.Color
    If IValoreText.Trim.Length = 0 OrElse IValoreText.Trim = "_" Then
      Return Drawing.Color.White
    End If

    If IValoreText = "F" Then
      Return Drawing.Color.Red
    End If
    If IValoreText = "#" Then
      Return Drawing.Color.Green
    End If
    Return Drawing.Color.Navy
  End Function
  ''' <summary>
  ''' AL pulsante Cancella Elimina la Cancellazione 
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub ChiamaCancellazioneRigheSelezionate()
    ' With nothing selected, the user is informed and no row is touched.
    If IGridMappa.SelectedRows.Count = 0 Then
      CalririaMessageBox.ShowInformazione("Attenzione", "nessuna Classe Selezionata Da cancellare")
    Else
      ' The wording follows the count: 3 selected rows give "le 3 Righe selezionate", with the
      ' number in bold.
      If CalririaMessageBox.ShowDomanda("Sicuro", "Sicuro di voler cancellare " & IIf(IGridMappa.SelectedRows.Count = 1, "la ", "le ") & "<b>" & IGridMappa.SelectedRows.Count & "</b>" & IIf(IGridMappa.SelectedRows.Count = 1, " Riga", " Righe") & IIf(IGridMappa.SelectedRows.Count = 1, " selezionata", " selezionate") & " ?") = Windows.Forms.DialogResult.No Then
        Exit Sub
      End If
      ' The first cell of each selected row is read as the codice key, and all keys are collected
      ' before any row is removed.
      Dim Lista As String()
      Erase Lista
      Array.Resize(Lista, IGridMappa.SelectedRows.Count)
      For ix = 0 To IGridMappa.SelectedRows.Count - 1
        Lista(ix) = IGridMappa.SelectedRows(ix).Cells(0).Value
      Next
      For ix = 0 To Lista.Length - 1
        ' Select returns the matching rows and the first one is removed, so each selected code is
        ' expected to exist in DtClassiDocente.
        Dim r As DataRow = DtClassiDocente.Select("codice='" + Lista(ix) + "'")(0)
        DtClassiDocente.Rows.Remove(r)
      Next
      ' The grid is refilled so that it reflects the removals.
      IGridMappa.FillWithData(DtClassiDocente, True)
    End If
  End Sub

#End Region
  Private Sub txtCodMeccanografico_Validated(sender As Object, e As EventArgs) Handles txtCodMeccanografico.Validated
    ' _True holds True, so the second Case matches a true flag.
    Dim _True As Boolean = True
    ' Skipped while the form is loading, when the field is read-only, or when it is blank.
    If _inLoading = True Then Exit Sub
    If txtCodMeccanografico.ReadOnly = True Then Exit Sub
    If txtCodMeccanografico.Text.Trim.Length = 0 Then Exit Sub


    ' ValidaComboPresidenza runs first; each label then shows SI in dark green or NO in red, from
    ' _xAlnerel and _xUsoInterno.
    ValidaComboPresidenza()
    Select Case _xAlnerel
      Case False
        LABEL_PER_ALNEREL.Text = "(*) PER ALNEREL (NO)"
        LABEL_PER_ALNEREL.ForeColor = Drawing.Color.Red
      Case _True
        LABEL_PER_ALNEREL.Text = "(*) PER ALNEREL (SI)"
        LABEL_PER_ALNEREL.ForeColor = Drawing.Color.DarkGreen
    End Select
    Select Case _xUsoInterno
      Case False
        Label_UsoEsclusivo.Text = "(*)  USO INTERNO (NO)"
        Label_UsoEsclusivo.ForeColor = Drawing.Color.Red
      Case _True
        Label_UsoEsclusivo.Text = "(*) USO INTERNO (SI)"
        Label_UsoEsclusivo.ForeColor = Drawing.Color.DarkGreen
    End Select

  End Sub

  Private Sub txtCodMeccanografico_ButtonCustom2Click(sender As Object, e As EventArgs) Handles txtCodMeccanografico.ButtonCustom2Click
    ' Only a confirmed choice (_Esito) copies the chosen code into both the text box and
    ' SLE_Presidenza; the dialog is disposed either way.
    Dim sf As New Frm_Shared_Seleziona_2Campi(CALRIRIA.COSTANTI.Interfacce.TipoTabelle.Gestione.DiagnosiCertificazioni)
    sf.ShowDialog()
    If sf._Esito = True Then
      txtCodMeccanografico.Text = sf._Codice
      SLE_Presidenza.EditValue = sf._Codice
    End If
    sf.Dispose()
  End Sub

  Private Sub Text_Comune_Validated(sender As Object, e As EventArgs) Handles Text_Comune.Validated
    If _inLoading = True Then Exit Sub
    If Text_Comune.Text.Trim.Length = 0 Then Exit Sub
    ' The shared municipality table is loaded on first use.
    If InfoDataTable.DATI.Comuni._DTComuni Is Nothing Then CARICAMENTODATI.Comuni.CaricaComuni()
    InfoDataTable.DATI.Comuni._DwComuni.RowFilter = ""
    ' Exact match on the trimmed name, with single quotes doubled so names containing apostrophes
    ' stay valid in the filter expression.
    InfoDataTable.DATI.Comuni._DwComuni.RowFilter = " Comune ='" + Text_Comune.Text.Trim.Replace("'", "''") + "'"
    ' Handlers that check _inLoading return early while this one fills the province and postal
    ' code; the flag is cleared at the end.
    _inLoading = True
    If InfoDataTable.DATI.Comuni._DwComuni.Count > 0 Then
      _idComuneSelezionato = InfoDataTable.DATI.Comuni._DwComuni(0)("IDComune")
      ' The province list is loaded when it is missing or empty.
      If InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco Is Nothing OrElse InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.Rows.Count = 0 Then
        CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
      End If
      DwProvince = InfoDataTable.DATI.AgenzieProvincia._DtAgenzieProvinceElenco.AsDataView
      DwProvince.RowFilter = ""
      DwProvince.RowFilter = "idProvincia=" & InfoDataTable.DATI.Comuni._DwComuni(0)("IdProvincia")

      ' A province is found: Text_Provincia is filled only if empty and its id is kept. No
      ' province is found: the id becomes -1.
      If DwProvince.Count > 0 Then
        If Text_Provincia.Text.Trim.Length = 0 Then
          Text_Provincia.Text = DwProvince(0)("Provincia")
        End If
        _idProvinciaSelezionato = InfoDataTable.DATI.Comuni._DwComuni(0)("IdProvincia")
      Else
        _idProvinciaSelezionato = -1
      End If
      ' The postal code is filled only when left blank, so a typed value is kept.
      If Text_Cap.Text.Trim.Length = 0 Then
        Text_Cap.Text = InfoDataTable.DATI.Comuni._DwComuni(0)("CAP")
      End If
    Else
      ' Unknown municipality: both ids are set to -1.
      _idProvinciaSelezionato = -1
      _idComuneSelezionato = -1
    End If
    ' The filter is cleared so the shared view is not left restricted.
    InfoDataTable.DATI.Comuni._DwComuni.RowFilter = ""
    _inLoading = False
  End Sub


  Private Sub Txt_TitoloDocenti_ButtonCustom2Click(sender As Object, e As EventArgs) Handles Txt_TitoloDocenti.ButtonCustom2Click
      ' Cancels title entry: the box is cleared and hidden, and the combo and add button are
      ' enabled again.
      Txt_TitoloDocenti.Text = ""
      Txt_TitoloDocenti.Visible = False
      cmdAddTitoloDocenti.Enabled = True
      ComboTitoloDocenti.Enabled = True
      ComboTitoloDocenti.Focus()
  End Sub

  Private Sub Txt_TitoloDocenti_ButtonCustomClick(sender As Object, e As EventArgs) Handles Txt_TitoloDocenti.ButtonCustomClick
    ' A typed title is saved through DIZ_TITOLIDOCENTI; on an error message the box stays visible
    ' for correction. Blank text just closes the entry.
    If Txt_TitoloDocenti.Text.Trim.Length > 0 Then
      _cTitoloDocenti = New Database.Mapping.CMS.DIZ.DIZ_TITOLIDOCENTI
      _cTitoloDocenti.Descrizione = Txt_TitoloDocenti.Text
      _GenericError = ""
      _cTitoloDocenti._inserisci(_cTitoloDocenti, _GenericError)
      If _GenericError.Trim.Length > 0 Then
        CalririaMessageBox.ShowAllarme("Attenzione", _GenericError)
        Exit Sub
      End If
      Txt_TitoloDocenti.Text=""
    End If
    Txt_TitoloDocenti.Visible = False
    cmdAddTitoloDocenti.Enabled = True
    ComboTitoloDocenti.Enabled = True
    ComboTitoloDocenti.Focus()
  End Sub

  Private Sub Txtlun1_TextChanged(sender As Object, e As EventArgs) Handles _
                Txtlun1.TextChanged, Txtlun2.TextChanged, Txtlun3.TextChanged, Txtlun4.TextChanged,
                Txtlun5.TextChanged, Txtlun6.TextChanged, Txtlun7.TextChanged
    ' sender is Object, so .text is resolved late-bound at run time.
    Dim ValoreCella As String = sender.text
    Dim _colore As Drawing.Color = CambiaColoreOrario(ValoreCella)
    ' All seven boxes share this handler; the upper-cased sender name (TXTLUN1 to TXTLUN7) picks
    ' the box to recolour with CambiaColoreOrario.
    Dim _nomeText As String = CType(sender, DevComponents.DotNetBar.Controls.TextBoxX).Name.ToString.ToUpper.Trim
    Select Case _nomeText
      Case "TXTLUN1"
        Txtlun1.BackColor = _colore
      Case "TXTLUN2"
        Txtlun2.BackColor = _colore
      Case "TXTLUN3"
        Txtlun3.BackColor = _colore
      Case "TXTLUN4"
        Txtlun4.BackColor = _colore
      Case "TXTLUN5"
        Txtlun5.BackColor = _colore
      Case "TXTLUN6"
        Txtlun6.BackColor = _colore
      Case "TXTLUN7"
        Txtlun7.BackColor = _colore
    End Select
  End Sub

  Private Sub Txtmar1_TextChanged(sender As Object, e As EventArgs) Handles _
                Txtmar1.TextChanged, Txtmar2.TextChanged, Txtmar3.TextChanged, Txtmar4.TextChanged,
                Txtmar5.TextChanged, Txtmar6.TextChanged, Txtmar7.TextChanged
    Dim ValoreCella As String = sender.text
    Dim _colore As Drawing.Color = CambiaColoreOrario(ValoreCella)
    ' Same scheme for the seven Txtmar boxes, matched by upper-cased name.
    Dim _nomeText As String = CType(sender, DevComponents.DotNetBar.Controls.TextBoxX).Name.ToString.ToUpper.Trim
    Select Case _nomeText

      Case "TXTMAR1"
        Txtmar1.BackColor = _colore
      Case "TXTMAR2"
        Txtmar2.BackColor = _colore
      Case "TXTMAR3"
        Txtmar3.BackColor = _colore
      Case "TXTMAR4"
        Txtmar4.BackColor = _colore
      Case "TXTMAR5"
        Txtmar5.BackColor = _colore
      Case "TXTMAR6"
        Txtmar6.BackColor = _colore
      Case "TXTMAR7"
        Txtmar7.BackColor = _colore
    End Select
  End Sub

  Private Sub Txtmer1_TextChanged(sender As Object, e As EventArgs) Handles _
           Txtmer1.TextChanged, Txtmer2.TextChanged, Txtmer3.TextChanged, Txtmer4.TextChanged,
           Txtmer5.TextChanged, Txtmer6.TextChanged, Txtmer7.TextChanged
    Dim ValoreCella As String = sender.text
    Dim _colore As Drawing.Color = CambiaColoreOrario(ValoreCella)
    ' Same scheme for the seven Txtmer boxes, matched by upper-cased name.
    Dim _nomeText As String = CType(sender, DevComponents.DotNetBar.Controls.TextBoxX).Name.ToString.ToUpper.Trim
    Select Case _nomeText
      Case "TXTMER1"
        Txtmer1.BackColor = _colore
      Case "TXTMER2"
        Txtmer2.BackColor = _colore
      Case "TXTMER3"
        Txtmer3.BackColor = _colore
      Case "TXTMER4"
        Txtmer4.BackColor = _colore
      Case "TXTMER5"
        Txtmer5.BackColor = _colore
      Case "TXTMER6"
        Txtmer6.BackColor = _colore
      Case "TXTMER7"
        Txtmer7.BackColor = _colore
    End Select
  End Sub

End Class
