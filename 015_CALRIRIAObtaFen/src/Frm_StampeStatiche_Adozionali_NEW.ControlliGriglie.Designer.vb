Imports CALRIRIA.STAMPE
Imports CALRIRIA.COSTANTI
Imports EvteRio.Windows.iGridLib
Imports System.Windows.Forms.DataVisualization.Charting
Imports DevComponents.DotNetBar
Partial Public Class Frm_StampeStatiche_Adozionali_NEW
    Inherits DevComponents.DotNetBar.OfficeForm


    Private WithEvents dgvEditori As iGrid
    Private WithEvents IGridProvince As iGrid
    Private WithEvents IGridTotali As iGrid
    Friend WithEvents IgridCellDEscrizione As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGridTotaliCol1CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyleDesign
    Friend WithEvents IGridTotaliCol2CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGridTotaliCol3CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Private WithEvents igC_Checked As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents dgvEditoriCol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol2CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents dgvEditoriCol2ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol3CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents dgvEditoriCol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol4CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents dgvEditoriCol4ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol5CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents dgvEditoriCol5ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol6ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGridProvinceCol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGridProvinceCol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Private WithEvents IGC_Prov As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents IGridProvinceCol2CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGridProvinceCol2ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGridProvinceCol3CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGridProvinceCol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol7ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol8ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol9ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents Panel_Right As System.Windows.Forms.Panel
    Friend WithEvents IGridProvinceCol4CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGridProvinceCol4ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGridProvinceCol5CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGridProvinceCol5ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGridProvinceCol6CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents IGridProvinceCol6ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Private WithEvents igC_Checked_enable As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents dgvMaterie As iGrid
    Friend WithEvents CMenuGriglia As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Tx_SelezionaTuttiEditori As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Tx_DeselezionatuttiGliEditori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SEP_Colonne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tx_Seleziona_Tutte_EE As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Tx_Deseleziona_Tutte_EE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sep_AddmodCan As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tx_Seleziona_tutte_MM As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Tx_DeSeleziona_tutte_MM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tx_SelezionaTutte_SU As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Tx_Deseleziona_Tutte_SU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvEditoriCol10CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents dgvEditoriCol10ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents Panel_consigliate As System.Windows.Forms.Panel
    Friend WithEvents Panel_paritarie As System.Windows.Forms.Panel
    Private WithEvents Panel_TOP As DevComponents.DotNetBar.PanelEx
    Private WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Private WithEvents CmStampElenco As DevComponents.DotNetBar.ButtonX

End Class
