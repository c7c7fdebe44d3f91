' Windows form for browsing and editing insurance quotes for the agents a user may act for, in two
' linked grids: quote headers on top (SpreadQuotes/fps1_Sheet1) and the detail rows of the
' selected quote below (SpreadDetails/fps2_Sheet1). Loading or reselecting a header fills the edit
' boxes and logo through LoadBaoGiaBHData, then requeries the details by the header ID held in
' hidden column 7. Header add/edit is modal within the form: blnThemmoi picks insert or update in
' btnGhi1_Click, and the button Enabled flags are reset after each step from the rights flags read
' once at load. Detail rows are added and edited in a separate frmThemSua dialog whose Save event
' reloads this form. Printing joins one detail row with its header and the agent record into a
' Crystal report.
Imports obvezo.DAL
Imports obvezo.EmployViewer
Imports obvezo.CustomerViewer
Imports System.Web.Services.Protocols


Public Class frmMainBaogiaBH
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Defaults let the form open without arguments. AgentCode is pasted straight after "CODE IN"
    ''' in SQL, so it must be a parenthesised, quoted list such as the default.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ADMIN", Optional ByVal FunctionCode As String = "07.12", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Values from the constructor. The user name and function code pick the rights flags, and
    ''' strAgentCode limits which agents the combo offers.
    ''' </summary>
    Private strUserName As String
    Private strFunctionCode As String
    Private strAgentCode As String

    ''' <summary>
    ''' Rights and state flags that drive the Enabled state of the buttons. The *1 flags govern the
    ''' header grid and the *2 flags the detail grid. blnGhi1 and blnHuy1 are never assigned here,
    ''' so Save and Cancel start disabled at load.
    ''' </summary>
    Dim blnThem1 As Boolean
    Dim blnThem2 As Boolean
    Dim blnSua1 As Boolean
    Dim blnSua2 As Boolean
    Dim blnXoa1 As Boolean
    Dim blnXoa2 As Boolean
    Dim blnIn As Boolean
    Dim blnGhi1 As Boolean
    Dim blnHuy1 As Boolean

    ''' <summary>
    ''' True while the header fields are being filled for a new quote, False when editing the
    ''' selected one. btnGhi1_Click branches on it.
    ''' </summary>
    Dim blnThemmoi As Boolean = False
    Dim strSo As String = ""
    ''' <summary>
    ''' Set during an edit save when the picture box is empty. It makes the stored logo be nulled
    ''' through ClearImage after the update.
    ''' </summary>
    Dim blnXoaAnh As Boolean = False


    ''' <summary>
    ''' Table names handed to the record classes. They decide which table Update and Delete act on.
    ''' </summary>
    Const TABLE_NAME As String = "tblTI_BGBaoHiem"
    Const TABLE_NAME1 As String = "tblTI_BGBaoHiemDetail"

    ''' <summary>
    ''' Path of the logo picked in this session, or "" if none. A new quote stores the logo only
    ''' when this is non-empty.
    ''' </summary>
    Dim strImagePath = ""

    Event Save()

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Parameterless wrapper used as the handler for the detail dialog's Save event. It reloads
    ''' with the default agent filter.
    ''' </summary>
    Private Sub LoadBaoGiaBH1()
        LoadBaoGiaBH()
    End Sub
    ''' <summary>
    ''' Only column 0 of the quote grid is visible. Each factor is a share of 276, so column 0 gets
    ''' the whole usable width and columns 1–7 get 0. For example, a grid 400 wide with a 40-wide
    ''' row header gives i = 340, so column 0 is 340 wide.
    ''' </summary>
    Private Sub ColWidth1()
        Dim SheetColumn As FarPoint.Win.Spread.SheetView
        Dim i As Integer
        Try
            SheetColumn = fps1_Sheet1

            ' The usable width is the grid width minus the row header width minus 20.
            i = SpreadQuotes.Width - SheetColumn.RowHeader.Columns(0).Width - 20

            SheetColumn.Columns(0).Width = i / 276 * 276
            SheetColumn.Columns(1).Width = i / 276 * 0
            SheetColumn.Columns(2).Width = i / 276 * 0
            SheetColumn.Columns(3).Width = i / 276 * 0
            SheetColumn.Columns(4).Width = i / 276 * 0
            SheetColumn.Columns(5).Width = i / 276 * 0
            SheetColumn.Columns(6).Width = i / 276 * 0
            SheetColumn.Columns(7).Width = i / 276 * 0


            SheetColumn = Nothing
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainOrder.ColWidth:: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each detail column gets a fixed share of 975. With SpreadDetails 1015 wide and a 20-wide row
    ''' header, i = 975 and the columns come out exactly 80, 150, 185, … pixels wide. Columns 10
    ''' (detail ID) and 11 (header ID) get 0, so they stay hidden but can still be read.
    ''' </summary>
    Private Sub ColWidth2()
        Dim SheetColumn As FarPoint.Win.Spread.SheetView
        Dim i As Integer
        Try
            SheetColumn = fps2_Sheet1

            i = SpreadDetails.Width - SheetColumn.RowHeader.Columns(0).Width - 20

            SheetColumn.Columns(0).Width = i / 975 * 80
            SheetColumn.Columns(1).Width = i / 975 * 150
            SheetColumn.Columns(2).Width = i / 975 * 185
            SheetColumn.Columns(3).Width = i / 975 * 80
            SheetColumn.Columns(4).Width = i / 975 * 100
            SheetColumn.Columns(5).Width = i / 975 * 80
            SheetColumn.Columns(6).Width = i / 975 * 60
            SheetColumn.Columns(7).Width = i / 975 * 90
            SheetColumn.Columns(8).Width = i / 975 * 60
            SheetColumn.Columns(9).Width = i / 975 * 90
            SheetColumn.Columns(10).Width = i / 975 * 0
            SheetColumn.Columns(11).Width = i / 975 * 0

            SheetColumn = Nothing
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainOrder.ColWidth:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Search load. It lists only the quotes that own at least one detail row matching DieuKien,
    ''' selects the first one, and shows its fields and details. DieuKien must be empty or a run of
    ''' " AND …" clauses, because it is appended after "where 1 = 1".
    ''' </summary>
    Private Sub LoadTK(Optional ByVal DieuKien As String = "")
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim dtsData As New DataSet
        Dim intBGBaoHiemID As Integer
        Dim strSQL As String
        Try
            ' The subquery looks only at detail columns, so every filter from btnFind_Click must
            ' name columns of tblTI_BGBaoHiemDetail.
            strSQL = "SELECT TenTieuDeBC,TenNhaCungCap,TenLoaiBH,TenCTBH,MucBH,DienThoaiHoTro,Email,ID FROM tblTI_BGBaoHiem WHERE ID in (Select FK_LoaiBHID from tblTI_BGBaoHiemDetail where 1 = 1 " & DieuKien & ")"
            SpreadQuotes.DataSource = clsDAL.fcnExecQuery(strSQL, "tbl")

            If fps1_Sheet1.RowCount > 0 Then
                btnSua1.Enabled = True
                ButtonDeleteQuote.Enabled = True

                fps1_Sheet1.SetActiveCell(0, 0)
                fps1_Sheet1.AddSelection(0, 0, 1, 2)
                SpreadQuotes.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)

                ' Column 7 holds the header ID. The first row's ID feeds both the field display
                ' and the detail query below.
                LoadBaoGiaBHData(CInt(fps1_Sheet1.GetValue(0, 7)))

                intBGBaoHiemID = CInt(fps1_Sheet1.GetValue(0, 7))

                Dim strSQL1 As String = "SELECT SoBGBaoHiem,NguoiNhan,DiaChi,NgaySinh,SoCMND,Tel, Created_User,Created_Date,Lastest_User,Lastest_Date,ID,FK_LoaiBHID FROM tblTI_BGBaoHiemDetail WHERE FK_LoaiBHID = " & intBGBaoHiemID
                SpreadDetails.DataSource = clsDAL.fcnExecQuery(strSQL1, "tbl")

                If fps2_Sheet1.RowCount > 0 Then
                    fps2_Sheet1.SetActiveCell(0, 0)
                    fps2_Sheet1.AddSelection(0, 0, 1, 2)
                    SpreadDetails.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                End If

                ColWidth1()
                ColWidth2()
            Else
                ' No quote matched, so the detail grid is emptied rather than left showing the
                ' previous quote's rows.
                fps2_Sheet1.RowCount = 0

            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadTK:: " & ex.Message)
        Finally
            clsDAL = Nothing
            dtsData = Nothing

        End Try


    End Sub
    ''' <summary>
    ''' Sets Edit, Delete and Print for each grid. A button is enabled only when the active row's
    ''' first cell has text, the sheet has rows and a selection, and the user has the matching
    ''' right. The cursor goes back to default on every path except an empty quote grid.
    ''' </summary>
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor

            If fps1_Sheet1.GetText(fps1_Sheet1.ActiveRowIndex, 0).Trim() <> "" Then
                btnSua1.Enabled = (fps1_Sheet1.Rows.Count > 0 And fps1_Sheet1.SelectionCount > 0) And blnSua1
                ButtonDeleteQuote.Enabled = (fps1_Sheet1.Rows.Count > 0 And fps1_Sheet1.SelectionCount > 0) And blnXoa1
                btnIn.Enabled = (fps1_Sheet1.Rows.Count > 0 And fps1_Sheet1.SelectionCount > 0) And blnIn

                Cursor.Current = Cursors.Default
            Else
                btnSua1.Enabled = False
                ButtonDeleteQuote.Enabled = False
                btnIn.Enabled = False
            End If
            If fps2_Sheet1.GetText(fps2_Sheet1.ActiveRowIndex, 0).Trim() <> "" Then
                btnSua2.Enabled = (fps2_Sheet1.Rows.Count > 0 And fps2_Sheet1.SelectionCount > 0) And blnSua2
                ButtonDeleteDetail.Enabled = (fps2_Sheet1.Rows.Count > 0 And fps2_Sheet1.SelectionCount > 0) And blnXoa2


                Cursor.Current = Cursors.Default
            Else
                btnSua2.Enabled = False
                ButtonDeleteDetail.Enabled = False
                Cursor.Current = Cursors.Default

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Order matters here. The rights flags must be read and the agent combo filled before
    ''' LoadBaoGiaBH runs, because its default query reads cboDaiLy.SelectedValue. The final button
    ''' states then depend on how many rows that load returned.
    ''' </summary>
    Private Sub frmMainBaogiaBH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor

        blnThem1 = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua1 = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa1 = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        ' The detail-grid rights use the same function code as the header rights, so they always
        ' equal blnThem1, blnSua1 and blnXoa1.
        blnThem2 = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua2 = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa2 = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        blnIn = clsRight.fcnQuyenInAn(strUserName, strFunctionCode)


        SpreadQuotes.Sheets(0).Columns(-1).AllowAutoSort = True
        SpreadDetails.Sheets(0).Columns(-1).AllowAutoSort = True

        clsCommon.subLoadComboData(cboDaiLy, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)
        btnGhi1.Enabled = blnGhi1
        ButtonCancelQuote.Enabled = blnHuy1
        dtTuNgay.Checked = False
        dtDenNgay.Checked = False
        ' The logo buttons are enabled only while a header is being added or edited.
        btnAnh.Enabled = False
        btnXoaAnh.Enabled = False
        LoadBaoGiaBH()
        btnThem1.Enabled = blnThem1
        btnSua1.Enabled = blnSua1 And fps1_Sheet1.RowCount > 0
        ButtonDeleteQuote.Enabled = blnXoa1 And fps1_Sheet1.RowCount > 0
        btnThem2.Enabled = blnThem2 And fps1_Sheet1.RowCount > 0
        btnSua2.Enabled = blnSua2 And fps2_Sheet1.RowCount > 0
        ButtonDeleteDetail.Enabled = blnXoa2 And fps2_Sheet1.RowCount > 0
        btnIn.Enabled = blnIn And fps1_Sheet1.RowCount > 0

        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills the quote grid and selects its first row, then loads that row's fields and details.
    ''' With an empty DieuKien it lists the selected agent's quotes ordered by supplier and
    ''' insurance type. Otherwise DieuKien is taken as a bare quote ID. Callers all pass nothing, so
    ''' every save or delete returns the view to the first quote of the current agent.
    ''' </summary>
    Private Sub LoadBaoGiaBH(Optional ByVal DieuKien As String = "")
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim intBGBaoHiemID As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strSQL As String
            If DieuKien = "" Then
                ' Single quotes in the agent code are doubled so the value stays inside the N'…'
                ' literal.
                strSQL = "SELECT TenTieuDeBC,TenNhaCungCap,TenLoaiBH,TenCTBH,MucBH,DienThoaiHoTro,Email,ID FROM tblTI_BGBaoHiem WHERE Agent_Code = N'" & cboDaiLy.SelectedValue.ToString.Replace("'", "''") & "' order by TenNhaCungCap,TenLoaiBH "
            Else
                strSQL = "SELECT TenTieuDeBC,TenNhaCungCap,TenLoaiBH,TenCTBH,MucBH,DienThoaiHoTro,Email,ID FROM tblTI_BGBaoHiem WHERE ID = " & DieuKien
            End If

            SpreadQuotes.DataSource = clsDAL.fcnExecQuery(strSQL, "tbl")
            If fps1_Sheet1.RowCount > 0 Then
                btnSua1.Enabled = True
                ButtonDeleteQuote.Enabled = True

                fps1_Sheet1.SetActiveCell(0, 0)
                fps1_Sheet1.AddSelection(0, 0, 1, 2)
                SpreadQuotes.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)

                LoadBaoGiaBHData(CInt(fps1_Sheet1.GetValue(0, 7)))

                intBGBaoHiemID = CInt(fps1_Sheet1.GetValue(0, 7))

                Dim strSQL1 As String = "SELECT SoBGBaoHiem,NguoiNhan,DiaChi,NgaySinh,SoCMND,Tel, Created_User,Created_Date,Lastest_User,Lastest_Date,ID,FK_LoaiBHID FROM tblTI_BGBaoHiemDetail WHERE FK_LoaiBHID = " & intBGBaoHiemID
                SpreadDetails.DataSource = clsDAL.fcnExecQuery(strSQL1, "tbl")

                If fps2_Sheet1.RowCount > 0 Then
                    fps2_Sheet1.SetActiveCell(0, 0)
                    fps2_Sheet1.AddSelection(0, 0, 1, 2)
                    SpreadDetails.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                End If
            Else
                fps2_Sheet1.RowCount = 0

            End If

            ' prcSetting runs after both grids are bound because it reads the active rows of each.
            prcSetting()

            ColWidth1()
            ColWidth2()

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            clsCommon.uMsgboxInfo("LoadBaoGiaBH:: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads one header record by ID through clsTI_BGBaoHiem, copies it to the edit boxes and
    ''' picture, then refreshes the button states and column widths.
    ''' </summary>
    Private Sub LoadBaoGiaBHData(ByVal intID As Integer)
        Dim objBaoGiaBH As clsTI_BGBaoHiem

        Try
            Cursor.Current = Cursors.WaitCursor

            objBaoGiaBH = New clsTI_BGBaoHiem(intID, TABLE_NAME)

            OutputBaoGiaBHProperties(objBaoGiaBH)

            prcSetting()
            ColWidth1()
            ColWidth2()

            objBaoGiaBH = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadDuDKData: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the record's fields and logo. The logo bytes are wrapped in a MemoryStream that is
    ''' left open, as Image.FromStream needs for the life of the image.
    ''' </summary>
    Private Sub OutputBaoGiaBHProperties(ByVal objBaoGiaBH As clsTI_BGBaoHiem)

        Try
            clsCommon.fcnComboIndex(cboDaiLy, objBaoGiaBH.Agent_Code)

            txtTenTieuDeBC.Text = objBaoGiaBH.TenTieuDeBC
            txtTenCTDuLich.Text = objBaoGiaBH.TenNhaCungCap
            txtTenLoaiBH.Text = objBaoGiaBH.TenLoaiBH
            txtMucBH.Text = objBaoGiaBH.MucBH
            txtMail.Text = objBaoGiaBH.Email
            txtTel.Text = objBaoGiaBH.DienThoaiHoTro
            txtTenCTBH.Text = objBaoGiaBH.TenCTBH

            ' The old image is kept aside and disposed only after the new one is assigned. This
            ' releases its GDI resources without the picture box ever holding a disposed image.
            Dim imgCu As Image = PictureBox1.Image
            If Not IsNothing(objBaoGiaBH.LogoCTBH) Then
                Dim data() As Byte = objBaoGiaBH.LogoCTBH
                Dim ms As New IO.MemoryStream(data)
                With PictureBox1
                    .Show()
                    .Image = Image.FromStream(ms)
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    .BorderStyle = BorderStyle.None

                End With
            Else
                PictureBox1.Image = Nothing
            End If
            If imgCu IsNot Nothing Then imgCu.Dispose()

        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the header fields and detail grid before an add. The picture box is only hidden, so
    ''' its old image stays in place. That is why an add saves a logo only when strImagePath shows a
    ''' file was picked.
    ''' </summary>
    Private Sub ClearReceiptProperties()
        Try
            txtTenTieuDeBC.Text = ""
            txtTenCTDuLich.Text = ""
            txtTenLoaiBH.Text = ""
            txtMucBH.Text = ""
            txtMail.Text = ""
            txtTel.Text = ""
            txtTenCTBH.Text = ""

            PictureBox1.Hide()
            fps2_Sheet1.RowCount = 0


        Catch ex As Exception
            clsCommon.uError("AssignReceiptProperties: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the edit boxes into the record object. It returns False if any assignment throws, for
    ''' example when the combo has no selection, and the add path then stops the save.
    ''' </summary>
    Private Function AssignBaoGiaBHProperties(ByRef objBaoGiaBH As clsTI_BGBaoHiem, ByVal AddNew As Boolean) As Boolean
        Try
            objBaoGiaBH.Agent_Code = cboDaiLy.SelectedValue
            objBaoGiaBH.TenTieuDeBC = txtTenTieuDeBC.Text
            objBaoGiaBH.TenNhaCungCap = txtTenCTDuLich.Text
            objBaoGiaBH.TenLoaiBH = txtTenLoaiBH.Text
            objBaoGiaBH.MucBH = txtMucBH.Text
            objBaoGiaBH.Email = txtMail.Text
            objBaoGiaBH.DienThoaiHoTro = txtTel.Text
            objBaoGiaBH.TenCTBH = txtTenCTBH.Text
            Return True
        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Binds the detail grid to every column of the details for one header, with the ID compared as
    ''' a quoted string.
    ''' </summary>
    Private Sub LoadBGBaoHiemDetail(ByVal intID As String)

        Dim dtsData As New DataSet
        Dim strSQL As String
        Dim intRows As Integer
        Dim clsDAL As New clsDAL("SQLSERVER")

        Try
            Cursor.Current = Cursors.WaitCursor

            strSQL = "SELECT * FROM tblTI_BGBaoHiemDetail WHERE FK_LoaiBHID ='" & intID.ToString & "'"
            dtsData = clsDAL.fcnExecQuery(strSQL, "tbl")
            SpreadDetails.DataSource = clsDAL.fcnExecQuery(strSQL, "tbl")

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadReceiptPayments: " & ex.Message)
        Finally
            clsDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Collapses or expands the top panel. The state is read from the button caption, so the
    ''' captions here must match the designer text exactly or the toggle does nothing.
    ''' </summary>
    Private Sub btnHien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHien.Click
        Dim blnClick As New Integer

        Try

            If btnHien.Text = "<< Ẩn" Then
                pnlTop1.Height = 0
                btnHien.Text = "Hiện >>"
            ElseIf btnHien.Text = "Hiện >>" Then
                btnHien.Text = "<< Ẩn"
                pnlTop1.Height = 234
            End If


        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub
#End Region

#Region "Thêm Báo Giá Bảo Hiểm"

    ''' <summary>
    ''' Enters add mode. The flag and path are reset and the fields cleared, and only Save, Cancel
    ''' and the logo buttons stay usable until the user saves or cancels.
    ''' </summary>
    Private Sub btnThem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem1.Click
        Try
            blnThemmoi = True
            strImagePath = ""
            ClearReceiptProperties()

            btnThem1.Enabled = False
            btnGhi1.Enabled = True
            ButtonCancelQuote.Enabled = True

            ButtonDeleteQuote.Enabled = False
            btnSua1.Enabled = False
            btnAnh.Enabled = True
            btnXoaAnh.Enabled = True


        Catch ex As Exception
            clsCommon.uError("btnThem_Click: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode on the quote already shown. The fields were filled when the row was
    ''' selected, so nothing is reloaded here.
    ''' </summary>
    Private Sub btnSua_Click(sender As Object, e As EventArgs) Handles btnSua1.Click
        blnThemmoi = False

        btnThem1.Enabled = False
        btnGhi1.Enabled = True
        ButtonCancelQuote.Enabled = True

        btnSua1.Enabled = False
        ButtonDeleteQuote.Enabled = False
        btnAnh.Enabled = True
        btnXoaAnh.Enabled = True

    End Sub
    ''' <summary>
    ''' Saves the header in the mode set by btnThem1 or btnSua1. Each required text box is checked
    ''' in turn, and the first empty one gets a message and the focus and ends the save.
    ''' </summary>
    Private Sub btnGhi1_Click(sender As System.Object, e As System.EventArgs) Handles btnGhi1.Click
        Dim blnKQ As Boolean = True
        Try
            If txtTenTieuDeBC.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin tên tiêu đề báo cáo!")
                txtTenTieuDeBC.Focus()
                Exit Sub
            End If

            If txtTenCTDuLich.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin tên công ty du lịch!")
                txtTenCTDuLich.Focus()
                Exit Sub
            End If

            If txtTenLoaiBH.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin tên loại bảo hiểm!")
                txtTenLoaiBH.Focus()
                Exit Sub
            End If

            If txtMucBH.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin mức bảo hiểm!")
                txtMucBH.Focus()
                Exit Sub
            End If

            If txtMail.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập Email!")
                txtMail.Focus()
                Exit Sub
            End If

            If txtTel.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập số điện thoại liên hệ!")
                txtTel.Focus()
                Exit Sub
            End If

            If txtTenCTBH.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập tên công ty bảo hiểm!")
                txtTenCTBH.Focus()
                Exit Sub
            End If

            ' Add path. It inserts a new record and stores the logo only if a file was chosen
            ' since Add was pressed and the picture box still holds an image.
            If blnThemmoi Then
                Dim objBGBaoHiem As New clsTI_BGBaoHiem
                objBGBaoHiem.sTenBang = TABLE_NAME
                If AssignBaoGiaBHProperties(objBGBaoHiem, True) = False Then Exit Sub


                If strImagePath <> "" AndAlso Not IsNothing(PictureBox1.Image) Then
                    '----Chuyen anh thanh chuoi
                    Dim sBinImage As Byte()
                    Dim ms = New IO.MemoryStream
                    PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
                    ' GetBuffer returns the stream's whole internal array, which can be longer
                    ' than the bytes written.
                    sBinImage = ms.GetBuffer
                    objBGBaoHiem.LogoCTBH = sBinImage
                    ms.Close()
                    '----End chuyen anh thanh chuoi
                End If

                objBGBaoHiem.Update(Nothing, "")
                objBGBaoHiem = Nothing

                LoadBaoGiaBH()
            Else
                Dim intBGBaoHiemID As Integer
                Dim strTieuDeBC As String

                ' Edit path. The record is reloaded by the ID in column 7 of the active quote row,
                ' so the edits go to the row selected when Save is pressed.
                intBGBaoHiemID = fps1_Sheet1.GetValue(fps1_Sheet1.ActiveRowIndex, 7).ToString()
                strTieuDeBC = fps1_Sheet1.GetValue(fps1_Sheet1.ActiveRowIndex, 0).ToString()

                Dim objBGBaoHiem As New clsTI_BGBaoHiem(intBGBaoHiemID, TABLE_NAME)
                AssignBaoGiaBHProperties(objBGBaoHiem, False)
                Dim objBGBaoHiem2 As New clsTI_BGBaoHiem


                ' In edit mode the picture box alone decides the logo. An image is re-encoded and
                ' stored, and an empty box (after btnXoaAnh) marks the stored logo for clearing.
                If Not IsNothing(PictureBox1.Image) Then
                    '----Chuyen anh thanh chuoi
                    Dim sBinImage As Byte()
                    Dim ms = New IO.MemoryStream
                    PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
                    sBinImage = ms.GetBuffer
                    objBGBaoHiem.LogoCTBH = sBinImage
                    blnXoaAnh = False
                    '----End chuyen anh thanh chuoi

                Else
                    blnXoaAnh = True
                End If

                ' The logo is nulled only after the main update succeeds, and a failed clear turns
                ' the result into the failure message.
                Dim blnSuaOK As Boolean = objBGBaoHiem.Update(Nothing, "")
                If blnSuaOK Then
                    If blnXoaAnh Then ''Dua Logo khi user bam xoa anh phai xoa anh trong data base
                        blnSuaOK = ClearImage(intBGBaoHiemID)
                    End If

                End If

                If blnSuaOK Then
                    clsCommon.uMsgboxInfo("Sửa dữ liệu thành công!")
                Else
                    clsCommon.uError("Không sửa được dữ liệu!")
                End If
                objBGBaoHiem = Nothing

                LoadBaoGiaBH()
            End If
            ColWidth1()
            ColWidth2()

            ' Back to browse mode. blnKQ is always True here, so Add follows the add right alone.
            btnThem1.Enabled = blnKQ And blnThem1
            btnGhi1.Enabled = False
            ButtonCancelQuote.Enabled = False
            btnAnh.Enabled = False
            btnXoaAnh.Enabled = False
        Catch ex As Exception
            clsCommon.uError("Ghi:" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the logo column of one quote to NULL through a typed variable. It returns the result of
    ''' fcnExecNonQuery, and returns False if anything throws.
    ''' </summary>
    Private Function ClearImage(ByVal intBGBaoHiem As Integer) As Boolean
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim strSQL As String = ""
        Try
            strSQL = "declare @LogoCTBH varbinary(16) " & vbCrLf
            strSQL &= "set @LogoCTBH=null " & vbCrLf
            strSQL &= "Update tblTI_BGBaoHiem set LogoCTBH=@LogoCTBH where ID=" & intBGBaoHiem

            If clsDAL.fcnExecNonQuery(strSQL) Then
                Return True

            Else
                Return False

            End If

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs when the quote selection changes. It loads the quote's fields and its details, selects
    ''' the first detail row, and resets the buttons to browse mode. Moving the selection during an
    ''' add or edit therefore leaves that mode without saving.
    ''' </summary>
    Private Sub fps1_SelectionChanged(sender As Object, e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles SpreadQuotes.SelectionChanged
        Dim blnKQ As Boolean = True
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim intBGBaoHiemID As Integer
        Dim strSQL, strSQL1 As String

        Try
            ' The ID comes from column 7 of the active row as text and is converted implicitly to
            ' Integer.
            intBGBaoHiemID = fps1_Sheet1.GetValue(fps1_Sheet1.ActiveRowIndex, 7).ToString()

            LoadBaoGiaBHData(intBGBaoHiemID)

            strSQL1 = "SELECT SoBGBaoHiem,NguoiNhan,DiaChi,NgaySinh,SoCMND,Tel, Created_User,Created_Date,Lastest_User,Lastest_Date,ID,FK_LoaiBHID FROM tblTI_BGBaoHiemDetail WHERE FK_LoaiBHID = " & intBGBaoHiemID
            SpreadDetails.DataSource = clsDAL.fcnExecQuery(strSQL1, "tbl")

            If fps2_Sheet1.RowCount > 0 Then
                fps2_Sheet1.SetActiveCell(0, 0)
                fps2_Sheet1.AddSelection(0, 0, 1, 2)
                SpreadDetails.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
            End If
            btnSua1.Enabled = blnKQ And blnSua1
            ButtonDeleteQuote.Enabled = blnKQ And blnXoa1
            btnThem1.Enabled = blnKQ And blnThem1
            btnGhi1.Enabled = False
            ButtonCancelQuote.Enabled = False
            ' Adding details needs at least one quote, while editing or deleting a detail needs at
            ' least one detail row.
            btnThem2.Enabled = blnThem2 And fps1_Sheet1.RowCount > 0
            btnSua2.Enabled = blnSua2 And fps2_Sheet1.RowCount > 0
            ButtonDeleteDetail.Enabled = blnXoa2 And fps2_Sheet1.RowCount > 0
            ColWidth1()
            ColWidth2()
        Catch ex As Exception
            clsCommon.uError("LoadReceipt: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a logo file into the picture box. FilterIndex is 1-based, so 2 preselects
    ''' the Bitmaps filter.
    ''' </summary>
    Private Sub btnAnh_Click(sender As System.Object, e As System.EventArgs) Handles btnAnh.Click
        'CREATE OPENFILEDIALOG  
        With OpenFileDialog1
            .InitialDirectory = "C:\"
            .Filter = "All Files|*.*|Bitmaps|*.bmp|GIFs|*.gif|JPEGs|*.jpg"
            .FilterIndex = 2
        End With

        'IF OK BUTTON IS CLICKED 
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            PictureBox1.Show()
            With PictureBox1
                Dim imgCu As Image = .Image
                ' Image.FromFile keeps the file locked until the image is disposed, which happens
                ' when the next image replaces it here or in OutputBaoGiaBHProperties.
                .Image = Image.FromFile(OpenFileDialog1.FileName)
                If imgCu IsNot Nothing Then imgCu.Dispose()
                .SizeMode = PictureBoxSizeMode.StretchImage
                .BorderStyle = BorderStyle.Fixed3D
            End With

            strImagePath = OpenFileDialog1.FileName
        Else
            ' Cancelling the dialog clears the path even if an image is still shown, so an add
            ' then saves no logo.
            strImagePath = ""
        End If
    End Sub

#End Region

#Region "Thêm Sửa Xoá Báo Giá Bảo Hiểm Detail"

    ''' <summary>
    ''' Opens frmThemSua for a new detail of the selected quote, passing 0 as the detail ID. The
    ''' agent combo and the next sequence number (key "BGBH", year from the dialog's date) are
    ''' filled before the dialog shows. Its Save event reloads this form through LoadBaoGiaBH1.
    ''' </summary>
    Private Sub btnThem2_Click(sender As System.Object, e As System.EventArgs) Handles btnThem2.Click
        Dim dlgThemSuaBGBH As frmThemSua
        Dim intBGBaoHiem, intBGBaoHiemID As Integer

        Try
            intBGBaoHiem = CInt(fps1_Sheet1.GetValue(fps1_Sheet1.ActiveRowIndex, 7))
            dlgThemSuaBGBH = New frmThemSua(intBGBaoHiem, 0, strUserName, strAgentCode)

            dlgThemSuaBGBH.Text = "Thêm thông tin chi tiết báo giá bảo hiểm"

            clsCommon.subLoadComboData(dlgThemSuaBGBH.cboDaiLy1, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)

            dlgThemSuaBGBH.txtNo.Text = clsCommon.Get_Sequence_Number(dlgThemSuaBGBH.cboDaiLy1.SelectedValue, dlgThemSuaBGBH.dtTuNgay.Value.Year, "BGBH")

            AddHandler dlgThemSuaBGBH.Save, AddressOf LoadBaoGiaBH1
            dlgThemSuaBGBH.ShowDialog()
            dlgThemSuaBGBH.Dispose()

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the same dialog for the active detail row. The detail ID comes from hidden column 10,
    ''' and the header ID from column 7 of the active quote row.
    ''' </summary>
    Private Sub btnSua2_Click(sender As System.Object, e As System.EventArgs) Handles btnSua2.Click
        Dim dlgThemSuaBGBH As frmThemSua
        Dim intBGBaoHiem, intBGBaoHiemID As Integer

        Try
            intBGBaoHiem = CInt(fps1_Sheet1.GetValue(fps1_Sheet1.ActiveRowIndex, 7))
            intBGBaoHiemID = CInt(fps2_Sheet1.GetValue(fps2_Sheet1.ActiveRowIndex, 10))
            dlgThemSuaBGBH = New frmThemSua(intBGBaoHiem, intBGBaoHiemID, strUserName, strAgentCode)
            dlgThemSuaBGBH.Text = "Sửa thông tin chi tiết báo giá bảo hiểm"
            AddHandler dlgThemSuaBGBH.Save, AddressOf LoadBaoGiaBH1
            dlgThemSuaBGBH.ShowDialog()
            dlgThemSuaBGBH.Dispose()
        Catch ex As Exception
            clsCommon.uError("btnSua_Click:: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the selected quote after two gates. If clsBaoGiaBH_BUS.fcnCheckXoa returns True, the
    ''' user is told and nothing is deleted. Otherwise the user must confirm with Yes. A successful
    ''' delete reloads the agent's list.
    ''' </summary>
    Private Sub btnXoa1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteQuote.Click

        Dim intBGBaoHiemID As Integer
        Dim strTieuDe As String

        Try
            intBGBaoHiemID = CInt(fps1_Sheet1.GetValue(fps1_Sheet1.ActiveRowIndex, 7))
            strTieuDe = fps1_Sheet1.GetText(fps1_Sheet1.ActiveRowIndex, 0)

            If clsBaoGiaBH_BUS.fcnCheckXoa(intBGBaoHiemID) Then
                clsCommon.uMsgboxInfo("Báo giá [" & strTieuDe & "] có dữ liệu liên quan không thể xoá được!")
                Exit Sub
            End If

            If clsCommon.uQuestionYesNo("Bạn có muốn xoá boá cáo [" & strTieuDe & "] không?") = DialogResult.Yes Then

                Dim objCustomer As New clsTI_BGBaoHiem(intBGBaoHiemID, TABLE_NAME)


                If objCustomer.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    LoadBaoGiaBH()
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If

                prcSetting()
            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the active detail row by its ID in column 10, after confirmation. The reload goes
    ''' back to the first quote of the agent, not the quote that owned the deleted row.
    ''' </summary>
    Private Sub btnXoa2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDeleteDetail.Click
        Dim intBGBaoHiemID As Integer
        Dim strTieuDe As String

        Try
            intBGBaoHiemID = CInt(fps2_Sheet1.GetValue(fps2_Sheet1.ActiveRowIndex, 10))
            strTieuDe = fps2_Sheet1.GetText(fps2_Sheet1.ActiveRowIndex, 0)
            If clsCommon.uQuestionYesNo("Bạn có muốn xoá báo giá bảo hiểm số [" & strTieuDe & "] không?") = DialogResult.Yes Then

                Dim objCustomer As New clsTI_BGBaoHiemDetail(intBGBaoHiemID, TABLE_NAME1)


                If objCustomer.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    LoadBaoGiaBH()
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If

                prcSetting()
            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Clears only the picture box. The stored logo is removed later, when an edit is saved with
    ''' the box empty.
    ''' </summary>
    Private Sub btnXoaAnh_Click(sender As System.Object, e As System.EventArgs) Handles btnXoaAnh.Click
        PictureBox1.Image = Nothing
    End Sub

    ''' <summary>
    ''' Leaves add or edit mode by restoring the button states from the rights and row counts. The
    ''' edit boxes keep whatever was typed until another row is selected.
    ''' </summary>
    Private Sub btnHuy1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCancelQuote.Click
        Try

            btnThem1.Enabled = blnThem1
            btnIn.Enabled = blnIn And fps1_Sheet1.RowCount > 0
            btnSua1.Enabled = blnSua1 And fps1_Sheet1.RowCount > 0
            ButtonDeleteQuote.Enabled = blnXoa1 And fps1_Sheet1.RowCount > 0
            ButtonCancelQuote.Enabled = False
            btnGhi1.Enabled = False
            btnAnh.Enabled = False
            btnXoaAnh.Enabled = False
        Catch ex As Exception
            clsCommon.uError("Main.btnShow_click" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the search filter for LoadTK from the non-empty search boxes, each as an AND of a
    ''' LIKE match on a detail column with single quotes doubled. With nothing filled in, every
    ''' quote that has at least one detail row is listed.
    ''' </summary>
    Private Sub btnFind_Click(sender As System.Object, e As System.EventArgs) Handles btnFind.Click
        Dim strDieuKien As String

        Try
            strDieuKien = ""

            If Me.txtTKSoBGBH.Text.Trim() <> "" Then
                strDieuKien &= " AND SoBGBaoHiem LIKE N'%" & Me.txtTKSoBGBH.Text.Replace("'", "''") & "%' "
            End If

            If Me.txtTKSoCMND.Text.Trim() <> "" Then
                strDieuKien &= " AND SoCMND LIKE N'%" & Me.txtTKSoCMND.Text.Replace("'", "''") & "%' "
            End If

            If Me.txtTKNguoiNhan.Text.Trim() <> "" Then
                strDieuKien &= " AND NguoiNhan LIKE N'%" & Me.txtTKNguoiNhan.Text.Replace("'", "''") & "%' "
            End If

            If dtTuNgay.Checked Then
                ' The date is sent as dd/MM/yyyy and converted with style 103, which reads that
                ' same day-first layout on both sides of the comparison.
                strDieuKien &= " AND Convert(datetime,Ngay,103) >= convert(datetime,'" & Format(dtTuNgay.Value, "dd/MM/yyyy") & "',103) "
            End If

            If dtDenNgay.Checked Then
                strDieuKien &= " AND Convert(datetime,Ngay,103) <= convert(datetime,'" & Format(dtDenNgay.Value, "dd/MM/yyyy") & "',103) "
            End If


            LoadTK(strDieuKien)

        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the active detail row as a quote. The report data is the detail joined to its header,
    ''' and the header fields come from the selected agent's record with DBNull turned into "". The
    ''' agent logo and the insurer logo are bound to the two subreports. The finally block disposes
    ''' the viewer and report whether or not the print succeeds.
    ''' </summary>
    Private Sub btnIn_Click(sender As System.Object, e As System.EventArgs) Handles btnIn.Click
        Dim dlgBaoGiaBH As New frmReportViewer
        Dim rptBG As New rptBGBaoHiem

        Dim dtsBG As New DataSet
        Dim dtsLogoCT As New DataSet
        Dim dtsLogoDL As New DataSet
        Dim cpvBaoGia As New CrystalDecisions.Shared.ParameterValues
        Dim dpvBaoGia As New CrystalDecisions.Shared.ParameterDiscreteValue
        Dim strSQL As String = ""
        Dim clsDAL As New clsDAL("SQLSERVER")
        Dim dtsLogo As New DataSet
        Dim dtsLogoCTBH As New DataSet
        Dim intBGDetailID, intBGHeaderID As Integer
        Dim arrAirlines() As String

        Try
            ' Hidden columns 10 and 11 of the detail grid hold the detail ID and its header ID.
            intBGDetailID = fps2_Sheet1.GetValue(fps2_Sheet1.ActiveRowIndex, 10)
            intBGHeaderID = fps2_Sheet1.GetValue(fps2_Sheet1.ActiveRowIndex, 11)

            Cursor.Current = Cursors.WaitCursor

            arrAirlines = clsCommon.GetSuperiorAirlines(cboDaiLy.SelectedValue)

            strSQL = "SELECT TenTieuDeBC,TenNhaCungCap,TenLoaiBH,TenCTBH,MucBH,DienThoaiHoTro,Email,SoBGBaoHiem,NguoiNhan,DiaChi,NgaySinh,SoCMND,Tel,TuNgay,DenNgay " & _
                        "FROM tblTI_BGBaoHiem " & _
                        "INNER JOIN tblTI_BGBaoHiemDetail ON tblTI_BGBaoHiemDetail.FK_LoaiBHID = tblTI_BGBaoHiem.ID " & _
                        "WHERE tblTI_BGBaoHiemDetail.ID = " & intBGDetailID

            dtsBG = clsDAL.fcnExecQuery(strSQL, "tbl")
            rptBG.SetDataSource(dtsBG.Tables(0))

            dtsLogoDL = clsDAL.fcnExecQuery("Select * from tblRC_Agents Where Code='" & Convert.ToString(Me.cboDaiLy.SelectedValue).Replace("'", "''") & "'", "tbl")

            ' Row 0 is read without a check, so an agent code with no record throws, and the catch
            ' below reports it.
            dpvBaoGia.Value = dtsLogoDL.Tables(0).Rows(0)("NAME")

            cpvBaoGia.Add(dpvBaoGia)
            rptBG.DataDefinition.ParameterFields("TenDaiLy").ApplyCurrentValues(cpvBaoGia)


            dpvBaoGia.Value = IIf(IsDBNull(dtsLogoDL.Tables(0).Rows(0)("ADDRESS")) = True, "", dtsLogoDL.Tables(0).Rows(0)("ADDRESS"))
            cpvBaoGia.Add(dpvBaoGia)
            rptBG.DataDefinition.ParameterFields("DiaChiDaiLy").ApplyCurrentValues(cpvBaoGia)

            dpvBaoGia.Value = IIf(IsDBNull(dtsLogoDL.Tables(0).Rows(0)("TEL")) = True, "", dtsLogoDL.Tables(0).Rows(0)("TEL"))
            cpvBaoGia.Add(dpvBaoGia)
            rptBG.DataDefinition.ParameterFields("Tel").ApplyCurrentValues(cpvBaoGia)

            dpvBaoGia.Value = IIf(IsDBNull(dtsLogoDL.Tables(0).Rows(0)("FAX")) = True, "", dtsLogoDL.Tables(0).Rows(0)("FAX"))
            cpvBaoGia.Add(dpvBaoGia)
            rptBG.DataDefinition.ParameterFields("Fax").ApplyCurrentValues(cpvBaoGia)

            dpvBaoGia.Value = IIf(IsDBNull(dtsLogoDL.Tables(0).Rows(0)("EMAIL")) = True, "", dtsLogoDL.Tables(0).Rows(0)("EMAIL"))
            cpvBaoGia.Add(dpvBaoGia)
            rptBG.DataDefinition.ParameterFields("Email").ApplyCurrentValues(cpvBaoGia)

            dpvBaoGia.Value = IIf(IsDBNull(dtsLogoDL.Tables(0).Rows(0)("WEBSITE")) = True, "", dtsLogoDL.Tables(0).Rows(0)("WEBSITE"))
            cpvBaoGia.Add(dpvBaoGia)
            rptBG.DataDefinition.ParameterFields("WebSite").ApplyCurrentValues(cpvBaoGia)

            dpvBaoGia.Value = IIf(IsDBNull(dtsLogoDL.Tables(0).Rows(0)("DIRECTOR")) = True, "", dtsLogoDL.Tables(0).Rows(0)("DIRECTOR"))
            cpvBaoGia.Add(dpvBaoGia)
            rptBG.DataDefinition.ParameterFields("GiamDoc").ApplyCurrentValues(cpvBaoGia)

            dpvBaoGia.Value = "© Copyright 2007-2008 Example Soft Ltd., All rights reserved. Tel +84 4 5550100".ToString
            cpvBaoGia.Add(dpvBaoGia)
            rptBG.DataDefinition.ParameterFields("c").ApplyCurrentValues(cpvBaoGia)


            dtsLogoCTBH = clsDAL.fcnExecQuery("select logo from tblRC_Agents Where CODE='" & Convert.ToString(Me.cboDaiLy.SelectedValue).Replace("'", "''") & "'", "tbl")

            rptBG.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4
            rptBG.OpenSubreport("rptLogo.rpt").SetDataSource(dtsLogoCTBH.Tables(0))

            ' The insurer logo is looked up by the insurer name in the text box, not by the quote
            ' ID, so any quote with that name can supply the image.
            dtsLogoCT = clsDAL.fcnExecQuery("select LogoCTBH as logoBH from tblTI_BGBaoHiem Where TenCTBH =N'" & Me.txtTenCTBH.Text.Replace("'", "''") & "'", "tbl")
            rptBG.OpenSubreport("rptLogoBH.rpt").SetDataSource(dtsLogoCT.Tables(0))

            dlgBaoGiaBH.CrystalReportViewer1.ReportSource = rptBG

            Cursor.Current = Cursors.Default

            dlgBaoGiaBH.ShowDialog()

        Catch ex As Exception
            clsCommon.uMsgboxInfo("subIn:: " & ex.Message)
        Finally
            dlgBaoGiaBH.Dispose()
            dlgBaoGiaBH = Nothing
            rptBG.Close()
            rptBG.Dispose()
            rptBG = Nothing
            dtsBG = Nothing
        End Try
    End Sub

    Private Sub btnThoat_Click(sender As System.Object, e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in each header field moves focus to the next one, in on-screen order, ending at
    ''' txtTenCTBH.
    ''' </summary>
    Private Sub cboDaily_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDaiLy.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTenTieuDeBC.Focus()
        End If
    End Sub

    Private Sub txtTenCTDuLich_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenCTDuLich.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTenLoaiBH.Focus()
        End If
    End Sub

    Private Sub txtTenLoaiBH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenLoaiBH.KeyPress
        If e.KeyChar = Chr(13) Then
            txtMucBH.Focus()
        End If
    End Sub

    Private Sub txtMucBH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMucBH.KeyPress
        If e.KeyChar = Chr(13) Then
            txtMail.Focus()
        End If
    End Sub

    Private Sub txtMail_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMail.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTel.Focus()
        End If
    End Sub

    Private Sub txtTel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTel.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTenCTBH.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A double-click acts as pressing Edit for the detail. PerformClick does nothing while btnSua2
    ''' is disabled, so the rights checks still apply.
    ''' </summary>
    Private Sub fps2_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SpreadDetails.CellDoubleClick
        btnSua2.PerformClick()
    End Sub

    ''' <summary>
    ''' Recomputes the proportional column widths whenever the form is resized.
    ''' </summary>
    Private Sub frmMainBaoGiaBH_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ColWidth1()
        ColWidth2()
    End Sub
End Class
