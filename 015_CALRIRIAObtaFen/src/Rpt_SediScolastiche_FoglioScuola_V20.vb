''' <summary>
''' Typed report for Rpt_SediScolastiche_FoglioScuola_V20.rpt, the layout embedded in this assembly as CALRIRIA.ObtaFen.Rpt_SediScolastiche_FoglioScuola_V20.rpt.
''' </summary>
Public Class Rpt_SediScolastiche_FoglioScuola_V20
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Rpt_SediScolastiche_FoglioScuola_V20.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "CALRIRIA.ObtaFen.Rpt_SediScolastiche_FoglioScuola_V20.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
