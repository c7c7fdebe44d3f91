' Shows work reports in a FarPoint Spread grid and lets the user filter, add, edit, delete and
' submit them. Every load goes through LoadBCCongViecDK, which binds the grid from
' clsBCCongViec_BUS.LoadData and then fills the details text box and sets the buttons from the
' active row. Add and edit open frmThemSua modally and reload the grid through its Save event.
' Delete and submit act on the record id in hidden column 7 and then reload. Column 6 holds a
' status: only a value of 0 enables the edit, delete and submit buttons.
Imports obvezo.DAL
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread


Public Class frmMainBCCongViec
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The defaults let the form open standalone, and AgentCode is expected to be a parenthesised
    ''' SQL list such as "('HYV')". The fields must be set before Load runs, because Load builds the
    ''' agent filter and the grid query from them.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "user01", Optional ByVal FunctionCode As String = "08.06", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub

#Region " Khai bao bien "
    Dim strUserName As String
    Dim strFunctionCode As String
    Dim strAgentCode As String
    Dim blnThem, blnSua, blnXoa As Boolean
#End Region

#Region " Khai bao hang so "
    Const TABLE_NAME As String = "tblNS_BCCongViec"
#End Region

#Region " Form_Load, resize, report_load "
    Private Sub frmMainCBCongViec_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' strAgentCode is appended straight after "CODE IN", so the default produces the filter
        ' CODE IN('HYV').
        clsCommon.subLoadComboData(cboTKDaily, "CODE", "NAME", "tblRC_Agents", "CODE IN" & strAgentCode)
        LoadBCCongViec()
        ' Both date pickers start unchecked so that btnFind applies no date filter until the user
        ' ticks one.
        dtTuNgay.Checked = False
        dtDenNgay.Checked = False
        fps.Sheets(0).Columns(-1).AllowAutoSort = True
    End Sub
    Private Sub frmMainCBCongViec_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Call ColWidth()
    End Sub
#End Region

#Region "Button Click"
    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            Dim frmF As New frmThemSua(0, strUserName, strAgentCode)
            frmF.Text = ("Thêm mới báo cáo công việc")
            ' The handler is attached before ShowDialog so any Save raised while the dialog is
            ' open reloads the grid. It is removed afterwards so the disposed form keeps no
            ' reference to this one.
            AddHandler frmF.Save, New frmThemSua.SaveEventHandler(AddressOf LoadBCCongViec)
            frmF.ShowDialog()
            RemoveHandler frmF.Save, New frmThemSua.SaveEventHandler(AddressOf LoadBCCongViec)
            frmF.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnThem_Click:: " & ex.Message)
        End Try
    End Sub
    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Column 7 is the hidden, zero-width column holding the record id that
            ' clsNS_BCCongViec is built from.
            Dim CID As Integer = CInt(Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 7))

            Dim strTenBaoCao As String = Me.fps_Sheet1.GetText(Me.fps_Sheet1.ActiveRowIndex, 1)
            Dim Result As New DialogResult
            Result = clsCommon.uQuestionYesNo("Bạn có muốn xoá báo cáo [" & strTenBaoCao & "] không?")
            If Result = System.Windows.Forms.DialogResult.Yes Then
                Dim clsKeHoach As New clsNS_BCCongViec(CID, TABLE_NAME)

                ' The grid is reloaded only when Delete returns True; otherwise the row stays
                ' visible.
                If clsKeHoach.Delete(Nothing, "") = True Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    LoadBCCongViec()
                End If

            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub
    Private Sub fps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fps.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' PerformClick raises Click only when the button is enabled, so the Delete key follows
            ' the same status rule as the button.
            Me.btnXoa.PerformClick()
        End If
    End Sub
    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            Dim CID As Integer = CInt(Me.fps_Sheet1.GetValue(Me.fps_Sheet1.ActiveRowIndex, 7))
            Dim frmF As New frmThemSua(CID, strUserName, strAgentCode)
            AddHandler frmF.Save, New frmThemSua.SaveEventHandler(AddressOf LoadBCCongViec)
            frmF.Text = ("Sửa thông tin báo cáo công việc")
            frmF.ShowDialog()
            RemoveHandler frmF.Save, New frmThemSua.SaveEventHandler(AddressOf LoadBCCongViec)
            frmF.Dispose()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try
    End Sub
#End Region

#Region " Cac ham load du lieu"
    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Dim TrangThai As Integer
        Dim NoiDungCongViec As String = ""
        Try
            ' Status 0 enables changes, and any other status locks the row against edit, delete
            ' and submit.
            TrangThai = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 6))
            If (TrangThai = 0) Then
                btnXoa.Enabled = True
                btnSua.Enabled = True
                btnGui.Enabled = True
            Else
                btnXoa.Enabled = False
                btnSua.Enabled = False
                btnGui.Enabled = False
            End If
            ' Builds the details text from columns 0, 2, 1 and 3 in that order; LoadBCCongViecDK
            ' repeats the same layout.
            NoiDungCongViec = ("--->1. Ngày báo cáo: " & vbTab & fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0) & vbCrLf)
            NoiDungCongViec &= "--->2. Thời gian: " & vbTab & fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 2) & vbCrLf
            NoiDungCongViec &= "--->3. Công việc: " & fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1) & vbCrLf
            NoiDungCongViec &= "--->4. Kết quả: " & vbTab & fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3)
            txtNoiDungCongViec.Text = NoiDungCongViec
        Catch ex As Exception
            clsCommon.uMsgboxInfo("fps_SelectionChanged:: " & ex.Message)
        End Try

    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim StrWhere As String
        Try
            StrWhere = ""
            ' Each clause is added only when its input is set. The first clause gets a leading
            ' space and later ones get " AND ", so picking an agent and a start date gives "
            ' AgentCode = N'X'  AND Convert(...) >= ...".
            If cboTKDaily.SelectedValue <> "" Then
                StrWhere += " AgentCode = N'" & cboTKDaily.SelectedValue & "' "
            End If

            If (dtTuNgay.Checked) Then
                ' Both sides are converted with style 103 (dd/mm/yyyy), which matches the Format
                ' pattern, so the comparison is by date and not by string order.
                StrWhere = StrWhere & IIf(StrWhere <> "", " AND ", " ") & "Convert(datetime,NgayLap,103) >= convert(datetime,'" & Format(dtTuNgay.Value, "dd/MM/yyyy") & "',103) "
            End If
            If (dtDenNgay.Checked) Then
                StrWhere = StrWhere & IIf(StrWhere <> "", " AND ", " ") & "Convert(datetime,NgayLap,103) <= convert(datetime,'" & Format(dtDenNgay.Value, "dd/MM/yyyy") & "',103) "
            End If
            LoadBCCongViecDK(StrWhere)
            ' After filtering, the first cell is selected and scrolled into view. Setting the
            ' selection this way may or may not raise SelectionChanged.
            If fps_Sheet1.RowCount > 0 Then
                fps_Sheet1.SetActiveCell(0, 0)
                fps_Sheet1.AddSelection(0, 0, 1, 1)
                fps.ShowActiveCell(VerticalPosition.Top, HorizontalPosition.Left)
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnFind_Click:: " & ex.Message)
        End Try
    End Sub
    Private Sub btnGui_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGui.Click
        Try
            If fps_Sheet1.SelectionCount > 0 Then
                ' Posting sets Status_Post to "01" and saves, then reloads so the grid shows the
                ' new status.
                Dim CID As Integer = CInt(Me.fps_Sheet1.GetText(Me.fps_Sheet1.ActiveRowIndex, 7))
                Dim objBCCongViec As New clsNS_BCCongViec(CID, TABLE_NAME)
                objBCCongViec.Status_Post = "01"
                objBCCongViec.Update(Nothing, "")
                LoadBCCongViec()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGui_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub ColWidth()
        Try
            With fps_Sheet1
                ' Column 7 is set to zero width to hide the id column. The other widths share the
                ' remaining width by weight out of 300, so a 1000-pixel grid with a 40-pixel row
                ' header gives WidthCol = 940, column 0 = 940/300*30 = 94 and column 1 =
                ' 940/300*135 = 423.
                Dim WidthCol As Integer = CInt((fps.Width - .RowHeader.Columns(0).Width) - 20)
                .Columns(0).Width = WidthCol / 300 * 30
                .Columns(1).Width = WidthCol / 300 * 135
                .Columns(2).Width = WidthCol / 300 * 30
                .Columns(3).Width = WidthCol / 300 * 40
                .Columns(4).Width = WidthCol / 300 * 25
                .Columns(5).Width = WidthCol / 300 * 25
                .Columns(6).Width = WidthCol / 300 * 20
                .Columns(7).Width = 0
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("ColWidth:: " & ex.Message)
        End Try
    End Sub
    Private Sub LoadBCCongViec()
        Try
            ' Calls the filtered loader with an empty condition. The agent list and user name are
            ' still passed to LoadData.
            LoadBCCongViecDK("")
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub LoadBCCongViecDK(ByVal strDieuKien As String)
        Dim NgayLap As String
        Dim TrangThai As Integer
        Dim NoiDungCongViec As String = ""

        Try
            ' The grid is rebound on every call and replaces the current rows. The cell and range
            ' selection that follow make row 0 the active row for the details text and the button
            ' state.
            fps.DataSource = clsBCCongViec_BUS.LoadData(strDieuKien, strAgentCode, strUserName)
            Me.fps_Sheet1.SetActiveCell(0, 0)
            Me.fps_Sheet1.AddSelection(0, 0, Me.fps_Sheet1.RowCount, Me.fps_Sheet1.ColumnCount)
            NoiDungCongViec = ("--->1. Ngày báo cáo: " & vbTab & fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0) & vbCrLf)
            NoiDungCongViec &= "--->2. Thời gian: " & vbTab & fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 2) & vbCrLf
            NoiDungCongViec &= "--->3. Công việc: " & fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1) & vbCrLf
            NoiDungCongViec &= "--->4. Kết quả: " & vbTab & fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3)
            txtNoiDungCongViec.Text = NoiDungCongViec

            NgayLap = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0).Trim()
            ' An empty date in the active row is treated as no data: edit and delete are disabled,
            ' while submit keeps its previous state.
            If NgayLap <> "" Then
                TrangThai = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 6))
                If (TrangThai = 0) Then
                    btnXoa.Enabled = True
                    btnSua.Enabled = True
                    btnGui.Enabled = True
                Else
                    btnXoa.Enabled = False
                    btnSua.Enabled = False
                    btnGui.Enabled = False
                End If
            Else
                btnXoa.Enabled = False
                btnSua.Enabled = False
            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

#End Region

End Class
