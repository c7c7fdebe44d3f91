' Lists the report records of tblHT_BaoCao in a Spread grid and lets the user search, add, edit
' and delete them. LoadData runs the query with an optional appended filter and binds the result
' to the grid, and each data-changing action reloads through it. Permission flags read at load
' combine with the active row in prcSetting to enable the buttons. Delete first removes a DLL file
' named in the row, but only when its resolved path lies under the application base directory, and
' then deletes the database row.
Imports System.Data.SqlClient
Imports obvezo.DAL
Imports obvezo.DAL.clsCommon
Imports obvezo.DAL.clsVar
Imports obvezo.DAL.clsRight
Imports obvezo.DAL.clsUseFull
Imports obvezo.DAL.clsEntity
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Public Class frmDM_HTBaoCao
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Dim strUserName As String
    Dim strFunctionCode As String
    Dim strAgentCode As String
    Dim blnCoThemSua As Boolean

    ''' <summary>
    ''' Set once in the Load handler from the permission checks and read by prcSetting to decide
    ''' which buttons are enabled.
    ''' </summary>
    Dim blnThem As Boolean
    Dim blnSua As Boolean
    Dim blnXoa As Boolean
    Dim blnLoad As Boolean = False
    ''' <summary>
    ''' UserName and FunctionCode are the keys passed to the permission checks at load, so a caller
    ''' that omits them gets the default values' rights.
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "USER01", _
                    Optional ByVal FunctionCode As String = "08.04", _
                    Optional ByVal AgentCode As String = "('STA','ALS')")

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode

    End Sub

#End Region

    ''' <summary>
    ''' strDK is appended right after WHERE (1 = 1), so it must begin with " AND ..."; the 1 = 1
    ''' lets any number of such clauses follow. The selected column order is what the other handlers
    ''' rely on: index 1 is the name, 2 the DLL file name, 4 the ID.
    ''' </summary>
    Private Sub LoadData(ByVal strDK As String)

        Dim Tbl As New DataSet
        Dim clsData As New clsDAL("SQLSERVER")
        Try
            Dim StrSQL As String
            StrSQL = "SELECT MABAOCAO, TENBAOCAO, TENFILEDLL, MOTA, ID FROM tblHT_BaoCao WHERE (1 = 1) "
            If strDK <> "" Then StrSQL = StrSQL + strDK
            StrSQL = StrSQL & " order by MABAOCAO"
            Tbl = clsData.fcnExecQuery(StrSQL, "tbl")
            fps.DataSource = Tbl
            Return

        Catch ex As Exception
            uError("MainDM_HTBaoCao.LoadData : " & ex.Message)
        Finally
            Tbl = Nothing
            clsData = Nothing
        End Try
    End Sub

    Private Sub tempLoad()
        Me.LoadData("")
     
    End Sub

    ''' <summary>
    ''' Splits the usable width into 16 parts as 2, 5, 3 and 6, which add up to 16, and hides the ID
    ''' column. Example: a 540-wide grid with a 40-wide row header leaves 480, so each part is 30
    ''' and the columns get 60, 150, 90 and 180.
    ''' </summary>
    Private Sub ColWidth()
        Try
            Dim intWidth As Integer
            intWidth = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
            fps_Sheet1.Columns(0).Width = intWidth / 16 * 2
            fps_Sheet1.Columns(1).Width = intWidth / 16 * 5
            fps_Sheet1.Columns(2).Width = intWidth / 16 * 3
            fps_Sheet1.Columns(3).Width = intWidth / 16 * 6
            fps_Sheet1.Columns(4).Width = 0
        Catch ex As Exception
            uError("MainDM_HTBaoCao.ColWidth : " & ex.Message)
        End Try
    End Sub


    Private Sub prcSetting()
        Try
            btnThem.Enabled = blnThem
            ' Edit and delete need the permission, at least one row, and a non-empty code in
            ' column 0 of the active row.
            btnSua.Enabled = blnSua And fps_Sheet1.RowCount > 0 And (fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0) <> "")
            btnXoa.Enabled = blnXoa And fps_Sheet1.RowCount > 0 And (fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0) <> "")
        Catch ex As Exception
            uError("MainDM_HTBaoCao.prcSetting : " & ex.Message)
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmDM_HTBaoCao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.LoadData("")
            Me.ColWidth()
            ' Permissions are read before prcSetting so the first button states already reflect
            ' them.
            blnThem = fcnQuyenThem(strUserName, strFunctionCode)
            blnSua = fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = fcnQuyenXoa(strUserName, strFunctionCode)
            Me.prcSetting()
            blnLoad = True
        Catch ex As Exception
            uError("MainfrmDM_HTBaoCao_Load  : " & ex.Message)
        End Try
    End Sub

    Private Sub frmDM_HTBaoCao_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            Me.ColWidth()
        Catch ex As Exception
            uError(": " & ex.Message)
        End Try
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' -1 and an empty file name mark a new record; subscribing tempLoad to save refreshes
            ' the grid each time the dialog raises that event.
            Dim frmAdd As New frmAddNew(True, -1, "", "('STA','ALS')")
            frmAdd.Text = "Thêm mới báo cáo"
            AddHandler frmAdd.save, AddressOf tempLoad
            frmAdd.ShowDialog()
            frmAdd.Dispose()
        Catch ex As Exception
            uError("MainfrmDM_HTBaoCao.btnThem_Click : " + ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Try

            prcSetting()
        Catch ex As Exception
            uError("MainfrmDM_HTBaoCao.fps_SelectionChanged : " + ex.Message)
        End Try
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            prcSetting()
        Catch ex As Exception
            uError("MainfrmDM_HTBaoCao.btnHuy_Click : " + ex.Message)
        End Try
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' Passes the hidden ID (column 4) and the DLL name (column 2); the grid is reloaded
            ' after the dialog closes whether or not anything changed.
            Dim frmAdd As frmAddNew = New frmAddNew(False, fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 4), fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 2), "('STA','ALS')")
            frmAdd.Text = "Sửa thông tin báo cáo"
            frmAdd.ShowDialog()
            frmAdd.Dispose()
            Me.LoadData("")
        Catch ex As Exception
            uError("MainfrmDM_HTBaoCao.btnSua_Click : " + ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        Try
            ' PerformClick raises Click only while the button can be selected, so a double-click
            ' edits only when prcSetting has enabled the button.
            If fps_Sheet1.ActiveRowIndex >= 0 And fps_Sheet1.SelectionCount > 0 Then
                btnSua.PerformClick()
            End If
        Catch ex As Exception
            uError("MainfrmDM_HTBaoCao.fps_CellDoubleClicked : " + ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            If uQuestionYesNo("Bạn có muốn xóa báo cáo [" & fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1) _
                                & "] không ") = DialogResult.Yes Then

                ' The trailing separator added below keeps the prefix check from accepting a
                ' sibling folder, for example a base "C:\App" matching "C:\AppOther".
                Dim strCurrentPath As String = AppDomain.CurrentDomain.BaseDirectory
                Dim strBasePath As String = System.IO.Path.GetFullPath(strCurrentPath)
                If Not strBasePath.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
                    strBasePath = strBasePath & System.IO.Path.DirectorySeparatorChar
                End If
                ' GetFullPath resolves any ".." in the stored name, so a name that climbs out of
                ' the base directory fails the StartsWith check and no file is deleted, though the
                ' database row still is.
                Dim strFilePath As String = System.IO.Path.GetFullPath(strCurrentPath & fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 2) & ".DLL")
                If strFilePath.StartsWith(strBasePath, StringComparison.OrdinalIgnoreCase) Then
                    Dim pathLog As New System.IO.FileInfo(strFilePath)
                    pathLog.Delete()
                End If
                ' The record is deleted by the ID in hidden column 4, not by its code.
                Dim objHT_BaoCao As New clsHT_BaoCao(fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 4), "tblHT_BaoCao")
                If objHT_BaoCao.Delete(Nothing, "") Then
                    uMsgboxInfo("Xóa thành công ! ")
                    Me.LoadData("")
                    prcSetting()
                Else
                    uMsgboxInfo("Xóa không thành công ! ")
                End If
            End If

        Catch ex As Exception
            uError("MainfrmDM_HTBaoCao.btnXoa_Click : " + ex.Message)
        End Try
    End Sub

    Private Sub cboTKDaiLy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            prcSetting()
        Catch ex As Exception
            uError("MainfrmDM_HTBaoCao.cboTKDaiLy_SelectedIndexChanged : " + ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Each non-empty box adds a contains-match LIKE clause with quotes doubled and an N prefix for
    ''' Unicode. When all boxes are empty strSQL stays Nothing, which VB treats as equal to "" in
    ''' LoadData's check, so every row is loaded.
    ''' </summary>
    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            Dim strSQL As String
            If txtTKMaBaoCao.Text.Trim <> "" Then strSQL = strSQL & " AND MABAOCAO LIKE N'%" & txtTKMaBaoCao.Text.Trim.Replace("'", "''") & "%'"
            If txtTKTenBaoCao.Text.Trim <> "" Then strSQL = strSQL & " AND TENBAOCAO LIKE N'%" & txtTKTenBaoCao.Text.Trim.Replace("'", "''") & "%'"
            If txtTKTenFileDLL.Text.Trim <> "" Then strSQL = strSQL & " AND TENFILEDLL LIKE N'%" & txtTKTenFileDLL.Text.Trim.Replace("'", "''") & "%'"
            Me.LoadData(strSQL)
        Catch ex As Exception
            uError("MainfrmDM_HTBaoCao.btnTimKiem_Click : " + ex.Message)
        End Try
    End Sub
End Class
