' Edits an existing payment-type catalog row in tblDM_LoaiHinhTT, or adds a new one, from a name
' box and an in-use checkbox. The constructor's ID chooses the mode: a positive ID means edit, and
' any other value means add. On load, edit mode fills the fields from the stored record. Saving
' rejects blank names, checks for duplicates with fcnKiemTra, writes through
' clsDM_LoaiHinhTT.Update and raises save so a listening form can refresh.
Partial Public Class frmUpdate
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Raised only after Update reports success; in edit mode the form then closes, in add mode it
    ''' stays open for the next entry.
    ''' </summary>
    Public Event save()

    ''' <summary>
    ''' UserName is stored as NguoiSua when editing or NguoiNhap when adding; ID must be set here
    ''' because Load and Ghi read it.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = ID
        strUserName = UserName
    End Sub

    ''*************************************khai bao bien cua form
    Dim intID As Integer
    Dim strUserName As String

    ''***********************Su kien xay ra khi load form
    Private Sub Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtTenLoaiHinhTT.Focus()
            ' Only an existing record has data to show; in add mode the fields stay at their
            ' designer defaults.
            If intID > 0 Then
                Dim cls As New clsDM_LoaiHinhTT(intID, "tblDM_LoaiHinhTT")
                ' Only the value 1 ticks the box; any other stored value leaves it unticked.
                If cls.TTSuDung = 1 Then
                    chkTTSuDung.Checked = True
                Else
                    chkTTSuDung.Checked = False
                End If
                txtTenLoaiHinhTT.Text = cls.TenLoaiHinh
            End If

        Catch ex As Exception
            clsCommon.uError("Update.Update_load : " & ex.Message)
        End Try
    End Sub


    ''**********************kiem tra dieu kien truoc khi thuc hien cau lenh him
    Private Function fcnKiemTra(ByVal strKiemTra As String) As Integer
        Try
            Dim dal As New clsDAL("SQLSERVER")
            Dim ds As New DataSet
            Dim str As String
            ' Doubling single quotes keeps the name inside the N'' literal, so O'Hara becomes
            ' O''Hara.
            str = "SELECT * FROM tblDM_LoaiHinhTT WHERE TenLoaiHinh = N'" & Replace(strKiemTra, "'", "''") & "'"
            ds = dal.fcnExecQuery(str, "tbl")
            ' Returns the first column of the first exact-name match, or 0 when none; on any
            ' exception the error is logged and rethrown to the caller.
            If ds.Tables(0).Rows.Count > 0 Then
                Dim intMaTinh As Integer = CInt(ds.Tables(0).Rows(0).Item(0))
                Return intMaTinh
            Else
                Return 0
            End If
        Catch ex As Exception
            clsCommon.uError("Update.fcnKiemtra" & ex.Message)
            Throw
        End Try
    End Function

    ''**************thoat cua so nay
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub


    ''***************thuc hien ghi du lieu khi click nut Ghi
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click


        Try
            ' Trim is used only for this blank check; the untrimmed text is what gets checked for
            ' duplicates and saved.
            If txtTenLoaiHinhTT.Text.Trim() <> "" Then

                If intID > 0 Then
                    ' Passes when no row has the name, or when the match is this same record, so
                    ' saving with an unchanged name works; for example, with intID 5 a match of 5
                    ' is allowed and a match of 7 is a duplicate.
                    If (fcnKiemTra(txtTenLoaiHinhTT.Text) = 0 Or fcnKiemTra(txtTenLoaiHinhTT.Text) = intID) Then
                        ' ma va ten can tu giong intID
                        Dim cls As New clsDM_LoaiHinhTT(intID, "tblDM_LoaiHinhTT")
                        cls.TenLoaiHinh = txtTenLoaiHinhTT.Text
                        ' Starts at 0 and becomes 1 only when ticked, matching the encoding read
                        ' in Load.
                        cls.TTSuDung = 0
                        If chkTTSuDung.Checked = True Then
                            cls.TTSuDung = 1
                        End If
                        cls.NguoiSua = strUserName
                        ' Today carries only the date, with no time of day.
                        cls.NgaySua = Today
                        If cls.Update(Nothing, "") Then
                            clsCommon.uMsgboxInfo("Ghi dữ liệu thành công")
                            RaiseEvent save()
                            Me.Close()
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Trùng tên loại hình thanh toán , hãy nhập lại")
                        txtTenLoaiHinhTT.Focus()
                    End If
                Else
                    Try
                        ' A new record may not reuse any existing name.
                        If fcnKiemTra(txtTenLoaiHinhTT.Text) = 0 Then
                            Dim cls As New clsDM_LoaiHinhTT
                            cls.sTenBang = "tblDM_LoaiHinhTT"
                            cls.TenLoaiHinh = txtTenLoaiHinhTT.Text
                            cls.TTSuDung = 0
                            If chkTTSuDung.Checked = True Then
                                cls.TTSuDung = 1
                            End If
                            cls.NguoiNhap = strUserName
                            cls.NgayNhap = Today
                            If cls.Update(Nothing, "") Then
                                RaiseEvent save()
                                clsCommon.uMsgboxInfo("Ghi dữ liệu thành công")
                                ' Clearing the name box readies the form for another entry, since
                                ' add mode does not close the form.
                                txtTenLoaiHinhTT.Text = ""
                            End If
                        Else
                            clsCommon.uMsgboxInfo("Trùng tên Loại hình thanh toán, hãy nhập lại")
                            txtTenLoaiHinhTT.Focus()
                        End If
                    Catch ex As Exception
                        clsCommon.uMsgboxInfo(ex.Message)
                    End Try
                End If
            Else
                clsCommon.uMsgboxInfo("Tên loại hình thanh toán không được trống")
                txtTenLoaiHinhTT.Focus()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Update.btnGhi_Click : " & ex.Message)
        End Try
    End Sub

End Class
