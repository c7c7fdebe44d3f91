''' <summary>
''' Lists the reports the current user may open and launches the chosen one. On load, a query
''' follows the user to their permission groups and on to those groups' reports, fills the sheet,
''' sizes its columns and sets the Display button. Selection changes re-check the button. A
''' double-click or Display reads the hidden DLL name in the active row and hands it to
''' clsMakeRerence with the agent code and user name.
''' </summary>
Public Class frmDSBC

    ''' <summary>
    ''' Called with no arguments, the form falls back to these agent code and user name defaults.
    ''' </summary>
    Public Sub New(Optional ByVal AgentCode As String = "('HYV')", Optional ByVal UserName As String = "user01")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        strAgentCode = AgentCode
        StrUserName = UserName
    End Sub

#Region " Code tự sửa"
    Private sInitialPath As String
    Private sFileName As String
    Dim strAgentCode As String
    Dim StrUserName As String
#End Region

    Private Sub prcShow()
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim o As New clsMakeRerence
            Dim sName As String
            Dim sPath As String = AppDomain.CurrentDomain.BaseDirectory
            ' Column 3 holds TENFILEDLL, the fourth selected column, which prcSpreadResize hides.
            sName = fps_Sheet1.GetText(fps_Sheet1.ActiveRowIndex, 3)
            o.DllName = sName
            o.Path = sPath
            ' The inner catch reports a DLL load or form failure, so the cursor is still reset
            ' below.
            Try
                o.CallDLL(strAgentCode, StrUserName)
            Catch ex As Exception
                clsCommon.uError("prcShow: " & ex.Message)
            End Try
            o = Nothing
            Windows.Forms.Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("prcShow: " & ex.Message)
        End Try
    End Sub

    Private Sub prcSettingToolbar()
        Try
            ' And evaluates all three tests. The button is enabled only when rows exist, something
            ' is selected and an active row is set.
            btnDisplay.Enabled = fps_Sheet1.RowCount > 0 And fps_Sheet1.SelectionCount > 0 And fps_Sheet1.ActiveRowIndex >= 0
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub LoadData()
        Dim dal As New clsDAL("SQLSERVER")
        Try
            ' Single quotes in the user name are doubled so the name stays one SQL string literal.
            Dim strSql As String = "SELECT MABAOCAO, TENBAOCAO, MOTA, TENFILEDLL, ID FROM TBLHT_BAOCAO " & _
                " WHERE ID IN (SELECT BAOCAOID FROM TBLHT_NHOM_BAOCAO  " & _
                vbTab & vbTab & "WHERE NHOMQUYENID IN (SELECT NHOMQUYENID FROM TBLHT_ND_QUYEN  " & _
                vbTab & vbTab & vbTab & vbTab & vbTab & "WHERE NGUOIDUNGID IN (SELECT ID FROM TBLHT_NGUOIDUNG  " & _
                vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WHERE TEN='" & Replace(StrUserName, "'", "''") & "'))) ORDER BY MABAOCAO"

            fps_Sheet1.DataSource = dal.fcnExecQuery(strSql, "tbl")
            prcSpreadResize()
            prcSettingToolbar()

        Catch ex As Exception
            MsgBox(ex.Message, 16, Text)
        End Try
    End Sub


    Private Sub frmDSBC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
        Catch ex As Exception
            MsgBox(ex.Message, 16, Text)
        End Try
    End Sub

    Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
        prcSettingToolbar()
    End Sub

    Private Sub prcSpreadResize()
        Try
            ' The width left after the row header and 23 more pixels is split 1:2:3. For example,
            ' a 623-pixel grid with a 40-pixel header leaves 560, giving about 93, 187 and 280.
            ' The DLL name and ID columns get width 0 to hide them.
            Dim nSpreadWidth As Integer = (fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 23)
            With Me.fps_Sheet1
                .SetColumnWidth(0, nSpreadWidth / 6)
                .SetColumnWidth(1, (nSpreadWidth / 6) * 2)
                .SetColumnWidth(2, (nSpreadWidth / 6) * 3)
                .SetColumnWidth(3, 0)
                .SetColumnWidth(4, 0)
            End With
        Catch ex As Exception
            clsCommon.uError(ex.Message)
        End Try
    End Sub

    Private Sub fps_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles fps.Resize
        prcSpreadResize()
    End Sub

    Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
        prcShow()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        prcShow()
    End Sub

End Class
