Option Strict Off
Option Explicit On

'''<summary>
'''Summary description for CachedRpt_SchedaRegistrazione_V6.
'''</summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedRpt_SchedaRegistrazione_V6
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    '''<summary>
    '''Determines whether this instance of the cached report is cacheable.
    '''</summary>
    '''<returns>Returns <c>true</c></returns>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    '''<summary>
    '''Indicates whether the ReportClientDocument should be shared.
    '''</summary>
    '''<returns>Returns <c>false</c></returns>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    '''<summary>
    '''Gets or sets the length of time for which the report should be cached.
    '''</summary>
    '''<returns>A <c>TimeSpan</c> set to the default timeout.</returns>
    '''<remarks>You can use this property to get or set the desired length of time for the report to be cached.</remarks>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    '''<summary>
    '''Creates an instance of the strongly typed class for the report that this object represents.
    '''</summary>
    '''<returns>Returns an instance of the <see cref="Rpt_SchedaRegistrazione_V6"/> class.</returns>
    '''<remarks>The <see cref="CrystalDecisions.ReportSource.CachedReportSourceBase.CreateReport"/> method is used by the CrystalReportViewer to create a report for viewing when this object is used as the View's ReportSource. The CrystalReportViewer then takes care of loading and setting the datasource of the returned report.</remarks>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rptDoc As CrystalDecisions.CrystalReports.Engine.ReportDocument = New Rpt_SchedaRegistrazione_V6
        rptDoc.Site = Site
        Return rptDoc
    End Function

    '''<summary>
    '''Gets a customized cache key for storing the report in the application cache.
    '''</summary>
    '''<param name="request">A <see cref="CrystalDecisions.Shared.RequestContext"/> object.</param>
    '''<returns>Returns <c>null</c>, allowing the report viewer to use the ReportClientDocument.ReportSourceID to uniquely identify a report in the cache.</returns>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
