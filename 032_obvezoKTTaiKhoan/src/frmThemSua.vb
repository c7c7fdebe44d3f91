''' <summary>
''' Lets the user add or edit one account record in table tblKT_TaiKhoan. The ID given to the
''' constructor picks the mode. When it is greater than zero, Load fills the boxes from
''' clsKT_TaiKhoan and locks the account code, and btnGhi writes the edits back and closes.
''' Otherwise btnGhi checks the code and name for duplicates, inserts a new record and clears the
''' boxes for the next entry. Both paths raise Save after a successful Update, and the Enter key
''' walks focus through a fixed chain of boxes that ends on btnGhi.
''' </summary>
Public Class frmThemSua
    ''' <summary>
    ''' Table name handed to every clsKT_TaiKhoan this form builds, through the constructor when
    ''' loading by ID and through sTenBang for a new record.
    ''' </summary>
    Const TABLE_NAME As String = "tblKT_TaiKhoan"

    ''' <summary>
    ''' ID greater than zero means edit that record, anything else means add. UserName is stamped as
    ''' NGUOISUA on edit or NGUOINHAP on add.
    ''' </summary>
    Public Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = ID
        strUserName = UserName
    End Sub

    Private intID As Integer
    Private strUserName As String
    ''' <summary>
    ''' Holds the account name as loaded in edit mode, so the duplicate-name check on save is given
    ''' the record's own current name. In add mode it is never set, and the add path passes ""
    ''' literally instead.
    ''' </summary>
    Private strTenTaiKhoan As String = ""
    ''' <summary>
    ''' Raised only when Update returns True, in both modes, before the success message is shown.
    ''' </summary>
    Public Event Save()

    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only edit mode loads data. In add mode the boxes keep whatever the designer gave
            ' them.
            If intID > 0 Then
                Dim objTK As New clsKT_TaiKhoan(intID, TABLE_NAME)
                txtTenTK.Focus()
                strTenTaiKhoan = objTK.TEN_TK

                txtTenTK.Text = objTK.TEN_TK
                txtMaTK.Text = objTK.MA_TK
                ' The code is locked in edit mode, and the edit save path never assigns MA_TK, so
                ' a record's code cannot change here.
                txtMaTK.ReadOnly = True
                txtBacTK.Text = CStr(objTK.BAC_TK)
                txtTKCongNo.Text = objTK.TK_CONGNO
                txtTKGiaThanh.Text = objTK.TK_GIATHANH
                txtTKGoc.Text = objTK.TK_ME
                txtTKNgoaiTe.Text = objTK.TK_NGOAITE
                txtTKThuChi.Text = objTK.TK_THUCHI
                txtSoCai.Text = objTK.TK_SOCAI
            End If
        Catch ex As Exception
            ' A load failure is only reported. The form still opens with whatever boxes were
            ' filled before the exception.
            clsCommon.uMsgboxInfo("frmThemSua_Load:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If intID > 0 Then
                'Sua
                If clsTaiKhoan_BUS.fcnCheckTenTKExist(txtTenTK.Text, strTenTaiKhoan) Then
                    clsCommon.uMsgboxInfo("Tên tài khoản này đã có!")
                    Exit Sub
                Else
                    ' The record is read again from the table, so the object starts from stored
                    ' values rather than empty before the form's fields overwrite it.
                    Dim objTK As New clsKT_TaiKhoan(intID, TABLE_NAME)
                    txtTenTK.Focus()
                    objTK.TEN_TK = txtTenTK.Text

                    objTK.TK_CONGNO = txtTKCongNo.Text
                    objTK.TK_GIATHANH = txtTKGiaThanh.Text
                    objTK.TK_ME = txtTKGoc.Text
                    objTK.TK_NGOAITE = txtTKNgoaiTe.Text
                    objTK.TK_THUCHI = txtTKThuChi.Text
                    objTK.TK_SOCAI = txtSoCai.Text
                    objTK.NGUOISUA = strUserName
                    ' The edit date is assigned as a string from CStr(Today), while the add path
                    ' assigns Today directly.
                    objTK.NGAYSUA = CStr(Today)

                    ' Prefixing "0" lets an empty box pass as level 0: "" becomes "0" and gives 0,
                    ' "3" becomes "03" and gives 3, while "a" becomes "0a" and fails.
                    If IsNumeric("0" & Me.txtBacTK.Text) = True Then
                        ' A numeric string too large for Integer, such as "99999999999", throws
                        ' here and ends up in the Catch below.
                        objTK.BAC_TK = CType("0" & Me.txtBacTK.Text, Integer)
                        ' On success the form closes. On failure it stays open with the user's
                        ' input intact.
                        If objTK.Update(Nothing, "") Then
                            RaiseEvent Save()
                            clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                            Me.Close()
                        Else
                            clsCommon.uMsgboxInfo("Ghi dữ liệu không thành công !")
                        End If
                    Else
                        Call clsCommon.uMsgboxInfo("Bạn nhập bậc tài khoản chưa đúng kiểu số. Xin nhập lại")
                        Me.txtBacTK.Focus()
                        Exit Sub
                    End If
                End If
            Else
                'them
                If Me.txtMaTK.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập mã tài khoản!")
                    Me.txtMaTK.Focus()
                    Exit Sub
                Else
                    ' The code is checked before the name, and the first clash found stops the
                    ' save.
                    If clsTaiKhoan_BUS.fcnCheckMaTKExist(txtMaTK.Text, "") Then
                        clsCommon.uMsgboxInfo("Mã tài khoản này đã có!")
                        Exit Sub
                    Else
                        If clsTaiKhoan_BUS.fcnCheckTenTKExist(txtTenTK.Text, "") Then
                            clsCommon.uMsgboxInfo("Tên tài khoản này đã có!")
                            Exit Sub
                        Else
                            ' A new record gets its table through sTenBang, since there is no ID
                            ' to load by.
                            Dim objTK As New clsKT_TaiKhoan
                            objTK.sTenBang = TABLE_NAME
                            objTK.MA_TK = txtMaTK.Text
                            objTK.TEN_TK = txtTenTK.Text

                            objTK.TK_CONGNO = txtTKCongNo.Text
                            objTK.TK_GIATHANH = txtTKGiaThanh.Text
                            objTK.TK_ME = txtTKGoc.Text
                            objTK.TK_NGOAITE = txtTKNgoaiTe.Text
                            objTK.TK_THUCHI = txtTKThuChi.Text
                            objTK.TK_SOCAI = txtSoCai.Text
                            objTK.NGUOINHAP = strUserName
                            objTK.NGAYNHAP = Today

                            If IsNumeric("0" & Me.txtBacTK.Text) = True Then
                                objTK.BAC_TK = CType("0" & Me.txtBacTK.Text, Integer)
                                If objTK.Update(Nothing, "") Then
                                    RaiseEvent Save()
                                    clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                                    ' After a successful insert the form stays open and empties
                                    ' every box for the next entry.
                                    Me.txtMaTK.Text = ""
                                    Me.txtTenTK.Text = ""
                                    Me.txtBacTK.Text = ""
                                    Me.txtTKCongNo.Text = ""
                                    Me.txtTKGiaThanh.Text = ""
                                    Me.txtTKGoc.Text = ""
                                    Me.txtTKNgoaiTe.Text = ""
                                    Me.txtTKThuChi.Text = ""
                                    Me.txtSoCai.Text = ""
                                Else
                                    clsCommon.uMsgboxInfo("Ghi dữ liệu không thành công !")
                                End If
                            Else
                                Call clsCommon.uMsgboxInfo("Bạn nhập bậc tài khoản chưa đúng kiểu số. Xin nhập lại")
                                Me.txtBacTK.Focus()
                            End If
                            objTK = Nothing
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception from the checks or the save is shown with the method name in front.
            clsCommon.uMsgboxInfo("btnGhi_Click::" & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub txtMaTK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaTK.KeyPress
        ' Chr(13) is Enter. The chain runs MaTK, TenTK, BacTK, TKGoc, SoCai, TKThuChi, TKNgoaiTe,
        ' TKCongNo, TKGiaThanh, then btnGhi, which differs from the order the fields are assigned
        ' on save.
        If e.KeyChar = Chr(13) Then
            Me.txtTenTK.Focus()
        End If
    End Sub

    Private Sub txtTenTK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenTK.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtBacTK.Focus()
        End If
    End Sub

    Private Sub txtBacTK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBacTK.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtTKGoc.Focus()
        End If
    End Sub

    Private Sub txtTKGoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTKGoc.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtSoCai.Focus()
        End If
    End Sub

    Private Sub txtSoCai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoCai.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtTKThuChi.Focus()
        End If
    End Sub

    Private Sub txtTKThuChi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTKThuChi.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtTKNgoaiTe.Focus()
        End If
    End Sub

    Private Sub txtTKNgoaiTe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTKNgoaiTe.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtTKCongNo.Focus()
        End If
    End Sub

    Private Sub txtTKCongNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTKCongNo.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.txtTKGiaThanh.Focus()
        End If
    End Sub

    Private Sub txtTKGiaThanh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTKGiaThanh.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The last link puts focus on the save button, ending the chain.
            Me.btnGhi.Focus()
        End If
    End Sub
End Class
