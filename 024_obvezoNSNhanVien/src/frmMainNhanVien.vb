' Partial half of the employee form that holds its designer-declared controls, its disposal logic
' and the per-instance state fields. The constructor builds the controls first and then stores the
' user name, function code and agent code passed in, so that code run later can read them. The
' remaining fields are flags and key values that start at fixed defaults and are shared by the
' form's other members.
Imports System.Data.SqlClient
Imports obvezo.DAL
Imports PinkieControls

Partial Public Class frmMainNhanVien
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only managed components are released, and only when called from Dispose() rather than a
        ' finalizer, since the container may be Nothing if no designer components were created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form cleanup runs in every case, whether disposing is True or False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlBotton As System.Windows.Forms.Panel
    Friend WithEvents btnHien As PinkieControls.ButtonXP
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP
    Friend WithEvents btnThoat As PinkieControls.ButtonXP
    Friend WithEvents btnGhi As PinkieControls.ButtonXP
    Friend WithEvents btnThem As PinkieControls.ButtonXP
    Friend WithEvents btnIn As PinkieControls.ButtonXP
    Friend WithEvents cboTTSuDung As System.Windows.Forms.ComboBox
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlLeftTop As System.Windows.Forms.Panel
    Friend WithEvents pnlFill As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlFillTop As System.Windows.Forms.Panel
    Friend WithEvents pnlFillFill As System.Windows.Forms.Panel
    Friend WithEvents pnlFillFillLeft As System.Windows.Forms.Panel
    Friend WithEvents dtNgaySinh As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbGTNam As System.Windows.Forms.RadioButton
    Friend WithEvents rdbGTNu As System.Windows.Forms.RadioButton
    Friend WithEvents txtMaNV As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDienThoaiNR As System.Windows.Forms.TextBox

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Each argument is optional, so calling New() with none gives "TESTUSER", "04.02" and
    ''' "('HYV')"; the agent code default is already a parenthesised, single-quoted list.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "TESTUSER", Optional ByVal FunctionCode As String = "04.02", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.strUserName = UserName
        Me.strFunctionCode = FunctionCode
        Me.strAgentCode = AgentCode
    End Sub
    'Xác định form ở chế độ thêm mới hay hiệu chỉnh
    Dim strUserName As String
    Dim strFunctionCode As String
    Dim strAgentCode As String
    Dim blnThemmoi As Boolean = False
    Dim bCellDoubleClick As Boolean = False
    Const TABLE_NAME As String = "tblNS_NhanVien"
    Dim strMaNV As String = ""
    Dim strSoCMTND As String = ""
    Dim strImagePath As Object = ""
    ''' <summary>
    ''' These flags have no initialiser, so each starts as False.
    ''' </summary>
    Dim blnThem As Boolean
    Dim blnSua As Boolean
    Dim blnXoa As Boolean
    Dim blnIn As Boolean
    Dim blnGhi As Boolean
    Dim blnHuy As Boolean
    Dim blnHien As Boolean
    Dim blnAnh As Boolean
    Dim blnAdd As Boolean
    Dim blnRemove As Boolean

    Dim bLoad As Boolean
    ''' <summary>
    ''' Starts as False, unlike bLoad just above, which is left at its default.
    ''' </summary>
    Dim blnXoaAnh As Boolean = False
    Public Event Save As SaveEventHandler
#End Region

End Class
