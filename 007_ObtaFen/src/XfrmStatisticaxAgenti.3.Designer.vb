Partial Class XfrmStatisticaxAgenti
    Inherits DevExpress.XtraEditors.XtraForm

End Class
