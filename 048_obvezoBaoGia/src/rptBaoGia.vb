' Wraps the Crystal Reports layout embedded as rptBaoGia.rpt in a typed ReportClass, so callers
' reach its thirteen sections and fifty parameter fields through named properties instead of raw
' positions. Each of these properties reads straight from the ReportDefinition or DataDefinition
' of the loaded report and keeps no state of its own. CachedrptBaoGia is the companion component
' for a Crystal cached report source: it builds a fresh rptBaoGia on each CreateReport call and
' fixes every caching setting to a constant. The named properties stay correct only while the
' order of sections and parameters inside the .rpt file matches the indexes coded here.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


''' <summary>
''' Typed report whose layout, sections and parameters come from the embedded .rpt named by
''' ResourceName. The base ReportClass does the loading, and this class only adds named shortcuts
''' into the loaded definition.
''' </summary>
Public Class rptBaoGia
	Inherits ReportClass

	''' <summary>
	''' Adds nothing to the base constructor. The report content is not loaded here; ReportClass
	''' finds it through ResourceName.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Gives the name of the embedded resource that holds the report layout. The setter discards
	''' any value, so the name cannot be redirected at run time.
	''' </summary>
	Public Overrides Property ResourceName() As String
		Get
			' This string must match the embedded .rpt resource exactly. Renaming the file or its
			' resource without changing this value leaves ReportClass unable to find the layout.
			Return "rptBaoGia.rpt"
		End Get
		Set
			' Do nothing
		End Set
	End Property

	''' <summary>
	''' All the section properties follow one pattern. Browsable(False) keeps them out of the
	''' property grid, and the Hidden serialization setting stops the designer from writing them
	''' into generated code, because they are views into the loaded report, not settings.
	''' </summary>
	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section1() As Section
		Get
			' The index is the section's position in ReportDefinition.Sections. Only the first
			' three properties have names that agree with their positions.
			Return Me.ReportDefinition.Sections(0)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section2() As Section
		Get
			Return Me.ReportDefinition.Sections(1)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section3() As Section
		Get
			Return Me.ReportDefinition.Sections(2)
		End Get
	End Property

	''' <summary>
	''' Names stop following positions from here on. Section11 reads index 3, Section9 reads index 5
	''' and Section4 reads index 10, so when looking up a section, go by the index in the getter and
	''' not by the number in the property name.
	''' </summary>
	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section11() As Section
		Get
			Return Me.ReportDefinition.Sections(3)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section12() As Section
		Get
			Return Me.ReportDefinition.Sections(4)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section9() As Section
		Get
			Return Me.ReportDefinition.Sections(5)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section8() As Section
		Get
			' Example of the reversed run: Section9, Section8, Section7 and Section6 read indexes
			' 5, 6, 7 and 8, so their numbers fall as the positions rise.
			Return Me.ReportDefinition.Sections(6)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section7() As Section
		Get
			Return Me.ReportDefinition.Sections(7)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section6() As Section
		Get
			Return Me.ReportDefinition.Sections(8)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section10() As Section
		Get
			Return Me.ReportDefinition.Sections(9)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section4() As Section
		Get
			' Section4 sits at index 10, between Section10 at 9 and Section13 at 11. Moving a
			' section in the .rpt would change which layout band each of these names returns.
			Return Me.ReportDefinition.Sections(10)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section13() As Section
		Get
			Return Me.ReportDefinition.Sections(11)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section5() As Section
		Get
			' Index 12 is the last of the thirteen sections (0 to 12). Adding or removing a
			' section in the .rpt shifts every later index and leaves these names pointing at
			' other sections.
			Return Me.ReportDefinition.Sections(12)
		End Get
	End Property

	''' <summary>
	''' Each parameter property returns the IParameterField at a fixed position in
	''' DataDefinition.ParameterFields. Positions 0 through 49 must line up with the parameter order
	''' in the .rpt, since nothing here checks a field's name.
	''' </summary>
	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TieuDe() As IParameterField
		Get
			' Parameter_TieuDe is the first parameter field, so the .rpt must hold that parameter
			' at position 0 for this property to return it.
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_GioiThieu() As IParameterField
		Get
			' Parameter_GioiThieu at index 1 is a separate field from Parameter_GioiThieu1 and
			' Parameter_GioiThieu2 at indexes 21 and 22. Setting one leaves the others unchanged.
			Return Me.DataDefinition.ParameterFields(1)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_HanhTrinh() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(2)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Gia() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(3)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_LienHe() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(4)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_DiaChiDaiLy() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(5)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TenDaiLy() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(6)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Tel() As IParameterField
		Get
			' Tel, Fax and Email here read indexes 7, 8 and 10, with WebSite in between at 9. The
			' T- and F-suffixed fields further down are distinct parameters at other positions.
			Return Me.DataDefinition.ParameterFields(7)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Fax() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(8)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_WebSite() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(9)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Email() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(10)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TenLienHe() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(11)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_DiaChiLienHe() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(12)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_SoTKVND() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(13)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_SoTKUSD() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(14)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_NganHang() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(15)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_DiaChiNH() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(16)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_YourFaithfully() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(17)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Custormer() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(18)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Name_staff() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(19)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Name() As IParameterField
		Get
			' Parameter_Name at index 20 and Parameter_Name1 at index 25 are two different fields,
			' as are Name_staff at 19 and NameStaff1 at 24. Each name resolves only to its own
			' position.
			Return Me.DataDefinition.ParameterFields(20)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_GioiThieu1() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(21)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_GioiThieu2() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(22)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_ChuThich() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(23)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_NameStaff1() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(24)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Name1() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(25)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_No() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(26)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Date() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(27)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_To() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(28)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Attention() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(29)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TelT() As IParameterField
		Get
			' TelT, FaxT and EmailT take indexes 30 to 32, right after To at 28 and Attention at
			' 29. A caller filling the To group must use these fields and not the ones at 7, 8 and
			' 10.
			Return Me.DataDefinition.ParameterFields(30)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_FaxT() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(31)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_EmailT() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(32)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_From() As IParameterField
		Get
			' From at index 33 starts a group running through EmailF at 37. SenderF, TelF, FaxF
			' and EmailF take indexes 34 to 36 and 37.
			Return Me.DataDefinition.ParameterFields(33)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_SenderF() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(34)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TelF() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(35)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_FaxF() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(36)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_EmailF() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(37)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_CompanyName() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(38)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_AddComp() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(39)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Acc_Nb() As IParameterField
		Get
			' Acc_Nb, Bank and Add_Bank at indexes 40 to 42 are separate from SoTKVND, SoTKUSD,
			' NganHang and DiaChiNH at 13 to 16. The report receives both sets as independent
			' parameters.
			Return Me.DataDefinition.ParameterFields(40)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Bank() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(41)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Add_Bank() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(42)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Condition() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(43)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Payment() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(44)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Total_Pax() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(45)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_Total() As IParameterField
		Get
			' Total, TotalUSD and TotalVND at indexes 46 to 48 each map to their own parameter
			' field. The report takes whatever values are assigned to them, and nothing in this
			' class derives one total from another.
			Return Me.DataDefinition.ParameterFields(46)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TotalUSD() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(47)
		End Get
	End Property

	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_TotalVND() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(48)
		End Get
	End Property

	''' <summary>
	''' Parameter_c at index 49 is the last of the fifty parameters. A parameter added to the .rpt
	''' needs a new property with the next index, and reordering parameters in the file shifts every
	''' index after the change.
	''' </summary>
	<Browsable(False), _
	 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_c() As IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(49)
		End Get
	End Property

End Class


''' <summary>
''' Component a Crystal cached report source can use to build and reuse rptBaoGia instances.
''' ToolboxBitmap takes its toolbox icon from the report.bmp resource stored with ExportOptions, and
''' the class holds no fields, so every getter below returns a constant.
''' </summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedrptBaoGia
	Inherits Component
	Implements ICachedReport


	''' <summary>
	''' Has no setup of its own. Site, which CreateReport passes on, comes from the Component base
	''' class when the component is placed in a container.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Always reports the report as cacheable. The empty setter ignores any assignment, so caching
	''' cannot be switched off through this property.
	''' </summary>
	Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
		End Set
	End Property

	''' <summary>
	''' Returns False, so cached reports do not share database logon information. The setter ignores
	''' assignments, as with the other settings here.
	''' </summary>
	Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set
		End Set
	End Property

	''' <summary>
	''' Uses the library's default timeout constant for how long a cached copy is kept. Assigning
	''' another TimeSpan has no effect because the setter is empty.
	''' </summary>
	Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property

	''' <summary>
	''' Builds a new rptBaoGia on every call rather than handing back a shared one. This leaves any
	''' reuse to the caching layer that calls this method.
	''' </summary>
	Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
		Dim rpt As rptBaoGia = New rptBaoGia
		' Copies this component's Site so the report joins the same container. Outside a designer
		' Site is Nothing, and the report then gets Nothing as well.
		rpt.Site = Me.Site
		Return rpt
	End Function

	''' <summary>
	''' Supplies no custom cache key and ignores the request argument. Any request-specific keying
	''' is therefore not done here.
	''' </summary>
	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
		Dim key As String = Nothing

		Return key
	End Function

End Class
