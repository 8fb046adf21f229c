Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports CALRIRIA.STRUTTURE
Imports DevComponents.Instrumentation
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_SubAgente_PannelloProvvigioni
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel_selezineSUBAGENTE As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtCodSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtSubAgenzia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label_Titolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents URicerche As ucRicerche
    Friend WithEvents cmdSalvaPannello As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdAzzeraPannello As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmd_duplicaCondizioni As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Tbl_Griglie As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents IGrid_Displine As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CMDADDTIPOSCUOLA As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CMDADDISBN As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CMDADDEDITORE As DevComponents.DotNetBar.ButtonX
    Friend WithEvents IGrid_ISBN As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents IGrid_EDITORI As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents Label_editori As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_Province As DevComponents.DotNetBar.LabelX
    Friend WithEvents Igrid_Province As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents cmdAddDispline As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label_discpline As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdAddProvincia As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label_CodIsbn As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_TipoScuola As DevComponents.DotNetBar.LabelX
    Friend WithEvents IGrid_TIPOsCUOLA As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents IGCELL_DESCRIZIONE As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents IGrid_ISBNCol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents ICG_CHECK As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents IGrid_ISBNCol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_EDITORICol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_EDITORICol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents Igrid_ProvinceCol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents Igrid_ProvinceCol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_DisplineCol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_DisplineCol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_TIPOsCUOLACol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_TIPOsCUOLACol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents Panel_ABBATTIMENTI As DevComponents.DotNetBar.PanelEx

    Friend WithEvents ICG_Classe As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents IGrid_TIPOsCUOLACol2ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dProvSU As DevComponents.Editors.DoubleInput
    Friend WithEvents dProvEE As DevComponents.Editors.DoubleInput
    Friend WithEvents dProvMM As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents d_Abbattimento As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents IGC_TipoAzione As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents IGrid_TIPOsCUOLACol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_DisplineCol2ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents CK_POSSESSO_MANUALE As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Panel_rENDICONTI As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Label_TitoloRendiconti As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ck_monomandatario As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_trattenuta As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ck_defiscalizzazione As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CMDdeltiposcuola As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CMDdelISBN As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdDelEditori As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdDelProvince As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdDelDiscipline As DevComponents.DotNetBar.ButtonX
    Friend WithEvents IGrid_ISBNCol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents CmdStampElenco As DevComponents.DotNetBar.ButtonX
    Friend WithEvents IGrid_EDITORICol3CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGrid_EDITORICol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_DisplineCol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents Igrid_ProvinceCol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_EDITORICol4ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_ISBNCol4ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGrid_ISBNCol2ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents WaitManager As DevExpress.XtraSplashScreen.SplashScreenManager

    Private iDtDiscipline As DataTable
    Private iDtEditori As DataTable
    Private iDtProvince As DataTable
    Private iDtCodIsbn As DataTable
    Private iDtTipoScuola As DataTable

End Class
