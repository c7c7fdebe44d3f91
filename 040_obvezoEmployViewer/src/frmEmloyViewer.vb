Imports obvezo.DAL

Public Class frmEmloyViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by both loaders, each of which creates a fresh instance before querying and clears it
    ''' in its Finally block.
    ''' </summary>
    Dim objDAL As clsDAL
    ''' <summary>
    ''' Holds the chosen row's ID column, and 0 when nothing has been chosen. Callers read it
    ''' through NhanVienID after the form closes.
    ''' </summary>
    Dim m_NhanVien As Integer = 0
#Region " ThuocTinh "
    Property NhanVienID() As Integer
        Get
            NhanVienID = m_NhanVien
        End Get
        Set(ByVal Value As Integer)
            m_NhanVien = Value
        End Set
    End Property
#End Region

#Region " Constructor  "
    Private m_DieuKien As String = ""
    Private m_AgentCode As String = ""

    ''' <summary>
    ''' DieuKien is spliced verbatim into the WHERE clause. AgentCode is spliced verbatim after IN,
    ''' so it must carry its own parentheses and quoted values.
    ''' </summary>
    Public Sub New(Optional ByVal DieuKien As String = "MaNhanVien='1'", Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        m_DieuKien = DieuKien
        m_AgentCode = AgentCode
    End Sub
#End Region

#Region " Definition "
    ''' <summary>
    ''' Splits the grid width, less the row header and a 20-pixel margin, in the ratio 1:2:2:2. For
    ''' example, a 740-wide grid with a 20-wide header leaves 700, giving 100, 200, 200 and 200. The
    ''' search boxes are then sized to line up over their columns.
    ''' </summary>
    Private Sub ColWidth()

        With fps_Sheet1
            Dim intColWidth As Integer = fps.Width - .RowHeader.Columns(0).Width - 20
            .Columns(0).Width = CSng(intColWidth / 7)
            .Columns(1).Width = CSng(intColWidth / 7 * 2)
            .Columns(2).Width = CSng(intColWidth / 7 * 2)
            .Columns(3).Width = CSng(intColWidth / 7 * 2)
            ' Column 4 carries A.ID, which is hidden at width 0 but still read by btnSelect_Click.
            .Columns(4).Width = 0
            lblFree.Width = .RowHeader.Columns(0).Width
            txtMaNhanVien.Width = .Columns(0).Width
            txtHoTen.Width = .Columns(1).Width
            txtChucVu.Width = .Columns(2).Width
            txtPhongban.Width = .Columns(3).Width
        End With
    End Sub
    Private Sub frmView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub
    Private Sub LoadData()

        objDAL = New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            strSQL = "SELECT A.MANHANVIEN,A.TENNHANVIEN, B.TENCHUCVU, C.TENPHONG, A.ID " & _
                     "FROM TBLNS_NHANVIEN A, TBLNS_CHUCVU B, TBLNS_PHONGBAN C " & _
                     "WHERE A.CHUCVUID=B.ID AND A.PHONGBANID=C.ID "

            ' An empty condition adds no clause, but the agent filter below is always appended.
            If m_DieuKien <> "" Then
                strSQL = strSQL + " AND " + m_DieuKien
            End If
            strSQL = strSQL + " AND AGENT_CODE IN " + m_AgentCode
            strSQL = strSQL + " ORDER BY A.TENNHANVIEN"
            fps.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")
            ' Selects the first row and focuses the grid only when the query returned rows, so
            ' Enter or Select can pick it immediately.
            If fps_Sheet1.RowCount > 0 Then
                fps_Sheet1.AddSelection(0, 0, 1, fps_Sheet1.ColumnCount)
                fps.Focus()
            End If

            ColWidth()
        Catch ex As Exception
            clsCommon.uError("EmployViewer.LoadData: " + ex.Message)
        Finally
            ' Runs whether the query succeeded or failed, so no data-access object outlives the
            ' call.
            objDAL = Nothing
        End Try
    End Sub
    Private Sub LoadDataAll()

        objDAL = New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            strSQL = "SELECT A.MANHANVIEN,A.TENNHANVIEN, B.TENCHUCVU, C.TENPHONG, A.ID " & _
                     "FROM TBLNS_NHANVIEN A, TBLNS_CHUCVU B, TBLNS_PHONGBAN C " & _
                     "WHERE A.CHUCVUID=B.ID AND A.PHONGBANID=C.ID "

            ' Unlike LoadData, this query ignores m_DieuKien and filters on TTSuDung = 1 instead.
            strSQL = strSQL + " AND A.AGENT_CODE IN " + m_AgentCode
            strSQL = strSQL + " AND A.TTSuDung = 1 "
            strSQL = strSQL + " ORDER BY A.TENNHANVIEN"
            fps.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")
            If fps_Sheet1.RowCount > 0 Then
                fps_Sheet1.AddSelection(0, 0, 1, fps_Sheet1.ColumnCount)
                fps.Focus()
            End If

            ColWidth()
        Catch ex As Exception
            clsCommon.uError("EmployViewer.LoadData: " + ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    Private Sub Ctl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHoTen.KeyPress, txtChucVu.KeyPress, txtMaNhanVien.KeyPress, txtPhongban.KeyPress
        Try
            ' Enter in a search box moves focus to the next control in tab order.
            If e.KeyChar = Chr(CInt(Keys.Enter)) Then SelectNextControl(sender, True, True, True, True)
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub Ctl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaNhanVien.TextChanged, txtHoTen.TextChanged, txtChucVu.TextChanged, txtPhongban.TextChanged
        subFind()
    End Sub

    ''' <summary>
    ''' Searches only the grid column matching the focused text box, from row 0 to the last row. The
    ''' start and end column are the same in each call, for example column 1 for txtHoTen.
    ''' </summary>
    Private Sub subFind()
        Try
            ' The R >= 0 test below treats a negative row as no match, so the current selection is
            ' left as it is.
            Dim R As Integer = -1
            Dim C As Integer = -1

            Select Case Me.ActiveControl.Name
                Case "txtMaNhanVien"
                    fps.Search(0, txtMaNhanVien.Text, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 0, R, C)
                Case "txtHoTen"
                    fps.Search(0, txtHoTen.Text, False, False, True, False, 0, 1, fps_Sheet1.RowCount - 1, 1, R, C)
                Case "txtChucVu"
                    fps.Search(0, txtChucVu.Text, False, False, True, False, 0, 2, fps_Sheet1.RowCount - 1, 2, R, C)
                Case "txtPhongban"
                    fps.Search(0, txtPhongban.Text, False, False, True, False, 0, 3, fps_Sheet1.RowCount - 1, 3, R, C)
            End Select

            If R >= 0 Then
                With fps_Sheet1
                    ' Highlights the found row and scrolls it into view so that btnSelect_Click
                    ' picks it up through ActiveRowIndex.
                    .SetActiveCell(R, .ColumnCount - 1)
                    .AddSelection(R, 0, 1, .ColumnCount - 1)
                    fps.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Left)
                End With
            End If

        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            If fps_Sheet1.SelectionCount > 0 Then
                ' Reads the hidden ID column of the active row. A non-numeric value throws, and
                ' the Catch then resets the ID to 0.
                NhanVienID = CInt(fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 4).ToString())
            Else
                NhanVienID = 0
            End If

            Me.Close()
        Catch ex As Exception
            clsCommon.uError(ex.Message)
            NhanVienID = 0
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' Double-clicking a cell behaves exactly like pressing Select.
        btnSelect_Click(sender, e)
    End Sub

    Private Sub frmView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes without touching NhanVienID, so it keeps its last value, which is 0 unless
        ' a selection was made earlier.
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.Enter Then btnSelect.PerformClick()
    End Sub
#End Region

#Region "Buttons Events"

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

#End Region

    Private Sub frmEmloyViewer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Recomputes the column widths and text box widths after every resize.
        ColWidth()
    End Sub

    Private Sub chkShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAll.CheckedChanged
        ' Unchecking the box does not reload, so the full list stays shown until the form is
        ' reopened.
        If chkShowAll.Checked = True Then
            LoadDataAll()
        End If
    End Sub
End Class
