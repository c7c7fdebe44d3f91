' Adds or edits one tblTC_Xe row through clsTC_Xe and chooses the mode from the ID given to the
' constructor: below zero adds, above zero edits. On load, the agent combo is filled from
' tblRC_Agents, filtered by the agent-code list, and in edit mode the stored row is copied into
' the controls. Saving validates through KiemTraNull, copies the controls into a clsTC_Xe and
' calls Update. A successful add clears the text boxes and raises save, while an edit closes the
' form whatever the result.
Imports obvezo.DAL.clsCommon
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Design

Public Class frmThemSua

    ''' <summary>
    ''' Record id set once in the constructor; the default -1 selects add mode.
    ''' </summary>
    Dim intID As Integer
    ''' <summary>
    ''' Text appended after " CODE in " as the combo filter, so the default yields " CODE in
    ''' ('STA','AlS')".
    ''' </summary>
    Dim strAgentCode As String

    Public Sub New(Optional ByVal ID As Integer = -1, Optional ByVal AgentCode As String = "('STA','AlS')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strAgentCode = AgentCode
        'Add any initialization after the InitializeComponent() call
        intID = ID
    End Sub

    ''' <summary>
    ''' Returns True only when the name is non-blank and both price and seat count are numeric,
    ''' focusing the first failing box; after an exception it returns the Boolean default, False.
    ''' </summary>
    Private Function KiemTraNull() As Boolean
        Try
            If Me.txtTenXe.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Tên xe không được trống")
                Me.txtTenXe.Focus()
                Return False
            End If
            ' Prefixing "0" lets an empty box pass, since "" becomes "0", while "12" becomes
            ' "012".
            If IsNumeric("0" & Me.txtGia.Text) = False Then
                clsCommon.uMsgboxInfo("Gía phải là kiểu số")
                Me.txtGia.Focus()
                Return False
            End If
            If IsNumeric("0" & Me.txtSoGhe.Text) = False Then
                clsCommon.uMsgboxInfo("Số ghế phải là số tự nhiên")
                Me.txtSoGhe.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            uError("KiemTraNull : " & ex.Message)
        End Try
    End Function
    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objTS_Xe As clsTC_Xe
        Try
            ' The combo is filled before the record is read so fcnComboIndex can select the stored
            ' agent code.
            clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", " CODE in " & strAgentCode)
            If intID > 0 Then
                objTS_Xe = New clsTC_Xe(intID, "tblTC_Xe")
                Me.txtGhiChu.Text = objTS_Xe.GHICHU
                Me.txtGia.Text = objTS_Xe.GIA
                Me.txtLoaixe.Text = objTS_Xe.LOAI
                Me.txtSoGhe.Text = objTS_Xe.SOCHO
                Me.txtTenXe.Text = objTS_Xe.TENXE
                Me.dtNgay.Value = objTS_Xe.NGAY
                clsCommon.fcnComboIndex(cboDaily, objTS_Xe.AGENT_CODE)
            End If
        Catch ex As Exception
            uError("ThemSua_Load : " & ex.Message)
        Finally
            objTS_Xe = Nothing
        End Try
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Raised only after a successful add, so listeners can refresh.
    ''' </summary>
    Public Event save()

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Dim objTS_Xe As clsTC_Xe
        Try
            If intID < 0 Then
                If KiemTraNull() Then
                    objTS_Xe = New clsTC_Xe
                    objTS_Xe.AGENT_CODE = Me.cboDaily.SelectedValue
                    objTS_Xe.GHICHU = txtGhiChu.Text
                    ' The same "0" prefix as in KiemTraNull makes an empty price store 0.
                    objTS_Xe.GIA = CType("0" & txtGia.Text, Decimal)
                    objTS_Xe.NGAY = Me.dtNgay.Value.Date
                    ' The parameterless constructor gets its table name here, whereas the edit
                    ' path passes it to the constructor.
                    objTS_Xe.sTenBang = "tblTC_Xe"
                    objTS_Xe.LOAI = Me.txtLoaixe.Text
                    objTS_Xe.SOCHO = CType("0" & Me.txtSoGhe.Text, Integer)
                    objTS_Xe.TENXE = Me.txtTenXe.Text
                    If objTS_Xe.Update(Nothing, "") Then
                        clsCommon.uMsgboxInfo("Thêm mới thành công")
                        ' The combo and date are not reset, so the next entry reuses them.
                        Me.txtGhiChu.Text = ""
                        Me.txtGia.Text = ""
                        Me.txtLoaixe.Text = ""
                        Me.txtSoGhe.Text = ""
                        Me.txtTenXe.Text = ""
                        RaiseEvent save()
                    Else
                        clsCommon.uMsgboxInfo("Thêm mới không thành công")
                    End If
                End If

            End If
            ' The form closes after Update whether it succeeded or not.
            If intID > 0 Then
                If KiemTraNull() Then
                    objTS_Xe = New clsTC_Xe(intID, "tblTC_Xe")
                    objTS_Xe.AGENT_CODE = Me.cboDaily.SelectedValue
                    objTS_Xe.GHICHU = Me.txtGhiChu.Text
                    objTS_Xe.GIA = CType("0" & txtGia.Text, Decimal)
                    objTS_Xe.NGAY = Me.dtNgay.Value.Date
                    objTS_Xe.LOAI = Me.txtLoaixe.Text
                    objTS_Xe.SOCHO = CType("0" & Me.txtSoGhe.Text, Integer)
                    objTS_Xe.TENXE = Me.txtTenXe.Text
                    If objTS_Xe.Update(Nothing, "") Then
                        clsCommon.uMsgboxInfo("Sửa thành công")
                        Me.Close()
                    Else
                        clsCommon.uMsgboxInfo("Sửa không thành công")
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            uError("Ghi_Click : " & ex.Message)
        Finally
            objTS_Xe = Nothing
        End Try
    End Sub
End Class
