' Shows, prints or exports one Crystal report, picked by a string key passed to the constructor
' together with the data, a print-now flag, a printer name and PDF output settings. The Load
' handler does all the work in order: it maps the key to a window title, an XSD file name and up
' to three .rpt paths, then offers to download any .rpt file not found on disk through
' FrmDownLoadStampe. It then loads the main report and binds either the DataView or, when that is
' Nothing, the DataSet to the report and its subreports. Finally it hands the report to the viewer
' cr, or prints or exports it at once and closes the form. The single ReportDocument in Report is
' shared by Load and FormClosing, which releases it. Option Compare Text makes every Select Case
' on the key in this file case-insensitive.
Option Compare Text

Imports DevComponents.DotNetBar
Imports CrystalDecisions
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CALRIRIA.STAMPE
Imports CALRIRIA.ENTITA
Imports System.IO
Imports System.Data.SqlClient
Imports CALRIRIA.DATABASE
Imports CALRIRIA.UTILITY
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.ORDINI
Imports CrystalDecisions.Shared


Public Class FrmAntePrimaStampe
    Dim NPage As Integer = 1

    ''' <summary>
    ''' Created together with the form and reused for its whole life: Load fills it, the viewer or
    ''' the printer uses it, and FormClosing closes and disposes it.
    ''' </summary>
    Dim Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = New CrystalDecisions.CrystalReports.Engine.ReportDocument()
    ''' <summary>
    ''' Full path of the main .rpt. It stays empty when the key matches no case, and Load then stops
    ''' before checking or loading anything.
    ''' </summary>
    Dim NomeRpt As String = String.Empty
    ''' <summary>
    ''' Path of the first subreport file, or empty when there is none. In the DataSet branch its
    ''' file name is also used as the name of the subreport embedded in the main report.
    ''' </summary>
    Dim NomeSubReport As String = String.Empty
    ''' <summary>
    ''' Path of a second subreport file. Among the keys handled in Load, only
    ''' Adozioni_StampaClasse_B sets it to a path, so it is the only key that checks three files.
    ''' </summary>
    Dim NomeSubReportSub As String = String.Empty
    ''' <summary>
    ''' Separate from _NomeStampante, which is the field the print path reads and fills.
    ''' </summary>
    Public NomeStampante As String
    ''' <summary>
    ''' Report key that the Select Case in Load matches against. An unknown key leaves the form with
    ''' an empty viewer.
    ''' </summary>
    Dim _Tipostampa As String
    Dim _dataRiferiemento As Date
    ''' <summary>
    ''' When True, the viewer is never filled: the report goes straight to a printer or to a PDF
    ''' file, and the form then closes itself.
    ''' </summary>
    Dim _FlagStampaSubito As Boolean
    ''' <summary>
    ''' Target printer for direct printing. If it is Nothing, or empty while PDF output is off, a
    ''' print dialog asks for one.
    ''' </summary>
    Dim _NomeStampante As String
    Dim _StringaIdRiferimento As String = ""
    ''' <summary>
    ''' When this is not Nothing it takes priority as the report data source, and the same view is
    ''' also bound to each subreport. _DataSetOut is used only when this is Nothing.
    ''' </summary>
    Dim _DataTableOut As New DataView
    ''' <summary>
    ''' Used only when the DataView is Nothing. Subreports then get single tables looked up by name,
    ''' such as Scuole, Copertina or SedeScolastica.
    ''' </summary>
    Dim _DataSetOut As New DataSet
    Dim _IArchivioStorico As Boolean = False

    'Adobe PDF Setting
    Dim _FlagPDF As Boolean
    ''' <summary>
    ''' PDF output path is built as _Directory + "\" + _NomeFile. For example, "C:\Out" and "a.pdf"
    ''' give "C:\Out\a.pdf". A _Directory that already ends in a backslash produces a doubled
    ''' separator.
    ''' </summary>
    Dim _NomeFile As String = ""
    Dim _Directory As String = ""
    'Adobe PDF Setting Fine ()
    Public Sub New(ByVal itipoStampa As String, ByVal iFlagStampaSubito As Boolean, ByVal iNomeStampante As String, ByVal iDtRiferimento As DataView, ByVal iDsRiferimento As DataSet, ByVal iArchiviostorico As Boolean, ByVal iFlagPdf As Boolean, Optional ByVal iNomeFile As String = "", Optional ByVal iDirectory As String = "")

        ' This call is required by the designer.
        InitializeComponent()


        ' The constructor only stores its arguments and does no loading. All report work waits for
        ' the Load event, so every setting must be passed here before the form is shown. iNomeFile
        ' and iDirectory matter only when iFlagPdf is True.
        _Tipostampa = itipoStampa
        _FlagPDF = iFlagPdf
        _NomeFile = iNomeFile
        ' impostazione stampa subito 
        _FlagStampaSubito = iFlagStampaSubito
        _NomeStampante = iNomeStampante

        _Directory = iDirectory

        _StringaIdRiferimento = ""

        'imposto Data Di riferimento
        _DataTableOut = iDtRiferimento
        ' Either data argument may be Nothing, but the DataView decides the branch. A Nothing
        ' DataView means the DataSet must be usable, or binding fails and its exception text is
        ' shown.
        _DataSetOut = iDsRiferimento
        ' imposto Comando di selezione 
        _IArchivioStorico = iArchiviostorico


        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Closing and disposing the document releases the engine's hold on the loaded .rpt files. On
    ''' the print-now path Report has already been closed at the end of Load, so it is closed again
    ''' here before being disposed.
    ''' </summary>
    Private Sub FrmAntePrimaStampe_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Report IsNot Nothing Then
            Report.Close()
            Report.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Runs once when the form first shows. Work happens in a fixed order: resolve the key, check
    ''' the files and download any that are missing, load and bind the report, then view it, print
    ''' it or export it. Any Exit Sub along the way leaves later steps undone.
    ''' </summary>
    Private Sub FrmStampeA4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '================ Carico Schema XSD ======================
        Dim fileXSD As String
        ' The trailing backslash lets each case simply append an XSD file name to build a full
        ' path inside this folder.
        fileXSD = ModuloDirectory.XSDDirectory.Trim + "\"
        ' CREO LA DIRECTORY DI SALVATAGGIO SE NON ESISTE 
        ' se non esiste la cartella_XSD è ubicata in tempo utente 
        If IO.Directory.Exists(fileXSD) = False Then
            ' The folder must exist before the one case that writes a schema file into it.
            IO.Directory.CreateDirectory(fileXSD)
        End If
        ' Lets pending window messages run so the form can paint before the slower report loading
        ' starts.
        Application.DoEvents()

        '''********************************************************************************************
        '''********************************************************************************************
        '''******************** INIZIO Caricamento delle Stampe Disponibili ***************************
        '''********************************************************************************************
        '''********************************************************************************************
        '   per comodita switcho dalla chiave del nome della tabella sul DB
        Select Case (_Tipostampa)

            ''''''''''''''' MODULO EDITORIA '''''''''''''''''''''''
            Case "StampaScuolePervenuteNonPervenute"
                '=============================================================''
                '           CARICO LA STAMPA DI INTE
                '=============================================================''
                Me.Text = "Stampa Scuole Pervenute / Non Pervenute "
                '===========================================================
                '    assegno il nome dell' Xsd
                '===========================================================
                fileXSD = fileXSD + "Sk_StampaScuolePervenuteNonPervenute.XSD"
                ' The two subreport paths are cleared, so only the main file is checked and loaded
                ' for this key.
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\SediScolatiche\rpt_Scuole_PervenuteNonPervenute_V2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
                ' Hides the viewer's side panel for this report.
                cr.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
            Case "Stampa_SchedaRegistrazione"
                '=============================================================''
                '           CARICO LA STAMPA DI INTE
                '=============================================================''
                Me.Text = "Stampa Scheda Registrazione Agente "
                '===========================================================
                '    assegno il nome dell' Xsd
                '===========================================================
                fileXSD = fileXSD + "Sk_Stampa_SchedaRegistrazione.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Registrazione\Rpt_SchedaRegistrazione_V6.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
                cr.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
            Case "Stampa_Zonario_Agente"
                Me.Text = "Stampa Zonario Agente "
                ' Lets the user export the report from the viewer toolbar.
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_Stampa_Zonario_Agente.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Agenti\Rpt_Agenti_zonario_V2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "Stampa_Zonario_Agente_xMarchio"

                Me.Text = "Stampa Zonario Agente x Marchio "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_Stampa_Zonario_Agente_xMarchìo.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Agenti\Rpt_Agenti_zonario_xMArchio_V2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "Stampa_Zonario_Agente_Groupby"
                Me.Text = "Stampa Zonario Agente (TUTTI) "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_Stampa_Zonario_Agente_GROUPBY.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Agenti\Rpt_Agenti_zonario_groupby_v2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
                ' Shows the group tree so the user can jump between groups. This is the only case
                ' that asks for that panel.
                cr.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.GroupTree
            Case "Stampa_Provigioni_Agente_PerEditore"

                Me.Text = "Stampa Provvigioni Agenti X Editore "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_Stampa_Provigioni_Agente_PerEditore.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Agenti\Rpt_Agenti_ProvEditore_V7.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "Stampa_Provigioni_Agente_PerScuola"

                Me.Text = "Stampa Provvigioni Agenti X Scuola "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_Stampa_Provigioni_Agente_PerScuola.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Agenti\Rpt_Agenti_ProvScuola_V2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "Stampa_iniziociclo_Agente_SenzaDettaglioEditore"

                Me.Text = "Stampa Inizio Ciclo Agenti Senza Dettaglio"
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_Stampa_iniziociclo_Agente_SenzaDettaglioEditore.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Agenti\Rpt_iniziociclo_Agente_SenzaDettaglioEditore.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "Stampa_iniziociclo_Agente_SenzaDettaglioEditore_CONSALTOPAGINA"

                Me.Text = "Stampa Inizio Ciclo Agenti Senza Dettaglio"
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_Stampa_iniziociclo_Agente_SenzaDettaglioEditore.XSD"
                ' The page-break variants reuse the XSD name of their base case and differ only in
                ' the .rpt file they load.
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Agenti\Rpt_iniziociclo_Agente_SenzaDettaglioEditore_CONSALTOPAGINA.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "Stampa_iniziociclo_Agente_ConDettaglioEditore"

                Me.Text = "Stampa Inizio Ciclo Agenti Con Dettaglio"
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_Stampa_iniziociclo_Agente_ConDettaglioEditore.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Agenti\Rpt_iniziociclo_Agente_ConDettaglioEditore_V2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "Stampa_iniziociclo_Agente_ConDettaglioEditore_CONSALTOPAGINA"

                Me.Text = "Stampa Inizio Ciclo Agenti Con Dettaglio"
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_Stampa_iniziociclo_Agente_ConDettaglioEditore.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Agenti\Rpt_iniziociclo_Agente_ConDettaglioEditore_V2_CONSALTOPAGINA.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheAdozioniDisciplina"

                Me.Text = "Stampa Statistiche Adozionali X disciplina "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaStaticheAdozioniDisciplina.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_Statistiche_AdozioniDisciplina_V2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheAdozioniEditori"

                Me.Text = "Stampa Statistiche Adozionali X Editore "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaStaticheAdozioniEditori.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_Statistiche_AdozioniEditore_V8.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheAdozioniEditori_Totali"

                Me.Text = "Stampa Statistiche Adozionali X Editore "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaStaticheAdozioniEditori_Totale.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_Statistiche_Adozioni_Totale_Editore_V4.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheAdozioniScuole"


                Me.Text = "Stampa Statistiche Adozionali X Scuola "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaStaticheAdozioniScuole.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_Statistiche_AdozioniScuole_V2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheAdozioniScuole_SaltoPagina"

                Me.Text = "Stampa Statistiche Adozionali X Scuola con salto Pagina"
                cr.ShowExportButton = True
                ' Shares its XSD name with StampaStaticheAdozioniScuole. Only the layout file
                ' changes.
                fileXSD = fileXSD + "SK_StampaStaticheAdozioniScuole.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_Statistiche_AdozioniScuole_SaltoPagina_V3.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheAdozioniScuole_Compatte"

                cr.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
                Me.Text = "Stampa Statistiche Adozionali X Scuola Compatte "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaStaticheAdozioniScuole_Compatte.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_Statistiche_AdozioniScuole_Compatte_V3.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheAdozioniScuole_Compatte_SaltoPagina"

                cr.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
                Me.Text = "Stampa Statistiche Adozionali X Scuola Compatte - salto Pagina "
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaStaticheAdozioniScuole_Compatte.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_Statistiche_AdozioniScuole_Compatte_SaltoPagina_V3.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheMAMM_Griglia"

                cr.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
                cr.ShowExportButton = True
                Me.Text = "Stampa Statistiche M.a.m.m. "
                fileXSD = fileXSD + "SK_StampaStaticheMAMM_griglia.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_StampaStaticheMAMM_Griglia_V4.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheMAMS_Griglia"

                cr.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
                cr.ShowExportButton = True
                Me.Text = "Stampa Statistiche M.a.m.s. "
                fileXSD = fileXSD + "SK_StampaStaticheMAMS_griglia.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_StampaStaticheMAMS_Griglia_V2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaStaticheMAMM_RIEPILOGO"

                cr.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
                cr.ShowExportButton = True
                Me.Text = "Stampa Statistiche M.a.m.m. Riepilogo"
                fileXSD = fileXSD + "SK_StampaStaticheMAMM_riepilogo.XSD"
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Statistiche\Rpt_StampaStatisticheMAMM_Riepiloghi_V2.rpt"
                NomeSubReport = ""
                NomeSubReportSub = ""
            Case "StampaSediScolasticheElencoSedi"
                Me.Text = " Stampa Foglio Scuola"
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaSediScolasticheElencoSedi.XSD"
                ' Uses &= on a field that starts as String.Empty, so NomeRpt ends up equal to this
                ' path. NomeSubReport stays empty, so no subreport is checked or bound.
                NomeRpt &= ModuloDirectory.ReportDirectory.Trim + "\SediScolatiche\rpt_Scuole_PervenuteNonPervenute_V2.rpt"
                NomeSubReport &= ""
            Case "StampaSediScolasticheFoglioScuola"
                Me.Text = " Stampa Foglio Scuola"
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaSediScolasticheFoglioScuola.XSD"
                NomeRpt &= ModuloDirectory.ReportDirectory.Trim + "\SediScolatiche\Rpt_SediScolastiche_FoglioScuola_V20.rpt"
                ' A non-empty NomeSubReport sends this key to the default subreport handling later
                ' in Load.
                NomeSubReport &= ModuloDirectory.ReportDirectory.Trim + "\SediScolatiche\Rpt_Sub_Report_ElencoPlessi_FoglioScuola_V3.rpt"
                NomeSubReportSub = ""
            Case "StampaSediScolasticheFoglioScuola_Nuova"
                Me.Text = " Stampa Foglio Scuola"
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaSediScolasticheFoglioScuola_Nuova.XSD"
                NomeRpt &= ModuloDirectory.ReportDirectory.Trim + "\SediScolatiche\Rpt_SediScolastiche_FoglioScuola_DisciplinaV5.rpt"
                NomeSubReport &= ModuloDirectory.ReportDirectory.Trim + "\SediScolatiche\Rpt_Sub_Report_ElencoPlessi_FoglioScuola_V3.rpt"
                NomeSubReportSub = ""
                ' carico la struttura Xml 
                _DataSetOut.WriteXmlSchema(fileXSD)
            Case "StampaSediScolasticheFoglioScuola_Nuova_V2"
                Me.Text = " Stampa Foglio Scuola"
                cr.ShowExportButton = True
                fileXSD = fileXSD + "SK_StampaSediScolasticheFoglioScuola_Nuova_V2.XSD"
                NomeRpt &= ModuloDirectory.ReportDirectory.Trim + "\SediScolatiche\Rpt_SediScolastiche_FoglioScuola_DisciplinaV9.rpt"
                NomeSubReport &= ModuloDirectory.ReportDirectory.Trim + "\SediScolatiche\Rpt_Sub_Report_ElencoPlessi_FoglioScuola_V3.rpt"
                NomeSubReportSub = ""
            Case "StampaSediScolasticheFoglioScuola_Copertina"
                Me.Text = " Stampa Copertina Foglio Scuola"
                fileXSD = fileXSD + "SK_StampaSediScolasticheFoglioScuola.XSD"
                ' The main report here is a cover layout. In the DataSet branch its subreport is
                ' bound to the SedeScolastica table.
                NomeRpt &= ModuloDirectory.ReportDirectory.Trim + "\Copertina\Rpt_sub_report_copertina_v2.rpt"
                NomeSubReport &= ModuloDirectory.ReportDirectory.Trim + "\SediScolatiche\Rpt_Sub_Report_ElencoPlessi_FoglioScuola_V3.rpt"
                NomeSubReportSub = ""

            Case "Adozioni_StampaClasse_EE"
                ' Two settings follow for the same property. The later True wins, so the export
                ' button is shown for this key.
                cr.ShowExportButton = False
                Me.Text = "Stampa Classe"
                cr.ShowExportButton = True
                fileXSD += "SK_Stampa_Classe.XSD"
                NomeRpt &= ModuloDirectory.ReportDirectory.Trim + "\Adozioni\Rpt_Adozioni_StampaClasse_EE_V1.rpt"
                NomeSubReport &= ModuloDirectory.ReportDirectory.Trim + "\Adozioni\Rpt_Adozioni_Copertina_A1.rpt"
                NomeSubReportSub = ""
            Case "Adozioni_StampaClasse"
                Me.Text = "Stampa Classe"
                ' Class prints hide the export button, so the user can only view or print from the
                ' viewer.
                cr.ShowExportButton = False
                fileXSD = fileXSD + "SK_Stampa_Classe.XSD"
                NomeRpt &= ModuloDirectory.ReportDirectory.Trim + "\Adozioni\Rpt_Adozioni_StampaClasse_v7.rpt"
                NomeSubReport &= ModuloDirectory.ReportDirectory.Trim + "\Adozioni\Rpt_Adozioni_Copertina_A1.rpt"
                NomeSubReportSub = ""
            Case "Adozioni_StampaClasse_B"
                Me.Text = "Stampa Classe Tipo B"
                cr.ShowExportButton = False
                fileXSD = fileXSD + "SK_Stampa_Classe_B.XSD"
                ' The only case that fills all three paths, so the main report, the cover
                ' subreport and the second subreport are each checked for existence below.
                NomeRpt = ModuloDirectory.ReportDirectory.Trim + "\Adozioni\Rpt_Adozioni_StampaClasse_B_v6.rpt"
                NomeSubReport &= ModuloDirectory.ReportDirectory.Trim + "\Adozioni\Rpt_Adozioni_Copertina_B_V1.rpt"
                NomeSubReportSub &= ModuloDirectory.ReportDirectory.Trim + "\Adozioni\Rpt_Sub_Report_ElencoPlessi_FoglioScuola_ADO.rpt"

        End Select

        '''********************************************************************************************
        '''******************** FINE Caricamento delle Stampe Disponibili *****************************
        '''********************************************************************************************


        If NomeRpt.Trim.Length = 0 Then
            ' Reached when the key matched no case. The form still opens, but with nothing in the
            ' viewer.
            Exit Sub
        End If
        ''' controllo la presenza del file di stampa 
        If Not ReadWriteUtility.MyFile.ControllaSeEsisteFile(NomeRpt) Then
            '' Chiedo se si desidera far partire il dawnload 
            Dim RispostaMessaggio As DialogResult = MessageBox.Show("Attenzione !!! " + ControlChars.CrLf + "Il File di stampa richiesto non è installato sulla vostra macchina " + ControlChars.CrLf + "si desidera scaricarlo ?", "File di Stampa Mancante", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If RispostaMessaggio = System.Windows.Forms.DialogResult.No Then
                MessageBox.Show("Si è scelto di non scaricare il file ... L'elaborazione verrà interrotta", "Elaborazione interrotta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Refusing the download disposes the form. Exit Sub then keeps the rest of Load
                ' from touching it.
                Me.Dispose()
                Me.Close()
                Exit Sub
            Else
                ' Si desidera scaricare il file 
                ' prima metto il nome della cartella
                Dim NomeDelDirectory As String = ""
                ' Builds "folder/file" from the last two path parts. For example,
                ' "R\Agenti\Rpt_X.rpt" splits into 3 parts, so indexDirectory is 2 and the result
                ' is "Agenti/Rpt_X.rpt". The path needs at least one backslash; the
                ' ReportDirectory prefix supplies it.
                Dim indexDirectory As Integer = NomeRpt.Split("\").Length - 1
                NomeDelDirectory = NomeRpt.Split("\")(indexDirectory - 1) + "/" + NomeRpt.Split("\").Last
                '' RPT
                Dim FrmDowload As New FrmDownLoadStampe(NomeRpt, NomeDelDirectory)

                ' Modal call. The download form's _Stato and _MessaggioFinale are read only after
                ' it closes and before it is disposed.
                FrmDowload.ShowDialog()
                Dim condizioneStampa As String = FrmDowload._Stato
                Dim MessaggioRitornoDownload As String = FrmDowload._MessaggioFinale
                FrmDowload.Close()
                FrmDowload.Dispose()

                ' "X" is handled as a failed download: the error message is shown and the form is
                ' disposed. Any other status shows its message as information and lets loading
                ' continue.
                Select Case condizioneStampa
                    Case "X"
                        MessageBox.Show(MessaggioRitornoDownload, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Dispose()
                        Me.Close()
                        Exit Sub
                    Case Else
                        MessageBox.Show(MessaggioRitornoDownload, "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Select
            End If

        End If
        ' Same check and download flow as for the main file, run only when a subreport path was
        ' set.
        If NomeSubReport.Trim.Length > 0 Then
            If Not ReadWriteUtility.MyFile.ControllaSeEsisteFile(NomeSubReport) Then
                '' Chiedo se si desidera far partire il dawnload 
                Dim RispostaMessaggio As DialogResult = MessageBox.Show("Attenzione !!! " + ControlChars.CrLf + "Il File di Sub-stampa richiesto non è installato sulla vostra macchina " + ControlChars.CrLf + "si desidera scaricarlo ?", "File di Stampa Mancante", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If RispostaMessaggio = System.Windows.Forms.DialogResult.No Then
                    MessageBox.Show("Si è scelto di non scaricare il file ... L'elaborazione verrà interrotta", "Elaborazione interrotta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Dispose()
                    Me.Close()
                    Exit Sub
                Else
                    ' Si desidera scaricare il file 
                    ' prima metto il nome della cartella
                    Dim NomeDelDirectory As String = ""
                    Dim indexDirectory As Integer = NomeSubReport.Split("\").Length - 1
                    ' Same "folder/file" derivation as for the main report, applied to the
                    ' subreport path.
                    NomeDelDirectory = NomeSubReport.Split("\")(indexDirectory - 1) + "/" + NomeSubReport.Split("\").Last
                    '' RPT
                    Dim FrmDowload As New FrmDownLoadStampe(NomeSubReport, NomeDelDirectory)

                    FrmDowload.ShowDialog()
                    Dim condizioneStampa As String = FrmDowload._Stato
                    Dim MessaggioRitornoDownload As String = FrmDowload._MessaggioFinale
                    FrmDowload.Close()
                    FrmDowload.Dispose()

                    Select Case condizioneStampa
                        Case "X"
                            MessageBox.Show(MessaggioRitornoDownload, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.Dispose()
                            Me.Close()
                            Exit Sub
                        Case Else
                            MessageBox.Show(MessaggioRitornoDownload, "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select
                End If
            End If
        End If
        ' Third file check, reached with a path only for Adozioni_StampaClasse_B.
        If NomeSubReportSub.Trim.Length > 0 Then
            If Not ReadWriteUtility.MyFile.ControllaSeEsisteFile(NomeSubReportSub) Then
                '' Chiedo se si desidera far partire il dawnload 
                Dim RispostaMessaggio As DialogResult = MessageBox.Show("Attenzione !!! " + ControlChars.CrLf + "Il File di Sub-stampa richiesto non è installato sulla vostra macchina " + ControlChars.CrLf + "si desidera scaricarlo ?", "File di Stampa Mancante", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If RispostaMessaggio = System.Windows.Forms.DialogResult.No Then
                    MessageBox.Show("Si è scelto di non scaricare il file ... L'elaborazione verrà interrotta", "Elaborazione interrotta", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Dispose()
                    Me.Close()
                    Exit Sub
                Else
                    ' Si desidera scaricare il file 
                    ' prima metto il nome della cartella
                    Dim NomeDelDirectory As String = ""
                    Dim indexDirectory As Integer = NomeSubReportSub.Split("\").Length - 1
                    NomeDelDirectory = NomeSubReportSub.Split("\")(indexDirectory - 1) + "/" + NomeSubReportSub.Split("\").Last
                    '' RPT
                    Dim FrmDowload As New FrmDownLoadStampe(NomeSubReportSub, NomeDelDirectory)

                    FrmDowload.ShowDialog()
                    Dim condizioneStampa As String = FrmDowload._Stato
                    Dim MessaggioRitornoDownload As String = FrmDowload._MessaggioFinale
                    FrmDowload.Close()
                    FrmDowload.Dispose()

                    Select Case condizioneStampa
                        Case "X"
                            MessageBox.Show(MessaggioRitornoDownload, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.Dispose()
                            Me.Close()
                            Exit Sub
                        Case Else
                            MessageBox.Show(MessaggioRitornoDownload, "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Select
                End If
            End If
        End If




        ' Carico Schema
        Try
            ' Everything in this outer Try that the inner Try blocks do not catch shows the full
            ' exception text and stops Load. The form then stays open without a report.
            Report.Load(NomeRpt)

            ' The DataView branch binds the same view to every subreport it opens. The DataSet
            ' branch binds named tables instead.
            If _DataTableOut IsNot Nothing Then
                Try

                    ' The main report gets the whole view. The subreports below are given the same
                    ' view.
                    Report.SetDataSource(_DataTableOut)
                    'nuovo inserimento
                    ' gestione delle sub stampe passate 
                    If NomeSubReport.Trim.Length > 0 Then
                        Dim SubReport_Copertina_Tip_A, SubReport_ElencoPlessi As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                        Select Case _Tipostampa
                            Case "Adozioni_StampaClasse"
                                ' OpenSubreport takes the name of a subreport embedded in the main
                                ' .rpt. These literal names must match the report design, or the
                                ' inner Catch shows the exception.
                                SubReport_Copertina_Tip_A = Report.OpenSubreport("Rpt_Adozioni_Copertina_A")
                                SubReport_ElencoPlessi = Report.OpenSubreport("Rpt_Sub_Report_ElencoPlessi_FoglioScuola")

                                ' After opening the embedded subreport, the separate subreport
                                ' file is loaded into it and bound to the same view as the main
                                ' report.
                                SubReport_Copertina_Tip_A.Load(NomeSubReport)
                                SubReport_Copertina_Tip_A.SetDataSource(_DataTableOut)


                                If NomeSubReportSub.Trim.Length > 0 Then
                                    SubReport_ElencoPlessi.Load(NomeSubReportSub)
                                    SubReport_ElencoPlessi.SetDataSource(_DataTableOut)
                                End If
                            Case "Adozioni_StampaClasse_B"
                                ' Type B opens its cover by the embedded name
                                ' Rpt_Adozioni_Copertina_B. The second subreport file is not bound
                                ' in this branch.
                                SubReport_Copertina_Tip_A = Report.OpenSubreport("Rpt_Adozioni_Copertina_B")
                                SubReport_Copertina_Tip_A.Load(NomeSubReport)
                                SubReport_Copertina_Tip_A.SetDataSource(_DataTableOut)
                            Case Else
                                ' Every other key with a subreport, such as the FoglioScuola
                                ' variants, Copertina and Adozioni_StampaClasse_E E, opens the
                                ' embedded ElencoPlessi subreport by this fixed name.
                                SubReport_Copertina_Tip_A = Report.OpenSubreport("Rpt_Sub_Report_ElencoPlessi_FoglioScuola")
                                SubReport_Copertina_Tip_A.Load(NomeSubReport)
                                SubReport_Copertina_Tip_A.SetDataSource(_DataTableOut)
                        End Select

                    End If
                    '============================================
                Catch ex As Exception
                    ' Exit Sub here returns from Load directly, so the outer Catch does not show a
                    ' second message.
                    MessageBox.Show("Errore Da Comunicare : " + ControlChars.NewLine + ex.ToString)
                    Exit Sub
                End Try
            Else
                Try

                    ' The whole DataSet is given to the main report. Each subreport below then
                    ' receives one table picked by key.
                    Report.SetDataSource(_DataSetOut)
                    ' gestione delle sub stampe passate 
                    If NomeSubReportSub.Trim.Length > 0 Then
                        Dim SubReport_As_A1_S1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                        ' The embedded subreport name is taken from the file name, extension
                        ' included. For example,
                        ' "...\Adozioni\Rpt_Sub_Report_ElencoPlessi_FoglioScuola_ADO.rpt" gives
                        ' "Rpt_Sub_Report_ElencoPlessi_FoglioScuola_ADO.rpt". Only type B binds a
                        ' table to it.
                        SubReport_As_A1_S1 = Report.OpenSubreport(NomeSubReportSub.Split("\").Last.ToString.Trim)
                        Select Case _Tipostampa
                            Case "Adozioni_StampaClasse_B"
                                SubReport_As_A1_S1.SetDataSource(_DataSetOut.Tables("Scuole"))
                            Case Else

                        End Select



                    End If
                    If NomeSubReport.Trim.Length > 0 Then
                        Dim SubReport_As_A1_S1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
                        ' Same naming rule as above. For type B, the path
                        ' "...\Rpt_Adozioni_Copertina_B_V1.rpt" opens the embedded subreport
                        ' "Rpt_Adozioni_Copertina_B_V1.rpt".
                        SubReport_As_A1_S1 = Report.OpenSubreport(NomeSubReport.Split("\").Last.ToString.Trim)
                        Select Case _Tipostampa
                            Case "Adozioni_StampaClasse"
                                SubReport_As_A1_S1.SetDataSource(_DataSetOut.Tables("Copertina"))

                            ' This key gets no separate table for its subreport here.
                            Case "Adozioni_StampaClasse_EE"

                            Case "Adozioni_StampaClasse_B"
                                SubReport_As_A1_S1.SetDataSource(_DataSetOut.Tables("COPERTINA"))

                            Case "StampaSediScolasticheFoglioScuola_Copertina"
                                SubReport_As_A1_S1.SetDataSource(_DataSetOut.Tables("SedeScolastica"))

                            ' These keys bind the Scuole table, the same table the Case Else
                            ' branch uses.
                            Case "StampaSediScolasticheFoglioScuola", "StampaSediScolasticheFoglioScuola_Nuova"
                                SubReport_As_A1_S1.SetDataSource(_DataSetOut.Tables("Scuole"))

                            Case Else
                                SubReport_As_A1_S1.SetDataSource(_DataSetOut.Tables("Scuole"))
                        End Select

                    End If

                Catch ex As Exception
                    MessageBox.Show("Errore Da Comunicare : " + ControlChars.NewLine + ex.ToString)
                    Exit Sub
                End Try

            End If
        Catch ex As Exception
            MessageBox.Show("Errore Da Comunicare : " + ControlChars.NewLine + ex.ToString)
            Exit Sub
        End Try
        '   STAMPA DIRETTA SENZA PASSAGGIO VERSO LA CR
        ' Set the report source for the Crystal Report viewer
        If Not _FlagStampaSubito Then

            Try
                ' Normal preview: the viewer takes the loaded report. If assigning it throws, the
                ' catch prints one copy instead.
                cr.ReportSource = Report
            Catch ex As Exception
                ' Arguments are one copy, not collated, and start and end page 0, which prints all
                ' pages.
                Report.PrintToPrinter(1, False, 0, 0)
            End Try

        Else

            ' The print dialog appears when no printer name was given, or when the name is empty
            ' and output is not PDF. A Nothing name triggers the dialog even with PDF on, because
            ' OrElse checks that first.
            If _NomeStampante Is Nothing OrElse (_NomeStampante.Length = 0 AndAlso Not _FlagPDF) Then
                Dim PrintDialog1 As New PrintDialog
                PrintDialog1.UseEXDialog = True
                If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The chosen printer replaces the field and is used for PrintToPrinter below.
                    _NomeStampante = PrintDialog1.PrinterSettings.PrinterName
                Else
                    ' Cancelling the dialog leaves Load with the report loaded but neither printed
                    ' nor shown. The form stays open with an empty viewer.
                    Exit Sub
                End If
            End If


            '
            ' parte relativa alla stampa Pdf  
            If _FlagPDF Then
                '

                Report.ExportToDisk(ExportFormatType.PortableDocFormat, _Directory + "\" + _NomeFile)
                '

            Else
                ' Stampa In Cartaceo
                Try
                    ' Imposta la stampante a runtime
                    Report.PrintOptions.PrinterName = _NomeStampante
                    ' One copy of all pages goes to the printer set on the line above.
                    Report.PrintToPrinter(1, False, 0, 0)
                Catch ex As Exception
                    ' Only an error whose text contains "VALIDA", in any case, gets the message
                    ' about the printer not being reachable. Other print errors show the full
                    ' error text.
                    If ex.ToString.ToUpper.Contains("VALIDA") Then
                        MessageBox.Show("Attenzione !!! " + ControlChars.CrLf + "La stampante Associata :" + _NomeStampante + " non è disponibile in rete", "Errore Stampante", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Errore Da Comunicare : " + ControlChars.NewLine + ex.ToString, "Errore Stampante", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End Try
            End If
            ' Immediate output never shows the viewer. After printing or exporting, the report
            ' and viewer are released here, and the form closes once the show call has returned.
            Report.Close()
            ' The viewer was never given the report on this path, so it is disposed together with
            ' the report close.
            cr.Dispose()
            ' The queued Close later raises FormClosing, which closes Report again and disposes
            ' it.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End If

    End Sub


End Class
