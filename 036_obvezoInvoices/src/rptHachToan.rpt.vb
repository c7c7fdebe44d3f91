' Binds an embedded Crystal Reports layout that takes no exposed parameters to a typed class, plus
' a component the report cache can create it from. rptHachToan reads its layout from the resource
' named by ResourceName and exposes five sections by zero-based index. CachedrptHachToan builds a
' new rptHachToan on each CreateReport call, passing on its Site, and reports fixed cache
' settings.
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel

''' <summary>
''' ReportClass loads the layout named by ResourceName; only section accessors are defined, so any
''' data must come from the layout's own sources.
''' </summary>
Public Class rptHachToan
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Embedded resource name; assigning a value has no effect.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptHachToan.rpt"
        End Get
        Set
            ' Do nothing

        End Set
    End Property

    ''' <summary>
    ''' Section1 maps to Sections(0) and Section5 to Sections(4); the attributes keep these out of
    ''' the property grid and designer serialization.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
End Class

''' <summary>
''' Cache-facing component; IsCacheable is always true, ShareDBLogonInfo always false, and the
''' timeout is the library default, all ignoring assignments.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptHachToan
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
            ' Do nothing

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
            ' Do nothing

        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
            ' Do nothing

        End Set
    End Property

    ''' <summary>
    ''' Each call yields a new report that shares this component's Site.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim report As rptHachToan = New rptHachToan
        report.Site = Me.Site
        Return report
    End Function

    ''' <summary>
    ''' Returns Nothing, offering no custom cache key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
