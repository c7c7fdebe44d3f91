Partial Class frmReceiptViewer

    ''' <summary>
    ''' The Crystal viewer fills the form, which opens maximized.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

End Class
