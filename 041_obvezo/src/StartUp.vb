Option Strict On

Imports obvezo.clsCommon
Imports obvezo.clsDAL
Imports System.Data.SqlClient

Module StartUp

    '*****************************************************************************************************
    Public SoIcon As Integer = 0
    Public textmenu As String
    Public iconmenu As String
    Public idmenu As String
    Public mnuchild As Integer
    Public Login As Integer
    Public sUsername As String
    Public gAgentCode As String
    'Biến môi trường vẽ icon ngoài màn hình : 
    ''Thư mục chứa hình
    Public Const DIR_BITMAP As String = "/Bitmaps/"
    Public Lev_Total As Int16 'So cap cua menu
    Public NEXT_TOP As Int32 'Bien dung de tinh toa do ben trai cua menu
    Public IT_TOP As Int32  'Bien dung de tinh toa do ben tren cua menu can tao do
    Public F_TOP As Int32 'Bien dung de tinh toa do ben tren cua menu cha
    Public NOF As Int16   'Number of Forms
    Public NOF_INC As Int16 = 1
    Public MNU_FORM() As frmMenu
    Public MNU_FILE() As String
    Public MNU_LEV() As Int16
    Public fSCREEN As New frmScreen() 'The desktop - Phương án
    Public strNoiDung As String = ""
    Public objNhatKy As clsHT_ND_QTSD
    Public stb_AgentCode As String = ""
    Public stb_AgentName As String = ""
    Public Sub DoProg(ByVal FunctionCode As String)
        Try
            Dim i As Int16
            For i = 0 To NOF
                ' Each menu level, the root popup and every submenu popup, is hidden before the
                ' chosen item runs, so no popup stays over the form that opens next.
                CType(MNU_FORM(i), Form).Hide()
            Next i
            ' The first name is stored bare and later ones get a ", " prefix. Opening "03.04" and
            ' then "07.01" gives "<name of 03.04>, <name of 07.01>". A code with no tblHT_Quyen
            ' row adds an empty name after the separator.
            If strNoiDung = "" Then
                strNoiDung = Get_MenuName(FunctionCode)
            Else
                strNoiDung = strNoiDung & ", " & Get_MenuName(FunctionCode)
            End If
            ' Trim and ToUpper make " c " and "c" match "C". Codes that only group other items,
            ' such as "01", "03.01", "08.03" and "09.01", and also "A", have empty cases, so
            ' choosing them opens nothing here.
            Select Case FunctionCode.Trim.ToUpper
                Case "01" 'He Thong Thong Tin
                Case "01.01" 'Gioi thieu
                    subIntro()
                Case "01.02" 'Tro giup
                    ' The help file is looked up in the executable's base directory rather than
                    ' the working directory, with the desktop form as its parent window.
                    Help.ShowHelp(fSCREEN, AppDomain.CurrentDomain.BaseDirectory & "ABCSYS.chm")
                Case "02" 'Noi dia
                Case "02.00"
                    ' Most launchers take user name, function code and agent code in that order.
                    ' Each sub below decides which of those values its form actually receives.
                    subImportOtherAirlineData(sUsername, FunctionCode, gAgentCode)
                Case "02.01"
                    subImportAirlineData(sUsername, FunctionCode, gAgentCode)
                Case "02.02"
                    subEditAirlineData(sUsername, FunctionCode, gAgentCode)
                Case "02.03"
                    subReportAirlineData(sUsername, FunctionCode, gAgentCode)
                Case "02.04"
                    subChitietBanvaHoan(sUsername, FunctionCode, gAgentCode)
                Case "02.05"
                    subTonghopBanvaHoan(sUsername, FunctionCode, gAgentCode)
                Case "03" 'Tài chính
                Case "03.01"
                Case "03.01.01"
                    subTiente(sUsername, FunctionCode, gAgentCode)
                Case "03.01.02"
                    subTyGia(sUsername, FunctionCode, gAgentCode)
                Case "03.01.03"
                    subLoaiHinhTT(sUsername, FunctionCode)
                Case "03.01.04"
                    subTaiKhoan(sUsername, FunctionCode)
                Case "03.01.05"
                    subLoaiChungTu(sUsername, FunctionCode, gAgentCode)
                Case "03.01.06"
                    subLoaiKetChuyenKhac(sUsername, FunctionCode, gAgentCode)
                Case "03.01.07"
                    subTyGiaMua(sUsername, FunctionCode, gAgentCode)
                Case "03.02"
                    subDongMoKyKeToan(sUsername, FunctionCode, gAgentCode)
                Case "03.03"
                    subSoDuDauNam(sUsername, FunctionCode, gAgentCode)
                Case "03.04"
                    subChungTu(sUsername, FunctionCode, gAgentCode)
                Case "03.05" 'thanh toan cn
                    subThanhToanCN(sUsername, FunctionCode, gAgentCode)
                Case "03.06"
                    subTongHopDLBanVe(sUsername, FunctionCode, gAgentCode)
                Case "03.07"
                    ' Only the agent code reaches this form; the user name and function code are
                    ' not forwarded.
                    subTongHopDL(gAgentCode)
                Case "03.08" ' tai chinh
                    ' The argument order here is agent code first, then user name, the reverse of
                    ' most calls in this Select.
                    subBaoCaoTaiChinh(gAgentCode, sUsername)
                Case "03.09"
                    subUnpost(sUsername, FunctionCode, gAgentCode)
                Case "04"
                Case "04.01"
                    subDMBangCap(sUsername, FunctionCode)
                Case "04.02"
                    subNSPhongBan(sUsername, FunctionCode)
                Case "04.03"
                    subNSChucVu(sUsername, FunctionCode)
                Case "04.04"
                    subNSNhanVien(sUsername, FunctionCode, gAgentCode)
                Case "04.05"
                    subBaoCaoCongViec(sUsername, FunctionCode, gAgentCode)
                Case "04.06"
                    subTHBaoCaoCongViec(sUsername, FunctionCode, gAgentCode)
                Case "05"
                    'Công việc
                Case "05.00"
                    subLoaiCv(sUsername, FunctionCode, gAgentCode)
                Case "05.01"
                    subCVGui(sUsername, FunctionCode, gAgentCode)
                Case "05.02"
                    subCVNhan(sUsername, FunctionCode, gAgentCode)
                Case "06" ' Khách hàng
                Case "06.01" 'Nhom khach hang
                    subKHNhomKH(sUsername, FunctionCode, gAgentCode)
                Case "06.02"
                    subKHKhachHang(sUsername, FunctionCode, gAgentCode)
                Case "06.03"
                    subKHHopDong(sUsername, FunctionCode, gAgentCode)
                Case "06.04"
                    subChietKhauHH(sUsername, FunctionCode)
                Case "06.05"
                    subKHKhachHangTiemNang(sUsername, FunctionCode, gAgentCode)
                Case "06.06"
                    'Khách hàng thường xuyên
                    subKHKhachHangThuongXuyen(sUsername, FunctionCode, gAgentCode)
                Case "06.07"
                    subFFPDoanhSo(sUsername, FunctionCode, gAgentCode)
                Case "06.08"
                    subTyleHoahong(sUsername, FunctionCode, gAgentCode)
                Case "07" 'Tra cứu nhanh
                Case "07.01"
                    subRCCountries(sUsername, FunctionCode, gAgentCode)
                Case "07.02"
                    subRCCities(sUsername, FunctionCode)
                Case "07.03"
                    subRCAirports(sUsername, FunctionCode)
                Case "07.04"
                    subRCReceipts(sUsername, FunctionCode, gAgentCode)
                Case "07.05"
                    subAuditor(sUsername, FunctionCode, gAgentCode)
                Case "07.06"
                    subTicketInfo(sUsername, FunctionCode, gAgentCode)
                Case "07.07"
                    subInDeNghiHoanVe(sUsername, FunctionCode, gAgentCode)
                Case "07.08"
                    subKiemTraTT(sUsername, FunctionCode, gAgentCode)
                Case "07.09"
                    subBaoGia(sUsername, FunctionCode, gAgentCode)
                Case "07.10"
                    subExchangeOrder(sUsername, FunctionCode, gAgentCode)
                Case "07.11"
                    subBaogiaTour(sUsername, FunctionCode, gAgentCode)
                Case "07.12"
                    subBaogiaBaoHiem(sUsername, FunctionCode, gAgentCode)
                Case "08"
                Case "08.03"
                Case "08.03.01"
                    subDMBangGia(sUsername, FunctionCode, gAgentCode)
                Case "08.03.02"
                    subDMKhachSan(sUsername, FunctionCode, gAgentCode)
                Case "08.03.03"
                    subDMXe(sUsername, FunctionCode, gAgentCode)
                Case "08.03.04"
                    subDMVisa(sUsername, FunctionCode, gAgentCode)
                Case "08.04"
                    subDMTinh(sUsername, FunctionCode)
                Case "08.05"
                    subDMHuyen(sUsername, FunctionCode)
                Case "08.06"
                    subDMDanToc(sUsername, FunctionCode)
                Case "08.07"
                    subDMTonGiao(sUsername, FunctionCode)
                Case "08.08"
                    subDMTrinhDo(sUsername, FunctionCode)
                Case "09" ' Hệ thống
                Case "09.01"
                Case "09.01.01"
                    ' The user-group and user forms take the agent code first. subChangePass takes
                    ' no argument and reads sUsername itself.
                    subUserGroup(gAgentCode)
                Case "09.01.02"
                    subUsers(gAgentCode, sUsername)
                Case "09.01.03"
                    subChangePass()
                Case "09.02"
                    subDSBaoCao(sUsername, FunctionCode, gAgentCode)
                Case "09.03"
                    subTaoNamLamViec(sUsername, FunctionCode, gAgentCode)
                Case "09.04"
                    subCauHinh()
                Case "09.05"
                    subNhatKy(gAgentCode)
                Case "09.06"
                    ' The literal "client" is passed as the UseType argument of the agent
                    ' configuration launcher.
                    subAgentInfo(sUsername, FunctionCode, gAgentCode, "client")
                Case "09.07"
                    subSystemPara(sUsername, FunctionCode, gAgentCode)
                Case "A"

                Case "C" 'Login
                    subLogin()
                Case "D" 'Exit
                    ' The program exits only after a Yes answer. A No answer leaves the session
                    ' running, and strNoiDung keeps growing.
                    If uQuestionYesNo("Bạn có thực sự muốn thoát chương trình không ?") = DialogResult.Yes Then
                        ' Logging failures are swallowed, so a database error while writing the
                        ' usage log never stops Application.Exit from running below.
                        Try
                            objNhatKy.sTenBang = "tblHT_ND_QTSD"
                            objNhatKy.Den = Now
                            ' The log text is capped at 4000 characters before it is stored. For
                            ' example, a 4,350-character list keeps its first 4000 characters, and
                            ' the rest is dropped.
                            If strNoiDung.Length > 4000 Then
                                strNoiDung = strNoiDung.Substring(0, 4000)
                            End If
                            objNhatKy.NoiDung = strNoiDung
                            ' The user ID is resolved from the login name at exit time. An unknown
                            ' name yields 0.
                            objNhatKy.NguoiDungID = Get_NGuoiDungID(sUsername)
                            objNhatKy.Update(Nothing, "")
                        Catch ex As Exception

                        End Try
                        Application.Exit()
                    End If
            End Select
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every launcher in this module follows one pattern: build the form, show it modally, report
    ''' any exception through uError, and dispose the form in Finally, so its handles are freed even
    ''' when ShowDialog throws. The error prefix is "DoProg:" in each launcher, whichever one
    ''' failed.
    ''' </summary>
    Public Sub subLogin()
        Dim frm As New frmLogin()
        Try
            frm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            frm.Dispose()
            frm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reached from DoProg code "08.03.01", with user name, function code and agent code in the
    ''' standard order.
    ''' </summary>
    Public Sub subDMBangGia(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.DM_BangGia.frmDM_BangGia(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reached from DoProg code "08.03.02", with all three standard values.
    ''' </summary>
    Public Sub subDMKhachSan(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.DM_KhachSan.frmDM_KhachSan(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reached from DoProg code "08.03.03", with all three standard values.
    ''' </summary>
    Public Sub subDMXe(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.DM_Xe.frmDM_Xe(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reached from DoProg code "08.03.04". The form type comes from the TCViSa namespace, not from
    ''' a DM_ namespace like its sibling entries.
    ''' </summary>
    Public Sub subDMVisa(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.TCViSa.frmMainViSa(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reached from DoProg code "08.04". Only the user name and function code are passed; there is
    ''' no agent code parameter at all.
    ''' </summary>
    Public Sub subDMTinh(ByVal UserName As String, ByVal FuntionCode As String)
        Dim fm As New obvezo.DMTinh.frmMainDMTinh(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reached from DoProg code "08.05", with user name and function code only.
    ''' </summary>
    Public Sub subDMHuyen(ByVal UserName As String, ByVal FuntionCode As String)
        Dim fm As New obvezo.DMHuyen.frmMainDMHuyen(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reached from DoProg code "08.06", with user name and function code only.
    ''' </summary>
    Public Sub subDMDanToc(ByVal UserName As String, ByVal FuntionCode As String)
        Dim fm As New obvezo.DMDanToc.frmMainDanToc(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reached from DoProg code "08.07", with user name and function code only.
    ''' </summary>
    Public Sub subDMTonGiao(ByVal UserName As String, ByVal FuntionCode As String)
        Dim fm As New obvezo.DMTonGiao.frmMainTonGiao(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subDMTrinhDo(ByVal UserName As String, ByVal FuntionCode As String)
        Dim fm As New obvezo.DMTrinhDo.frmMainTrinhDo(UserName, FuntionCode)
        Try
            ' Unlike the other launchers, this dialog gets fSCREEN as its owner, so it stays in
            ' front of the desktop form while it is open.
            fm.ShowDialog(fSCREEN)
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subLoaiCv(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "05.00". AgentCode is accepted but not passed to the form,
        ' which gets only the user name and function code.
        Dim fm As New obvezo.DM_LoaiCV.frmMainLoaiCV(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subCVGui(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "05.01", with all three standard values.
        Dim fm As New obvezo.CVGui.frmMainCVGui(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subCVNhan(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "05.02", with all three standard values.
        Dim fm As New obvezo.CVNhan.frmMainCVNhan(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subNSPhongBan(ByVal UserName As String, ByVal FuntionCode As String)
        ' Reached from DoProg code "04.02", with no agent code.
        Dim fm As New obvezo.NSPhongBan.frmMainPhongBan(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subDMBangCap(ByVal UserName As String, ByVal FuntionCode As String)
        ' Reached from DoProg code "04.01", with no agent code.
        Dim fm As New obvezo.DMBangCap.frmMainBangCap(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subNSChucVu(ByVal UserName As String, ByVal FuntionCode As String)
        Dim fm As New obvezo.NSChucVu.frmMainChucVu(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subNSNhanVien(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "04.04". Unlike the other "04" entries except the work-report
        ' ones, this form also receives the agent code.
        Dim fm As New obvezo.NSNhanVien.frmMainNhanVien(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subBaoCaoCongViec(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.BCCongViec.frmMainBCCongViec(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTHBaoCaoCongViec(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "04.06". It opens a form named frmMainKTBaoCao from the
        ' THBCCongViec namespace.
        Dim fm As New obvezo.THBCCongViec.frmMainKTBaoCao(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subKHNhomKH(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "06.01", with all three standard values.
        Dim fm As New obvezo.KH_NhomKH.frmMainKHNhomKH(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subKHKhachHang(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "06.02", with all three standard values.
        Dim fm As New obvezo.QuanLiKhachHang.frmMainKH(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subKHHopDong(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.HopDong.frmMainHopDong(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subChietKhauHH(ByVal UserName As String, ByVal FuntionCode As String)
        ' Reached from DoProg code "06.04". The form comes from the RCNetComm namespace and
        ' receives no agent code.
        Dim fm As New obvezo.RCNetComm.frmMainNetComm(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subKHKhachHangTiemNang(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.QuanLiKhachHangTiemNang.frmMainKHTiemNang(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subKHKhachHangThuongXuyen(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "06.06", with all three standard values.
        Dim fm As New obvezo.QuanLiKhachHangVip.frmMainKHVip(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subFFPDoanhSo(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "06.07". Two launchers here open a class named frmMain, so the
        ' namespace is what tells them apart.
        Dim fm As New obvezo.ThongKeDoanhSo.frmMain(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTyleHoahong(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.KH_TLHoaHong.frmMain(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    '*******************************************
    '*******************************************
    Public Sub subRCCountries(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "07.01". AgentCode is accepted, but the form gets only the user
        ' name and function code.
        Dim fm As New obvezo.RCCountries.frmMainCountries(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subRCCities(ByVal UserName As String, ByVal FuntionCode As String)
        Dim fm As New obvezo.RCCities.frmMainCities(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subRCAirports(ByVal UserName As String, ByVal FuntionCode As String)
        Dim fm As New obvezo.RCAirports.frmMainAirports(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTiente(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "03.01.01", with all three standard values.
        Dim fm As New obvezo.RC_Currencies.frmDM_TienTe(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subImportOtherAirlineData(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "02.00", with all three standard values.
        Dim fm As New obvezo.ImportOtherAirlines.frmMain(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subImportAirlineData(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "02.01", with all three standard values.
        Dim fm As New obvezo.ImportFileTxtData.frmImportData(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subEditAirlineData(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "02.02", with all three standard values.
        Dim fm As New obvezo.Update_TicketInfo_Provider.frmMain(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subReportAirlineData(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)

        ' Reached from DoProg code "02.03". The trailing False is a fourth constructor argument of
        ' this form.
        Dim fm As New obvezo.BC_ChenhLech_DLHK.frmMainKiemTra(UserName, FuntionCode, AgentCode, False)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subChitietBanvaHoan(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)

        ' This constructor takes the agent code first and the user name second. The function code
        ' is not passed.
        Dim fm As New obvezo.Report_CT_BANVE_HK.frmMain(AgentCode, UserName)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTonghopBanvaHoan(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)

        Dim fm As New obvezo.BCTH_BanVeHK.frmBCTH_BanveHK(AgentCode, UserName, "08.04")
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTyGia(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "03.01.02", with all three standard values.
        Dim fm As New obvezo.DM_Tygia.frmDM_Tygia(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subLoaiHinhTT(ByVal UserName As String, ByVal FuntionCode As String)
        ' Reached from DoProg code "03.01.03", with no agent code.
        Dim fm As New obvezo.DM_HinhThucTT.frmDM_HinhThucTT(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub


    Public Sub subBaoCaoTaiChinh(ByVal AgentCode As String, ByVal UserName As String)
        Dim fm As New obvezo.BCKeToan.frmDSBC(AgentCode, UserName)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub
    Public Sub subUnpost(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "03.09". It opens the same form type as subKiemTraTT, but with
        ' True as the last argument instead of False.
        Dim fm As New obvezo.KiemTraCheck.frmMainKiemTra(UserName, FuntionCode, AgentCode, True)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subChungTu(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "03.04", with all three standard values.
        Dim fm As New obvezo.Invoices.frmInvoices(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subThanhToanCN(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' The payment form gets the agent code, an empty string, the user name and another empty
        ' string, in that order. It is reached from DoProg code "03.05".
        Dim fm As New obvezo.Invoices.frmThanhToanVe(AgentCode, "", UserName, "")
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTongHopDL(ByVal AgentCode As String)
        ' Reached from DoProg code "03.07" and constructed with the agent code alone.
        Dim fm As New obvezo.TongHop.frmTongHop(AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTongHopDLBanVe(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "03.06", with all three standard values.
        Dim fm As New obvezo.TongHopDLBanVe.frmMain(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subRCReceipts(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "07.04", with all three standard values.
        Dim fm As New obvezo.Receipt.frmReceipts(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subAuditor(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "07.05", with all three standard values.
        Dim fm As New obvezo.TicketControl.frmTicketControl(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTicketInfo(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "07.06", with all three standard values.
        Dim fm As New obvezo.TicketInfo.frmTicketInfo(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subInDeNghiHoanVe(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.RCDeNghiHoan.frmMainDeNghiHoan(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subKiemTraTT(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "07.08". It shares its form type with subUnpost; the final
        ' False is the only difference in how the two are built.
        Dim fm As New obvezo.KiemTraCheck.frmMainKiemTra(UserName, FuntionCode, AgentCode, False)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subBaoGia(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "07.09", with all three standard values.
        Dim fm As New obvezo.BaoGia.frmMainBaoGia(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subExchangeOrder(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.ExchangeOrde.frmMainEX_ORDER(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subBaogiaTour(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.BaoGiaTour.frmMainBaoGiaTour(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subBaogiaBaoHiem(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.BaoGiaBaoHiem.frmMainBaogiaBH(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTaiKhoan(ByVal UserName As String, ByVal FuntionCode As String)
        ' Reached from DoProg code "03.01.04", with no agent code.
        Dim fm As New obvezo.KTTaiKhoan.frmMainTaiKhoan(UserName, FuntionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subLoaiChungTu(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.DM_KTLoaiCT.frmKT_ChungTu(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subLoaiKetChuyenKhac(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.KetChuyenPara.frmMainlKetChuyen(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTyGiaMua(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.DM_Tygia_Mua.frmDM_Tygia_Mua(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subDongMoKyKeToan(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "03.02", with all three standard values.
        Dim fm As New obvezo.DongMoKyKT.frmDongMoKyKT(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subSoDuDauNam(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        Dim fm As New obvezo.SoDuDN.frmSoDuDN(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subIntro()
        ' Reached from DoProg code "01.01". No user context is passed to the form.
        Dim fm As New frmIntro()
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subCauHinh()
        ' Main also opens this form when the connection check fails, and there it reads
        ' DialogResult. Here the result is ignored.
        Dim fm As New obvezo.CauHinh.frmMain()
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subNhatKy(ByVal AgentCode As String)
        ' Reached from DoProg code "09.05", with the agent code only.
        Dim fm As New obvezo.NhatKySuDung.frmNhatKy(AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub
    Public Sub subAgentInfo(ByVal UserName As String, ByVal FunctionCode As String, ByVal AgentCode As String, ByVal UseType As String)
        ' Reached from DoProg code "09.06". All four values, including UseType, go to the form in
        ' the order received.
        Dim fm As New obvezo.AgentConfig.frmMainAgentConfig(UserName, FunctionCode, AgentCode, UseType)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subSystemPara(ByVal UserName As String, ByVal FunctionCode As String, ByVal AgentCode As String)
        ' This constructor expects agent code, user name and function code, a different order from
        ' this sub's own parameters.
        Dim fm As New obvezo.System_Para.frmMain(AgentCode, UserName, FunctionCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subUsers(ByVal AgentCode As String, ByVal UserName As String)
        ' The constructor takes the agent code first, then the user name. It is reached from
        ' DoProg code "09.01.02".
        Dim fm As New obvezo.Users.frmUsers(AgentCode, UserName)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subUserGroup(ByVal AgentCode As String)
        ' Reached from DoProg code "09.01.01", with the agent code only.
        Dim fm As New obvezo.UserGroup.frmUserGroup(AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subChangePass()
        ' The form takes the global sUsername directly rather than a parameter, so it always edits
        ' the logged-in user.
        Dim fm As New obvezo.ChangePass.frmUserInfor(sUsername)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subDSBaoCao(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "09.02", with all three standard values.
        Dim fm As New obvezo.DM_HTBaoCao.frmDM_HTBaoCao(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    Public Sub subTaoNamLamViec(ByVal UserName As String, ByVal FuntionCode As String, ByVal AgentCode As String)
        ' Reached from DoProg code "09.03", with all three standard values.
        Dim fm As New obvezo.NamLamViec.frmNamLamViec(UserName, FuntionCode, AgentCode)
        Try
            fm.ShowDialog()
        Catch ex As Exception
            uError("DoProg: " & ex.Message)
        Finally
            fm.Dispose()
            fm = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' STAThread puts the main thread in a single-threaded COM apartment, which Windows Forms needs
    ''' for common dialogs, the clipboard and drag-and-drop.
    ''' </summary>
    <STAThread()> _
    Public Sub Main()
        ' Startup runs in this order: splash screen, connection check, licence check through
        ' fcnCheckAgentCode, creation of the usage-log object, ADMIN rights sync, and then the
        ' desktop shown modally, which keeps Main alive until the desktop closes. A failed
        ' connection check opens the configuration form once and retries; a second failure exits.
        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim flag As Boolean
            Dim frmSplash As New frmSplash()
            frmSplash.Show()
            frmSplash.Refresh()
            ' Refresh paints the splash before the two-second pause because no message loop is
            ' running yet to paint it.
            System.Threading.Thread.Sleep(2000)
            ' The connection result is kept in flag so the splash can close before any message box
            ' appears.
            If IsCorrectConfiguration() Then
                flag = True
            Else
                flag = False
            End If
            ' The splash and the wait cursor are cleared on both paths before any message or form
            ' is shown.
            frmSplash.Close()
            frmSplash = Nothing
            System.Windows.Forms.Cursor.Current = Cursors.Default
            If flag Then
                ' A False result covers both "no matching agent row" and any exception, because
                ' fcnCheckAgentCode returns False from its Catch.
                If fcnCheckAgentCode() = False Then
                    clsCommon.uMsgboxInfo("Chương trình chưa có bản quyền!" & vbCrLf & "Liên hệ với công ty Example Software Company" & vbCrLf & "Số 1 Đường Mẫu - Quận Mẫu - Thành phố Mẫu" & vbCrLf & "DT: 000.0000000 hoặc 000.0000001 hoặc 000.0000002")
                    Application.Exit()
                    Exit Sub
                End If
                ' objNhatKy must exist before fSCREEN opens, because DoProg's exit branch writes
                ' to it.
                objNhatKy = New clsHT_ND_QTSD
                '* load for ADMIN - Can them cac quyen moi vao ADMIN
                Update_ADMIN_Rights()
                ' ShowDialog blocks here until the desktop closes, and Main then returns, ending
                ' the application.
                fSCREEN.ShowDialog()
            Else
                clsCommon.uMsgboxInfo("Thông số kết nối CSDL không đúng. Hãy thiết lập lại.")
                Dim f As New obvezo.CauHinh.frmMain
                f.ShowDialog()
                ' Cancel on the configuration form ends the program. Any other result leads to one
                ' more connection check.
                If f.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    Application.Exit()
                    Exit Sub
                End If

                ' The connection check is re-run after the configuration form closes. The branch
                ' that follows repeats the first path, except that it stops with End when the
                ' licence check fails.
                If IsCorrectConfiguration() Then
                    'Neu thong so ket noi dung theo lan dau 
                    If fcnCheckAgentCode() = False Then
                        clsCommon.uMsgboxInfo("Chương trình chưa có bản quyền!" & vbCrLf & "Liên hệ với công ty Example Software Company" & vbCrLf & "Số 1 Đường Mẫu - Quận Mẫu - Thành phố Mẫu" & vbCrLf & "DT: 000.0000000 hoặc 000.0000001 hoặc 000.0000002")
                        End
                    End If
                    objNhatKy = New clsHT_ND_QTSD
                    '* load for ADMIN - Can them cac quyen moi vao ADMIN
                    Update_ADMIN_Rights()
                    fSCREEN.ShowDialog()
                Else
                    clsCommon.uMsgboxInfo("Thông số kết nối CSDL không đúng!")
                    Application.Exit()
                End If
            End If
        Catch ex As Exception
            ' Any startup exception is reported with a "SubMain::" prefix and ends the program.
            clsCommon.uError("SubMain:: " & ex.Message)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' The licence check reads the encrypted AGENT_CODE registry value, decrypts it with
    ''' clsAlgorithm, and places the plain text directly after IN in the agent query, so the
    ''' decrypted text must itself form a parenthesized SQL value list. At least one matching
    ''' tblRC_Agents row returns True and fills gAgentCode with the whole list text, and
    ''' stb_AgentCode and stb_AgentName from the first row only. Any exception from the registry
    ''' read, the decryption or the query returns False.
    ''' </summary>
    Public Function fcnCheckAgentCode() As Boolean
        Dim clsCom As New clsCommon
        Dim clsAl As New clsAlgorithm
        Dim objDal As New clsDAL("SQLSERVER")
        Dim ds As New DataSet()

        Try
            Dim strEncrypt, strDecrypt, strSQL As String
            strEncrypt = clsCom.RegisterReader("SOFTWARE\\MICROSOFT\\Windows NT\\CurrentVersion\\ABCsys", "AGENT_CODE", "")
            strDecrypt = clsAl.DecryptString(strEncrypt)
            strSQL = "SELECT * FROM tblRC_Agents WHERE CODE IN " & strDecrypt
            ds = objDal.fcnExecQuery(strSQL, "tbl")
            ' Only the row count decides the result. When the list matches several agents, the
            ' first returned row supplies the displayed code and name.
            If ds.Tables(0).Rows.Count > 0 Then
                gAgentCode = strDecrypt
                stb_AgentCode = ds.Tables(0).Rows(0)("CODE").ToString
                stb_AgentName = ds.Tables(0).Rows(0)("NAME").ToString
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            clsCom = Nothing
            clsAl = Nothing
            objDal = Nothing
            ds = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal; O'Neil becomes
    ''' O''Neil. LoadIcon, AddIcon, Get_MenuName and Get_NGuoiDungID pass their string values
    ''' through it.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the desktop shortcuts. It selects this user's tblHT_Icon rows whose Menu_ID the
    ''' user may still see, using the same permission rule as INIT_MENU, and adds one image label
    ''' per row to fSCREEN.PictureBox1. Placement continues from the current SoIcon, so RemoveAll
    ''' should run first for a fresh layout.
    ''' </summary>
    Public Sub LoadIcon()
        Dim ds As New DataSet
        Dim objDal As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String
            ' In SQL, AND binds tighter than OR, so a menu code qualifies when it is visible with
            ' a non-empty submn_name, or is "C" or "D", or is granted to one of the user's
            ' permission groups.
            strSQL = "SELECT * FROM tblHT_Icon WHERE user_name='" & SqlText(sUsername) & "' AND Menu_ID IN (SELECT Ma FROM tblHT_Quyen WHERE visible=1 AND submn_name <> '' OR Ma in ('D','C') OR  ID IN (SELECT DISTINCT QUYENID FROM TBLHT_NHOM_QUYEN "
            strSQL = strSQL & "                 WHERE NHOMQUYENID IN ( "
            strSQL = strSQL & "                   SELECT NHOMQUYENID FROM TBLHT_ND_QUYEN   "
            strSQL = strSQL & "                      WHERE NGUOIDUNGID IN ( "
            strSQL = strSQL & "                       SELECT ID FROM TBLHT_NGUOIDUNG   "
            ' ORDER BY Menu_ID lays the icons out in menu-code order, not in the order the user
            ' pinned them.
            strSQL = strSQL & "                          WHERE TEN=N'" & SqlText(sUsername) & "')))) ORDER BY Menu_ID "
            ds = objDal.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Dim i As Integer
                Dim IC As Icon
                For i = 0 To ds.Tables(0).Rows.Count - 1
                    IC = New Icon
                    idmenu = ds.Tables(0).Rows(i).Item("menu_id").ToString
                    IC.ID = idmenu
                    With IC.lblText
                        .Text = ds.Tables(0).Rows(i).Item("TenIcon").ToString
                        ' Bitmaps load from CurDir plus the Bitmaps folder, so the path is
                        ' relative to the working directory, not the executable. A missing file
                        ' throws, and the Catch then skips every remaining row.
                        .Image = Image.FromFile(CurDir & DIR_BITMAP & ds.Tables(0).Rows(i).Item("Anh").ToString)
                        .ImageAlign = ContentAlignment.TopCenter
                        .TextAlign = ContentAlignment.BottomCenter
                        .BackColor = System.Drawing.Color.Transparent
                        .ForeColor = System.Drawing.Color.Black
                        .Height = 60
                        .Width = 100
                        .Font = New System.Drawing.Font("Microsoft San Serif", 8)
                        ' Icons sit in two rows of nine. Slots 0 to 8 are 110 px above the
                        ' desktop's bottom edge, and slots 9 to 17 are 180 px above it. Each step
                        ' is one ninth of the desktop width minus 4 px, so on a 900 px wide
                        ' desktop slot 2 lands at x = 15 + 2*96 = 207 and slot 10 at x = 15 + 1*96
                        ' = 111. From slot 18 on, no location is set.
                        If SoIcon < 9 Then
                            .Location = New Point(CInt(15 + SoIcon * ((fSCREEN.Width / 9) - 4)), fSCREEN.Height - 110)
                        ElseIf SoIcon > 8 And SoIcon < 18 Then
                            .Location = New Point(CInt(15 + (SoIcon - 9) * ((fSCREEN.Width / 9) - 4)), fSCREEN.Height - 180)
                        End If
                        ' SoIcon counts the labels placed so far and is the slot index for the
                        ' next one.
                        SoIcon += 1
                    End With
                    ' The label itself is what the desktop hosts; the Icon object only carries the
                    ' ID and is not kept after the loop.
                    fSCREEN.PictureBox1.Controls.Add(IC.lblText)
                Next i
            End If
        Catch ex As Exception
            clsCommon.uError("LoadIcon:: " & ex.Message)
        Finally
            ds = Nothing
            objDal = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Removes every Label from PictureBox1 except the one named "lblMenu", disposing each label
    ''' and its image. It then sets SoIcon to 0, so LoadIcon or AddIcon start again at the first
    ''' slot.
    ''' </summary>
    Public Sub RemoveAll()
        Dim j As Integer
        Dim Buttons As Control
        For j = 1 To SoIcon
            For Each Buttons In fSCREEN.PictureBox1.Controls
                If TypeOf Buttons Is Label AndAlso (Buttons.Name <> "lblMenu") Then
                    fSCREEN.PictureBox1.Controls.Remove(Buttons)
                    ' The image is taken from the label before the label is disposed, then
                    ' disposed itself. This releases the file lock that Image.FromFile keeps on
                    ' the bitmap.
                    Dim img As Image = CType(Buttons, Label).Image
                    Buttons.Dispose()
                    If img IsNot Nothing Then img.Dispose()
                End If
            Next
        Next j
        SoIcon = 0
    End Sub

    ''' <summary>
    ''' Pins the menu item described by idmenu, textmenu and iconmenu to the desktop. SoIcon becomes
    ''' the user's stored icon count; a second icon for the same menu_id is refused with a message,
    ''' and so is any new icon once 18 are stored. Otherwise a label is placed in the next slot and
    ''' a matching tblHT_Icon row is inserted.
    ''' </summary>
    Public Sub AddIcon()
        Dim IC As New Icon
        Dim ds As New DataSet, dsCount As New DataSet

        Dim objDal As New clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "SELECT Count(Menu_id) as SoIcon FROM tblHT_Icon WHERE User_Name='" & SqlText(sUsername) & "'"
            dsCount = objDal.fcnExecQuery(strSQL, "tbl")
            ' SoIcon comes from the database count, not from the labels on screen, so the slot
            ' follows the stored rows. For example, 5 stored icons put the new one in slot 5, the
            ' sixth position of the bottom row.
            SoIcon = CType(dsCount.Tables(0).Rows(0).Item("SoIcon"), Integer)
            strSQL = "SELECT * FROM tblHT_Icon WHERE menu_id='" & SqlText(idmenu) & "' AND User_Name='" & SqlText(sUsername) & "'"
            ds = objDal.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count <= 0 Then
                ' Eighteen slots fill both rows of nine, which is the layout's whole capacity.
                If SoIcon >= 18 Then
                    uMsgboxInfo("Quá nhiều biểu tượng. Không tạo thêm nữa!")
                    Exit Sub
                End If
                With IC
                    .ID = idmenu
                    With .lblText
                        .Text = textmenu
                        .Image = Image.FromFile(CurDir & DIR_BITMAP & iconmenu)
                        .ImageAlign = ContentAlignment.TopCenter
                        .TextAlign = ContentAlignment.BottomCenter
                        .BackColor = System.Drawing.Color.Transparent
                        .ForeColor = System.Drawing.Color.Black
                        .Height = 60
                        .Width = 100
                        .Font = New System.Drawing.Font("Microsoft San Serif", 8)
                        If SoIcon < 9 Then
                            ' This uses the same slot geometry as LoadIcon; the two formulas must
                            ' change together, or pinned and reloaded icons will land in different
                            ' places.
                            .Location = New Point(CInt(15 + SoIcon * ((fSCREEN.Width / 9) - 4)), fSCREEN.Height - 110)
                        ElseIf SoIcon > 8 And SoIcon < 18 Then
                            .Location = New Point(CInt(15 + (SoIcon - 9) * ((fSCREEN.Width / 9) - 4)), fSCREEN.Height - 180)
                        End If
                        SoIcon += 1
                    End With
                    ' The label goes on screen before the insert runs. If the insert throws, the
                    ' label stays visible until the next rebuild, and the error is reported by the
                    ' Catch.
                    fSCREEN.PictureBox1.Controls.Add(.lblText)
                    objDal.fcnExecNonQuery("INSERT INTO tblHT_Icon(user_name,menu_id,TenIcon,Anh) VALUES(N'" & SqlText(sUsername) & "',N'" & SqlText(idmenu) & "',N'" & SqlText(textmenu) & "',N'" & SqlText(iconmenu) & "')")
                End With

            Else
                uMsgboxInfo("Biểu tượng này đã có ngoài màn hình!")
            End If

        Catch ex As Exception
            clsCommon.uError("AddIcon:: " & ex.Message)
        Finally
            ds = Nothing
            dsCount = Nothing
            objDal = Nothing
        End Try
    End Sub
    'Tao menu: MNU_FORM(0) la menu cap 1, moi muc co menu con co mot MNU_FORM rieng (Tag = Ma cua muc cha)
    Public Sub INIT_MENU()
        ' Builds the menus in two passes over one query result. The first pass creates a form for
        ' each row that has a submenu. The second pass turns, for each form, the rows whose parent
        ' code equals the form's Tag into mnuITEM entries stacked downward.
        Dim ds As New DataSet
        Dim objDal As New clsDAL("SQLSERVER")
        Dim i As Int16, n As Integer, strMa As String
        Try
            ' Popups from an earlier build are disposed first, indexed with the previous NOF,
            ' before NOF and the array are reset.
            If Not MNU_FORM Is Nothing Then
                For i = 0 To NOF
                    MNU_FORM(i).Dispose()
                Next i
            End If
            Lev_Total = GET_LEVEL()
            ' Applies the same permission rule as LoadIcon, with the user name passed as a
            ' parameter. ORDER BY Ma lists the children in code order, and Fill opens and closes
            ' the connection itself.
            Dim cmd As New SqlCommand("SELECT * FROM tblHT_Quyen WHERE visible=1 AND submn_name <> '' OR Ma in ('D','C') OR ID IN (SELECT QUYENID FROM TBLHT_NHOM_QUYEN WHERE NHOMQUYENID IN (SELECT NHOMQUYENID FROM TBLHT_ND_QUYEN WHERE NGUOIDUNGID IN (SELECT ID FROM TBLHT_NGUOIDUNG WHERE TEN=@Ten))) ORDER BY Ma", New SqlConnection(objDal.sConn))
            cmd.Parameters.AddWithValue("@Ten", sUsername)
            Call New SqlDataAdapter(cmd).Fill(ds)
            NOF = 0
            ' ReDim without Preserve discards the old array, and NOF restarts at 0 for the root.
            ReDim MNU_FORM(0)
            MNU_FORM(0) = New frmMenu
            ' AccessibleDescription carries the menu level as text, here "1" for the root.
            MNU_FORM(0).AccessibleDescription = "1"
            MNU_FORM(0).Tag = ""
            For Each r As DataRow In ds.Tables(0).Rows
                If r("submn_name").ToString <> "" Then
                    NOF = CShort(NOF + 1)
                    ReDim Preserve MNU_FORM(NOF)
                    MNU_FORM(NOF) = New frmMenu
                    ' A submenu is one level below its parent row. A row whose trimmed level_ ends
                    ' in 2 produces a form marked "3". Only the last character is read.
                    MNU_FORM(NOF).AccessibleDescription = CStr(Val(Right(Trim(r("level_").ToString), 1)) + 1)
                    MNU_FORM(NOF).Tag = r("Ma").ToString
                End If
            Next
            For i = 0 To NOF
                n = 0
                For Each r As DataRow In ds.Tables(0).Rows
                    strMa = r("Ma").ToString
                    ' The parent code is everything before the last dot. In "03.01.02" the last
                    ' dot is at index 5, giving "03.01". "03" has no dot, so LastIndexOf gives -1,
                    ' Max raises it to 0, and the result is "", which matches the root Tag.
                    If strMa.Substring(0, Math.Max(strMa.LastIndexOf("."), 0)) = CStr(MNU_FORM(i).Tag) Then
                        Dim mnu As New mnuITEM
                        mnu.ID = strMa
                        mnu.TEXT = r("Ten").ToString
                        mnu.ICON = r("icon").ToString
                        mnu.LEVEL = CShort(Val(Right(Trim(r("level_").ToString), 1)))
                        mnu.TYPE = r("type").ToString
                        ' CHILD is 1 exactly when the row has its own submenu form, which the
                        ' first pass created under the same submn_name test.
                        mnu.CHILD = If(r("submn_name").ToString <> "", 1, 0)
                        mnu.PARENTFORM = MNU_FORM(i)
                        ' Rows are 32 px apart, so the fourth child (n = 3) starts at y = 96.
                        mnu.TOP = n * 32
                        ' Only root items are indented, by 24 px.
                        mnu.LEFT = If(i = 0, 24, 0)
                        mnu.KhoiTao(MNU_FORM(i))
                        n += 1
                    End If
                Next
                ' A form's height is 32 px per child, so 5 children give 160 px. The root is 290
                ' px wide and submenus are 258 px.
                MNU_FORM(i).ClientSize = New Size(If(i = 0, 290, 258), n * 32)
            Next i
        Catch ex As Exception
            uError("Start_up.INIT_MENU:: " & ex.Message)
        Finally
            ds = Nothing
            objDal = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the largest last character of the trimmed level_ across visible tblHT_Quyen rows;
    ''' levels "1", "2" and "3" give 3. A last character that is not a digit, or an empty level_,
    ''' makes the conversion throw. The message is then shown and the function returns Int16's
    ''' default of 0.
    ''' </summary>
    Private Function GET_LEVEL() As Int16
        Dim strSQL As String = "SELECT level_ FROM tblHT_Quyen WHERE visible=1"
        Dim ds As New DataSet
        Dim i As Integer
        Dim lev As Int16 = 0, My_Level As Int16 = 0
        Dim objDal As New clsDAL("SQLSERVER")
        Try
            ds = objDal.fcnExecQuery(strSQL, "tbl")
            For i = 0 To ds.Tables(0).Rows.Count - 1
                lev = CType(Microsoft.VisualBasic.Right(CType(Microsoft.VisualBasic.Trim(ds.Tables(0).Rows(i)("level_").ToString), String), 1), Int16)
                If lev > My_Level Then My_Level = lev
            Next i
            Return My_Level
        Catch ex As Exception
            uError("Start_up.GET_LEVEL:: " & ex.Message)
        Finally
            ds = Nothing
            objDal = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Looks up a permission's display name (Ten) by its code. A missing code gives "". An error
    ''' shows a message and returns Nothing, which DoProg's string concatenation treats as empty.
    ''' </summary>
    Private Function Get_MenuName(ByVal FunctionCode As String) As String
        Dim strSQL As String = "SELECT Ten FROM tblHT_Quyen WHERE Ma='" & SqlText(FunctionCode) & "'"
        Dim ds As New DataSet
        Dim objDal As New clsDAL("SQLSERVER")
        Try
            ds = objDal.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return CStr(ds.Tables(0).Rows(0).Item(0))
            Else
                Return ""
            End If
        Catch ex As Exception
            uError("Startup.Get_MenuName:: " & ex.Message)
        Finally
            ds = Nothing
            objDal = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Maps a user name to its tblHT_NguoiDung ID. An unknown name gives 0, and an error also ends
    ''' with 0 after the message.
    ''' </summary>
    Private Function Get_NGuoiDungID(ByVal UserName As String) As Integer
        Dim strSQL As String = "SELECT ID FROM tblHT_NguoiDung WHERE Ten=N'" & SqlText(UserName) & "'"
        Dim ds As New DataSet
        Dim objDal As New clsDAL("SQLSERVER")
        Try
            ds = objDal.fcnExecQuery(strSQL, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return CType(ds.Tables(0).Rows(0).Item(0), Integer)
            Else
                Return 0
            End If
        Catch ex As Exception
            uError("Startup.Get_NGuoiDungID:: " & ex.Message)
        Finally
            ds = Nothing
            objDal = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs once at startup, before the desktop opens. clsS.CheckADMIN is called first, and then
    ''' the query links to the ADMIN group every tblHT_Quyen permission it does not yet have.
    ''' </summary>
    Private Sub Update_ADMIN_Rights()
        Dim strSQL As String
        Dim objDal As New clsDAL("SQLSERVER")
        Dim clsS As New Users.clsUserBUS
        Try
            'Kiem tra xem co cac menu nao chua gan cho ADMIN hay ko?
            clsS.CheckADMIN()

            ' When no ADMIN group exists, nothing is inserted. NOT IN skips IDs that are already
            ' linked, so rerunning the query adds no duplicates, and a permission added to
            ' tblHT_Quyen reaches ADMIN at the next start.
            strSQL = "if exists(select * from tblHT_NhomQuyen where Ma='ADMIN') Insert into tblHT_Nhom_Quyen(QuyenID,NhomQuyenID) select ID as QuyenID, (select ID from tblHT_NhomQuyen where Ma='ADMIN') as NhomQuyenID from tblHT_Quyen  where ID not in (Select QuyenID from tblHT_Nhom_Quyen where NhomQuyenID=(select ID from tblHT_NhomQuyen where Ma='ADMIN'))"
            objDal.fcnExecNonQuery(strSQL)
        Catch ex As Exception
            uError("Startup.Get_NGuoiDungID:: " & ex.Message)
        Finally
            objDal = Nothing
            clsS = Nothing
        End Try
    End Sub
End Module
