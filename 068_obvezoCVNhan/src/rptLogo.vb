Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class rptLogo
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptLogo.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region " CrystalReports Section Expert Generated Code "

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <System.ComponentModel.BrowsableAttribute(False), System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property


#End Region

End Class
'<summary>
'   This is a cached report object that the ReportSource can return instead of a ReportDocument
'   object if the report is a candidate for caching.
'</summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptLogo
    Inherits Component
    Implements ICachedReport

    '<summary>
    '   This constructor is used to create a Serialized instance of the component.
    '</summary>
    Public Sub New()
        MyBase.New()
    End Sub

    '<summary>
    'Property which disables caching of a report object
    '</summary>
    <Browsable(False)> _
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    '<summary>
    'Property which determines that the CachedReportSource retured by ReportSource is thread-safe or not
    '</summary>
    <Browsable(False)> _
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

    '<summary>
    'Property to specify the expiration timespan before cache is refreshed
    '</summary>
    <Browsable(False), _
    DefaultValue(GetType(TimeSpan), CachedReportConstants.DEFAULT_TIMEOUT_CLAUSE)> _
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

    '<summary>
    'Method that creates a new instance of the ReportDocument class. This method is invoked by the ReportSource
    'when it needs to create a ReportDocument for the ViewReport
    '</summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim rptDoc As rptLogo = New rptLogo
        rptDoc.Site = Me.Site
        Return rptDoc
    End Function

    '<summary>
    '   Method that generates a custom Cache Key based on the RequestContext
    '   It is important to note that the CreateReport method is not invoked when Caching is in effect.
    '   The ReportSource object will return the cached object if a cached object is available with 
    '   a matching key. If one is not available, CreateReport will be invoked. Similarly GetCustomizeCacheKey
    '   is also another interception point in the ReportSource flow that is only invoked for a Cachable report.
    '   This method is only invoked if the ReportObject is a candidate for Caching i.e IsCachable() returns true.
    '</summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return (key)
    End Function
End Class
