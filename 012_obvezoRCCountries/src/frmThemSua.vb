''' <summary>
''' Lets the user add a new country record or rename an existing one in the tblRC_Countries table.
''' The ID passed to the constructor selects the mode: a positive ID loads that record and locks its
''' code, and anything else starts with empty fields. The save button validates the input, checks
''' for duplicates through clsCountries_BUS, writes through clsRC_Countries.Update, and raises Save
''' so the caller can react. Pressing Enter moves focus from the code box to the name box and then
''' to the save button.
''' </summary>
Public Class frmThemSua

#Region " Khai báo"
    Private Const TABLE_NAME As String = "tblRC_Countries"

    Dim intID As Integer
    Dim strUserName As String
    Dim strCODE As String = ""
    ''' <summary>
    ''' Holds the country name as loaded in edit mode; the rename check passes it as the second
    ''' argument, while add mode passes an empty string there.
    ''' </summary>
    Dim strCOUNTRY_NAME As String = ""

    ''' <summary>
    ''' Raised only after Update returns True, before the confirmation message is shown.
    ''' </summary>
    Public Event Save()
#End Region

#Region " Khởi tạo"
    Sub New(ByVal ID As Integer, ByVal UserName As String)
        MyBase.New()
        InitializeComponent()
        intID = ID
        strUserName = UserName
    End Sub
#End Region

#Region " Đang nạp Form"
    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objTB As clsRC_Countries
            ' Zero or a negative ID leaves both boxes empty for a new entry.
            If intID > 0 Then
                objTB = New clsRC_Countries(intID, TABLE_NAME)
                strCOUNTRY_NAME = objTB.COUNTRY_NAME
                txtCountryName.Text = objTB.COUNTRY_NAME
                txtCode.Text = objTB.CODE()
                ' The code is locked because an edit writes back only the name and the
                ' latest-change fields.
                txtCode.ReadOnly = True
                txtCountryName.Focus()
                objTB = Nothing
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmThemSua_Load:: " & ex.Message)
        End Try
    End Sub
#End Region

#Region " Chức năng Ghi"
    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If intID > 0 Then
                If txtCountryName.Text.Trim() = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên quốc gia!")
                    txtCountryName.Focus()
                    Exit Sub
                Else
                    If clsCountries_BUS.fcnCheckExistCountryName(Me.txtCountryName.Text, strCOUNTRY_NAME) = True Then
                        clsCommon.uMsgboxInfo("Tên Quốc gia này đã có!")
                        Exit Sub
                    Else
                        ' Reloads the record by ID so that fields the form does not edit keep
                        ' their stored values.
                        Dim objTB As New clsRC_Countries(intID, TABLE_NAME)

                        objTB.COUNTRY_NAME = txtCountryName.Text

                        objTB.LATEST_USER = strUserName
                        ' Today carries the date with no time part.
                        objTB.LATEST_DATE = Today
                        ' In edit mode the form closes only on a successful update.
                        If objTB.Update Then
                            RaiseEvent Save()
                            clsCommon.uMsgboxInfo("Dữ liệu đã được thay đổi!")
                            Me.Close()
                        End If
                    End If
                End If
            Else
                ' Add mode checks in a fixed order: empty code, empty name, duplicate code, then
                ' duplicate name; it stops at the first failure.
                If txtCode.Text.Trim = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập mã quốc gia!")
                    txtCode.Focus()
                    Exit Sub
                End If
                If txtCountryName.Text.Trim() = "" Then
                    clsCommon.uMsgboxInfo("Bạn chưa nhập tên  quốc gia!")
                    txtCountryName.Focus()
                    Exit Sub
                Else
                    If clsCountries_BUS.fcnCheckExistCode(Me.txtCode.Text, "") = True Then
                        clsCommon.uMsgboxInfo("Mã Quốc gia này đã có!")
                        Exit Sub
                    End If
                    If clsCountries_BUS.fcnCheckExistCountryName(Me.txtCountryName.Text, "") = True Then
                        clsCommon.uMsgboxInfo("Tên Quốc gia này đã có!")
                        Exit Sub
                    End If

                    ' Built without an ID, so the table name must be set by hand before Update.
                    Dim objTB As New clsRC_Countries
                    objTB.sTenBang = TABLE_NAME
                    objTB.CODE = txtCode.Text
                    objTB.COUNTRY_NAME = txtCountryName.Text
                    objTB.CREATED_USER = strUserName
                    objTB.CREATED_DATE = Today
                    If objTB.Update Then
                        RaiseEvent Save()
                        clsCommon.uMsgboxInfo("Ghi dữ liệu thành công !")
                        ' After a successful insert the boxes are cleared and the form stays open,
                        ' so the user can enter the next country.
                        txtCode.Text = ""
                        txtCountryName.Text = ""
                    Else
                        clsCommon.uMsgboxInfo("Ghi dữ liệu không thành công !")
                    End If
                    objTB = Nothing

                End If


            End If

        Catch ex As Exception
            ' Errors are shown with the method name in front rather than thrown again.
            clsCommon.uMsgboxInfo("btnGhi_Click::" & ex.Message)
        End Try
    End Sub
#End Region

#Region " Chức năng Thoát"
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
#End Region

#Region " Biến cố tiện dụng"
    Private Sub txtCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress
        ' Enter in the code box moves focus to the name box; Enter there moves it to the save
        ' button.
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtCountryName.Focus()
        End If
    End Sub

    Private Sub txtCountryName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCountryName.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            btnGhi.Focus()
        End If
    End Sub
#End Region

End Class
