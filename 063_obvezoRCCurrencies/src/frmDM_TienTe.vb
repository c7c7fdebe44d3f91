' Lists currency records from tblRC_Currencies in a Spread grid, filters them, and adds, edits or
' deletes them. On Load the user's add, edit and delete rights are read once, and then the grid is
' filled, the buttons are set and the columns are sized. Typing in a search box only moves the
' selection to the first matching row, while Enter or the search button rebuilds the WHERE filter
' and reloads. The add and edit dialogs call tempsLoad through their save event, so a save reloads
' with no filter. The hidden column 7 holds the ID used by edit and delete.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Public Class frmDM_TienTe

    ''' <summary>
    ''' The user and function code are kept for the rights lookup in Load.
    ''' </summary>
    Public Sub New(Optional ByVal User As String = "DEMOUSER", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = User
        strFunctionCOde = FunctionCode
        strAgentCode = AgentCode
        'Add any initialization after the InitializeComponent() call
    End Sub

    Private strUserName As String
    Private strFunctionCOde As String
    Private strAgentCode As String
    ''' <summary>
    ''' These are set once in Load and are combined with the grid selection in prcSetting to enable
    ''' each button.
    ''' </summary>
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean
#Region "Private function"

    ''' <summary>
    ''' strDK is appended straight after "WHERE 1 =1 ", so it must be empty or begin with " AND ".
    ''' An empty filter gives "... WHERE 1 =1 ORDER BY MEANING". Column widths are applied again
    ''' after each bind.
    ''' </summary>
    Private Sub LoadData(ByVal strDK As String)
        Try

            Dim ds As New DataSet
            Dim clsDAL As New obvezo.clsDAL("SQLSERVER")
            Dim strSQL As String = "SELECT CODE,MEANING,CODE_NUMBER,CREATED_USER,CREATED_DATE,LATEST_USER,LATEST_DATE,ID FROM tblRC_Currencies WHERE 1 =1 "
            strSQL += strDK
            strSQL += "ORDER BY MEANING"
            ds = clsDAL.fcnExecQuery(strSQL, "tbl")
            fps.DataSource = ds
            ColWidth()
        Catch ex As Exception
            clsCommon.uError("MainDM_TienTe.LoadData : " & ex.Message)
        End Try
    End Sub
    Private Sub tempsLoad()
        LoadData("")
    End Sub

    Private Sub ColWidth()
        Try
            ' The shares 1+2+2+3+2+3+2 add up to 15, so columns 0 to 6 fill iWidth. With a grid
            ' 800 wide and a row header 40 wide, iWidth is 740, column 0 gets about 49 and column
            ' 3 gets about 148.
            Dim iWidth As Integer = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
            fps_Sheet1.Columns(0).Width = iWidth / 15
            fps_Sheet1.Columns(1).Width = iWidth / 15 * 2
            fps_Sheet1.Columns(2).Width = iWidth / 15 * 2
            fps_Sheet1.Columns(3).Width = iWidth / 15 * 3
            fps_Sheet1.Columns(4).Width = iWidth / 15 * 2
            fps_Sheet1.Columns(5).Width = iWidth / 15 * 3
            fps_Sheet1.Columns(6).Width = iWidth / 15 * 2
            ' Column 7 is the ID. Its width is 0, so it stays hidden but can still be read by edit
            ' and delete.
            fps_Sheet1.Columns(7).Width = 0
            ' Each search box takes the width of the grid column it filters.
            Label1.Width = fps_Sheet1.RowHeader.Columns(0).Width
            txtMaTien.Width = fps_Sheet1.Columns(0).Width - 2
            txtTenTien.Width = fps_Sheet1.Columns(1).Width
            txtMaSo.Width = fps_Sheet1.Columns(2).Width
        Catch ex As Exception
            clsCommon.uError("MainDM_TienTe.ColWidth : " & ex.Message)
        End Try
    End Sub

    Private Sub prcSetting()
        Try
            Me.btnThem.Enabled = blnThem
            ' Edit and delete are enabled only when the active row has a code, rows and a
            ' selection exist, and the user holds that right.
            Dim SouID As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
            If SouID <> "" Then
                Me.btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                Me.btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
            Else
                Me.btnXoa.Enabled = False
                Me.btnSua.Enabled = False
            End If

        Catch ex As Exception
            clsCommon.uError("MainDM_TienTe.prcSetting : " & ex.Message)
        End Try
    End Sub

    Private Sub subFind()
        Try
            ' The -1 stays when nothing matches or the focus is not in a search box, and then the
            ' selection is left unchanged.
            Dim fpR As Integer = -1, fpC As Integer = -1

            Dim strName As String = Me.ActiveControl.Name
            Select Case strName
                Case "txtMaTien"
                    ' Each box searches only its own column, from row 0 to the last row, and
                    ' writes the hit into fpR and fpC.
                    fps.Search(0, txtMaTien.Text, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 0, fpR, fpC)
                Case "txtTenTien"
                    fps.Search(0, txtTenTien.Text, False, False, True, False, 0, 1, fps_Sheet1.RowCount - 1, 1, fpR, fpC)
                Case "txtMaSo"
                    fps.Search(0, txtMaSo.Text, False, False, True, False, 0, 2, fps_Sheet1.RowCount - 1, 2, fpR, fpC)
            End Select
            If fpR >= 0 Then
                With fps_Sheet1
                    ' The hit is selected in column 0 and scrolled into view.
                    .SetActiveCell(fpR, 0)
                    .AddSelection(fpR, 0, 1, 1)
                    fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Nearest)
                End With
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub
#End Region

#Region "Control event"

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub frmDM_TienTe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Rights are read only here, so a change in rights needs the form to be reopened.
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCOde)
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCOde)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCOde)
            ' Column index -1 applies the setting to all columns.
            fps_Sheet1.Columns(-1).AllowAutoSort = True
            LoadData("")
            prcSetting()
            ColWidth()
        Catch ex As Exception
            clsCommon.uError("MainDM_TienTe.frmDM_TienTe_load : " & ex.Message)
        End Try
    End Sub

    Private Sub frmDM_TienTe_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ColWidth()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try
            ' Add passes -1 where edit passes the row's ID.
            Dim frmThem As New frmUpdate(-1, strUserName)
            frmThem.txtMa.Text = ""
            frmThem.txtTen.Text = ""
            frmThem.txtMaso.Text = ""
            frmThem.Text = "Thêm mới loại tiền tệ"
            ' The save event reloads through tempsLoad with an empty filter, so any current search
            ' filter is dropped.
            AddHandler frmThem.save, AddressOf tempsLoad
            frmThem.ShowDialog()
            frmThem.Dispose()

        Catch ex As Exception
            clsCommon.uError("MainDM_TienTe.btnThem_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSetting()
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' The ID comes from hidden column 7. Option Strict Off lets the grid value convert to
            ' Integer.
            Dim ID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 7)
            Dim frmUpdate As New frmUpdate(ID, strUserName)
            ' The code cannot be changed on edit, only the name and number.
            frmUpdate.txtMa.ReadOnly = True
            frmUpdate.txtMa.Text = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0)
            frmUpdate.txtMaso.Text = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 2)
            frmUpdate.txtTen.Text = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            frmUpdate.Text = "Sửa thông tin tiền tệ"
            AddHandler frmUpdate.save, AddressOf tempsLoad
            frmUpdate.ShowDialog()
            frmUpdate.Dispose()
        Catch ex As Exception
            clsCommon.uError("MainDM_TienTe.btnSua_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            Dim strName As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 1)
            If clsCommon.uQuestionYesNo("Bạn có muốn xóa loại tiền " & strName & " đi hay không ") = Windows.Forms.DialogResult.Yes Then
                Dim ID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 7)
                Dim clsDel As New obvezo.clsRC_Currencies(ID, "tblRC_Currencies")
                ' Delete returns True on success.
                If clsDel.Delete(Nothing, "") Then

                    clsCommon.uMsgboxInfo("Xóa dữ liệu thành công")
                    ' Unlike add and edit, this path re-runs the search, so the current filter is
                    ' kept.
                    btnTimKiem.PerformClick()
                    prcSetting()
                Else
                    clsCommon.uMsgboxInfo("Xóa dữ liệu không thành công")
                End If
            End If
        Catch ex As Exception
            clsCommon.uError("MainDM_TienTe.btnXoa_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
        Try
            Dim strDK As String = ""
            ' Each non-blank box adds an AND ... LIKE '%text%' clause, and single quotes are
            ' doubled so the text stays inside the N'...' literal. For example, US gives " AND
            ' CODE LIKE N'%US%'". Trim is used only for the blank test, so the pattern keeps the
            ' untrimmed text.
            If txtMaTien.Text.Trim <> "" Then strDK += " AND CODE LIKE N'%" & txtMaTien.Text.Replace("'", "''") & "%'"
            If txtTenTien.Text.Trim <> "" Then strDK += " AND MEANING LIKE N'%" & txtTenTien.Text.Replace("'", "''") & "%'"
            If txtMaSo.Text.Trim <> "" Then strDK += " AND CODE_NUMBER LIKE N'%" & txtMaSo.Text.Replace("'", "''") & "%'"
            LoadData(strDK)
        Catch ex As Exception
            clsCommon.uError("MainDMTienTe.btnTimKiem_Click : " & ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' A double-click reuses the edit handler. PerformClick does nothing while the button is
        ' disabled, so the edit right and the selection rules still apply.
        btnSua.PerformClick()
    End Sub

    Private Sub txtMaSo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaSo.KeyDown, txtTenTien.KeyDown, txtMaTien.KeyDown
        Try
            ' Enter in any of the three boxes applies the full database filter.
            If e.KeyCode = Keys.Enter Then
                btnTimKiem.PerformClick()
            End If
        Catch ex As Exception
            clsCommon.uError("MainDMTienTe.txtMaSo_KeyDown : " & ex.Message)
        End Try
    End Sub

    Private Sub txtMaSo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaSo.TextChanged, txtTenTien.TextChanged, txtMaTien.TextChanged
        Try
            ' Every keystroke jumps to a match without reloading. subFind picks the column from
            ' ActiveControl, so a text change made while another control has focus finds nothing.
            subFind()
        Catch ex As Exception
            clsCommon.uError("MainDMTienTe.txtMaSo_TextChanged : " & ex.Message)
        End Try
    End Sub
#End Region

End Class
