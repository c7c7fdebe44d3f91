''' <summary>
''' Customer lookup dialog. On Load, LoadData fills the spread grid with the customers of the agent
''' list m_AgentCode, narrowed by the optional raw condition m_DieuKien and sorted by name, and
''' ColWidth then sizes the columns. Four text boxes sit over the visible columns, and typing in one
''' moves the active row to the first matching row of that column. The Select button or a
''' double-click stores the hidden ID of the active row in KhachHangID and closes, so the caller
''' reads the result after the form closes (0 when nothing was picked). Resize reruns ColWidth to
''' keep boxes and columns aligned.
''' </summary>
Public Class frmCustomerViewer
    Inherits System.Windows.Forms.Form

    Dim objDAL As clsDAL
    ''' <summary>
    ''' Backing value of KhachHangID, the dialog's result; it stays 0 unless a row is picked.
    ''' </summary>
    Dim m_KhachHang As Integer = 0
#Region " ThuocTinh "
    Property KhachHangID() As Integer
        Get
            KhachHangID = m_KhachHang
        End Get
        Set(ByVal Value As Integer)
            m_KhachHang = Value
        End Set
    End Property
#End Region

#Region " Constructor  "
    Private m_DieuKien As String = ""
    Private m_AgentCode As String = ""

    ''' <summary>
    ''' AgentCode is pasted into the SQL after IN, so it must be a bracketed, quoted list such as
    ''' the default ('STA','ALS'); DieuKien, when not empty, is appended after AND as a raw
    ''' condition.
    ''' </summary>
    Public Sub New(Optional ByVal DieuKien As String = "", Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_DieuKien = DieuKien
        m_AgentCode = AgentCode
    End Sub
#End Region

#Region " Definition "
    ''' <summary>
    ''' Looks up one customer ID by code among the agents in AgentCode (a bracketed list as in the
    ''' constructor) on its own connection, without touching the grid; the Finally closes the
    ''' connection even when the query throws, and the exception then reaches the caller.
    ''' </summary>
    Public Function fcnGetKhachHangID(ByVal MaKhachHang As String, ByVal AgentCode As String) As Integer
        Dim objCmd As New SqlClient.SqlCommand("SELECT ID FROM tblKH_KhachHang WHERE MaKhachHang = @MaKhachHang AND Agent_Code IN " & AgentCode, _
                                               New SqlClient.SqlConnection(New clsDAL("SQLSERVER").sConn))
        objCmd.Parameters.AddWithValue("@MaKhachHang", MaKhachHang)
        Try
            objCmd.Connection.Open()
            Dim objID As Object = objCmd.ExecuteScalar()
            ' ExecuteScalar gives Nothing when no row matches and DBNull when the ID is NULL; both
            ' become 0.
            If objID Is Nothing OrElse IsDBNull(objID) Then Return 0
            Return CInt(objID)
        Finally
            objCmd.Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Splits the grid width, less the row header and 20 more pixels, into sevenths: 1/7 code, 2/7
    ''' name, 3/7 address, 1/7 phone. It then sizes the label and the four boxes so each sits over
    ''' its column. Example: a 720-wide grid with a 50-wide row header leaves 650, giving columns of
    ''' about 92.9, 185.7, 278.6 and 92.9.
    ''' </summary>
    Private Sub ColWidth()

        With fps_Sheet1
            Dim intColWidth As Integer = fps.Width - .RowHeader.Columns(0).Width - 20
            .Columns(0).Width = CSng(intColWidth / 7)
            .Columns(1).Width = CSng(intColWidth / 7 * 2)
            .Columns(2).Width = CSng(intColWidth / 7 * 3)
            .Columns(3).Width = CSng(intColWidth / 7)
            ' Column 4 is the ID from the SELECT; width 0 hides it, but btnSelect_Click still
            ' reads it.
            .Columns(4).Width = 0
            lblFree.Width = .RowHeader.Columns(0).Width
            txtMaKhachHang.Width = .Columns(0).Width
            txtTenKhachHang.Width = .Columns(1).Width
            txtDiaChi.Width = .Columns(2).Width
            txtDienThoai.Width = .Columns(3).Width
        End With
    End Sub
    Private Sub frmView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub
    Private Sub LoadData()

        objDAL = New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            ' The column order matters because ColWidth, Ctl_TextChanged and btnSelect_Click
            ' address columns by index: 0 code, 1 name, 2 address, 3 phone, 4 ID.
            strSQL = "SELECT MAKHACHHANG, TENKHACHHANG, DIACHI, DIENTHOAICQ, ID " & _
                     "FROM TBLKH_KHACHHANG WHERE AGENT_CODE IN " + m_AgentCode

            ' An extra condition goes between the IN list and ORDER BY, so it may use any column
            ' of TBLKH_KHACHHANG.
            If m_DieuKien <> "" Then
                strSQL = strSQL + " AND " + m_DieuKien
            End If
            strSQL = strSQL + " ORDER BY TENKHACHHANG"
            fps.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")
            ' Selects the whole first row, so SelectionCount is above 0 and Select with no click
            ' returns the active row, which starts at 0; an empty result skips this, and Select
            ' then returns 0.
            If fps_Sheet1.RowCount > 0 Then
                fps_Sheet1.AddSelection(0, 0, 1, fps_Sheet1.ColumnCount)
                fps.Focus()
            End If

            ColWidth()
        Catch ex As Exception
            clsCommon.uError("CustomerViewer.LoadData: " + ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    Private Sub Ctl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenKhachHang.KeyPress, txtDiaChi.KeyPress, txtMaKhachHang.KeyPress, txtDienThoai.KeyPress
        Try
            ' Enter in a search box moves the focus to the next control in tab order, wrapping at
            ' the end.
            If e.KeyChar = Chr(CInt(Keys.Enter)) Then SelectNextControl(sender, True, True, True, True)
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub Ctl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKhachHang.TextChanged, txtTenKhachHang.TextChanged, txtDiaChi.TextChanged, txtDienThoai.TextChanged
        Try
            Dim R As Integer = -1
            Dim C As Integer = -1
            ' A box's position in this array is the grid column it searches, so the order must
            ' match the SELECT; a sender not in the array gives -1.
            Dim intCol As Integer = Array.IndexOf(New Control() {txtMaKhachHang, txtTenKhachHang, txtDiaChi, txtDienThoai}, sender)

            ' Searches only column intCol, from row 0 to the last row, case-insensitively and not
            ' as an exact match; the found row comes back in R.
            fps.Search(0, CType(sender, TextBox).Text, False, False, True, False, 0, intCol, fps_Sheet1.RowCount - 1, intCol, R, C)

            If R >= 0 Then
                With fps_Sheet1
                    ' The active cell goes to the last column of the found row, and
                    ' btnSelect_Click reads that row through ActiveRowIndex; the selection covers
                    ' columns 0 to ColumnCount - 2.
                    .SetActiveCell(R, .ColumnCount - 1)
                    .AddSelection(R, 0, 1, .ColumnCount - 1)
                    fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Left)
                End With
            End If

        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            ' With no selection the result is 0. Otherwise the ID is read from hidden column 4 of
            ' the active row, and a failed conversion is caught below, which also leaves 0.
            If fps_Sheet1.SelectionCount > 0 Then
                KhachHangID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 4))
            Else
                KhachHangID = 0
            End If

            Me.Close()
        Catch ex As Exception
            clsCommon.uError(ex.Message)
            KhachHangID = 0
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' A double-click picks the row the same way the Select button does.
        btnSelect_Click(sender, e)
    End Sub

    Private Sub frmView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.Enter Then btnSelect.PerformClick()
    End Sub
#End Region

#Region "Buttons Events"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the columns and search boxes aligned as the form changes size.
    ''' </summary>
    Private Sub frmCustomerViewer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ColWidth()
    End Sub
End Class
