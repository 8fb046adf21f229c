' Defines the designer half of a DevExpress/DotNetBar form: its disposal logic, the control fields
' the designer wires up, and the form's working state. The controls include a navigation frame
' with two pages, a layout control with labels and items, three search lookup editors with their
' grid views, a bar chart and a splash screen manager. Alongside them sit grid header styles,
' table wrapper objects, and the DataTables and DataViews the form works with. The constructor
' builds the controls through InitializeComponent.
Option Strict On

Imports CALRIRIA.ENTITA
Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.UTILITY.UTILITY.UTILITYTOOLS
Imports CALRIRIA.BACKUP
Imports CALRIRIA.STAMPE.STAMPE
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.Strutture.DB
Imports CALRIRIA.UTILITY
Imports CALRIRIA.GriglieBase
Imports DevExpress.Utils.Menu
Imports EvteRio.Windows.iGridLib.Logic
Imports DevExpress.ClipboardSource.SpreadsheetML
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraCharts
Imports CALRIRIA.DATABASE
Imports DevExpress.XtraBars.Extensions
Imports CALRIRIA.BuilderDB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Adozioni_VisualizzaSTAT
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base class disposal runs even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; components stays Nothing if the designer never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the form's own window handle and controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The navigation frame hosts NavigationPage1 and NavigationPage2 as separate views of the
    ''' form.
    ''' </summary>
    Friend WithEvents NavigationMAIN As DevExpress.XtraBars.Navigation.NavigationFrame
    Friend WithEvents NavigationPage1 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents lc_Root As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents label_ElencoScuole As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lc_GRidScuole As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents label_MappaScuola As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lc_MappaScuola As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents label_DatiAdozinali As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents lc_MappaGranTotali As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lc_ValoridAddizionali As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents IGColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyleDesign
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NavigationPage2 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents Chart_Barre As DevExpress.XtraCharts.ChartControl
    Friend WithEvents SLE_DenominazioneScuola As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SLE_SubAgente As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SLE_Comune As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ImageListGriglia As ImageList

    ''' <summary>
    ''' Field initializers run before the constructor body, so this is already True while
    ''' InitializeComponent executes.
    ''' </summary>
    Dim _inLoading As Boolean = True

#Region "****** VAR STILE ******"
    ''' <summary>
    ''' Three separate style objects are created per form instance, so each can be formatted on its
    ''' own without affecting the others.
    ''' </summary>
    Dim AnnoCorrenteHederStyle As New EvteRio.Windows.iGridLib.iGCellStyle
    Dim AnnoMenoUNOHederStyle As New EvteRio.Windows.iGridLib.iGCellStyle
    Dim AnnoMenoDUEHederStyle As New EvteRio.Windows.iGridLib.iGCellStyle
    Dim ArrayColonne() As String = New String() {"TotAdozioni", "TotAdozGenerale", "ValAdoz", "ValGenerale"}
    ''' <summary>
    ''' The wrappers are created eagerly; cPresidenze and CScuole are two distinct instances of the
    ''' same table type.
    ''' </summary>
    Private cProvince As New TBL_Province
    Private cComuni As New TBL_COMUNI
    Private cPresidenze As New TBL_Scuole
    Private CScuole As New TBL_Scuole
    Private CMappaScuola As New TBL_MappaScuola

    ''' <summary>
    ''' iDtComuni, DtScuoleStampa and both DataViews start as Nothing, while DtStatistiche and
    ''' iDtPresidenze start as empty named tables.
    ''' </summary>
    Private iDtComuni As DataTable
    Private DtScuoleStampa As DataTable
    Private DtStatistiche As New DataTable("Stat")
    Private iDtPresidenze As New DataTable("PRESIDENZE")
    Private iDwPresidenze As DataView
    Private iDwProvinceCompletoSwap As DataView
    '---- IMPOSTA FILTRO MANUALE
    Private _filtroAggiuntivo As String = ""
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field is Nothing until
    ''' it creates and lays out the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "****** Function ******"

#End Region

End Class
