' Lets the user add or edit one detail row (text fields plus three dates) belonging to a parent
' record, stored in the table named by TABLE_NAME1. The constructor stores the parent id, detail
' id and user name in fields that the Load and save handlers read later. Load fills the controls
' from the stored row only when the detail id is positive. Saving copies the controls into a
' clsTI_BGBaoHiemDetail object and calls Update, editing for a positive id and inserting
' otherwise. On success it raises Save for the caller, and Enter-key handlers walk focus through
' the fields in entry order.
Imports obvezo.DAL

Public Class frmThemSua
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' A detail id above zero puts the form in edit mode; zero or a negative id means a new row is
    ''' inserted under the parent id.
    ''' </summary>
    Public Sub New(ByVal IDBGBaoHiem As Integer, ByVal IDBGBaoHiemDetail As Integer, ByVal UserName As String, Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intIDBGBaoHiem = IDBGBaoHiem
        intIDBGBaoHiemDetail = IDBGBaoHiemDetail
        strUserName = UserName
        strAgentCode = AgentCode
    End Sub

#End Region
    Private Const TABLE_NAME1 As String = "tblTI_BGBaoHiemDetail"
    Dim strAgentCode As String
    Dim intIDBGBaoHiem As Integer
    Dim intIDBGBaoHiemDetail As Integer
    Dim strUserName As String
    ''' <summary>
    ''' Filled only by Load in edit mode, with the number read from the stored row.
    ''' </summary>
    Dim strSoBGBH As String = ""
#Region "Sub"
    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' For a new row nothing is read, so the controls keep their designer defaults.
            If intIDBGBaoHiemDetail > 0 Then
                '---------Load-----thông tin chi tiết BGBH-----------
                Dim clsTI_BGBaoHiemDetail As New obvezo.clsTI_BGBaoHiemDetail(intIDBGBaoHiemDetail, TABLE_NAME1)
                strSoBGBH = clsTI_BGBaoHiemDetail.SoBGBaoHiem
                Me.txtNo.Text = clsTI_BGBaoHiemDetail.SoBGBaoHiem
                Me.txtNguoiNhan.Text = clsTI_BGBaoHiemDetail.NguoiNhan
                ' A DateTimePicker throws if the stored date lies outside its MinDate/MaxDate
                ' range, which sends control to the Catch below.
                Me.dtNgaySinh.Value = clsTI_BGBaoHiemDetail.NgaySinh
                Me.txtDiaChi.Text = clsTI_BGBaoHiemDetail.DiaChi
                Me.txtSoCMND.Text = clsTI_BGBaoHiemDetail.SoCMND
                Me.txtDT.Text = clsTI_BGBaoHiemDetail.Tel
                Me.dtTuNgay.Value = clsTI_BGBaoHiemDetail.TuNgay
                Me.dtDenNgay.Value = clsTI_BGBaoHiemDetail.DenNgay
            End If
        Catch ex As Exception
            ' The error is shown and saving is turned off, so the partly loaded fields are never
            ' written back over the stored row.
            Me.btnGhi.Enabled = False
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            'kiem tra du lieu nay da ton tai hay chua
            If intIDBGBaoHiemDetail > 0 Then
                'update thong tin
                Dim clsTI_BGBaoHiemDetail As New obvezo.clsTI_BGBaoHiemDetail(intIDBGBaoHiemDetail, TABLE_NAME1)
                ' Written on edits too, so the row always points at the parent id given to the
                ' constructor.
                clsTI_BGBaoHiemDetail.FK_LoaiBHID = intIDBGBaoHiem
                clsTI_BGBaoHiemDetail.SoBGBaoHiem = txtNo.Text
                clsTI_BGBaoHiemDetail.NguoiNhan = txtNguoiNhan.Text
                ' .Date drops the time of day, so only the calendar date is stored.
                clsTI_BGBaoHiemDetail.NgaySinh = dtNgaySinh.Value.Date
                clsTI_BGBaoHiemDetail.DiaChi = txtDiaChi.Text
                clsTI_BGBaoHiemDetail.SoCMND = txtSoCMND.Text
                clsTI_BGBaoHiemDetail.Tel = txtDT.Text
                clsTI_BGBaoHiemDetail.TuNgay = dtTuNgay.Value.Date
                clsTI_BGBaoHiemDetail.DenNgay = dtDenNgay.Value.Date
                ' The edit path stamps the Lastest_ audit fields, while the insert path below
                ' stamps Created_ instead.
                clsTI_BGBaoHiemDetail.Lastest_User = strUserName
                clsTI_BGBaoHiemDetail.Lastest_Date = Today
                '------------------------------------------------------------------------------
                If clsTI_BGBaoHiemDetail.Update(Nothing, "") Then
                    ' Raised before the message box and Close, so subscribers can refresh while
                    ' the form is still open.
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Sửa thông tin thành công")
                    Me.Close()
                Else
                    clsCommon.uMsgboxInfo("Sửa không thành công")
                    ' A failed edit still closes the form and discards the typed values, unlike a
                    ' failed insert, which leaves the form open for another try.
                    Me.Close()
                End If
                '------------------------------------------------------------------------------
            Else
                'duong them moi
                Dim clsTI_BGBaoHiemDetail As New obvezo.clsTI_BGBaoHiemDetail()
                ' The parameterless constructor is not given a table, so the name is set here; the
                ' edit path passes it to the constructor instead.
                clsTI_BGBaoHiemDetail.sTenBang = TABLE_NAME1
                clsTI_BGBaoHiemDetail.FK_LoaiBHID = intIDBGBaoHiem
                clsTI_BGBaoHiemDetail.SoBGBaoHiem = txtNo.Text
                clsTI_BGBaoHiemDetail.NguoiNhan = txtNguoiNhan.Text
                clsTI_BGBaoHiemDetail.NgaySinh = dtNgaySinh.Value.Date
                clsTI_BGBaoHiemDetail.DiaChi = txtDiaChi.Text
                clsTI_BGBaoHiemDetail.SoCMND = txtSoCMND.Text
                clsTI_BGBaoHiemDetail.Tel = txtDT.Text
                clsTI_BGBaoHiemDetail.TuNgay = dtTuNgay.Value.Date
                clsTI_BGBaoHiemDetail.DenNgay = dtDenNgay.Value.Date
                clsTI_BGBaoHiemDetail.Created_User = strUserName
                clsTI_BGBaoHiemDetail.Created_Date = Today
                '------------------------------------------------------------------------------
                If clsTI_BGBaoHiemDetail.Update(Nothing, "") Then
                    ' Save is raised only after Update reports success, on both the insert and the
                    ' edit path.
                    RaiseEvent Save()
                    clsCommon.uMsgboxInfo("Thêm mới dữ liệu thành công")
                    Me.Close()
                Else
                    clsCommon.uMsgboxInfo("Thêm mới không thành công")
                End If
            End If
        Catch ex As Exception
            ' An exception on either path is shown with the handler name in front, and the form
            ' stays open with its entered values.
            clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
        End Try
    End Sub
#End Region
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

#Region "Chuyen focus"
    ''' <summary>
    ''' Chr(13) is the Enter key; each handler in this region moves focus to the next field in entry
    ''' order.
    ''' </summary>
    Private Sub txtNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNo.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtNguoiNhan.Focus()
        End If
    End Sub

    Private Sub txtNguoiNhan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNguoiNhan.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.dtNgaySinh.Focus()
        End If
    End Sub

    Private Sub dtNgaySinh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtNgaySinh.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtDiaChi.Focus()
        End If
    End Sub

    Private Sub txtDiaChi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiaChi.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtSoCMND.Focus()
        End If
    End Sub

    Private Sub txtSoCMND_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoCMND.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtDT.Focus()
        End If
    End Sub

    Private Sub txtDT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDT.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.dtTuNgay.Focus()
        End If
    End Sub

    Private Sub dtTuNgay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtTuNgay.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.dtDenNgay.Focus()
        End If
    End Sub

    Private Sub dtDenNgay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDenNgay.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The last date field hands focus to the save button, ending the Enter-key chain.
            Me.btnGhi.Focus()
        End If
    End Sub
#End Region

    Public Event Save()

End Class
