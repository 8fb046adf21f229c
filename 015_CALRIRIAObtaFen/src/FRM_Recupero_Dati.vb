' A form that, once shown, reads the distinct teacher-code and site pairs from the local class map
' and makes sure each pair has matching records: a remote class map, a local and a remote
' teacher-school map, a local and a remote timetable, and a local and a remote teacher registry
' entry, creating placeholder rows where one is missing. LeggicodiciDaAnalizzare must run first,
' because it fills every DataTable and DataView that the Shown loop filters. The Inserisci methods
' write through the mapping classes and add to the form's counters, which the loop shows in
' labels. Errors pass through the shared Errori._GenericError string, which is cleared before most
' calls. Option Compare Text makes VB string comparisons here, such as the sex check and the code
' transcoding, case-insensitive.
Option Compare Text

Public Class frm_Recupero_Dati
    ''' <summary>
    ''' Site list used by InserisciMappaScuola to look up the school name by site code.
    ''' </summary>
    Dim DtElencoSediScolatistiche As DataTable
    Dim DwElencoSediScolastiche As DataView

    ''' <summary>
    ''' Each DataTable is read once in LeggicodiciDaAnalizzare, and its DataView is refiltered for
    ''' every code in the Shown loop. The inserts below do not add rows to these tables.
    ''' </summary>
    Dim DtMappaDocentiScuole As DataTable
    Dim DwMappadocentiScuole As DataView
    Dim DtMappaDocentiScuoleRemote As DataTable
    Dim DwMappadocentiScuoleRemote As DataView
    Dim DtMappaClassiDocenteRemote As DataTable
    Dim DwMappaClassiDocenteRemote As DataView

    Dim DtDocentiOrario As DataTable
    Dim DwDocentiOrario As DataView
    Dim DtDocentiOrarioRemoti As DataTable
    Dim DwDocentiOrarioRemoti As DataView

    Dim DtDocenti As DataTable
    Dim DwDocenti As DataView

    ''' <summary>
    ''' Distinct teacher/site pairs that drive the main loop. Columns CODICE_DOCENTI and
    ''' codsede_scuole are read per row.
    ''' </summary>
    Dim _DtCodiciMappaClassiLettura As DataTable

    ''' <summary>
    ''' Local and remote mapping instances for the same tables. The remote ones take the current
    ''' year and the test-connection flag on every call.
    ''' </summary>
    Dim _CMappaDocentiScuole As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
    Dim _CMappaDocentiScuole_Remoto As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPA

    Dim _CMappaDocenteClassi As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI
    Dim _cMappaDocentiClassi_Remota As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPACLASSI
    Dim _cOrarioDocenti As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEORARIO
    Dim _cOrarioDocentiOVH As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO
    Dim _cDocenti As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE

    ''' <summary>
    ''' Running totals shown in the labels. They are changed both by the Inserisci methods and
    ''' directly by the Shown loop.
    ''' </summary>
    Dim InseritiMappa As Integer = 0
    Dim InseritiMappaClasse As Integer = 0
    Dim inseritiOrario As Integer = 0
    Dim InseritiAnagrafica As Integer = 0

    ''' <summary>
    ''' Runs the whole rebuild on the UI thread as soon as the form appears, then closes the form.
    ''' The repeated Application.DoEvents calls let the labels repaint during the long loop.
    ''' </summary>
    Private Sub Form_Recupero_Dati_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Label_INFOGENERALE.Text = " Lettura Codici Docenti da Analizzare"
        Application.DoEvents()

        LeggicodiciDaAnalizzare()
        Label_NUM_CODICI_DA_ANALIZZARE.Text = _DtCodiciMappaClassiLettura.Rows.Count & " Codici Docenti da Analizzare"
        Label_ANALISI_CODICI_CONTATORE.Text = " ANALISI DEI CODICI 0 SU " & _DtCodiciMappaClassiLettura.Rows.Count
        Application.DoEvents()
        Label_INFOGENERALE.Text = " RICOSTRUZIONE INDICI IN CORSO"
        Application.DoEvents()
        For r = 0 To _DtCodiciMappaClassiLettura.Rows.Count - 1
            Dim mappaLocaleInserita As Boolean = False
            Dim orarioInserito As Boolean = False
            '
            ' Ricerca mappaclasse remota
            '
            DwMappaClassiDocenteRemote.RowFilter = ""
            ' The site's remote class map is checked first. Single quotes are doubled so the
            ' RowFilter literal stays valid, so a code like O'NEIL becomes 'O''NEIL'. The values
            ' are trimmed for the filter but passed untrimmed to the insert.
            DwMappaClassiDocenteRemote.RowFilter = " Codice_Docenti='" & _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString.Replace("'", "''").Trim() & "'" & " and " & "CodSede_scuole='" & _DtCodiciMappaClassiLettura.Rows(r)("codsede_scuole").ToString.Replace("'", "''").Trim() & "'"
            If DwMappaClassiDocenteRemote.Count = 0 Then
                InserisciMappaClassiRemota(_DtCodiciMappaClassiLettura.Rows(r)("codsede_scuole").ToString, _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString)
                Label_MappaClasse.Text = " Aggiornate Mappe Classi " & InseritiMappaClasse
                Application.DoEvents()
            End If
            '
            ' Mappa scuole locale
            '
            DwMappadocentiScuole.RowFilter = ""
            ' The local teacher-school map is checked. If a row is inserted, mappaLocaleInserita
            ' records it so the later steps in this iteration do not repeat the insert.
            DwMappadocentiScuole.RowFilter = " Codice_Docenti='" & _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString.Replace("'", "''").Trim() & "'" & " and " & "CodSede_scuole='" & _DtCodiciMappaClassiLettura.Rows(r)("codsede_scuole").ToString.Replace("'", "''").Trim() & "'"
            If DwMappadocentiScuole.Count = 0 Then
                InserisciMappaScuola(_DtCodiciMappaClassiLettura.Rows(r)("codsede_scuole").ToString, _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString)
                mappaLocaleInserita = True
                Label_MAPPA_INSERITI.Text = " MAPPA INSERITI " & InseritiMappa
                Application.DoEvents()
            End If
            '
            ' Mappa scuole remoto
            '
            DwMappadocentiScuoleRemote.RowFilter = ""
            DwMappadocentiScuoleRemote.RowFilter = " Codice_Docenti='" & _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString.Replace("'", "''").Trim() & "'" & " and " & "CodSede_scuole='" & _DtCodiciMappaClassiLettura.Rows(r)("codsede_scuole").ToString.Replace("'", "''").Trim() & "'"
            ' The remote insert is skipped when the local insert just ran, because
            ' InserisciMappaScuola already sends the same row to the remote table when the remote
            ' view lacks the pair.
            If DwMappadocentiScuoleRemote.Count = 0 AndAlso Not mappaLocaleInserita Then
                InserisciMappaScuolaRemota(_DtCodiciMappaClassiLettura.Rows(r)("codsede_scuole").ToString, _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString)
                Label_MAPPA_INSERITI.Text = " MAPPA INSERITI " & InseritiMappa
                Application.DoEvents()
            End If
            '
            ' Orario Locale
            '
            DwDocentiOrario.RowFilter = ""
            ' The timetable is matched on teacher code alone, while the source rows are distinct
            ' on teacher and site, so one teacher can appear on several iterations.
            DwDocentiOrario.RowFilter = "Codice_Docenti='" & _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString.Replace("'", "''").Trim() & "'"
            If DwDocentiOrario.Count = 0 Then
                InserisciOrario(_DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString)
                orarioInserito = True
                Label_ORARIO_INSERITI.Text = " ORARIO INSERITI  " & inseritiOrario
                Application.DoEvents()
            End If
            '
            ' Anagrafica Locale
            '
            DwDocenti.RowFilter = ""
            DwDocenti.RowFilter = "Codice='" & _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString.Replace("'", "''").Trim() & "'"
            ' When the registry has no teacher with this code, a registry entry is created. Then
            ' the timetable and school map are checked again, guarded by the flags set earlier in
            ' the iteration.
            If DwDocenti.Count = 0 Then
                InseritiAnagrafica += 1
                Label_ANA_INSERITI.Text = " ANAGRAFICA INSERITI  " & InseritiAnagrafica
                Application.DoEvents()
                InserisciDocente(_DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString)
                ' subito dopo inserisco Orario
                DwDocentiOrario.RowFilter = ""
                DwDocentiOrario.RowFilter = "Codice_Docenti='" & _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString.Replace("'", "''").Trim() & "'"
                ' inserisco orario
                DwDocentiOrario.RowFilter = ""
                DwDocentiOrario.RowFilter = "Codice_Docenti='" & _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString.Replace("'", "''").Trim() & "'"
                If DwDocentiOrario.Count = 0 AndAlso Not orarioInserito Then
                    inseritiOrario += 1
                    Label_ORARIO_INSERITI.Text = " ORARIO INSERITI  " & inseritiOrario
                    Application.DoEvents()
                    InserisciOrario(_DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString)
                End If
                ' inserisco Docente
                DwMappadocentiScuole.RowFilter = ""
                DwMappadocentiScuole.RowFilter = " Codice_Docenti='" & _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString.Replace("'", "''").Trim() & "'" & " and " & "CodSede_scuole='" & _DtCodiciMappaClassiLettura.Rows(r)("codsede_scuole").ToString.Replace("'", "''").Trim() & "'"
                If DwMappadocentiScuole.Count = 0 AndAlso Not mappaLocaleInserita Then
                    InseritiMappa += 1
                    Label_MAPPA_INSERITI.Text = " MAPPA INSERITI " & InseritiMappa
                    Application.DoEvents()
                    InserisciMappaScuola(_DtCodiciMappaClassiLettura.Rows(r)("codsede_scuole").ToString, _DtCodiciMappaClassiLettura.Rows(r)("CODICE_DOCENTI").ToString)
                End If

            End If
            ' Progress is refreshed only every 35 codes to limit repaints. With r at 0, 35 and 70,
            ' the label shows 1, 36 and 71.
            If r Mod 35 = 0 Then
                Label_ANALISI_CODICI_CONTATORE.Text = " ANALISI DEI CODICI " & (r + 1) & " SU " & _DtCodiciMappaClassiLettura.Rows.Count
                Application.DoEvents()
            End If
        Next
        MessageBox.Show("ok")
        ' Closing ends ShowDialog; disposing the form inside its own Shown breaks ShowDialog under Mono.
        Me.Close()
    End Sub

#Region "Letture comuni"

    ''' <summary>
    ''' Loads every table the loop needs. The remote reads pass the current year and
    ''' InfoUtente.FlagConnessioneRemotaTest, the same values the remote inserts use.
    ''' </summary>
    Private Sub LeggicodiciDaAnalizzare()
        '
        ' Mappa Classi e codice Docente
        '
        Errori._GenericError = ""
        ' Asks for distinct pairs of teacher code and site from the local class map. The "1=1"
        ' condition places no restriction on the rows.
        _DtCodiciMappaClassiLettura = _CMappaDocenteClassi._GetParametrico("  Distinct CODICE_DOCENTI,codsede_scuole ", "1=1", "", "CODICE_DOCENTI", Errori._GenericError)

        DtMappaDocentiScuole = _CMappaDocentiScuole._GetRecord(_CMappaDocentiScuole, False, Errori._GenericError)
        DwMappadocentiScuole = DtMappaDocentiScuole.AsDataView
        '
        DtMappaClassiDocenteRemote = _cMappaDocentiClassi_Remota._GetRecord(_cMappaDocentiClassi_Remota, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        DwMappaClassiDocenteRemote = DtMappaClassiDocenteRemote.AsDataView
        '
        DtMappaDocentiScuoleRemote = _CMappaDocentiScuole_Remoto._GetRecord(_CMappaDocentiScuole_Remoto, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        DwMappadocentiScuoleRemote = DtMappaDocentiScuoleRemote.AsDataView

        '
        ' Docenti Orario
        '
        DtDocentiOrario = _cOrarioDocenti._GetRecord(_cOrarioDocenti, False, Errori._GenericError)
        DwDocentiOrario = DtDocentiOrario.AsDataView
        '
        DtDocentiOrarioRemoti = _cOrarioDocentiOVH._GetRecord(_cOrarioDocentiOVH, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        DwDocentiOrarioRemoti = DtDocentiOrarioRemoti.AsDataView

        '
        ' Docenti da Analizzare
        '
        DtDocenti = _cDocenti._GetRecordSoloDocenti(_cDocenti, False, "", Errori._GenericError)
        DwDocenti = DtDocenti.AsDataView

        '
        ' Mateire ministeriali
        '
        If STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali Is Nothing Then
            Dim _cMat As New DATABASE.Mapping.DATI.TBL.TBL_MaterieMinisteriali
            STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali = _cMat._GetRecord(_cMat, "", Errori._GenericError)
            STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali = STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DtElencoMaterieMinisteriali.AsDataView
        End If
        '
        ' Sedi scolastiche
        '
        DtElencoSediScolatistiche = InfoSediScolastiche._cSediScolastiche._GetParametrico(" * ", "1=1", "", "", Errori._GenericError)
        DwElencoSediScolastiche = DtElencoSediScolatistiche.AsDataView

    End Sub


#End Region

#Region "inserimento documentale "

    ''' <summary>
    ''' inserisci mappa classe
    ''' </summary>
    ''' <param name="iCodSede"></param>
    ''' <param name="iCodDocente"></param>
    ''' <remarks></remarks>
    Private Sub InserisciMappaClassiRemota(iCodSede As String, iCodDocente As String)
        ' An empty or blank teacher or site code ends the call with no read, no insert and no
        ' change to the counter.
        If iCodDocente.Trim.Length = 0 Or iCodSede.Trim.Length = 0 Then
            Exit Sub
        End If
        '
        Dim cMappaClassiLocale As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI
        cMappaClassiLocale.Codice_Docenti = iCodDocente
        cMappaClassiLocale.CodSede_Scuole = iCodSede

        ' Reads local class-map rows through an instance set to this teacher and site. The
        ' resulting table is copied to the remote table in one bulk insert.
        Dim dt As DataTable = cMappaClassiLocale._GetRecord(cMappaClassiLocale, "", False, Errori._GenericError)
        '
        If dt IsNot Nothing Then
            If dt.Rows.Count > 0 Then
                Errori._GenericError = ""
                _cMappaDocentiClassi_Remota._InsertMassivo(dt, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                ' The Integer length is converted to Boolean, so any non-blank error text counts
                ' as failure. The counter goes up only when the error string is still blank after
                ' the insert.
                If Errori._GenericError.Trim.Length Then
                    Dim s As String = ""
                Else
                    InseritiMappaClasse += 1
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the local teacher-school map rows for this pair to the remote table in one bulk
    ''' insert. InseritiMappa goes up only when no error text is left.
    ''' </summary>
    Private Sub InserisciMappaScuolaRemota(iCodSede As String, iCodDocente As String)

        If iCodDocente.Trim.Length = 0 Or iCodSede.Trim.Length = 0 Then Exit Sub
        '
        Dim cMappaDocenteLocale As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA
        cMappaDocenteLocale.Codice_Docenti = iCodDocente
        cMappaDocenteLocale.CodSede_Scuole = iCodSede

        Dim dt1 As DataTable = cMappaDocenteLocale._GetRecord(cMappaDocenteLocale, False, Errori._GenericError)
        '
        If dt1 IsNot Nothing Then
            If dt1.Rows.Count > 0 Then
                Errori._GenericError = ""
                _CMappaDocentiScuole_Remoto._InsertMassivo(dt1, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                If Errori._GenericError.Trim.Length Then
                    Dim s As String = ""
                Else
                    InseritiMappa += 1
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds one local teacher-school map row from the codes alone, inserts it locally, and pushes
    ''' the same table to the remote side if the remote view lacks the pair.
    ''' </summary>
    Private Sub InserisciMappaScuola(iCodSede As String, ICodDocente As String)


        Dim num As String = ""

        If ICodDocente.Trim.Length = 0 Or iCodSede.Trim.Length = 0 Then
            Exit Sub
        End If

        ' Collects every digit in the teacher code into num, in order. For "ROSSI 10 8004", num is
        ' "108004", which the transcoding below turns into "108187".
        For ff = 0 To ICodDocente.Trim.Length - 1
            If IsNumeric(ICodDocente.Substring(ff, 1)) Then num = num & ICodDocente.Substring(ff, 1).Trim
        Next


        DwElencoSediScolastiche.RowFilter = ""
        DwElencoSediScolastiche.RowFilter = " CodSede='" & iCodSede.Trim & "'"
        '
        ' docente scuola
        '
        Dim db As DataTable = Nothing
        ' _GetSchema fills db with an empty table shaped like the local map, so db must be
        ' assigned there before NewRow is called.
        _CMappaDocentiScuole._GetSchema(db, Errori._GenericError)
        Dim row As DataRow = db.NewRow
        '
        row("ID") = -1
        row("Codice_Docenti") = ICodDocente
        row("CodScuole_Scuole") = ""
        row("CodSede_Scuole") = iCodSede
        row("Istituto") = DwElencoSediScolastiche(0)("nomeSede")

        ' The transcoding runs before the subject lookup, so both the stored CodiceGruppoMaterie
        ' and the description use the rewritten code.
        TrascodificaCodiceGruppoMaterie(num)

        STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali.RowFilter = ""
        STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali.RowFilter = " Cod='" & num.Trim & "'"

        '
        row("CodiceGruppoMaterie") = num
        If STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali.Count > 0 Then
            row("Materia") = STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali(0)("Descri").ToString.Trim()
        Else
            row("Materia") = ""
        End If
        row("Classe") = DBNull.Value
        row("Sezione") = ""
        row("TipoIstituto_Scuole") = ""
        row("CodiceSperim_Mappa") = ""
        row("CodiceSpecializ_Mappa") = ""
        row("Cod_Materie") = ""
        row("Disciplina") = ""
        ' Each row created here is flagged as the teacher's main school.
        row("isScuolaPrincipale") = True
        row("IdUtente") = STRUTTURE.Utente.UtenteConnesso.IdLogin
        row("Utente") = InfoAzienda._DatiAziendali.Idagenzia
        row("DAtaIns") = Now()
        row("DataMod") = Now()
        '
        db.Rows.Add(row)
        Errori._GenericError = ""
        _CMappaDocentiScuole._InsertMassivo(db, Errori._GenericError)
        '

        Errori._GenericError = ""
        DwMappadocentiScuoleRemote.RowFilter = ""
        DwMappadocentiScuoleRemote.RowFilter = " Codice_Docenti='" & ICodDocente.Replace("'", "''").Trim() & "'" & " and " & "CodSede_scuole='" & iCodSede.Replace("'", "''").Trim() & "'"

        If DwMappadocentiScuoleRemote.Count = 0 Then
            Try
                ' non presente allora inserisci in OVH-REMOTO
                _CMappaDocentiScuole_Remoto._InsertMassivo(db, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
            Catch ex As Exception

            End Try

        End If

        If Errori._GenericError.Trim.Length Then
            Dim r As String = ""
        End If
        InseritiMappa += 1
    End Sub

    ''' <summary>
    ''' Creates a placeholder timetable with the same fixed string on every day from Monday to
    ''' Saturday. It writes it locally, and also remotely when the remote timetable view has no row
    ''' for the teacher.
    ''' </summary>
    Private Sub InserisciOrario(iCodDocente As String)

        ' Replaces the form-level instance that LeggicodiciDaAnalizzare used for its read. This is
        ' only harmless because that read has already finished when the loop calls this method.
        _cOrarioDocenti = New DATABASE.Mapping.DATI.TBL.TBL_DOCENTEORARIO
        Dim _cOrarioDocentiREMOTO As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO
        _cOrarioDocenti.Codice_Docenti = iCodDocente
        _cOrarioDocenti.lun = "@@@@@@@"
        _cOrarioDocenti.mar = "@@@@@@@"
        _cOrarioDocenti.mer = "@@@@@@@"
        _cOrarioDocenti.gio = "@@@@@@@"
        _cOrarioDocenti.ven = "@@@@@@@"
        _cOrarioDocenti.Sab = "@@@@@@@"
        Errori._GenericError = ""
        _cOrarioDocenti._inserisci(_cOrarioDocenti, Errori._GenericError)
        '
        ' inserisci orario Remoto
        Errori._GenericError = ""
        DwDocentiOrarioRemoti.RowFilter = ""
        DwDocentiOrarioRemoti.RowFilter = "Codice_Docenti='" & iCodDocente.Trim.Replace("'", "''").ToString.Trim & "'"
        If DwDocentiOrarioRemoti.Count = 0 Then
            _cOrarioDocentiREMOTO = New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO
            _cOrarioDocentiREMOTO.Codice_Docenti = iCodDocente
            ' Every remote day is copied from the local Monday value. All six local days hold the
            ' same string, so the result matches the local row.
            _cOrarioDocentiREMOTO.lun = _cOrarioDocenti.lun
            _cOrarioDocentiREMOTO.mar = _cOrarioDocenti.lun
            _cOrarioDocentiREMOTO.mer = _cOrarioDocenti.lun
            _cOrarioDocentiREMOTO.gio = _cOrarioDocenti.lun
            _cOrarioDocentiREMOTO.ven = _cOrarioDocenti.lun
            _cOrarioDocentiREMOTO.Sab = _cOrarioDocenti.lun
            Errori._GenericError = ""
            Errori._GenericError = ""
            _cOrarioDocentiREMOTO._inserisci(_cOrarioDocentiREMOTO, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)

            If Errori._GenericError.Trim.Length Then
                Dim c As String = ""
            End If
        End If
        ' The counter goes up on every call, whether or not the remote insert ran or failed.
        inseritiOrario += 1
    End Sub

    ''' <summary>
    ''' Creates a registry entry whose name, sex and subject are inferred from the teacher code
    ''' itself. It then reads the entry back and bulk-inserts it into the remote registry.
    ''' </summary>
    Private Sub InserisciDocente(iCodDocente As String)

        Dim num As String = ""

        Dim _cMatDocente As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        Dim Denominazione As String = iCodDocente
        Dim sesso As String = ""
        Dim nome As String = ""
        Dim cognome As String = ""

        For ff = 0 To iCodDocente.Trim.Length - 1
            If IsNumeric(iCodDocente.Substring(ff, 1)) Then num = num & iCodDocente.Substring(ff, 1).Trim
        Next


        ' The digits are removed only where they appear as one contiguous run. "ROSSI MARIO 12"
        ' becomes "ROSSI MARIO", but in "AB1 C2" the run "12" is not found and the text stays as
        ' it is.
        Denominazione = If(num.Length > 0, iCodDocente.Replace(num, ""), iCodDocente).Trim

        ' Splitting on single spaces, the last word is taken as the first name and everything
        ' before it as the surname. "DE LUCA ANNA" gives surname "DE LUCA" and name "ANNA". With
        ' one word, or more than six, both stay empty. A double space creates an empty element and
        ' changes the count.
        Dim spezza = Denominazione.Split(" ")
        Select Case spezza.Length
            Case 2
                cognome = spezza(0)
                nome = spezza(1)

            Case 3
                nome = spezza(2)
                cognome = spezza(0) & " " & spezza(1)

            Case 4
                nome = spezza(3)
                cognome = spezza(0) & " " & spezza(1) & " " & spezza(2)

            Case 5
                nome = spezza(4)
                cognome = spezza(0) & " " & spezza(1) & " " & spezza(2) & " " & spezza(3)

            Case 6
                nome = spezza(5)
                cognome = spezza(0) & " " & spezza(1) & " " & spezza(2) & " " & spezza(3) & " " & spezza(4)
        End Select

        _cMatDocente.Titolo = "Egr. Prof."
        If nome.Trim.Length > 0 Then
            sesso = nome.Substring(nome.Trim.Length - 1, 1)
        End If
        ' Sex is inferred from the last letter of the first name. "ANNA" gives F and "MARIO" gives
        ' M. An empty name also gives M. Under Option Compare Text, a lowercase "a" also counts.
        If sesso = "A" Then
            _cMatDocente.Sesso = "F"
        Else
            _cMatDocente.Sesso = "M"
        End If
        _cMatDocente.Cognome = cognome
        _cMatDocente.Nome = nome
        _cMatDocente.Denominazione = Denominazione
        _cMatDocente.Cap = ""
        _cMatDocente.CodFis = ""
        _cMatDocente.Comune = ""
        _cMatDocente.Prov = ""
        _cMatDocente.CodScuole_Scuole = ""
        _cMatDocente.Indirizzo = ""
        _cMatDocente.Telefono1 = ""
        _cMatDocente.Telefono2 = ""
        _cMatDocente.TipoTelefono1 = ""
        _cMatDocente.TipoTelefono2 = ""
        _cMatDocente.Email = ""
        _cMatDocente.Note = ""
        _cMatDocente.ISNote = False
        _cMatDocente.GiornoLibero = "NON SPECIFICATO"

        TrascodificaCodiceGruppoMaterie(num)
        STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali.RowFilter = ""
        STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali.RowFilter = " Cod='" & num.Trim & "'"
        _cMatDocente.CodiceGruppoMaterie = num
        If STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali.Count > 0 Then
            _cMatDocente.Materia = STRUTTURE.InfoDataTable.DATI.MaterieMinisteriali._DwElencoMaterieMinisteriali(0)("Descri").ToString.Trim
        Else
            _cMatDocente.Materia = ""
        End If

        ' The local entry is marked as already updated on the remote side, with the current time.
        _cMatDocente.xAlnerel = True
        _cMatDocente.IdUtente = STRUTTURE.Utente.UtenteConnesso.IdLogin
        _cMatDocente.Utente = InfoAzienda._DatiAziendali.Idagenzia
        _cMatDocente.isOVHUpdated = True
        _cMatDocente.DataOVHUpdated = Now
        _cMatDocente.Codice = iCodDocente
        Errori._GenericError = ""
        _cMatDocente._inserisci(_cMatDocente, Errori._GenericError)
        ' Reads back the entry just inserted, filtered by its code, so that the remote bulk insert
        ' gets a DataTable with the same columns. The error text from that read is then cleared.
        Dim _cMatDocenteDEL As New DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
        _cMatDocenteDEL.Codice = iCodDocente
        Dim dt = _cMatDocente._GetRecordSoloDocenti(_cMatDocenteDEL, False, "", Errori._GenericError)
        Errori._GenericError = ""

        ' inserisci remoto 
        Dim _cMatDocenteREMOTO As New DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE
        Errori._GenericError = ""
        _cMatDocenteREMOTO._InsertMassivo(dt, Now.Year, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        If Errori._GenericError.Trim.Length Then
            Dim r As String = ""
        End If
    End Sub
#End Region

#Region "trascodifiche"


    ''' <summary>
    ''' Rewrites a single subject-group code in place, through ByRef. Any other value, including an
    ''' empty string, is returned unchanged.
    ''' </summary>
    Public Sub TrascodificaCodiceGruppoMaterie(ByRef iCodiceGruppoMaterie As String)
        If iCodiceGruppoMaterie = "108004" Then
            iCodiceGruppoMaterie = "108187"
        End If
    End Sub

#End Region

End Class
