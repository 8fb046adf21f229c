' Holds the designer-declared controls and a few private fields of the main ribbon form that hosts
' child windows. The worker, timer, alarm label and picture box that carry the adoption names are
' declared side by side, and the balloon, counter and date pair are plain state with no
' initializers.
Imports CALRIRIA.DATABASE
Imports CALRIRIA.DATABASE.Mapping.OVH.GALTADEX.TBL

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MdiForm
    Inherits DevComponents.DotNetBar.RibbonForm

    'L'utilità di progettazione di Windows Form richiede il componente che segue.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declaring controls WithEvents lets any method bind to their events with a Handles clause,
    ''' and reassigning a field moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents ImgNotification As System.Windows.Forms.ImageList
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so controls such as the alarm label should be updated
    ''' from ProgressChanged or RunWorkerCompleted rather than from DoWork.
    ''' </summary>
    Friend WithEvents WorkerAdozioni As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents TimerAdozioni As System.Windows.Forms.Timer
    Friend WithEvents lbl_Voice As DevComponents.DotNetBar.LabelItem
    Friend WithEvents PAllamAdozioni As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_RuoloServer As DevComponents.DotNetBar.LabelItem
    Friend WithEvents Label_alarmAdozioni As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents BI_ado_Sincronizza As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents FolderToSave As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Bi_Azioni_annoSuccessivo As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BI_SUBAGENTE_AnnoSuccessivo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_SUBAGENTE_PopolaAnnosuccessivo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_Stru_SchedaAziendale As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_ado_VisualizzaAdozioni_V2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem9 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TGestioneAgenti As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem4 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents bi_Anagrafica_SubAgente As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Ribbon_Bar_Prenotazioni As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents BI_Prenotazioni_Lista As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BI_Ordini_Lista As DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' This field is not WithEvents, so Handles clauses cannot bind to the balloon's events.
    ''' </summary>
    Private m_AlertOnLoad As DevComponents.DotNetBar.Balloon

    'ADOZIONI
    ''' <summary>
    ''' This counter starts at 0 and is independent of numeroAdozioniToimport above.
    ''' </summary>
    Private NumAdozioniIterate As Integer
    ''' <summary>
    ''' Dim at class level makes a private field, and both dates hold DateTime.MinValue until
    ''' assigned.
    ''' </summary>
    Dim DataStart As DateTime
    Dim DataEnd As DateTime

End Class
