Partial Class Frm_Anagrafica_Add
    Inherits DevComponents.DotNetBar.OfficeForm

#Region " Componenti Form "
    Private WithEvents Txtmer7 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmer6 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmer5 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmer4 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmer3 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmer2 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmer1 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmar7 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmar6 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmar5 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmar4 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmar3 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmar2 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtmar1 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtlun7 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtlun6 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtlun5 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtlun4 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtlun3 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtlun2 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents Txtlun1 As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX23 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX24 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX25 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX22 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX18 As DevComponents.DotNetBar.LabelX
    Private WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Private WithEvents TabControlCattedra As DevComponents.DotNetBar.TabControlPanel
    Private WithEvents TabItemCattedre As DevComponents.DotNetBar.TabItem
    Private WithEvents LabelXCattedra As DevComponents.DotNetBar.LabelX
    Private WithEvents Label_InfoCattedra As DevComponents.DotNetBar.LabelX
    Private WithEvents txtCodMeccanografico As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents ButtonAddClasse As DevComponents.DotNetBar.ButtonX
    Private WithEvents cmdAbbinaMappa As DevComponents.DotNetBar.ButtonX
    Private WithEvents ButtonDelClasse As DevComponents.DotNetBar.ButtonX
    Private WithEvents txtNome As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Private WithEvents Txtcognome As DevComponents.DotNetBar.Controls.TextBoxX
#End Region

End Class
