' Stand-in for the Crystal Reports engine and viewer (CrystalDecisions.*): it keeps the data and
' parameter values the code hands a report and shows them plainly; it draws no layout and prints nothing.
Imports System.Collections.Generic
Imports System.ComponentModel

Namespace CrystalDecisions.Shared
    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterDiscreteValue)
    End Class

    Public Interface IParameterField
    End Interface

    Public Enum PaperSize
        DefaultPaperSize = 0
        PaperA4 = 9
    End Enum

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface IReportSource
        Function CreateReport() As CrystalReports.Engine.ReportDocument
    End Interface

    Public Interface ICachedReport
        Inherits IReportSource
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function GetCustomizedCacheKey(ByVal request As [Shared].RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Const DEFAULT_TIMEOUT_CLAUSE As String = "00:06:00"
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.Parse(DEFAULT_TIMEOUT_CLAUSE)
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
        Inherits Component
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property DataSource As Object
        Public ReadOnly Property Subreports As New Dictionary(Of String, ReportDocument)(StringComparer.OrdinalIgnoreCase)

        Public Sub SetDataSource(ByVal data As Object)
            _DataSource = data
        End Sub

        Public Function OpenSubreport(ByVal name As String) As ReportDocument
            If Not Subreports.ContainsKey(name) Then Subreports(name) = New ReportDocument
            Return Subreports(name)
        End Function

        Public Sub Close()
            ' No engine job is held here, so there is nothing to release.
        End Sub

        ''' <summary>
        ''' Prints nothing in this stub, unlike Crystal Reports, where it sends the given copies and
        ''' page range to the printer.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPage As Integer, ByVal endPage As Integer)
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
        Public Overridable Property ResourceName As String
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class ParameterFieldDefinitions
        Inherits List(Of ParameterFieldDefinition)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ParameterFieldDefinition
            Get
                Dim f = Find(Function(p) String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then
                    f = New ParameterFieldDefinition With {.Name = name}
                    Add(f)
                End If
                Return f
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Implements [Shared].IParameterField
        Public Property Name As String
        Public ReadOnly Property CurrentValues As New [Shared].ParameterValues

        Public Sub ApplyCurrentValues(ByVal values As [Shared].ParameterValues)
            CurrentValues.Clear()
            For Each v In values
                CurrentValues.Add(New [Shared].ParameterDiscreteValue With {.Value = v.Value})
            Next
        End Sub
    End Class

    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    Public Class Sections
        Inherits List(Of Section)

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                While Count <= index
                    Add(New Section)
                End While
                Return MyBase.Item(index)
            End Get
        End Property
    End Class

    Public Class PrintOptions
        Public Property PaperSize As [Shared].PaperSize
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    ' Shows the report handed in: its parameters as a name/value list, then each table of the report
    ' and of its sub-reports as a grid, one under the other.
    Public Class CrystalReportViewer
        Inherits Panel
        Private _ReportSource As Object
        Public Property ActiveViewIndex As Integer
        ''' <summary>
        ''' DisplayGroupTree and the Show flags are only stored in this stub, unlike the real
        ''' viewer, which shows or hides its group tree and toolbar buttons by them.
        ''' </summary>
        Public Property DisplayGroupTree As Boolean
        Public Property DisplayBackgroundEdge As Boolean
        Public Property ShowExportButton As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Public Property ShowPrintButton As Boolean
        Public Property ShowRefreshButton As Boolean

        Public Sub New()
            AutoScroll = True
        End Sub

        Public Property ReportSource As Object
            Get
                Return _ReportSource
            End Get
            Set(ByVal value As Object)
                _ReportSource = value
                Controls.Clear()
                Dim rpt = TryCast(value, CrystalReports.Engine.ReportDocument)
                If rpt Is Nothing Then Return
                Dim list As New ListView With {.View = View.Details, .Name = "Parameters"}
                list.Columns.Add("Parameter", 150)
                list.Columns.Add("Value", 300)
                For Each f In rpt.DataDefinition.ParameterFields
                    Dim v = If(f.CurrentValues.Count = 0, Nothing, f.CurrentValues(f.CurrentValues.Count - 1).Value)
                    list.Items.Add(f.Name).SubItems.Add(Convert.ToString(v))
                Next
                AddBelow(list, 44 + 17 * list.Items.Count)
                AddTable(rpt.DataSource, "")
                For Each s In rpt.Subreports
                    AddTable(s.Value.DataSource, s.Key)
                Next
            End Set
        End Property

        Private Sub AddTable(ByVal data As Object, ByVal name As String)
            Dim t = TryCast(data, DataTable)
            If t Is Nothing Then Return
            Dim grid As New DataGridView With {.Name = name, .ReadOnly = True, .AllowUserToAddRows = False}
            For Each c As DataColumn In t.Columns
                grid.Columns.Add(c.ColumnName, c.ColumnName)
            Next
            For Each r As DataRow In t.Rows
                grid.Rows.Add(r.ItemArray)
            Next
            AddBelow(grid, Math.Min(400, 26 + 22 * (t.Rows.Count + 1)))
        End Sub

        Private Sub AddBelow(ByVal c As Control, ByVal height As Integer)
            Dim top = 0
            For Each o As Control In Controls
                top = Math.Max(top, o.Bottom + 4)
            Next
            c.SetBounds(0, top, ClientSize.Width, height)
            c.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            Controls.Add(c)
        End Sub

        ''' <summary>
        ''' Does nothing in this stub, unlike the real viewer, which zooms the report to the given
        ''' percent.
        ''' </summary>
        Public Sub Zoom(ByVal percent As Integer)
        End Sub

        ''' <summary>
        ''' Does nothing in this stub, unlike the real viewer, which prints the shown report.
        ''' </summary>
        Public Sub PrintReport()
        End Sub
    End Class
End Namespace
