Imports obvezo.DAL
Public Class clsCountries_BUS
    Public Sub New()
        MyBase.New()
    End Sub

    Public Shared Function LoadData() As DataSet
        'Mục đích: Đưa dữ liệu vào danh mục
        Dim dsReturn As DataSet

        Dim cls As New DAL.clsDAL("SQLSERVER")
        Try
            Dim strSQL As String = "SELECT CODE,COUNTRY_NAME,CREATED_USER,CREATED_DATE,LATEST_USER,LATEST_DATE,ID FROM tblRC_Countries order by COUNTRY_NAME"
            dsReturn = cls.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            MsgBox("clsCountries_BUS.LoadData:: " & ex.Message)
        Finally
            cls = Nothing 'Giải phóng đối tượng
        End Try
        Return dsReturn
    End Function

    Public Shared Function LoadDataTimKiem(ByVal strDieuKien As String) As DataSet
        'Purpose: Lấy thông tin dữ liệu từ bảng country và đổ vào lưới
        'Tạo đối tượng dataset
        Dim dsReturn As DataSet

        'Tạo đối tượng DAL sẽ thao tác với database
        Dim cls As New DAL.clsDAL("SQLSERVER")

        Try
            Dim strSQL As String = "SELECT CODE,COUNTRY_NAME,CREATED_USER,CREATED_DATE,LATEST_USER,LATEST_DATE,ID FROM tblRC_Countries "

            If strDieuKien.Trim <> "" Then
                strSQL &= " WHERE " & strDieuKien
            End If

            'Lấy toàn bộ thông tin đổ vào dataset
            dsReturn = cls.fcnExecQuery(strSQL, "tbl")

        Catch ex As Exception
            'Thông báo lỗi cho người dùng
            MsgBox("clsCountries_BUS.LoadDataTimKiem:: " & ex.Message)
        Finally
            cls = Nothing 'Giải phóng đối tượng
        End Try
        Return dsReturn
    End Function

    Public Shared Function fcnCheckExistCode(ByVal strCodeMoi As String, ByVal strCodeHienTai As String) As Boolean
        'Muc đích: Kiem tra xem CODE co trung hay khong.
        'strCodeMoi : mã cần đưa vào kiểm tra trùng
        'strCodeHienTai: mã hiện tại , = ""  khi nhậpvào mới, <>"" khi nhảy đêns record đang chọn

        Dim cls As New DAL.clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim sqlQuery As String = "SELECT * FROM tblRC_Countries WHERE CODE = N'" & Replace(strCodeMoi, "'", "''") & "'"
            If strCodeHienTai.Trim <> "" Then
                sqlQuery &= " AND CODE <> N'" & Replace(strCodeHienTai, "'", "''") & "'"
            End If

            ds = cls.fcnExecQuery(sqlQuery, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                fcnCheckExistCode = True
            Else
                fcnCheckExistCode = False
            End If
        Catch ex As Exception
            clsCommon.uError("fcnCheckExistCode: " & ex.Message)
            fcnCheckExistCode = True
        Finally
            cls = Nothing
            ds = Nothing
        End Try
    End Function

    Public Shared Function fcnCheckExistCountryName(ByVal strCountryNameMoi As String, ByVal strCountryNameHienTai As String) As Boolean
        'strCountryNameMoi : tên cần đưa vào kiểm tra trùng
        'strCountryNameHienTai: tên hiện tại , = ""  khi nhậpvào mới, <>"" khi nhảy đêns record đang chọn

        Dim cls As New DAL.clsDAL("SQLSERVER")
        Dim ds As New DataSet
        Try
            Dim sqlQuery As String = "SELECT * FROM tblRC_Countries WHERE COUNTRY_NAME = N'" & Replace(strCountryNameMoi, "'", "''") & "'"
            If strCountryNameHienTai.Trim <> "" Then
                sqlQuery &= " AND COUNTRY_NAME <> N'" & Replace(strCountryNameHienTai, "'", "''") & "'"
            End If
            ds = cls.fcnExecQuery(sqlQuery, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                fcnCheckExistCountryName = True
            Else
                fcnCheckExistCountryName = False
            End If
        Catch ex As Exception
            clsCommon.uError(ex.Message)
            fcnCheckExistCountryName = True
        End Try
    End Function

    Public Shared Function fcnCheckXoa(ByVal stringCODE As String) As Boolean

        Dim cls As New DAL.clsDAL("SQLSERVER")
        Dim dsRegions As New DataSet

        Try
            Dim strSQL As String

            strSQL = "select ID  from tblRC_Cities where COUNTRY_CODE = N'" _
                                                        & Replace(stringCODE, "'", "''") & "' "

            dsRegions = cls.fcnExecQuery(strSQL, "tbl")

            If dsRegions.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            clsCommon.uMsgboxInfo("clsCountries_BUS.fcnCheckXoa:: " & ex.Message)
            Return True
        Finally
            cls = Nothing
        End Try
    End Function

End Class
