Imports DevComponents.DotNetBar

Partial Class MdiForm
    Inherits DevComponents.DotNetBar.RibbonForm

    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents RControlMain As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents Ribbon_PanelAdozioni As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents Panel_Magazzino As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel9 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents Ribon_ArchiviBase As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel7 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel5 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel3 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RB_Ordini As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents Label_Vuoti As DevComponents.DotNetBar.LabelItem
    Friend WithEvents RibbonPanel6 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents Ribbon_Strumenti As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents Tab_Adozioni As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Tab_Magazzino As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Tab_Stampe As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Tab_SubAgenti As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Tab_Ordini As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Tab_Statistiche As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Tab_Aanagrafiche As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Tab_archiviBase As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents Tab_Strumenti As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_ATTENZIONE As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_Home As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_DASHBOARD As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Ribon_statusStrip As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents P_ImageAzienda As System.Windows.Forms.PictureBox
    Friend WithEvents ControlContainerItem1 As DevComponents.DotNetBar.ControlContainerItem
    Friend WithEvents TUtente As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TServer As DevComponents.DotNetBar.LabelItem
    Friend WithEvents TDataBase As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Panel_ArchBase_AnagraficheAlnerel As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BI_AGENZIE As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_SOCI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_EDITORI As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlContainerItem2 As DevComponents.DotNetBar.ControlContainerItem
    Friend WithEvents RibbonBar_Adozioni As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BI_ado_VisualizzaAdozioni As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel_ArchBase_AnagraficheISTITUTO As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BI_ARCBASE_SEDISCOLATICHE As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel_ArchBase_AnagrafichelIBRI As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BI_ARCBASE_LibriDiTesto As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_Anag_SubAgenti As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel_Strumenti_Settings As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BI_Stru_Backup As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Label_messaggio As DevComponents.DotNetBar.LabelX
    Friend WithEvents PAlert As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar_Caricamento As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents TimercontrolliRemoti As System.Windows.Forms.Timer
    Friend WithEvents TAnnoSociale As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Panel_SubAgenti As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents Panel_MAG_MOVIMENTI As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BI_MAGAZZINO_ElencoDocumeenti As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel_Stampe As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonBar2 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItem12 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_Stampe_Pervenute_E_Non As DevComponents.DotNetBar.ButtonItem
End Class
