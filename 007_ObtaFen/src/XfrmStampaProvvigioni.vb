' Declares part of a DevExpress form class. The constructor builds the form's controls through
' InitializeComponent, and Dispose frees the designer's component container before the base form
' cleans up. Private fields hold counters and filter text as form-level state.
Imports DevExpress.XtraBars
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System
Imports System.Math
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XfrmStampaProvvigioni
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' InitializeComponent runs first so the WithEvents control fields are assigned before anything
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose with an existing container frees the components; finalizer
        ' calls skip it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rdTrattenuta As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numProvvigioneSU As System.Windows.Forms.NumericUpDown
    Friend WithEvents numProvvigioneMM As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnDuplica As System.Windows.Forms.Button

    ''' <summary>
    ''' Starts at zero, unlike the per-category counters below.
    ''' </summary>
    Private Contatore As Int32

    ''' <summary>
    ''' Five counters, one per filter category, each starting at 3.
    ''' </summary>
    Private ContatoreDisciplina As Int32 = 3
    Private ContatoreProvincia As Int32 = 3
    Private ContatoreISBN As Int32 = 3
    Private ContatoreEditori As Int32 = 3
    Private ContatoreTipoScuola As Int32 = 3

    ''' <summary>
    ''' Each category has an E and an A string, both Nothing until assigned.
    ''' </summary>
    Private FiltroDisciplinaE As String
    Private FiltroProvinciaE As String
    Private FiltroISBNE As String
    Private FiltroTipoScuolaE As String
    Private FiltroEditoriE As String

    Private FiltroDisciplinaA As String
    Private FiltroProvinciaA As String
    Private FiltroISBNA As String
    Private FiltroTipoScuolaA As String
    Private FiltroEditoriA As String
    Private tmpAdozioni As String

    Private Frontespizio As String
End Class
