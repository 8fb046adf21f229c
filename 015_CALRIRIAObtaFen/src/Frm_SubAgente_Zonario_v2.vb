' Holds the designer-side part of a form: its disposal logic, a search lookup editor, two grid
' controls inside panels in a table layout, two buttons, a splash screen manager and four
' DataTable fields that start as Nothing.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SubAgente_Zonario_v2
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form sovrascrive il metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose call, not during finalization,
            ' and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in other parts of this class attach to these controls with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents SLE_SubAgente As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Table_Panel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel_ZONE_ASSEGNATE As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Panel_Zone_daassociare As DevExpress.XtraEditors.PanelControl
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents uGridZonario As CALRIRIA.GRIGLIA.uc.ucGriglia
    Friend WithEvents uGridDaAssegnare As CALRIRIA.GRIGLIA.uc.ucGriglia
    Friend WithEvents cmdDeassocia As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAssocia As DevExpress.XtraEditors.SimpleButton

    Private _DtzonarioAgente As DataTable

    Private _DtZonarioAgente_Cl1 As DataTable
    Private _DtZonarioAgente_Cl3 As DataTable
    Private _DtZonarioAgente_Cl4 As DataTable

End Class
