Imports obvezo.DAL
Imports obvezo.SharedData
''' <summary>
''' Airport list screen with add, edit, delete and search, each gated by the user's rights for the
''' function code.
''' </summary>
Public Class frmMainAirports

#Region "KHAI BAO BIEN, HANG SO"
    ' khai bao bien
    Private strUserName, strFunctionCode As String
    Private blnThem, blnSua, blnXoa As Boolean
    ' khai bao TABLE NAME
    Const TABLE_NAME = "vwAirports_Cities"
#End Region

#Region "KHAI BAO CONSTRUCTOR"
    ' khai bao constructor
    Public Sub New(Optional ByVal UserName As String = "USER01", Optional ByVal FunctionCode As String = "07.03")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
    End Sub

#End Region

#Region "WINDOWS CONTROL DESIGN"
    ' cac xu ly cua cac nut lenh tren giao dien
    Private Sub frmCountries_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' check quyen su dung
        blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
        blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
        ' set quyen su dung cho cac nut lenh
        btnThem.Enabled = blnThem
        btnSua.Enabled = blnSua
        btnXoa.Enabled = blnXoa
        ' goi thu tuc load danh sach cac ID
        LoadAirports()
    End Sub

    Private Sub frmMainCountries_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' thuc hien khi nhan to hop phim Ctrl + F
        If ((e.Control And e.KeyCode = Keys.F)) Then
            btnFind.PerformClick()
        End If
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        ' thuc hien khi nhan nut thoat
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' goi form them sua san bay
            Dim ui As frmThemSua = New frmThemSua(0, strUserName)
            ui.Text = "Thêm mới thông tin sân bay"
            ' The handler is attached before the modal ShowDialog, so a save inside the dialog
            ' reloads the grid.
            AddHandler ui.Save, AddressOf LoadAirports
            ui.ShowDialog()
            ui.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click::" & ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Column 10 holds the ID. ColWidth gives it zero width, but edit and delete read it
            ' from the active row.
            Dim id As Integer = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 10))
            Dim strTPho As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3)
            Dim strMeter As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            Dim reply As DialogResult = clsCommon.uQuestionYesNo("Bạn có muốn xoá sân bay [" & strMeter & "] của thành phố [" & strTPho & "]  không?")
            If (reply = Windows.Forms.DialogResult.Yes) Then
                Dim objT_Meter As New clsRC_Airports(id, "tblRC_Airports")
                ' thuc hien xoa
                If (objT_Meter.Delete(Nothing, "")) Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    LoadAirports()
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                'set lai gia tri cho cac nut lenh
                prcSetting()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        ' thuc hien xoa du lieu
        If e.KeyCode = Keys.Delete Then
            btnXoa.PerformClick()
        End If
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim id As Integer = CInt(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 10))
            Dim ui As frmThemSua = New frmThemSua(id, strUserName)
            AddHandler ui.Save, AddressOf LoadAirports
            ui.Text = "Sửa thông tin sân bay"
            ' The code field is locked while editing an existing airport.
            ui.txtCode.Enabled = False
            ui.ShowDialog()
            ui.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' thuc hien tim kiem du lieu theo dieu kien
        Try
            Dim ui As frmFind = New frmFind
            ' The criteria are read from the dialog's controls after it closes.
            ui.ShowDialog()
            Dim strDK As String = ""
            ' Each condition begins with AND so both can be joined. With no criteria strDK stays
            ' empty, the same argument LoadAirports passes.
            If (ui.txtTenTP.Text.Trim <> "") Then strDK = strDK & " AND AIRPORT_NAME LIKE N'%" & Replace(ui.txtTenTP.Text, "'", "''") & "%' "
            ' A selected value of "0" is taken to mean no city was chosen. Single quotes are
            ' doubled so the value stays inside its quoted literal.
            If (ui.cboTenTP.SelectedValue <> "0") Then strDK = strDK & " AND CITY_CODE =N'" & Replace(CStr(ui.cboTenTP.SelectedValue), "'", "''") & "' "
            ui.Dispose()
            LoadCitiesDK(strDK)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        ' set lai trang thai cho cac nut lenh
        prcSetting()
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' thuc hien khi dbclick vao luoi
        btnSua.PerformClick()
    End Sub

    Private Sub frmMainCities_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' dat do rong cho cac cot
        ColWidth()
    End Sub
#End Region

#Region "CUSTOM PROCEDURE"

    Private Sub prcSetting()
        ' Neu fps_sheet1 ko co du lieu thi cac button [Sua,Xoa] ko chon duoc.
        ' Ly do : vi du tim kiem khong thay thi fps_sheet1 khong co du lieu => Loi
        Try
            ' set lai trang thai cua cac nut lenh
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' An empty first cell on the active row means there is no usable row, so edit and
            ' delete stay disabled.
            Dim s As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim()
            If s <> "" Then
                ' A button is enabled only if the user has the right loaded in Load, so a refresh
                ' never turns on a button the user may not use.
                btnSua.Enabled = (fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua)
                btnXoa.Enabled = (fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa)
                System.Windows.Forms.Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
                System.Windows.Forms.Cursor.Current = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Sub

    Private Sub LoadAirports()
        ' khai bao bien
        Dim objAps_Bus As New clsAirports_BUS
        Try
            ' thuc hien lay du lieu tu database
            fps.DataSource = clsAirports_BUS.LoadData("")
            ' set lai trang thai cua cac nut lenh
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadNSNhanVien:: " & ex.Message)
        Finally
            objAps_Bus = Nothing
        End Try
    End Sub

    Private Sub LoadCitiesDK(ByVal strDieuKien As String)
        Try
            ' thuc hien lay du lieu tu database, dua tren dieu kien (strdieukien)
            fps.DataSource = clsAirports_BUS.LoadData(strDieuKien)
            ' set lai trang thai cac nut lenh
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadNSNhanVienDK:: " & ex.Message)
        End Try
    End Sub

    Private Sub ColWidth()
        ' khai bao bien
        Dim intSize As Integer
        With fps_Sheet1
            ' lay chieu rong cua fps tru di chieu rong cua row header
            intSize = CInt(fps.Width - .RowHeader.Columns(0).Width - 20)
            ' The ten weights 70+170+70+170+100+85+70+70+70+70 add up to 945, so the visible
            ' columns share intSize exactly. For example, with intSize = 945, column 1 gets 170
            ' and column 5 gets 85.
            .Columns(0).Width = CSng(intSize / 945 * 70)
            .Columns(1).Width = CSng(intSize / 945 * 170)
            .Columns(2).Width = CSng(intSize / 945 * 70)
            .Columns(3).Width = CSng(intSize / 945 * 170)
            .Columns(4).Width = CSng(intSize / 945 * 100)
            .Columns(5).Width = CSng(intSize / 945 * 85)
            .Columns(6).Width = CSng(intSize / 945 * 70)
            .Columns(7).Width = CSng(intSize / 945 * 70)
            .Columns(8).Width = CSng(intSize / 945 * 70)
            .Columns(9).Width = CSng(intSize / 945 * 70)
            'chieu rong cua cot ID
            .Columns(10).Width = 0
        End With
    End Sub

#End Region
End Class
