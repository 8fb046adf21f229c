''' <summary>
''' Typed report for Rpt_StampaStaticheMAMS_Griglia_V2.rpt, the layout embedded in this assembly as CALRIRIA.ObtaFen.Rpt_StampaStaticheMAMS_Griglia_V2.rpt.
''' </summary>
Public Class Rpt_StampaStaticheMAMS_Griglia_V2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "Rpt_StampaStaticheMAMS_Griglia_V2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "CALRIRIA.ObtaFen.Rpt_StampaStaticheMAMS_Griglia_V2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
