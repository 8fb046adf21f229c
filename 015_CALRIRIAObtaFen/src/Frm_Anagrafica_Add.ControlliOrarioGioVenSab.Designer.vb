Imports DevComponents.DotNetBar
Partial Class Frm_Anagrafica_Add
    Inherits DevComponents.DotNetBar.OfficeForm

    Private WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Private WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Private WithEvents ComboGiornoLibero As DevComponents.DotNetBar.Controls.ComboBoxEx
    Private WithEvents LabelGiornoLibero As DevComponents.DotNetBar.LabelX
    Private WithEvents Label_InfoOrePlessi As DevComponents.DotNetBar.LabelX
    Private WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Private WithEvents LabelX19 As DevComponents.DotNetBar.LabelX
    Private WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Private WithEvents TabItemOrePlessi As DevComponents.DotNetBar.TabItem
    Private WithEvents CmdCancellaIstituto As DevComponents.DotNetBar.ButtonX
    Private WithEvents CmdAddNuovoIstituto As DevComponents.DotNetBar.ButtonX
    Private WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Private WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Private WithEvents Panel_orario As DevComponents.DotNetBar.PanelEx
    Private WithEvents LabelX32 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX30 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX29 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX28 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX27 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX26 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtSab7 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtSab6 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtSab5 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtSab4 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtSab3 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtSab2 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtSab1 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtVen7 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtVen6 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtVen5 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtVen4 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtVen3 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtVen2 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtVen1 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtGio7 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtGio6 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtGio5 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtGio4 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtGio3 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtGio2 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents txtGio1 As DevComponents.DotNetBar.Controls.TextBoxX

End Class
