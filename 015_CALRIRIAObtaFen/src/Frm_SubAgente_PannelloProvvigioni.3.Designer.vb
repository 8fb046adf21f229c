Partial Class Frm_SubAgente_PannelloProvvigioni
    Inherits DevComponents.DotNetBar.OfficeForm

End Class
