Imports CALRIRIA.STRUTTURE
Imports CALRIRIA.GRIGLIA

Partial Class Frm_registrazione
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend WithEvents Label_Info As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_RicercaProvincia As DevComponents.DotNetBar.LabelX
    Private WithEvents dgvEditori As EvteRio.Windows.iGridLib.iGrid
    Friend WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents URicerche_AGENZIA As ucRicerche
    Friend WithEvents TxtNumSoci As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dgvEditoriCol0CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents dgvEditoriCol0ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol1CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents dgvEditoriCol1ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol2CellStyle As EvteRio.Windows.iGridLib.iGCellStyle
    Friend WithEvents dgvEditoriCol2ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGEditore As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents dgvEditoriCol3ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol4ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents IGCellCHECK As EvteRio.Windows.iGridLib.iGCellStyleDesign
    Friend WithEvents dgvEditoriCol5ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol6ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents dgvEditoriCol7ColHdrStyle As EvteRio.Windows.iGridLib.iGColHdrStyle
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TXTNOTE As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents grPanel_DatiLicenza As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblTitoloDatiLicenza As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_SO As DevComponents.DotNetBar.LabelX
    Friend WithEvents Label_hostname As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmdDelRiga As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdAddRiga As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel4 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents CmdSalvaEdEsci As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label_DatiAgenzia As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmdDelTuttaTabella As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CmdReload As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TxtIndirizzo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtComune As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCap As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtProv As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtTel2 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtTel1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtCodComune As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtFax As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtEmail As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSito As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LABEL_CODICEcOMUNCATO As DevComponents.DotNetBar.LabelX
End Class
