Imports CALRIRIA.GRIGLIA
Imports EvteRio.Windows.iGridLib
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.Controls
Partial Class Frm_Adozioni_Visualizza
    Inherits DevComponents.DotNetBar.OfficeForm

    Private WithEvents DgvOggetto As EvteRio.Windows.iGridLib.iGrid

    Private WithEvents IGridMappa As iGrid
    Friend WithEvents IGCellStyleDesign1 As iGCellStyleDesign
    Private WithEvents IGridElencoLibri As iGrid
    Friend WithEvents URicerche As ucRicerche
    Friend WithEvents ImageListGriglia As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PrtDialog As System.Windows.Forms.PrintDialog
    Private WithEvents cmdEsci As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdStampaTutteLeScuole As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdStampaScuola As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdStampaclasse As DevComponents.DotNetBar.ButtonX
    Private WithEvents LabelElencoScuole As DevComponents.DotNetBar.LabelX
    Private WithEvents cmdAddModPrevIscritti As DevComponents.DotNetBar.ButtonItem
    Private WithEvents cmdAddModelloPag As DevComponents.DotNetBar.ButtonItem
    Private WithEvents cmdAddAltro As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItemSmallIcon As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItemList As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItemDetails As DevComponents.DotNetBar.ButtonItem
    Private WithEvents barRightDockSite As DockSite
    Private WithEvents DockSiteMappa As DockSite
    Private WithEvents lblMappaScuola As LabelX
    Private WithEvents PanelFiltriRicerca As DevComponents.DotNetBar.ExpandablePanel
    Private WithEvents TxtIstituto As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Label_RicercaIstituto As LabelX
    Private WithEvents Text_Ricerca_Comuni As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Label_RicercaComune As LabelX
    Private WithEvents txtCodScuola As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents label_RicercaCodScuola As LabelX
    Private WithEvents lblelencoLibri As DevComponents.DotNetBar.LabelX
    Private WithEvents txtCodSede As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Label_RicercaCodSede As LabelX
    Private WithEvents ck_Report_Tipo_B As CheckBoxX
    Private WithEvents Text_Ricerca_Province As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Label_RicercaProvincia As LabelX
    Private WithEvents Ck_Report_Tipo_A As CheckBoxX
    Private WithEvents Panel_TOP As DevComponents.DotNetBar.PanelEx
    Private WithEvents Panel_lEFT As DevComponents.DotNetBar.PanelEx
    Private WithEvents Panel_center As DevComponents.DotNetBar.PanelEx
    Private WithEvents Exp_splitter_ElencoScuole As ExpandableSplitter
    Private WithEvents Exp_splitter_mappa As ExpandableSplitter
    Private WithEvents Panel_Right As DevComponents.DotNetBar.PanelEx
    Private WithEvents Label_RicercaTipoIstituto As LabelX
    Private WithEvents Ck_StampaCopertina As CheckBoxX
    Private WithEvents Panel_OpzCromatriche As DevComponents.DotNetBar.PanelEx
    Private WithEvents CK_EV_NUOVE_ADZ As CheckBoxX
    Private WithEvents CK_EV_RINCONFERMA As CheckBoxX
    Private WithEvents LabelX3 As LabelX
    Private WithEvents Text_Ricerca_TipoScuola As TextBoxX
    Private WithEvents CK_EV_NUOVE_ADZ_ALTRO As CheckBoxX
End Class
