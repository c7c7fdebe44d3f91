''' <summary>
''' Crystal Reports report class; ResourceName always returns rptKTBCCongViec.rpt and ignores any
''' value assigned.
''' </summary>
Public Class rptKTBCCongViec
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptKTBCCongViec.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
