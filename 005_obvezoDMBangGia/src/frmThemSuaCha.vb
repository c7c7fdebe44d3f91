' Form that adds a new price table record to tblTC_BangGia or edits an existing one, depending on
' the ID passed to the constructor. On load it fills the agent combo with only the given agent
' codes and, in edit mode, copies the stored record into the controls. Saving first looks up
' whether the entered code is already in use, then checks the required fields, and writes through
' clsTC_BangGia.Update. A currency picker dialog fills in the currency code and name.
Imports obvezo.DAL
Public Class frmThemSuaCha
    ''' <summary>
    ''' Raised only after a successful add, so a listening form can refresh; a successful edit
    ''' closes the form without raising it.
    ''' </summary>
    Event save()
    ''' <summary>
    ''' A negative value means add mode and a positive one is the ID being edited; zero matches
    ''' neither save branch, so saving does nothing.
    ''' </summary>
    Dim intID As Integer
    Dim strAgentCode As String
    ''' <summary>
    ''' AgentCode is placed as-is after " CODE in " in the combo filter, so it must be a
    ''' parenthesised, quoted SQL list like the default.
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = -1, Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()
        InitializeComponent()
        intID = id
        strAgentCode = AgentCode
    End Sub
    ''' <summary>
    ''' Returns False at the first empty required field after showing a message and focusing that
    ''' box; if an exception is caught, the function falls through and returns the default False.
    ''' </summary>
    Private Function KiemTraNull() As Boolean
        Try
            If txtMa.Text.Trim() = "" Then
                uMsgboxInfo("Mã bảng giá không được trống")
                txtMa.Focus()
                Return False
            End If

            If txtMaSoKiemSoat.Text.Trim() = "" Then
                uMsgboxInfo("Mã kiểm soát không được trống")
                txtMaSoKiemSoat.Focus()
                Return False
            End If

            Return True
        Catch ex As Exception
            uError("KiemTraNul : " & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the first record already using this code, or 0 when none. If the query
    ''' throws, the function returns -1 so that nothing is saved.
    ''' </summary>
    Private Function KiemTra() As Integer
        Dim ds As New DataSet
        Dim data As clsDAL = New clsDAL("SQLSERVER")

        Try
            ' Single quotes are doubled so that a code containing an apostrophe stays inside the
            ' N'...' literal.
            Dim strSQL As String = "SELECT ID FROM tblTC_BangGia WHERE MABIEUGIA =N'" & txtMa.Text.Trim().Replace("'", "''") & "'"
            ds = data.fcnExecQuery(strSQL, "tbl")
            ' Only the ID from the first matching row is returned.
            If ds.Tables(0).Rows.Count > 0 Then
                Dim id As Integer = CType(ds.Tables(0).Rows(0).Item(0), Integer)
                Return id
            Else
                Dim id As Integer = 0
                Return id
            End If
        Catch ex As Exception
            uError("KiemTra : " & ex.Message)
            Return -1
        Finally
            ds = Nothing
            data = Nothing
        End Try
    End Function
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Me.Close()
    End Sub

    Private Sub frmThemSuaCha_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            subLoadComboData(cboTKDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE in " & strAgentCode)
            ' The currency name is filled only by the picker in btnTien_Click and is not typed by
            ' the user.
            txtLoaiTien.ReadOnly = True
            If intID > 0 Then
                ' In edit mode, the constructor that takes an ID loads the stored record, and its
                ' properties are then copied into the controls.
                Dim DM As New clsTC_BangGia(intID, "tblTC_BangGia")
                txtDKKhac.Text = DM.DIEUKIENKHAC
                txtHoaHong.Text = DM.HOAHONG
                txtMaTien.Text = DM.LOAITIEN
                txtMa.Text = DM.MABIEUGIA
                txtMaSoKiemSoat.Text = DM.MASOKIEMSOAT
                dtDenNgay.Value = DM.DENNGAY
                dtTuNgay.Value = DM.TUNGAY
                fcnComboIndex(cboTKDaiLy, DM.AGENT_CODE)
                DM = Nothing
            End If
        Catch ex As Exception
            uError("ThemSuaCha_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        ' The duplicate lookup runs once, before either branch, so add and edit both compare
        ' against the same result.
        Dim intUpdateID As Integer = KiemTra()
        Try
            If intID < 0 Then
                ' And evaluates both operands, so KiemTraNull always runs; if a required field is
                ' empty while the code is also taken, the duplicate message follows the
                ' empty-field prompt.
                If KiemTraNull() And intUpdateID = 0 Then
                    Dim DM As New clsTC_BangGia
                    DM.AGENT_CODE = CType(cboTKDaiLy.SelectedValue, String)
                    DM.DIEUKIENKHAC = txtDKKhac.Text
                    DM.TUNGAY = dtTuNgay.Value.Date
                    DM.DENNGAY = dtDenNgay.Value.Date
                    DM.HOAHONG = txtHoaHong.Text
                    DM.LOAITIEN = txtMaTien.Text
                    DM.MABIEUGIA = txtMa.Text.Trim()
                    DM.MASOKIEMSOAT = txtMaSoKiemSoat.Text.Trim()
                    DM.sTenBang = "tblTC_BangGia"
                    If DM.Update(Nothing, "") Then
                        uMsgboxInfo("Thêm mới thành công")
                        ' The form stays open for another entry, and only the text boxes are
                        ' cleared, so the dates and the selected agent carry over.
                        txtDKKhac.Text = ""
                        txtHoaHong.Text = ""
                        txtLoaiTien.Text = ""
                        txtMa.Text = ""
                        txtMaSoKiemSoat.Text = ""
                        txtMaTien.Text = ""
                        RaiseEvent save()
                    Else
                        uMsgboxInfo("Thêm mới không thành công")
                    End If
                ElseIf intUpdateID > 0 Then
                    uMsgboxInfo("Trùng mã bảng giá")
                    txtMa.Focus()
                End If
            End If
            If intID > 0 Then
                ' The record may keep its own code: when editing ID 7, a code that KiemTra finds
                ' on ID 7 passes, while a code found on ID 12 goes to the duplicate branch.
                If KiemTraNull() And (intUpdateID = 0 Or intUpdateID = intID) Then
                    Dim DM As New clsTC_BangGia(intID, "tblTC_BangGia")
                    DM.AGENT_CODE = CType(cboTKDaiLy.SelectedValue, String)
                    DM.DIEUKIENKHAC = txtDKKhac.Text
                    DM.TUNGAY = dtTuNgay.Value.Date
                    DM.DENNGAY = dtDenNgay.Value.Date
                    DM.HOAHONG = txtHoaHong.Text
                    DM.LOAITIEN = txtMaTien.Text
                    DM.MABIEUGIA = txtMa.Text.Trim()
                    DM.MASOKIEMSOAT = txtMaSoKiemSoat.Text.Trim()
                    If DM.Update(Nothing, "") Then
                        uMsgboxInfo("Sửa thành công")
                        Me.Close()
                    Else
                        uMsgboxInfo("Sửa không thành công")
                    End If
                ElseIf intUpdateID > 0 And intUpdateID <> intID Then
                    uMsgboxInfo("Trùng mã bảng giá")
                    txtMa.Focus()
                End If
            End If
        Catch ex As Exception
            uError("btnGhi_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub txtMaTien_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaTien.KeyDown
        Try
            ' Pressing Enter in the currency code box opens the same picker as the button.
            If e.KeyCode = Keys.Enter Then
                btnTien.PerformClick()
            End If
        Catch ex As Exception
            uError("txtMaTien_KeyDown : " & ex.Message)
        End Try
    End Sub

    Private Sub btnTien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTien.Click
        Try
            ' The typed code is passed to the picker as its starting value.
            Using frmtienview As New obvezo.CurrenciesView.frmCurrenciesView(txtMaTien.Text.Trim())
                frmtienview.ShowDialog()
                ' MATIEN and TENTIEN are read however the dialog was closed.
                txtMaTien.Text = frmtienview.MATIEN
                txtLoaiTien.Text = frmtienview.TENTIEN
            End Using
        Catch ex As Exception
            uError("btnTien_Click : " & ex.Message)
        End Try
    End Sub

End Class
