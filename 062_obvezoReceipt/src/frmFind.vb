' Collects search choices (agent, issue date range, post status, ticket type and customer) and
' closes when Find or Exit is pressed, leaving the chosen values in the controls. On load, the
' agent list is limited to the codes given to the constructor, and the dates default to the first
' day of the current year through today. The customer lookup runs from its button or from Enter in
' the code box. It tries a direct match by code first and opens the customer viewer only when that
' finds nothing.
Imports obvezo.Invoices.clsConstants
Imports System.Drawing.Drawing2D
Imports obvezo.DAL.clsDAL

Public Class frmFind

    ''' <summary>
    ''' AgentCode must be a parenthesized SQL list such as ('ALS'), because Load appends it after "
    ''' CODE IN " and the viewer receives it unchanged.
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('ALS')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        strAgentCode = AgentCode
    End Sub

    Dim strAgentCode As String

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Me.Close()
    End Sub

    Private Sub frmFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        subLoadComboData(cboAgent, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
        ' On March 5 of a non-leap year, DayOfYear is 64, so adding -63 days gives January 1.
        Me.dtIssueDateFrom.Value = DateAdd(DateInterval.DayOfYear, -Now.DayOfYear + 1, Today())
        Me.dtIssueDateTo.Value = Today()
        ' The pickers keep their default dates but end up unchecked, so the date range starts
        ' switched off.
        Me.dtIssueDateFrom.Checked = True
        Me.dtIssueDateTo.Checked = True
        Me.cboPostStatus.SelectedIndex = 0
        Me.cboTicketType.SelectedIndex = 0

        'Reset properties
        Me.dtIssueDateFrom.Checked = False
        Me.dtIssueDateTo.Checked = False
    End Sub

    Private Sub subFindCustomer()

        ' Doubling single quotes keeps the typed code a valid string literal. The filter matches
        ' the code anywhere in MaKhachHang, limited to rows with TTSuDung=1.
        Dim frmKhachHang As New obvezo.CustomerViewer.frmCustomerViewer("MaKhachHang LIKE " & "'%" & Replace(Me.txtCustomerCode.Text, "'", "''") & "%'" & " AND TTSuDung=1", strAgentCode)

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim intKhachHangID As Integer = frmKhachHang.fcnGetKhachHangID(Me.txtCustomerCode.Text, strAgentCode)
            ' Zero means no direct match, so the dialog's selection is used instead. A
            ' non-positive result leaves both fields as they were and returns focus to the code
            ' box.
            If intKhachHangID = 0 Then
                frmKhachHang.ShowDialog()
                intKhachHangID = frmKhachHang.KhachHangID
            End If
            If intKhachHangID > 0 Then
                Dim ObjKhachHang As New clsKH_KhachHang(intKhachHangID, "tblKH_KhachHang")
                Me.txtCustomerCode.Text = ObjKhachHang.MaKhachHang
                Me.txtCustomerName.Text = ObjKhachHang.TenKhachHang
            Else
                Me.txtCustomerCode.Focus()
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            uError("subFindCustomer: " & ex.Message)
        Finally
            ' The viewer is disposed whether the lookup succeeded or failed.
            frmKhachHang.Dispose()
            frmKhachHang = Nothing
        End Try

    End Sub

    Private Sub btnCustomerFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerFind.Click
        subFindCustomer()
    End Sub

    Private Sub txtCustomerCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomerCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            subFindCustomer()
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so these keys work from any focused control, except that Enter in the
    ''' customer code box looks up the customer.
    ''' </summary>
    Private Sub frmFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Not Me.txtCustomerCode.Focused Then
            btnFind.PerformClick()
        End If
        If e.KeyCode = Keys.Escape Then
            btnThoat.PerformClick()
        End If
    End Sub
End Class
