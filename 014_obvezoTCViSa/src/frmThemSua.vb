''' <summary>
''' Dialog that adds or edits visa price records. An ID above zero selects edit mode and loads that
''' record into the controls, while the default zero adds new ones. On save it checks the required
''' fields and asks clsTCViSa_BUS.fcnCheckExist whether the type name is taken. It then writes
''' through clsTC_Visa and raises Save so the caller can refresh.
''' </summary>
Public Class frmThemSua

    Public Sub New(Optional ByVal ID As String = "0", Optional ByVal UserName As String = "TESTUSER", Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        ' CInt throws for a non-numeric ID string, so the caller must pass digits.
        intID = CInt(ID)
        strAgentCode = AgentCode
    End Sub

    Private Const TABLE_NAME As String = "tblTC_Visa"
    Private intID As Integer
    Private strUserName, strAgentCode, strFunctionCode As String
    Public Event Save()
    ''' <summary>
    ''' Original type name of the edited record. It stays empty when adding, so the duplicate check
    ''' then covers every row.
    ''' </summary>
    Dim strLoaiViSa As String = ""
    Private Sub frmThemSua_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' strAgentCode is appended right after IN, so it must be a parenthesised list like the
            ' default ('STA','ALS').
            clsCommon.subLoadComboData(Me.cboDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
            If intID > 0 Then 'sua
                Dim objViSa As New clsTC_Visa(intID, TABLE_NAME)
                strLoaiViSa = objViSa.LOAI
                Me.txtLoaiVS.Text = objViSa.LOAI
                Me.txtGia.Text = objViSa.GIA
                ' The stored date passes through its string form and is converted back to a date
                ' on assignment.
                Me.dtNgay.Value = objViSa.NGAY.ToString
                Me.txtGhiChu.Text = objViSa.GHICHU
                clsCommon.fcnComboIndex(cboDaiLy, objViSa.AGENT_CODE)
            End If
        Catch ex As Exception
            MsgBox(ex.Message())
        End Try
    End Sub


    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If Me.txtLoaiVS.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập loại ViSa!")
                Me.txtLoaiVS.Focus()
                Exit Sub
            End If
            If Me.txtGia.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập giá!")
                Me.txtGia.Focus()
                Exit Sub
            End If

            ' The duplicate check runs before the price is tested as a number, so a taken name is
            ' reported even when the price is also wrong.
            If clsTCViSa_BUS.fcnCheckExist(Me.txtLoaiVS.Text, strLoaiViSa) Then
                clsCommon.uMsgboxInfo("Tên loại Visa này đã có!")
                Exit Sub
            Else
                If intID > 0 Then 'sua
                    Dim objViSa As New clsTC_Visa(intID, TABLE_NAME)
                    objViSa.AGENT_CODE = cboDaiLy.SelectedValue
                    objViSa.LOAI = Me.txtLoaiVS.Text
                    objViSa.NGAY = Me.dtNgay.Value.Date
                    objViSa.GHICHU = Me.txtGhiChu.Text
                    If IsNumeric(Me.txtGia.Text) Then
                        ' CInt rounds half to even, so a price of 12.5 passes IsNumeric and is
                        ' stored as 12. A value too large for Integer throws and lands in the
                        ' Catch below.
                        objViSa.GIA = CInt(Me.txtGia.Text)
                        'Update
                        If objViSa.Update(Nothing, "") Then
                            RaiseEvent Save()
                            clsCommon.uMsgboxInfo("Sửa thông tin Visa thành công") 'msgbox ok
                            ' Edit mode closes the dialog after a failed update as well as after a
                            ' successful one.
                            Me.Close()
                        Else
                            'msgbox ko thanh cong
                            clsCommon.uMsgboxInfo("Sửa không thành công")
                            Me.Close()
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Bạn nhập giá chưa đúng kiểu số")
                        Me.txtGia.Focus()
                    End If
                Else 'them
                    Dim objViSa As New clsTC_Visa()
                    ' Unlike the edit path, which passes TABLE_NAME to the constructor, the new
                    ' record gets its table name through sTenBang.
                    objViSa.sTenBang = TABLE_NAME
                    objViSa.AGENT_CODE = cboDaiLy.SelectedValue
                    objViSa.LOAI = Me.txtLoaiVS.Text
                    objViSa.NGAY = Me.dtNgay.Value.Date
                    objViSa.GHICHU = Me.txtGhiChu.Text
                    If IsNumeric(Me.txtGia.Text) Then
                        objViSa.GIA = CInt(Me.txtGia.Text)
                        'them
                        If objViSa.Update(Nothing, "") Then
                            clsCommon.uMsgboxInfo("Thêm mới dữ liệu thành công") 'msgbox ok
                            ' After a successful add the form stays open with cleared text fields
                            ' for the next entry, while the chosen agent and date are kept.
                            Me.txtLoaiVS.Text = ""
                            Me.txtGia.Text = ""
                            Me.txtGia.Text = ""
                            Me.txtGhiChu.Text = ""
                            RaiseEvent Save()
                        Else
                            'msgbox ko thanh cong
                            clsCommon.uMsgboxInfo("Thêm mới không thành công")
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Bạn nhập giá chưa đúng kiểu số")
                        Me.txtGia.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

End Class
