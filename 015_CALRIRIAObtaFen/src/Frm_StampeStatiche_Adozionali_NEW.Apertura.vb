' Sets up a maximised statistics form for adoption data when it is first shown. It places two
' grids in the same spot and leaves one visible, builds the statistics table, copies the school
' map, and loads the editors-with-adoptions list only if it is not cached yet. It then sets up
' provinces, totals, sub-agent and ISBN lookups, while a shared wait form shows the current step.
' _inLoading is True from the constructor until the end of Shown, except for two short stretches.
' Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text
#Region " IMPORTAZIONE LIBRERIE "

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevComponents.DotNetBar.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Helpers
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraLayout
Imports DevExpress.Utils.Text
Imports CALRIRIA.STRUTTURE.InfoDataTable
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking2010.Views.WindowsUI
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraSplashScreen
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Layout
Imports CALRIRIA.CARICAMENTODATI
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.GRIGLIA
Imports EvteRio.Windows.iGridLib

#End Region
Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

    Private WithEvents txtDenominazioneScuola As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtDataProt As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Private WithEvents FlowPanel_EDitori As System.Windows.Forms.FlowLayoutPanel
    Private WithEvents txtCodScuola As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Ck_PA_Digitali As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Includi_Solo_Tutti_Digitali As DevComponents.DotNetBar.Controls.CheckBoxX
    Private WithEvents Ck_Escludi_Tutti_Digitali As DevComponents.DotNetBar.Controls.CheckBoxX

#Region " VARIABILI "

    Private _TitoloLibroSelezionato As String = ""

    Private _FiltriEditoriAdozionali As String = ""
    Private _CodiciEditoriSelezionati As String = ""
    ''' <summary>
    ''' Stays -1 unless the connected user is a sub-agent, in which case Shown sets it to that
    ''' user's IdLogin.
    ''' </summary>
    Private _IdSubAgenteSelezionato As Integer = -1

    Private _GruppoStampaSelezionato As String = "GRUPPO_EDITORE"
    ''' <summary>
    ''' Shown compares this value with "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA". With this
    ''' starting value, a sub-agent gets the editor statistics rather than the subject statistics.
    ''' </summary>
    Private _GruppoCaricamentoGriglia As String = "CARICAMENTOGRIGLIA_MIEADOZIONI_VIEWEDITORE"
    Private _GruppoTipoStampaMANDATI_CONCORRENZA As String = "MOD_MANDATI"

    ''' <summary>
    ''' Starts True so the form counts as loading from construction on, before Shown first clears
    ''' it.
    ''' </summary>
    Private _inLoading As Boolean = True

    Private ItemEditori As New STRUTTURE.Statistiche.Editori
    Dim _ArrayIndiciEditori As New List(Of CALRIRIA.STRUTTURE.Statistiche.Editori)

    Dim _ArrayIndiciMaterie As New List(Of CALRIRIA.STRUTTURE.Statistiche.Materie)

    Private _DtStatistiche As DataTable = New DataTable("Stat")
    Private AnnoCorrenteHederStyle As iGCellStyle = New iGCellStyle
    Private AnnoMenoUNOHederStyle As iGCellStyle = New iGCellStyle
    Private AnnoMenoDUEHederStyle As iGCellStyle = New iGCellStyle

    Dim ArrayColonne As String() = {"TotAdozioni", "TotAdozGenerale", "ValAdoz", "ValGenerale"}

    Private _xlarghezzaPanel As Integer = 520
    Private _xLocationClose As Integer = 36
    Private _xLocationOpen As Integer = 526


    ''' <summary>
    ''' Shown sets all three flags back to True before it selects every editor.
    ''' </summary>
    Private _FlagSelEE As Boolean = True
    Private _FlagSelMM As Boolean = True
    Private _FlagSelSU As Boolean = True

#End Region

    Public Sub New()

        ' Set before InitializeComponent so the flag is already True while the designer code
        ' creates the controls.
        Me._inLoading = True

        InitializeComponent()

    End Sub

    Private Sub Frm_StampeStatiche_Adozionali_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub
    Private Sub Frm_StampeStatiche_Adozionali_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown

        CMB_VIEW_X_GRUPPO.Visible = False
        CMB_VIEW_X_EDITORE.Visible = False

        ' The subject grid is undocked so that it can take the editor grid's location and size,
        ' and then gets the same dock style. The two grids overlap, and only the editor grid stays
        ' visible.
        dgvMaterie.Dock = DockStyle.None

        dgvMaterie.Location = dgvEditori.Location

        dgvMaterie.Size = dgvEditori.Size

        dgvMaterie.Dock = dgvEditori.Dock

        dgvEditori.Visible = True
        dgvMaterie.Visible = False

        ' Each call to ShowWaitForm is guarded, so an existing wait form is reused and the later
        ' steps only change its caption or description.
        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
            WaitForm.SetCaption("Caricamento")
            WaitForm.SetDescription("Caricamento in Corso ...")
        End If

        Me.WindowState = FormWindowState.Maximized
        _inLoading = True

        ' Size is a structure, so a new value is built and assigned back. The width becomes 550
        ' and the current height is kept.
        Dim Size As New Drawing.Size
        Size.Width = 550
        Size.Height = LcGroupSX.Size.Height
        LcGroupSX.Size = Size


        If Not WaitManager.IsSplashFormVisible Then
            WaitManager.ShowWaitForm()
        End If
        WaitForm.SetDescription("Caricamento in Corso ....")


        CreateDTStatistiche()

        ' Clears any earlier generic error before the loading steps run.
        Errori._GenericError = ""

        ' ToTable turns the shared school-map view into a separate table for this form.
        Me._DwMappaScuolaSwap = InfoDataTable.DATI.MappaScuola._DtMappaScuola.AsDataView()
        Me._DtMappaScuolaSwap = Me._DwMappaScuolaSwap.ToTable

        ' The editors list is loaded only when the shared view is Nothing, so a form opened later
        ' reuses the list already loaded.
        If InfoDataTable.DATI.Editori._DwElencoEditori_ConAdozioniConGruppo Is Nothing Then

            If Not WaitManager.IsSplashFormVisible Then
                WaitManager.ShowWaitForm()
            End If
            WaitForm.SetDescription("Caricamento in Corso .....")

            Editori.CaricaEditoriAdozionali()

        End If
        _DtEditoriAdozionali = InfoDataTable.DATI.Editori._DwElencoEditori_ConAdozioniConGruppo.ToTable

        If WaitManager.IsSplashFormVisible Then
            WaitForm.SetDescription("Caricamento Province ...")
        End If

        ConnettiProvince()
        ApplicaFiltriProvince()

        If WaitManager.IsSplashFormVisible Then
            WaitForm.SetDescription("Caricamento Totali ...")
        End If
        SettaDisegnoGrigliaTotali()

        ' _inLoading is False only while SelezionaTutteLeProvince(False) runs, and then becomes
        ' True again for the sub-agent lookup setup.
        _inLoading = False

        SelezionaTutteLeProvince(False)
        _inLoading = True

        If WaitManager.IsSplashFormVisible Then
            WaitForm.SetDescription("Caricamento Dati Sub Agente ...")
        End If
        Me.PopolaSleSubAgente()

        If WaitManager.IsSplashFormVisible Then
            WaitForm.SetDescription("Caricamento Dati Plessi Sedi Scolastiche ...")
        End If

        SLE_SubAgente.Text = ""
        ' Cleared again before every editor is selected, so that call also runs outside the
        ' loading state.
        _inLoading = False
        If WaitManager.IsSplashFormVisible Then
            WaitForm.SetDescription("Caricamento Editori")
        End If

        _FlagSelEE = True
        _FlagSelMM = True
        _FlagSelSU = True

        Me.SelezionaTuttiGliEditori(True)


        Me.Panel_TipoStampa.Enabled = True
        Me.Panel_TipoAdozione.Enabled = True
        Me.Panel_eSCUSIONI.Enabled = True

        ' A sub-agent is locked to their own IdLogin, and the lookup becomes read-only.
        ' _inLoading stays True through this whole branch, including the statistics load.
        If Utente.UtenteConnesso.isSubAgente Then
            _inLoading = True
            ' The lookup value and _IdSubAgenteSelezionato both take the user's IdLogin, so the
            ' lookup and the field agree before the statistics are loaded.
            SLE_SubAgente.EditValue = Utente.UtenteConnesso.IdLogin
            _IdSubAgenteSelezionato = Utente.UtenteConnesso.IdLogin

            SLE_SubAgente.ReadOnly = True

            'Carico la Griglia di Default 
            If _GruppoCaricamentoGriglia <> "CARICAMENTOGRIGLIA_ADOZIONIPERDISCIPLINA" Then
                Me.SelezionaTuttiGliEditori(True)
                If WaitManager.IsSplashFormVisible Then
                    WaitForm.SetDescription("Caricamento Dasti Statistici")
                End If
                Me.PopolaRisultatiStatistici()
            Else
                If WaitManager.IsSplashFormVisible Then
                    WaitForm.SetDescription("Caricamento Dasti Statistici Materie")
                End If
                Me.PopolaRisultatiStatisticiMaterie()
            End If

        End If

        PopolaSleCodIsbn()
        Me.LcGroupSX.Expanded = False


        ' Cleared only after the ISBN lookup is filled and the left group is collapsed.
        _inLoading = False

        ' Both flow panels are 502 pixels narrower than the filter panel. For example, a filter
        ' panel 1500 wide gives panels 998 wide.
        FlowPanel_EDitori.Width = Me.Pannello_FILTER.Width - 10 - 492
        FlowPanel_Province.Width = Me.Pannello_FILTER.Width - 10 - 492

        ' Closes the wait form only when one is open, since some earlier steps show it only
        ' conditionally.
        If WaitManager.IsSplashFormVisible Then
            WaitManager.CloseWaitForm()
        End If


    End Sub

    ''' <summary>
    ''' Both province filter strings start empty, which means no province restriction is stored yet.
    ''' </summary>
    Private WhereIdProvinceSelezionate As String = ""
    Private WhereSiglaProvinceSelezionate As String = ""

    Private _instrDataProt As String = ""
    Private cTrendOVH As New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.Adozioni
    Private cLibriOVH As New CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali.Libri


End Class
