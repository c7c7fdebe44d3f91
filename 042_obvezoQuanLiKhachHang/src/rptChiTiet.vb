''' <summary>
''' Crystal report class bound to the embedded rptChiTiet.rpt resource; assigning ResourceName has
''' no effect.
''' </summary>
Public Class rptChiTiet
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptChiTiet.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
