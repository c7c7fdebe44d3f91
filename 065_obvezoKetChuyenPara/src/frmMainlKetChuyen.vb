' Maintains KC parameter records for the agents offered in cboDaily. Each record is a header row
' (type code, name, formula, debit and credit accounts for negative and positive results, and a
' voucher prefix) plus detail rows, each with an account and two debit/credit sides. The upper
' grid fps2 lists the headers for the selected agent. Picking a row fills the text boxes and the
' lower grid fps1 through LoadKTKC_PARAData. Them or Sua sets blnThemmoi and enables Ghi, which
' validates the form, writes the header and then each filled detail row, and reloads the list.
Imports obvezo.DAL

Public Class frmMainlKetChuyen
    Inherits System.Windows.Forms.Form
#Region " Proc Level Declarations "
    ''' <summary>
    ''' The user name and function code are passed to clsRight in Load to get the add, edit and
    ''' delete rights. strAgentCode only restricts which agents the combo offers.
    ''' </summary>
    Private strUserName As String
    Private strFunctionCode As String
    Private strAgentCode As String
    ''' <summary>
    ''' Rights read once in Load. Button states are rebuilt from them after selection changes and
    ''' saves.
    ''' </summary>
    Private blnThem As Boolean
    Private blnSua As Boolean
    Private blnXoa As Boolean
    Private blnGhi As Boolean
    Private blnHuy As Boolean
    ''' <summary>
    ''' True after Them, False after Sua. Ghi reads it to choose between inserting a new header and
    ''' updating the selected one.
    ''' </summary>
    Dim blnThemmoi As Boolean = False
    Dim strLoaiKC As String = ""
#End Region
    ''' <summary>
    ''' AgentCode is pasted after " CODE IN " when the combo is filled, so it must be a
    ''' parenthesized quoted list. For example, "('A','B')" gives " CODE IN ('A','B')".
    ''' </summary>
    Public Sub New(Optional ByVal UserName As String = "ADMIN", Optional ByVal FunctionCode As String = "07.10", Optional ByVal AgentCode As String = "('HYV')")
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        strUserName = UserName
        strFunctionCode = FunctionCode
        strAgentCode = AgentCode
    End Sub
    ' Constants ----------------------------------------------------------
    Private Const KTKC_PARA_TABLE As String = "tblKT_KC_Para"
    ''' <summary>
    ''' These table names are handed to the record objects through the constructor or sTenBang
    ''' before any Update.
    ''' </summary>
    Private Const KTCK_PARA_DE_TABLE As String = "tblKT_KC_Para_Detail"

    ' Events -------------------------------------------------------------
    Public Event Save()

    ''' <summary>
    ''' Built once in Load and shown in RichTextBox1 as input guidance.
    ''' </summary>
    Private strHelp As String = ""

    '----------------------------------------------------------------------
    Private Sub frmMainlKetChuyen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            'Fill Permission
            blnThem = clsRight.fcnQuyenThem(strUserName, strFunctionCode)
            ' The results are kept in fields so later handlers can combine them with the row and
            ' selection state without asking again.
            blnSua = clsRight.fcnQuyenSua(strUserName, strFunctionCode)
            blnXoa = clsRight.fcnQuyenXoa(strUserName, strFunctionCode)
            btnThem.Enabled = blnThem
            ' fps2 is checked before LoadKTKC_PARA fills it. prcSetting, inside that call, sets
            ' Sua and Xoa again from the real selection.
            btnSua.Enabled = blnSua And fps2_Sheet1.RowCount > 0
            btnXoa.Enabled = blnXoa And fps2_Sheet1.RowCount > 0
            fps2.Sheets(0).Columns(-1).AllowAutoSort = True

            ' The combo must be filled before LoadKTKC_PARA, whose query reads
            ' cboDaily.SelectedValue. If no agent matches the list, SelectedValue is Nothing and
            ' the ToString call there throws into that method's Catch.
            clsCommon.subLoadComboData(cboDaily, "CODE", "NAME", "tblRC_Agents", " CODE IN " & strAgentCode)

            ' Neither flag is assigned before this point, so Ghi and Huy start disabled until Them
            ' or Sua enables them.
            btnGhi.Enabled = blnGhi
            btnHuy.Enabled = blnHuy
            LoadKTKC_PARA()
            Cursor.Current = Cursors.Default

            ' The help text says the sign of the formula result KQ picks the Am_ or Duong_
            ' accounts. It also says an account's + or − sign in the formula decides whether the
            ' detail sides are N/C or C/N.
            strHelp += "CÁCH NHẬP DỮ LIỆU NHƯ SAU" & vbNewLine
            strHelp += "--(KQ=Công thức/ VD; KQ=511+515-521-642+711)---" & vbNewLine
            strHelp += "1. Phần chính" & vbNewLine
            strHelp += " -->Am_TKN: TK nợ khi KQ<0" & vbNewLine
            strHelp += " -->Am_TKC: TK có khi KQ<0" & vbNewLine
            strHelp += " -->Duong_TKC: TK có khi KQ>0" & vbNewLine
            strHelp += " -->Duong_TKC: TK có khi KQ>0" & vbNewLine
            strHelp += " -->Prefix: Tiếp đầu ngữ của chứng từ KC" & vbNewLine
            strHelp += "2. Phần chi tiết" & vbNewLine
            strHelp += " -->Nếu TK mang dấu + thì: Nợ có 1 = N, Nợ có 2 = C" & vbNewLine
            strHelp += " -->Nếu TK mang dấu - thì: Nợ có 1 = C, Nợ có 2 = N"
            RichTextBox1.Text = strHelp

        Catch ex As Exception
            clsCommon.uError("frmMainlKetChuyen_Load: " & ex.Message)
        End Try
    End Sub
#Region " Private Methods "

    ''' <summary>
    ''' Loads the header list into fps2. It then shows the first row's header and details, or
    ''' empties the detail grid, and finally refreshes the button states and column widths.
    ''' </summary>
    Private Sub LoadKTKC_PARA(Optional ByVal DieuKien As String = "")
        Dim objDAL As New clsDAL("SQLSERVER")
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim strSQL As String
            If DieuKien = "" Then
                ' The SELECT order fixes the fps2 columns: LoaiKC is column 0 and ID is column 9.
                ' Other handlers read those columns by index, and ColWidth1 hides columns 2 to 9.
                ' A single quote in the agent code is doubled so the literal stays closed.
                strSQL = "SELECT LoaiKC,TenLoaiKC,CongThuc,Am_TKN,Am_TKC,Duong_TKN,Duong_TKC,Prefix,Agent_Code,ID " & _
                      "FROM tblKT_KC_Para WHERE Agent_Code = N'" & cboDaily.SelectedValue.ToString.Replace("'", "''") & "' " & _
                      "order by LoaiKC "
            Else
                ' DieuKien is appended right after WHERE (1=1), so it must start with AND or OR,
                ' e.g. " AND LoaiKC = N'X'". This branch has no agent filter or ordering unless
                ' DieuKien adds them.
                strSQL = "SELECT LoaiKC,TenLoaiKC,CongThuc,Am_TKN,Am_TKC,Duong_TKN,Duong_TKC,Prefix,Agent_Code,ID " & _
                      "FROM tblKT_KC_Para WHERE (1=1) " & DieuKien
            End If

            fps2.DataSource = objDAL.fcnExecQuery(strSQL, "tbl")
            If fps2_Sheet1.RowCount > 0 Then
                ' These are switched off here and set again by prcSetting further down, once an
                ' active row exists.
                btnSua.Enabled = False
                btnXoa.Enabled = False
                fps2_Sheet1.SetActiveCell(0, 0)
                ' Selects one row and two columns at the top so SelectionCount is above zero.
                ' prcSetting and the edit branch of Ghi both require a selection.
                fps2_Sheet1.AddSelection(0, 0, 1, 2)
                fps2.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
                ' Column 9 gives the header ID and column 0 gives the type code used to fetch the
                ' details.
                LoadKTKC_PARAData(CInt(fps2_Sheet1.GetValue(0, 9)), CStr(fps2_Sheet1.GetValue(0, 0)))
                fps2.Focus()
            Else
                ' Only the detail grid is emptied. The header text boxes keep whatever they showed
                ' before.
                fps1_Sheet1.RowCount = 0
            End If

            ' prcSetting reads the active row, so it runs after the active cell is placed above.
            prcSetting()
            ColWidth1()
            ColWidth2()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadKTKC_PARA: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the header fields from the record built from intID, then loads its detail rows by type
    ''' code.
    ''' </summary>
    Private Sub LoadKTKC_PARAData(ByVal intID As Integer, ByVal LOAI_KC As String)
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim obj As New clsKT_KC_Para(intID, KTKC_PARA_TABLE)
            OutputKTKC_PARAProperties(obj)
            ' The detail query also filters on cboDaily.SelectedValue, so it runs after
            ' OutputKTKC_PARAProperties has passed the record's agent to fcnComboIndex.
            LoadKTKC_PARA_DETAIL(LOAI_KC)
            obj = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadDuDKData: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies one header record into the combo and text boxes. An exception is reported, and the
    ''' fields already set stay changed.
    ''' </summary>
    Private Sub OutputKTKC_PARAProperties(ByVal objKTKC_PARA As clsKT_KC_Para)
        Try
            clsCommon.fcnComboIndex(cboDaily, objKTKC_PARA.Agent_Code)
            txtLoaiKC.Text = objKTKC_PARA.LoaiKC
            txtPre.Text = objKTKC_PARA.Prefix
            txtTenKC.Text = objKTKC_PARA.TenLoaiKC
            txtCT.Text = objKTKC_PARA.CongThuc
            txtAmTKNo.Text = objKTKC_PARA.Am_TKN
            txtAmTKCo.Text = objKTKC_PARA.Am_TKC
            txtDuongTKNo.Text = objKTKC_PARA.Duong_TKN
            txtDuongTKCo.Text = objKTKC_PARA.Duong_TKC
        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the form for a new header. cboDaily is left as it is, so a new record belongs to
    ''' the agent currently shown.
    ''' </summary>
    Private Sub ClearKTKC_PARAProperties()
        Try
            txtLoaiKC.Text = ""
            txtPre.Text = ""
            txtTenKC.Text = ""
            txtCT.Text = ""
            txtAmTKNo.Text = ""
            txtAmTKCo.Text = ""
            txtDuongTKNo.Text = ""
            txtDuongTKCo.Text = ""

            ' Setting zero first discards the old cells, so the 20 rows that follow are blank and
            ' ready for entry.
            fps1_Sheet1.RowCount = 0
            fps1_Sheet1.RowCount = 20
        Catch ex As Exception
            clsCommon.uError("AssignReceiptProperties: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the form into the header object passed in. It returns False only if an assignment
    ''' throws; the add branch of Ghi then stops.
    ''' </summary>
    Private Function AssignKTKC_PARAProperties(ByRef objKT_KC_PARA As clsKT_KC_Para, _
    ByVal AddNew As Boolean) As Boolean
        Try

            objKT_KC_PARA.Agent_Code = CStr(cboDaily.SelectedValue)
            objKT_KC_PARA.LoaiKC = txtLoaiKC.Text
            objKT_KC_PARA.Prefix = txtPre.Text
            objKT_KC_PARA.TenLoaiKC = txtTenKC.Text
            objKT_KC_PARA.CongThuc = txtCT.Text
            objKT_KC_PARA.Am_TKN = txtAmTKNo.Text
            objKT_KC_PARA.Am_TKC = txtAmTKCo.Text
            objKT_KC_PARA.Duong_TKN = txtDuongTKNo.Text
            objKT_KC_PARA.Duong_TKC = txtDuongTKCo.Text
            Return True
        Catch ex As Exception
            clsCommon.uError("AssignHeaderProperties: " & ex.Message)
            Return False
        End Try
    End Function

    Private Sub LoadKTKC_PARA_DETAIL(ByVal STRLOAI_KC As String)
        Dim strSQL As String
        Dim intIndex As Integer
        Dim objDAL As New clsDAL("SQLSERVER")
        Dim MyDS As New DataSet
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Details are matched by type code and agent. Single quotes are doubled, so a code O'X
            ' becomes N'O''X' in the SQL.
            strSQL = "SELECT LoaiKC,TaiKhoan,NoCo1,NoCo2,ID " & _
                     "FROM tblKT_KC_Para_Detail " & _
                     "WHERE LoaiKC = N'" & STRLOAI_KC.ToString.Replace("'", "''") & "' AND Agent_Code = N'" & CStr(cboDaily.SelectedValue).Replace("'", "''") & "'"
            MyDS = objDAL.fcnExecQuery(strSQL, "tbl")

            With fps1_Sheet1
                .RowCount = 0
                If MyDS.Tables(0).Rows.Count > 0 Then
                    .RowCount = MyDS.Tables(0).Rows.Count
                    For intIndex = 0 To MyDS.Tables(0).Rows.Count - 1
                        ' The columns are written in the order ColWidth2 expects. Columns 0
                        ' (LoaiKC) and 4 (ID) are hidden there, and columns 1 to 3 are the ones
                        ' edited.
                        .SetValue(intIndex, 0, MyDS.Tables(0).Rows(intIndex).Item("LoaiKC").ToString)
                        .SetValue(intIndex, 1, MyDS.Tables(0).Rows(intIndex).Item("TaiKhoan").ToString)
                        .SetValue(intIndex, 2, MyDS.Tables(0).Rows(intIndex).Item("NoCo1"))
                        .SetValue(intIndex, 3, MyDS.Tables(0).Rows(intIndex).Item("NoCo2").ToString)
                        .SetValue(intIndex, 4, MyDS.Tables(0).Rows(intIndex).Item("ID").ToString)
                    Next intIndex

                    ' After a load the sheet has at least 20 rows. Fewer loaded rows leave
                    ' blank rows for entry; more are all kept. When nothing is loaded the If is
                    ' skipped and RowCount stays 0.
                    .RowCount = Math.Max(MyDS.Tables(0).Rows.Count, 20)

                End If
            End With
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            clsCommon.uError("LoadReceiptPayments: " & ex.Message)
        Finally
            objDAL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes one grid row to the detail table at once through Update, but only if its account cell
    ''' has text. LoaiKC comes from txtLoaiKC, not from column 0, and column 4 is not read. An error
    ''' is reported for that row alone, and the caller's loop moves on to the next row.
    ''' </summary>
    Private Sub AssignKTKC_PARA_DETAILProperties(ByRef objKT_KC_PARA_DETAIL As clsKT_KC_Para_Detail, ByVal Row As Integer)
        Try

            If fps1_Sheet1.GetText(Row, 1) <> "" Then
                objKT_KC_PARA_DETAIL.TaiKhoan = "" & fps1_Sheet1.GetText(Row, 1)
                objKT_KC_PARA_DETAIL.NoCo1 = CStr("" & fps1_Sheet1.GetValue(Row, 2))
                objKT_KC_PARA_DETAIL.NoCo2 = CStr("" & fps1_Sheet1.GetValue(Row, 3))
                objKT_KC_PARA_DETAIL.LoaiKC = txtLoaiKC.Text
                objKT_KC_PARA_DETAIL.Agent_Code = CStr(cboDaily.SelectedValue)
                objKT_KC_PARA_DETAIL.Update(Nothing, "")
            End If


        Catch ex As Exception
            clsCommon.uError("AssignLinesProperties: " & ex.Message)
        End Try
    End Sub
#End Region
    Private Sub btnThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    Private Sub btnThem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThem.Click
        Try

            ' Enters add mode: the form is cleared and only Ghi and Huy remain usable.
            blnThemmoi = True
            ClearKTKC_PARAProperties()
            Dim objDAL As New clsDAL("SQLSERVER")
            Dim MyDS As New DataSet
            btnThem.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnXoa.Enabled = False
            btnSua.Enabled = False
        Catch ex As Exception
            clsCommon.uError("btnThem_Click: " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        ' This local hides the permission field of the same name. It is always True, so the result
        ' at the end of the method is just Me.blnThem.
        Dim blnThem As Boolean = True
        Try

            ' Each check shows a message, focuses the field and leaves without saving. The first
            ' failing check wins. txtCT, the formula, is not required.
            If txtLoaiKC.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập Loại KC! Xin nhập lại")
                txtLoaiKC.Focus()
                Exit Sub
            End If
            If txtPre.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Prefix!  Xin nhập lại")
                txtPre.Focus()
                Exit Sub
            End If
            If txtTenKC.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Tên KC!  Xin nhập lại")
                txtTenKC.Focus()
                Exit Sub
            End If
            If txtAmTKNo.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Âm TK nợ!  Xin nhập lại")
                txtAmTKNo.Focus()
                Exit Sub
            End If
            If txtAmTKCo.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Âm TK có!  Xin nhập lại")
                txtAmTKCo.Focus()
                Exit Sub
            End If
            If txtDuongTKNo.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Dương TK nợ!  Xin nhập lại")
                txtDuongTKNo.Focus()
                Exit Sub
            End If
            If txtDuongTKCo.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Dương TK có!  Xin nhập lại")
                txtDuongTKCo.Focus()
                Exit Sub
            End If

            If txtDuongTKCo.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Dương TK có!  Xin nhập lại")
                txtDuongTKCo.Focus()
                Exit Sub
            End If

            ' At least the first detail row must carry an account and both sides. Blank later rows
            ' are allowed.
            If fps1_Sheet1.GetText(0, 1).Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Tài khoản!  Xin nhập lại")

                Exit Sub
            End If
            If fps1_Sheet1.GetText(0, 2).Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Nợ có 1 !  Xin nhập lại")

                Exit Sub
            End If
            If fps1_Sheet1.GetText(0, 3).Trim = "" Then
                clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Nợ có 2 !  Xin nhập lại")

                Exit Sub
            End If

            ' CheckTaiKhoan returning True is treated as "account not defined", and the save is
            ' refused.
            If clsKetChuyen_BUS.CheckTaiKhoan(txtAmTKNo.Text) = True Then
                clsCommon.uMsgboxInfo("Số Âm TK nợ chưa được định nghĩa! Bạn hãy nhập số khác.")
                txtAmTKNo.Focus()
                Exit Sub
            End If
            If clsKetChuyen_BUS.CheckTaiKhoan(txtAmTKCo.Text) = True Then
                clsCommon.uMsgboxInfo("Số Âm TK có chưa được định nghĩa! Bạn hãy nhập số khác.")
                txtAmTKCo.Focus()
                Exit Sub
            End If
            If clsKetChuyen_BUS.CheckTaiKhoan(txtDuongTKNo.Text) = True Then
                clsCommon.uMsgboxInfo("Số Dương TK nợ chưa được định nghĩa! Bạn hãy nhập số khác.")
                txtDuongTKNo.Focus()
                Exit Sub
            End If
            If clsKetChuyen_BUS.CheckTaiKhoan(txtDuongTKCo.Text) = True Then
                clsCommon.uMsgboxInfo("Số Dương TK có chưa được định nghĩa! Bạn hãy nhập số khác.")
                txtDuongTKCo.Focus()
                Exit Sub
            End If
            'Kiem tra tai khoan dong
            If clsKetChuyen_BUS.CheckTaiKhoan(fps1_Sheet1.GetText(0, 1).Trim) = True Then
                clsCommon.uMsgboxInfo("Số Tài khoản chưa được định nghĩa! Bạn hãy nhập số khác.")

                Exit Sub
            End If
            ' Of the detail rows, only the first is checked for a defined account. Every row that
            ' has an account is checked below for filled and differing sides.
            Dim B As Integer
            Dim A As Integer
            ' A row with an account needs both sides filled and different. For example, N with N
            ' is rejected, N with C passes. Rows with an empty account are skipped here and again
            ' when saving.
            For B = 0 To fps1_Sheet1.RowCount - 1
                If fps1_Sheet1.GetText(B, 1) <> "" Then
                    If fps1_Sheet1.GetText(B, 2).Trim = "" Then
                        clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Nợ có 1 !  Xin nhập lại")
                        Exit Sub
                    End If
                    If fps1_Sheet1.GetText(B, 3).Trim = "" Then
                        clsCommon.uMsgboxInfo("Bạn chưa nhập thông tin Nợ có 2 !  Xin nhập lại")
                        Exit Sub
                    End If
                    If fps1_Sheet1.GetValue(B, 2).Trim = fps1_Sheet1.GetValue(B, 3).Trim Then
                        clsCommon.uMsgboxInfo("Nợ có 1 và Nợ có 2 phải khác nhau! Bạn hãy chon lại.")
                        Exit Sub
                    End If
                End If
            Next

            ' Add mode: the header is inserted, then the details.
            If blnThemmoi = True Then


                ' In add mode, the current text is checked against existing codes for this agent
                ' with an empty second argument.
                If clsKetChuyen_BUS.fcnCheckExist(txtLoaiKC.Text, "", CStr(cboDaily.SelectedValue)) = True Then
                    clsCommon.uMsgboxInfo("Loại kết chuyển này đã có! Bạn hãy nhập loại kết chuyển khác.")
                    txtLoaiKC.Focus()
                    Exit Sub
                End If
                Dim objDBReceipt As New clsKT_KC_Para()
                objDBReceipt.sTenBang = KTKC_PARA_TABLE
                If Not AssignKTKC_PARAProperties(objDBReceipt, True) Then Exit Sub
                ' Details are written only after the header Update returns True. Every grid row is
                ' visited, and blank-account rows are skipped inside
                ' AssignKTKC_PARA_DETAILProperties.
                If objDBReceipt.Update(Nothing, "") Then
                    Dim objKT_KC_PARA_DETAIL As clsKT_KC_Para_Detail
                    For A = 0 To fps1_Sheet1.RowCount - 1
                        objKT_KC_PARA_DETAIL = New clsKT_KC_Para_Detail
                        objKT_KC_PARA_DETAIL.sTenBang = KTCK_PARA_DE_TABLE

                        AssignKTKC_PARA_DETAILProperties(objKT_KC_PARA_DETAIL, A)
                        objKT_KC_PARA_DETAIL = Nothing
                    Next
                    clsCommon.uMsgboxInfo("Thêm mới thành công!")

                Else
                    clsCommon.uMsgboxInfo("Thêm mới thất bại!")

                End If
                objDBReceipt = Nothing
                ' The list is reloaded whether or not the insert succeeded, which reselects the
                ' first row.
                LoadKTKC_PARA()

            Else
                ' Edit mode acts only when fps2 has a selection. Otherwise nothing is saved, but
                ' the buttons are still reset below.
                If fps2_Sheet1.SelectionCount > 0 Then
                    ' ID and the old code are read from the active row before anything is written.
                    ' The delete below needs the old code when the type code has been renamed.
                    Dim ID As Integer = CInt(fps2_Sheet1.GetValue(fps2_Sheet1.ActiveRowIndex, 9).ToString)
                    Dim LoaiKC As String = fps2_Sheet1.GetValue(fps2_Sheet1.ActiveRowIndex, 0).ToString
                    ' Unlike add mode, the old code is passed as the second argument along with
                    ' the new one.
                    If clsKetChuyen_BUS.fcnCheckExist(txtLoaiKC.Text, LoaiKC, CStr(cboDaily.SelectedValue)) = True Then
                        clsCommon.uMsgboxInfo("Loại kết chuyển này đã có! Bạn hãy nhập loại kết chuyển khác.")
                        txtLoaiKC.Focus()
                        Exit Sub
                    End If
                    Dim objDB As New clsKT_KC_Para(ID, KTKC_PARA_TABLE)
                    AssignKTKC_PARAProperties(objDB, False)
                    If objDB.Update(Nothing, "") Then
                        ' On edit, every detail row stored under the old LoaiKC is deleted, then
                        ' the whole grid is rewritten under txtLoaiKC.Text. A renamed type code
                        ' therefore moves its details. If the delete returns False, nothing is
                        ' rewritten, and the failure message is shown.
                        If clsKetChuyen_BUS.DeleteKT_KC_Para_DetailData(LoaiKC, CStr(cboDaily.SelectedValue)) Then

                            Dim objKT_KC_PARA_DETAIL As clsKT_KC_Para_Detail

                            For A = 0 To fps1_Sheet1.RowCount - 1
                                objKT_KC_PARA_DETAIL = New clsKT_KC_Para_Detail
                                objKT_KC_PARA_DETAIL.sTenBang = KTCK_PARA_DE_TABLE

                                AssignKTKC_PARA_DETAILProperties(objKT_KC_PARA_DETAIL, A)
                                objKT_KC_PARA_DETAIL = Nothing
                            Next

                            clsCommon.uMsgboxInfo("Cập nhật dữ liệu thành công!")
                        Else
                            clsCommon.uMsgboxInfo("Không cập nhật được dữ liệu!")
                        End If
                    Else
                        clsCommon.uMsgboxInfo("Không cập nhật được dữ liệu!")
                    End If
                    objDB = Nothing
                    LoadKTKC_PARA()
                End If
            End If
            ' Sua and Xoa are not set here. The reload inside each branch has already set them
            ' through prcSetting.
            btnThem.Enabled = blnThem And Me.blnThem
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uError("Ghi:" & ex.Message)
        End Try

    End Sub

    Private Sub btnSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSua.Click
        Try

            ' Enters edit mode for the loaded record. The grid is padded to 20 rows without
            ' clearing what was loaded, giving blank rows for new accounts.
            blnThemmoi = False
            If fps1_Sheet1.RowCount < 20 Then fps1_Sheet1.RowCount = 20
            btnThem.Enabled = False
            btnGhi.Enabled = True
            btnHuy.Enabled = True
            btnSua.Enabled = False

            btnXoa.Enabled = False
            ' Focus starts at the agent combo, the first field in the Enter-key chain.
            cboDaily.Focus()
        Catch ex As Exception
            clsCommon.uError("btnSua_Click:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the header and details for the newly active row. Any unsaved edits are overwritten,
    ''' and Ghi and Huy are switched off.
    ''' </summary>
    Private Sub fps2_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles fps2.SelectionChanged
        Dim blnOK As Boolean = True

        Try
            Dim ID As Integer = CInt(fps2_Sheet1.GetValue(fps2_Sheet1.ActiveRowIndex, 9).ToString)
            Dim strLoaiKC As String = fps2_Sheet1.GetValue(fps2_Sheet1.ActiveRowIndex, 0).ToString
            LoadKTKC_PARAData(ID, strLoaiKC)
            ' blnOK is never changed from True, so each button simply follows its permission.
            btnSua.Enabled = blnOK And blnSua
            btnXoa.Enabled = blnOK And blnXoa
            btnThem.Enabled = blnOK And blnThem
            btnGhi.Enabled = False
            btnHuy.Enabled = False
        Catch ex As Exception
            clsCommon.uError("LoadReceipt: " & ex.Message)
        End Try
    End Sub


    Private Sub btnXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoa.Click
        ' Deleting needs a selection and a Yes answer. The type code and ID come from columns 0
        ' and 9 of the active row.
        If fps2_Sheet1.SelectionCount > 0 Then

            Dim strLoaiKC As String = fps2_Sheet1.GetText(fps2_Sheet1.ActiveRowIndex, 0)
            Dim ID As Integer = CInt(fps2_Sheet1.GetText(fps2_Sheet1.ActiveRowIndex, 9))
            If clsCommon.uQuestionYesNo("Bạn có thực sự muốn xoá kết chuyển [" & strLoaiKC & "] không ?") = DialogResult.Yes Then
                ' The list is reloaded only when the delete returns True. A False result shows no
                ' message.
                If clsKetChuyen_BUS.DeleteKT_KC_ParaData(ID, strLoaiKC) Then

                    clsCommon.uMsgboxInfo("Hoá đơn [" & strLoaiKC & "] đã được xóa!")
                    LoadKTKC_PARA()
                End If
            End If
        End If
    End Sub

    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Try
            ' Only button states change. The fields and grid keep what was typed, and blnThemmoi
            ' keeps its value until Them or Sua sets it.
            btnThem.Enabled = blnThem
            btnHuy.Enabled = False
            btnGhi.Enabled = False
        Catch ex As Exception
            clsCommon.uError("Main.btnHuy_Click" & ex.Message)
        End Try
    End Sub

    Private Sub cboDaily_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDaily.KeyPress
        ' Enter moves focus through the header fields in input order: combo, code, prefix, name,
        ' formula, then the four accounts. The chain ends at txtDuongTKCo.
        If e.KeyChar = Chr(13) Then
            txtLoaiKC.Focus()
        End If
    End Sub

    Private Sub txtLoaiKC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLoaiKC.KeyPress
        If e.KeyChar = Chr(13) Then
            txtPre.Focus()
        End If
    End Sub

    Private Sub txtPre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPre.KeyPress
        If e.KeyChar = Chr(13) Then
            txtTenKC.Focus()
        End If
    End Sub

    Private Sub txtTenKC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTenKC.KeyPress
        If e.KeyChar = Chr(13) Then
            txtCT.Focus()
        End If
    End Sub

    Private Sub txtCT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCT.KeyPress
        If e.KeyChar = Chr(13) Then
            txtAmTKNo.Focus()
        End If
    End Sub

    Private Sub txtAmTKNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmTKNo.KeyPress
        If e.KeyChar = Chr(13) Then
            txtAmTKCo.Focus()
        End If
    End Sub

    Private Sub txtAmTKCo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAmTKCo.KeyPress
        If e.KeyChar = Chr(13) Then
            txtDuongTKNo.Focus()
        End If
    End Sub

    Private Sub txtDuongTKNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDuongTKNo.KeyPress
        If e.KeyChar = Chr(13) Then
            txtDuongTKCo.Focus()
        End If
    End Sub

#Region " Private Sub Methods "
    Private Sub ColWidth1()
        Try
            With fps2_Sheet1
                ' The usable width is the grid width minus the row header and 20. It is split
                ' 110:164 between code and name, and all other columns are hidden. For example,
                ' 600 − 36 − 20 = 544 gives widths of about 218 and 326.
                Dim intWidth As Integer = CInt(fps2.Width - .RowHeader.Columns(0).Width - 20)
                .Columns(0).Width = intWidth / 274 * 110
                .Columns(1).Width = intWidth / 274 * 164
                .Columns(2).Width = 0
                .Columns(3).Width = 0
                .Columns(4).Width = 0
                .Columns(5).Width = 0
                .Columns(6).Width = 0
                .Columns(7).Width = 0
                .Columns(8).Width = 0
                .Columns(9).Width = 0

            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainOrder.ColWidth1:: " & ex.Message)
        End Try
    End Sub
    Private Sub ColWidth2()
        Try
            With fps1_Sheet1
                ' The usable width is split 198:100:100 between the account and the two side
                ' columns, and LoaiKC and ID are hidden. For example, a usable width of 796 gives
                ' 396, 200 and 200.
                Dim intWidth As Integer = CInt(fps1.Width - .RowHeader.Columns(0).Width - 20)
                .Columns(0).Width = 0
                .Columns(1).Width = intWidth / 398 * 198
                .Columns(2).Width = intWidth / 398 * 100
                .Columns(3).Width = intWidth / 398 * 100
                .Columns(4).Width = 0
            End With
        Catch ex As Exception
            clsCommon.uMsgboxInfo("frmMainOrder.ColWidth1:: " & ex.Message)
        End Try
    End Sub
    Private Sub prcSetting()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' An empty type code in the active row means there is nothing to edit or delete.
            ' Otherwise each button also needs rows, a selection and its permission.
            Dim strMaKC As String = fps2_Sheet1.GetText(fps2_Sheet1.ActiveRowIndex, 0).Trim
            If strMaKC = "" Then
                btnSua.Enabled = False
                btnXoa.Enabled = False
            Else
                btnSua.Enabled = fps2_Sheet1.Rows.Count > 0 And fps2_Sheet1.SelectionCount > 0 And blnSua
                btnXoa.Enabled = fps2_Sheet1.Rows.Count > 0 And fps2_Sheet1.SelectionCount > 0 And blnXoa
                Cursor.Current = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OKOnly, [Text])
        End Try
    End Sub
#End Region
End Class
