' Main MDI ribbon window of the application, covering its startup, shutdown and the shared state
' for syncing local and remote data. When shown, it runs authentication first and then the menu
' check. When closing, it disables both timers, raises both stop flags, disposes both background
' workers and records the user's logout, ignoring any exception at each stage. It also holds
' paired local (DATI) and remote (OVH) mapping objects for each data set, per-set update flags,
' and counters and messages used by the synchronization and adoption checks.
Imports System.ComponentModel
Imports CALRIRIA.COSTANTI
Imports System.Windows.Forms.DataVisualization.Charting
Imports CALRIRIA.GRIGLIATemplate
Imports Ionic.Zip
Imports CALRIRIA.DATABASE.Gestore.StoredProcedures
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.BACKUP
Imports CALRIRIA.UTILITY
Imports CALRIRIA.DATABASE
Imports CALRIRIA.ENTITA.SciaScolastico
Imports CALRIRIA.DATABASE.Mapping.DATI
Imports CALRIRIA.DATABASE.Mapping.DATI.SP
Imports CALRIRIA.ENTITA.Stampe
Imports CALRIRIA.ObtaFen.GestoreForm
Imports CALRIRIA.STAMPE

Partial Public Class MdiForm
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' These dashboard controls are declared WithEvents so that methods elsewhere in the partial
    ''' class can attach to them through Handles clauses.
    ''' </summary>
    Public WithEvents PanelDashBoard As DevComponents.DotNetBar.ExpandablePanel
    Private WithEvents panel_Vuoti As System.Windows.Forms.Panel
    Private WithEvents panel_Scuole As System.Windows.Forms.Panel
    Private WithEvents label_totScuole As DevComponents.DotNetBar.LabelX
    Private WithEvents label_PercentualiPlessiNUM As DevComponents.DotNetBar.LabelX
    Private WithEvents label_totPlessiPervenuteNUM As DevComponents.DotNetBar.LabelX
    Private WithEvents label_totPlessiNUM As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Private WithEvents label_PercentualiScuoleNUM As DevComponents.DotNetBar.LabelX
    Private WithEvents label_totScuolePervenuteNUM As DevComponents.DotNetBar.LabelX
    Private WithEvents label_totScuoleNUM As DevComponents.DotNetBar.LabelX
    Private WithEvents label_PercentualiScuole As DevComponents.DotNetBar.LabelX
    Private WithEvents label_totScuolePervenute As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX5 As DevComponents.DotNetBar.LabelX

    ''' <summary>
    ''' InitializeComponent must run first, because every control and component referenced by the
    ''' event handlers below is created there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The order matters: both timers are disabled first so no new tick can start work, then the
    ''' stop flags are raised, and only then are the workers disposed.
    ''' </summary>
    Private Sub MdiMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TimercontrolliRemoti.Enabled = False
        TimerAdozioni.Enabled = False
        _StopWorker = True
        _StopWorkerAdozioni = True
        Try
            ' Each Dispose has its own empty Try, so a failure on one worker does not skip the
            ' other worker or the logout.
            WorkerCheckremoto.Dispose()
        Catch ex As Exception

        End Try
        Try
            WorkerAdozioni.Dispose()
        Catch ex As Exception

        End Try

        Try
            Dim cSub As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_ANAGRAFICA_SUBAGENTE
            ' The shared error text is reset to an empty string before the call and passed to it,
            ' so any message left afterwards comes from this logout.
            Errori._GenericError = ""
            cSub._Modifica_LogOUT(Utente.UtenteConnesso.IdLogin, Errori._GenericError)
        Catch ex As Exception

        End Try

        ' The splash window is not an MDI child, so it is closed by its form name and does not
        ' close along with this window.
        CALRIRIA.ObtaFen.GestoreForm.Forms.Finestra.ChiudiFormNonMDI("Frm_Splash")
    End Sub

    Private Sub MdiMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The title is built from the running version, for example "ObtaFen - Ver ." followed by
        ' the value of InfoUtente.Version.
        Text = "ObtaFen - Ver ." & InfoUtente.Version

        ' Sets the folder dialog to open in the backup directory by default.
        Me.FolderToSave.SelectedPath = ModuloDirectory.BackupDirectory
    End Sub
    ''' <summary>
    ''' Shown runs after the window is first displayed, and it runs authentication before
    ''' ControllaMenu.
    ''' </summary>
    Private Sub MdiForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        RunProceduraAutentificazione()
        ControllaMenu()
    End Sub


#Region "Controlli di secondo Livello - Costanti e Variabili"
    ''' <summary>
    ''' Each mapping object is created once per form instance and cannot be reassigned. For each
    ''' data set there is a remote OVH instance and a matching local DATI instance.
    ''' </summary>
    Private ReadOnly cCheckSediScolasticheRemote As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.CNF.GALTADEX_CNF_AGGIORNAAGENZIE
    Private ReadOnly cCheckDocentiRemoti As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE
    Private ReadOnly ctemplateGriglia As New CALRIRIA.DATABASE.Mapping.DATI.CNF.CNF_TemplateGriglia
    Private ReadOnly ctemplateGrigliaRemota As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.CNF.GALTADEX_CNF_TemplateGriglia

    Private ReadOnly cGetAgenzieProvince As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_AGENZIE_PROVINCE
    Private ReadOnly cGetAgenzieProvinceRemota As New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.AgenzieProvince

    Private ReadOnly cGetMaterieMinisteriliLocali As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MaterieMinisteriali
    Private ReadOnly cGetMaterieMinisteriliRemote As New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.MaterieMinisteriali

    Private ReadOnly cGetSediScolasticheRemote As New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.SediScolastiche
    Private ReadOnly cGetSediScolasticheLocali As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_SediScolastiche

    Private ReadOnly cGetDocentiRemote As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTE
    Private ReadOnly cGetDocentiLocali As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTE

    Private ReadOnly cGetDocentiMappaRemoti As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPA
    Private ReadOnly cGetDocentiMappaLocali As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPA

    Private ReadOnly cGetDocentiClassiMappaRemoti As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEMAPPACLASSI
    Private ReadOnly cGetDocentiOrariRemoti As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_DOCENTEORARIO

    Private ReadOnly cGetDocentiClassiMappaLocali As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTEMAPPACLASSI

    Private ReadOnly cGetDocentiMaterieSidiRemoti As New CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL.TBL_MATERIESIDI
    Private ReadOnly cGetDocentiMaterieSidiLocale As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_MATERIESIDI

    Private ReadOnly cGetDocentiOrariLocali As New CALRIRIA.DATABASE.Mapping.DATI.TBL.TBL_DOCENTEORARIO

    ''' <summary>
    ''' Each data set has its own update flag, and every flag starts as False.
    ''' </summary>
    Private _SediScolasticheAggiorna As Boolean = False
    Private _MandatiAggiorna As Boolean = False
    Private _DocentiAggiorna As Boolean = False
    Private _MaterieMinisterialiAggiorna As Boolean = False
    Private _GriglietemplateAggiorna As Boolean = False
    ''' <summary>
    ''' This flag is Friend, not Private, so other code in the assembly can set it. FormClosing sets
    ''' it to True alongside _StopWorkerAdozioni.
    ''' </summary>
    Friend _StopWorker As Boolean = False
    Private _StopWorkerAdozioni As Boolean = False
    ''' <summary>
    ''' Starts as True while the form is loading, and nothing in this part of the class sets it
    ''' back.
    ''' </summary>
    Private _inLoading As Boolean = True

    ''' <summary>
    ''' Starts empty and holds text about duplicate school sites.
    ''' </summary>
    Private _MessaggioDoppioniSediScolastiche As String = ""

#End Region

#Region "Controlli di secondo Livello - Timers"

#End Region

#Region "Allineamento Standard"



#End Region


#Region "Check registrazioni Adozioni da processare"
    ''' <summary>
    ''' Counts adoption records waiting to be imported, starting from zero.
    ''' </summary>
    Private numeroAdozioniToimport As Integer = 0
#End Region

#Region "MIOVOICE"


#End Region


End Class
