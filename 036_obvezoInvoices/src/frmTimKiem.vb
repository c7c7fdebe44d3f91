''' <summary>
''' Lets the user enter a customer code and a date range, with the range preset on load from the
''' first of the current month to today. The customer code is resolved through CustomerViewer,
''' scoped by the agent code given to the constructor, and the matched customer's code and name are
''' written back into the form. Both buttons only close the form.
''' </summary>
Public Class frmTimKiem
    Inherits System.Windows.Forms.Form
    Dim strAgentCode As String = ""
    Public Sub New(ByVal AgentCode As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strAgentCode = AgentCode
        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Me.Close()
    End Sub

    Private Sub frmTimKiem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtNgayCTTo.Value = Today
        ' Subtracting (day of month − 1) days lands on the 1st. For example, on the 15th, 14 days
        ' are subtracted.
        dtNgayCTFrom.Value = DateAdd(DateInterval.Day, -(Now.Day - 1), Today)
    End Sub
#Region "Đối tượng"
    Private Sub btnCustomerFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerFind.Click
        Me.subFindCustomer()
    End Sub
    Private Sub subFindCustomer()
        ' Doubling apostrophes keeps a typed code inside the LIKE literal, so O'B becomes O''B.
        Dim objCustomer As CustomerViewer.frmCustomerViewer = New CustomerViewer.frmCustomerViewer("MaKhachHang LIKE '%" & txtMaDT.Text.Replace("'", "''") & "%'", strAgentCode)
        Dim cKhachHang As clsKH_KhachHang
        Dim lngID As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The exact lookup is tried first. Only a result of 0 opens the picker dialog, whose
            ' chosen ID is read after it closes.
            lngID = objCustomer.fcnGetKhachHangID(txtMaDT.Text, strAgentCode)
            If lngID = 0 Then
                objCustomer.ShowDialog()
                lngID = objCustomer.KhachHangID
            End If
            If lngID > 0 Then
                cKhachHang = New clsKH_KhachHang(lngID, "tblKH_KhachHang")
                Me.txtMaDT.Text = cKhachHang.MaKhachHang
                Me.txtCustomerName.Text = cKhachHang.TenKhachHang
            Else
                Me.txtMaDT.Focus()
            End If
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("subFindCustomer: " & ex.Message)
        Finally
            ' The viewer is disposed on every path, including after an error.
            objCustomer.Dispose()
            objCustomer = Nothing
        End Try
    End Sub

    Private Sub txtMaDT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaDT.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Me.subFindCustomer()
            End If

        Catch ex As Exception
            clsCommon.uError("txtCustomerCode_KeyDown: " & ex.Message)
        End Try
    End Sub
#End Region

End Class
