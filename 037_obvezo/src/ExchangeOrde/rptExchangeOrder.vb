Namespace ExchangeOrde
Public Class rptExchangeOrder
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The setter discards any assigned value, so the report always loads from this fixed resource
    ''' name.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "rptExchangeOrder.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
End Namespace
