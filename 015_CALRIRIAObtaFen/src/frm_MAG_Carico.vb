' Declares the designer-managed part of a form class: its control and grid-style fields, two
' private DataTables and an operation-mode field that the form's other partial parts use. Dispose
' releases the designer's component container before handing off to the base form, so components
' it owns are freed along with the form.
Imports System.Data.SqlClient
Imports CALRIRIA.Database
Imports CALRIRIA.UTILITY
Imports EvteRio.Windows.iGridLib
Imports DevExpress.XtraBars
Imports CALRIRIA.ENTITA
Imports CALRIRIA.COSTANTI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_MAG_CARICO
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is disposed even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), and only when
            ' the container exists.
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
    ''' Column styles come in cell-style and header-style pairs per grid column; WithEvents lets
    ''' other parts of the class attach handlers through Handles clauses.
    ''' </summary>
    Friend WithEvents iGridBancoCol23ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol24CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol24ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol25CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol25ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol26CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol26ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol27CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol27ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol28CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol28ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents LabelXWait As DevComponents.DotNetBar.LabelX
    Friend WithEvents ProgressBar_Caricamento As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblSoggetto As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ck_Ana_SubAgente As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Label_magazzinoSCarico As DevComponents.DotNetBar.LabelX
    Friend WithEvents ComboMagazzinoScarico As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Check_Doc_Man As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TXTCODCATEGORIA As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents iGridBancoCol29CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol29ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle

    ''' <summary>
    ''' Separate tables are kept for the CARICO and SCARICO movements; being private, only members
    ''' of this class can reach them.
    ''' </summary>
    Private _DtMovimentoCARICO As DataTable
    Private _DtMovimentoSCARICO As DataTable

    ''' <summary>
    ''' Holds the form's current operation mode as a value of the TipoOperazione type.
    ''' </summary>
    Private _TipoOperazione As Global.CALRIRIA.COSTANTI.Form.StatoDelForm.Modalita.TipoOperazione

End Class
