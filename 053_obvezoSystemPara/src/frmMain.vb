' Shows the system parameters of one agent in a spreadsheet grid and writes their values back.
' Loading fills the agent combo from the agent codes passed to the constructor, sets cLoad, then
' calls Check_Status, which queries tblHT_Parameter for the selected agent and binds the result to
' the grid. Each later agent change reloads the grid through Check_Status, and the save button
' writes every grid row back for the selected agent.
Imports obvezo.DAL
Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Agent_code is appended right after "CODE IN ", so it must be a parenthesized, quoted SQL
    ''' list such as the default.
    ''' </summary>
    Public Sub New(Optional ByVal Agent_code As String = "('ALS')", Optional ByVal UserName As String = "USER01", Optional ByVal FunctionCode As String = "03.04")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        '
        'Add any constructor code after InitializeComponent call
        agentcode = Agent_code
        strFunctionCode = FunctionCode
        strUserName = UserName
    End Sub

    Dim agentcode As String
    Dim cLoad As Boolean
    Dim strFunctionCode As String
    Dim strUserName As String

#Region "Load and Display menu"
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call clsCommon.subLoadComboData(cbDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE IN " & agentcode)
            ' Check_Status queries only when cLoad is True, so selection changes raised before
            ' this point do not query.
            cLoad = True
            Call Check_Status()
            btnghi.Enabled = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Form load error : " & ex.Message)
        End Try
    End Sub
#End Region

    Private Sub ColWidth_Header()
        With fps_Sheet1
            ' The grid width minus the row header and a 21-pixel margin is split 2/8, 5/8 and 1/8.
            ' For example, 800 pixels gives 200, 500 and 100.
            Dim xWidth As Integer = CInt(fps.Width - .RowHeader.Columns(0).Width - 21)
            .Columns(0).Width = (xWidth / 8) * 2
            .Columns(1).Width = (xWidth / 8) * 5
            .Columns(2).Width = (xWidth / 8)
        End With
    End Sub
    Private Sub Check_Status()
        Dim l_sqlstr As String
        Dim DT As New clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            If cLoad Then
                ' Doubling apostrophes keeps the agent code inside the SQL string literal.
                l_sqlstr = "Select Para_code, Para_Name, Para_Value from tblHT_Parameter Where AGENT_CODE='" & Replace(CStr(cbDaiLy.SelectedValue), "'", "''") & "'"
                ds = DT.fcnExecQuery(l_sqlstr, "tbl")
                If ds.Tables(0).Rows.Count > 0 Then
                    fps.DataSource = ds
                Else
                    ' With no rows, the grid is emptied so it does not keep the previous agent's
                    ' parameters.
                    fps_Sheet1.RowCount = 0
                End If
            End If

            Call ColWidth_Header()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("Set check status error: " & ex.Message)
        Finally
            ds = Nothing
            DT = Nothing
        End Try
    End Sub

    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnghi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnghi.Click
        Dim DT As New clsDAL("SQLSERVER")
        Dim dem As Integer = 0
        Try
            Dim l_sqlstr As String
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Each row from 0 to RowCount-1 is updated once. With zero rows nothing is written,
            ' but the success message still shows and the form closes.
            Do Until dem > fps_Sheet1.RowCount - 1
                ' Column 2 becomes a number through CInt, and SQL Server's convert to bit maps any
                ' nonzero value to 1. Column 0 supplies the parameter code used in the key.
                l_sqlstr = "UPDATE tblHT_Parameter SET PARA_VALUE =convert(bit," + CStr(CInt(fps_Sheet1.GetValue(dem, 2))) + ") WHERE AGENT_CODE='" & Replace(CStr(cbDaiLy.SelectedValue), "'", "''") & "' and PARA_CODE='" & Replace(CStr(fps_Sheet1.GetText(dem, 0)), "'", "''") & "'"
                DT.fcnExecNonQuery(l_sqlstr)
                dem = dem + 1
            Loop
            System.Windows.Forms.Cursor.Current = Cursors.Default
            clsCommon.uMsgboxInfo("Ghi dữ liệu thành công!")
            Me.Close()
        Catch ex As Exception
            clsCommon.uMsgboxInfo("btnGhi error: " & ex.Message)
        Finally
            DT = Nothing
        End Try
    End Sub

    Private Sub cbDaiLy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDaiLy.SelectedIndexChanged
        Call Check_Status()
    End Sub
End Class
