Option Strict Off
Option Explicit On 
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Class Icon
    Inherits System.ComponentModel.Component
#Region "Windows Form Designer generated code "
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub
    Public Sub New()
        MyBase.New()
        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub
    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblText As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblText = New System.Windows.Forms.Label
        '
        'lblText
        '
        Me.lblText.Location = New System.Drawing.Point(17, 17)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(80, 23)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "Label1"

    End Sub
#End Region
    Dim iconTEXT As String
    Public Property TEXT() As Object
        Get
            TEXT = iconTEXT
        End Get
        Set(ByVal Value As Object)
            iconTEXT = Value
        End Set
    End Property

    Dim IconIMAGE As String
    Public Property IMAGE() As Object
        Get
            IMAGE = IconIMAGE
        End Get
        Set(ByVal Value As Object)
            IconIMAGE = Value
        End Set
    End Property

    Dim iconID As String
    Public Property ID() As Object
        Get
            ID = iconID
        End Get
        Set(ByVal Value As Object)
            iconID = Value
        End Set
    End Property

    Dim iconCHILD As Integer

    Private Sub lblText_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblText.DoubleClick
        Dim bk As String = Trim(ID)
        DoProg(bk)
    End Sub

    Private Sub lblText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblText.MouseDown
        If e.Button = MouseButtons.Right Then
            fSCREEN.ctxIcon.Show(fSCREEN, Control.MousePosition)
            idmenu = ID
            lblText.AllowDrop = True
        End If
    End Sub

    Private Sub lblText_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblText.MouseMove
        If Not lblText.Font.Bold Then lblText.Font = New Font("Microsoft San Serif", 8, FontStyle.Bold)
        lblText.ForeColor = Color.BlueViolet
        lblText.Cursor = Cursors.Hand
    End Sub

    Private Sub lblText_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblText.MouseLeave
        lblText.ForeColor = Color.Black
        lblText.Font = New Font("Microsoft San Serif", 8)
    End Sub
End Class
