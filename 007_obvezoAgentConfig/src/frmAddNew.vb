' Creates a new agent record or edits an existing one in tblRC_Agents. The constructor's ID picks
' the mode: a positive ID loads that agent and its logo on Load, and any other value starts with a
' blank form. On save, fcnKiemTraNull checks the required fields, fcnKiemTra looks for agents with
' the same code or name, GetData copies the controls into a clsRC_Agents object, and that object's
' Update writes the record. ClearImage then nulls the stored logo if the picture was removed. The
' picture buttons set strImagePath, and GetData reads it and the picture box to decide whether a
' logo is saved; in edit mode it sets blnXoaAnh when the logo must be cleared.
Imports obvezo.DAL
Public Class frmAddNew
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used for the combo load, the clsRC_Agents constructor and sTenBang. The SQL strings in this
    ''' class name the table literally instead.
    ''' </summary>
    Const TABLE_NAME As String = "tblRC_Agents"
    ''' <summary>
    ''' A value above 0 means edit mode for that agent ID. Any other value means a new agent is
    ''' being added.
    ''' </summary>
    Private intID As Integer
    ''' <summary>
    ''' Stamped into CREATED_USER on insert and LATEST_USER on update.
    ''' </summary>
    Private strUserName As String


#Region " Windows Form Designer generated code "

    Public Sub New(ByVal ID As Integer, ByVal UserName As String)

        MyBase.New()

        'This call is required by the Windows Form Designer .
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        intID = ID
        strUserName = UserName
    End Sub

#End Region


#Region " Private Functions "

    ''' <summary>
    ''' Checks the fields in order and stops at the first empty one, showing its message and
    ''' focusing it. If an exception is caught, the function ends without a Return, so it yields the
    ''' default False.
    ''' </summary>
    Private Function fcnKiemTraNull() As Boolean
        Try
            If txtCode.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Code không được trống ")
                txtCode.Focus()
                Return False
            End If
            If txtName.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Name không được trống ")
                txtName.Focus()
                Return False
            End If
            If txtSuperiorName.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("SuperiorName không được trống ")
                txtSuperiorName.Focus()
                Return False
            End If
            If txtSuperiorVATCode.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("SuperiorVATCode không được trống ")
                txtSuperiorVATCode.Focus()
                Return False
            End If
            If txtSuperiorVATCode.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("SuperiorVATCode không được trống ")
                txtSuperiorVATCode.Focus()
                Return False
            End If
            If txtFunction.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("Function không được trống ")
                txtFunction.Focus()
                Return False
            End If
            If txtAGEType.Text.Trim() = "" Then
                clsCommon.uMsgboxInfo("AGETYPE không được trống ")
                txtAGEType.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            clsCommon.uError("AddNewAgent.fcnKiemTraNull : " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns the ID of the first agent whose trimmed code or name matches the input, or 0 when
    ''' none does. Single quotes are doubled so the values stay inside the N'...' literals. If the
    ''' query throws, the error is shown and the function returns -1.
    ''' </summary>
    Private Function fcnKiemTra() As Integer
        Try
            Dim dsChk As New DataSet
            Dim iID As Integer
            ' Built with the connection name "SQLSERVER", as every DAL in this class is.
            Dim DAL As New obvezo.clsDAL("SQLSERVER")
            Dim sSQL As String
            sSQL = "SELECT ID FROM tblRC_Agents " _
                & " WHERE CODE =N'" & Replace(txtCode.Text.Trim, "'", "''") & "'" _
                & " OR NAME =N'" & Replace(txtName.Text.Trim, "'", "''") & "'" _
                & " ORDER BY CASE WHEN ID = " & intID & " THEN 1 ELSE 0 END"
            dsChk = DAL.fcnExecQuery(sSQL, "tbl")
            If dsChk.Tables(0).Rows.Count > 0 Then
                iID = CInt(dsChk.Tables(0).Rows(0)(0))
                Return iID
            Else
                iID = 0
                Return iID
            End If
        Catch ex As Exception
            clsCommon.uError("AddNewAgent.fcnKiemTra : " & ex.Message)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' blnThemSua True fills the creation fields for an insert, and False fills the LATEST fields
    ''' for an update. Errors are logged and then rethrown, so btnGhi_Click's handler also reports
    ''' them.
    ''' </summary>
    Private Sub GetData( _
       ByVal blnThemSua As Boolean, _
       ByRef obj As clsRC_Agents)
        Try
            obj.AGE_TYPE = txtAGEType.Text.Trim()
            obj.CITY_CODE = CStr(cboCity.SelectedValue)
            If blnThemSua = True Then
                obj.CODE = txtCode.Text.Trim
                obj.CREATED_DATE = Today
                obj.CREATED_USER = strUserName
                ' On insert, a logo is stored only when a file was picked through btnAnh.
                ' RawFormat keeps the image's original encoding in the bytes.
                If strImagePath <> "" Then
                    Dim stream As New System.IO.MemoryStream()
                    picLogo.Image.Save(stream, picLogo.Image.RawFormat)
                    Dim bArr() As Byte = stream.ToArray()
                    stream.Close()
                    obj.LOGO = bArr
                End If
            Else
                ' On update, any picture still shown is re-encoded and saved. An empty picture box
                ' instead flags the stored logo to be nulled after Update succeeds.
                If Not IsNothing(picLogo.Image) Then
                    Dim stream As New System.IO.MemoryStream()
                    picLogo.Image.Save(stream, picLogo.Image.RawFormat)
                    Dim bArr() As Byte = stream.ToArray()
                    obj.LOGO = bArr
                    blnXoaAnh = False
                Else
                    blnXoaAnh = True
                End If

                obj.LATEST_DATE = Today
                obj.LATEST_USER = strUserName
            End If

            obj.NAME = txtName.Text.Trim
            obj.FUNCTIONS = txtFunction.Text.Trim()
            obj.IATA_CODE = txtIATACode.Text.Trim()
            obj.ACCOUNT = txtAccount.Text.Trim()
            obj.ACCOUNT_USD = txtAccountUSD.Text()
            obj.ADDRESS = txtAddress.Text()
            obj.BANK = txtBANK.Text()
            obj.BANK_ADDRESS = txtBankAddress.Text()
            obj.BRANCH = txtNHChiNhanh.Text
            obj.CITY = txtNHTinhTP.Text()
            obj.CITY_CODE = CStr(cboCity.SelectedValue())
            obj.SUPERIOR_NAME = txtSuperiorName.Text.Trim
            obj.SUPERIOR_VATCODE = txtSuperiorVATCode.Text.Trim()
            obj.TEL = txtTel.Text
            obj.FAX = txtFax.Text
            obj.EMAIL = txtEmail.Text
            obj.WEBSITE = txtWebsite.Text
            obj.CHIEFACCOUNTANT = txtkeToanTruong.Text
            obj.CHUTAIKHOAN = txtChuTK.Text
            obj.ACCOUNTINGWRITER = txtGhiSo.Text
            obj.DIRECTOR = txtDirector.Text
            obj.MASOTHUE = txtMasothue.Text
            ' The parent code is taken only while the check box has enabled the combo. Otherwise
            ' it is stored as an empty string.
            If cboParent.Enabled = True Then
                obj.PRT_CODE = CStr(cboParent.SelectedValue)
            Else
                obj.PRT_CODE = ""
            End If
            obj.REMARK = txtRemark.Text.Trim

            obj.sTenBang = TABLE_NAME
        Catch ex As Exception
            clsCommon.uError("AddNewAgent.GetData : " & ex.Message)
            Throw
        End Try
    End Sub

#End Region

#Region " Events "
    Private Sub frmThemSua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        Dim objInput As clsRC_Agents
        Dim DAL As New obvezo.clsDAL("SQLSERVER")

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            txtCode.Focus()

            ' Both combos are filled before any value is selected in them. cboParent starts
            ' disabled and unchecked, matching the new-agent case.
            clsCommon.subLoadComboData(cboCity, "CODE", "CITY_NAME", "tblRC_Cities", "")
            clsCommon.subLoadComboData(cboParent, "CODE", "NAME", TABLE_NAME, "")
            cboParent.Enabled = False
            chkParent.Checked = False

            If intID > 0 Then
                objInput = New clsRC_Agents(intID, TABLE_NAME)
                txtAccount.Text = objInput.ACCOUNT
                txtAccountUSD.Text = objInput.ACCOUNT_USD
                txtAddress.Text = objInput.ADDRESS
                txtAGEType.Text = objInput.AGE_TYPE
                txtBANK.Text = objInput.BANK
                txtBankAddress.Text = objInput.BANK_ADDRESS
                txtNHChiNhanh.Text = objInput.BRANCH
                txtNHTinhTP.Text = objInput.CITY
                txtCode.Text = objInput.CODE
                txtFunction.Text = objInput.FUNCTIONS
                txtIATACode.Text = objInput.IATA_CODE
                txtName.Text = objInput.NAME
                txtRemark.Text = objInput.REMARK
                txtSuperiorName.Text = objInput.SUPERIOR_NAME
                txtSuperiorVATCode.Text = objInput.SUPERIOR_VATCODE
                txtTel.Text = objInput.TEL
                txtFax.Text = objInput.FAX
                txtEmail.Text = objInput.EMAIL
                txtWebsite.Text = objInput.WEBSITE
                txtkeToanTruong.Text = objInput.CHIEFACCOUNTANT
                txtChuTK.Text = objInput.CHUTAIKHOAN
                txtGhiSo.Text = objInput.ACCOUNTINGWRITER
                txtDirector.Text = objInput.DIRECTOR
                txtMasothue.Text = objInput.MASOTHUE

                ' The logo is read by a separate query rather than through clsRC_Agents. A missing
                ' row or a NULL column leaves the picture box empty.
                ds = DAL.fcnExecQuery("Select LOGO From tblRC_Agents where ID=" & intID, "tbl")

                If ds.Tables(0).Rows.Count > 0 Then
                    If Not IsDBNull(ds.Tables(0).Rows(0)(0)) Then
                        Dim bytImage As Byte() = CType(ds.Tables(0).Rows(0)(0), Byte())
                        ' The stream is left open because Image.FromStream needs its stream for as
                        ' long as the image is used.
                        Dim stream As New System.IO.MemoryStream(bytImage)
                        With picLogo
                            .Image = Image.FromStream(stream)
                            .SizeMode = PictureBoxSizeMode.StretchImage
                        End With
                    Else
                        picLogo.Image = Nothing
                    End If
                Else
                    picLogo.Image = Nothing
                End If

                ' A stored parent code selects the parent, enables the combo and ticks the check
                ' box. This also keeps GetData from blanking PRT_CODE on save.
                If objInput.PRT_CODE <> "" Then
                    clsCommon.fcnComboIndex(cboParent, objInput.PRT_CODE)
                    cboParent.Enabled = True
                    chkParent.Checked = True
                End If

                clsCommon.fcnComboIndex(cboCity, objInput.CITY_CODE)
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            clsCommon.uError("AddNewAgent.frmThemSua_Load : " & ex.Message)
        Finally
            ds = Nothing
            DAL = Nothing
        End Try

    End Sub



    Private Sub btnGhi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGhi.Click
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' Both branches use And, which does not short-circuit, so fcnKiemTra runs even when a
            ' required field is empty.
            If intID > 0 Then

                ' An edit is saved only when the first matching row is this agent. That holds only
                ' if no other agent shares the code or name and this record still matches one of
                ' them.
                If fcnKiemTraNull() And fcnKiemTra() = intID Then
                    Dim objInput As New clsRC_Agents(intID, TABLE_NAME)

                    GetData(False, objInput)
                    ' With no parent chosen, PRT_CODE is cleared directly in the table for rows
                    ' with this code before the object's Update runs.
                    If objInput.PRT_CODE = "" Then
                        Dim DAL As New clsDAL("SQLSERVER")
                        Dim sSQL As String
                        sSQL = "UPDATE tblRC_Agents SET PRT_CODE ='' WHERE CODE ='" & Replace(objInput.CODE, "'", "''") & "'"
                        DAL.fcnExecNonQuery(sSQL)
                    End If
                    If objInput.Update(Nothing, "") Then
                        ' The logo is cleared only after Update succeeds, so a failed update
                        ' leaves the stored logo in place.
                        If blnXoaAnh = True Then
                            ClearImage(intID)
                        End If
                        clsCommon.uMsgboxInfo("Cập nhật thông tin Đại lý thành công!")
                        Me.Close()
                    Else
                        clsCommon.uMsgboxInfo("Cập nhật thông tin Đại lý thất bại!")
                    End If
                End If

            Else
                ' An insert needs no existing agent with the same code or name, meaning fcnKiemTra
                ' returns 0.
                If fcnKiemTraNull() And fcnKiemTra() = 0 Then
                    Dim objInput As New clsRC_Agents

                    GetData(True, objInput)
                    If objInput.Update(Nothing, "") Then
                        clsCommon.uMsgboxInfo("Thêm mới Đại lý thành công!")
                        Me.Close()
                    Else
                        clsCommon.uMsgboxInfo("Thêm mới Đại lý thất bại!")
                    End If
                ElseIf fcnKiemTra() > 0 Then
                    clsCommon.uMsgboxInfo(" Trùng mã, tên hoặc chưa nhập đầy đủ dữ liệu")
                End If
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            clsCommon.uError("AddNewAgent.btnGhi_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A NULL varbinary variable is assigned to Logo for the given ID. The result is True only when
    ''' fcnExecNonQuery reports success, and any exception yields False.
    ''' </summary>
    Private Function ClearImage(ByVal ID As Integer) As Boolean
        Dim DAL As New clsDAL("SQLSERVER")
        Dim sql As String = ""
        Try
            sql = "declare @Anh varbinary(16) " & vbNewLine
            sql = sql & "set @ANh=null " & vbNewLine
            sql = sql & "Update tblRC_Agents set Logo=@Anh where ID=" & ID
            If DAL.fcnExecNonQuery(sql) = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btnThoat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnThoat.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enabling cboParent is what makes GetData read the parent code instead of an empty string.
    ''' </summary>
    Private Sub chkParent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkParent.CheckedChanged
        Try

            If chkParent.Checked = True Then
                cboParent.Enabled = True
            Else
                cboParent.Enabled = False
            End If
        Catch ex As Exception
            clsCommon.uError("AddNewAgent.chkParent_Checked : " & ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Holds the picked file's path. GetData uses it on insert to decide whether a logo is saved.
    ''' </summary>
    Dim strImagePath = ""
    ''' <summary>
    ''' Set by GetData in edit mode when no picture is shown, and read by btnGhi_Click to call
    ''' ClearImage.
    ''' </summary>
    Dim blnXoaAnh As Boolean = False
    Private Sub btnAnh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnh.Click
        With OpenFileDialog1
            .InitialDirectory = "C:\"
            .Filter = "All Files|*.*|Bitmaps|*.bmp|GIFs|*.gif|JPEGs|*.jpg"
            ' FilterIndex is 1-based, so 2 preselects the Bitmaps filter.
            .FilterIndex = 2
        End With

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            With picLogo
                Dim oldImage As Image = .Image
                .Image = Image.FromFile(OpenFileDialog1.FileName)
                ' The replaced image is disposed after the new one is assigned. This releases its
                ' resources and, for images from Image.FromFile, the lock on their file.
                If oldImage IsNot Nothing Then oldImage.Dispose()
                .SizeMode = PictureBoxSizeMode.StretchImage
                .BorderStyle = BorderStyle.Fixed3D
            End With

            strImagePath = OpenFileDialog1.FileName()
        Else
            ' Cancelling keeps any earlier picture on screen and its path.
            If picLogo.Image Is Nothing Then strImagePath = ""
        End If
    End Sub
    ''' <summary>
    ''' Empties the picture and the path. On insert no logo is then stored, and on update GetData
    ''' sees no image and flags the stored logo for clearing.
    ''' </summary>
    Private Sub btnXoaAnh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnXoaAnh.Click
        Dim oldImage As Image = picLogo.Image
        picLogo.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
        strImagePath = ""
    End Sub

End Class
