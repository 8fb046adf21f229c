' Supplies the rptTotaliEditori report to Crystal Reports' report caching through ICachedReport:
' the report source reads the caching settings and key from this component and calls CreateReport
' when it needs a report instance. Every setter is empty, so the settings stay fixed whatever
' callers assign.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptTotaliEditori
    Inherits Component 
    Implements ICachedReport 
    Public Sub New() 
        MyBase.New()
    End Sub 
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get 
            Return True
        End Get 
        Set 
        End Set 
    End Property
    ''' <summary>
    ''' Returning False keeps database logon information from being shared between cached report
    ''' instances.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get 
            Return False
        End Get 
        Set 
        End Set 
    End Property
    ''' <summary>
    ''' Any value assigned here is discarded, so the timeout is always the shared default constant.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get 
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get 
        Set 
        End Set 
    End Property
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim Report As rptTotaliEditori = New rptTotaliEditori()
        ' Passing on this component's Site places the new report in the same container as the
        ' component.
        Report.Site = Me.Site
        Return Report
    End Function 
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        ' if key is Nothing, then the ReportSource
        ' will use its default caching code to generate a key.
        Return key
    End Function 
End Class
