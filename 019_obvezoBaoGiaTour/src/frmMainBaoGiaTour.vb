' Declares part of a Windows Forms form. The constructor builds the designer controls, then stores
' the user name, function code and agent code it is given, or "USR", "07.09" and "('HYV')" when
' they are left out. Flag, number and load fields hold state for the rest of the partial class,
' and TABLE_NAME names the table it uses. Dispose frees the designer container before the base
' form cleans up.
Imports System.Resources
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmMainBaoGiaTour
    Inherits System.Windows.Forms.Form
    Dim strUserName As String
    Dim strFunctionCode As String
    Dim strAgentCode As String
    ''' <summary>
    ''' These six flags have no initializer, so each starts as False.
    ''' </summary>
    Dim blnThem As Boolean
    Dim blnSua As Boolean
    Dim blnXoa As Boolean
    Dim blnIn As Boolean
    Dim blnGhi As Boolean
    Dim blnHuy As Boolean

    ''' <summary>
    ''' These three fields are set on purpose to False and to an empty string, unlike the flags
    ''' above.
    ''' </summary>
    Dim blnThemmoi As Boolean = False
    Dim strSo As String = ""
    Dim dload As Boolean = False
    Private Const TABLE_NAME As String = "tblTI_BaoGiaTour"
    ''' <summary>
    ''' Subscribers attach with AddHandler or Handles; the event does nothing until the class raises
    ''' it.
    ''' </summary>
    Public Event Save As SaveEventHandler

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before any field is used. AgentCode
    ''' is stored exactly as given, including the parentheses and quotes of the default.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USR", Optional ByVal FunctionCode As String = "07.09", Optional ByVal AgentCode As String = "('HYV')")
        InitializeComponent()
        Me.strUserName = UserName
        Me.strFunctionCode = FunctionCode
        Me.strAgentCode = AgentCode

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True; the Nothing check covers a form
        ' that never created a container.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whatever the branch above does, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents PnlTop As System.Windows.Forms.Panel
    Friend WithEvents PnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlFill As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNo As System.Windows.Forms.TextBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtTelT As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxT As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailT As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtSender As System.Windows.Forms.TextBox
    Friend WithEvents txtTelF As System.Windows.Forms.TextBox
    Friend WithEvents txtFaxF As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnXoa As PinkieControls.ButtonXP
    Friend WithEvents btnSua As PinkieControls.ButtonXP
    Friend WithEvents btnHuy As PinkieControls.ButtonXP

End Class
