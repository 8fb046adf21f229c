' Designer-side half of an Office-style DevComponents form. It disposes the designer component
' container and declares a splash-screen manager, a stack panel with a label, and private
' DataTable and DataView fields kept for the rest of the class.
Imports CALRIRIA.DATABASE.Mapping.DATI.TBL
Imports CALRIRIA.STRUTTURE.Mapping.ORDINI.CLASSI
Imports CALRIRIA.DATABASE.Report
Imports CALRIRIA.ObtaFen.FunzioniGrid
Imports CALRIRIA.COSTANTI1
Imports CALRIRIA.DATABASE
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Adozioni_Visualizza
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' The container is released only on explicit disposal, and the null check covers a
            ' container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents StackPanel_AGENTI As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LBL_SUBAGENTE As DevExpress.XtraEditors.LabelControl

    Private iDwPresidenze As DataView

    '///////////////////////////////////////////////////
    'DataTable e DataView dedicati alla creazione della mappa XML
    '///////////////////////////////////////////////////
    Private iDtMappaScuola As DataTable
    Private iDwMappaScuola As DataView
    '///////////////////////////////////////////////////
    'SOSTIUZIONE
    '///////////////////////////////////////////////////
    Private iDtMappaScuola_Sostituzione As DataTable
    Private iDwMappaScuola_Sostituzione As DataView


    Private iDtAdozioniLibri As DataTable
    Private iDwAdozioniLibri As DataView
    ''' <summary>
    ''' Each DataView keeps its own RowFilter and Sort, so these separate fields can hold
    ''' differently filtered views at the same time.
    ''' </summary>
    Private iDwAdozioniLibri_Sostitutzione As DataView
    Private iDwAdozioniLibri_Tmp As DataView

End Class
