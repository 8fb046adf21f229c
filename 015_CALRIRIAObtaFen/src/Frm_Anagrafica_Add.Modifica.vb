' Saves the edits made on the teacher form. It builds a teacher record from the form controls and
' updates it, then rewrites the teacher's site mappings, class mappings and weekly schedule. Each
' of these is replaced by deleting the rows for the tax code and site, then bulk-inserting the new
' ones. The LOCALE objects get the same writes, and the OVH remote tables are replaced only when
' the cloud check near the start succeeded. Every call shares Errori._GenericError as its error
' slot, which is cleared before most steps, so only the latest failure text survives.
Imports CALRIRIA.DATABASE
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.DATABASE.Mapping.DATI
Imports System.Data
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX
Imports CALRIRIA.DATABASE.Mapping.OVH
Imports DevComponents.DotNetBar
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.DATABASE.Utility
Imports CALRIRIA.DATABASE.HELPER
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL
Imports CALRIRIA.DATABASE.Mapping.FRAMEWORK
Partial Public Class Frm_Anagrafica_Add
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns the result of the teacher update only. Failures in the mapping, class or schedule
    ''' writes that follow do not change the returned value.
    ''' </summary>
    Private Function Modifica() As Boolean
        Dim isinserito As Boolean = True
        ' Set once by the reachability check and then reused as the gate for every remote write.
        ' Because of this, the server is pinged a single time even though up to four remote tables
        ' are rewritten.
        Dim UpdatedCloud As Boolean = False

        Errori._GenericError = ""
        Dim cDocenteRemoto As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE
        _cDocente = New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTE(_CodiceDocente, Errori._GenericError)
        _cDocente = New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTE

        ' With no title selected, the title falls back on the female checkbox: checked gives the
        ' feminine form, and unchecked (including when no sex is chosen) gives the masculine one.
        If ComboTitoloDocenti.SelectedValue Is Nothing Then
            If Ck_Donna.Checked = True Then
                _cDocente.Titolo = "Gent.ma Prof.ssa"
            Else
                _cDocente.Titolo = "Gent. Prof."
            End If
        Else
            _cDocente.Titolo = ComboTitoloDocenti.SelectedValue.ToString.Trim
        End If

        ' Starts empty so an unset sex is saved as "". If both boxes were checked, "F" would win
        ' because it is assigned last.
        _cDocente.Sesso = ""
        If ck_uomo.Checked = True Then _cDocente.Sesso = "M"
        If Ck_Donna.Checked = True Then _cDocente.Sesso = "F"

        ' The record keeps the code the form was opened with (_CodiceDocente), so the update
        ' targets the existing teacher rather than creating a new code.
        _cDocente.Codice = _CodiceDocente
        _cDocente.Cognome = Txtcognome.Text.Trim
        _cDocente.Nome = txtNome.Text.Trim
        _cDocente.Denominazione = Text_Denominazione.Text
        _cDocente.Cap = Text_Cap.Text

        _cDocente.CodFis = Text_CodiceFiscale.Text
        _cDocente.Comune = Text_Comune.Text
        _cDocente.Prov = Text_Provincia.Text
        _cDocente.CodScuole_Scuole = ""

        _cDocente.xAlnerel = _xAlnerel

        _cDocente.Indirizzo = Text_iNDIRIZZO.Text
        _cDocente.Telefono1 = TxtTelefono1.Text
        _cDocente.Telefono2 = TxtTelefono2.Text


        _cDocente.TipoTelefono1 = Text_TipoTelefono1.Text
        _cDocente.TipoTelefono2 = Text_TipoTelefono2.Text
        _cDocente.Email = Text_Email.Text
        _cDocente.Note = Text_Note.Text
        ' The flag is computed on the trimmed note, but the note itself is stored untrimmed. For
        ' example, "  " gives ISNote = False while still storing the two spaces.
        If _cDocente.Note.Trim.Length > 0 Then
            _cDocente.ISNote = True
        Else
            _cDocente.ISNote = False
        End If
        _cDocente.GiornoLibero = ComboGiornoLibero.SelectedItem.ToString
        ' EditValue holds the subject group code and Text holds the displayed subject name, so the
        ' same lookup control fills two fields.
        _cDocente.CodiceGruppoMaterie = SLE_Cattedra.EditValue.ToString()
        _cDocente.Materia = SLE_Cattedra.Text.ToString.Trim

        _cDocente.IdUtente = UtenteConnesso.IdLogin
        _cDocente.Utente = InfoAzienda._DatiAziendali.Idagenzia
        ' The cloud copy is touched only when _xAlnerel is set and _xUsoInterno is not. One ping
        ' decides UpdatedCloud, and every remote step below depends on it. The record is stamped
        ' as cloud-updated before any remote write runs.
        If _xAlnerel = True AndAlso _xUsoInterno = False Then
            If OVHServer.Raggiungibile() = False Then
                _cDocente.isOVHUpdated = False
                _cDocente.DataOVHUpdated = Nothing
                UpdatedCloud = False
            Else
                _cDocente.isOVHUpdated = True
                _cDocente.DataOVHUpdated = Now
                UpdatedCloud = True
            End If
        Else
            _cDocente.isOVHUpdated = False
            _cDocente.DataOVHUpdated = Nothing
            UpdatedCloud = False
        End If
        Errori._GenericError = ""
        ' On failure the message box is shown, but execution still continues into the mapping and
        ' schedule updates below.
        isinserito = _cDocente._Modifica(_cDocente, Errori._GenericError)
        If isinserito = False OrElse Errori._GenericError.Trim.Length > 0 Then
            MessageBox.Show(Errori._GenericError)
        End If


        ' Skipped entirely when the site-mapping table is missing or empty, in which case the
        ' existing mapping rows are left as they are.
        If Not DtMappaDocente Is Nothing AndAlso DtMappaDocente.Rows.Count > 0 Then
            Errori._GenericError = ""
            ' The hashtable records the first row index seen for each CodSede_scuole. Later rows
            ' with the same site are collected in DA and removed after the loop, so one row per
            ' site survives. For example, rows for sites A, B, A keep rows 0 and 1 and drop row 2.
            Dim hash As New Hashtable
            Dim DA() As DataRow = Nothing
            For j As Integer = 0 To DtMappaDocente.Rows.Count - 1
                DtMappaDocente.Rows(j).Item("Codice_Docenti") = _cDocente.Codice

                ' Both branches add the key when it is new; the empty-table branch just avoids the
                ' lookup for the first row.
                If hash.Count = 0 Then
                    hash.Add(DtMappaDocente.Rows(j).Item("CodSede_scuole"), j)
                Else

                    If hash.ContainsKey(DtMappaDocente.Rows(j).Item("CodSede_scuole")) Then
                        Dim count As Integer = 0
                        If DA Is Nothing Then
                            count = 0
                        Else
                            count = DA.Length
                        End If
                        ' DA grows by one element per duplicate, so it stays Nothing when there
                        ' are no duplicates, which the check after the loop relies on.
                        Array.Resize(DA, count + 1)
                        DA(count) = DtMappaDocente.Rows(j)
                    Else
                        hash.Add(DtMappaDocente.Rows(j).Item("CodSede_scuole"), j)
                    End If

                End If

            Next

            ' Rows are removed only after the loop, because removing them inside it would shift
            ' the indexes that the loop and the hashtable use.
            If Not DA Is Nothing AndAlso DA.Length > 0 Then

                For j As Integer = 0 To DA.Length - 1
                    DtMappaDocente.Rows.Remove(DA(j))
                Next
            End If


            Errori._GenericError = ""
            ' The old mappings are deleted before the insert so that the bulk insert replaces them
            ' rather than adding to them. The tax code is stamped on every row right after this
            ' delete and before any insert.
            _cMappaDocente._Cancella_ByCodiceDocenteCodScuola(_cDocente.Codice, _cDocente.CodFis, _CodiceSede, Errori._GenericError)

            For Z As Integer = 0 To DtMappaDocente.Rows.Count - 1
                DtMappaDocente.Rows(Z).Item("codfis_docenti") = _cDocente.CodFis
            Next

            _cMappaDocente._InsertMassivo(DtMappaDocente, Errori._GenericError)
            ' The LOCALE copy is written inside a Try whose exceptions are ignored, so a failure
            ' there never stops the remote or class steps.
            Try
                _cMappaDocenteLOCALE._Cancella_ByCodiceFiscaleCodScuola(_cDocente.CodFis, _CodiceSede, Errori._GenericError)
                _cMappaDocenteLOCALE._InsertMassivo(DtMappaDocente, Errori._GenericError)
            Catch ex As Exception

            End Try

            Errori._GenericError = ""
            ' Runs only when the cloud check succeeded. It repeats the delete-then-insert on the
            ' remote table, scoped by the global social year and the remote test flag.
            If UpdatedCloud = True AndAlso _xAlnerel = True AndAlso _xUsoInterno = False Then
                Errori._GenericError = ""
                _cMaapaDocenteRemoto._Cancella_ByCodiceFiscale_E_CodSede(_cDocente.CodFis, _CodiceSede, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                _cMaapaDocenteRemoto._InsertMassivo(DtMappaDocente, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
            End If
        End If

        Dim _CMappaDocenteClassiRemoto As New TBL_DOCENTEMAPPACLASSI
        Dim TabellaMappaDocenteClassi As DataTable = Nothing
        ' The schema call is expected to fill TabellaMappaDocenteClassi with the empty class-map
        ' structure. The rows built below depend on it.
        _CMappaDocenteClassi._GetSchema(TabellaMappaDocenteClassi, Errori._GenericError)

        ' When DtClassiDocente is Nothing, no rows are built. The delete below still runs and no
        ' insert follows, which leaves the teacher with no class mappings for this site.
        If Not DtClassiDocente Is Nothing Then
            If DtClassiDocente.Rows.Count > 0 Then
                For X As Integer = 0 To DtClassiDocente.Rows.Count - 1

                    Dim NewRowdtClassiDocente As DataRow = TabellaMappaDocenteClassi.NewRow()
                    ' The id is just the loop position (0, 1, 2, and so on), so it is unique only
                    ' within this batch.
                    NewRowdtClassiDocente("id") = X

                    NewRowdtClassiDocente("Codice_Docenti") = _cDocente.Codice

                    NewRowdtClassiDocente("Classe") = DtClassiDocente.Rows(X).Item("classe")

                    NewRowdtClassiDocente("Sezione") = DtClassiDocente.Rows(X).Item("sez")

                    NewRowdtClassiDocente("CodiceSperim_Mappa") = DtClassiDocente.Rows(X).Item("codSperimentazione")
                    NewRowdtClassiDocente("CodiceSpecializ_Mappa") = DtClassiDocente.Rows(X).Item("codSpecializzazione")
                    NewRowdtClassiDocente("Cod_Materie") = DtClassiDocente.Rows(X).Item("codMateria")


                    NewRowdtClassiDocente("Disciplina") = DtClassiDocente.Rows(X).Item("Materia")
                    NewRowdtClassiDocente("IdUtente") = UtenteConnesso.IdLogin
                    NewRowdtClassiDocente("Utente") = UtenteConnesso.Denominazione

                    NewRowdtClassiDocente("DAtaIns") = Now
                    NewRowdtClassiDocente("DataMod") = Now

                    NewRowdtClassiDocente("CodSede_Scuole") = _CodiceSede
                    NewRowdtClassiDocente("codfis_docenti") = _cDocente.CodFis

                    TabellaMappaDocenteClassi.Rows.Add(NewRowdtClassiDocente)
                Next

            Else

                ' With an empty class list, a single placeholder row is saved with null class,
                ' section, specialisation and subject fields. This keeps one row tying the teacher
                ' to the site.
                Dim NewRowdtClassiDocente As DataRow = TabellaMappaDocenteClassi.NewRow()
                NewRowdtClassiDocente("id") = 0

                NewRowdtClassiDocente("Codice_Docenti") = _cDocente.Codice
                NewRowdtClassiDocente("Classe") = DBNull.Value

                NewRowdtClassiDocente("Sezione") = DBNull.Value

                NewRowdtClassiDocente("CodiceSperim_Mappa") = DBNull.Value
                NewRowdtClassiDocente("CodiceSpecializ_Mappa") = DBNull.Value
                NewRowdtClassiDocente("Cod_Materie") = DBNull.Value
                NewRowdtClassiDocente("Disciplina") = DBNull.Value
                NewRowdtClassiDocente("IdUtente") = UtenteConnesso.IdLogin
                NewRowdtClassiDocente("Utente") = UtenteConnesso.Denominazione
                NewRowdtClassiDocente("DAtaIns") = Now
                NewRowdtClassiDocente("DataMod") = Now

                NewRowdtClassiDocente("CodSede_Scuole") = _CodiceSede
                NewRowdtClassiDocente("codfis_docenti") = _cDocente.CodFis
                TabellaMappaDocenteClassi.Rows.Add(NewRowdtClassiDocente)

            End If

        Else
        End If

        If Not TabellaMappaDocenteClassi Is Nothing Then
            Errori._GenericError = ""
            ' The delete runs even when there are no rows to insert, so an empty table clears the
            ' existing class mappings for this tax code and site.
            _CMappaDocenteClassi._Cancella_ByCodiceFiscale_E_codScuola(_cDocente.CodFis, _CodiceSede, Errori._GenericError)
            If TabellaMappaDocenteClassi.Rows.Count > 0 Then
                _CMappaDocenteClassi._InsertMassivo(TabellaMappaDocenteClassi, Errori._GenericError)
                Try
                    _CMappaDocenteClassiLOCALE._Cancella_ByCodiceFiscale_E_codScuola(_cDocente.CodFis, _CodiceSede, Errori._GenericError)
                    _CMappaDocenteClassiLOCALE._InsertMassivo(TabellaMappaDocenteClassi, Errori._GenericError)
                Catch ex As Exception

                End Try
            End If


            Errori._GenericError = ""
            If UpdatedCloud = True AndAlso _xAlnerel = True AndAlso _xUsoInterno = False Then
                Errori._GenericError = ""
                ' The remote delete also runs regardless of the row count, and the insert is
                ' skipped for an empty table, matching the local behaviour.
                _CMappaDocenteClassiRemoto._Cancella_ByCodiceFiscaleECodScuola(_cDocente.CodFis, _CodiceSede, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                Errori._GenericError = ""
                If TabellaMappaDocenteClassi.Rows.Count > 0 Then
                    _CMappaDocenteClassiRemoto._InsertMassivo(TabellaMappaDocenteClassi, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
                End If
            End If
        End If


        ' A fresh schedule object is built on every save, and the whole week is rewritten from the
        ' text boxes.
        _cDocenteOrario = New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTEORARIO
        _cDocenteOrario.Codice_Docenti = _CodiceDocente
        _cDocenteOrario.CodFis = _cDocente.CodFis


        ' Each day is stored as seven slots, with each slot's trimmed text (or "_" when empty)
        ' followed by "@". For example, Txtlun1 = "8" with the rest empty gives "8@_@_@_@_@_@_@".
        ' Any code reading the schedule has to split on "@" and treat "_" as an empty slot.
        _cDocenteOrario.lun = IIf(Txtlun1.Text.Trim.Length > 0, Txtlun1.Text.Trim, "_") & "@" & IIf(Txtlun2.Text.Trim.Length > 0, Txtlun2.Text.Trim, "_").trim & "@" & IIf(Txtlun3.Text.Trim.Length > 0, Txtlun3.Text.Trim, "_").trim & "@" & IIf(Txtlun4.Text.Trim.Length > 0, Txtlun4.Text.Trim, "_").trim & "@" & IIf(Txtlun5.Text.Trim.Length > 0, Txtlun5.Text.Trim, "_").trim & "@" & IIf(Txtlun6.Text.Trim.Length > 0, Txtlun6.Text.Trim, "_").trim & "@" & IIf(Txtlun7.Text.Trim.Length > 0, Txtlun7.Text.Trim, "_").trim & "@"
        _cDocenteOrario.mar = IIf(Txtmar1.Text.Trim.Length > 0, Txtmar1.Text.Trim, "_") & "@" & IIf(Txtmar2.Text.Trim.Length > 0, Txtmar2.Text.Trim, "_").trim & "@" & IIf(Txtmar3.Text.Trim.Length > 0, Txtmar3.Text.Trim, "_").trim & "@" & IIf(Txtmar4.Text.Trim.Length > 0, Txtmar4.Text.Trim, "_").trim & "@" & IIf(Txtmar5.Text.Trim.Length > 0, Txtmar5.Text.Trim, "_").trim & "@" & IIf(Txtmar6.Text.Trim.Length > 0, Txtmar6.Text.Trim, "_").trim & "@" & IIf(Txtmar7.Text.Trim.Length > 0, Txtmar7.Text.Trim, "_").trim & "@"
        _cDocenteOrario.mer = IIf(Txtmer1.Text.Trim.Length > 0, Txtmer1.Text.Trim, "_") & "@" & IIf(Txtmer2.Text.Trim.Length > 0, Txtmer2.Text.Trim, "_").trim & "@" & IIf(Txtmer3.Text.Trim.Length > 0, Txtmer3.Text.Trim, "_").trim & "@" & IIf(Txtmer4.Text.Trim.Length > 0, Txtmer4.Text.Trim, "_").trim & "@" & IIf(Txtmer5.Text.Trim.Length > 0, Txtmer5.Text.Trim, "_").trim & "@" & IIf(Txtmer6.Text.Trim.Length > 0, Txtmer6.Text.Trim, "_").trim & "@" & IIf(Txtmer7.Text.Trim.Length > 0, Txtmer7.Text.Trim, "_").trim & "@"
        _cDocenteOrario.gio = IIf(txtGio1.Text.Trim.Length > 0, txtGio1.Text.Trim, "_") & "@" & IIf(txtGio2.Text.Trim.Length > 0, txtGio2.Text.Trim, "_").trim & "@" & IIf(txtGio3.Text.Trim.Length > 0, txtGio3.Text.Trim, "_").trim & "@" & IIf(txtGio4.Text.Trim.Length > 0, txtGio4.Text.Trim, "_").trim & "@" & IIf(txtGio5.Text.Trim.Length > 0, txtGio5.Text.Trim, "_").trim & "@" & IIf(txtGio6.Text.Trim.Length > 0, txtGio6.Text.Trim, "_").trim & "@" & IIf(txtGio7.Text.Trim.Length > 0, txtGio7.Text.Trim, "_").trim & "@"
        _cDocenteOrario.ven = IIf(txtVen1.Text.Trim.Length > 0, txtVen1.Text.Trim, "_") & "@" & IIf(txtVen2.Text.Trim.Length > 0, txtVen2.Text.Trim, "_").trim & "@" & IIf(txtVen3.Text.Trim.Length > 0, txtVen3.Text.Trim, "_").trim & "@" & IIf(txtVen4.Text.Trim.Length > 0, txtVen4.Text.Trim, "_").trim & "@" & IIf(txtVen5.Text.Trim.Length > 0, txtVen5.Text.Trim, "_").trim & "@" & IIf(txtVen6.Text.Trim.Length > 0, txtVen6.Text.Trim, "_").trim & "@" & IIf(txtVen7.Text.Trim.Length > 0, txtVen7.Text.Trim, "_").trim & "@"

        _cDocenteOrario.Sab = IIf(txtSab1.Text.Trim.Length > 0, txtSab1.Text.Trim, "_") & "@" & IIf(txtSab2.Text.Trim.Length > 0, txtSab2.Text.Trim, "_").trim & "@" & IIf(txtSab3.Text.Trim.Length > 0, txtSab3.Text.Trim, "_").trim & "@" & IIf(txtSab4.Text.Trim.Length > 0, txtSab4.Text.Trim, "_").trim & "@" & IIf(txtSab5.Text.Trim.Length > 0, txtSab5.Text.Trim, "_").trim & "@" & IIf(txtSab6.Text.Trim.Length > 0, txtSab6.Text.Trim, "_").trim & "@" & IIf(txtSab7.Text.Trim.Length > 0, txtSab7.Text.Trim, "_").trim & "@"


        Errori._GenericError = ""
        ' The old schedule is looked up by tax code rather than by teacher code, so the delete and
        ' the insert must use the same CodFis.
        _cDocenteOrario._Cancella_ByCodFisDocente(_cDocenteOrario.CodFis, Errori._GenericError)
        _cDocenteOrario._inserisci(_cDocenteOrario, Errori._GenericError)

        ' The remote object copies the strings already built for the local schedule, so both
        ' stores receive identical day values. It is built every time but only written when the
        ' cloud condition holds.
        _cDocenteOrarioRemoto = New TBL_DOCENTEORARIO
        _cDocenteOrarioRemoto.Codice_Docenti = _CodiceDocente
        _cDocenteOrarioRemoto.CodFis = _cDocente.CodFis

        _cDocenteOrarioRemoto.lun = _cDocenteOrario.lun
        _cDocenteOrarioRemoto.mar = _cDocenteOrario.mar
        _cDocenteOrarioRemoto.mer = _cDocenteOrario.mer
        _cDocenteOrarioRemoto.gio = _cDocenteOrario.gio
        _cDocenteOrarioRemoto.ven = _cDocenteOrario.ven
        _cDocenteOrarioRemoto.Sab = _cDocenteOrario.Sab


        Errori._GenericError = ""
        If UpdatedCloud = True AndAlso _xAlnerel = True AndAlso _xUsoInterno = False Then
            Errori._GenericError = ""
            _cDocenteOrarioRemoto._Cancella_ByCodFisDocente(_cDocente.CodFis, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
            Errori._GenericError = ""
            _cDocenteOrarioRemoto._inserisci(_cDocenteOrarioRemoto, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        End If


        ' The local teacher row is read back by tax code and pushed to the remote table, so the
        ' remote copy gets the row as stored, including the cloud-updated stamp set before the
        ' save.
        If UpdatedCloud = True AndAlso _xAlnerel = True AndAlso _xUsoInterno = False Then
            Errori._GenericError = ""
            Dim DTDOCLocal As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTE
            DTDOCLocal.CodFis = _cDocente.CodFis
            Dim Tabella As DataTable = _cDocente._GetRecordSoloDocenti(DTDOCLocal, False, "", Errori._GenericError)
            cDocenteRemoto._Cancella_ByCodiceFiscale(_cDocente.CodFis, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
            Errori._GenericError = ""
            cDocenteRemoto._InsertMassivo(Tabella, XmlConfig.ConnectionString.AnnoSocialeGlobale, InfoUtente.FlagConnessioneRemotaTest, Errori._GenericError)
        End If

        ' Holds only the outcome of _Modifica. Errors left in Errori._GenericError by later steps
        ' are not reflected in this value.
        Return isinserito

    End Function

End Class
