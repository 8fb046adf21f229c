' Declares the designer half of a partial form class. It holds the DevExpress, DotNetBar and
' WinForms controls placed on the form, along with DataTable and DataView fields and an integer
' array kept for the life of each form instance. Other parts of the partial class are compiled
' together with this one and can read and change all of these members.
Imports EvteRio.Windows.iGridLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets procedures in any part of this partial class attach to these
    ''' controls' events through Handles clauses, and reassigning a field moves those handlers to
    ''' the new instance.
    ''' </summary>
    Friend WithEvents SB_CONCORRENZA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SB_MANDATI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents SLE_SubAgente As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents FlowPanel_Province As FlowLayoutPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LC_torte As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LcGroupSX As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LC_PANNELLODISINISTRA As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LC_PannelloDx As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Chart_Pie_UltimoAnno As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Chart_Pie_Precedente As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Chart_Pie_Attuale As DevExpress.XtraCharts.ChartControl
    Friend WithEvents LayoutControlItem2 As DevComponents.DotNetBar.Layout.LayoutControlItem
    Friend WithEvents CMB_VIEW_X_EDITORE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CMB_VIEW_X_AGENZIA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SLE_iSBN As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents gw_isbn As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label_InfoISBN As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CMB_VIEW_X_GRUPPO As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel2 As Panel
    Friend WithEvents URicerche As ucRicerche

    ''' <summary>
    ''' These tables and views are instance fields, so their contents persist between calls on the
    ''' same form and are Nothing until assigned.
    ''' </summary>
    Private _DtProvinceSwap As DataTable
    Private _DwProvinceSwap As DataView
    Private _DwProvinceCompletoSwap As DataView
    Private _DtEditoriAdozionali As DataTable
    Private _DwEditoriAdozionali As DataView
    Private _DtDisciplineAdozionali As DataTable
    Private _DwDiscplineAdozionali As DataView

    ''' <summary>
    ''' Unlike the private tables above, these are Public, so code outside the form can reach them
    ''' through a form reference.
    ''' </summary>
    Public _DtAdozioniLibriSwap As DataTable
    Public _DwAdozioniLibriSwap As DataView
    Public _DwMappaScuolaSwap As DataView
    Public _DtMappaScuolaSwap As DataTable

    ''' <summary>
    ''' This array is Nothing until assigned, so reading its Length before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private _IdProvinceSelezionate As Integer()
End Class
