' When the form is shown, this code turns each book in the shared ISBN list into a new article
' row, plus one purchase-price history row and one sale-price history row, all built in memory. It
' then bulk-inserts the three tables in a fixed order: articles, then purchase history, then sale
' history. Errors travel through the shared string Errori._GenericError. Before each data call the
' code clears it, and afterwards ErroreRilevato checks it, shows any message and closes the form.
' All the work runs on the UI thread, and only DoEvents calls keep the labels repainting.
Option Compare Text

Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI
Imports CALRIRIA.STRUTTURE.InfoDataTable.FILTRI
Imports CALRIRIA.STRUTTURE.InfoDataTable.GRIGLIA
Imports CALRIRIA.STRUTTURE.InfoDataTable.STAMPE.BollaCaricoFornitore

Imports CALRIRIA.STRUTTURE.Utente
Imports CALRIRIA.STRUTTURE.Errori
Imports CALRIRIA.STRUTTURE.BASE
Imports CALRIRIA.STRUTTURE.InfoDataTable
Imports CALRIRIA.STRUTTURE.InfoDataTable.STAMPE.SCONTRINO
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI.Stampante
Imports CALRIRIA.STRUTTURE.InfoDataTable.GRIGLIA.Stampante
Imports CALRIRIA.STRUTTURE.InfoDataTable.FILTRI.Stampante
Imports CALRIRIA.STRUTTURE.Fattura
Imports CALRIRIA.STRUTTURE.InfoDataTable.FILTRI.Fattura
Imports CALRIRIA.STRUTTURE.InfoDataTable.STAMPE.Fattura
Imports ExcelDataReader
Imports CALRIRIA.STRUTTURE.GenericException
Imports CALRIRIA.Entita
Imports CALRIRIA.STRUTTURE.InfoDataTable.DATI.Bilanci
Imports CALRIRIA.STRUTTURE.InfoDataTable.FILTRI.Bilanci
Imports CALRIRIA.STRUTTURE.InfoDataTable.STAMPE.Bilancio
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.STRUTTURE.InfoDataTable.STAMPE.Anagrafiche
Imports System.Data.OleDb
Imports CALRIRIA.STRUTTURE.InfoDataTable.FILTRI.Galtadex.Inventario
Imports CALRIRIA.DATABASE.Mapping.DATI

Public Class Frm_Strumenti_Inizializza_Articoli


#Region " Class-scope variable declarations "

    ''' <summary>
    ''' Mapping object that supplies the empty article table shape through GetSchemaSQL and writes
    ''' the filled table through _InsertMassivo. The two history fields below are used in the same
    ''' way.
    ''' </summary>
    Dim CArticolo As New CALRIRIA.DATABASE.Mapping.DATI.MAG.MAG_ARTICOLI

    Dim CstoricoVendita As New CALRIRIA.DATABASE.Mapping.DATI.MAG.MAG_ARTICOLI_STORIAPREZZI_VENDITA

    Dim cStoricoAcquisti As New CALRIRIA.DATABASE.Mapping.DATI.MAG.MAG_ARTICOLI_STORIAPREZZI_ACQUISTI

    ''' <summary>
    ''' StartProcedura replaces this initial empty table with the schema returned by GetSchemaSQL.
    ''' The same happens to the two tables below.
    ''' </summary>
    Dim DtArticolo As New DataTable

    Dim DtVendite As New DataTable

    Dim DtAcquisti As New DataTable

#End Region


    Private Sub Frm_Strumenti_Inizializza_Articoli_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub


    ''' <summary>
    ''' Shown fires after the form is first displayed, so the progress labels are visible before the
    ''' long, blocking procedure starts. Sleep holds the UI thread for half a second first.
    ''' </summary>
    Private Sub Frm_Strumenti_Inizializza_Articoli_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        System.Threading.Thread.Sleep(500)

        StartProcedura()

    End Sub

    Private Sub StartProcedura()


        ''Carica elenco editori solo e solo se non è già caricato
        If CALRIRIA.STRUTTURE.InfoDataTable.DATI.Editori._DtElencoEditoriAgenzieProvince Is Nothing = True Then

            ' The publisher list is loaded only when the shared table is still Nothing. DoEvents
            ' lets the new label text paint before the blocking load.
            Me.Label_dettaglio.Text = "INIZIALIZZAZIONE DATI ..."
            System.Windows.Forms.Application.DoEvents()


            Call CALRIRIA.CARICAMENTODATI.Editori.CaricaEditori()


        End If


        ''Carica elenco libri editoria solo e solo se non è già caricata
        If CALRIRIA.STRUTTURE.InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince Is Nothing = True Then
            ' The same load-once rule applies to the shared book table that feeds the loop below.
            Me.Label_dettaglio.Text = "INIZIALIZZAZIONE DATI ...."
            System.Windows.Forms.Application.DoEvents()
            Call CALRIRIA.CARICAMENTODATI.Libri.CaricaLibriAgenziaProvincia()


        End If

        ' Clearing the filter makes Count report every book. The loop reads the underlying table
        ' directly, so with a filter left by other code the label would not match the number of
        ' rows processed.
        CALRIRIA.STRUTTURE.InfoDataTable.DATI.CodIsbn._DwCodIsbnAgenzieProvince.RowFilter = ""

        Me.Label_NUM_CODICI_DA_ANALIZZARE.Text = CALRIRIA.STRUTTURE.InfoDataTable.DATI.CodIsbn._DwCodIsbnAgenzieProvince.Count & " libri da importare in Archivio Libri"

        System.Windows.Forms.Application.DoEvents()

        ' ErroreRilevato treats any non-empty text as a failure, so a stale message from earlier
        ' code would abort the first step.
        Errori._GenericError = ""

        ' The returned tables are only used as row templates. Every column name set in the loop
        ' must exist in them, or the DataRow indexer throws.
        Me.DtArticolo = Me.CArticolo.GetSchemaSQL(Now.Year, Errori._GenericError)
        If ErroreRilevato() Then Exit Sub
        Me.DtVendite = Me.CstoricoVendita.GetSchemaSQL(Now.Year, Errori._GenericError)
        If ErroreRilevato() Then Exit Sub
        Me.DtAcquisti = Me.cStoricoAcquisti.GetSchemaSQL(Now.Year, Errori._GenericError)
        If ErroreRilevato() Then Exit Sub


        ''inizio analisi
        Me.Label_dettaglio.Text = " PROCESSO DI INSERIMENTO DATI IN CORSO...."
        System.Windows.Forms.Application.DoEvents()

        ' DwEditori is a shared view whose RowFilter is changed for each book and left on the last
        ' publisher code after the loop.
        Dim DtLibri As DataTable = CALRIRIA.STRUTTURE.InfoDataTable.DATI.CodIsbn._DtCodIsbnAgenzieProvince
        Dim DwEditori As DataView = CALRIRIA.STRUTTURE.InfoDataTable.DATI.Editori._DwElencoEditoriAgenzieProvince

        ' This is the progress step, about 1% of the rows. CInt rounds half to even, so 250 rows
        ' give 2.5 and then 2, 150 rows give 1.5 and then 2, and anything under 51 rows gives 0.
        Dim altri As Integer = CInt(DtLibri.Rows.Count / 100)
        For i As Integer = 0 To DtLibri.Rows.Count - 1

            Dim NuovoRecord As DataRow = DtArticolo.NewRow
            Dim RecStoricoAcquisti As DataRow = DtAcquisti.NewRow
            Dim RecStoricoVendita As DataRow = DtVendite.NewRow


            ' The trimmed ISBN becomes both the barcode and the supplier code. The history rows
            ' later take their article code from this value.
            NuovoRecord("CodiceBarra") = DtLibri.Rows(i).Item("CodISBN").ToString.Trim
            NuovoRecord("CodiceFornitore") = DtLibri.Rows(i).Item("CodISBN").ToString.Trim
            NuovoRecord("CodiceCategoria") = "LIBRI"
            NuovoRecord("Descrizione") = DtLibri.Rows(i).Item("Titolo").ToString.Trim
            NuovoRecord("Descrizione2") = DtLibri.Rows(i).Item("AUTORE").ToString.Trim

            NuovoRecord("FkFornitore") = DtLibri.Rows(i).Item("CODED").ToString.Trim

            DwEditori.RowFilter = ""
            ' Doubling apostrophes keeps the code inside the quoted filter literal, so a value O'X
            ' becomes 'O''X'.
            DwEditori.RowFilter = "coded='" & DtLibri.Rows(i).Item("CODED").ToString.Replace("'", "''") & "'"
            ' Only the first match is read. A CODED with no publisher row leaves the name empty.
            If DwEditori.Count > 0 Then
                NuovoRecord("Fornitore") = DwEditori.Item(0).Item("Editore").ToString
            Else
                NuovoRecord("Fornitore") = ""
            End If

            NuovoRecord("Colore") = ""
            NuovoRecord("FkUm") = "PZ"
            NuovoRecord("TipoUm") = "PEZZI"
            NuovoRecord("QtaUnitaria") = 1.0

            ' A new article has no stock movements yet, so its dates are null and its counters
            ' start at zero.
            NuovoRecord("DataPrimoCarico") = DBNull.Value
            NuovoRecord("DataprimoScarico") = DBNull.Value
            NuovoRecord("DataUltimoCarico") = DBNull.Value
            NuovoRecord("DataUltimoScarico") = DBNull.Value

            NuovoRecord("Giacenza") = 0
            NuovoRecord("Impegno") = 0
            NuovoRecord("NumeroCarichi") = 0
            NuovoRecord("NumeroScarichi") = 0

            ' Only a trimmed value of exactly "22" selects the 22% VAT code. Any other value,
            ' including an empty one, falls to the zero-rate branch.
            Dim status As String = DtLibri.Rows(i).Item("ALIVA").ToString.Trim

            Select Case status
                Case "22"
                    NuovoRecord("CodiceIva_Vendita") = "N000100"
                    NuovoRecord("AliquotaIva_Vendita") = 22

                    NuovoRecord("CodiceIva_Acquisto") = "N000100"
                    NuovoRecord("AliquotaIva_Acquisto") = 22


                    NuovoRecord("Imponibile_Vendita") = Convert.ToDouble(DtLibri.Rows(i).Item("EURO").ToString) / 1.22
                    NuovoRecord("Prezzo_Vendita") = DtLibri.Rows(i).Item("EURO").ToString


                    NuovoRecord("Imponibile_Acquisto") = Convert.ToDouble(DtLibri.Rows(i).Item("EURO").ToString) / 1.22
                    NuovoRecord("Prezzo_Acquisto") = Convert.ToDouble(DtLibri.Rows(i).Item("EURO").ToString)


                ' At zero rate the taxable amount equals the gross price.
                Case Else
                    NuovoRecord("CodiceIva_Vendita") = "N010101"
                    NuovoRecord("AliquotaIva_Vendita") = 0

                    NuovoRecord("CodiceIva_Acquisto") = "N010101"
                    NuovoRecord("AliquotaIva_Acquisto") = 0

                    NuovoRecord("Imponibile_Vendita") = Convert.ToDouble(DtLibri.Rows(i).Item("EURO").ToString)
                    NuovoRecord("Prezzo_Vendita") = DtLibri.Rows(i).Item("EURO").ToString

                    NuovoRecord("Imponibile_Acquisto") = Convert.ToDouble(DtLibri.Rows(i).Item("EURO").ToString)
                    NuovoRecord("Prezzo_Acquisto") = Convert.ToDouble(DtLibri.Rows(i).Item("EURO").ToString)

            End Select


            ' With only one price known, the average equals that single price.
            NuovoRecord("ImponibileMedio_Vendita") = NuovoRecord("Imponibile_Vendita")
            NuovoRecord("ImponibileMedio_Acquisto") = NuovoRecord("Imponibile_Acquisto")

            NuovoRecord("Note") = ""

            NuovoRecord("DataIns") = Now
            NuovoRecord("DataMod") = Now

            NuovoRecord("Idutente") = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin
            NuovoRecord("utente") = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Denominazione

            NuovoRecord("IdutenteMod") = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.IdLogin
            NuovoRecord("UtenteMod") = CALRIRIA.STRUTTURE.Utente.UtenteConnesso.Denominazione

            ' The article row is added first, and both history rows then copy their values from
            ' it.
            DtArticolo.Rows.Add(NuovoRecord)

            ' The name "Codicebarra" still finds the CodiceBarra column because DataTable column
            ' lookup falls back to case-insensitive matching.
            RecStoricoAcquisti("CodiceArticolo") = NuovoRecord("Codicebarra")
            RecStoricoAcquisti("DescrizioneArticolo") = NuovoRecord("Descrizione")
            ' The purchase history records the taxable amount, not the gross price. The same holds
            ' for the sale history.
            RecStoricoAcquisti("PrezzoAcquisto") = NuovoRecord("Imponibile_Acquisto")
            RecStoricoAcquisti("DataIns") = Now
            RecStoricoAcquisti("IdUtente") = NuovoRecord("IdUtente")
            RecStoricoAcquisti("Utente") = NuovoRecord("Utente")
            DtAcquisti.Rows.Add(RecStoricoAcquisti)


            RecStoricoVendita("CodiceArticolo") = NuovoRecord("Codicebarra")
            RecStoricoVendita("DescrizioneArticolo") = NuovoRecord("Descrizione")
            RecStoricoVendita("PrezzoVendita") = NuovoRecord("Imponibile_Vendita")
            RecStoricoVendita("DataIns") = Now
            RecStoricoVendita("IdUtente") = NuovoRecord("IdUtente")
            RecStoricoVendita("Utente") = NuovoRecord("Utente")
            DtVendite.Rows.Add(RecStoricoVendita)

            ' The guard avoids an integer Mod by zero. With 250 rows and a step of 2, the label
            ' updates at i = 0, 2, 4 and so on, showing "1 DI 250", "3 DI 250".
            If altri > 0 Then
                If i Mod altri = 0 Then

                    Me.Label_dettaglio.Text = " PROCESSO DI INSERIMENTO DATI IN CORSO " & (i + 1).ToString & " DI " & DtLibri.Rows.Count
                    System.Windows.Forms.Application.DoEvents()
                End If
            End If


        Next


        Me.Label_dettaglio.Text = " CONSOLIDAMENTO ARTICOLI IN CORSO "
        System.Windows.Forms.Application.DoEvents()

        Errori._GenericError = ""

        ' The three bulk inserts are separate calls. If one fails, the remaining ones are skipped
        ' and the form closes, but the calls already made are not undone here.
        CArticolo._InsertMassivo(DtArticolo, Errori._GenericError)
        If ErroreRilevato() Then Exit Sub


        Me.Label_dettaglio.Text = " CONSOLIDAMENTO STORIA P.ZZI ACQUISTO IN CORSO "
        System.Windows.Forms.Application.DoEvents()

        Errori._GenericError = ""

        cStoricoAcquisti._InsertMassivo(DtAcquisti, Errori._GenericError)
        If ErroreRilevato() Then Exit Sub

        Me.Label_dettaglio.Text = " CONSOLIDAMENTO STORIA P.ZZI VENDITA IN CORSO "
        System.Windows.Forms.Application.DoEvents()

        Errori._GenericError = ""

        CstoricoVendita._InsertMassivo(DtVendite, Errori._GenericError)
        If ErroreRilevato() Then Exit Sub

        ' On success the form closes itself, just as ErroreRilevato does on failure.
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Returns False for a null or empty message. Otherwise it shows the message, closes and
    ''' disposes the form, and returns True. Because the form is disposed by then, callers must exit
    ''' immediately.
    ''' </summary>
    Private Function ErroreRilevato() As Boolean
        If String.IsNullOrEmpty(Errori._GenericError) Then Return False
        MessageBox.Show(Errori._GenericError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Me.Close()
        Me.Dispose()
        Return True
    End Function


End Class
