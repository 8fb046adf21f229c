' Designer half of a partial form class that declares its controls and data fields and releases
' the designer's component container when the form is disposed. Controls are declared WithEvents
' so event handlers elsewhere in the class can bind to them.
Imports DevComponents.DotNetBar
Imports EvteRio.Windows.iGridLib
Imports CALRIRIA.DATABASE.Mapping
Imports CALRIRIA.DATABASE.Mapping.OVH.ServiziEditoriali

''' <summary>
''' Maschera per l'inserimento dei dati azienda
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_registrazione
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit dispose, and only if the designer
            ' created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing this in Finally means the base form still runs its own cleanup even if
            ' disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls.
    ''' </summary>
    Friend WithEvents CmdSalvaEstampa As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtSDI As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtEmailPec As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmdAssistenza As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CK_GestioneAgenti As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents SLE_Agenzia As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents txtCodAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl

    ''' <summary>
    ''' Declared without As, so this field is typed Object.
    ''' </summary>
    Private _inLoading
    ''' <summary>
    ''' Each of these fields starts as Nothing until something assigns it.
    ''' </summary>
    Private DtAgenzieAlnerel As DataTable
    Private DwAgenziaAlnerel As DataView
    Private DtDAtiAgenziaCaricata As DataTable
    Private DtsociAlnerel As DataTable

End Class
