' Wraps an embedded Crystal report layout as a strongly typed ReportClass and pairs it with a
' component that supplies instances of it to the Crystal report cache. The report class points the
' engine at its layout through fixed resource names and exposes each layout section by its
' position in ReportDefinition.Sections. The cached component's CreateReport builds a new report
' object on every call and copies its own Site onto it. Its cache settings are constants whose
' setters discard any assigned value. The section accessors stay correct only while the embedded
' layout keeps nine sections in this order.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Summary description for rptAdoSostituzione.
''' </summary>
Public Class rptAdoSostituzione
    Inherits ReportClass

    ''' <summary>
    ''' Does no work itself; what the report loads is decided by the overridden resource properties
    ''' below.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The setter ignores assignments, so the short resource name cannot be redirected at run time.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptAdoSostituzione.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always reports True, and the setter discards any value.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Must match the manifest name of the embedded .rpt, namespace prefix included; renaming the
    ''' file or the ObtaFen root namespace without updating this string breaks the layout lookup.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "ObtaFen.rptAdoSostituzione.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region "Section Controls"

    ''' <summary>
    ''' Each section accessor reads a fixed index. Browsable(False) hides it from the property grid,
    ''' and Hidden keeps the designer from serializing it.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' The two group headers sit at indexes 2 and 3, ahead of the detail section at index 4.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' The group footers follow the detail section at indexes 5 and 6.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' The collection places the report footer at index 7, before the page footer at 8. Inserting a
    ''' section into the layout would shift every later index.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(8)
        End Get
    End Property

#End Region

End Class


''' <summary>
''' Summary description for CachedrptAdoSostituzione.
''' </summary>
<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedrptAdoSostituzione
    Inherits System.ComponentModel.Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Always True, so the cache may store instances produced by CreateReport.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' nop
        End Set
    End Property

    ''' <summary>
    ''' Always False, and the setter discards any value.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' nop
        End Set
    End Property

    ''' <summary>
    ''' Always the library's default timeout constant; assigning a different TimeSpan has no effect.
    ''' </summary>
    <Browsable(False), _
     DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' nop
        End Set
    End Property

    ''' <summary>
    ''' Returns a fresh rptAdoSostituzione on each call rather than a shared instance.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As rptAdoSostituzione = New rptAdoSostituzione
        ' Gives the new report the same Site as this component, so both see the same container
        ' services.
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Returns Nothing because key is never assigned. No request-specific key is produced, whatever
    ''' the request holds.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' The following is the method to use to request that the ReportDocument be
        ' cached with a specific customized cache key.  Use this in addition to
        ' setting the 'IsCacheable' property to True.  You must choose to either hard-code 
        ' the return key here or create a protected property elsewhere and set it to the
        ' key value you want, perhaps based on some values pulled from the request object.
        ' NOTE: Do not use the '|' character in your customized cache key.  It is used
        '       internally.

        Return key
    End Function
End Class
