''' <summary>
''' Crystal report whose layout is the embedded rptBCTH_BanVeHK.rpt resource. Assigning ResourceName
''' is ignored.
''' </summary>
Public Class rptBCTH_BanVeHK
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "rptBCTH_BanVeHK.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
