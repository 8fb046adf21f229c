''' <summary>
''' Lets the Crystal Reports cache obtain the report through CreateReport and learn from the other
''' members how it may be cached. Each property returns a fixed value and its setter discards
''' whatever is assigned, so caching cannot be tuned at run time.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedRpt_SediScolastiche_FoglioScuola_DisciplinaV4
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' A new report instance is built on every call and given this component's Site, which is
        ' Nothing when the component is not sited.
        Dim rpt As New Rpt_SediScolastiche_FoglioScuola_DisciplinaV4
        rpt.Site = Me.Site
        CreateReport = rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Returning Nothing supplies no custom key, so the request argument goes unused and the
        ' cache keys entries its own way.
        GetCustomizedCacheKey = Nothing
    End Function

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            'Do nothing, cache timeout is not changeable
        End Set
    End Property

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            'Do nothing.  This component is always cacheable
        End Set
    End Property

    ''' <summary>
    ''' The getter answers False in every case, so reports from this component are never marked for
    ''' shared database logon.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            'Do nothing.  This component will never share db logon info
        End Set
    End Property
End Class
