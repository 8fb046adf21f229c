Partial Class Frm_MAG_CARICO
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend WithEvents PanelInfo As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TxtFornitore As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtCodFornitore As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtNumerazione As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Ck_Ana_Editori As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ck_Ana_GruppoEditoriale As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ComboMagazzinoCarico As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCausale As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DDataDoc As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents comboTipoDoc As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelTitolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents RCarico As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents Gr_BoxDatiDiCarico As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents txtIsbn As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents iQtaInt As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdInsArticolo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblTitolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTipoArticolo As DevComponents.DotNetBar.LabelX
    Friend WithEvents Txt_Libro As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmdCancellaRiga As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdSalva As DevComponents.DotNetBar.ButtonX
    Private WithEvents iGridBanco As EvteRio.Windows.iGridLib.iGrid

    Private WithEvents IGcellNRiga As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents iGColStyel As EvteRio.Windows.iGridLib.iGColHdrStyleDesign
    Friend WithEvents iGridBancoCol3CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Private WithEvents IgCellTestoReadOnly As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents iGridBancoCol7CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol7ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol8CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol8ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol9CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol9ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol10CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol10ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol11CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol11ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol12CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol12ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle

    Private WithEvents IGCell_INTERO As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents iGColEditabile As EvteRio.Windows.iGridLib.iGColHdrStyleDesign
    Private WithEvents IGCell_Double As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Private WithEvents IGC_Double_Read As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents iGridBancoCol18CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol18ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol19CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol19ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents URicerca As ucRicerche
    Friend WithEvents iGridBancoCol20CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol20ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol21CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol21ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol22CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents iGridBancoCol22ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents iGridBancoCol23CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
End Class
