' Saves a new teacher from the form fields, then the teacher's subject map, class map and weekly
' timetable, and copies each of them to the remote server when one reachability check succeeds.
' The teacher code built from the trimmed name and the subject value is the key that links all the
' later rows. Every step writes its errors into the shared Errori._GenericError string, so each
' step reads it and then clears it before the next step can overwrite it. The local copies run
' inside empty Catch blocks, so their exceptions never reach the user.
Imports DataTable = System.Data.DataTable
Imports CALRIRIA.Errori
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports CALRIRIA.CARICAMENTODATI.Gestione_Caricamento_Dati
Partial Public Class Frm_Anagrafica_Add
    Inherits OfficeForm

    'SETTA I CAMPI;


#Region "INSERISCI DOCENTE"
    ''' <summary>
    ''' Returns only the outcome of the local teacher insert. Errors from the map and the local
    ''' timetable steps are shown, the others cleared or ignored; none of them changes the result.
    ''' </summary>
    Private Function Inserimento() As Boolean
        ' The starting True is replaced by the local teacher insert, and that value is the only
        ' one returned.
        Dim myResult As Boolean = True
        Dim ok_alnerel As Boolean = False
        ' _cDocente is a form field. It is recreated here so that the later sections read Codice
        ' and CodFis from this teacher.
        _cDocente = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Dim _cDocenteRemoto As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE
        Dim myIdDocente As String
        With _cDocente
            Try
                ' When no title is selected, SelectedValue can be Nothing. ToString then throws,
                ' and the Catch stores an empty title.
                .Titolo = ComboTitoloDocenti.SelectedValue.ToString.Trim

            Catch ex As Exception
                .Titolo = ""
            End Try
            ' Sex starts empty and stays empty when neither box is checked. If both are checked,
            ' "F" is kept because it is assigned second.
            .Sesso = ""
            If ck_uomo.Checked = True Then
                .Sesso = "M"
            End If
            If Ck_Donna.Checked = True Then
                .Sesso = "F"
            End If
            .Cognome = Txtcognome.Text.Trim
            .Nome = txtNome.Text.Trim
            .Denominazione = Text_Denominazione.Text
            .Cap = Text_Cap.Text
            .CodFis = Text_CodiceFiscale.Text
            .Comune = Text_Comune.Text
            .Prov = Text_Provincia.Text
            .CodScuole_Scuole = ""
            .Indirizzo = Text_iNDIRIZZO.Text
            .Telefono1 = TxtTelefono1.Text
            .Telefono2 = TxtTelefono2.Text
            .TipoTelefono1 = Text_TipoTelefono1.Text
            .TipoTelefono2 = Text_TipoTelefono2.Text
            .Email = Text_Email.Text
            .Note = Text_Note.Text
            ' ISNote is true only for notes with visible text. A note of "  " trims to length 0
            ' and gives False.
            If .Note.Trim.Length > 0 Then
                .ISNote = True
            Else
                .ISNote = False
            End If
            .GiornoLibero = ComboGiornoLibero.Text
            ' EditValue is read with ToString and no Nothing check, here and in the teacher code
            ' below, so a subject must already be chosen.
            .CodiceGruppoMaterie = SLE_Cattedra.EditValue.ToString
            .Materia = SLE_Cattedra.Text.ToString.Trim
            .xAlnerel = _xAlnerel
            .IdUtente = STRUTTURE.Utente.UtenteConnesso.IdLogin
            .Utente = STRUTTURE.Utente.UtenteConnesso.Denominazione
            ' The server is pinged once here. The ok_alnerel result then decides every later remote
            ' write, so a failed ping keeps this teacher local only and flagged as not updated.
            If _xAlnerel = True AndAlso _xUsoInterno = False Then
                If OVHServer.Raggiungibile() = False Then
                    .isOVHUpdated = False
                    .DataOVHUpdated = Nothing
                    ok_alnerel = False
                Else
                    .isOVHUpdated = True
                    .DataOVHUpdated = Now
                    ok_alnerel = True
                End If
            Else
                'presumo che non dovro mai inserire scuole fatte in casa con questo sistema quindi faccio in modo che nn vada in alnerel;
                .isOVHUpdated = False
                .DataOVHUpdated = Nothing
                ok_alnerel = False
            End If
            ' The code joins the trimmed name and the subject value with no separator. For
            ' example, "ROSSI MARIO" and "A012" give "ROSSI MARIOA012". The fiscal code is not
            ' part of it.
            myIdDocente = Text_Denominazione.Text.Trim & SLE_Cattedra.EditValue.ToString.Trim '6/2/2020 tolgo codFiscale dal codice;
            _cDocente.Codice = myIdDocente
            ' The error string is cleared first, so a message left by an earlier call is not
            ' reported as this insert's error.
            Errori._GenericError = ""

            myResult = _cDocente._inserisci(_cDocente, Errori._GenericError)
            ' The message appears when the insert returns False, and also when it returns True but
            ' still sets an error. Only the return value decides myResult.
            If myResult = False OrElse Errori._GenericError.Trim.Length > 0 Then
                MessageBox.Show(Errori._GenericError)
            End If
        End With

        'MAPPA DOCENTE;
        If Me.DtMappaDocente IsNot Nothing AndAlso Me.DtMappaDocente.Rows.Count > 0 Then
            Errori._GenericError = ""
            ' Every map row is stamped with the new code and fiscal code before saving, so each
            ' row points to this teacher.
            For H As Integer = 0 To Me.DtMappaDocente.Rows.Count - 1
                Me.DtMappaDocente.Rows(H)("Codice_Docenti") = myIdDocente
                Me.DtMappaDocente.Rows(H)("codfis_docenti") = _cDocente.CodFis
            Next H
            Errori._GenericError = ""
            ' Existing map rows for this teacher, fiscal code and school code are deleted first,
            ' so saving again does not duplicate them. The bulk insert runs only when the delete
            ' reported no error.
            _cMappaDocente._Cancella_ByCodiceDocenteCodScuola(myIdDocente, _cDocente.CodFis, txtCodMeccanografico.Text, Errori._GenericError)

            If Errori._GenericError.Trim.Length = 0 Then
                _cMappaDocente._InsertMassivo(Me.DtMappaDocente, Errori._GenericError)
            End If
            ' A single message covers an error from either the delete or the insert.
            If Errori._GenericError.Trim.Length > 0 Then
                MessageBox.Show(Errori._GenericError)
            End If
            Try
                _cMappaDocenteLOCALE._InsertMassivo(Me.DtMappaDocente, Errori._GenericError)
            Catch ex As Exception

            End Try
            Errori._GenericError = ""
            ' ok_alnerel can only be True when _xAlnerel is set and _xUsoInterno is not, so the
            ' remote copy runs only after a successful ping.
            If ok_alnerel = True And _xAlnerel = True Then
                If _xUsoInterno = False Then
                    Errori._GenericError = ""
                    _cMaapaDocenteRemoto._InsertMassivo(Me.DtMappaDocente, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)

                End If
            End If

        End If

        'SALVO LA MAPPA DELLE CLASSI INSIEME AL DOCENTE;
        'UTILIZZERO' LA DTCLASSIDOCENTI DELL'INSERIMENTO MAPPE;

        If Me.DtClassiDocente IsNot Nothing AndAlso Me.DtClassiDocente.Rows.Count > 0 Then
            Dim cDocenteMapClasse As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI
            Dim rDocenteMapClasse As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPACLASSI

            Dim dtClasseDocenteMapp As DataTable = Nothing
            ' _GetSchema is expected to fill the table with the columns of the target table.
            ' NewRow below needs it to be non-Nothing.
            cDocenteMapClasse._GetSchema(dtClasseDocenteMapp, Errori._GenericError)


            ' One row is built for each source row, and the source columns are renamed to target
            ' ones: classe to Classe, sez to Sezione, codMateria to Cod_Materie, and so on.
            For k As Integer = 0 To Me.DtClassiDocente.Rows.Count - 1

                Dim _mrow As DataRow = dtClasseDocenteMapp.NewRow
                ' The id is the loop index, so three classes get ids 0, 1 and 2 on every save.
                _mrow("id") = k
                _mrow("Codice_Docenti") = _cDocente.Codice
                _mrow("Classe") = Me.DtClassiDocente.Rows(k)("classe")
                _mrow("Sezione") = Me.DtClassiDocente.Rows(k)("sez")
                _mrow("CodiceSperim_Mappa") = Me.DtClassiDocente.Rows(k)("codSperimentazione")
                _mrow("CodiceSpecializ_Mappa") = Me.DtClassiDocente.Rows(k)("codSpecializzazione")
                _mrow("Cod_Materie") = Me.DtClassiDocente.Rows(k)("codMateria")
                _mrow("Disciplina") = Me.DtClassiDocente.Rows(k)("Materia")
                _mrow("IdUtente") = STRUTTURE.Utente.UtenteConnesso.IdLogin
                _mrow("Utente") = STRUTTURE.Utente.UtenteConnesso.Denominazione
                _mrow("DAtaIns") = Now
                _mrow("DataMod") = Now
                _mrow("CodSede_scuole") = txtCodMeccanografico.Text
                _mrow("codfis_docenti") = _cDocente.CodFis
                dtClasseDocenteMapp.Rows.Add(_mrow)
            Next k

            ' After the loop this table holds one row for each row of DtClassiDocente, so the
            ' check passes whenever the outer block ran.
            If dtClasseDocenteMapp IsNot Nothing AndAlso dtClasseDocenteMapp.Rows.Count > 0 Then
                Errori._GenericError = ""
                cDocenteMapClasse._InsertMassivo(dtClasseDocenteMapp, Errori._GenericError)
                Try
                    _CMappaDocenteClassiLOCALE._InsertMassivo(dtClasseDocenteMapp, Errori._GenericError)
                Catch ex As Exception

                End Try

                ' The remote class map uses the same ok_alnerel gate as the subject map. Its error
                ' is not displayed.
                Errori._GenericError = ""
                If ok_alnerel = True And _xAlnerel = True Then
                    If _xUsoInterno = False Then
                        rDocenteMapClasse._InsertMassivo(dtClasseDocenteMapp, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                    End If
                End If

            End If


        End If


        'INSERIMENTO DEL DOCENTE NELLA TABELLA DOCENTI ORARIO;
        _cDocenteOrario = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEORARIO
        _cDocenteOrarioRemoto = New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO
        With _cDocenteOrario
            ' Local and remote timetables both use myIdDocente, which is the same key as the
            ' teacher and the maps.
            .Codice_Docenti = myIdDocente

            ' Each day is seven slots, and each slot is followed by "@". A blank slot becomes "_".
            ' For example, Txtlun1 = "3A" with the others empty gives "3A@_@_@_@_@_@_@".
            .CodFis = _cDocente.CodFis
            'lunedi;
            .lun = IIf(Txtlun1.Text.Trim.Length > 0, Txtlun1.Text.Trim, "_") & "@" & IIf(Txtlun2.Text.Trim.Length > 0, Txtlun2.Text.Trim, "_").trim & "@" & IIf(Txtlun3.Text.Trim.Length > 0, Txtlun3.Text.Trim, "_").trim & "@" & IIf(Txtlun4.Text.Trim.Length > 0, Txtlun4.Text.Trim, "_").trim & "@" & IIf(Txtlun5.Text.Trim.Length > 0, Txtlun5.Text.Trim, "_").trim & "@" & IIf(Txtlun6.Text.Trim.Length > 0, Txtlun6.Text.Trim, "_").trim & "@" & IIf(Txtlun7.Text.Trim.Length > 0, Txtlun7.Text.Trim, "_").trim & "@"
            'Martedi;
            .mar = IIf(Txtmar1.Text.Trim.Length > 0, Txtmar1.Text.Trim, "_") & "@" & IIf(Txtmar2.Text.Trim.Length > 0, Txtmar2.Text.Trim, "_").trim & "@" & IIf(Txtmar3.Text.Trim.Length > 0, Txtmar3.Text.Trim, "_").trim & "@" & IIf(Txtmar4.Text.Trim.Length > 0, Txtmar4.Text.Trim, "_").trim & "@" & IIf(Txtmar5.Text.Trim.Length > 0, Txtmar5.Text.Trim, "_").trim & "@" & IIf(Txtmar6.Text.Trim.Length > 0, Txtmar6.Text.Trim, "_").trim & "@" & IIf(Txtmar7.Text.Trim.Length > 0, Txtmar7.Text.Trim, "_").trim & "@"
            'mercoledi;
            .mer = IIf(Txtmer1.Text.Trim.Length > 0, Txtmer1.Text.Trim, "_") & "@" & IIf(Txtmer2.Text.Trim.Length > 0, Txtmer2.Text.Trim, "_").trim & "@" & IIf(Txtmer3.Text.Trim.Length > 0, Txtmer3.Text.Trim, "_").trim & "@" & IIf(Txtmer4.Text.Trim.Length > 0, Txtmer4.Text.Trim, "_").trim & "@" & IIf(Txtmer5.Text.Trim.Length > 0, Txtmer5.Text.Trim, "_").trim & "@" & IIf(Txtmer6.Text.Trim.Length > 0, Txtmer6.Text.Trim, "_").trim & "@" & IIf(Txtmer7.Text.Trim.Length > 0, Txtmer7.Text.Trim, "_").trim & "@"
            'giovedi;
            .gio = IIf(txtGio1.Text.Trim.Length > 0, txtGio1.Text.Trim, "_") & "@" & IIf(txtGio2.Text.Trim.Length > 0, txtGio2.Text.Trim, "_").trim & "@" & IIf(txtGio3.Text.Trim.Length > 0, txtGio3.Text.Trim, "_").trim & "@" & IIf(txtGio4.Text.Trim.Length > 0, txtGio4.Text.Trim, "_").trim & "@" & IIf(txtGio5.Text.Trim.Length > 0, txtGio5.Text.Trim, "_").trim & "@" & IIf(txtGio6.Text.Trim.Length > 0, txtGio6.Text.Trim, "_").trim & "@" & IIf(txtGio7.Text.Trim.Length > 0, txtGio7.Text.Trim, "_").trim & "@"
            'venery;
            .ven = IIf(txtVen1.Text.Trim.Length > 0, txtVen1.Text.Trim, "_") & "@" & IIf(txtVen2.Text.Trim.Length > 0, txtVen2.Text.Trim, "_").trim & "@" & IIf(txtVen3.Text.Trim.Length > 0, txtVen3.Text.Trim, "_").trim & "@" & IIf(txtVen4.Text.Trim.Length > 0, txtVen4.Text.Trim, "_").trim & "@" & IIf(txtVen5.Text.Trim.Length > 0, txtVen5.Text.Trim, "_").trim & "@" & IIf(txtVen6.Text.Trim.Length > 0, txtVen6.Text.Trim, "_").trim & "@" & IIf(txtVen7.Text.Trim.Length > 0, txtVen7.Text.Trim, "_").trim & "@"
            'sabato;
            .Sab = IIf(txtSab1.Text.Trim.Length > 0, txtSab1.Text.Trim, "_") & "@" & IIf(txtSab2.Text.Trim.Length > 0, txtSab2.Text.Trim, "_").trim & "@" & IIf(txtSab3.Text.Trim.Length > 0, txtSab3.Text.Trim, "_").trim & "@" & IIf(txtSab4.Text.Trim.Length > 0, txtSab4.Text.Trim, "_").trim & "@" & IIf(txtSab5.Text.Trim.Length > 0, txtSab5.Text.Trim, "_").trim & "@" & IIf(txtSab6.Text.Trim.Length > 0, txtSab6.Text.Trim, "_").trim & "@" & IIf(txtSab7.Text.Trim.Length > 0, txtSab7.Text.Trim, "_").trim & "@"
            ' The local timetable insert ignores its return value. Only the error string is
            ' checked.
            Errori._GenericError = ""
            _cDocenteOrario._inserisci(_cDocenteOrario, Errori._GenericError)
            ' Any error from the local timetable insert is shown, then cleared.
            If Errori._GenericError.Trim.Length > 0 Then
                MessageBox.Show(Errori._GenericError)
            End If
            Errori._GenericError = ""
            '5/9/2019;
            _cDocenteOrarioRemoto = New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO
            _cDocenteOrarioRemoto.Codice_Docenti = myIdDocente
            _cDocenteOrarioRemoto.CodFis = _cDocente.CodFis

            _cDocenteOrarioRemoto.lun = _cDocenteOrario.lun
            _cDocenteOrarioRemoto.mar = _cDocenteOrario.mar
            _cDocenteOrarioRemoto.mer = _cDocenteOrario.mer
            _cDocenteOrarioRemoto.gio = _cDocenteOrario.gio
            _cDocenteOrarioRemoto.ven = _cDocenteOrario.ven
            _cDocenteOrarioRemoto.Sab = _cDocenteOrario.Sab
            ' At this point the error string is empty whether or not the remote insert below runs.
            ' Any error from that insert is left unread.
            Errori._GenericError = ""


            'SALVATAGGIO IN TABELLA DOCENTI ORARIO DEL MAIN SERVER;


            If ok_alnerel = True And _xAlnerel = True Then
                If _xUsoInterno = False Then
                    Errori._GenericError = ""
                    _cDocenteOrarioRemoto._inserisci(_cDocenteOrarioRemoto, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)

                End If
            End If

            '5/9/2019;

        End With
        ' The last remote step reads this teacher's school-map rows, selected by code alone, and
        ' bulk inserts them on the remote server. This keeps the remote teacher list ready for
        ' later staffing loads.
        If ok_alnerel = True And _xAlnerel = True Then

            If _xUsoInterno = False Then
                Errori._GenericError = ""
                '20-11-2019 : aggiungo chiamata al server di alnerel per sincronizzare docenti in maniera tale che poi quando 
                'chiedo il caricamento degli organico ho gia tutto dentro 
                Dim _TBL_DOCENTE_MAP As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
                _TBL_DOCENTE_MAP.Codice = _cDocente.Codice
                ' The False and "" arguments are passed as they stand. The result is handed on
                ' without a check for Nothing or for zero rows.
                Dim dt_MapIstituiti As DataTable = _cDocente._GetRecordMappaIstituti(_TBL_DOCENTE_MAP, False, "", Errori._GenericError)

                'AGGIORNAMENTO LINE CHIAMATO RIENTRO PORTATILE;
                Errori._GenericError = ""
                _cDocenteRemoto._InsertMassivo(dt_MapIstituiti, STRUTTURE.XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)

            End If

        End If
        ' The remote steps, the maps and the timetable never change this value. It reflects only
        ' the local teacher insert.
        Return myResult
    End Function
#End Region
End Class
