' Gives derived entity classes row-level persistence against SQL Server by matching their public
' property names to the column names of one table. Load, Update, Delete and CheckExist each come
' in two forms: one keyed on the ID column through the stored m_ID, and one keyed on a column and
' value the caller names. Table name and ID are kept in fields between calls, so a non-empty table
' argument or a non-null ID passed to any call changes what later calls touch. Reads copy column
' values into properties through reflection, and writes copy properties into a DataSet row and let
' SqlCommandBuilder generate the INSERT or UPDATE inside a transaction. Errors inside these
' methods go to clsCommon.uError and reach the caller only as a False return.
Option Compare Binary 'So sánh chuỗi nhị phân theo mã ASCII: A->Z, a->z
Option Explicit On 'Bắt buộc khai báo biến trước khi sử dụng

Imports System.Data.SqlClient
Imports System.Reflection
''' <summary>
''' Derived classes need a public property named after each column they want read or written; the
''' first column is skipped by the ID-keyed Load and by both Update forms.
''' </summary>
Public MustInherit Class clsEntity
    ''' <summary>
    ''' Untyped, so it holds any key type as Object. It is set by the ID property, by a non-null ID
    ''' argument, and by Update after an insert, and it stays between calls: Load(5) followed by
    ''' Update() writes back to row 5.
    ''' </summary>
    Private m_ID

    Public Function Load(ByVal oID As Object, Optional ByVal oTenBang As String = "") As Boolean
        Dim cmd As SqlCommand = Nothing
        Dim dr As SqlDataReader = Nothing
        Try
            ' An empty name keeps the table set earlier by the constructor, the sTenBang property
            ' or a previous call.
            If oTenBang <> "" Then m_sTenBang = oTenBang
            If oID IsNot Nothing Then
                m_ID = oID
            End If
            ' The table name goes into the SQL text as is, and only the ID is sent as a parameter.
            ' Only one Read is made, so with duplicate IDs only the first row is loaded.
            cmd = New SqlCommand("SELECT * FROM " & m_sTenBang & " WHERE ID=@ID", d.Connection)
            cmd.Parameters.Add(New SqlParameter("@ID", m_ID))
            ' ExecuteReader does not open d.Connection, so it has to be open already.
            dr = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If dr.HasRows Then
                dr.Read()
                Dim i As Integer
                ' Starts at 1, so the first column is never copied. NULL columns are skipped too,
                ' which leaves those properties at whatever values they held before.
                For i = 1 To dr.FieldCount - 1
                    If Not dr.IsDBNull(i) Then
                        Try
                            ' A missing or read-only property, or a value the property's type
                            ' cannot take, throws here and is swallowed. Only that column is lost
                            ' and the loop goes on.
                            Dim p As PropertyInfo = Me.GetType.GetProperty(dr.GetName(i))
                            ' Convert.ChangeType cannot target Nullable(Of T), so the underlying
                            ' type is used; an Integer? property gets the value converted to
                            ' Integer.
                            Dim t As Type = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
                            ' ChangeType cannot produce an enum, so the value is converted to the
                            ' enum's underlying integer type before it is assigned.
                            If t.IsEnum Then t = [Enum].GetUnderlyingType(t)
                            p.SetValue(Me, Convert.ChangeType(dr.GetValue(i), t), Nothing)
                        Catch ex As Exception
                        End Try
                    End If
                Next i
            Else
                ' Raised into this method's own Catch, so a missing row is logged through uError
                ' and returns False like any other error.
                Err.Raise(vbObjectError + 513, Me.GetType.ToString, "Data not found!")
            End If
            ' True means the row was found, not that every column reached its property.
            Return True
        Catch ex As Exception
            clsCommon.uError("clsEntity.Load: " & ex.Message)
            Return False
        Finally
            ' Finally runs on every path and closes the reader before the command is disposed,
            ' which frees the shared connection for the next command.
            If Not IsNothing(dr) Then
                dr.Close()
                dr = Nothing
            End If
            If Not IsNothing(cmd) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Nạp các giá trị thuộc tính theo giá trị của trường được truyền vào
    ''' </summary>
    ''' <param name="oGiaTri">Giá trị của trường truy vấn</param>
    ''' <param name="sTenTruong">Trường truy vấn</param>
    ''' <param name="sTenBang">Bảng DL cần nạp</param>
    ''' <remarks>Chỉ lấy bảng ghi đầu tiên thỏa truy vấn</remarks>
    Public Function Load(ByVal oGiaTri As Object, ByVal sTenTruong As String, ByVal sTenBang As String) As Boolean
        Dim cmd As SqlCommand = Nothing
        Dim dr As SqlDataReader = Nothing
        Dim oCommon As New clsCommon
        Try
            Dim sGiaTri As String = "@GiaTri"
            ' Unlike the ID overload, m_ID is not used to find the row.
            If sTenBang <> "" Then m_sTenBang = sTenBang
            ' An empty field name returns False before any query and without a uError message.
            If sTenTruong = "" Then Return False
            If Not oGiaTri Is Nothing Then
                ' Only DateTime values are rewritten; every other type is passed as a parameter
                ' unchanged.
                Select Case oGiaTri.GetType().Name
                    Case "DateTime"
                        ' Style 103 makes SQL Server read the text as dd/mm/yyyy, so the string
                        ' from fcnDate2Str has to follow that layout for the match to work.
                        sGiaTri = "CONVERT(DATETIME,@GiaTri, 103)"
                        oGiaTri = clsCommon.fcnDate2Str(oGiaTri)
                End Select
            End If
            ' Field and table names are placed in the SQL text as given, so they must be valid
            ' identifiers; only the value travels as a parameter.
            cmd = New SqlCommand("SELECT * FROM " & m_sTenBang & " WHERE " & sTenTruong & "=" & sGiaTri, d.Connection)
            cmd.Parameters.Add(New SqlParameter("@GiaTri", oGiaTri))
            dr = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If dr.HasRows Then
                dr.Read()
                Dim i As Integer
                ' Starts at 0, so the first column is copied too. A column named ID reaches the ID
                ' property and replaces m_ID, and later ID-keyed calls then address this row.
                For i = 0 To dr.FieldCount - 1
                    If Not dr.IsDBNull(i) Then
                        Try
                            Dim p As PropertyInfo = Me.GetType.GetProperty(dr.GetName(i))
                            Dim t As Type = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
                            If t.IsEnum Then t = [Enum].GetUnderlyingType(t)
                            p.SetValue(Me, Convert.ChangeType(dr.GetValue(i), t), Nothing)
                        Catch ex As Exception
                        End Try
                    End If
                Next i
            Else
                Err.Raise(vbObjectError + 513, Me.GetType.ToString, "Data not found!")
            End If
            Return True
        Catch ex As Exception
            clsCommon.uError("clsEntity.Load: " & ex.Message)
            Return False
        Finally
            If Not IsNothing(dr) Then
                dr.Close()
                dr = Nothing
            End If
            If Not IsNothing(cmd) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try
    End Function

    Public Function Update(Optional ByVal oID As Object = Nothing, Optional ByVal oTenBang As String = "") As Boolean
        Dim da As SqlDataAdapter
        Dim cmd As SqlCommand
        Dim Table As New DataSet
        Dim cb As SqlCommandBuilder
        Try
            If oTenBang <> "" Then m_sTenBang = oTenBang
            If oID IsNot Nothing Then
                m_ID = oID
            End If

            ' A missing ID becomes 0 and is kept. With no row of ID 0 the SELECT returns nothing,
            ' and the object is inserted as a new row.
            If m_ID Is Nothing Then m_ID = 0
            ' BeginTransaction needs d.Connection to be open. One transaction covers the SELECT,
            ' the save and the identity read.
            cmd = New SqlCommand("SELECT * FROM " & m_sTenBang & " WHERE ID=@ID", d.Connection, d.Connection.BeginTransaction)
            cmd.Parameters.Add(New SqlParameter("@ID", m_ID))
            da = New SqlDataAdapter(cmd)
            ' The builder derives INSERT and UPDATE statements from the SELECT's result, and
            ' bracket quoting lets column names with spaces or reserved words through. Generating
            ' an UPDATE needs a primary key or unique column in that result.
            cb = New SqlCommandBuilder(da)
            cb.QuotePrefix = "["
            cb.QuoteSuffix = "]"
            da.Fill(Table)
            Dim bMoi As Boolean = (Table.Tables(0).Rows.Count = 0)
            ' An empty result gets one blank row, which da.Update later sends as an INSERT.
            If bMoi Then Table.Tables(0).Rows.Add(Table.Tables(0).NewRow)

            Dim i As Integer
            Dim chk As Boolean, oTmp
            ' Column 0 is never written, so the first column is neither set nor changed from this
            ' object.
            For i = 1 To Table.Tables(0).Columns.Count - 1
                chk = False
                ' Every column after the first needs a property of the same name. Otherwise
                ' GetProperty returns Nothing, this call throws, and the whole save rolls back.
                oTmp = Me.GetType.GetProperty(Table.Tables(0).Columns(i).ColumnName).GetValue(Me, Nothing)
                ' A property holding Nothing leaves the cell as it was: NULL on a new row, the
                ' stored value on an existing one.
                If Not IsNothing(oTmp) Then
                    ' Empty strings and the default DateTime (midnight, 1 January of year 1, which
                    ' CDate(Nothing) gives) count as unset and are stored as NULL; other values
                    ' are written as they are.
                    Select Case oTmp.GetType().Name
                        Case "String"
                            If oTmp = "" Then chk = True
                        Case "DateTime"
                            If oTmp = CDate(Nothing) Then chk = True
                    End Select
                    If Not chk Then
                        Table.Tables(0).Rows(0)(i) = oTmp
                    Else
                        Table.Tables(0).Rows(0)(i) = DBNull.Value
                    End If
                End If
            Next i
            da.Update(Table)
            If bMoi Then
                ' @@IDENTITY returns the last identity value generated in this connection's
                ' session, and it is kept in m_ID so later ID-keyed calls address the new row. A
                ' NULL result leaves m_ID unchanged.
                Dim cmdID As New SqlCommand("SELECT @@IDENTITY", d.Connection, cmd.Transaction)
                Dim oNewID As Object = cmdID.ExecuteScalar()
                cmdID.Dispose()
                If oNewID IsNot Nothing AndAlso Not IsDBNull(oNewID) Then m_ID = oNewID
            End If
            cmd.Transaction.Commit()
            Return True
        Catch ex As Exception
            ' cmd is assigned only after BeginTransaction succeeds, so this check skips the
            ' rollback when the failure came before that.
            If Not IsNothing(cmd) Then cmd.Transaction.Rollback()
            clsCommon.uError("clsEntity.Update: " & ex.Message)
            Return False
        Finally
            If Not IsNothing(Table) Then
                Table.Dispose()
                Table = Nothing
            End If
            If Not IsNothing(cb) Then
                cb.Dispose()
                cb = Nothing
            End If
            If Not IsNothing(da) Then
                da.Dispose()
                da = Nothing
            End If
            If Not IsNothing(cmd) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Cập nhật 1 bảng ghi theo giá trị trường truyền vào
    ''' </summary>
    ''' <param name="oGiaTri">Giá trị dùng để xác định bảng ghi cần cập nhật</param>
    ''' <param name="sTenTruong">Trường dùng để so sánh để tìm bảng ghi cần cập nhật</param>
    ''' <param name="sTenBang">Tên bảng dữ liệu cần cập nhật</param>
    ''' <remarks>
    ''' Chỉ cập nhật 1 bản ghi đầu tiên được tìm thấy trong bảng dữ liệu. Đây là hàm thích hợp nếu update trong CSDL có 1 bảng ghi
    ''' </remarks>
    Public Function Update(ByVal oGiaTri As Object, ByVal sTenTruong As String, ByVal sTenBang As String) As Boolean
        Dim da As SqlDataAdapter
        Dim cmd As SqlCommand
        Dim Table As New DataSet
        Dim cb As SqlCommandBuilder
        Dim oCommon As New clsCommon
        Try
            Dim sGiaTri As String = "@GiaTri"
            If sTenBang <> "" Then m_sTenBang = sTenBang
            ' An empty field name returns False before any transaction is opened.
            If sTenTruong = "" Then Return False
            If Not oGiaTri Is Nothing Then
                Select Case oGiaTri.GetType().Name
                    Case "DateTime"
                        sGiaTri = "CONVERT(DATETIME,@GiaTri, 103)"
                        oGiaTri = clsCommon.fcnDate2Str(oGiaTri)
                End Select
            End If
            ' Builds the same SQL as the field-based Load: DateTime values go through style 103,
            ' and the names are concatenated into the text.
            cmd = New SqlCommand("SELECT * FROM " & m_sTenBang & " WHERE " & sTenTruong & "=" & sGiaTri, d.Connection, d.Connection.BeginTransaction)
            cmd.Parameters.Add(New SqlParameter("@GiaTri", oGiaTri))
            da = New SqlDataAdapter(cmd)
            cb = New SqlCommandBuilder(da)
            cb.QuotePrefix = "["
            cb.QuoteSuffix = "]"
            da.Fill(Table)
            ' With no match a new row is inserted. With several matches all are fetched, but only
            ' Rows(0) is changed.
            If Table.Tables(0).Rows.Count = 0 Then Table.Tables(0).Rows.Add(Table.Tables(0).NewRow)

            Dim i As Integer
            Dim chk As Boolean, oTmp
            For i = 1 To Table.Tables(0).Columns.Count - 1
                chk = False
                oTmp = Me.GetType.GetProperty(Table.Tables(0).Columns(i).ColumnName).GetValue(Me, Nothing)
                If Not IsNothing(oTmp) Then
                    Select Case oTmp.GetType().Name
                        Case "String"
                            If oTmp = "" Then chk = True
                        Case "DateTime"
                            If oTmp = CDate(Nothing) Then chk = True
                    End Select
                    If Not chk Then
                        Table.Tables(0).Rows(0)(i) = oTmp
                    Else
                        Table.Tables(0).Rows(0)(i) = DBNull.Value
                    End If
                End If
            Next i
            ' No identity is read back here, so m_ID stays as it was after an insert through this
            ' overload.
            da.Update(Table)
            cmd.Transaction.Commit()
            Return True
        Catch ex As Exception
            If Not IsNothing(cmd) Then cmd.Transaction.Rollback()
            clsCommon.uError("clsEntity.Update: " & ex.Message)
            Return False
        Finally
            If Not IsNothing(Table) Then
                Table.Dispose()
                Table = Nothing
            End If
            If Not IsNothing(cb) Then
                cb.Dispose()
                cb = Nothing
            End If
            If Not IsNothing(da) Then
                da.Dispose()
                da = Nothing
            End If
            If Not IsNothing(cmd) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try
    End Function

    Public Function Delete(Optional ByVal oID As Object = Nothing, Optional ByVal oTenBang As String = "") As Boolean
        Dim cmd As SqlCommand = Nothing
        Try
            If oTenBang <> "" Then m_sTenBang = oTenBang
            If oID IsNot Nothing Then
                m_ID = oID
            End If
            ' With no ID known, the method leaves before touching the database and returns the
            ' Boolean default, False, with no uError message.
            If m_ID Is Nothing Then Exit Function
            ' Runs in its own transaction and removes every row with this ID, not just the first.
            cmd = New SqlCommand("DELETE FROM " & m_sTenBang & " WHERE ID=@ID", d.Connection, d.Connection.BeginTransaction)
            cmd.Parameters.Add(New SqlParameter("@ID", m_ID))
            cmd.ExecuteNonQuery()
            ' Returns True even when no row matched, because the affected-row count is not
            ' checked.
            cmd.Transaction.Commit()
            Return True
        Catch ex As Exception
            If Not IsNothing(cmd) Then cmd.Transaction.Rollback()
            clsCommon.uError("clsEntity.Delete: " & ex.Message)
            Return False
        Finally
            If Not IsNothing(cmd) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Xóa bảng ghi theo giá trị trường truyền vào
    ''' </summary>
    ''' <param name="oGiaTri">Giá trị truyền vào dùng để xác định bảng ghi</param>
    ''' <param name="sTenTruong">Trường dùng so sánh giá trị oGiaTri để tìm bảng ghi cần xóa</param>
    ''' <param name="sTenBang">Tên bảng dữ liệu cần xóa</param>
    Public Function Delete(ByVal oGiaTri As Object, ByVal sTenTruong As String, ByVal sTenBang As String) As Boolean
        Dim cmd As SqlCommand = Nothing
        Dim oCommon As New clsCommon
        Try
            Dim sGiaTri As String = "@GiaTri"
            If sTenBang <> "" Then m_sTenBang = sTenBang
            If sTenTruong = "" Then Return False
            If Not oGiaTri Is Nothing Then
                Select Case oGiaTri.GetType().Name
                    Case "DateTime"
                        sGiaTri = "CONVERT(DATETIME,@GiaTri, 103)"
                        oGiaTri = clsCommon.fcnDate2Str(oGiaTri)
                End Select
            End If
            ' Removes every row whose field equals the value, unlike Load and Update of this form,
            ' which use only the first match.
            cmd = New SqlCommand("DELETE FROM " & m_sTenBang & " WHERE " & sTenTruong & "=" & sGiaTri, d.Connection, d.Connection.BeginTransaction)
            cmd.Parameters.Add(New SqlParameter("@GiaTri", oGiaTri))
            cmd.ExecuteNonQuery()
            cmd.Transaction.Commit()
            Return True
        Catch ex As Exception
            If Not IsNothing(cmd) Then cmd.Transaction.Rollback()
            clsCommon.uError("clsEntity.Delete: " & ex.Message)
            Return False
        Finally
            If Not IsNothing(cmd) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try
    End Function

    Public Function CheckExist(Optional ByVal oID As Object = Nothing, Optional ByVal oTenBang As String = "") As Boolean
        Dim da As SqlDataAdapter
        Dim cmd As SqlCommand
        Dim Table As New DataSet
        Dim cb As SqlCommandBuilder
        Try
            If oTenBang <> "" Then m_sTenBang = oTenBang
            If oID IsNot Nothing Then
                m_ID = oID
            End If
            ' A missing ID is stored as 0, which also changes what the ID property returns
            ' afterwards.
            If m_ID Is Nothing Then m_ID = 0
            ' Runs without a transaction. Fill opens and closes d.Connection itself if it is
            ' closed.
            cmd = New SqlCommand("SELECT * FROM " & m_sTenBang & " WHERE ID=@ID", d.Connection)
            cmd.Parameters.Add(New SqlParameter("@ID", m_ID))
            da = New SqlDataAdapter(cmd)
            cb = New SqlCommandBuilder(da)
            cb.QuotePrefix = "["
            cb.QuoteSuffix = "]"
            da.Fill(Table)
            ' Any number of matches gives True. A query error also returns False, so False alone
            ' does not tell a missing row from a failure.
            If Table.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("clsEntity.CheckExist: " & ex.Message)
            Return False
        Finally
            If Not IsNothing(Table) Then
                Table.Dispose()
                Table = Nothing
            End If
            If Not IsNothing(cb) Then
                cb.Dispose()
                cb = Nothing
            End If
            If Not IsNothing(da) Then
                da.Dispose()
                da = Nothing
            End If
            If Not IsNothing(cmd) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try
    End Function
    ''' <summary>
    ''' Kiểm tra bảng ghi có tồn tại không theo giá trị trường truyền vào
    ''' </summary>
    ''' <param name="oGiaTri">Giá trị truyền vào dùng để xác định bảng ghi</param>
    ''' <param name="sTenTruong">Trường dùng so sánh giá trị oGiaTri để tìm bảng ghi cần kiểm tra</param>
    ''' <param name="sTenBang">Tên bảng dữ liệu cần kiểm tra</param>
    Public Function CheckExist(ByVal oGiaTri As Object, ByVal sTenTruong As String, ByVal sTenBang As String) As Boolean
        Dim da As SqlDataAdapter
        Dim cmd As SqlCommand
        Dim Table As New DataSet
        Dim cb As SqlCommandBuilder
        Dim oCommon As New clsCommon
        Try
            Dim sGiaTri As String = "@GiaTri"
            If sTenBang <> "" Then m_sTenBang = sTenBang
            If sTenTruong = "" Then Return False
            If Not oGiaTri Is Nothing Then
                Select Case oGiaTri.GetType().Name
                    Case "DateTime"
                        sGiaTri = "CONVERT(DATETIME,@GiaTri, 103)"
                        oGiaTri = clsCommon.fcnDate2Str(oGiaTri)
                End Select
            End If
            ' Builds the same SQL as the other field-based overloads and leaves m_ID untouched.
            cmd = New SqlCommand("SELECT * FROM " & m_sTenBang & " WHERE " & sTenTruong & "=" & sGiaTri, d.Connection)
            cmd.Parameters.Add(New SqlParameter("@GiaTri", oGiaTri))
            da = New SqlDataAdapter(cmd)
            cb = New SqlCommandBuilder(da)
            cb.QuotePrefix = "["
            cb.QuoteSuffix = "]"
            da.Fill(Table)
            If Table.Tables(0).Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            clsCommon.uError("clsEntity.CheckExist: " & ex.Message)
            Return False
        Finally
            If Not IsNothing(Table) Then
                Table.Dispose()
                Table = Nothing
            End If
            If Not IsNothing(cb) Then
                cb.Dispose()
                cb = Nothing
            End If
            If Not IsNothing(da) Then
                da.Dispose()
                da = Nothing
            End If
            If Not IsNothing(cmd) Then
                cmd.Dispose()
                cmd = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Obtained from DataCommon.GetInstance with the connection string. Every command in this class
    ''' runs on its Connection.
    ''' </summary>
    Private d As DataCommon
    ''' <summary>
    ''' m_sTenBang names the table for every query, and any call with a non-empty table argument
    ''' replaces it. m_oConn only supplies the connection string in the constructors.
    ''' </summary>
    Private m_sTenBang As String = "", m_oConn As clsDAL

    Public WriteOnly Property sTenBang() As String
        Set(ByVal Value As String)
            m_sTenBang = Value
        End Set
    End Property

    ''' <summary>
    ''' Đối tượng định danh đối tượng kế thừa
    ''' </summary>
    ''' <value>Loại khóa là từ loại System.Object</value>
    ''' <returns>Khóa ID của đối tượng kế thừa</returns>
    Public Property ID() As Object
        Get
            ID = m_ID
        End Get
        Set(ByVal Value As Object)
            m_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Leaves the table name empty. Until sTenBang is set or a method gets a table argument, the
    ''' SQL built from it fails and methods return False.
    ''' </summary>
    Public Sub New()
        m_oConn = New clsDAL("SQLSERVER")
        d = DataCommon.GetInstance(m_oConn.sConn)
    End Sub
    Public Sub New(ByVal oID As Object, ByVal oTenBang As String)
        m_oConn = New clsDAL("SQLSERVER")
        d = DataCommon.GetInstance(m_oConn.sConn)
        Try
            If oTenBang = "" Then
                ' Derives the table name from the type name: the first three characters are
                ' dropped, and "tbl" is put in front unless the first three characters of the
                ' rest already read "tbl". For example, clsKhachHang gives KhachHang, whose
                ' first three characters are "Kha", so the name becomes tblKhachHang. Type names
                ' shorter than six characters throw here.
                m_sTenBang = CStr(IIf(Me.GetType.Name.Substring(3).Substring(0, 3) = "tbl", Me.GetType.Name.Substring(3), "tbl" & Me.GetType.Name.Substring(3)))
            Else
                m_sTenBang = oTenBang
            End If
            ' Passes the original oTenBang, so an empty one lets Load keep the derived name.
            ' Load's result is ignored: a missing row is only reported through uError, and the
            ' object is still created.
            Load(oID, oTenBang)
        Catch ex As Exception
            ' Load catches its own errors, so what arrives here is mainly the Substring failure
            ' from a short type name.
            Throw ex
        End Try
    End Sub
End Class
