' Lists rows of tblTC_Xe joined to their agent in tblRC_Agents in a FarPoint Spread grid, filtered
' by the agent combo and several text boxes. Every refresh goes through btnTimKiem_Click, which
' builds a WHERE fragment and hands it to LoadData; LoadData queries, binds, resizes columns and
' re-evaluates the buttons. Permission flags read in the Load handler gate the buttons, and bload
' keeps combo changes from searching before Load finishes. frmThemSua is opened with -1 or an
' existing ID, and the grid is reloaded afterwards.
Imports System.Data
Imports System.Data.SqlClient
Imports obvezo.langSettings
Imports obvezo.DAL
Imports FarPoint.Win.Spread

Public Class frmDM_Xe

  ''' <summary>
  ''' AgentCode is inserted as-is after "CODE in " when the combo is filled, so it must keep the
  ''' parenthesized, quoted list form of its default.
  ''' </summary>
  Public Sub New(Optional ByVal UserName As String = "ADMIN", Optional ByVal FunctionCode As String = "08.04", Optional ByVal AgentCode As String = "('STA','ALS')")
    MyBase.New()
    'This call is required by the Windows Form Designer.
    InitializeComponent()
    'Add any initialization after the InitializeComponent() call
    strUserName = UserName
    strFunctionCode = FunctionCode
    strAgentCode = AgentCode
  End Sub

#Region " Khai bao bien"
  Private strUserName As String
  Private strAgentCode As String
  Private strFunctionCode As String
  ''' <summary>
  ''' Filled in the Load handler from fcnQuyenThem, fcnQuyenSua and fcnQuyenXoa; prcSetting combines
  ''' them with the grid state.
  ''' </summary>
  Private bThem, bSua, bxoa As Boolean
  ''' <summary>
  ''' Stays False until Load completes, so SelectedIndexChanged raised while the combo is being
  ''' filled does not trigger a search.
  ''' </summary>
  Private bload As Boolean = False
#End Region

  Private Sub prcSetting()
    Try

      btnThem.Enabled = bThem
      ' And evaluates every operand, so GetValue runs even when RowCount is 0; any exception goes
      ' to uError and leaves the previous Enabled state.
      btnSua.Enabled = bSua And fps_Sheet1.RowCount > 0 And fps_Sheet1.SelectionCount > 0 And fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0) <> ""
      btnXoa.Enabled = bxoa And fps_Sheet1.RowCount > 0 And fps_Sheet1.SelectionCount > 0 And fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 0) <> ""
    Catch ex As Exception
      uError("DM_Xe.prcSetting : " & ex.Message)
    End Try
  End Sub
  Private Sub ColWidth()
    Try

      Dim iWidth As Integer
      ' Row header plus 20 pixels are reserved, and the rest is split into 18 parts weighted
      ' 4,2,3,2,1,2,4. Example: 938 wide with an 18 header gives 900, so column 0 gets 200 and
      ' column 4 gets 50.
      iWidth = fps.Width - fps_Sheet1.RowHeader.Columns(0).Width - 20
      fps_Sheet1.Columns(0).Width = iWidth / 18 * 4
      fps_Sheet1.Columns(1).Width = iWidth / 18 * 2
      fps_Sheet1.Columns(2).Width = iWidth / 18 * 3
      fps_Sheet1.Columns(3).Width = iWidth / 18 * 2
      fps_Sheet1.Columns(4).Width = iWidth / 18 * 1
      fps_Sheet1.Columns(5).Width = iWidth / 18 * 2
      fps_Sheet1.Columns(6).Width = iWidth / 18 * 4
      ' Column 7 holds tblTC_Xe.ID; zero width hides it while btnSua and btnXoa still read it.
      fps_Sheet1.Columns(7).Width = 0
    Catch ex As Exception
      uError("DM_Xe.ColWidth : " & ex.Message)
    End Try
  End Sub
  Private Sub TempsLoad()
    btnTimKiem_Click(Nothing, Nothing)
  End Sub
  Private Sub LoadData(ByVal strDK As String)
    Dim DT As New clsDAL("SQLSERVER")
    Dim ds As DataSet = New DataSet
    Try
      ' SELECT order fixes the grid indexes used elsewhere (0 NAME, 2 TENXE, 7 ID), and strDK must
      ' start with " AND" because it is appended to the WHERE clause.
      Dim sSQL As String = "SELECT NAME,NGAY,TENXE,LOAI,SOCHO,GIA,GHICHU,tblTC_Xe.ID FROM tblTC_Xe,tblRC_Agents WHERE tblTC_Xe.Agent_Code = tblRC_Agents.CODE "
      sSQL &= strDK
      ds = DT.fcnExecQuery(sSQL, "tbl")
      fps.DataSource = ds

      ' Widths and button state are recomputed for the newly bound rows.
      ColWidth()
      prcSetting()
    Catch ex As Exception
      uError("DM_Xe.LoadData : " & ex.Message)
    Finally
      DT = Nothing : ds = Nothing
    End Try
  End Sub

  Private Sub frmDM_Xe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try


      subLoadComboData(cboTKDaiLy, "CODE", "NAME", "tblRC_Agents", "CODE in " & strAgentCode)
      bThem = fcnQuyenThem(strUserName, strFunctionCode)
      bSua = fcnQuyenSua(strUserName, strFunctionCode)
      bxoa = fcnQuyenXoa(strUserName, strFunctionCode)

      ' Permission flags are set first so that prcSetting, called inside LoadData, sees them.
      LoadData(" AND Agent_Code =N'" & Convert.ToString(cboTKDaiLy.SelectedValue).Replace("'", "''") & "'")
      ' An unchecked date means btnTimKiem_Click adds no date condition.
      dtNgay.Checked = False
      fps_Sheet1.Columns(-1).AllowAutoSort = True
      bload = True
    Catch ex As Exception
      uError("frmDM_Xe_Load : " & ex.Message)
    End Try
  End Sub

  Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
    Me.Close()
  End Sub

  Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
    Try
      Dim frmThem As New frmThemSua(-1, strAgentCode)
      frmThem.Text = "Thêm mới thông tin Xe"
      ' The save event reruns the search with the current filters.
      AddHandler frmThem.save, AddressOf TempsLoad
      frmThem.ShowDialog()
      frmThem.Dispose()
    Catch ex As Exception
      uError("Them_Click : " & ex.Message)
    End Try
  End Sub

  Private Sub fps_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps.SelectionChanged
    prcSetting()
  End Sub

  Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
    Try


      ' ID comes from the hidden column 7 of the active row.
      Dim intID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 7)
      Dim frmSua As New frmThemSua(intID, strAgentCode)
      frmSua.Text = "Sửa thông tin xe"
      frmSua.ShowDialog()
      frmSua.Dispose()
      btnTimKiem.PerformClick()
    Catch ex As Exception
      uError("Sua_Click : " & ex.Message)
    End Try
  End Sub


  Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
    Try
      Dim DM As clsTC_Xe
      Dim str As String = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 2)
      ' The prompt shows TENXE; the grid reloads and the message appears only when Delete returns
      ' True.
      If uQuestionYesNo("Bạn có muốn xóa xe [ " & str & " ] đi không") = DialogResult.Yes Then
        Dim intID As Integer = fps_Sheet1.GetValue(fps_Sheet1.ActiveRowIndex, 7)
        DM = New clsTC_Xe(intID, "tblTC_Xe")
        If DM.Delete(Nothing, "") Then
          btnTimKiem.PerformClick()
          uMsgboxInfo("Xóa thành công")
        End If
        DM = Nothing
      End If
    Catch ex As Exception
      uError("Xoa_Click : " & ex.Message)
    End Try
  End Sub

  Private Sub btnTimKiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimKiem.Click
    Try
      Dim strDK As String
      ' The agent condition always comes first; numeric bounds apply only when IsNumeric passes,
      ' and invariant culture writes a dot, so a parsed 1500.5 becomes "1500.5".
      strDK = " AND Agent_Code ='" & Convert.ToString(cboTKDaiLy.SelectedValue).Replace("'", "''") & "'"
      If txtGhiChu.Text.Trim <> "" Then
        strDK &= " AND GHICHU LIKE N'%" & txtGhiChu.Text.Replace("'", "''") & "%'"
      End If

      If txtGiaTu.Text.Trim <> "" And IsNumeric(txtGiaTu.Text) Then
        strDK &= " AND GIA >=" & CDec(txtGiaTu.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
      End If
      If txtGiaDen.Text.Trim <> "" And IsNumeric(txtGiaDen.Text) Then
        strDK &= " AND GIA <=" & CDec(txtGiaDen.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
      End If
      If txtLoaiXe.Text.Trim <> "" Then
        strDK &= " AND LOAI LIKE N'%" & txtLoaiXe.Text.Replace("'", "''") & "%'"
      End If
      If txtTen.Text.Trim <> "" Then
        strDK &= " AND TENXE LIKE N'%" & txtTen.Text.Replace("'", "''") & "%'"
      End If
      If txtSoGhe.Text.Trim <> "" And IsNumeric(txtSoGhe.Text) Then
        strDK &= " AND SOCHO =" & CInt(txtSoGhe.Text)
      End If
      If dtNgay.Checked Then
        ' Both sides use style 103, dd/MM/yyyy, so only the calendar day is compared.
        strDK &= " AND Convert(datetime,NGAY,103) = convert(datetime,'" & Format(dtNgay.Value.Date, "dd/MM/yyyy") & "',103)"
      End If
      LoadData(strDK)
    Catch ex As Exception
      uMsgboxInfo("TimKiem_Click : " & ex.Message)
    End Try
  End Sub

  Private Sub frmDM_Xe_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
    ColWidth()
  End Sub
  Private Sub fps_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles fps.CellDoubleClick
    ' PerformClick has no effect on a disabled button, so double-click respects the same
    ' conditions as btnSua.
    btnSua.PerformClick()
  End Sub

  Private Sub cboTKDaiLy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTKDaiLy.SelectedIndexChanged
    If bload Then
      btnTimKiem.PerformClick()
    End If
  End Sub

  ''' <summary>
  ''' Each key release in any of these six boxes reruns the full query.
  ''' </summary>
  Private Sub txtTen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGiaTu.KeyUp, txtGiaDen.KeyUp, txtLoaiXe.KeyUp, txtTen.KeyUp, txtSoGhe.KeyUp, txtGhiChu.KeyUp
    btnTimKiem.PerformClick()
  End Sub
End Class
