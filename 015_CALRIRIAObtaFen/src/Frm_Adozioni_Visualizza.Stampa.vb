' Builds print reports of book adoptions for the school selected in DgvOggetto, either for the
' whole school or for one class and section, and handles the selection events that refresh the
' class map and book list. Stampa reads the school fields from the selected grid row, checks or
' sets the printed flag in the shared protocol view, filters the shared adoption view, fills each
' adoption row with school, pupil, resolution and protocol data, and hands FrmAntePrimaStampe a
' DataSet with a "Generic" table and a one-row "Copertina" table. With report type B, each row is
' numbered by its distinct specialization and experimentation pair, and StampaFoglioScuola can add
' site, school and specialization tables to the same DataSet. A DgvOggetto selection rebinds the
' agents and the class map, and an IGridMappa selection reloads the book list through
' SelezionaRigaMappaScuola. Option Compare Text makes string comparisons case-insensitive, so the
' "1E"/"EE" school-code checks below also match lowercase codes.
Option Compare Text

Imports DevComponents.DotNetBar
Imports CALRIRIA.STRUTTURE
Imports DevComponents.Editors
Imports DevComponents.AdvTree
Imports CALRIRIA.UTILITY

Imports System.Drawing.Printing
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.DATABASE.Mapping.DATI
Imports DevComponents
Imports EvteRio
Imports EvteRio.Windows.iGridLib
Imports DevExpress.XtraSplashScreen


Partial Public Class Frm_Adozioni_Visualizza
    Inherits OfficeForm

    ''' <summary>
    ''' Empty iClasse or iSezione prints the whole school. An empty inomeStampante opens a preview
    ''' and asks before a reprint. A printer name prints straight to that printer and skips the
    ''' question.
    ''' </summary>
    Private Sub Stampa(ByVal iClasse As String, ByVal iSezione As String, ByVal inomeStampante As String)
        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()
        WaitManager.SetWaitFormDescription("Caricamento Dati Stampa Classe in Corso")

        Dim Dw As DataView

        ' ToTable makes a separate copy of the school map, so the RowFilter changes made in the
        ' row loop leave iDwMappaScuola's own filter untouched.
        Dw = iDwMappaScuola.ToTable.AsDataView()

        Dim iCodScuola As String = ""
        Dim iCodSede As String = ""
        Dim iPlesso As String = ""
        Dim iNomeScuola As String = ""
        Dim iComuneScuola As String = ""
        Dim iProvinciaScuola As String = ""
        Dim iProvSuola As String = ""
        Dim iIndirizzoScuola As String = ""
        Dim iCapScuola As String = ""
        Dim iTipoIstituto As String = ""
        Dim iDescTipoScuola As String = ""
        Dim NProt As String = ""
        Dim email_sede As String = ""
        Dim email_plesso As String = ""
        Dim iTel As String = ""
        Dim iFax As String = ""
        Dim dataProt As String = ""
        Dim tipoInserimento As String = ""


        ' With no school code on the selected row, nothing is printed; the wait form is closed
        ' first so it does not stay on screen.
        If String.IsNullOrEmpty(DgvOggetto.SelectedRows(0).Cells("CODSCUOLA").Value.ToString) Then
            If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
            Exit Sub
        Else
            iCodScuola = CStr(DgvOggetto.SelectedRows(0).Cells("CODSCUOLA").Value)
            iCodSede = CStr(DgvOggetto.SelectedRows(0).Cells("CodSede").Value)
        End If

        iPlesso = CStr(DgvOggetto.SelectedRows(0).Cells("Plesso").Value)

        iNomeScuola = CStr(DgvOggetto.SelectedRows(0).Cells("NOMESCUOLA").Value)
        iComuneScuola = CStr(DgvOggetto.SelectedRows(0).Cells("ComuneScuola").Value)
        iProvinciaScuola = CStr(DgvOggetto.SelectedRows(0).Cells("ProvinciaScuola").Value)
        iProvSuola = DgvOggetto.SelectedRows(0).Cells("provScuola").Value.ToString
        iIndirizzoScuola = CStr(DgvOggetto.SelectedRows(0).Cells("Indirizzo").Value)
        iCapScuola = CStr(DgvOggetto.SelectedRows(0).Cells("Cap").Value)
        iTipoIstituto = CStr(DgvOggetto.SelectedRows(0).Cells("TipoIstituto").Value)
        iDescTipoScuola = DgvOggetto.SelectedRows(0).Cells("DescTipoScuola").Value.ToString

        NProt = DgvOggetto.SelectedRows(0).Cells("NProt").Value.ToString.Trim

        email_sede = DgvOggetto.SelectedRows(0).Cells("email_sede").Value.ToString.Trim
        email_plesso = DgvOggetto.SelectedRows(0).Cells("email_plesso").Value.ToString.Trim
        iTel = DgvOggetto.SelectedRows(0).Cells("Telefono").Value.ToString.Trim
        iFax = DgvOggetto.SelectedRows(0).Cells("Fax").Value.ToString.Trim

        dataProt = ""
        ' A non-blank DataProt is parsed and reformatted as dd/MM/yyyy. A blank one is given a
        ' fixed default date further down.
        If DgvOggetto.SelectedRows(0).Cells("DataProt").Value.ToString.Trim.Length > 0 Then
            dataProt = CDate(DgvOggetto.SelectedRows(0).Cells("DataProt").Value.ToString).ToString("dd/MM/yyyy")
        End If

        ' Protocol data is loaded before the view is filtered by school code. The code then reads
        ' only the first matching row (index 0), here and again inside the row loop, so the school
        ' needs at least one protocol row.
        CALRIRIA.CARICAMENTODATI.Protocollo.CaricaDatiprotocollo(True)

        InfoDataTable.DATI.Protocollo._DwProtocollo.RowFilter = ""
        InfoDataTable.DATI.Protocollo._DwProtocollo.RowFilter = " CodScuola='" & iCodScuola & "'"
        ' An already printed school asks for confirmation only on an interactive print, and
        ' answering No aborts. A school not yet printed is flagged as printed, by its
        ' NumProtocollo, before the report is built; any error text goes to Errori._GenericError
        ' and is not checked here.
        If InfoDataTable.DATI.Protocollo._DwProtocollo(0).Item("Stampato") = True Then
            If inomeStampante.Trim.Length = 0 Then

                If CalririaMessageBox.ShowDomanda("Scuola Stampata", " Attenzione La scuola <b>" & iNomeScuola & "</b> Risulta Già Essere Stampata.<br/>Si Desidera Avviare La Ristampa ?") = DialogResult.No Then
                    If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
                    Exit Sub
                End If
            End If
        Else
            Errori._GenericError = ""
            CALRIRIA.CARICAMENTODATI.Protocollo.SetFlagStampato(Convert.ToInt32(InfoDataTable.DATI.Protocollo._DwProtocollo(0).Item("NumProtocollo").ToString), Errori._GenericError)

        End If

        If dataProt.Trim.Length = 0 OrElse dataProt Is Nothing Then dataProt = "01/01/1990"

        tipoInserimento = DgvOggetto.SelectedRows(0).Cells("TipoInserimento").Value.ToString

        InfoDataTable.DATI.Adozioni._DwAdozioniLibriStampe.RowFilter = ""
        ' Class and section narrow the filter only when both are non-blank. If only one is given,
        ' the whole school's adoptions are printed.
        Dim iFiltro As String = " CODSCUOLA='" & iCodScuola & "'"
        If iClasse.Trim.Length > 0 AndAlso iSezione.Trim.Length > 0 Then
            iFiltro &= " And Classe ='" & iClasse & "' and Sezione  ='" & iSezione & "'"
        End If
        InfoDataTable.DATI.Adozioni._DwAdozioniLibriStampe.RowFilter = iFiltro

        Dim dtAdo As DataTable = InfoDataTable.DATI.Adozioni._DwAdozioniLibriStampe.ToTable

        ' No adoption rows for the filter means no report; the wait form is closed before leaving.
        If dtAdo.Rows.Count = 0 Then
            If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
            Exit Sub
        End If

        Dim dtDistinct As DataTable = Nothing
        Dim distincthash As New Hashtable
        Dim strDistinct As String = ""
        '  Loop for each distinct Specializzazione
        If ck_Report_Tipo_B.Checked = True Then

            If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()
            WaitManager.SetWaitFormDescription(" Aggiunta Legenda Pedice")

            ' Distinct rows of specialization, experimentation and combination get 1-based numbers
            ' keyed by the trimmed specialization+experimentation text. When several combinations
            ' share a key, Add throws and the exception is swallowed, so only the first keeps a
            ' number and a legend entry. For example, rows (A,X,c1), (A,X,c2), (B,Y,c1) give keys
            ' AX→1 and BY→3 and the legend "1=A X 3=B Y ".
            dtDistinct = InfoDataTable.DATI.Adozioni._DwAdozioniLibriStampe.ToTable(True, "CodSpecializzazione", "CodSperimentazione", "Combinazione")
            dtDistinct.Columns.Add("Numero", Type.GetType("System.Int32"))

            For c As Integer = 0 To dtDistinct.Rows.Count - 1
                Try
                    distincthash.Add(dtDistinct.Rows(c).Item("CodSpecializzazione").ToString.Trim & dtDistinct.Rows(c).Item("CodSperimentazione").ToString.Trim, c + 1)
                    strDistinct &= ((c + 1) & "=" & dtDistinct.Rows(c).Item("CodSpecializzazione").ToString.Trim.Replace(".", "") & " " & dtDistinct.Rows(c).Item("CodSperimentazione").ToString.Trim.Replace(".", "")).Trim & " "
                Catch ex As Exception

                End Try
            Next
        Else
            ' Characters 3–4 of the school code equal to "1E" or "EE" switch the cover off for
            ' non-B reports. The code must be at least 4 characters long, or Substring throws.
            If iCodScuola.Substring(2, 2) = "1E" OrElse iCodScuola.Substring(2, 2) = "EE" Then
                If Ck_StampaCopertina.Checked = True Then Ck_StampaCopertina.Checked = False
            End If

        End If


        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()
        Dim DescrizioneWait As String = "Configurazione Colonne Aggiuntive"
        WaitManager.SetWaitFormDescription(DescrizioneWait)


        'AGG. 29-07-2016

        aggiungiColonne_StampaScuola(dtAdo)

        ' The clone is taken after aggiungiColonne_StampaScuola has added its columns, so
        ' dtCopertina has the same schema, column order included, but no rows.
        Dim dtCopertina As DataTable = dtAdo.Clone
        DescrizioneWait = "Caricamemento Dati info Aggiuntive"
        WaitManager.SetWaitFormDescription(DescrizioneWait)

        Application.DoEvents()
        Dim iAvanzamento As Integer = 0
        If dtAdo.Rows.Count < 100 Then
            iAvanzamento = 1
        End If

        ' The Double result is rounded when it is stored in an Integer. For example, 250 rows give
        ' 250/99+1 ≈ 3.53, rounded to 4, so the wait text changes on every 4th row.
        iAvanzamento = dtAdo.Rows.Count / 99 + 1
        Dim NumAlunniTot As Integer = 0
        Dim TotaleEuroAdottato As Double = 0


        For r As Integer = 0 To dtAdo.Rows.Count - 1

            dtAdo.Rows(r).Item("RagioneSociale") = InfoAzienda._DatiAziendali.RagSoc
            dtAdo.Rows(r).Item("versione") = InfoUtente.Version

            ' Concatenation binds more loosely than addition, so the year Y becomes "Y/" followed
            ' by Y+1.
            dtAdo.Rows(r).Item("AnnoScolastico") = XmlConfig.ConnectionString.AnnoSocialeGlobale & "/" & XmlConfig.ConnectionString.AnnoSocialeGlobale + 1
            dtAdo.Rows(r).Item("TipoScuola") = iDescTipoScuola
            dtAdo.Rows(r).Item("Scuola") = iNomeScuola
            dtAdo.Rows(r).Item("indirizzo_scuola") = iIndirizzoScuola
            dtAdo.Rows(r).Item("Cap_Scuola") = iCapScuola
            dtAdo.Rows(r).Item("Comune_Scuola") = iComuneScuola
            dtAdo.Rows(r).Item("Prov_Scuola") = iProvSuola
            dtAdo.Rows(r).Item("Codice_Scuola") = iCodScuola
            dtAdo.Rows(r).Item("tipoInserimento") = tipoInserimento.Trim.ToUpper

            'num alunni se è un'adozione 
            Dw.RowFilter = ""
            Dim xFiltro As String
            ' The filter finds this row's class in the school map by school, combination, class
            ' and section. Class is compared unquoted, as a number. Single quotes are doubled in
            ' combination and section so RowFilter parses them. Only the first match is used, both
            ' for pupils and for resolution data.
            xFiltro = "CodScuola ='" & _
                    dtAdo.Rows(r).Item("CodScuola") & _
                    "' AND " & _
                    "COMBINAZIONE='" & dtAdo.Rows(r).Item("COMBINAZIONE").ToString.Replace("'", "''") & "' AND " & _
                    "CLASSE=" & dtAdo.Rows(r).Item("CLASSE") & " AND " & _
                    "SEZIONE='" & _
                    dtAdo.Rows(r).Item("SEZIONE").ToString.Replace("'", "''") & _
                    "'"

            Dw.RowFilter = xFiltro
            If Dw.Count > 0 Then
                dtAdo.Rows(r).Item("NumAlunni") = Dw.Item(0).Item("NumAlunni")
            Else
                dtAdo.Rows(r).Item("NumAlunni") = 0
            End If


            ' Totals are gathered only when both the cover and report type A are checked. Each
            ' matching row adds its pupils, and its Euro times those pupils; for example, a 12.50
            ' book with 20 pupils adds 20 and 250.
            If Ck_StampaCopertina.Checked = True AndAlso Ck_Report_Tipo_A.Checked = True Then
                If Dw.Count > 0 Then
                    NumAlunniTot += Dw.Item(0).Item("NumAlunni")
                    TotaleEuroAdottato += dtAdo.Rows(r).Item("Euro") * Dw.Item(0).Item("NumAlunni")
                End If
            Else
                dtAdo.Rows(r).Item("NumAlunniTot") = 0
                dtAdo.Rows(r).Item("TotaleAdottato") = 0

            End If

            ' Missing columns or values that cannot be converted fall into the Catch, which writes
            ' the same empty values as the no-match branch.
            Try
                If Dw Is Nothing OrElse Dw.Count = 0 Then
                    dtAdo.Rows(r).Item("NumDelibera") = ""
                    dtAdo.Rows(r).Item("DataDelibera") = System.DBNull.Value
                    dtAdo.Rows(r).Item("Spesa") = 0
                Else
                    dtAdo.Rows(r).Item("NumDelibera") = Dw.Item(0).Item("NumDelibera").ToString
                    dtAdo.Rows(r).Item("DataDelibera") = Dw.Item(0).Item("DataDelibera")
                    dtAdo.Rows(r).Item("Spesa") = Dw.Item(0).Item("Spesa")

                End If

            Catch ex As Exception
                dtAdo.Rows(r).Item("NumDelibera") = ""
                dtAdo.Rows(r).Item("DataDelibera") = System.DBNull.Value
                dtAdo.Rows(r).Item("Spesa") = 0

            End Try

            dtAdo.Rows(r).Item("NProt") = NProt
            dtAdo.Rows(r).Item("dataProt") = dataProt
            ' The protocol number and date come from the same first protocol row that was checked
            ' for the printed flag.
            dtAdo.Rows(r).Item("NProt_Alnerel") = InfoDataTable.DATI.Protocollo._DwProtocollo(0).Item("numProtocollo")
            dtAdo.Rows(r).Item("dataProt_Alnerel") = Convert.ToDateTime(InfoDataTable.DATI.Protocollo._DwProtocollo(0).Item("DataProtocollo")).ToString("dd/MM/yyyy")

            dtAdo.Rows(r).Item("email_sede") = email_sede
            dtAdo.Rows(r).Item("email_plesso") = email_plesso
            dtAdo.Rows(r).Item("Tel") = iTel
            dtAdo.Rows(r).Item("fax") = iFax

            dtAdo.Rows(r).Item("plesso") = iPlesso
            dtAdo.Rows(r).Item("codSede") = iCodSede
            If Ck_StampaCopertina.Checked = True Then
                dtAdo.Rows(r).Item("stampaCopertina") = True
            Else
                dtAdo.Rows(r).Item("stampaCopertina") = False
            End If

            If ck_Report_Tipo_B.Checked = True Then
                ' The key is built exactly as at the distinct step, and both tables come from the
                ' same filtered view, so every row's key is in the hashtable. A row whose
                ' combination lost the duplicate-key race gets the number of the first combination
                ' with its key.
                Dim iKey As String = dtAdo.Rows(r).Item("CodSpecializzazione").ToString.Trim & dtAdo.Rows(r).Item("CodSperimentazione").ToString.Trim
                dtAdo.Rows(r).Item("Progressivo") = distincthash(iKey).ToString
                dtAdo.Rows(r).Item("AnnoEsercizio") = XmlConfig.ConnectionString.AnnoSocialeGlobale
                dtAdo.Rows(r).Item("LegendaPedice") = strDistinct
            End If


            ' Every iAvanzamento rows the wait text gains a dot. After three dots it resets to the
            ' base text, giving a cycling progress cue.
            If r Mod iAvanzamento = 0 Then
                If DescrizioneWait.Contains("...") Then
                    DescrizioneWait = "Caricamemento Dati info Aggiuntive"
                Else
                    DescrizioneWait &= "."
                End If
                WaitManager.SetWaitFormDescription(DescrizioneWait)
            End If

        Next
        ' The second pass copies the totals into every row, because the final sums are known only
        ' after the first loop ends.
        If NumAlunniTot > 0 Then
            For r As Integer = 0 To dtAdo.Rows.Count - 1
                dtAdo.Rows(r).Item("NumAlunniTot") = NumAlunniTot
                dtAdo.Rows(r).Item("TotaleEuroAdottato") = TotaleEuroAdottato
            Next
        End If

        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
        dtAdo.TableName = "Generic"
        Dim Ds As New DataSet
        Ds.Tables.Add(dtAdo)


        ' The cover row is a column-by-column copy of the first adoption row. Indexing by position
        ' works because dtCopertina is a clone of dtAdo's schema.
        Dim iRow As DataRow = dtCopertina.NewRow
        For v As Integer = 0 To dtAdo.Columns.Count - 1
            iRow(v) = dtAdo.Rows(0)(v)
        Next

        dtCopertina.Rows.Add(iRow)
        dtCopertina.TableName = "Copertina"
        Ds.Tables.Add(dtCopertina)


        ' Non-B reports choose the "EE" layout for codes whose characters 3–4 are "1E" or "EE",
        ' and the standard layout otherwise. Type B optionally adds the school sheet tables and
        ' then uses the "_B" layout. A non-empty printer name is passed as True to print directly.
        If ck_Report_Tipo_B.Checked = False Then
            If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
            If iCodScuola.Substring(2, 2) = "1E" OrElse iCodScuola.Substring(2, 2) = "EE" Then

                Dim frm As New FrmAntePrimaStampe("Adozioni_StampaClasse_EE", IIf(inomeStampante.Trim.Length = 0, False, True), inomeStampante, Nothing, Ds, False, False, "", "")
                frm.ShowDialog(Me)
            Else

                Dim frm1 As New FrmAntePrimaStampe("Adozioni_StampaClasse", IIf(inomeStampante.Trim.Length = 0, False, True), inomeStampante, Nothing, Ds, False, False, "", "")
                frm1.ShowDialog(Me)
            End If

        Else
            If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()
            'stapa foglio scuola

            If Ck_StampaCopertina.Checked = True Then
                StampaFoglioScuola(Ds, dtDistinct, iCodSede)
            End If


            Dim frmAd As New FrmAntePrimaStampe("Adozioni_StampaClasse_B", IIf(inomeStampante.Trim.Length = 0, False, True), inomeStampante, Nothing, Ds, False, False, "", "")
            frmAd.ShowDialog(Me)

        End If

    End Sub

    ''' <summary>
    ''' Adds three tables to Ds: the site record for the configured year with four added text
    ''' columns, every school of the site with per-class counts and pupil sums, and the descriptions
    ''' of the specialization codes used. The tables are added to the passed DataSet object, so the
    ''' caller's Ds sees them.
    ''' </summary>
    Private Sub StampaFoglioScuola(ByRef Ds As DataSet, ByVal DtDistinctSpecializzazioni As DataTable, ByVal iCodiceSede As String)
        Dim dtSede As DataTable
        Dim Sede As New DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche
        Dim dtScuole As DataTable
        Dim Scuola As New DATABASE.Mapping.DATI.TBL.TBL_Scuole


        Dim MappaScuola As New DATABASE.Mapping.DATI.TBL.TBL_MappaScuola
        Dim CombinazioneTipo As New DATABASE.Mapping.DATI.TBL.TBL_COMBINAZIONI_TIPO_SPRSPE


        Sede.CodSede = iCodiceSede
        dtSede = Sede._GetRecord(Sede, XmlConfig.ConnectionString.AnnoSocialeGlobale, "", "", Errori._GenericError)

        dtSede.Columns.Add("AnnoScolastico", Type.GetType("System.String"))
        dtSede.Columns.Add("ProvinciaSelezionata", Type.GetType("System.String"))
        dtSede.Columns.Add("VersioneProgramma", Type.GetType("System.String"))
        dtSede.Columns.Add("LegendaPedice", Type.GetType("System.String"))



        dtSede.TableName = "SedeScolastica"


        Scuola.CodSede = iCodiceSede
        dtScuole = Scuola._GetRecord(Scuola, False, "", Errori._GenericError)

        dtScuole.Columns.Add("C1", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C2", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C3", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C4", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("C5", Type.GetType("System.Int32"))


        dtScuole.Columns.Add("A1", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A2", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A3", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A4", Type.GetType("System.Int32"))
        dtScuole.Columns.Add("A5", Type.GetType("System.Int32"))

        ' Each school is queried five times, for classes 1 to 5. Each query returns a single
        ' aggregate row, read at index 0, with the class count in C and the pupil sum in A. Those
        ' values fill C1..C5 and A1..A5.
        Dim sCampi As String = "COUNT(MappaScuola.Classe) AS C,SUM(MappaScuola.Alunni) A"
        Dim iFiltro As String
        Dim sCodScuola As String
        Dim dtTemp As DataTable

        For r1 As Integer = 0 To dtScuole.Rows.Count - 1
            sCodScuola = CStr(dtScuole.Rows(r1).Item("CodScuola")).Replace("'", "''")


            iFiltro = " CodScuola='" & sCodScuola & "' And MappaScuola.Classe=1"
            dtTemp = MappaScuola._GetParametrico(sCampi, iFiltro, "", "", Errori._GenericError)
            dtScuole.Rows(r1).Item("C1") = dtTemp.Rows(0).Item("C")
            dtScuole.Rows(r1).Item("A1") = dtTemp.Rows(0).Item("A")

            iFiltro = " CodScuola='" & sCodScuola & "' And MappaScuola.Classe=2"
            dtTemp = MappaScuola._GetParametrico(sCampi, iFiltro, "", "", Errori._GenericError)
            dtScuole.Rows(r1).Item("C2") = dtTemp.Rows(0).Item("C")
            dtScuole.Rows(r1).Item("A2") = dtTemp.Rows(0).Item("A")


            iFiltro = " CodScuola='" & sCodScuola & "' And MappaScuola.Classe=3"
            dtTemp = MappaScuola._GetParametrico(sCampi, iFiltro, "", "", Errori._GenericError)
            dtScuole.Rows(r1).Item("C3") = dtTemp.Rows(0).Item("C")
            dtScuole.Rows(r1).Item("A3") = dtTemp.Rows(0).Item("A")

            iFiltro = " CodScuola='" & sCodScuola & "' And MappaScuola.Classe=4"
            dtTemp = MappaScuola._GetParametrico(sCampi, iFiltro, "", "", Errori._GenericError)
            dtScuole.Rows(r1).Item("C4") = dtTemp.Rows(0).Item("C")
            dtScuole.Rows(r1).Item("A4") = dtTemp.Rows(0).Item("A")

            iFiltro = " CodScuola='" & sCodScuola & "' And MappaScuola.Classe=5"
            dtTemp = MappaScuola._GetParametrico(sCampi, iFiltro, "", "", Errori._GenericError)
            dtScuole.Rows(r1).Item("C5") = dtTemp.Rows(0).Item("C")
            dtScuole.Rows(r1).Item("A5") = dtTemp.Rows(0).Item("A")

        Next
        dtScuole.TableName = "Scuole"


        Errori._GenericError = ""
        Dim sCodici As String = ""

        For z As Integer = 0 To DtDistinctSpecializzazioni.Rows.Count - 1
            Try
                ' Each pair adds both orders, specialization+experimentation and
                ' experimentation+specialization, as quoted items; only specialization is trimmed.
                ' For example, "A" and "X" add "'AX','XA',". Errors on a row are swallowed and
                ' that pair is skipped.
                sCodici &= "'" & DtDistinctSpecializzazioni.Rows(z).Item("CodSpecializzazione").ToString.Trim.Replace("'", "''") & DtDistinctSpecializzazioni.Rows(z).Item("CodSperimentazione").ToString.Replace("'", "''") & "','" & DtDistinctSpecializzazioni.Rows(z).Item("CodSperimentazione").ToString.Replace("'", "''") & DtDistinctSpecializzazioni.Rows(z).Item("CodSpecializzazione").ToString.Trim.Replace("'", "''") & "',"
            Catch ex As Exception

            End Try
        Next
        Errori._GenericError = ""


        ' The list ends in a comma with no trailing spaces, so cutting one character from the
        ' trimmed length removes exactly that comma before the codes go to
        ' _GetRecord_DettaglioCodiceDescrizione.
        If sCodici.Trim.Length > 0 And sCodici.EndsWith(",") Then sCodici = sCodici.Substring(0, sCodici.Trim.Length - 1)
        Dim dtSpe As DataTable = CombinazioneTipo._GetRecord_DettaglioCodiceDescrizione(sCodici, Errori._GenericError)
        dtSede.TableName = "SedeScolastica"
        dtSpe.TableName = "DettaglioSpecializzazioni"

        Ds.Tables.Add(dtSede)
        Ds.Tables.Add(dtScuole)
        Ds.Tables.Add(dtSpe)

    End Sub


    ''' <summary>
    ''' Clears the book grid, then rebuilds it for the class row selected in IGridMappa within the
    ''' school selected in DgvOggetto.
    ''' </summary>
    Private Sub SelezionaRigaMappaScuola()
        If Me.IGridElencoLibri.Rows.Count > 0 Then
            Me.IGridElencoLibri.Rows.Clear()
        End If

        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()


        Dim iCodScuola As String = ""
        Dim iScuola As String = ""
        Dim iClasse As String = ""
        Dim iSezione As String = ""
        Dim iCombinatoria As String = ""


        ' With no class row selected, the method returns without reading or binding anything.
        If IGridMappa.SelectedRows.Count = 0 Then
            Dim frm As New FrmMessageBox("Attenzione", "<b>Attenzione</b><br/>Selezionare la Classe per cui si vuole visualizzare le adozioni", "ALERT_BOX")
            Exit Sub
        End If

        ' A failed read is swallowed and leaves empty strings, and the following check then skips
        ' BindElencoLibri when no school code was read.
        Try
            iCodScuola = CStr(DgvOggetto.SelectedRows(0).Cells("CODSCUOLA").Value)
            iScuola = CStr(DgvOggetto.SelectedRows(0).Cells("NOMESCUOLA").Value)

            iClasse = IGridMappa.SelectedRows(0).Cells("CLASSE").Value.ToString.Trim
            iSezione = IGridMappa.SelectedRows(0).Cells("SEZIONE").Value.ToString.Trim
            iCombinatoria = IGridMappa.SelectedRows(0).Cells("Combinazione").Value.ToString.Trim
        Catch ex As Exception
        End Try
        If iCodScuola.Trim.Length > 0 Then

            BindElencoLibri(iCodScuola, iScuola, iClasse, iSezione, iCombinatoria)
        End If


        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()

    End Sub


    Private Sub DgvOggetto_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvOggetto.SelectionChanged
        ' _inLoading stops this handler while the grid is being filled, so loading does not start
        ' the school binding.
        If _inLoading Then Exit Sub
        If DgvOggetto.SelectedRows.Count = 0 Then Exit Sub

        If WaitManager.IsSplashFormVisible = False Then WaitManager.ShowWaitForm()
        StackPanel_AGENTI.Controls.Clear()


        Dim iCodScuola As String = ""
        Dim iNomeScuola As String = ""
        Dim iJsonDettaglio As String = ""

        iCodScuola = Me.DgvOggetto.SelectedRows(0).Cells("CODSCUOLA").Value.ToString
        iNomeScuola = Me.DgvOggetto.SelectedRows(0).Cells("NOMESCUOLA").Value.ToString
        ' A null IDProvincia leaves iIdProvinciaSelezionata at its previous value.
        ' iTipoScuolaSelezionato is overwritten on every selection.
        If Me.DgvOggetto.SelectedRows(0).Cells("IDProvincia").Value IsNot DBNull.Value Then

            iIdProvinciaSelezionata = DgvOggetto.SelectedRows(0).Cells("IDProvincia").Value
        End If
        iTipoScuolaSelezionato = DgvOggetto.SelectedRows(0).Cells("TipoIstituto").Value.ToString

        If iCodScuola.Trim.Length > 0 Then

            iJsonDettaglio = CType(Me.DgvOggetto.SelectedRows(0).Cells("JsonDettaglio").Value, String)

            PopolaStackAgenti(iCodScuola)

            BindMappa(iCodScuola, iNomeScuola)

            BindMappa(iCodScuola, iNomeScuola)
            ' cmdStampaFoglioSc_Toscana is shown only when the school has JsonDettaglio text. That
            ' text is kept in the button's Tag, and the tooltip names the school code.
            If String.IsNullOrEmpty(iJsonDettaglio) Then
                cmdStampaFoglioSc_Toscana.Visible = False
            Else

                cmdStampaFoglioSc_Toscana.Visible = True
                cmdStampaFoglioSc_Toscana.Tag = iJsonDettaglio
                cmdStampaFoglioSc_Toscana.Tooltip = "Stampa Foglio Scuola Versione Toscana (" & iCodScuola & ")"
                Application.DoEvents()
            End If

        Else
            cmdStampaFoglioSc_Toscana.Visible = False
        End If
        If WaitManager.IsSplashFormVisible = True Then WaitManager.CloseWaitForm()

    End Sub

    Private Sub IGridMappa_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IGridMappa.SelectionChanged

        ' CmdInfoSostituzione is disabled before the book list for the new class is reloaded.
        CmdInfoSostituzione.Enabled = False
        SelezionaRigaMappaScuola()
    End Sub

    Private Sub CmdCerca_Click(sender As Object, e As EventArgs)
        AvviaRicerca()
    End Sub

    Private Sub cmdStampaScuola_Click(sender As Object, e As EventArgs) Handles cmdStampaScuola.Click

        If DgvOggetto.SelectedRows.Count = 0 Then Exit Sub


        ' Empty class and section print the whole school. An empty printer name opens the preview
        ' and allows the reprint question.
        Stampa("", "", "")

    End Sub

    Private Sub cmdStampaclasse_Click(sender As Object, e As EventArgs) Handles cmdStampaclasse.Click
        If DgvOggetto.SelectedRows.Count = 0 Then Exit Sub


        If IGridMappa.SelectedRows.Count = 0 Then Exit Sub
        Dim iSezione As String = IGridMappa.SelectedRows(0).Cells("Sezione").Value.ToString
        ' Class and section come from the selected map row. Both are non-blank, so Stampa limits
        ' the report to that one class.
        Dim iClasse As String = IGridMappa.SelectedRows(0).Cells("Classe").Value.ToString

        Stampa(iClasse, iSezione, "")

    End Sub

End Class
