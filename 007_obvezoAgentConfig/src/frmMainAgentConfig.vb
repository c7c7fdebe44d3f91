Imports obvezo.DAL
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model

Partial Public Class frmMainAgentConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The defaults let the form open with no arguments. AgentCode is used unchanged after " CODE
    ''' IN " in Load, so it must already be a parenthesised, quoted list: "('HYV')" gives the filter
    ''' " CODE IN ('HYV')".
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "DEMOUSER", _
                Optional ByVal FunctionCode As String = "08.06", _
                Optional ByVal AgentCode As String = "('HYV')", _
                Optional ByVal Client As String = "Client")
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The four values are only stored here. Nothing reads them until the Load handler runs.
        Me.strUserName = UserName
        Me.strFunctionCode = FunctionCode
        Me.strClient = Client
        Me.strAgentCode = AgentCode

    End Sub

    ''' <summary>
    ''' The Load handler trims strClient and upper-cases it, then compares it with "CLIENT" or
    ''' "SERVER" to pick the mode.
    ''' </summary>
    Private strUserName, strFunctionCode, strClient, strAgentCode As String
    ''' <summary>
    ''' These flags are read once in Load and stay fixed for the life of the form. prcSetting
    ''' combines them with the grid state to decide whether btnSua and btnXoa are enabled.
    ''' </summary>
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean

#Region "Form Events"

    Private Sub frmMainAgentConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            blnThem = clsRight.fcnQuyenThem(Me.strUserName, Me.strFunctionCode)
            blnSua = clsRight.fcnQuyenSua(Me.strUserName, Me.strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(Me.strUserName, Me.strFunctionCode)
            ' Client mode hides btnThem, btnXoa and btnConfig and limits the grid to strAgentCode.
            ' Server mode sets no filter, so strDieuKien stays "", and shows the buttons according
            ' to the permission flags. Any other value keeps the designer defaults and loads with
            ' an empty filter.
            If Me.strClient.Trim.ToUpper = "CLIENT" Then
                btnThem.Visible = False : btnXoa.Visible = False
                btnConfig.Visible = False
                fps_Sheet1.OperationMode = OperationMode.RowMode
                strDieuKien = " CODE IN " & Me.strAgentCode
            ElseIf Me.strClient.Trim.ToUpper = "SERVER" Then
                btnThem.Visible = blnThem : btnSua.Visible = blnSua
                btnXoa.Visible = blnXoa
                fps_Sheet1.OperationMode = OperationMode.Normal
            End If
            Me.LoadAgents(strDieuKien)
            Me.ColWidth()
        Catch ex As Exception
            clsCommon.uError("FormLoad: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputing the widths on resize keeps the columns and the search boxes above them the same
    ''' width as the grid.
    ''' </summary>
    Private Sub frmMainAgentConfig_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.ColWidth()
    End Sub

#End Region

#Region "Button Click Event"

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The editor is opened with ID 0, while btnSua passes the selected row's ID. After the dialog
    ''' closes, the grid is reloaded with the current filter whatever the user did in it.
    ''' </summary>
    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Dim frmAddNew As New frmAddNew(0, Me.strUserName)
        Try
            frmAddNew.ShowDialog()
            frmAddNew.Dispose()
            Me.LoadAgents(strDieuKien)
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try

    End Sub

    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        Try
            ' Column 7 holds the record ID and is hidden because ColWidth sets its width to 0.
            ' Column 0 holds the agent code and column 1 the name.
            Dim ID As Integer = CInt(Me.fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 7))
            Dim strAgName As String = Me.fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1)
            Dim strAgCode As String, oDAL As clsDAL
            strAgCode = Me.fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 0)
            ' Doubling single quotes stops an apostrophe in the code from ending the N'' literal.
            ' If any row in tblRC_Receipts uses this AgentCode, the delete is refused before the
            ' user is asked to confirm.
            Dim strQuery As String = " SELECT * FROM tblRC_Receipts WHERE AgentCode =N'" & strAgCode.Replace("'", "''") & "'"
            Dim oDs As New DataSet
            oDAL = New clsDAL("SQLSERVER")
            oDs = oDAL.fcnExecQuery(strQuery, "tbl")
            If oDs.Tables(0).Rows.Count > 0 Then
                clsCommon.uMsgboxInfo("Có dữ liệu liên quan! Không thể xóa")
                Exit Sub
            End If
            If clsCommon.uQuestionYesNo("Bạn có muốn xoá đại lí [" & strAgName & "] không?") = DialogResult.Yes Then
                'Delete:
                Dim boj As New clsRC_Agents(ID, "RC_Agents")

                If boj.Delete(Nothing, "") Then
                    clsCommon.uMsgboxInfo("Xoá dữ liệu thành công!")
                    'LoadData
                    Me.LoadAgents(strDieuKien)
                Else
                    clsCommon.uError("Không xoá được dữ liệu!")
                End If
                ' Button state is refreshed after every confirmed delete attempt, whether it
                ' succeeded or failed.
                prcSetting()
            End If
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnXoa_Click:: " & ex.Message)
        End Try
    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try
            ' The wait cursor covers reading the ID and building the editor. It is reset before
            ' the modal dialog opens so the user gets a normal cursor in the editor.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim ID As Integer = CInt(Me.fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 7))

            Dim frmAddNew As New frmAddNew(ID, Me.strUserName)
            frmAddNew.Text = "Sửa thông tin Đại lý"
            ' The code box is disabled, so the agent code cannot be changed through this path.
            frmAddNew.txtCode.Enabled = False
            System.Windows.Forms.Cursor.Current = Cursors.Default
            frmAddNew.ShowDialog()
            frmAddNew.Dispose()
            Me.LoadAgents(strDieuKien)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnSua_Click:: " & ex.Message)
        End Try

    End Sub

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' LoadAgents uses this filter on every reload. Only client mode sets it, so reloads after add,
    ''' edit or delete keep the same row restriction.
    ''' </summary>
    Private strDieuKien As String = ""


    ''' <summary>
    ''' The usable width is split into ninths: column 1 gets three and columns 0 and 2 to 6 get one
    ''' each. For example, a grid 940 wide with a 20-wide row header gives iW = 900, so column 1 is
    ''' 300 and the others are 100. The search boxes are then sized to match columns 0 to 5, so each
    ''' one sits over its own column.
    ''' </summary>
    Private Sub ColWidth()
        With fps_Sheet1
            Dim iW As Integer = fps.Width - .RowHeader.Columns(0).Width - 20
            .Columns(0).Width = iW / 9 * 1
            .Columns(1).Width = iW / 9 * 3
            .Columns(2).Width = iW / 9 * 1
            .Columns(3).Width = iW / 9 * 1
            .Columns(4).Width = iW / 9 * 1
            .Columns(5).Width = iW / 9 * 1
            .Columns(6).Width = iW / 9 * 1
            .Columns(7).Width = 0
            lblFree.Width = .RowHeader.Columns(0).Width
            txtMaDL.Width = .Columns(0).Width - 2
            txtTenDL.Width = .Columns(1).Width
            txtMaDLCha.Width = .Columns(2).Width
            txtKieuDL.Width = .Columns(3).Width
            txtMaIATA.Width = .Columns(4).Width
            txtMaTP.Width = .Columns(5).Width
        End With

    End Sub

    Private Sub Ctl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTenDL.TextChanged, txtMaIATA.TextChanged, txtMaDLCha.TextChanged, txtMaDL.TextChanged, txtKieuDL.TextChanged, txtMaTP.TextChanged
        subFind()
    End Sub

    ''' <summary>
    ''' The column to search comes from the name of the focused control, not from sender, and box n
    ''' searches column n from row 0 to the last row. If no match is found, or focus is on some
    ''' other control, intR stays -1 and the selection is left as it was.
    ''' </summary>
    Private Sub subFind()
        Try
            Dim intR As Integer = -1
            Dim intC As Integer = -1
            Dim strC As String = Me.ActiveControl.Name
            If strC = "txtMaDL" Then
                fps.Search(0, txtMaDL.Text, False, False, True, False, 0, 0, fps_Sheet1.RowCount - 1, 0, intR, intC)
            ElseIf strC = "txtTenDL" Then
                fps.Search(0, txtTenDL.Text, False, False, True, False, 0, 1, fps_Sheet1.RowCount - 1, 1, intR, intC)
            ElseIf strC = "txtMaDLCha" Then
                fps.Search(0, txtMaDLCha.Text, False, False, True, False, 0, 2, fps_Sheet1.RowCount - 1, 2, intR, intC)
            ElseIf strC = "txtKieuDL" Then
                fps.Search(0, txtKieuDL.Text, False, False, True, False, 0, 3, fps_Sheet1.RowCount - 1, 3, intR, intC)
            ElseIf strC = "txtMaIATA" Then
                fps.Search(0, txtMaIATA.Text, False, False, True, False, 0, 4, fps_Sheet1.RowCount - 1, 4, intR, intC)
            ElseIf strC = "txtMaTP" Then
                fps.Search(0, txtMaTP.Text, False, False, True, False, 0, 5, fps_Sheet1.RowCount - 1, 5, intR, intC)
            End If
            If intR >= 0 Then
                With fps_Sheet1
                    ' On a match, the active cell moves to the last column of the found row. That
                    ' whole row is added to the selection and scrolled into view.
                    .SetActiveCell(intR, .ColumnCount - 1)
                    .AddSelection(intR, 0, 1, .ColumnCount - 1)
                    fps.ShowActiveCell(VerticalPosition.Bottom, HorizontalPosition.Nearest)
                End With
            End If
            prcSetting()
        Catch ex As Exception
            MsgBox(ex.Message, 16, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Edit and delete are enabled only when all of these hold: the active row has a non-blank name
    ''' in column 1, the grid has rows, something is selected, and the user has the matching
    ''' permission flag.
    ''' </summary>
    Private Sub prcSetting()
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim strR As String = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 1).Trim()
            If strR <> "" Then
                btnSua.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps_Sheet1.Rows.Count > 0 And fps_Sheet1.SelectionCount > 0 And blnXoa
                System.Windows.Forms.Cursor.Current = Cursors.Default
            Else
                btnSua.Enabled = False
                btnXoa.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 16, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter shadows the field of the same name. Every caller passes the field. After the
    ''' new data is bound, button state is worked out again for it.
    ''' </summary>
    Private Sub LoadAgents(ByVal strDieuKien As String)
        Try
            Me.fps.DataSource = clsAgentConfigBUS.LoadData(strDieuKien)
            prcSetting()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("LoadData:: " & ex.Message)
        End Try
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        ' PerformClick raises Click only when the button can be selected. A double-click therefore
        ' opens the editor only when btnSua is visible and enabled.
        Me.btnSua.PerformClick()
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        Me.prcSetting()
    End Sub

    ''' <summary>
    ''' The codes in column 0 of rows whose column 6 value equals 1 are collected into the same
    ''' parenthesised form that Load places after CODE IN. For example, two marked rows A01 and B02
    ''' give " ('A01','B02')". The list is encrypted with clsAlgorithm and written to a file.
    ''' </summary>
    Private Sub btnConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfig.Click
        Dim intSelRows As Integer
        Dim strStart, strEnd, strSecretCode As String, oAlg As New clsAlgorithm
        strStart = ""
        strSecretCode = ""
        strEnd = ""
        Try
            With fps_Sheet1
                For intSelRows = 0 To .RowCount - 1
                    ' An empty cell does not equal 1, so rows with nothing in column 6 are
                    ' skipped.
                    If .GetValue(intSelRows, 6) = 1 Then
                        If strStart = "" Then
                            strStart = "'" & .GetValue(intSelRows, 0).ToString & "'"
                        Else
                            strStart = strStart & ",'" & .GetValue(intSelRows, 0).ToString & "'"
                        End If
                    End If
                Next
            End With
            If strStart = "" Then
                clsCommon.uMsgboxInfo("Không có Đại lý nào được chọn!")
                Exit Sub
            Else
                strStart = " (" & strStart & ")"
            End If
            ' The name entered here is appended to the application base directory with an ".id"
            ' extension. The default "ABCsys" becomes BaseDirectory & "ABCsys.id".
            strEnd = InputBox("Nhập tên file cần tạo", "Tạo file agent_code", "ABCsys")
            strSecretCode = oAlg.EncryptString(strStart)
            If oAlg.FileWriter(AppDomain.CurrentDomain.BaseDirectory & strEnd & ".id", strSecretCode) Then
                clsCommon.uMsgboxInfo("Tạo file thành công!")
            Else
                clsCommon.uError("Không tạo được file!")
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub
#End Region


End Class
