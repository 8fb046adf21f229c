Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' The main program's statistics and prints (Frm_StampeStatiche_Adozionali_NEW with
''' Frm_StampeStatistiche_Esporta, Frm_S_tampeStatistiche_MAMM, Frm_Stampe_Fogli_Scuole,
''' Frm_Stampe_NonPervenute, FrmAntePrimaStampe, FrmDownLoadStampe) against the SQL Server stand-in:
''' adoptions put in a fresh database (and the remote statistics table), the tables the splash loads
''' after a login, the form opened directly (the licence check lies before it) and what it prints or
''' exports read back from the file written.
''' </summary>
Public Class StampeTests
    Implements IDisposable

    ''' <summary>
    ''' Name of the per-test database that Prepara receives and that Semina and Esegui fill; every
    ''' local row below goes into it.
    ''' </summary>
    Const Db As String = "dbObtaFen_t11stampe"
    ''' <summary>
    ''' Adoption year handed to Prepara; the rows Semina stores with AnnoAdo 2033 belong to it, and
    ''' the others (2032, 2031) are the older classes of the same section.
    ''' </summary>
    Const Anno As Integer = 2033
    ''' <summary>
    ''' Agency number; it matches IdAgenzia in AgenzieProvince and idagenzia in the remote
    ''' statistics rows, and it is also the id of the seeded region, province and first publisher.
    ''' </summary>
    Const Agenzia As Integer = 1101
    ''' <summary>The FTP stand-in (scripts/servers-start.sh; FTP_PORT as there).</summary>
    Shared ReadOnly ServerFtp As String = "127.0.0.1:" & If(Environment.GetEnvironmentVariable("FTP_PORT"), "2121")
    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, named with a hyphenless Guid, so
    ''' PDFs, CSVs and downloaded layouts from different tests never overwrite each other.
    ''' </summary>
    ReadOnly _cartella As String = Path.Combine(Path.GetTempPath(), "t11-stampe-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this runs before each one: it rebuilds the
    ''' database, resets the FTP setting (which one test overrides), seeds the data and loads the
    ''' caches the forms read.
    ''' </summary>
    Public Sub New()
        ' The folder has to exist before a save dialog or an export writes into it.
        Directory.CreateDirectory(_cartella)
        Prepara(Db, Anno, Agenzia, "RM")
        Imposta("CalririaFTP", "ServerFtp", ServerFtp)
        ' Seeding must come before CaricaComeSplash, because the loaders read these rows into
        ' memory.
        Semina()
        CaricaComeSplash()
    End Sub

    ''' <summary>
    ''' The local database is rebuilt by Prepara for every test, but dbServiziEditoriali is shared,
    ''' so only the rows Semina put there are removed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Same two deletes that Semina runs first: remote statistics of province 1101 and
        ' publishers 1101 to 1103.
        Esegui("dbServiziEditoriali", "DELETE FROM GALTADEX_CNF_STATISTICHE_ADOZIONALI WHERE idprovincia = 1101; DELETE FROM Editori WHERE CODED BETWEEN 1101 AND 1103")
        ' Recursive delete, so the PDFs and the REPORT subfolder go as well.
        Directory.Delete(_cartella, True)
    End Sub

    ' ---- statistiche adozionali ------------------------------------------------------------------

    ''' <summary>The form and the older one, which MdiForm's LanciaStampaEStatistiche opens.</summary>
    <Theory>
    <InlineData(GetType(CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW))>
    <InlineData(GetType(CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali))>
    Public Sub StatisticheAdozionali_TotaliPerAnnoEStampaPerEditore(ByVal iForm As Type)
        ' Every save dialog the form opens takes the next name from Salva, so exactly one name is
        ' queued for the one export this test expects.
        Dim d As New Dialoghi()
        Dim pdf As String = Path.Combine(_cartella, "editori.pdf")
        d.Salva.Enqueue(pdf)
        ' Collected inside the UI thread's body and checked after Esegui returns, so a failed
        ' assertion is raised on the test thread.
        Dim totali As New List(Of Object)
        d.Esegui(Sub()
                     Using f As Form = CType(Activator.CreateInstance(iForm), Form)
                         f.Show()
                         Attendi()
                         ' Row 1 of the totals grid: the year's own adoptions, the market's, and their values.
                         Dim g As Object = Controllo(f, "IGridTotali")
                         ' Columns 0 to 3 of row 1, read late-bound through Object.
                         For c As Integer = 0 To 3
                             totali.Add(g.Cells(1, c).Value)
                         Next
                         ' The print opens the preview; Dialoghi counts it and exports it to the
                         ' queued PDF name, then closes it.
                         Dialoghi.Clic(Controllo(f, "CmStampElenco"))
                     End Using
                 End Sub)
        ' From the seed: 6 local adoptions and 7 remote rows (the extra one is publisher 1103,
        ' which has no mandate); 2507.5 is the sum of price times pupils, 20.5×(21+22+23+19) +
        ' 15×21 + 18×25, and 2757.5 adds that publisher's 10×25.
        Assert.Equal(New Object() {6.0, 7.0, 2507.5, 2757.5}, totali.Select(Function(v) CObj(CDbl(v))).ToArray())
        Dim righe As List(Of String) = TestoPdf(pdf)
        ' The first text line of each exported PDF is the report's name, which shows which layout
        ' printed.
        Assert.Equal("Rpt_Statistiche_AdozioniEditore_V8", righe(0))
        ' One printed row per adoption, with the pupils of its class from the school map and the filters.
        Dim adozioni = righe.Where(Function(r) r.StartsWith("1101RMMM") OrElse r.StartsWith("1102RMMM")).ToList()
        Assert.Equal(6, adozioni.Count)
        ' Class 3 of section A, adopted in 2031, shows 23 pupils, which is MappaScuola's count for
        ' that class; the row ends with the filter text.
        Assert.Contains(adozioni, Function(r) Regex.IsMatch(r, "^1101RMMM11101A +\d+ +3 +A +2031 .*MATEMATICA OGGI.* 23 +\(ROMA - T\.A\. :TUTTI\)$"))
    End Sub

    <Fact>
    Public Sub StatisticheAdozionali_EsportaCsvDeiCampiScelti()
        ' Negativo makes every question raised during the export be answered No where the message
        ' has that button.
        Dim d As New Dialoghi() With {.Negativo = True}
        Dim csv As String = Path.Combine(_cartella, "adozioni.csv")
        d.Salva.Enqueue(csv)
        ' Runs when the export form shows modally; its own clicks get a nested answering timer, so
        ' the save dialog its last button opens is still filled from Salva.
        d.Quando("Frm_StampeStatistiche_Esporta", Sub(e)
                                                     Dialoghi.Clic(Controllo(e, "cmd_SelezionaTutti"))
                                                     Dialoghi.Clic(Controllo(e, "cmdAvantiFogli"))
                                                     Dialoghi.Clic(Controllo(e, "cmdEsportaElenco"))
                                                 End Sub)
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW
                         f.Show()
                         Attendi()
                         ' Opens Frm_StampeStatistiche_Esporta, which the Quando action above
                         ' handles.
                         Dialoghi.Clic(Controllo(f, "cmdEsportaElenco"))
                     End Using
                 End Sub)
        Dim righe As String() = System.IO.File.ReadAllLines(csv)
        ' One header line plus one line per local adoption, 1 + 6.
        Assert.Equal(7, righe.Length)
        ' Fields are quoted and separated by semicolons; only the leading columns are pinned, so
        ' columns added after CodISBN do not break the test.
        Assert.StartsWith("""CodScuola"";""NomeScuola"";""Indirizzo"";""Cap"";""Comune"";""Provincia"";""Descrizione"";""Materia"";""CodISBN"";", righe(0))
        Assert.Contains(righe, Function(r) r.StartsWith("""RMMM11102B"";""MEDIA DUE"";") AndAlso r.Contains(";""ITALIANO VIVO"";"))
    End Sub

    <Fact>
    Public Sub StatisticheAdozionali_ScuolaSenzaAdozioni_Messaggio()
        Dim d As New Dialoghi()
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW
                         f.Show()
                         Attendi()
                         ' A school code with no seeded adoptions, so the filtered list is empty.
                         Controllo(f, "txtCodScuola").Text = "RMMM19999Z"
                         Dialoghi.Clic(Controllo(f, "CmStampElenco"))
                     End Using
                 End Sub)
        Assert.Contains(d.Messaggi, Function(m) m.Contains("Nessuna Adozione Rilevata per i filtri applicati"))
        ' Zero previews shows the empty result stopped the print before a report was opened.
        Assert.Equal(0, d.Anteprime)
    End Sub

    <Fact>
    Public Sub StatisticheAdozionali_PerDisciplina_AdozioniContatePerMateria()
        Dim materie As New Dictionary(Of String, Integer)
        Dim d As New Dialoghi()
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_StampeStatiche_Adozionali_NEW
                         f.Show()
                         Attendi()
                         ' The cast to Object lets Checked be set late-bound; switching off the
                         ' per-publisher option and on the per-discipline one changes what the
                         ' form lists, so Attendi runs again before the grid is read.
                         CType(Controllo(f, "Ck_AdoEditore"), Object).Checked = False
                         CType(Controllo(f, "Ck_Ado_PerDisciplina"), Object).Checked = True
                         Attendi()
                         Dim g As Object = Controllo(f, "dgvMaterie")
                         For r As Integer = 0 To g.Rows.Count - 1
                             ' Key is discipline plus school type; Dictionary.Add throws on a
                             ' repeated key, so a discipline listed twice fails the test.
                             materie.Add(CStr(g.Cells(r, "Disciplina").Value) & " " & CStr(g.Cells(r, "Tipo").Value), CInt(g.Cells(r, "Num").Value))
                         Next
                     End Using
                 End Sub)
        Assert.Equal(3, materie.Count)
        ' The math book appears in classes 1, 2 and 3 of section A and class 1 of section B, which
        ' makes four adoptions; Italian and history have one each.
        Assert.Equal(4, materie("MATEMATICA MM"))
        Assert.Equal(1, materie("ITALIANO MM"))
        Assert.Equal(1, materie("STORIA MM"))
    End Sub

    ' ---- triennio medie (MAMM) ------------------------------------------------------------------

    <Fact>
    Public Sub TriennioMedie_LibroDelleTreClassiInMaiuscolo()
        Dim d As New Dialoghi()
        Dim pdf As String = Path.Combine(_cartella, "mamm.pdf")
        d.Salva.Enqueue(pdf)
        d.Esegui(Sub()
                     ' MAMM print: one school's three middle-school classes side by side.
                     Using f As New CALRIRIA.ObtaFen.Frm_S_tampeStatistiche_MAMM
                         f.Show()
                         Attendi()
                         ' The school grid selects one school at a time: the user clicks on MEDIA UNO.
                         Dim scuole As Object = Controllo(f, "UGrigliaScuola")
                         ' If no row holds the code, the focused row is left unchanged and the
                         ' print uses whatever school was focused.
                         For r As Integer = 0 To scuole.GetRowCount - 1
                             If CStr(scuole.GetCellValue(r, "CodScuola")) = "RMMM11101A" Then scuole.CurrentGridView.FocusedRowHandle = r
                         Next
                         ' The queued PDF name receives the exported preview.
                         Dialoghi.Clic(Controllo(f, "CmStampElenco"))
                     End Using
                 End Sub)
        Dim righe As List(Of String) = TestoPdf(pdf)
        Assert.Equal("Rpt_StampaStaticheMAMM_Griglia_V4", righe(0))
        Dim uno = righe.Where(Function(r) r.StartsWith("RMMM11101A")).ToList()
        ' Section A has the book in classes 1, 2 and 3: its publisher's mark is upper case; section B only in class 1.
        Assert.Equal(3, uno.Where(Function(r) r.Contains(" MAT ") AndAlso Regex.IsMatch(r, " A +MAT +1 +ED1 ")).Count)
        ' Section B has the book only in class 1, so the same mark is printed in lower case.
        Assert.Single(uno.Where(Function(r) Regex.IsMatch(r, " B +MAT +1 +ed1 ")))
    End Sub

    <Fact>
    Public Sub TriennioMedie_NessunaScuola_Messaggio()
        Dim d As New Dialoghi()
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_S_tampeStatistiche_MAMM
                         f.Show()
                         Attendi()
                         ' No town selected: no school is listed.
                         Dialoghi.Clic(Controllo(f, "cmd_DeselezionaTutti"))
                         Dialoghi.Clic(Controllo(f, "CmStampElenco"))
                     End Using
                 End Sub)
        ' Exactly one message is recorded, with nothing before or after it.
        Assert.Equal({"Nessun Codice Scuola Selezionato"}, d.Messaggi)
        Assert.Equal(0, d.Anteprime)
    End Sub

    <Fact>
    Public Sub TriennioMedie_RiepilogoSoloDelleSezioniConLoStessoLibroNelTriennio()
        Dim d As New Dialoghi()
        Dim pdf As String = Path.Combine(_cartella, "riepilogo.pdf")
        d.Salva.Enqueue(pdf)
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_S_tampeStatistiche_MAMM
                         f.Show()
                         Attendi()
                         ' The MAMM grid is turned off and the summary turned on; Attendi lets the
                         ' form rebuild before the subjects are selected.
                         CType(Controllo(f, "ck_StampaMAMM"), Object).Checked = False
                         CType(Controllo(f, "Ck_StampaRiepilogo"), Object).Checked = True
                         Attendi()
                         ' Every subject is selected, so the subject filter removes nothing and
                         ' only the three-year rule decides which rows remain.
                         Dialoghi.Clic(Controllo(f, "cmd_SelezionaTuttiMaterie"))
                         Dialoghi.Clic(Controllo(f, "CmStampElenco"))
                     End Using
                 End Sub)
        Dim righe As List(Of String) = TestoPdf(pdf)
        Assert.Equal("Rpt_StampaStatisticheMAMM_Riepiloghi_V2", righe(0))
        ' Section A's three classes collapse into one line; section B and the other school are left out.
        Dim scuole = righe.Where(Function(r) r.StartsWith("RMMM")).ToList()
        Assert.Single(scuole)
        ' The collapsed line carries school, site, name, province, town, section A, subject, class
        ' 1, title and publisher mark.
        Assert.Matches("^RMMM11101A RMIC11100X MEDIA UNO +RM +ROMA +A +MAT +1 +MATEMATICA +ED1 ", scuole(0))
    End Sub

    ' ---- scuole pervenute / non pervenute -------------------------------------------------------

    <Fact>
    Public Sub NonPervenute_SoloLeScuoleSenzaProtocollo()
        Dim d As New Dialoghi()
        Dim pdf As String = Path.Combine(_cartella, "nonpervenute.pdf")
        d.Salva.Enqueue(pdf)
        d.Esegui(Sub()
                     ' Opened with the argument "MDI", like the other callers of this form.
                     Using f As New CALRIRIA.ObtaFen.Frm_Stampe_NonPervenute("MDI")
                         f.Show()
                         Attendi()
                         ' Only RMMM11101A has a Protocollo row, so with this option RMMM11102B is
                         ' the one school left.
                         CType(Controllo(f, "ck_SoloNonPervenute"), Object).Checked = True
                         Dialoghi.Clic(Controllo(f, "CmStampElenco"))
                     End Using
                 End Sub)
        Dim righe As List(Of String) = TestoPdf(pdf)
        Assert.Equal("rpt_Scuole_PervenuteNonPervenute_V2", righe(0))
        Dim scuole = righe.Where(Function(r) r.StartsWith("RMMM")).ToList()
        Assert.Single(scuole)
        Assert.StartsWith("RMMM11102B", scuole(0))
        ' The heading text is printed on the school's own line, so it is checked there.
        Assert.Contains("Lista Scuole Non Pervenute Anno", scuole(0))
    End Sub

    <Fact>
    Public Sub NonPervenute_SenzaSubAgente_Messaggio()
        Dim d As New Dialoghi()
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_Stampe_NonPervenute("MDI")
                         f.Show()
                         Attendi()
                         ' Clearing the select-all box leaves no sub-agent selected, and printing
                         ' is refused with one message.
                         CType(Controllo(f, "CK_SELEZIONA_TUTTI_Isubagenti"), Object).Checked = False
                         Dialoghi.Clic(Controllo(f, "CmStampElenco"))
                     End Using
                 End Sub)
        Assert.Equal({"Non si è selezionato nessun Sub Agente!"}, d.Messaggi)
        Assert.Equal(0, d.Anteprime)
    End Sub

    ' ---- fogli scuola ---------------------------------------------------------------------------

    <Fact>
    Public Sub FogliScuola_UnPdfPerSedeConIDocenti()
        Dim d As New Dialoghi()
        ' A folder, not a file: the folder dialog takes this path, and the form writes one PDF per
        ' site into it.
        d.Salva.Enqueue(_cartella)
        d.Esegui(Sub()
                     Using f As New CALRIRIA.ObtaFen.Frm_Stampe_Fogli_Scuole
                         f.Show()
                         Attendi()
                         Dialoghi.Clic(Controllo(f, "CmStampElenco"))
                     End Using
                 End Sub)
        ' The run ends with a message rather than a preview, so the result is read from the file
        ' it wrote.
        Assert.Contains(d.Messaggi, Function(m) m.Contains("Operazione Terminata"))
        ' The expected name is built from the seed: province, town, site code and the site's name
        ' with its spaces removed.
        Dim pdf As String = Path.Combine(_cartella, "RM_ROMA_RMIC11100X__ICROMAUNO.PDF")
        Dim righe As List(Of String) = TestoPdf(pdf)
        Assert.Equal("Rpt_SediScolastiche_FoglioScuola_DisciplinaV9", righe(0))
        Assert.Contains(righe, Function(r) r.StartsWith("RMMM11101A") AndAlso r.Contains("MEDIA UNO"))
        ' The teacher's mapping to MEDIA UNO for mathematics comes from the TBL_DOCENTE and
        ' TBL_DOCENTEMAPPA rows.
        Assert.Contains(righe, Function(r) r.Contains("VERDI ANNA") AndAlso r.Contains("MATEMATICA"))
    End Sub

    ''' <summary>The Toscana sheet of a school (Frm_Adozioni_Visualizza's button hands it the school's JsonDettaglio).</summary>
    <Fact>
    Public Sub FoglioScuolaToscana_OgniTelefonoColSuoNumeroERaccoltoDa()
        Dim testo As String = ""
        Dim errore As String = ""
        Dim d As New Dialoghi()
        ' "Form" is the type name of the plain window this print shows modally; its first control
        ' holds the whole sheet text, which is copied before Dialoghi closes it.
        d.Quando("Form", Sub(f) testo = f.Controls(0).Text)
        ' Phone 4 has a number but no type, and Specializzazioni is empty; errore is passed ByRef
        ' and is not checked here.
        d.Esegui(Sub() CALRIRIA.STAMPE.SEDISCOLASTICHE.Stampa._StampaToscana("2033/2034", "{""Vice"":""BIANCHI LUCA"",""Telefono_tipo_2"":""Fax"",""Telefono_numero_2"":""06 222"",""Telefono_tipo_3"":""Segreteria"",""Telefono_numero_3"":""06 333"",""Telefono_numero_4"":""06 444"",""Specializzazioni"":""""}", "", Nothing, errore))
        ' Splits the captured text on the platform newline, keeping empty lines.
        Dim righe As String() = testo.Split({Environment.NewLine}, StringSplitOptions.None)
        ' Each phone type beside its own number; the collector (Raccolto da) is the vice principal.
        Assert.Contains(righe, Function(r) r.EndsWith("| Fax 06 222 | Segreteria 06 333 |  06 444"))
        Assert.Contains("BIANCHI LUCA", righe)
    End Sub

    ' ---- anteprima e scaricamento dei report ----------------------------------------------------

    <Fact>
    Public Sub AntePrima_ReportMancanteScaricatoDalServerFtp()
        ' This folder is created empty, so the layout the preview needs is missing and has to be
        ' fetched from the FTP server.
        Dim report As String = Path.Combine(_cartella, "REPORT")
        Imposta("ModuloDirectory", "ReportDirectory", report)
        Dim d As New Dialoghi()
        Dim dt As New DataTable("Zonario")
        dt.Columns.Add("CodMeccanografico")
        dt.Columns.Add("Agente")
        dt.Rows.Add("RMMM11101A", "ROSSI MARIO")
        d.Esegui(Sub()
                     ' The preview opens itself: the zoning report of the agent table, written to
                     ' z.pdf in the test folder.
                     Using f As New CALRIRIA.ObtaFen.FrmAntePrimaStampe("Stampa_Zonario_Agente", True, "", New DataView(dt), Nothing, False, True, "z.pdf", _cartella)
                         f.Show()
                         Attendi()
                     End Using
                 End Sub)
        ' Skip(1) leaves the first message unchecked; the one after it must be the success message
        ' and nothing else.
        Assert.Equal({"Operazione Terminata Con successo"}, d.Messaggi.Skip(1))
        ' The downloaded layout lands under the configured report directory, in an Agenti
        ' subfolder.
        Assert.True(System.IO.File.Exists(Path.Combine(report, "Agenti", "Rpt_Agenti_zonario_V2.rpt")))
        Dim righe As List(Of String) = TestoPdf(Path.Combine(_cartella, "z.pdf"))
        Assert.Contains(righe, Function(r) r.StartsWith("RMMM11101A") AndAlso r.Contains("ROSSI MARIO"))
    End Sub

    ''' <summary>The list of school sites: its layout is fetched from the FTP server and the list printed.</summary>
    <Fact>
    Public Sub AntePrima_ElencoSedi_StampaLElencoConIlSuoReport()
        ' Fresh, empty report directory, so the site list's layout is fetched too.
        Imposta("ModuloDirectory", "ReportDirectory", Path.Combine(_cartella, "REPORT"))
        Dim d As New Dialoghi()
        Dim dt As New DataTable("Scuole")
        dt.Columns.Add("CodScuola_scuola")
        dt.Columns.Add("NomeScuola")
        dt.Rows.Add("RMMM11101A", "MEDIA UNO")
        d.Esegui(Sub()
                     ' Same route as the zoning print; only the report name and the table's
                     ' columns differ.
                     Using f As New CALRIRIA.ObtaFen.FrmAntePrimaStampe("StampaSediScolasticheElencoSedi", True, "", New DataView(dt), Nothing, False, True, "s.pdf", _cartella)
                         f.Show()
                         Attendi()
                     End Using
                 End Sub)
        Assert.Equal({"Operazione Terminata Con successo"}, d.Messaggi.Skip(1))
        Dim righe As List(Of String) = TestoPdf(Path.Combine(_cartella, "s.pdf"))
        Assert.Contains(righe, Function(r) r.StartsWith("RMMM11101A") AndAlso r.Contains("MEDIA UNO"))
    End Sub

    <Fact>
    Public Sub AntePrima_ServerFtpNonRaggiungibile_StampaInterrotta()
        Imposta("ModuloDirectory", "ReportDirectory", Path.Combine(_cartella, "REPORT"))
        ' Overrides the address set in the constructor for this test only; port 1 on the loopback
        ' address cannot be reached.
        Imposta("CalririaFTP", "ServerFtp", "127.0.0.1:1")
        Dim d As New Dialoghi()
        d.Esegui(Sub()
                     ' An empty table is enough, because the print stops at the missing layout.
                     Using f As New CALRIRIA.ObtaFen.FrmAntePrimaStampe("Stampa_Zonario_Agente", True, "", New DataView(New DataTable()), Nothing, False, True, "z.pdf", _cartella)
                         f.Show()
                         Attendi()
                     End Using
                 End Sub)
        Assert.Equal(2, d.Messaggi.Count)
        ' The message joins the configured directory with a backslash path, so the expected text
        ' is built the same way and not with Path.Combine.
        Assert.Equal("File " & Path.Combine(_cartella, "REPORT") & "\Agenti\Rpt_Agenti_zonario_V2.rpt non scaricato ", d.Messaggi(1))
        ' The failed download must leave no output file behind.
        Assert.False(System.IO.File.Exists(Path.Combine(_cartella, "z.pdf")))
    End Sub

    ' ---- dati ----------------------------------------------------------------------------------

    ''' <summary>
    ''' One province (RM) and town, an institute (RMIC11100X) with two middle schools, two publishers with
    ''' the agency's mandate, three books, their adoptions (a book in classes 1-3 of section A), the
    ''' school map's pupils, a protocol for one school, a teacher; the remote statistics of the same
    ''' adoptions plus one of a publisher without mandate.
    ''' </summary>
    Private Shared Sub Semina()
        ' The local database: both schools share province, town and institute; only RMMM11101A has
        ' a protocol; MappaScuola's pupil counts are what the printed rows show; publisher 1103 is
        ' absent here and from AgenzieProvince.
        Esegui(Db,
            "INSERT INTO Regioni (IDRegione, Regione) VALUES (1101, 'LAZIO');" &
            "INSERT INTO Province (IDProvincia, IDRegione, Provincia, NomeProvincia, CapoluogoProvincia) VALUES (1101, 1101, 'RM', 'ROMA', 1);" &
            "INSERT INTO Comuni (IDComune, IDProvincia, Comune, CAP) VALUES (110101, 1101, 'ROMA', '00100');" &
            "INSERT INTO TipiScuola (CodTipoSc, DescTipoScuola) VALUES ('MM', 'SECONDARIA DI PRIMO GRADO');" &
            "INSERT INTO SediScolastiche (CodSede, NomeSede, Indirizzo, Cap, IdComune, IdProvincia, IdRegione, TipoScuola) VALUES ('RMIC11100X', 'IC ROMA UNO', 'VIA UNO 1', '00100', 110101, 1101, 1101, 'IC');" &
            "INSERT INTO Scuole (CodScuola, NomeScuola, Indirizzo, Cap, IdComune, IdProvincia, IdRegione, TipoIstituto, CodSede) VALUES " &
            "('RMMM11101A', 'MEDIA UNO', 'VIA UNO 1', '00100', 110101, 1101, 1101, 'MM', 'RMIC11100X'), ('RMMM11102B', 'MEDIA DUE', 'VIA DUE 2', '00100', 110101, 1101, 1101, 'MM', 'RMMM11102B');" &
            "INSERT INTO Editori (CODED, SIGLA, EDITORE, RAGGEDI) VALUES (1101, 'ED1', 'EDITORE UNO', 0), (1102, 'ED2', 'EDITORE DUE', 0);" &
            "INSERT INTO AgenzieProvince (IdAgenzia, IdProvincia, ScuoleSU, ScuoleMM, ScuoleEE, CodEd) VALUES (1101, 1101, 1, 1, 1, 1101), (1101, 1101, 1, 1, 1, 1102);" &
            "INSERT INTO Materie (COD, SIGLA, PRIORITA, DESCRI) VALUES (1, 'MAT', '1', 'MATEMATICA'), (2, 'ITA', '2', 'ITALIANO'), (3, 'STO', '3', 'STORIA');" &
            "INSERT INTO Libri (CodISBN, AUTORE, DEPAR, CODED, CODMAT, EURO, NOVITA, CODOPE) VALUES " &
            "('9781101000011', 'ROSSI', 'MATEMATICA OGGI', 1101, 1, 20.5, 'N', ''), ('9781101000028', 'BIANCHI', 'ITALIANO VIVO', 1101, 2, 18, 'N', ''), ('9781102000017', 'VERDI', 'STORIA NOSTRA', 1102, 3, 15, 'N', '');" &
            "INSERT INTO Adozioni (CodTipoScuola, CodScuola, Classe, Sezione, CodSperimentazione, CodSpecializzazione, Combinazione, CodISBN, CodEditore, NuovaAdozione, Consigliato, DaAcquistare, Disciplina, AnnoAdo, Tipologia) VALUES " &
            "('MM', 'RMMM11101A', '1', 'A', '', '', 'ORDINARIO', '9781101000011', 1101, 'S', '', 'S', 'MATEMATICA', 2033, 'A')," &
            "('MM', 'RMMM11101A', '2', 'A', '', '', 'ORDINARIO', '9781101000011', 1101, 'N', '', 'N', 'MATEMATICA', 2032, 'A')," &
            "('MM', 'RMMM11101A', '3', 'A', '', '', 'ORDINARIO', '9781101000011', 1101, 'N', '', 'N', 'MATEMATICA', 2031, 'A')," &
            "('MM', 'RMMM11101A', '1', 'B', '', '', 'ORDINARIO', '9781101000011', 1101, 'S', '', 'S', 'MATEMATICA', 2033, 'A')," &
            "('MM', 'RMMM11101A', '1', 'A', '', '', 'ORDINARIO', '9781102000017', 1102, 'N', '', 'S', 'STORIA', 2031, 'A')," &
            "('MM', 'RMMM11102B', '1', 'A', '', '', 'ORDINARIO', '9781101000028', 1101, 'N', '', 'S', 'ITALIANO', 2032, 'A');" &
            "INSERT INTO MappaScuola (CodScuola, TipoScuola, CodSpr, CodSpe, Classe, Sezione, Alunni) VALUES " &
            "('RMMM11101A', 'MM', '', '', '1', 'A', 21), ('RMMM11101A', 'MM', '', '', '2', 'A', 22), ('RMMM11101A', 'MM', '', '', '3', 'A', 23), ('RMMM11101A', 'MM', '', '', '1', 'B', 19), ('RMMM11102B', 'MM', '', '', '1', 'A', 25);" &
            "INSERT INTO Protocollo (NumProtocollo, DataProtocollo, CodScuola) VALUES (1, 'May 10 2033', 'RMMM11101A');" &
            "INSERT INTO TBL_MaterieMinisteriali (COD, DESCRI, CONTROLLO, Sort) VALUES ('A028', 'MATEMATICA E SCIENZE', 'S', 1);" &
            "INSERT INTO Tbl_MaterieSidi (TipoIstituto, Classe, CodiceMateriaSidi, DescrizioneMateriaSidi, CodiceMateriaMinisteriale, SiglaDisc) VALUES ('MM', 1, 'MS1', 'MATEMATICA', 'A028', 'MAT');" &
            "INSERT INTO TBL_DOCENTE (Codice, Nome, Cognome, Denominazione, CodFis, CodiceGruppoMaterie, Materia, CodScuole_Scuole, CodSede_Scuole) VALUES ('D1101', 'ANNA', 'VERDI', 'VERDI ANNA', 'VRDNNA80A41H501X', 'A028', 'MATEMATICA', 'RMMM11101A', 'RMIC11100X');" &
            "INSERT INTO TBL_DOCENTEMAPPA (Codice_Docenti, CodScuole_Scuole, CodSede_Scuole, Istituto, CodiceGruppoMaterie, Materia, codfis_docenti) VALUES ('D1101', 'RMMM11101A', 'RMIC11100X', 'IC ROMA UNO', 'A028', 'MATEMATICA', 'VRDNNA80A41H501X');" &
            "INSERT INTO TBL_DOCENTEMAPPACLASSI (Codice_Docenti, Classe, Sezione, CodiceSperim_Mappa, CodiceSpecializ_Mappa, Cod_Materie, Disciplina, CodSede_Scuole, codfis_docenti) VALUES " &
            "('D1101', 1, 'A', '', '', 'MS1', 'MATEMATICA', 'RMIC11100X', 'VRDNNA80A41H501X'), ('D1101', 2, 'A', '', '', 'MS1', 'MATEMATICA', 'RMIC11100X', 'VRDNNA80A41H501X');")
        ' Deletes first, so rows left in the shared database by a run that never reached Dispose
        ' are not inserted twice; the 1103 row exists only here and only enters the market total.
        Esegui("dbServiziEditoriali",
            "DELETE FROM GALTADEX_CNF_STATISTICHE_ADOZIONALI WHERE idprovincia = 1101; DELETE FROM Editori WHERE CODED BETWEEN 1101 AND 1103;" &
            "INSERT INTO Editori (CODED, SIGLA, EDITORE, RAGGEDI) VALUES (1101, 'ED1', 'EDITORE UNO', 0), (1102, 'ED2', 'EDITORE DUE', 0), (1103, 'ED3', 'EDITORE TRE', 0);" &
            "INSERT INTO GALTADEX_CNF_STATISTICHE_ADOZIONALI (CodIsbn, idprovincia, coded, codscuola, euro, Alunni, idagenzia, scuolesu, scuoleMM, ScuoleEE, AliquotaIva) VALUES " &
            "('9781101000011', 1101, 1101, 'RMMM11101A', 20.5, 21, 1101, 0, 1, 0, '4'), ('9781101000011', 1101, 1101, 'RMMM11101A', 20.5, 22, 1101, 0, 1, 0, '4')," &
            "('9781101000011', 1101, 1101, 'RMMM11101A', 20.5, 23, 1101, 0, 1, 0, '4'), ('9781101000011', 1101, 1101, 'RMMM11101A', 20.5, 19, 1101, 0, 1, 0, '4')," &
            "('9781102000017', 1101, 1102, 'RMMM11101A', 15, 21, 1101, 0, 1, 0, '4'), ('9781101000028', 1101, 1101, 'RMMM11102B', 18, 25, 1101, 0, 1, 0, '4')," &
            "('9781103000013', 1101, 1103, 'RMMM11102B', 10, 25, 1101, 0, 1, 0, '4');")
    End Sub

    ''' <summary>What the splash loads after a login (Frm_Splash.ChiamaAccesso) that these forms read.</summary>
    Private Shared Sub CaricaComeSplash()
        Dim err As String = ""
        ' These loaders fill the program's in-memory tables from the seeded database; the forms
        ' read those tables and not the database, so the order follows what they depend on.
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()
        CALRIRIA.CARICAMENTODATI.AgenzieProvince.CaricaAgenziaProvinceCompleto()
        CALRIRIA.CARICAMENTODATI.Editori.CaricaEditori()
        CALRIRIA.CARICAMENTODATI.Editori.CaricaEditoriAdozionali()
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniRaggruppate()
        CALRIRIA.CARICAMENTODATI.MappaScuole.CaricaMappaScuola()
        CALRIRIA.CARICAMENTODATI.Comuni.CaricaComuni()
        ' The licensed agency's data is read by reflection from the shared field _DatiAziendali of
        ' InfoAzienda in the program's assembly and passed to the loader of the adoptions used by
        ' the book prints.
        CALRIRIA.CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibri(CType(Programma.GetType("CALRIRIA.ObtaFen.InfoAzienda").GetField("_DatiAziendali").GetValue(Nothing), CALRIRIA.DATABASE.Mapping.CMS.APP.AgenziaLicenzataria), err)
        ' Any error text reported ByRef fails the setup before a test starts.
        Assert.Equal("", err)
        CALRIRIA.CARICAMENTODATI.IsbnDigitali.CaricaTuttiISBN()
    End Sub

    ''' <summary>
    ''' The text lines of a PDF the Crystal stand-in wrote (WinAnsi, one Tj per line), with the lines
    ''' it broke at the page width (108 characters) joined again.
    ''' </summary>
    Private Shared Function TestoPdf(ByVal iFile As String) As List(Of String)
        ' Code page 1252 matches the PDF's WinAnsi text, so accented letters come back unchanged.
        Dim testo As String = System.Text.Encoding.GetEncoding(1252).GetString(System.IO.File.ReadAllBytes(iFile))
        Dim righe As New List(Of String)
        Dim continua As Boolean = False
        ' Multiline mode lets ^ and $ match each content-stream line that draws one text line.
        For Each m As Match In Regex.Matches(testo, "^\((.*)\) Tj T\*$", RegexOptions.Multiline)
            ' Removes PDF string escapes: a backslash before a character becomes just that
            ' character, so \( and \) give the parentheses back.
            Dim riga As String = Regex.Replace(m.Groups(1).Value, "\\(.)", "$1")
            ' A line that follows a full-width line is appended to it; otherwise it starts a new
            ' entry.
            If continua Then righe(righe.Count - 1) &= riga Else righe.Add(riga)
            ' Exactly 108 characters means the writer broke the row at the page width; a
            ' 150-character row is written as 108 + 42 and joined back here.
            continua = riga.Length = 108
        Next
        Return righe
    End Function
    ''' <summary>
    ''' Runs forms code on an STA thread (culture it-IT, as the program) and answers what the forms show
    ''' modally as a user would, once a form's Load is over: messages are recorded and confirmed (Negativo:
    ''' answered No where they ask); a file or folder dialog gets the next name of Salva; a print preview is
    ''' counted and, while Salva has names, exported through its viewer's export button; a form named in
    ''' Quando is handed to its action.
    ''' </summary>
    Private NotInheritable Class Dialoghi
        ''' <summary>
        ''' Message texts in the order they were answered, with markup tags removed.
        ''' </summary>
        Public ReadOnly Messaggi As New List(Of String)
        ''' <summary>
        ''' Names handed out in order to file and folder dialogs; Dequeue throws when it is empty,
        ''' so a test must queue one name for each dialog it expects.
        ''' </summary>
        Public ReadOnly Salva As New Queue(Of String)
        Public Negativo As Boolean
        ''' <summary>
        ''' Counts every print preview that opened, including those not exported.
        ''' </summary>
        Public Anteprime As Integer
        ''' <summary>
        ''' Actions keyed by form type name; a second Quando for the same name replaces the first.
        ''' </summary>
        Private ReadOnly _azioni As New Dictionary(Of String, Action(Of Form))
        ''' <summary>
        ''' The timer keeps ticking while a dialog stays open, so each form is answered only once.
        ''' </summary>
        Private ReadOnly _visti As New HashSet(Of Form)

        Public Function Quando(ByVal iTipo As String, ByVal iAzione As Action(Of Form)) As Dialoghi
            ' Returns the instance itself, so calls can be chained.
            _azioni(iTipo) = iAzione
            Return Me
        End Function

        Public Sub Esegui(ByVal corpo As Action)
            ' Forms and common dialogs need a single-threaded apartment; the body runs wholly on
            ' that thread.
            SuThreadSTA(Sub()
                            Dim cultura As CultureInfo = Thread.CurrentThread.CurrentCulture
                            ' Italian culture for both formatting and UI text, so numbers, dates
                            ' and messages match what the program shows; the thread's own culture
                            ' is restored afterwards.
                            Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
                            Thread.CurrentThread.CurrentUICulture = Thread.CurrentThread.CurrentCulture
                            ' The timer is created on this thread, so its ticks run in the message
                            ' loop that each modal dialog pumps.
                            Dim timer As Windows.Forms.Timer = Risponditore()
                            Try
                                corpo()
                            Finally
                                ' Disposed even when the body throws, so no timer keeps answering
                                ' after the test.
                                timer.Dispose()
                                Thread.CurrentThread.CurrentCulture = cultura
                                Thread.CurrentThread.CurrentUICulture = cultura
                            End Try
                        End Sub)
        End Sub

        ''' <summary>A timer that answers; each answer that opens dialogs gets its own (a tick is not re-entered).</summary>
        Private Function Risponditore() As Windows.Forms.Timer
            ' Ticks every 100 ms; the handler is not re-entered while it is busy, so work that
            ' opens dialogs must start a timer of its own.
            Dim timer As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub() Rispondi()
            timer.Start()
            Return timer
        End Function

        Private Sub Rispondi()
            ' A copy of the open forms, because answering closes forms and changes the collection
            ' while it is walked.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Mono marks a form once its Shown is raised, that is after its Load.
                If Not f.Modal OrElse Not f.Visible OrElse Not Mostrata(f) OrElse Not _visti.Add(f) Then Continue For
                Select Case f.GetType().Name
                    Case "FrmMessageBox"
                        ' Label text with its markup tags removed, so assertions compare plain
                        ' text.
                        Messaggi.Add(Regex.Replace(Controllo(f, "lblTesto").Text, "<[^>]*>", ""))
                        ' Negativo picks the negative button only if it is visible; otherwise the
                        ' positive one is clicked.
                        CType(Controllo(f, If(Negativo AndAlso Controllo(f, "Button_Negativo").Visible, "Button_Negativo", "Button_Positivo")), Object).PerformClick()
                    Case "MessageBoxForm"
                        ' The message text and the buttons are private fields of this type, read
                        ' by reflection.
                        Messaggi.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                        Dim bottoni = CType(f.GetType().GetField("buttons", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), Button()).Where(Function(x) x IsNot Nothing).ToList()
                        Dim b As Button = bottoni.FirstOrDefault(Function(x) x.DialogResult = If(Negativo, DialogResult.No, DialogResult.Yes))
                        ' If there is no Yes or No button, for example an OK-only box, the first
                        ' one is clicked.
                        If b Is Nothing Then b = bottoni.First()
                        b.PerformClick()
                    Case "FlyoutDialog"
                        ' All label texts are joined with spaces, since this dialog spreads its
                        ' message over several labels.
                        Messaggi.Add(Regex.Replace(String.Join(" ", Tutti(f).OfType(Of Label)().Select(Function(l) l.Text)), "<[^>]*>", ""))
                        ' A kind the message has no button for (Messaggio.Tipo.OK, INFORMAZIONE, ...) is closed as confirmed.
                        Dim si = Tutti(f).OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.DialogResult = DialogResult.Yes)
                        If si IsNot Nothing Then si.PerformClick() Else f.DialogResult = DialogResult.OK
                    Case "DialogForm"
                        ' The common dialog behind this window is its private owner field; a
                        ' folder dialog and a file dialog are filled in different ways.
                        Dim dialogo As Object = f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                        If TypeOf dialogo Is FolderBrowserDialog Then
                            CType(dialogo, FolderBrowserDialog).SelectedPath = Salva.Dequeue()
                            ' Setting DialogResult closes the modal folder dialog with its path
                            ' chosen.
                            f.DialogResult = DialogResult.OK
                        Else
                            ' The file-name box is the editable combo; its text takes the next
                            ' name and the accept button confirms it.
                            Tutti(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Salva.Dequeue()
                            CType(f.AcceptButton, Button).PerformClick()
                        End If
                    Case "FrmAntePrimaStampe"
                        Anteprime += 1
                        If Salva.Count > 0 Then
                            ' The preview's report viewer, found by type name among all its child
                            ' controls.
                            Dim viewer As Control = Tutti(f).First(Function(c) c.GetType().Name = "CrystalReportViewer")
                            ' Export opens a save dialog while this tick is still running, so a
                            ' nested timer answers it and is disposed once the click returns.
                            Using Risponditore()
                                Tutti(viewer).OfType(Of ToolStrip)().First().Items.Cast(Of ToolStripItem)().First(Function(i) i.Text = "Esporta").PerformClick()
                            End Using
                        End If
                        ' Closed whether or not it was exported, so the print call that opened it
                        ' can return.
                        f.Close()
                    Case Else
                        Dim azione As Action(Of Form) = Nothing
                        If _azioni.TryGetValue(f.GetType().Name, azione) Then
                            Using Risponditore()
                                ' The action runs with its own timer, so dialogs it opens are
                                ' answered too.
                                azione(f)
                            End Using
                            ' A form the action left open is closed, so the caller's modal call
                            ' does not hang.
                            If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                        End If
                End Select
            Next
        End Sub

        ''' <summary>Clicks a button as a user does, then lets its form handle what follows.</summary>
        Public Shared Sub Clic(ByVal b As Control)
            ' Taken before the click, because the click may close and dispose the form.
            Dim form As Form = b.FindForm()
            CType(b, Object).PerformClick()
            ' Only a form that is still open has anything left to finish, so Attendi is skipped
            ' otherwise.
            If form IsNot Nothing AndAlso Not form.IsDisposed AndAlso form.Visible Then Attendi()
        End Sub
    End Class
End Class
