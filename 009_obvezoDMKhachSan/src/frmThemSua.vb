' Adds or edits one row of tblTC_KhachSan through clsTC_KhachSan. The constructor stores a record
' ID and an agent filter. Load fills the agent combo using that filter and, for a positive ID,
' copies the stored fields into the controls. The save button checks the hotel name, then inserts
' when the ID is negative or updates when it is positive. An ID of 0 matches neither branch, so
' nothing is loaded or saved.
Imports obvezo.DAL
Public Class frmThemSua
    Inherits System.Windows.Forms.Form
    Dim intID As Integer
    Dim strAgentCode As String
    ''' <summary>
    ''' AgentCode is appended verbatim after " CODE in " in Load, so callers must pass a complete
    ''' parenthesised list like the default.
    ''' </summary>
    Public Sub New(Optional ByVal ID As Integer = -1, Optional ByVal AgentCode As String = "('STA','AlS')")
        MyBase.New()
        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

        strAgentCode = AgentCode
        intID = ID
    End Sub

#Region "Khai báo Event"
    ''' <summary>
    ''' Raised only after a successful insert; edits close the form instead.
    ''' </summary>
    Public Event save()
#End Region
#Region "Hàm"
    ''' <summary>
    ''' Returns False when the trimmed name is empty, after warning and focusing the box. If an
    ''' exception is logged, the function falls through to the Boolean default, False, so saving is
    ''' skipped.
    ''' </summary>
    Private Function KiemTraNull() As Boolean
        Try
            If txtTenKS.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Tên khách sạn không được trống")
                txtTenKS.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            clsCommon.uError("KiemTraNull : " & ex.Message)
        End Try
    End Function
#End Region

#Region "Các sự kiện"
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Me.Close()
    End Sub

    Private Sub frmThemSua_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", " CODE in " & strAgentCode)
            ' A negative ID means a new record, so the controls are left blank.
            If intID > 0 Then
                Dim objKhachSan As New clsTC_KhachSan(intID, "tblTC_KhachSan")
                txtDiaChi.Text = objKhachSan.DIACHI
                txtGhiChu.Text = objKhachSan.GHICHU
                txtGia.Text = objKhachSan.GIA
                txtHang.Text = objKhachSan.HANG
                txtKhuVuc.Text = objKhachSan.KHUVUC
                txtLoaiPhong.Text = objKhachSan.LOAIPHONG
                txtTenKS.Text = objKhachSan.TENKS
                dtNgay.Value = objKhachSan.NGAY
                ' Selects the combo entry for the stored agent code; that code must be in the
                ' filtered list loaded above.
                clsCommon.fcnComboIndex(cboDaily, objKhachSan.AGENT_CODE)
                objKhachSan = Nothing
            End If
        Catch ex As Exception
            clsCommon.uError("ThemSua_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If intID < 0 Then
                If KiemTraNull() Then
                    Dim objKhachSan As New clsTC_KhachSan
                    objKhachSan.AGENT_CODE = cboDaily.SelectedValue
                    objKhachSan.DIACHI = txtDiaChi.Text
                    objKhachSan.GHICHU = txtGhiChu.Text
                    objKhachSan.GIA = txtGia.Text
                    objKhachSan.HANG = txtHang.Text
                    objKhachSan.KHUVUC = txtKhuVuc.Text
                    objKhachSan.LOAIPHONG = txtLoaiPhong.Text
                    ' .Date drops the time part, so only the calendar day is stored.
                    objKhachSan.NGAY = dtNgay.Value.Date
                    objKhachSan.sTenBang = "tblTC_KhachSan"
                    objKhachSan.TENKS = txtTenKS.Text
                    If objKhachSan.Update(Nothing, "") Then
                        clsCommon.uMsgboxInfo("Thêm mới thành công")
                        ' The date picker and agent combo are not reset, so the next entry keeps
                        ' the previous values.
                        txtDiaChi.Text = ""
                        txtGhiChu.Text = ""
                        txtGia.Text = ""
                        txtHang.Text = ""
                        txtKhuVuc.Text = ""
                        txtLoaiPhong.Text = ""
                        txtTenKS.Text = ""
                        RaiseEvent save()
                    Else
                        clsCommon.uMsgboxInfo("Thêm mới không thành công")
                    End If
                End If


            End If

            If intID > 0 Then
                If KiemTraNull() Then
                    ' Built from intID rather than empty, so the same Update call applies to the
                    ' existing row instead of a new one.
                    Dim objKhachSan As New clsTC_KhachSan(intID, "tblTC_KhachSan")
                    objKhachSan.AGENT_CODE = cboDaily.SelectedValue
                    objKhachSan.DIACHI = txtDiaChi.Text
                    objKhachSan.GHICHU = txtGhiChu.Text
                    objKhachSan.GIA = txtGia.Text
                    objKhachSan.HANG = txtHang.Text
                    objKhachSan.KHUVUC = txtKhuVuc.Text
                    objKhachSan.LOAIPHONG = txtLoaiPhong.Text
                    objKhachSan.NGAY = dtNgay.Value.Date
                    objKhachSan.TENKS = txtTenKS.Text
                    If objKhachSan.Update(Nothing, "") Then
                        clsCommon.uMsgboxInfo("Sửa thành công")
                        Me.Close()
                    Else
                        clsCommon.uMsgboxInfo("Sửa không thành công")
                        ' Closes on failure too, so the user's edits are lost.
                        Me.Close()
                    End If
                End If

            End If
        Catch ex As Exception
            clsCommon.uError("Ghi_Click : " & ex.Message)
        End Try
    End Sub
#End Region
End Class
