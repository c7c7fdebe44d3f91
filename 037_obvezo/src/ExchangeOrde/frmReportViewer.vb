Namespace ExchangeOrde
''' <summary>
''' Maximized form whose only control is a docked Crystal report viewer.
''' </summary>
Public Class frmReportViewer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

End Class
End Namespace
