Imports obvezo.DAL
#Region " Lớp User "
''' <summary>
''' Holds the fields of one user row. Loading and saving come from clsEntity, which receives the
''' table name either through the ID constructor or through sTenBang.
''' </summary>
Public Class clsUser
    Inherits clsEntity

#Region " Khai báo biến "
    Private m_AgentCode As String
    Private m_Ten As String
    Private m_HoTen As String
    Private m_MoTa As String
    Private m_MatKhau As String
    ''' <summary>
    ''' The status and supervisor flags are kept as integers. fcnLoadUser converts them to bit in
    ''' SQL, so any nonzero value reads back as 1.
    ''' </summary>
    Private m_TrangThai As Integer
    Private m_IsSupervisor As Integer
    Private m_MaNhanVien As String
#End Region

#Region " Khởi tạo "

    ' Khởi tạo tường minh
    Public Sub New()
        MyBase.New()
    End Sub

    ' Khởi tạo với giá trị cho trước
    Public Sub New(ByVal ID As Object)
        ' Passes the table name together with the ID to the base class. The parameterless
        ' constructor passes no table, so CheckADMIN sets sTenBang itself before calling Update.
        MyBase.New(ID, "tblHT_NguoiDung")
    End Sub

#End Region

#Region " Định nghĩa các thành phần public "

    Public Property AgentCode() As String
        Get
            Return m_AgentCode
        End Get
        Set(ByVal Value As String)
            m_AgentCode = Value
        End Set
    End Property

    Public Property Ten() As String
        Get
            Return m_Ten
        End Get
        Set(ByVal Value As String)
            m_Ten = Value
        End Set
    End Property

    Public Property HoTen() As String
        Get
            Return m_HoTen
        End Get
        Set(ByVal Value As String)
            m_HoTen = Value
        End Set
    End Property

    Public Property MoTa() As String
        Get
            Return m_MoTa
        End Get
        Set(ByVal Value As String)
            m_MoTa = Value
        End Set
    End Property

    Public Property MatKhau() As String
        Get
            Return m_MatKhau
        End Get
        Set(ByVal Value As String)
            m_MatKhau = Value
        End Set
    End Property

    Public Property IsSupervisor() As Integer
        Get
            Return m_IsSupervisor
        End Get
        Set(ByVal Value As Integer)
            m_IsSupervisor = Value
        End Set
    End Property

    Public Property TrangThai() As Integer
        Get
            Return m_TrangThai
        End Get
        Set(ByVal Value As Integer)
            m_TrangThai = Value
        End Set
    End Property

    Public Property MaNhanVien() As String
        Get
            Return m_MaNhanVien
        End Get
        Set(ByVal Value As String)
            m_MaNhanVien = Value
        End Set
    End Property
#End Region

End Class
#End Region

#Region " Lớp nghiệp vụ "
''' <summary>
''' Each method opens its own clsDAL on the "SQLSERVER" connection, builds SQL text, and returns a
''' DataSet or a flag. Errors are reported through uError and never rethrown.
''' </summary>
Public Class clsUserBUS
    ''' <summary>
    ''' Only fcnLoadUser writes this field. The other methods declare a local strSQL that hides it.
    ''' </summary>
    Private strSQL As String

#Region " Constructor "
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region " Nạp các nhóm quyền "
    ''' <summary>
    ''' AgentCode is appended right after IN, so callers must pass a full parenthesised list. For
    ''' example, "('STA','HN')" yields "AgentCode IN ('STA','HN')". The ADMIN group is always
    ''' excluded. On error no Return runs, so the result is Nothing.
    ''' </summary>
    Public Function fcnLoadUserGroup(ByVal AgentCode As String) As DataSet
        Dim dal As clsDAL
        Try
            dal = New clsDAL("SQLSERVER")
            Dim str As String = "SELECT ID,Ten FROM tblHT_NhomQuyen WHERE Ma<>'ADMIN' AND AgentCode IN " & AgentCode
            Return dal.fcnExecQuery(str, "tbl")
        Catch ex As Exception
            obvezo.clsCommon.uError(ex.Message)
        Finally
            dal = Nothing
        End Try
    End Function
#End Region

#Region " Nạp tất cả người dùng thuộc một group xác định hoặc tất cả những người dùng "
    Public Function fcnLoadUser(ByVal NhomID As Integer, ByVal AgentCode As String) As DataSet
        Dim dal As clsDAL
        Try
            dal = New clsDAL("SQLSERVER")
            ' A positive NhomID selects members of that group through tblHT_ND_Quyen and ignores
            ' AgentCode. Zero or a negative value selects by the agent list instead. The ADMIN
            ' user is left out in both cases.
            If NhomID > 0 Then
                strSQL = "SELECT Ten,HoTen,MoTa,ID,Convert(bit,TrangThai),Convert(bit,IsSupervisor) " & _
                         "FROM tblHT_NguoiDung WHERE Ten<>'ADMIN' AND ID IN " & _
                         "(SELECT NguoiDungID FROM tblHT_ND_Quyen WHERE NhomQuyenID=" & NhomID & ")"
            Else
                strSQL = "SELECT Ten,HoTen,MoTa,ID,Convert(bit,TrangThai),Convert(bit,IsSupervisor) " & _
                        "FROM tblHT_NguoiDung WHERE Ten<>'ADMIN' " & _
                        "AND AgentCode IN " + AgentCode

            End If
            Return dal.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            obvezo.clsCommon.uError(ex.Message)
            Return Nothing
        Finally
            dal = Nothing
        End Try
    End Function

#End Region

#Region " Kiểm tra user ? "
    Public Function fcnCheckUser(ByVal TenDangNhap As String) As Boolean
        Dim dal As clsDAL, ds As New DataSet
        Try
            dal = New clsDAL("SQLSERVER")
            ' Single quotes in the login name are doubled so the name stays one SQL string
            ' literal. For example, O'Ha becomes 'O''Ha'.
            Dim strSQL As String = "SELECT * FROM tblHT_NguoiDung WHERE Ten='" & Replace(TenDangNhap, "'", "''") & "'"
            ds = dal.fcnExecQuery(strSQL, "tbl")
            ' Any matching row means the name is taken. The Catch branch also returns True, so an
            ' error is treated the same as an existing user.
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            obvezo.clsCommon.uError(ex.Message)
            Return True
        Finally
            dal = Nothing : ds = Nothing
        End Try
    End Function
#End Region

#Region " Nạp các nhóm quyền của user hiện hành "
    ''' <summary>
    ''' The outer filter matches fcnLoadGroupOUT's and this subquery keeps IN where fcnLoadGroupOUT
    ''' uses NOT IN. Together the two results split the agent's non-ADMIN groups into those assigned
    ''' to UserID and those not assigned.
    ''' </summary>
    Public Function fcnLoadGroupIN(ByVal UserID As Integer, ByVal AgentCode As String) As DataSet
        Dim dal As clsDAL, strSQL As String

        Try
            dal = New clsDAL("SQLSERVER")
            strSQL = "SELECT Ten,ID FROM tblHT_NhomQuyen WHERE AgentCode IN " & AgentCode & " AND Ma<>'ADMIN' AND ID IN " & _
                     "(SELECT NhomQuyenID FROM tblHT_ND_Quyen WHERE NguoiDungID=" & UserID & ")"
            Return dal.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            obvezo.clsCommon.uError(ex.Message)
        Finally
            dal = Nothing
        End Try
    End Function
#End Region

#Region " Nạp những nhóm quyền của user không ? "
    Public Function fcnLoadGroupOUT(ByVal UserID As Integer, ByVal AgentCode As String) As DataSet
        Dim dal As clsDAL, strSQL As String
        Try
            dal = New clsDAL("SQLSERVER")
            ' This is the complement of fcnLoadGroupIN, so a group moved between the two lists
            ' changes sides once its tblHT_ND_Quyen row is added or removed.
            strSQL = "SELECT Ten,ID FROM tblHT_NhomQuyen WHERE AgentCode IN " & AgentCode & " AND Ma<>'ADMIN' AND ID NOT IN " & _
                     "(SELECT NhomQuyenID FROM tblHT_ND_Quyen WHERE NguoiDungID=" & UserID & ")"
            Return dal.fcnExecQuery(strSQL, "tbl")
        Catch ex As Exception
            obvezo.clsCommon.uError(ex.Message)
        Finally
            dal = Nothing
        End Try
    End Function
#End Region

#Region " Kiểm tra ADMIN "
    ''' <summary>
    ''' Seeds the administrator account only when no user named ADMIN exists. It returns True after
    ''' seeding and False if ADMIN was already there. A failure in any step is reported and exits
    ''' with the Boolean default, False.
    ''' </summary>
    Public Function CheckADMIN() As Boolean
        Dim strSQL As String, intUserID As Integer, intNhomID As Integer, ds As DataSet
        Dim dal As clsDAL
        Try
            Cursor.Current = Cursors.WaitCursor
            dal = New clsDAL("SQLSERVER")
            If fcnCheckUser("ADMIN") = False Then
                ' Removing any old ADMIN group first leaves exactly one row with Ma='ADMIN' after
                ' the insert. fcnGetNhomQuyenID later reads only the first matching row.
                dal.fcnExecNonQuery("DELETE FROM tblHT_NhomQuyen WHERE Ma='ADMIN'")
                Try
                    Dim objNhom As New obvezo.UserGroup.clsUserGroup
                    objNhom.AgentCode = "STA"
                    objNhom.Ma = "ADMIN"
                    objNhom.MoTa = "Quản trị hệ thống, người dùng, phân quyền"
                    objNhom.Ten = "Administrator"
                    objNhom.sTenBang = "tblHT_NhomQuyen"
                    objNhom.Update(Nothing, "")
                    objNhom = Nothing
                Catch ex As Exception
                    obvezo.clsCommon.uError(ex.Message)
                    Exit Function
                End Try
                dal.fcnExecNonQuery("DELETE FROM tblHT_NguoiDung WHERE Ten='ADMIN'")
                Try
                    Dim objUser As New clsUser
                    Dim objAlgor As New clsAlgorithm
                    objUser.Ten = "ADMIN"
                    objUser.HoTen = "Administrator"
                    objUser.AgentCode = "STA"
                    ' Only the encrypted form of the default password is stored in MatKhau.
                    objUser.MatKhau = objAlgor.EncryptString("admin")
                    objUser.MoTa = "Người có quyền cao nhất trong hệ thống"
                    objUser.TrangThai = 0
                    objUser.MaNhanVien = "ADMIN"
                    objUser.sTenBang = "tblHT_NguoiDung"
                    objUser.Update(Nothing, "")
                    objUser = Nothing : objAlgor = Nothing
                Catch ex As Exception
                    obvezo.clsCommon.uError(ex.Message)
                    Exit Function
                End Try
                ' Both IDs are read back by name after the inserts. A zero means the row was not
                ' found or the lookup failed, so the links below are skipped.
                intNhomID = fcnGetNhomQuyenID("ADMIN")
                intUserID = fcnGetNguoiDungID("ADMIN")
                If intNhomID = 0 OrElse intUserID = 0 Then Exit Function
                'Phân quyền cho user ADMIN
                Try
                    ' Links the new user to the new group, making ADMIN a member of the
                    ' Administrator group.
                    dal.fcnExecNonQuery("INSERT INTO tblHT_ND_Quyen(NguoiDungID,NhomQuyenID) VALUES(" & intUserID & "," & intNhomID & ")")
                    ' Grants the group every permission that exists at this moment. For example,
                    ' group ID 5 and permission IDs 1, 2 and 3 produce the rows (5,1), (5,2) and
                    ' (5,3).
                    dal.fcnExecNonQuery("INSERT INTO tblHT_Nhom_Quyen(NhomQuyenID,QuyenID) (SELECT " & intNhomID & ",ID FROM tblHT_Quyen)")
                Catch ex As Exception
                    obvezo.clsCommon.uError(ex.Message)
                    Exit Function
                End Try
                Cursor.Current = Cursors.Default
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            obvezo.clsCommon.uError(ex.Message)
        Finally
            dal = Nothing
        End Try
    End Function
#End Region

#Region " Kiểm tra sự tồn tại nhóm quyền ? "
    ''' <summary>
    ''' Returns the ID of the first group whose code matches, or 0 when none matches. An exception
    ''' also yields 0, because execution leaves the Try without a Return and Integer defaults to 0.
    ''' </summary>
    Private Function fcnGetNhomQuyenID(ByVal strMaNhom As String) As Integer
        Dim ds As New DataSet, dal As clsDAL
        Try
            dal = New clsDAL("SQLSERVER")
            ' The code is placed inside quotes without escaping. In this class it is only called
            ' with "ADMIN".
            ds = dal.fcnExecQuery("SELECT ID FROM tblHT_NhomQuyen WHERE Ma='" & strMaNhom & "'", "tbl")
            If ds.Tables(0).Rows.Count > 0 Then Return CInt(ds.Tables(0).Rows(0).Item(0)) Else Return 0
        Catch ex As Exception
            obvezo.clsCommon.uError(ex.Message)
        Finally
            ds = Nothing : dal = Nothing
        End Try
    End Function
#End Region

#Region " Lấy ID của người dùng "
    ''' <summary>
    ''' Follows the same pattern as fcnGetNhomQuyenID against the user table. It gives the first
    ''' matching ID, 0 when there is no row, and 0 after an error.
    ''' </summary>
    Private Function fcnGetNguoiDungID(ByVal strUserName As String) As Integer
        Dim ds As New DataSet, dal As clsDAL
        Try
            dal = New clsDAL("SQLSERVER")
            ds = dal.fcnExecQuery("SELECT ID FROM tblHT_NguoiDung WHERE Ten='" & strUserName & "'", "tbl")
            If ds.Tables(0).Rows.Count > 0 Then Return CInt(ds.Tables(0).Rows(0).Item(0)) Else Return 0
        Catch ex As Exception
            obvezo.clsCommon.uError(ex.Message)
        Finally
            ds = Nothing : dal = Nothing
        End Try
    End Function
#End Region

End Class
#End Region
