''' <summary>
''' Typed report for rptTotaliEditori.rpt, the layout embedded in this assembly as ObtaFen.rptTotaliEditori.rpt.
''' </summary>
Public Class rptTotaliEditori
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptTotaliEditori.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "ObtaFen.rptTotaliEditori.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
