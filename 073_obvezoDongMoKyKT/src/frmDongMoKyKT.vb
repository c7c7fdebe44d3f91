Imports System.Data.SqlClient

Public Class frmDongMoKyKT

    ''' <summary>
    ''' AgentCode is a bracketed, quoted SQL list such as "('HYV')", as DoProg passes it.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ADMIN", Optional ByVal FunctionCode As String = "03.02", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

    Private strUserName As String
    Private strFunctionCode As String
    Private strAgentCode As String
    ''' <summary>
    ''' Edit right, read once on Load; LoadThang enables both buttons only when this is True and the
    ''' month list is not empty.
    ''' </summary>
    Private blnSua As Boolean
    ''' <summary>
    ''' Stays False until the agent combo is filled, so any SelectedIndexChanged raised while
    ''' subLoadComboData binds it skips LoadNam; Load then calls LoadNam itself.
    ''' </summary>
    Private blnLoad As Boolean

    Private Sub frmDongMoKyKT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
            blnLoad = True
            LoadNam()
        Catch ex As Exception
            uError("frmDongMoKyKT_Load: " & ex.Message)
        End Try
    End Sub

    Private Sub cboDaiLy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDaiLy.SelectedIndexChanged
        If blnLoad Then LoadNam()
    End Sub

    Private Sub cboNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNam.SelectedIndexChanged
        ' Changing the year reloads its months; LoadNam triggers this by setting SelectedIndex to
        ' 0 after clearing the list.
        LoadThang()
    End Sub

    ''' <summary>Years of the agent's working periods, latest first.</summary>
    Private Sub LoadNam()
        cboNam.Items.Clear()
        For Each r As DataRow In Query("SELECT DISTINCT Nam FROM tblKT_InvMonth WHERE AgentCode=@p0 ORDER BY Nam DESC", cboDaiLy.SelectedValue).Rows
            cboNam.Items.Add(r(0))
        Next
        If cboNam.Items.Count > 0 Then
            ' Setting the index raises cboNam_SelectedIndexChanged, which loads that year's
            ' months. With no years, LoadThang is called directly: cboNam.Text is empty, Val gives
            ' 0, and the grid shows no months unless a year 0 exists, which also disables the
            ' buttons.
            cboNam.SelectedIndex = 0
        Else
            LoadThang()
            uMsgboxInfo("Chưa tạo năm làm việc!")
        End If
    End Sub

    ''' <summary>Columns: 0 month, 1 state text, 2 KhoaSo, 3 ID.</summary>
    Private Sub LoadThang()
        ' KhoaSo 1 shows as closed and any other value as open; the raw KhoaSo and ID columns come
        ' after the shown ones so SetKhoaSo can read them by index.
        fps_Sheet1.DataSource = Query("SELECT ThangCT, CASE KhoaSo WHEN 1 THEN N'Đã khóa sổ' ELSE N'Chưa khóa sổ' END AS TrangThai, KhoaSo, ID FROM tblKT_InvMonth WHERE AgentCode=@p0 AND Nam=@p1 ORDER BY ThangCT", cboDaiLy.SelectedValue, Val(cboNam.Text))
        fps_Sheet1.ColumnHeader.Cells(0, 0).Text = "Tháng"
        fps_Sheet1.ColumnHeader.Cells(0, 1).Text = "Trạng thái"
        fps_Sheet1.SetColumnWidth(1, 200)
        ' Columns 2 (KhoaSo) and 3 (ID) are hidden by zero width, but SetKhoaSo still reads them.
        fps_Sheet1.SetColumnWidth(2, 0)
        fps_Sheet1.SetColumnWidth(3, 0)
        btnKhoaSo.Enabled = blnSua And fps_Sheet1.RowCount > 0
        btnMoSo.Enabled = btnKhoaSo.Enabled
    End Sub

    ''' <summary>Closes (1) or reopens (0) the month of the active row.</summary>
    Private Sub SetKhoaSo(ByVal KhoaSo As Integer)
        Try
            Dim row As Integer = fps_Sheet1.ActiveRowIndex
            ' With no active row, for example on an empty grid, nothing happens.
            If row < 0 OrElse row >= fps_Sheet1.RowCount Then Exit Sub
            ' Builds the label [month/year] from the row's month text and the year combo, used in
            ' every message below.
            Dim thang As String = "[" & fps_Sheet1.GetText(row, 0) & "/" & cboNam.Text & "]"
            ' Closing a month that is already closed, or reopening an open one, only shows a
            ' message and writes nothing.
            If CInt(fps_Sheet1.GetValue(row, 2)) = KhoaSo Then
                uMsgboxInfo("Tháng " & thang & IIf(KhoaSo = 1, " đã khóa sổ!", " chưa khóa sổ!"))
                Exit Sub
            End If
            ' Updates by the row's hidden ID, then reloads. The reload resets the grid, so the
            ' same row index is made active again; it still points to the same month because the
            ' order by ThangCT is not changed by the update.
            Query("UPDATE tblKT_InvMonth SET KhoaSo=@p0 WHERE ID=@p1", KhoaSo, fps_Sheet1.GetValue(row, 3))
            LoadThang()
            fps_Sheet1.SetActiveCell(row, 0)
            uMsgboxInfo(IIf(KhoaSo = 1, "Khóa sổ tháng ", "Mở sổ tháng ") & thang & " thành công!")
        Catch ex As Exception
            uError("SetKhoaSo: " & ex.Message)
        End Try
    End Sub

    Private Shared Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Using cn As New SqlConnection(New clsDAL("SQLSERVER").sConn), cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
            Next
            Dim tbl As New DataTable("tbl")
            Call New SqlDataAdapter(cmd).Fill(tbl)
            Return tbl
        End Using
    End Function

    Private Sub btnKhoaSo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKhoaSo.Click
        SetKhoaSo(1)
    End Sub

    Private Sub btnMoSo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoSo.Click
        SetKhoaSo(0)
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
End Class
