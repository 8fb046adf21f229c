' Runs one adoption sync for an agency. It asks a web service to build CSV exports for the chosen
' data groups, downloads them as a zip, and refills the local tables from them. The constructor
' stores the update flags and raises MdiForm._StopWorker, and the Shown event enables Timerstart,
' whose first tick runs StartSincroAdozioni on the UI thread. That method drives the chain in
' order: connection test, CreaFileAdozioni, CreaFileZip, ScaricaAdozioni with AvviaDownload and
' AutoUpdate, extraction filtered by VoceInCartella, then a truncate and bulk load per file.
' Progress shows on ksTotale and KsDownload through Application.DoEvents, and each handled exit
' lowers _StopWorker before closing the form.
Imports System.IO
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.STRUTTURE.Utente
Imports CALRIRIA.DATABASE

''' <summary>
''' One instance runs a single sync: the fields are filled by the constructor and by
''' ScaricaAdozioni, and read by StartSincroAdozioni and the download methods.
''' </summary>
Public Class FrmProcessoAdozioni
    'ADOZIONI
    Private _processoPartito As Boolean = False
    ''' <summary>
    ''' _NomeFile, _DirectoryLocale, _FileRemoto and _PathCompletaLocale are filled only by
    ''' ScaricaAdozioni and read by AvviaDownload, so they hold values only after ScaricaAdozioni
    ''' has run.
    ''' </summary>
    Private _NomeFile As String
    Private _DirectoryLocale As String
    Private _FileRemoto As String
    Private _PathCompletaLocale As String
    ''' <summary>
    ''' Set by the constructor, then overwritten by ScaricaAdozioni with InfoAzienda's id;
    ''' SetAggiornaCNF_Adozioni at the end sends whichever value was stored last.
    ''' </summary>
    Private _idAgenzia As String
    ''' <summary>
    ''' Each _Aggiorna flag tells the server whether to export that data group. They are copied from
    ''' the constructor and passed to CreaFileAdozioni in that service's parameter order, which
    ''' differs from the order declared here.
    ''' </summary>
    Private _AggiornaProvince As Boolean = False
    Private _AggiornaComuni As Boolean = False
    Private _AggiornaTipoSprSpe As Boolean = False
    Private _AggiornaSediScolastiche As Boolean = False
    Private _AggiornaScuole As Boolean = False
    Private _AggiornaMappaScuola As Boolean = False
    Private _AggiornaEditori As Boolean = False
    Private _AggiornaMaterie As Boolean = False
    Private _AggiornaLibri As Boolean = False
    Private _AggiornaDisciplineAie As Boolean = False
    Private _AggiornaAdozioni As Boolean = False
    Private _AggiornaProtocollo As Boolean = False
    Private _AggiornaAgenziaAlnerel As Boolean = False
    Private _AggiornaAgenzieProvince As Boolean = False
    Private _AggiornaSocioAlnerel As Boolean = False
    Private _AggiornaSocioAgenzie As Boolean = False
    Private _AggiornaTipiScuola As Boolean = False
    ''' <summary>
    ''' _StopWorker is raised before anything else and lowered again on each exit of
    ''' StartSincroAdozioni that closes the form. The 17 Boolean arguments are copied by position,
    ''' so callers must pass them in exactly this order; the last one lands in _AggiornaTipiScuola.
    ''' </summary>
    Public Sub New(iidAgenzia As String, AggiornaProvince As Boolean, AggiornaComuni As Boolean, AggiornaTipoSprSpe As Boolean, AggiornaSediScolastiche As Boolean, AggiornaScuole As Boolean, AggiornaMappaScuola As Boolean, AggiornaEditori As Boolean, AggiornaMaterie As Boolean, AggiornaLibri As Boolean, AggiornaDisciplineAie As Boolean,
                   AggiornaAdozioni As Boolean, AggiornaProtocollo As Boolean, AggiornaAgenziaAlnerel As Boolean, AggiornaAgenzieProvince As Boolean, AggiornaSocioAlnerel As Boolean, AggiornaSocioAgenzie As Boolean, AggiornaTipoScuola As Boolean)
        InitializeComponent()
        MdiForm._StopWorker = True
        _idAgenzia = iidAgenzia
        _AggiornaProvince = AggiornaProvince
        _AggiornaComuni = AggiornaComuni
        _AggiornaTipoSprSpe = AggiornaTipoSprSpe
        _AggiornaSediScolastiche = AggiornaSediScolastiche
        _AggiornaScuole = AggiornaScuole
        _AggiornaMappaScuola = AggiornaMappaScuola
        _AggiornaEditori = AggiornaEditori
        _AggiornaMaterie = AggiornaMaterie
        _AggiornaLibri = AggiornaLibri
        _AggiornaDisciplineAie = AggiornaDisciplineAie
        _AggiornaAdozioni = AggiornaAdozioni
        _AggiornaProtocollo = AggiornaProtocollo
        _AggiornaAgenziaAlnerel = AggiornaAgenziaAlnerel
        _AggiornaAgenzieProvince = AggiornaAgenzieProvince
        _AggiornaSocioAlnerel = AggiornaSocioAlnerel
        _AggiornaSocioAgenzie = AggiornaSocioAgenzie
        _AggiornaTipiScuola = AggiornaTipoScuola
    End Sub

    Private Sub FrmProcessoAdozioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With the close button off, the form is closed only by the exits of StartSincroAdozioni.
        ShowCloseButton = False

        lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI"
    End Sub

    Private Sub FrmProcessoAdozioni_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Starting the sync from a timer instead of here lets Shown return first, so the form is
        ' painted before the long blocking work begins.
        Timerstart.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the whole sync on the UI thread. Every service call, download and bulk load blocks the
    ''' window, so the DoEvents after each step is what repaints the labels and bars. ksTotale
    ''' climbs by fixed steps to 12, rises one step at a time in the file loop until it reaches 100,
    ''' then is set to fixed values from 74 to 99.
    ''' </summary>
    Private Sub StartSincroAdozioni(ByRef Err As String)
        Dim DataInizio As DateTime
        Dim DataFine As DateTime
        Dim NomeMacchina As String
        Dim NomeFile As String

        ' Both re-entry guards are set before the first DoEvents: the flag stops ticks already
        ' queued, and the disabled timer stops new ones.
        _processoPartito = True
        Timerstart.Enabled = False
        lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "richiesta dati Server"
        ksTotale.Value = 1
        _GenericError = ""
        ' Each status change is followed by DoEvents; without it the label would not repaint until
        ' the next blocking call returned.
        Application.DoEvents()

        ' One service proxy serves every server call in the sync, from the connection test to
        ' SetAggiornaCNF_Adozioni.
        Dim service As New WsAdozioni.Service
            'test connessione
            Try
                ' Only an exception from the test stops the sync here, and it does so silently:
                ' the form closes with no message. Text the test leaves in _GenericError is not
                ' read, and it is emptied again below.
                Call service.TEST_Connection(XmlConfig.ConnectionString.AnnoSocialeGlobale, _GenericError)
            Catch ex As Exception
                MdiForm._StopWorker = False
                Close()
                Exit Sub
            End Try

            ksTotale.Value = 2
            Application.DoEvents()
            ' DataInizio is taken after the connection test, so the time range shown at the end
            ' starts after it.
            DataInizio = Now
            Threading.Thread.Sleep(200)
            ksTotale.Value = 3

            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "in attesa di risposta dal Server"
            Application.DoEvents()

            _GenericError = ""
            ' The host name is stored in UtenteConnesso.NomePc before the export request, and that
            ' same value is later a segment of the download URL and an argument to DeleteZipFile,
            ' so the three steps name the same machine.
            NomeMacchina = System.Net.Dns.GetHostName()
            UtenteConnesso.NomePc = NomeMacchina
            ' Returns the name of the export the server produced; a result starting with "@" is
            ' its error signal, tested next.
            NomeFile = service.CreaFileAdozioni(_idAgenzia, UtenteConnesso.NomePc, _AggiornaAdozioni, _AggiornaAgenziaAlnerel, _AggiornaAgenzieProvince, _AggiornaTipoSprSpe, _AggiornaProvince, _AggiornaComuni, _AggiornaDisciplineAie, _AggiornaEditori, _AggiornaLibri,
                                                _AggiornaMappaScuola, _AggiornaMaterie, _AggiornaProtocollo, _AggiornaScuole, _AggiornaSocioAgenzie, _AggiornaSocioAlnerel, _AggiornaTipiScuola, XmlConfig.ConnectionString.AnnoSocialeGlobale, _GenericError)

            ksTotale.Value = 5
            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Dati Elaborati"
            Application.DoEvents()

            ' A Nothing result shows as just "Ris:", because & treats Nothing as an empty string.
            ' Either case ends the sync before any local table is truncated or any file is
            ' downloaded.
            If NomeFile Is Nothing OrElse NomeFile.StartsWith("@") Then
                MessageBox.Show("Ris:" & NomeFile)
                MdiForm._StopWorker = False
                Me.Close()
            Else

                ksTotale.Value = 6
                lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Compressione Dati"
                Application.DoEvents()
                ' Returns the zip name, or a text containing "@Errore". That marker is tested only
                ' further down, after the download and the server-side delete have already been
                ' tried with this name.
                Dim NomeFileZip As String = service.CreaFileZip(NomeFile, InfoAzienda._DatiAziendali.Idagenzia)

                ksTotale.Value = 7
                lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "inizio Trasferimento Dati"
                Application.DoEvents()
                ' From this call on, _idAgenzia holds InfoAzienda's id instead of the
                ' constructor's, and both the zip lookup and the final server notice use it.
                Dim Scaricato As Boolean = ScaricaAdozioni(InfoAzienda._DatiAziendali.Idagenzia, NomeFileZip)
    
                ksTotale.Value = 8
                lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "inizio Trasferimento Dati"
                Application.DoEvents()

                Try
                    ' The server copy is deleted whatever the download result, and any exception
                    ' from the delete is swallowed, so the branch below depends only on
                    ' NomeFileZip and Scaricato.
                    Call service.DeleteZipFile(NomeFileZip, InfoAzienda._DatiAziendali.Idagenzia, UtenteConnesso.NomePc)
                Catch ex As Exception

                End Try

                ksTotale.Value = 9
                lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "inizio Trasferimento Dati"
                Application.DoEvents()

                ' An error marker from CreaFileZip closes the form without showing any message;
                ' Close is followed by Dispose here and on the download-failure path.
                If NomeFileZip.Contains("@Errore") Then
                    MdiForm._StopWorker = False
                    Close()
                    Dispose()
                ElseIf Not Scaricato Then
                    ' A failed download is shown and the sync stops before any local table is
                    ' touched: the update flags stay set and the server is not told the sync is done.
                    MessageBox.Show("Errore durante il download del file di Adozioni" & vbCrLf & _GenericError, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    MdiForm._StopWorker = False
                    Close()
                    Dispose()
                Else
                    ' The zip is opened from PathFileTemp, while ScaricaAdozioni saved it under
                    ' _DirectoryLocale; the note there says when the two agree. Using closes the
                    ' archive before File.Delete removes it below.
                    Using zip1 As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(PathFileTemp & NomeFileZip)
                        Dim e1 As Ionic.Zip.ZipEntry
                        For Each e1 In zip1
                            ' Entries whose resolved path would fall outside PathFileTemp are
                            ' skipped. The rest overwrite any file of the same name without
                            ' asking, so CSV files left over from an earlier run are replaced by
                            ' this run's copies.
                            If Not VoceInCartella(PathFileTemp, e1.FileName) Then Continue For
                            e1.Extract(PathFileTemp, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                        Next
                    End Using

                    ksTotale.Value = 10
                    lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "inizio Trasferimento Dati"
                    Application.DoEvents()
                    ' Reached only if every extraction succeeded; after it, only the extracted
                    ' files remain.
                    System.IO.File.Delete(PathFileTemp & NomeFileZip)

                    ksTotale.Value = 11
                    lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Dati Ricevuti"
                    Application.DoEvents()

                    ' Only files named with this agency's id, an underscore and a .csv ending are
                    ' loaded: with id 12, 12_LIBRI_1.csv matches and 13_LIBRI_1.csv does not. The
                    ' extracted CSV files therefore have to sit in an Import folder directly under
                    ' PathFileTemp, and GetFiles throws if that folder does not exist.
                    Dim AvaibleFile() As String = System.IO.Directory.GetFiles(PathFileTemp & "Import", InfoAzienda._DatiAziendali.Idagenzia & "_*.csv")

                    'QUESTI SERVONO PER ISTRUZIONI DI TRONCA TABELLE EVENTUALI
                    Dim AdozioniProcessato As Boolean = False
                    ' Each flag records that its table was already truncated in this run. The
                    ' first file for a table empties it, and later files for the same table only
                    ' append: with 12_ADOZIONI_1.csv and 12_ADOZIONI_2.csv, Adozioni is truncated
                    ' once and loaded twice. Truncation always precedes every load of its table,
                    ' so the order GetFiles returns does not change the contents.
                    Dim AdozioniAlnerelProcessato As Boolean = False
                    Dim AdozioniProvinceProcessato As Boolean = False
                    Dim TipiSprSpeProcessato As Boolean = False
                    Dim ProvinceProcessato As Boolean = False
                    Dim ComuniProcessato As Boolean = False
                    Dim TipiScuoleProcessato As Boolean = False
                    Dim DisciplineAieProcessato As Boolean = False
                    Dim EditoriProcessato As Boolean = False
                    Dim GruppiEditorialiProcessato As Boolean = False
                    Dim LibriProcessato As Boolean = False
                    Dim IsbnDigitaliProcessato As Boolean = False
                    Dim MappaScuoleProcessato As Boolean = False
                    Dim MaterieProcessato As Boolean = False
                    Dim ProtocolloProcessato As Boolean = False
                    Dim ScuoleProcessato As Boolean = False
                    Dim SediScolasticheProcessato As Boolean = False
                    Dim SocioAgenzieProcessato As Boolean = False
                    Dim SocioAlnerelProcessato As Boolean = False
                    Dim TmpSostituzioneProcessato As Boolean = False
                    Dim TblSostituzione As Boolean = False
                    Dim TblMapScuolaSostituzione As Boolean = False

                    ' The loop's own increments start from this 12.
                    ksTotale.Value = 12
                    lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati"
                    Application.DoEvents()

                    ' / divides as Double, and the result is rounded to the nearest Integer,
                    ' halves to even: 140 files give 2, 105 give 2, 100 give 1, 20 give 0.
                    Dim UpdateStep As Integer = (AvaibleFile.Length / 70)
                    ' From 1 to 35 files the division rounds to 0 (35 / 70 = 0.5 rounds to even,
                    ' 0), and i Mod 0 would throw DivideByZeroException; forcing 1 makes the
                    ' periodic bumps fire on every file.
                    If UpdateStep = 0 Then UpdateStep = 1

                    ' The tests below are plain substring checks in independent If blocks, not
                    ' ElseIf. A path containing two keys is loaded by both blocks. The underscores
                    ' in keys such as "_PROVINCE_" and "_MAPPASCUOLA_" keep them from matching
                    ' longer names like AGENZIEPROVINCE or MAPPASCUOLASOSTITUZIONE. A truncate or
                    ' load that fails leaves the loop with its error in _GenericError, emptied here
                    ' first.
                    _GenericError = ""
                    ' Every file is tested against every key in one pass, so a single loop fills
                    ' all tables. Inside a block the bar moves only when i is even, counting
                    ' positions in the whole file list, not among that table's files.
                    For i As Integer = 0 To AvaibleFile.Length - 1

                        ' ADOZIONI may appear anywhere in the upper-cased path, so a file carrying
                        ' that word loads into Adozioni as well as into any table its other keys
                        ' select.
                        If AvaibleFile(i).Trim.ToUpper.Contains("ADOZIONI") Then
                            If AdozioniProcessato = False Then
                                _GenericError = ""
                                If Not Query.Application.Dbbind.TruncateTable("Adozioni", _GenericError) Then Exit For
                                AdozioniProcessato = True
                            End If

                            ' The bar stops rising at 100; every block uses the same capped
                            ' increment.
                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            ' Adozioni files are read with ; as the field separator, as are all
                            ' tables except Libri.
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "Adozioni", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Adozioni"
                            Application.DoEvents()
                        End If


                        'sostituzione
                        If AvaibleFile(i).Trim.ToUpper.Contains("_SOSTITUZIONE") Then
                            ' The letter before SOSTITUZIONE keeps the replacement loads apart:
                            ' 12_TMPSOSTITUZIONE_1.csv has P there and
                            ' 12_MAPPASCUOLASOSTITUZIONE_1.csv has A, so neither contains
                            ' _SOSTITUZIONE and neither reaches TBL_Report_A_SOSTITUZIONE.
                            If TblSostituzione = False Then
                                _GenericError = ""
                                If Not Query.Application.Dbbind.TruncateTable("TBL_Report_A_SOSTITUZIONE", _GenericError) Then Exit For
                                TblSostituzione = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "TBL_Report_A_SOSTITUZIONE", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE SOSTITUZIONE" & vbCrLf & "Elaborazione Dati Adozioni"
                            Application.DoEvents()
                        End If

                        'SOSTITUZIONE MAPPA SCUOLE
                        If AvaibleFile(i).Trim.ToUpper.Contains("_MAPPASCUOLASOSTITUZIONE_") Then
                            ' Files named _MAPPASCUOLASOSTITUZIONE_ contain MAPPASCUOLA and
                            ' SCUOLA, but not _MAPPASCUOLA_, SCUOLE or any other key tested here,
                            ' so only this table receives them.
                            If TblMapScuolaSostituzione = False Then
                                _GenericError = ""
                                If Not Query.Application.Dbbind.TruncateTable("TBL_Report_MappaScuola_A_SOSTITUZIONE", _GenericError) Then Exit For
                                TblMapScuolaSostituzione = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "TBL_Report_MappaScuola_A_SOSTITUZIONE", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE MAPPA SCUOLA SOSTITUZIONE" & vbCrLf & "Elaborazione Dati Adozioni"
                            Application.DoEvents()
                        End If


                        ' File key and table name differ here: files with AGENZIEANARPE in the
                        ' name load into AgenzieAlnerel.
                        If AvaibleFile(i).Trim.ToUpper.Contains("AGENZIEANARPE") Then
                            _GenericError = ""
                            If AdozioniAlnerelProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("AgenzieAlnerel", _GenericError) Then Exit For
                                AdozioniAlnerelProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "AgenzieAlnerel", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Ag. Alnerel"
                            Application.DoEvents()
                        End If


                        If AvaibleFile(i).Trim.ToUpper.Contains("AGENZIEPROVINCE") Then
                            _GenericError = ""
                            If AdozioniProvinceProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("AgenzieProvince", _GenericError) Then Exit For
                                AdozioniProvinceProcessato = True
                            End If

                            ' Unlike the other blocks, this one moves the bar on every matching
                            ' file, without the even-position test and without a DoEvents before
                            ' the load, so the bar repaints only at the DoEvents after it.
                            If ksTotale.Value < 100 Then ksTotale.Value += 1

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "AgenzieProvince", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Ag. Province"
                            Application.DoEvents()
                        End If


                        ' COMBINAZIONI files load into CombinazioniTipoSprSpe.
                        If AvaibleFile(i).Trim.ToUpper.Contains("COMBINAZIONI") Then
                            _GenericError = ""
                            If TipiSprSpeProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("CombinazioniTipoSprSpe", _GenericError) Then Exit For
                                TipiSprSpeProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "CombinazioniTipoSprSpe", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati combinazioni"
                            Application.DoEvents()
                        End If


                        ' This key matches the province list but not AGENZIEPROVINCE, whose letter
                        ' before PROVINCE is E, not an underscore.
                        If AvaibleFile(i).Trim.ToUpper.Contains("_PROVINCE_") Then
                            _GenericError = ""
                            If ProvinceProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("Province", _GenericError) Then Exit For
                                ProvinceProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "Province", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Province"
                            Application.DoEvents()
                        End If

                        If AvaibleFile(i).Trim.ToUpper.Contains("COMUNI") Then
                            _GenericError = ""
                            If ComuniProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("Comuni", _GenericError) Then Exit For
                                ComuniProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "Comuni", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Comuni"
                            Application.DoEvents()
                        End If

                        If AvaibleFile(i).Trim.ToUpper.Contains("TIPISCUOLA") Then
                            _GenericError = ""
                            If TipiScuoleProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("TipiScuola", _GenericError) Then Exit For
                                TipiScuoleProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "TipiScuola", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Tipi Scuola"
                            Application.DoEvents()
                        End If

                        ' DISCIPLINEAIE files load into DisciplineAie with the same truncate-once,
                        ' then append, steps.
                        If AvaibleFile(i).Trim.ToUpper.Contains("DISCIPLINEAIE") Then
                            _GenericError = ""
                            If DisciplineAieProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("DisciplineAie", _GenericError) Then Exit For
                                DisciplineAieProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "DisciplineAie", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Discipline Aie"
                            Application.DoEvents()
                        End If


                        ' The editorial groups' file (GRUPPIEDITORIALI) holds EDITORI too: it is loaded by
                        ' its own block below, not into Editori.
                        If AvaibleFile(i).Trim.ToUpper.Contains("EDITORI") AndAlso Not AvaibleFile(i).Trim.ToUpper.Contains("GRUPPIEDI") Then
                            _GenericError = ""
                            If EditoriProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("Editori", _GenericError) Then Exit For
                                EditoriProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "Editori", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Editori"
                            Application.DoEvents()

                        End If


                        ' Any file whose name contains GRUPPIEDI lands here; the Editori block
                        ' above excludes the same substring, so each of these files feeds one of
                        ' the two tables only.
                        If AvaibleFile(i).Trim.ToUpper.Contains("GRUPPIEDI") Then
                            _GenericError = ""
                            If GruppiEditorialiProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("GruppiEditoriali", _GenericError) Then Exit For
                                GruppiEditorialiProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "GruppiEditoriali", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Gruppi Editoriali"
                            Application.DoEvents()
                        End If

                        ' A file for a table whose name merely contains LIBRI, without underscores
                        ' around it, does not match this key.
                        If AvaibleFile(i).Trim.ToUpper.Contains("_LIBRI_") Then
                            _GenericError = ""
                            If LibriProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("Libri", _GenericError) Then Exit For
                                LibriProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            ' Libri is the only table loaded with | as the field separator, so the
                            ' Libri export has to use | while every other export here uses ;.
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "Libri", "|", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Libri"
                            Application.DoEvents()
                        End If

                        ' ISBNDIGITALI files load into Tbl_ISBN_DIGITALI, which
                        ' InizializzaIsbnDigitali later reads through its loader.
                        If AvaibleFile(i).Trim.ToUpper.Contains("_ISBNDIGITALI_") Then
                            _GenericError = ""
                            If IsbnDigitaliProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("Tbl_ISBN_DIGITALI", _GenericError) Then Exit For
                                IsbnDigitaliProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "Tbl_ISBN_DIGITALI", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati isbn Digitali"
                            Application.DoEvents()
                        End If

                        If AvaibleFile(i).Trim.ToUpper.Contains("_MAPPASCUOLA_") Then
                            _GenericError = ""
                            If MappaScuoleProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("MappaScuola", _GenericError) Then Exit For
                                MappaScuoleProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "MappaScuola", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Mappa Scuola"
                            Application.DoEvents()
                        End If


                        ' MATERIE files load into Materie with the same truncate-once, then
                        ' append, steps.
                        If AvaibleFile(i).Trim.ToUpper.Contains("MATERIE") Then
                            _GenericError = ""
                            If MaterieProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("Materie", _GenericError) Then Exit For
                                MaterieProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "Materie", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Materie"
                            Application.DoEvents()
                        End If

                        ' PROTOCOLLO files are not always replaced. After
                        ' CaricaDatiprotocollo(True), the row count of _DtProtocollo picks the
                        ' branch: with no rows the table is truncated and bulk loaded as
                        ' elsewhere; otherwise only numbers missing from it are added, and stored
                        ' rows are never removed or changed.
                        If AvaibleFile(i).Trim.ToUpper.Contains("PROTOCOLLO") Then
                            ' Supplies the schema, the bulk insert and the reload used by the
                            ' merge branch; the empty-table branch does not use it.
                            Dim TMP_Protocollo As New DATABASE.Mapping.DATI.TBL.TBL_Protocollo

                            CARICAMENTODATI.Protocollo.CaricaDatiprotocollo(True)
                            If InfoDataTable.DATI.Protocollo._DtProtocollo.Rows.Count = 0 Then
                                _GenericError = ""

                                If ProtocolloProcessato = False Then
                                    If Not Query.Application.Dbbind.TruncateTable("Protocollo", _GenericError) Then Exit For
                                    ProtocolloProcessato = True
                                End If

                                If i Mod 2 = 0 Then
                                    If ksTotale.Value < 100 Then ksTotale.Value += 1
                                    Application.DoEvents()
                                End If

                                _GenericError = ""
                                If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "Protocollo", ";", _GenericError) Then Exit For
                            Else
                                ' The merge reads the file by column name, Column0 for the number,
                                ' Column1 for the date and Column2 for the school code, so the
                                ' file's columns must come in that position.
                                Dim DtImport As DataTable = FogliExcel.conversioni.ImportCSV_TODATASET(AvaibleFile(i), _GenericError)

                                ' Both sides become text: CStr of each stored NumProtocollo, and
                                ' each file's Column0 as read, so a number counts as known only
                                ' when the two texts are equal.
                                Dim ProtocolloDaSalvare As List(Of String) = (From val In InfoDataTable.DATI.Protocollo._DtProtocollo Select CStr(val("NumProtocollo"))).ToList()
                                Dim ProtocolloDaVerificare As List(Of String) = (From val In DtImport Select CStr(val("Column0"))).ToList()
                                ' Except keeps the file numbers missing locally, each once: stored
                                ' 101 and 102 against file rows 101, 102, 103 and 103 give just
                                ' 103.
                                Dim ProtocolloDaDisattivare As List(Of String) = ProtocolloDaVerificare.Except(ProtocolloDaSalvare).ToList


                                ' When every number in the file is already stored, nothing is
                                ' written and _DtProtocollo keeps the rows loaded at the start of
                                ' the block.
                                If ProtocolloDaDisattivare.Count > 0 Then
                                    Dim DtToUpdate As New DataTable("Protocollo")
                                    TMP_Protocollo._GetSchema(DtToUpdate, _GenericError)
                                    Dim DvToLook As DataView = DtImport.AsDataView

                                    ' Each new number is looked up again in the imported rows
                                    ' through the filter, and only the first matching row is
                                    ' copied. Each new row starts with Esportato and Stampato
                                    ' False and DataEsportazione null.
                                    For i1 As Integer = 0 To ProtocolloDaDisattivare.Count - 1
                                        DvToLook.RowFilter = ""
                                        DvToLook.RowFilter = "Column0='" & ProtocolloDaDisattivare(i1) & "'"

                                        Dim RowNew = DtToUpdate.NewRow()
                                        RowNew("NumProtocollo") = Convert.ToInt32(DvToLook(0)("Column0"))
                                        RowNew("DataProtocollo") = DvToLook(0)("Column1").ToString.Trim
                                        RowNew("CodScuola") = DvToLook(0)("Column2").ToString.Trim
                                        RowNew("Esportato") = False
                                        RowNew("DataEsportazione") = DBNull.Value
                                        RowNew("Stampato") = False
                                        DtToUpdate.Rows.Add(RowNew)
                                    Next

                                    ' The inner loop has already closed, so this Exit For leaves
                                    ' the outer file loop, like every other failed load, and the
                                    ' error check after the loop reports it.
                                    If Not TMP_Protocollo._InsertMassivo(DtToUpdate, _GenericError) Then Exit For
                                    ' _DtProtocollo is replaced with the rows _GetRecord returns
                                    ' after the insert, so it includes the numbers just added.
                                    InfoDataTable.DATI.Protocollo._DtProtocollo = TMP_Protocollo._GetRecord(TMP_Protocollo, False, "", _GenericError)
                                End If


                            End If


                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Protocollo"
                            Application.DoEvents()
                        End If


                        ' SCUOLE is not part of TIPISCUOLA, _MAPPASCUOLA_ or SEDISCOLASTICHE, so
                        ' files carrying only those keys stay out of Scuole.
                        If AvaibleFile(i).Trim.ToUpper.Contains("SCUOLE") Then
                            _GenericError = ""
                            If ScuoleProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("Scuole", _GenericError) Then Exit For
                                ScuoleProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "Scuole", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Scuole"
                            Application.DoEvents()
                        End If


                        ' SEDISCOLASTICHE files load into SediScolastiche with the same
                        ' truncate-once, then append, steps.
                        If AvaibleFile(i).Trim.ToUpper.Contains("SEDISCOLASTICHE") Then
                            _GenericError = ""
                            If SediScolasticheProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("SediScolastiche", _GenericError) Then Exit For
                                SediScolasticheProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "SediScolastiche", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Sedi Scolastiche"
                            Application.DoEvents()
                        End If


                        ' SOCIOAGENZIE files load into SocioAgenzie with the same truncate-once,
                        ' then append, steps.
                        If AvaibleFile(i).Trim.ToUpper.Contains("SOCIOAGENZIE") Then
                            _GenericError = ""
                            If SocioAgenzieProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("SocioAgenzie", _GenericError) Then Exit For
                                SocioAgenzieProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "SocioAgenzie", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Socio Agenzia"
                            Application.DoEvents()
                        End If


                        ' File key and table name differ here: files with SOCIOANARPE in the name
                        ' load into SocioAlnerel.
                        If AvaibleFile(i).Trim.ToUpper.Contains("SOCIOANARPE") Then
                            _GenericError = ""
                            If SocioAlnerelProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("SocioAlnerel", _GenericError) Then Exit For
                                SocioAlnerelProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "SocioAlnerel", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Socio Alnerel"
                            Application.DoEvents()
                        End If


                        ' Apart from the bumps inside the blocks, the bar moves here and again
                        ' after the tmpSostituzione block whenever i is a multiple of UpdateStep;
                        ' with UpdateStep 1 that adds two steps per file.
                        If i Mod UpdateStep = 0 Then
                            If ksTotale.Value < 100 Then ksTotale.Value += 1
                            Application.DoEvents()
                        End If


                        'sostituzione
                        If AvaibleFile(i).Trim.ToUpper.Contains("TMPSOSTITUZIONE") Then
                            ' TMPSOSTITUZIONE files load into tmpSostituzione; placing this block
                            ' after the periodic bump changes only when the bar moves, not what is
                            ' loaded.
                            _GenericError = ""
                            If TmpSostituzioneProcessato = False Then
                                If Not Query.Application.Dbbind.TruncateTable("tmpSostituzione", _GenericError) Then Exit For
                                TmpSostituzioneProcessato = True
                            End If

                            If i Mod 2 = 0 Then
                                If ksTotale.Value < 100 Then ksTotale.Value += 1
                                Application.DoEvents()
                            End If

                            _GenericError = ""
                            If Not Query.Application.Dbbind.InsertMassivoByFile(AvaibleFile(i), "tmpSostituzione", ";", _GenericError) Then Exit For

                            lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Elaborazione Dati Sostituzione"
                            Application.DoEvents()
                        End If

                        If i Mod UpdateStep = 0 Then
                            If ksTotale.Value < 100 Then ksTotale.Value += 1
                            Application.DoEvents()
                        End If

                    Next

                    ' After a failed truncate or load the error is shown and the sync stops: the
                    ' files stay in Import, the update flags stay set and the server is not told
                    ' the sync is done.
                    If _GenericError <> "" Then
                        MessageBox.Show(_GenericError, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        MdiForm._StopWorker = False
                        Me.Close()
                        Exit Sub
                    End If

                    ' Fixed values from here on replace whatever the loop reached, so the bar can
                    ' move back when the loop went past 74.
                    ksTotale.Value = 74
                    lblTitolo.Text = "CARICAMENTO DATI" & vbCrLf & "ISBN DIGITALI"
                    Application.DoEvents()
                    ' The loaders from here to CaricaAgenziaProvinceCompleto run only after a loop
                    ' that ended with _GenericError empty, one after another in this order.
                    Call InizializzaIsbnDigitali()

                    ksTotale.Value = 75
                    lblTitolo.Text = "CARICAMENTO DATI" & vbCrLf & "Prelievo Mappa"
                    Application.DoEvents()
                    ' The label speaks of the map, but the call is the grouped-adoptions loader;
                    ' the map loaders follow in the next step.
                    Call InizializzaAdozioniRaggruppate()

                    ksTotale.Value = 76
                    lblTitolo.Text = "CARICAMENTO DATI" & vbCrLf & "Prelievo Mappa Scuola"
                    Application.DoEvents()
                    Call InizializzaTuttaMappaScuola()

                    ksTotale.Value = 77
                    lblTitolo.Text = "CARICAMENTO DATI" & vbCrLf & "Adozioni"
                    Application.DoEvents()
                    Call CaricaAdozioniComplete()

                    ksTotale.Value = 78
                    lblTitolo.Text = "CARICAMENTO DATI" & vbCrLf & "Adozioni x Stampe"
                    Application.DoEvents()
                    Call CARICAMENTODATI.Adozioni.CaricaAdozioniStampeLibri(InfoAzienda._DatiAziendali, _GenericError)

                    ' 78 is set a second time, so the two stamp loaders share one bar position.
                    ksTotale.Value = 78
                    lblTitolo.Text = "CARICAMENTO DATI" & vbCrLf & "Adozioni x Stampe Statistiche"
                    Application.DoEvents()
                    CARICAMENTODATI.Adozioni.CaricaAdozioniStampesStatistiche()

                    ksTotale.Value = 79
                    lblTitolo.Text = "CARICAMENTO DATI" & vbCrLf & "Adozioni x Stampe"
                    Application.DoEvents()
                    Call CARICAMENTODATI.Editori.CaricaEditoriAdozionali()

                    ksTotale.Value = 80
                    lblTitolo.Text = "CARICAMENTO DATI" & vbCrLf & "Province x Stampe"
                    Application.DoEvents()
                    ' Two AgenzieProvince loaders run back to back, the list one first and then
                    ' the complete one.
                    Call CARICAMENTODATI.AgenzieProvince.CaricaAgenzieProvinceElenco()

                    ksTotale.Value = 81
                    lblTitolo.Text = "CARICAMENTO DATI" & vbCrLf & "Province x Stampe"
                    Application.DoEvents()
                    Call CARICAMENTODATI.AgenzieProvince.CaricaAgenziaProvinceCompleto()

                    ksTotale.Value = 82
                    lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Consolidamento dati"
                    Application.DoEvents()
                    Threading.Thread.Sleep(100)

                    ' Deletes the CSV files listed before the loop, so only files that were loaded
                    ' are removed. The bar rises on i = 0, 17, 34 and so on: 40 files give three
                    ' steps, 82 to 85, before 98 is set.
                    For i As Integer = 0 To AvaibleFile.Length - 1
                        System.IO.File.Delete(AvaibleFile(i))
                        If i Mod 17 = 0 Then
                            ksTotale.Value += 1
                            Application.DoEvents()
                        End If
                    Next

                    ksTotale.Value = 98
                    lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Consolidamento dati"
                    Application.DoEvents()

                    ' This is a non-recursive delete, so Import is removed only once empty, that
                    ' is, if it held nothing but this agency's CSV files deleted above; any other
                    ' file stays there with it.
                    If System.IO.Directory.GetFileSystemEntries(PathFileTemp & "Import\").Length = 0 Then System.IO.Directory.Delete(PathFileTemp & "Import\")

                    ksTotale.Value = 99
                    lblTitolo.Text = "SINCRONIZZAZIONE ADOZIONI" & vbCrLf & "Consolidamento dati"
                    Application.DoEvents()

                    _GenericError = ""
                    ' Called only on this path, after every load and file deletion; the id sent is
                    ' the one ScaricaAdozioni stored in _idAgenzia.
                    service.SetAggiornaCNF_Adozioni(_idAgenzia, _GenericError)

                    DataFine = Now

                    ' Shows DataInizio and DataFine in their default text form, a range running
                    ' from after the connection test to after the server call above.
                    CALRIRIA.UTILITY.MESSAGE.FLAYOUTMESSAGE.Mostra(Me, "Operazione terminata", DataInizio & " - " & DataFine, COSTANTI.Interfacce.Messaggio.Tipo.SUCCESS)

                    ' These worker flags are cleared only here, on success; a failed run leaves
                    ' them as they were, including FlagChiamaNotifica and
                    ' FlagProcessoInEsecuzione.
                    Worker.Adozioni.AggiornaProvince = False
                    Worker.Adozioni.AggiornaComuni = False
                    Worker.Adozioni.AggiornaTipoSprSpe = False
                    Worker.Adozioni.AggiornaSediScolastiche = False
                    Worker.Adozioni.AggiornaScuole = False
                    Worker.Adozioni.AggiornaMappaScuola = False
                    Worker.Adozioni.AggiornaEditori = False
                    Worker.Adozioni.AggiornaMaterie = False
                    Worker.Adozioni.AggiornaLibri = False
                    Worker.Adozioni.AggiornaDisciplineAie = False
                    Worker.Adozioni.AggiornaAdozioni = False
                    Worker.Adozioni.AggiornaProtocollo = False
                    Worker.Adozioni.AggiornaAgenziaAlnerel = False
                    Worker.Adozioni.AggiornaAgenzieProvince = False
                    Worker.Adozioni.AggiornaSocioAlnerel = False
                    Worker.Adozioni.AggiornaSocioAgenzie = False
                    Worker.Adozioni.FlagChiamaNotifica = False
                    Worker.Adozioni.FlagProcessoInEsecuzione = False

                    ' An open statistics form is closed once the user acknowledges the notice; a
                    ' new one is opened below in either case, so each successful sync ends with a
                    ' fresh instance.
                    If GestoreForm.Forms.Finestra.VerificaFormAperto("Frm_Adozioni_Visualizza", False, False) Then
                        Dim frm As FrmMessageBox
                        frm = New FrmMessageBox("Attenzione",
                                                "E' necessario aggiornare La maschera di Statistiche adozionali.<br/>" &
                                                "La maschera verra pertanto aggiornata ",
                                                "INFORMATION_BOX")
                        frm.ShowDialog(Me)

                        GestoreForm.Forms.Finestra.ChiudiForm(MdiForm, "Frm_Adozioni_Visualizza")
                    End If

                    ' The MDI parent is maximised before the new child is attached to it and
                    ' maximised too.
                    MdiForm.WindowState = FormWindowState.Maximized

                    Dim frmV As New Frm_Adozioni_Visualizza
                    frmV.MdiParent = MdiForm
                    frmV.WindowState = Windows.Forms.FormWindowState.Maximized
                    frmV.Show()

                    ' _StopWorker is lowered before Close, as on every failure path above.
                    MdiForm._StopWorker = False
                    Me.Close()
                    Me.Dispose()
                End If
            End If
    End Sub

        ''' <summary>
        ''' Builds the local and remote paths for the zip and returns AvviaDownload's result, moving
        ''' KsDownload through 5, 10, 15 and 20 first. Both arguments are stored in fields, which
        ''' AvviaDownload then reads.
        ''' </summary>
        Private Function ScaricaAdozioni(iidAgenzia As String, iNomeFile As String) As Boolean

        KsDownload.Value = 5
        Application.DoEvents()

        _idAgenzia = iidAgenzia
        _NomeFile = iNomeFile
        KsDownload.Value = 10
        Application.DoEvents()
        ' Keeps PathFileTemp up to and including its last backslash. "C:\Tmp\Galtadex\" stays
        ' "C:\Tmp\Galtadex\", and "C:\Tmp\Galtadex" becomes "C:\Tmp\". The zip is later read from
        ' PathFileTemp & NomeFileZip, so the two match only when PathFileTemp ends with a
        ' backslash. A PathFileTemp with no backslash makes Substring throw.
        _DirectoryLocale = PathFileTemp.Substring(0, PathFileTemp.LastIndexOf("\")) & "\"
        ' A folder created here gets a rule giving the Everyone SID (WorldSid) full control. The
        ' rule has no inheritance flags, so it covers the folder itself, not the files later
        ' written into it; a folder that already exists is left unchanged.
        If Not IO.Directory.Exists(_DirectoryLocale) Then
            System.IO.Directory.CreateDirectory(_DirectoryLocale)
            Dim folderInfo = IO.Directory.GetAccessControl(_DirectoryLocale)
            Dim accoutID As New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.WorldSid, Nothing)
            folderInfo.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(accoutID, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow))
            IO.Directory.SetAccessControl(_DirectoryLocale, folderInfo)

        End If
        KsDownload.Value = 15
        Application.DoEvents()

        ' With _DirectoryLocale C:\Tmp\ and name 12.zip, the download is saved as C:\Tmp\12.zip.
        _PathCompletaLocale = _DirectoryLocale & _NomeFile
        ' PathDirAdozioniWeb, agency id, PC name and file name are joined with /, with no
        ' escaping: id 12, PC name PC01 and file 12.zip give a URL ending in /12/PC01/12.zip.
        _FileRemoto = PathDirAdozioniWeb & "/" & _idAgenzia & "/" & UtenteConnesso.NomePc & "/" & _NomeFile
        KsDownload.Value = 20
        Application.DoEvents()
        Return AvviaDownload()

    End Function
    ''' <summary>
    ''' The knob moves from 25 to 95 around the download; the steps in between come from AutoUpdate,
    ''' whose result is returned.
    ''' </summary>
    Private Function AvviaDownload() As Boolean
        KsDownload.Value = 25
        Application.DoEvents()
        Dim Scaricato As Boolean = AutoUpdate(_FileRemoto, _PathCompletaLocale)
        KsDownload.Value = 95
        Application.DoEvents()
        Return Scaricato
    End Function

    ''' <summary>
    ''' Returns True only after DownloadFile completes. Any exception, from the client or the
    ''' transfer, gives False, its message left in _GenericError.
    ''' </summary>
    Public Function AutoUpdate(RemotePath As String, PathLocale As String) As Boolean

        Dim divisore As String = "&**#@!"
        KsDownload.Value = 35
        Application.DoEvents()
        KsDownload.Value = 40
        Application.DoEvents()


        Dim DownLoadautorizzato As Boolean = False
        KsDownload.Value = 45
        Application.DoEvents()
        Try
            KsDownload.Value = 50
            Application.DoEvents()
            Using Client As New System.Net.WebClient
                KsDownload.Value = 55
                Application.DoEvents()

                ' DownloadFile blocks until the whole file is written and replaces any file
                ' already at PathLocale; the bar cannot move during the transfer.
                Client.DownloadFile(RemotePath, PathLocale)
            End Using
            KsDownload.Value = 65
            Application.DoEvents()
            DownLoadautorizzato = True


        Catch ex As Exception
            _GenericError = ex.Message
            Return False
        End Try

        Return DownLoadautorizzato

    End Function

    ''' <summary>
    ''' Tells whether a zip entry would extract inside cartella, with a null or empty cartella
    ''' meaning the current directory. GetFullPath makes both paths absolute and resolves ..
    ''' segments, and the added separator keeps base C:\Tmp from accepting C:\Tmp2\x.csv. With base
    ''' C:\Tmp\, Import/a.csv becomes C:\Tmp\Import\a.csv and passes, ..\a.csv becomes C:\a.csv and
    ''' fails, and a rooted name such as D:\a.csv is kept whole by Combine and fails. Case is
    ''' ignored.
    ''' </summary>
    Private Function VoceInCartella(cartella As String, nomeVoce As String) As Boolean
        Dim baseFull As String = Path.GetFullPath(If(String.IsNullOrEmpty(cartella), ".", cartella))
        If Not baseFull.EndsWith(Path.DirectorySeparatorChar.ToString()) Then baseFull &= Path.DirectorySeparatorChar
        Dim destinazione As String = Path.GetFullPath(Path.Combine(baseFull, nomeVoce))
        Return destinazione.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Empties _GenericError before calling the ISBN loader, so text left by earlier steps does not
    ''' reach it.
    ''' </summary>
    Private Sub InizializzaIsbnDigitali()
        _GenericError = ""
        CARICAMENTODATI.IsbnDigitali.CaricaTuttiISBN()
    End Sub

    ''' <summary>
    ''' Empties _GenericError, then calls the grouped-adoptions loader.
    ''' </summary>
    Private Sub InizializzaAdozioniRaggruppate()
        _GenericError = ""
        CARICAMENTODATI.Adozioni.CaricaAdozioniRaggruppate()
    End Sub


    ''' <summary>
    ''' Calls the MappaScuole loader and then its SOSTITUZIONE counterpart, one after the other.
    ''' </summary>
    Private Sub InizializzaTuttaMappaScuola()
        Call CARICAMENTODATI.MappaScuole.CaricaMappaScuola()
        Call CARICAMENTODATI.SOSTITUZIONE.MappaScuole.CaricaMappaScuola()
    End Sub

    Private Sub CaricaAdozioniComplete()
    End Sub

    ''' <summary>
    ''' Any tick after the first returns at once, and StartSincroAdozioni also disables the timer,
    ''' so the sync begins on the first tick only.
    ''' </summary>
    Private Sub Timerstart_Tick(sender As Object, e As EventArgs) Handles Timerstart.Tick
        If _processoPartito = True Then Exit Sub
        _GenericError = ""
        Call StartSincroAdozioni(_GenericError)
    End Sub
End Class
