''' <summary>
''' A form that adds or edits one row of tblTC_BangGiaChiTiet, which holds a route code, a route, a
''' fare and related text fields. The constructor stores the record id, header id and agent code. A
''' positive id means edit mode: Load fills the boxes from the stored row and locks the route code
''' box. On save, btnGhi_Click first asks KiemTra which row already holds the typed route code, then
''' checks the required fields with KiemTraNull, and then writes the row through
''' clsTC_BangGiaChiTiet.Update. After a successful add it clears the boxes and raises saveCon;
''' after a successful edit it closes the form.
''' </summary>
Public Class frmThemSuaCon
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' An id of -1 means add mode. An id of 0 matches neither the add nor the edit branch in
    ''' btnGhi_Click, so nothing is ever saved. headerID and AgentCode are only written onto new
    ''' rows.
    ''' </summary>
    Public Sub New(Optional ByVal id As Integer = -1, Optional ByVal headerID As Integer = -1, Optional ByVal AgentCode As String = "STA")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        intID = id
        intHeaderID = headerID
        strAgentCode = AgentCode
    End Sub

#End Region


    ''' <summary>
    ''' Raised only after a successful add, never after an edit.
    ''' </summary>
    Public Event saveCon()
    Dim intID, intHeaderID As Integer
    Dim strAgentCode As String

    ''' <summary>
    ''' If an exception occurs, it is reported and the function ends without a Return, so the caller
    ''' gets the default False.
    ''' </summary>
    Private Function KiemTraNull() As Boolean
        Try

            If txtID.Text.Trim = "" Then
                uMsgboxInfo("ID của hành trình không được trống ")
                txtID.Focus()
                Return False
            End If
            If txtHanhTrinh.Text.Trim = "" Then
                uMsgboxInfo(" Hành trình không được trống ")
                txtHanhTrinh.Focus()
                Return False
            End If
            ' The "0" prefix lets an empty box pass as 0, and "12.5" becomes "012.5", which is
            ' still numeric.
            If IsNumeric("0" & txtGia.Text.Trim) = False Then
                uMsgboxInfo(" Giá phải là kiểu số ")
                txtGia.Focus()
                Return False
            End If

            Return True
        Catch ex As Exception
            uError("KiemTraNull : " & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the first row whose ROUTE_CODE equals the trimmed code, 0 when there is
    ''' none, and -1 on error. Single quotes are doubled to keep the SQL literal intact, so O'B
    ''' becomes O''B.
    ''' </summary>
    Private Function KiemTra() As Integer
        Dim rowCount As Integer
        Dim ds As New DataSet
        Dim myDAL As New clsDAL("SQLSERVER")
        Try
            Dim sSQL As String = "SELECT ID FROM tblTC_BangGiaChiTiet WHERE ROUTE_CODE =N'" & Replace(txtID.Text.Trim, "'", "''") & "'"
            ds = myDAL.fcnExecQuery(sSQL, "tbl")

            If ds.Tables(0).Rows.Count > 0 Then
                ' Only the first matching row is read; any other rows with the same code are
                ' ignored.
                rowCount = ds.Tables(0).Rows(0).Item(0)
                Return rowCount
            Else
                rowCount = 0
                Return rowCount
            End If

        Catch ex As Exception
            uError("KiemTra : " & ex.Message)
            Return -1
        Finally
            ds = Nothing : myDAL = Nothing
        End Try
    End Function
    Private Sub frmThemSuaCon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If intID > 0 Then
                txtID.ReadOnly = True
                Dim objBC As New clsTC_BangGiaChiTiet(intID, "tblTC_BangGiaChiTiet")
                txtGia.Text = objBC.FARE
                txtLoaiGia.Text = objBC.FAREBASIC
                txtRT.Text = objBC.RT
                txtA.Text = objBC.A
                txtGhiChu.Text = objBC.GHICHU
                txtHanhTrinh.Text = objBC.ROUTE
                txtID.Text = objBC.ROUTE_CODE
                txtOAL.Text = objBC.OAL
                txtVN.Text = objBC.FARE_CLASS
                objBC = Nothing
            End If

        Catch ex As Exception
            uError("frmThemSuaCon_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Me.Close()
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            Dim intCheck As Integer
            ' KiemTra runs before validation. Its -1 error result fails both the "= 0" test and
            ' the "> 0" test, so nothing is saved and no duplicate message appears.
            intCheck = KiemTra()
            ''them moi ban ghi
            If intID < 0 Then
                ' And does not short-circuit, so KiemTraNull always runs. If a field is empty and
                ' the code is also a duplicate, both the field message and "Trùng ID" are shown.
                If KiemTraNull() And intCheck = 0 Then
                    Dim objBC As New clsTC_BangGiaChiTiet
                    objBC.A = txtA.Text
                    objBC.AGENT_CODE = strAgentCode
                    ' Uses the same "0" prefix as the validation, so "" becomes 0 and "150000"
                    ' stays 150000.
                    objBC.FARE = CDec("0" & txtGia.Text.Trim)
                    objBC.FARE_CLASS = txtVN.Text
                    objBC.FAREBASIC = txtLoaiGia.Text
                    objBC.GHICHU = txtGhiChu.Text
                    objBC.HEADER_ID = intHeaderID
                    objBC.OAL = txtOAL.Text.Trim
                    objBC.ROUTE = txtHanhTrinh.Text
                    objBC.ROUTE_CODE = txtID.Text
                    objBC.RT = txtRT.Text
                    objBC.sTenBang = "tblTC_BangGiaChiTiet"
                    If objBC.Update(Nothing, "") Then
                        uMsgboxInfo("Thêm mới thành công ")
                        ' The form stays open after an add, so it is cleared for the next entry.
                        txtA.Text = ""
                        txtGhiChu.Text = ""
                        txtGia.Text = ""
                        txtHanhTrinh.Text = ""
                        txtID.Text = ""
                        txtLoaiGia.Text = ""
                        txtOAL.Text = ""
                        txtRT.Text = ""
                        txtVN.Text = ""
                        RaiseEvent saveCon()
                    Else
                        uMsgboxInfo("Thêm mới không thành công ")
                    End If
                    objBC = Nothing
                ElseIf intCheck > 0 Then
                    uMsgboxInfo("Trùng ID")
                    txtID.Focus()
                End If
            End If
            '' TRUONG HOP SUA BAN GHI
            If intID > 0 Then
                ' A match equal to intID is this record's own code, so it may be kept. For
                ' example, when editing id 7, a code found on row 7 saves, but a code found on row
                ' 9 is reported as a duplicate.
                If KiemTraNull() And (intCheck = 0 Or intCheck = intID) Then
                    ' The row is reloaded from the table, so HEADER_ID and AGENT_CODE keep their
                    ' stored values.
                    Dim objBC As New clsTC_BangGiaChiTiet(intID, "tblTC_BangGiaChiTiet")
                    objBC.A = txtA.Text
                    objBC.FARE = CDec("0" & txtGia.Text.Trim)
                    objBC.FARE_CLASS = txtVN.Text
                    objBC.FAREBASIC = txtLoaiGia.Text
                    objBC.GHICHU = txtGhiChu.Text
                    objBC.OAL = txtOAL.Text.Trim
                    objBC.ROUTE = txtHanhTrinh.Text
                    objBC.ROUTE_CODE = txtID.Text
                    objBC.RT = txtRT.Text
                    objBC.sTenBang = "tblTC_BangGiaChiTiet"
                    If objBC.Update(Nothing, "") Then
                        uMsgboxInfo("Sửa thành công ")
                        Me.Close()
                    Else
                        uMsgboxInfo("Sửa không thành công ")
                    End If
                    objBC = Nothing
                ElseIf intCheck > 0 And intCheck <> intID Then
                    uMsgboxInfo("Trùng ID")
                    txtID.Focus()
                End If
            End If
        Catch ex As Exception
            uError("btnGhi_Click : " & ex.Message)
        End Try
    End Sub
End Class
