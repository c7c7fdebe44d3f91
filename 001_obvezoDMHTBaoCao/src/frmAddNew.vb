' Registers or edits a report entry in tblHT_BaoCao together with the DLL file it names, which is
' kept in the application's base directory. The constructor fixes the mode and record, Load fills
' the fields for an existing record, and the open-file button picks a DLL and records its path. On
' save, the chosen DLL is first staged as TEMPS.dll in the base directory. Required-field and
' duplicate checks then run, and the staged file is copied to its final name before the row is
' written through clsHT_BaoCao.Update.
Imports obvezo.DAL
Imports System.IO

Public Class frmAddNew
    ''' <summary>
    ''' True selects the add path in btnGhi_Click, False the edit path.
    ''' </summary>
    Dim blnCoThemSua As Boolean
    ''' <summary>
    ''' Defaults to -1, and Load reads a record only when it is above 0.
    ''' </summary>
    Dim intID As Integer
    ''' <summary>
    ''' Base name of the record's current DLL, used on edit to delete the old file when a new one
    ''' replaces it.
    ''' </summary>
    Dim strTenFile As String
    Dim strAgentCode As String
#Region " Windows Form Designer generated code "

    Public Sub New(ByVal CoThemSua As Boolean, Optional ByVal id As Integer = -1, Optional ByVal TenFile As String = "", Optional ByVal AgentCode As String = "('STA','ALS')")
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        blnCoThemSua = CoThemSua
        intID = id
        strTenFile = TenFile
        strAgentCode = AgentCode
    End Sub

#End Region
#Region "Khai bao bien cho form"

#End Region
#Region "Ham va thu tuc xu ly"
    ''' <summary>
    ''' Returns the ID of the first row whose code, name or DLL name matches the inputs, 0 when
    ''' none do, or -1 when the check cannot be made.
    ''' </summary>
    Private Function fcnKiemTra() As Integer
        Try
            Dim ds As New DataSet
            Dim p As New clsDAL("SQLSERVER")
            ' Matches on any one of the three fields, doubling single quotes so the text stays
            ' inside the SQL literal. The ORDER BY puts rows other than this record first.
            ' Example: editing ID 5 where rows 5 and 8 both match returns 8, so the edit is
            ' refused.
            Dim str As String = "SELECT ID FROM tblHT_BaoCao WHERE MABAOCAO =N'" & txtMaBaoCao.Text.Trim.Replace("'", "''") & _
                                "' OR TENBAOCAO =N'" & txtTenBaoCao.Text.Trim.Replace("'", "''") & "' OR TENFILEDLL =N'" & txtTenFile.Text.Trim.Replace("'", "''") & "'" & _
                                " ORDER BY CASE WHEN ID = " & intID & " THEN 1 ELSE 0 END"
            ds = p.fcnExecQuery(str, "tbl")
            ' No match means the values are free, so 0 is returned.
            If ds.Tables(0).Rows.Count = 0 Then
                Return 0
            End If
            Return CInt(ds.Tables(0).Rows(0)(0))
        Catch ex As Exception
            clsCommon.uError("MainDM_HTBaoCao.KiemTra : " & ex.Message)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Checks each required field in turn, focuses the first empty one and shows a message. If an
    ''' exception occurs, it reports it and returns the Boolean default, False.
    ''' </summary>
    Private Function fcnKiemTraNull() As Boolean
        Try
            If txtMaBaoCao.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Mã báo cáo không được trống! ")
                txtMaBaoCao.Focus()
                Return False
            End If
            If txtTenBaoCao.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Tên báo cáo không được trống! ")
                txtTenBaoCao.Focus()
                Return False
            End If
            If txtTenFile.Text.Trim = "" Then
                clsCommon.uMsgboxInfo("Tên file không được trống! ")
                ' The file-name box is read-only, so focus goes to the button that fills it.
                btnOpenFile.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            clsCommon.uError("MainDM_HTBaoCao.fcnKiemTraNull : " & ex.Message)
        End Try
    End Function
#End Region
#Region "Thu tuc xu ly su kien"
    Private Sub btnHuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuy.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Full path of the DLL picked in the dialog; empty means no new file was chosen and the
    ''' existing one is kept.
    ''' </summary>
    Dim strFileName As String = ""
    Private Sub btnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenFile.Click
        Try
            strFileName = ""
            OpenFileDialog1.InitialDirectory = "C:\"
            OpenFileDialog1.Filter = ".Dll|*.Dll"
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                Dim f As New FileInfo(OpenFileDialog1.FileName)
                ' Strips the extension, e.g. "Report.dll" (10 chars) minus ".dll" (4) leaves the
                ' first 6, "Report".
                txtTenFile.Text = Mid(f.Name, 1, Len(f.Name) - Len(f.Extension))
                strFileName = OpenFileDialog1.FileName
            Else
                strFileName = ""
            End If
        Catch ex As Exception
            clsCommon.uError("frmAddNew.btnOpenfile_Click : " & ex.Message)
        End Try

    End Sub

    Private Sub frmAddNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Read-only, so the file name comes only from the dialog or the loaded record.
            txtTenFile.ReadOnly = True
            If intID > 0 Then
                Dim obj As New clsHT_BaoCao(intID, "tblHT_BaoCao")
                txtMaBaoCao.Text = obj.MABAOCAO
                txtTenBaoCao.Text = obj.TENBAOCAO
                txtTenFile.Text = obj.TENFILEDLL
                txtMoTa.Text = obj.MOTA
            End If
        Catch ex As Exception
            clsCommon.uError("frmAddNew_Load : " & ex.Message)
        End Try
    End Sub

    Private Sub btnGhi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGhi.Click
        Try
            If Not strFileName = "" Then
                Dim f As New FileInfo(strFileName)
                Dim strtemp As String = System.AppDomain.CurrentDomain.BaseDirectory
                ' Path the chosen DLL would have in the base directory, used to detect a name
                ' clash before staging.
                Dim ftemp As New FileInfo(strtemp & Mid(f.Name, 1, Len(f.Name) - Len(f.Extension)) & ".dll")
                If blnCoThemSua Then
                    ' When adding, an existing DLL of the same name blocks the save. When editing,
                    ' the user may choose to overwrite.
                    If ftemp.Exists = True Then
                        clsCommon.uMsgboxInfo("Đã tồn tại file.Hãy nhập lại ")
                        Exit Sub
                    Else
                        txtTenFile.Text = Mid(f.Name, 1, Len(f.Name) - Len(f.Extension))
                        ' Stages the DLL under a fixed name, overwriting any earlier staged copy.
                        ' The edit path's "Temps.DLL" differs only in case, which Windows file
                        ' systems treat as the same file.
                        f.CopyTo(strtemp & "TEMPS.dll", True)
                    End If
                Else
                    If ftemp.Exists = True Then
                        If clsCommon.uQuestionYesNo("Đã tồn tại file.Bạn có muốn ghi đè lên không ") = DialogResult.No Then
                            Exit Sub
                        Else
                            f.CopyTo(strtemp & "Temps.DLL", True)
                            txtTenFile.Text = Mid(f.Name, 1, Len(f.Name) - Len(f.Extension))
                        End If
                    Else
                        f.CopyTo(strtemp & "Temps.DLL", True)
                        txtTenFile.Text = Mid(f.Name, 1, Len(f.Name) - Len(f.Extension))
                    End If
                End If
            End If

            If blnCoThemSua Then
                If fcnKiemTraNull() And fcnKiemTra() = 0 Then
                    Dim strtemp As String = System.AppDomain.CurrentDomain.BaseDirectory
                    Dim f As New FileInfo(strtemp & "TEMPS.DLL")
                    ' CopyTo without overwrite throws if the target exists, and the Catch below
                    ' reports that.
                    f.CopyTo(strtemp & txtTenFile.Text & ".DLL")
                    f.Delete()
                    Dim obj As New clsHT_BaoCao
                    obj.MABAOCAO = txtMaBaoCao.Text.Trim
                    obj.TENBAOCAO = txtTenBaoCao.Text.Trim
                    obj.TENFILEDLL = txtTenFile.Text
                    obj.MOTA = txtMoTa.Text

                    obj.sTenBang = "tblHT_BaoCao"
                    ' On success, the fields are cleared so another report can be entered, and
                    ' save notifies listeners.
                    If obj.Update(Nothing, "") Then
                        clsCommon.uMsgboxInfo("Thêm mới thành công ! ")
                        txtMaBaoCao.Text = ""
                        txtTenBaoCao.Text = ""
                        txtTenFile.Text = ""
                        txtMoTa.Text = ""
                        RaiseEvent save()
                    Else
                        clsCommon.uMsgboxInfo("Thêm mới không  thành công ! ")
                    End If
                Else
                    clsCommon.uMsgboxInfo(" Trùng tên mã, tên báo cáo hoặc tên file ")
                End If
            Else
                ' Editing saves only when the row ID returned by the duplicate check equals this
                ' record's ID or is 0. VB's And does not short-circuit, so the database check runs even
                ' when a required field is empty.
                If fcnKiemTraNull() And Array.IndexOf(New Integer() {0, intID}, fcnKiemTra()) >= 0 Then
                    Dim obj As New clsHT_BaoCao(intID, "tblHT_BaoCao")
                    obj.MABAOCAO = txtMaBaoCao.Text.Trim
                    obj.TENBAOCAO = txtTenBaoCao.Text.Trim
                    obj.TENFILEDLL = txtTenFile.Text
                    obj.MOTA = txtMoTa.Text
                    ' The DLL is replaced only when a new file was picked in this session.
                    If Not strFileName = "" Then
                        Dim strtemp As String = System.AppDomain.CurrentDomain.BaseDirectory
                        Dim f As New FileInfo(strtemp & "TEMPS.DLL")
                        Dim fcu As New FileInfo(strtemp & strTenFile & ".DLL")
                        ' FileInfo.Delete does not throw when the old file is absent, so a missing
                        ' previous DLL does not stop the replace.
                        fcu.Delete()
                        f.CopyTo(strtemp & txtTenFile.Text & ".DLL", True)
                        f.Delete()
                    End If
                    If obj.Update(Nothing, "") Then
                        clsCommon.uMsgboxInfo("Sửa thông tin thành công ")
                        ' Closes the form after a successful edit by reusing the cancel button's
                        ' handler.
                        btnHuy.PerformClick()
                    End If
                End If
            End If

        Catch ex As Exception
            clsCommon.uError("MainfrmDM_HTBaoCao.btnGhi_Click : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Raised only after a successful add.
    ''' </summary>
    Event save()
#End Region
End Class
