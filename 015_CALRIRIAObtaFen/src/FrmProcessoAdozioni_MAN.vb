' Manual import of adoption data for the current agency. The button takes every CSV named after
' the agency id from the temporary Import folder and picks target tables by keywords in each path.
' It empties each table once, then bulk-loads the matching files into it. Protocol files are
' merged into existing rows instead of replacing them. After a run with no errors it rebuilds the
' cached data sets from the new tables, deletes the imported files and clears the worker's update
' flags. It then reopens the adoptions view maximized inside the MDI parent, and all steps report
' errors through the shared _GenericError string.
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.ObtaFen.InfoAzienda

Public Class FrmProcessoAdozioni_MAN

    ''' <summary>
    ''' The only file list for the whole run comes from the pattern "&lt;Idagenzia&gt;_*.csv" in the
    ''' Import folder. Every later step, including the final deletion, works on this list. With no
    ''' matching files the loop does nothing and the run goes straight to the cache reload and the
    ''' OK message.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim lstFile As String() = IO.Directory.GetFiles(ModuloDirectory.PathFileTemp & "Import", _DatiAziendali.Idagenzia & "_*.csv")

        ' There is one flag per target table, so a table fed by several files is emptied only
        ' before the first of them and later files append to it. Example: two Libri files cause
        ' one TruncateTable("Libri") followed by two InsertMassivoByFile calls.
        Dim TruncateTBLAdozioni As Boolean = False
        Dim TruncateTblAgenziaAlnerel As Boolean = False
        Dim TruncateTblAgenziaProvince As Boolean = False
        Dim TruncateTblCombinazioni As Boolean = False
        Dim TruncateTblProvince As Boolean = False
        Dim TruncateTBLComuni As Boolean = False
        Dim TruncateTBLDisciplineAie As Boolean = False
        Dim TruncateTBLEditori As Boolean = False
        Dim TruncateTblGruppiEditoriali As Boolean = False
        Dim TruncateTblLibri As Boolean = False
        Dim TruncateTblMappaScuola As Boolean = False
        Dim TruncateTblMaterie As Boolean = False
        Dim TruncateTblTipiScuola As Boolean = False
        Dim TruncateTBLProtocollo As Boolean = False
        Dim TruncateTBLScuole As Boolean = False
        Dim TruncateSediScolastiche As Boolean = False
        Dim TruncateSocioAgenzie As Boolean = False
        Dim TruncateSocioAlnerel As Boolean = False
        Dim TruncateTmpSostituzione As Boolean = False

        ' Lets pending window messages run before the synchronous load loop, which keeps the UI
        ' busy until it ends.
        Application.DoEvents()

        Dim nStep As Integer = CInt(lstFile.Length / 70)

        If nStep = 0 Then nStep = 1

        ' The checks below are independent If blocks, not ElseIf. A file whose name contains
        ' several keys is loaded into each matching table. A truncate or load that fails leaves
        ' the loop with its error in _GenericError, emptied here first.
        _GenericError = ""
        For k = 0 To lstFile.Length - 1

            ' The keyword test runs on the whole upper-cased path, not only the file name, so a
            ' keyword in the folder part of the path would also match.
            If lstFile(k).Trim.ToUpper.Contains("ADOZIONI") Then
                If TruncateTBLAdozioni = False Then
                    _GenericError = ""
                    ' Exit For leaves the loop with the truncate error still in _GenericError, and
                    ' the check after the loop reports it.
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("Adozioni", _GenericError) Then Exit For
                    TruncateTBLAdozioni = True
                End If

                If k Mod 2 = 0 Then
                End If
                _GenericError = ""
                ' Adozioni and every other table except Libri is loaded with ';' as the field
                ' separator.
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "Adozioni", ";", _GenericError) Then Exit For
            End If

            ' Files with the AGENZIEANARPE keyword go into the AgenzieAlnerel table; the key and
            ' the table name differ.
            If lstFile(k).Trim.ToUpper.Contains("AGENZIEANARPE") Then
                _GenericError = ""
                If TruncateTblAgenziaAlnerel = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("AgenzieAlnerel", _GenericError) Then Exit For
                    TruncateTblAgenziaAlnerel = True
                End If

                If k Mod 2 = 0 Then
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "AgenzieAlnerel", ";", _GenericError) Then Exit For
            End If

            ' A name such as "12_AgenzieProvince_x.csv" matches here but not the "_PROVINCE_" test
            ' below, because no underscore precedes PROVINCE in it.
            If lstFile(k).Trim.ToUpper.Contains("AGENZIEPROVINCE") Then
                _GenericError = ""
                If TruncateTblAgenziaProvince = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("AgenzieProvince", _GenericError) Then Exit For
                    TruncateTblAgenziaProvince = True
                End If
                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "AgenzieProvince", ";", _GenericError) Then Exit For
            End If

            If lstFile(k).Trim.ToUpper.Contains("COMBINAZIONI") Then
                _GenericError = ""
                If TruncateTblCombinazioni = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("CombinazioniTipoSprSpe", _GenericError) Then Exit For
                    TruncateTblCombinazioni = True
                End If

                If k Mod 2 = 0 Then
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "CombinazioniTipoSprSpe", ";", _GenericError) Then Exit For
            End If

            ' The surrounding underscores keep AgenzieProvince files out of Province.
            ' "12_Province_x.csv" matches, but "12_AgenzieProvince_x.csv" does not.
            If lstFile(k).Trim.ToUpper.Contains("_PROVINCE_") Then
                _GenericError = ""
                If TruncateTblProvince = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("Province", _GenericError) Then Exit For
                    TruncateTblProvince = True
                End If

                If k Mod 2 = 0 Then
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "Province", ";", _GenericError) Then Exit For
            End If

            ' Any file whose path contains COMUNI is loaded here, whatever other keywords it also
            ' holds.
            If lstFile(k).Trim.ToUpper.Contains("COMUNI") Then
                _GenericError = ""
                If TruncateTBLComuni = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("Comuni", _GenericError) Then Exit For
                    TruncateTBLComuni = True
                End If
                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "Comuni", ";", _GenericError) Then Exit For
            End If

            ' TIPISCUOLA does not contain SCUOLE, so these files do not also land in the Scuole
            ' block below.
            If lstFile(k).Trim.ToUpper.Contains("TIPISCUOLA") Then
                _GenericError = ""
                If TruncateTblTipiScuola = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("TipiScuola", _GenericError) Then Exit For
                    TruncateTblTipiScuola = True
                End If
                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "TipiScuola", ";", _GenericError) Then Exit For
            End If

            If lstFile(k).Trim.ToUpper.Contains("DISCIPLINEAIE") Then
                _GenericError = ""
                If TruncateTBLDisciplineAie = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("DisciplineAie", _GenericError) Then Exit For
                    TruncateTBLDisciplineAie = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "DisciplineAie", ";", _GenericError) Then Exit For
            End If

            ' The editorial groups' file (GRUPPIEDITORIALI) holds EDITORI too: it is loaded by
            ' its own block below, not into Editori.
            If lstFile(k).Trim.ToUpper.Contains("EDITORI") AndAlso Not lstFile(k).Trim.ToUpper.Contains("GRUPPIEDI") Then
                _GenericError = ""
                If TruncateTBLEditori = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("Editori", _GenericError) Then Exit For
                    TruncateTBLEditori = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "Editori", ";", _GenericError) Then Exit For
            End If

            If lstFile(k).Trim.ToUpper.Contains("GRUPPIEDI") Then
                _GenericError = ""
                If TruncateTblGruppiEditoriali = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("GruppiEditoriali", _GenericError) Then Exit For
                    TruncateTblGruppiEditoriali = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "GruppiEditoriali", ";", _GenericError) Then Exit For
            End If

            ' Libri is the only table read with '|' as the field separator instead of ';'.
            If lstFile(k).Trim.ToUpper.Contains("LIBRI") Then
                _GenericError = ""
                If TruncateTblLibri = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("Libri", _GenericError) Then Exit For
                    TruncateTblLibri = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "Libri", "|", _GenericError) Then Exit For
            End If

            ' The underscores require the keyword to appear as a separate part of the name, as
            ' with _PROVINCE_.
            If lstFile(k).Trim.ToUpper.Contains("_MAPPASCUOLA_") Then
                _GenericError = ""
                If TruncateTblMappaScuola = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("MappaScuola", _GenericError) Then Exit For
                    TruncateTblMappaScuola = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "MappaScuola", ";", _GenericError) Then Exit For
            End If

            ' Materie is loaded like the other reference tables: emptied on its first file, then
            ' appended to.
            If lstFile(k).Trim.ToUpper.Contains("MATERIE") Then
                _GenericError = ""
                If TruncateTblMaterie = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("Materie", _GenericError) Then Exit For
                    TruncateTblMaterie = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "Materie", ";", _GenericError) Then Exit For
            End If

            ' Protocol rows are never wiped while the cached table holds rows. Only numbers
            ' missing from it are added, which keeps the existing rows and their Esportato and
            ' Stampato state.
            If lstFile(k).Trim.ToUpper.Contains("PROTOCOLLO") Then
                ' One mapping object supplies the schema, the bulk insert and the reread of the
                ' table in the merge branch.
                Dim obj As New DATABASE.Mapping.DATI.TBL.TBL_Protocollo

                ' Refreshes the cached protocol table before it is compared, so the choice between
                ' full load and merge reflects the database.
                CARICAMENTODATI.Protocollo.CaricaDatiprotocollo(True)

                ' With an empty cache the file is treated like any other table: it is truncated on
                ' its first file and bulk-loaded.
                If STRUTTURE.InfoDataTable.DATI.Protocollo._DtProtocollo.Rows.Count = 0 Then
                    _GenericError = ""
                    If TruncateTBLProtocollo = False Then
                        If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("Protocollo", _GenericError) Then Exit For
                        TruncateTBLProtocollo = True
                    End If

                    _GenericError = ""
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "Protocollo", ";", _GenericError) Then Exit For
                Else
                    Dim dt As DataTable = Nothing

                    ' The CSV is read into a table whose columns are named by position (Column0,
                    ' Column1, ...). Column0 holds the protocol number, Column1 the date and
                    ' Column2 the school code.
                    dt = FogliExcel.conversioni.ImportCSV_TODATASET(lstFile(k), _GenericError)

                    Dim lstProt As List(Of String) = InfoDataTable.DATI.Protocollo._DtProtocollo.AsEnumerable().Select(Function(val) CStr(val("NumProtocollo"))).ToList
                    Dim lstDt As List(Of String) = dt.AsEnumerable().Select(Function(val) CStr(val("Column0"))).ToList
                    ' Except compares the numbers as text and returns each new number once.
                    ' Example: the database holds 1 and 2, and the file holds 1, 2, 3, 3, so only
                    ' 3 is added.
                    Dim Escludere As List(Of String) = lstDt.Except(lstProt).ToList

                    If Escludere.Count > 0 Then
                        Dim dtApp As New DataTable("Protocollo")

                        ' Fills dtApp with the Protocollo columns so that NewRow below has
                        ' NumProtocollo, DataProtocollo and the other fields.
                        obj._GetSchema(dtApp, _GenericError)

                        Dim view As DataView = dt.AsDataView

                        For z = 0 To Escludere.Count - 1
                            view.RowFilter = ""
                            ' The filter picks the file rows with this number, and only view(0),
                            ' the first of them, is copied. A number repeated in the file
                            ' therefore yields one row.
                            view.RowFilter = "Column0='" & Escludere(z) & "'"

                            Dim dtRRApp As DataRow = dtApp.NewRow

                            ' The number is stored as an integer, and the date and school code are
                            ' trimmed text.
                            dtRRApp("NumProtocollo") = Convert.ToInt32(view(0)("Column0"))
                            dtRRApp("DataProtocollo") = view(0)("Column1").ToString.Trim
                            dtRRApp("CodScuola") = view(0)("Column2").ToString.Trim
                            ' New protocol rows start as not exported, not printed and with no
                            ' export date.
                            dtRRApp("Esportato") = False
                            dtRRApp("DataEsportazione") = DBNull.Value
                            dtRRApp("Stampato") = False

                            dtApp.Rows.Add(dtRRApp)
                        Next

                        ' Only the rows for the new numbers are inserted. A failure stops the loop
                        ' with the error in _GenericError.
                        If Not obj._InsertMassivo(dtApp, _GenericError) Then Exit For

                        ' Replacing the cache with a fresh read means a later protocol file in the
                        ' same run is compared against the numbers just inserted too.
                        InfoDataTable.DATI.Protocollo._DtProtocollo = obj._GetRecord(obj, False, "", _GenericError)
                    End If

                End If

            End If

            ' SEDISCOLASTICHE and TIPISCUOLA do not contain SCUOLE, so only school files reach the
            ' Scuole table.
            If lstFile(k).Trim.ToUpper.Contains("SCUOLE") Then
                _GenericError = ""
                If TruncateTBLScuole = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("Scuole", _GenericError) Then Exit For
                    TruncateTBLscuole = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "Scuole", ";", _GenericError) Then Exit For
            End If

            ' SediScolastiche follows the same truncate-once, append-after pattern.
            If lstFile(k).Trim.ToUpper.Contains("SEDISCOLASTICHE") Then
                _GenericError = ""
                If TruncateSediScolastiche = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("SediScolastiche", _GenericError) Then Exit For
                    TruncateSediScolastiche = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "SediScolastiche", ";", _GenericError) Then Exit For
            End If

            ' Loaded with the same truncate-once pattern; SOCIOANARPE below is a separate key.
            If lstFile(k).Trim.ToUpper.Contains("SOCIOAGENZIE") Then
                _GenericError = ""
                If TruncateSocioAgenzie = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("SocioAgenzie", _GenericError) Then Exit For
                    TruncateSocioAgenzie = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "SocioAgenzie", ";", _GenericError) Then Exit For
            End If

            ' Files with the SOCIOANARPE keyword go into the SocioAlnerel table.
            If lstFile(k).Trim.ToUpper.Contains("SOCIOANARPE") Then
                _GenericError = ""
                If TruncateSocioAlnerel = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("SocioAlnerel", _GenericError) Then Exit For
                    TruncateSocioAlnerel = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "SocioAlnerel", ";", _GenericError) Then Exit For
            End If

            ' The temporary tmpSostituzione table is also emptied on its first file and then
            ' appended to.
            If lstFile(k).Trim.ToUpper.Contains("TMPSOSTITUZIONE") Then
                _GenericError = ""
                If TruncateTmpSostituzione = False Then
                    If Not CALRIRIA.DATABASE.Query.Application.Dbbind.TruncateTable("tmpSostituzione", _GenericError) Then Exit For
                    TruncateTmpSostituzione = True
                End If

                _GenericError = ""
                If Not CALRIRIA.DATABASE.Query.Application.Dbbind.InsertMassivoByFile(lstFile(k), "tmpSostituzione", ";", _GenericError) Then Exit For
            End If

        Next

        ' After a failed truncate or load the error is shown and the import stops: the files stay
        ' in Import and the update flags stay set, so the import can be run again.
        If _GenericError <> "" Then
            MessageBox.Show(_GenericError, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The cached sets are rebuilt only after every table load has finished, so they read the
        ' newly imported data. Moving these calls into the loop would build them from partly
        ' loaded tables.
        InizializzaAdozioniRaggruppate()

        InizializzaTuttaMappaScuola()

        CaricaAdozioniComplete()

        'Nuovo Caricamento
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibri(InfoAzienda._DatiAziendali, _GenericError)
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniStampesStatistiche()

        CALRIRIA.CARICAMENTODATI.Editori.CaricaEditoriAdozionali()

        'recuperiamo tutte le agzieni Provincie
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()

        ' The agency-province list is loaded just before the complete agency-province set.
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenziaProvinceCompleto()

        System.Threading.Thread.Sleep(300)

        ' Every file from the initial list is deleted, including one whose name matched no keyword
        ' and was never loaded.
        For k = 0 To lstFile.Length - 1
            System.IO.File.Delete(lstFile(k))
        Next

        ' Directory.Delete without recursion succeeds only on an empty folder, so the folder is
        ' removed only once empty; a file that did not match the agency pattern stays there with it.
        If System.IO.Directory.GetFileSystemEntries(ModuloDirectory.PathFileTemp & "Import\").Length = 0 Then System.IO.Directory.Delete((ModuloDirectory.PathFileTemp & "Import\"))

        ' Reports success before the update flags are cleared and the view is reopened.
        MessageBox.Show("OK")

        ' These flags are cleared only on this success path, after the files are gone and the
        ' caches are rebuilt.
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProvince = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaComuni = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaTipoSprSpe = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSediScolastiche = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaScuole = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMappaScuola = False

        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaEditori = False

        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaMaterie = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaLibri = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaDisciplineAie = False

        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAdozioni = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaProtocollo = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenziaAlnerel = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaAgenzieProvince = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAlnerel = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.AggiornaSocioAgenzie = False
        CALRIRIA.STRUTTURE.Worker.Adozioni.FlagChiamaNotifica = False
        ' The in-progress flag is cleared last among the worker flags.
        CALRIRIA.STRUTTURE.Worker.Adozioni.FlagProcessoInEsecuzione = False




        ' An adoptions view left open would still show the old data. The user is warned and that
        ' instance is closed, and a fresh one is opened below.
        If GestoreForm.Forms.Finestra.VerificaFormAperto("Frm_Adozioni_Visualizza", False, False) = True Then

            Dim frmm As FrmMessageBox = Nothing

            frmm = New FrmMessageBox("Attenzione", "E' necessario aggiornare La maschera di Statistiche adozionali.<br/>La maschera verra pertanto aggiornata ", "INFORMATION_BOX")

            frmm.ShowDialog(Me)

            'chiudo la form aperta
            GestoreForm.Forms.Finestra.ChiudiForm(MdiForm, "Frm_Adozioni_Visualizza")

        End If

        ' The MDI parent is maximized before the new child opens.
        MdiForm.Windowstate = FormWindowState.Maximized

        ' A new view is opened whether or not an old one was closed above, so it always reads the
        ' freshly rebuilt caches.
        Dim frm As New CALRIRIA.ObtaFen.Frm_Adozioni_Visualizza
        frm.MdiParent = MdiForm
        frm.WindowState = FormWindowState.Maximized
        frm.Show()

        ' The import form closes and releases itself once the view is shown. Each run therefore
        ' starts from a newly created form.
        Me.Close()
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' Clears the shared error string before reloading the grouped adoptions; the loader itself is
    ''' called without an error argument.
    ''' </summary>
    Private Sub InizializzaAdozioniRaggruppate()
        _GenericError = ""
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniRaggruppate()
    End Sub

    ''' <summary>
    ''' Rebuilds the cached school map from the MappaScuola table loaded by the import.
    ''' </summary>
    Private Sub InizializzaTuttaMappaScuola()
        CALRIRIA.CARICAMENTODATI.MappaScuole.CaricaMappaScuola()
    End Sub
    Private Sub CaricaAdozioniComplete()
    End Sub

    Private Sub FrmProcessoAdozioni_MAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
