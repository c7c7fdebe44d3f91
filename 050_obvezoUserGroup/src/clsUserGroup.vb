Option Strict Off
Option Explicit On 
imports System.Data
imports obvezo.DAL
#Region " clsUserGroup "

''' <summary>
''' Holds one user-group record in memory and runs the queries a user-group screen needs against
''' tblHT_NhomQuyen and its link tables. clsUserGroup only stores Ma, Ten, MoTa and AgentCode, and
''' its ID constructor hands the ID and table name to clsEntity. clsUserGroupBUS builds SQL text,
''' runs it through a fresh clsDAL("SQLSERVER") on each call and clears objDAL in every Finally. Its
''' No/Out and Yes/In loaders split rights, users or reports into rows not linked and linked to a
''' group, and the No/Out loaders list every candidate when the ID is zero or less. Errors are shown
''' in a critical-style message box instead of being raised, and the caller then gets Nothing, True
''' or 0.
''' </summary>
Public Class clsUserGroup
    Inherits clsEntity

    Private m_Ma As String
    Private m_Ten As String
    Private m_MoTa As String
    private m_AgentCode as string

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Lets clsEntity bind this object to the given ID in tblHT_NhomQuyen; the parameterless
    ''' constructor passes neither an ID nor a table.
    ''' </summary>
    Public Sub New(ByVal ID)
        MyBase.new(ID, "tblHT_NhomQuyen")
    End Sub
    Public Property AgentCode() As String
        Get
            AgentCode = m_AgentCode
        End Get
        Set(ByVal Value As String)
            m_AgentCode = Value
        End Set
    End Property

    Public Property Ma() As String
        Get
            Ma = m_Ma
        End Get
        Set(ByVal Value As String)
            m_Ma = Value
        End Set
    End Property

    Public Property Ten() As String
        Get
            Ten = m_Ten
        End Get
        Set(ByVal Value As String)
            m_Ten = Value
        End Set
    End Property

    Public Property MoTa() As String
        Get
            MoTa = m_MoTa
        End Get
        Set(ByVal Value As String)
            m_MoTa = Value
        End Set
    End Property
End Class
#End Region

#Region " clsUserGroupBUS "

Public Class clsUserGroupBUS

    ''' <summary>
    ''' Created at the start of each method and set to Nothing in its Finally, so it refers to a DAL
    ''' object only while a call runs.
    ''' </summary>
    Private objDAL As clsDAL
    ''' <summary>
    ''' Still holds the last result of CheckUserGroup, CheckUserGroupEdit or fcnGetNhomID after they
    ''' return; the loaders return their DataSet directly and leave this field alone.
    ''' </summary>
    Private ds As DataSet

    Public Function fcnLoadUserGroup(ByVal AgentCode As String) As DataSet
        Try
            objDAL = New clsDAL("SQLSERVER")
            Dim strSql As String
            ' AgentCode is appended verbatim after IN, so the caller must pass a whole
            ' parenthesised list such as ('A01','A02'); the group with Ma ADMIN is always left
            ' out.
            strSql = "SELECT Ma,Ten,MoTa,AgentCode, ID FROM tblHT_NhomQuyen WHERE Ma<>'ADMIN' AND AgentCode IN " & AgentCode
            Return objDAL.fcnExecQuery(strSql, "tbl")
        Catch e As Exception
            MsgBox("clsUserGroupBUS.fcnLoadUserGroup:: " & e.Message, 16, "User Group")
            Return Nothing
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Function CheckUserGroup(ByVal strMa As String) As Boolean
        Try
            objDAL = New clsDAL("SQLSERVER")
            ds = New DataSet
            Dim strSql As String
            ' Doubling single quotes keeps the literal intact, so a code O'K is sent as 'O''K'.
            strSql = "SELECT * FROM tblHT_NhomQuyen WHERE Ma='" & Replace(strMa, "'", "''") & "'"
            ds = objDAL.fcnExecQuery(strSql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch e As Exception
            MsgBox("clsUserGroupBUS.CheckUserGroup:: " & e.Message, 16, "User Group")
            ' A failed query also returns True, so the code is reported as existing rather than
            ' free.
            Return True
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Function CheckUserGroupEdit(ByVal strMaCu As String, ByVal strMaMoi As String) As Boolean
        Try
            objDAL = New clsDAL("SQLSERVER")
            ds = New DataSet
            Dim strSql As String
            ' The second condition excludes the group's current code, so keeping it unchanged (old
            ' and new both 'KT') finds no row and returns False, while renaming onto another
            ' group's code returns True.
            strSql = "SELECT * FROM tblHT_NhomQuyen WHERE Ma='" & Replace(strMaMoi, "'", "''") & "' AND Ma<>'" & Replace(strMaCu, "'", "''") & "'"
            ds = objDAL.fcnExecQuery(strSql, "tbl")
            If ds.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch e As Exception
            MsgBox("clsUserGroupBUS.CheckUserGroupEdit:: " & e.Message, 16, "User Group")
            Return True
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Function fcnLoadRightNo(ByVal NhomID As Integer) As DataSet
        Try
            objDAL = New clsDAL("SQLSERVER")
            Dim strSql As String
            ' With a positive ID, only rights not yet linked to that group in tblHT_Nhom_Quyen are
            ' listed; otherwise every right is listed.
            If NhomID > 0 Then
                strSql = "SELECT Ma,Ten,ID FROM tblHT_Quyen WHERE ID NOT IN (SELECT QuyenID FROM tblHT_Nhom_Quyen WHERE NhomQuyenID=" & NhomID & ") AND Ma NOT IN ('A','D','C') " & _
                " ORDER BY Ma"
            Else
                ' Rights with Ma A, D or C are excluded in both branches, so they never appear as
                ' available.
                strSql = "SELECT Ma,Ten,ID FROM tblHT_Quyen WHERE Ma NOT IN ('A','D','C') " & _
                " ORDER BY Ma"
            End If

            Return objDAL.fcnExecQuery(strSql, "tbl")
        Catch e As Exception
            MsgBox("clsUserGroupBUS.fcnLoadRightNo:: " & e.Message, 16, "User Group")
            Return Nothing
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Function fcnLoadRightYes(ByVal NhomID As Integer) As DataSet
        Try
            objDAL = New clsDAL("SQLSERVER")
            Dim strSql As String
            ' The join on QuyenID gives one row per right linked to the group, with the link's
            ' Them, Sua, Xoa and InAn columns; for a positive ID it is the complement of
            ' fcnLoadRightNo apart from the A, D and C exclusion.
            strSql = "SELECT a.Ma,a.Ten, b.Them, b.Sua, b.Xoa,b.InAn, a.ID FROM tblHT_Quyen a, tblHT_Nhom_Quyen b" & _
                " WHERE a.ID = b.QuyenID AND b.NhomQuyenID=" & NhomID & _
                " ORDER BY Ma"
            Return objDAL.fcnExecQuery(strSql, "tbl")
        Catch e As Exception
            MsgBox("clsUserGroupBUS.fcnLoadRightYes:: " & e.Message, 16, "User Group")
            Return Nothing
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Function fcnLoadUserOut(ByVal NhomID As Integer, ByVal strAgentCode As String) As DataSet
        Try
            objDAL = New clsDAL("SQLSERVER")
            Dim strSql As String
            ' Same split as fcnLoadRightNo but over tblHT_ND_Quyen, and strAgentCode must be a
            ' parenthesised list as in fcnLoadUserGroup.
            If NhomID > 0 Then
                strSql = "SELECT Ten,HoTen,MoTa,ID FROM tblHT_NguoiDung WHERE Ten<>'ADMIN' AND AgentCode IN " & strAgentCode & _
                    " AND ID NOT IN (SELECT NguoiDungID FROM tblHT_ND_Quyen WHERE NhomQuyenID=" & NhomID & ")"
            Else
                strSql = "SELECT Ten,HoTen,MoTa,ID FROM tblHT_NguoiDung WHERE Ten<>'ADMIN' AND AgentCode IN " & strAgentCode
            End If
            Return objDAL.fcnExecQuery(strSql, "tbl")
        Catch e As Exception
            MsgBox("clsUserGroupBUS.fcnLoadUserOut:: " & e.Message, 16, "User Group")
            Return Nothing
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Function fcnLoadUserIn(ByVal NhomID As Integer, ByVal strAgentCode As String) As DataSet
        Try
            objDAL = New clsDAL("SQLSERVER")
            Dim strSql As String
            ' For a positive NhomID this returns exactly the non-ADMIN users of the listed agents
            ' that fcnLoadUserOut leaves out.
            strSql = "SELECT Ten,HoTen,MoTa,ID FROM tblHT_NguoiDung WHERE Ten<>'ADMIN' AND AgentCode IN " & strAgentCode & _
                " AND ID IN (SELECT NguoiDungID FROM tblHT_ND_Quyen WHERE NhomQuyenID=" & NhomID & ")"
            Return objDAL.fcnExecQuery(strSql, "tbl")
        Catch e As Exception
            MsgBox("clsUserGroupBUS.fcnLoadUserIn:: " & e.Message, 16, "User Group")
            Return Nothing
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Function fcnLoadReportNO(ByVal NhomID As Integer) As DataSet
        Try
            objDAL = New clsDAL("SQLSERVER")
            Dim strSql As String
            If NhomID > 0 Then
                ' Same split over tblHT_Nhom_BaoCao, with no agent or code filter on reports.
                strSql = "SELECT MaBaoCao, TenBaoCao, ID FROM tblHT_BaoCao WHERE ID NOT IN (SELECT BaoCaoID FROM tblHT_Nhom_BaoCao WHERE NhomQuyenID=" & NhomID & ")"
            Else
                strSql = "SELECT MaBaoCao, TenBaoCao, ID FROM tblHT_BaoCao "
            End If
            Return objDAL.fcnExecQuery(strSql, "tbl")
        Catch e As Exception
            MsgBox("clsUserGroupBUS.fcnLoadReportNO:: " & e.Message, 16, "User Group")
            Return Nothing
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Function fcnLoadReportYES(ByVal NhomID As Integer) As DataSet
        Try
            objDAL = New clsDAL("SQLSERVER")
            Dim strSql As String
            ' Complement of fcnLoadReportNO for a positive NhomID.
            strSql = "SELECT MaBaoCao, TenBaoCao, ID FROM tblHT_BaoCao WHERE ID IN (SELECT BaoCaoID FROM tblHT_Nhom_BaoCao WHERE NhomQuyenID=" & NhomID & ")"
            Return objDAL.fcnExecQuery(strSql, "tbl")
        Catch e As Exception
            MsgBox("clsUserGroupBUS.fcnLoadUserIn:: " & e.Message, 16, "User Group")
            Return Nothing
        Finally
            objDAL = Nothing
        End Try
    End Function

    Public Function fcnGetNhomID() As Integer
        Try
            objDAL = New clsDAL("SQLSERVER")
            ds = New DataSet
            Dim strSql As String
            ' Reads the highest ID currently in the table, whichever row holds it.
            strSql = "SELECT Max(ID) FROM tblHT_NhomQuyen "
            ds = objDAL.fcnExecQuery(strSql, "tbl")
            ' On an empty table Max(ID) is NULL, whose ToString is an empty string; CInt then
            ' throws and the Catch returns 0.
            Return CInt(ds.Tables(0).Rows(0).Item(0).ToString)
        Catch e As Exception
            MsgBox("clsUserGroupBUS.fcnGetNhomID:: " & e.Message, 16, "User Group")
            Return 0
        Finally
            objDAL = Nothing
        End Try
    End Function
End Class
#End Region
