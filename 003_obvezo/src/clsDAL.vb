' Wraps ADO.NET access behind one connection and one data adapter, both chosen in the constructor
' by provider name. The connection string is read once, from an XML settings file beside the
' executable. Each query or command method sets that string, opens the connection, runs its SQL
' and closes the connection again, so an instance holds no open connection between calls. Writes
' run inside a transaction, and the stored procedure methods work only when the provider is SQL
' Server. Shared helpers check a given or configured SQL Server login by opening and closing a
' short-lived connection.
Imports System
Imports System.Xml
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.OracleClient
Imports System.Windows.Forms

Public Class clsDAL
    Private Enum DBType
        ORACLE = 1
        SQLSERVER = 2
        OLEDB = 3
        ODBC = 4
    End Enum
    ''' <summary>
    ''' Holds the code of the last OracleException caught by fcnExecNonQuery. It stays 0 until then,
    ''' and a later success does not reset it.
    ''' </summary>
    Private iErrorCode As Integer = 0
    Public ReadOnly Property ErrorCode() As Integer
        Get
            Return iErrorCode
        End Get
    End Property
    Private sConnectionString As String
    Public ReadOnly Property sConn() As String
        Get
            Return sConnectionString
        End Get
    End Property
    ''' <summary>
    ''' The provider name is matched case-insensitively, and any unrecognised name falls to the ODBC
    ''' objects. ORACLE creates Oracle objects but reads the SQL Server settings. Because
    ''' fcnReadDBInfo runs here, constructing an ORACLE or SQLSERVER instance reads the XML file and
    ''' test-opens a connection, and it throws if the file cannot be read.
    ''' </summary>
    Public Sub New(Optional ByVal sDataType As String = "SQLSERVER")
        Select Case UCase(sDataType)
            Case "ORACLE"
                oConnection = New OracleConnection
                oAdapter = New OracleDataAdapter
                sConnectionString = fcnReadDBInfo(DBType.SQLSERVER)
            Case "SQLSERVER"
                oConnection = New SqlConnection
                oAdapter = New SqlDataAdapter
                sConnectionString = fcnReadDBInfo(DBType.SQLSERVER)
            Case "OLEDB" 'Test code
                oConnection = New System.Data.OleDb.OleDbConnection
                oAdapter = New System.Data.OleDb.OleDbDataAdapter
                sConnectionString = fcnReadDBInfo(DBType.OLEDB)
            Case Else
                oConnection = New System.Data.Odbc.OdbcConnection
                oAdapter = New System.Data.Odbc.OdbcDataAdapter
                sConnectionString = fcnReadDBInfo(DBType.ODBC)
        End Select
    End Sub
    ''' <summary>
    ''' Every method of the instance reuses this connection and adapter, so overlapping calls on one
    ''' instance would share a single connection.
    ''' </summary>
    Private oConnection As IDbConnection
    Private oAdapter As IDbDataAdapter

    ' Get dataset from database using SELECT statement
    ' Returns: dataset with sTableName
    ' Parameters
    '		sSQL: string contains SQL statement
    '   sTableName: name of table in dataset
    ' 
    Public Function fcnExecQuery(ByVal sSQL As String, Optional ByVal sTableName As String = "tbl") As DataSet
        Dim oCmd As IDbCommand
        Try
            oConnection.ConnectionString = sConnectionString
            oCmd = oConnection.CreateCommand()
            Dim DataTmp As DataSet = New DataSet
            With oCmd
                ' The connection is opened before Fill, so Fill leaves it open and the explicit
                ' Close is needed. The Close in Finally covers the error paths and does no harm on
                ' a connection that is already closed.
                oConnection.Open()
                .CommandText = sSQL
                With oAdapter
                    .SelectCommand = oCmd
                    .Fill(DataTmp)
                End With
                oConnection.Close()
            End With
            ' Only the first result table is renamed, for example to tbl; any further result sets
            ' keep the adapter's default names. A statement that returns no result set makes
            ' Tables(0) throw.
            DataTmp.Tables(0).TableName = sTableName
            fcnExecQuery = DataTmp
        Catch ex As Exception
            Throw ex
        Finally
            oCmd = Nothing
            oConnection.Close()
        End Try
    End Function
    ' Get datasets from database using SELECT statement
    ' Parameters
    '		sSQL(): array contains SQL statement
    '   sPrefix: prefix of table names in dataset
    ' 
    Public Function fcnExecQueries(ByVal sSQL() As String, Optional ByVal sPrefix As String = "tbl") As DataSet
        Dim DataTmp As DataSet = New DataSet
        Dim oCmd As IDbCommand
        Try
            oConnection.ConnectionString = sConnectionString
            oCmd = oConnection.CreateCommand()
            With oCmd
                .Connection.Open()
                ' All statements run in array order on the one open connection. An empty array
                ' (UBound -1) runs nothing and returns an empty DataSet.
                For j As Integer = 0 To UBound(sSQL)
                    Dim DataJ As DataSet = New DataSet
                    .CommandText = sSQL(j)
                    With oAdapter
                        .SelectCommand = oCmd
                        .Fill(DataJ)
                    End With
                    ' Each table is copied because a DataTable can belong to only one DataSet. It
                    ' is then named prefix plus index, so three statements with the default prefix
                    ' give tbl0, tbl1 and tbl2.
                    DataTmp.Tables.Add(DataJ.Tables(0).Copy())
                    DataTmp.Tables(DataTmp.Tables.Count - 1).TableName = sPrefix & j
                Next j
                .Connection.Close()
            End With
            fcnExecQueries = DataTmp
        Catch ex As Exception
            Throw ex
        Finally
            oCmd = Nothing
            oConnection.Close()
        End Try
    End Function

    '
    'Executes a sSQL statement against the connection and returns 
    'True on success
    'Parameters
    '	sSQL: string contains SQL statement
    '
    Public Function fcnExecNonQuery(ByVal sSQL As String) As Boolean
        oConnection.ConnectionString = sConnectionString
        Dim oCmd As IDbCommand = oConnection.CreateCommand()
        Try
            oCmd.CommandText = sSQL
            oCmd.Connection.Open()
            ' The transaction is begun only after Open, because BeginTransaction needs an open
            ' connection. The command must carry it, since SqlClient rejects a command that lacks
            ' the pending transaction on its connection.
            oCmd.Transaction = oConnection.BeginTransaction
            oCmd.ExecuteNonQuery()
            oCmd.Transaction.Commit()
        Catch ex As OracleException
            Dim oEx As OracleException = CType(ex, OracleException)
            Me.iErrorCode = oEx.Code
            If Not oCmd.Transaction Is Nothing Then oCmd.Transaction.Rollback()
            Return False
        Catch ex As Exception
            Throw (ex)
        Finally
            oCmd = Nothing
            oConnection.Close()
        End Try
        Return True
    End Function
    ' Parameters
    '	sSQL: array contains SQL statement
    '
    Public Function fcnExecNonQueries(ByVal sSQL() As String) As Boolean
        oConnection.ConnectionString = sConnectionString
        Dim oCmd As IDbCommand = oConnection.CreateCommand()
        Try
            oCmd.Connection.Open()
            oCmd.Transaction = oCmd.Connection.BeginTransaction
            ' The loop runs indexes 0 to UBound-1, so every element except the last is executed.
            ' With {"A","B","C"} only A and B run, and a one-element array commits an empty
            ' transaction.
            For j As Integer = 0 To (UBound(sSQL) - 1)
                oCmd.CommandText = sSQL(j)
                oCmd.ExecuteNonQuery()
            Next j
            oCmd.Transaction.Commit()
        Catch ex As Exception
            ' A failure rolls back every statement already run in this call before the error is
            ' rethrown.
            If Not oCmd.Transaction Is Nothing Then oCmd.Transaction.Rollback()
            Throw ex
        Finally
            oCmd = Nothing
            oConnection.Close()
        End Try
        Return True
    End Function
    Public Function fcnExecReader(ByVal sSQL As String) As Boolean
        Dim oCmd As IDbCommand = oConnection.CreateCommand()
        Dim oReader As System.Data.Common.DbDataReader
        Dim bTonTai As Boolean
        oConnection.ConnectionString = sConnectionString
        Try
            oCmd.CommandText = sSQL
            oCmd.Connection.Open()
            oReader = CType(oCmd.ExecuteReader, System.Data.Common.DbDataReader)
            ' Only whether a row exists is kept. The reader is not read further and is left to the
            ' connection Close in Finally.
            bTonTai = oReader.HasRows
        Catch ex As Exception
            ' Errors are shown in a message box instead of being thrown. The method then returns
            ' False, the Boolean default of bTonTai.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Thông báo")
        Finally
            oConnection.Close()
            oCmd = Nothing
        End Try
        Return bTonTai
    End Function
#Region "SQL STORE PROCEDURE"
    ' Execute store
    Public Function fcnExecSQLProceNonQuery(ByVal sProceName As String, Optional ByVal arrParamInput() As String = Nothing, Optional ByVal arrParamVal() As String = Nothing) As Boolean
        ' For providers other than SQL Server the method returns False without touching the
        ' connection. Errors are shown in a message box and also give False, so a caller cannot
        ' tell these cases apart.
        Try
            ' Just support SQL Server
            If TypeOf oConnection Is SqlConnection Then
                oConnection.ConnectionString = sConnectionString
                oConnection.Open()
                Dim command As New SqlClient.SqlCommand(sProceName, CType(oConnection, SqlClient.SqlConnection))
                command.Transaction = CType(oConnection.BeginTransaction, System.Data.SqlClient.SqlTransaction)
                command.CommandType = CommandType.StoredProcedure
                If Not arrParamInput Is Nothing Then
                    Dim i As Integer
                    For i = 0 To UBound(arrParamInput)
                        ' Names and values are paired by index, so arrParamVal must be at least as
                        ' long as arrParamInput, and a shorter array throws into the Catch. The
                        ' values are passed in as String objects.
                        command.Parameters.Add(arrParamInput(i), arrParamVal(i)).Direction = ParameterDirection.Input
                    Next
                End If

                command.ExecuteNonQuery()
                command.Transaction.Commit()
                oConnection.Close()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Closing here also ends the transaction that was never committed.
            oConnection.Close()
            MsgBox(ex.Message, MsgBoxStyle.Information, "Thông báo")
            Return False
        End Try
    End Function

    ' Execute store. Result is bind into a dataset
    ' Mặc định sParamInput() = sKiểubiến đặt trong store theo thứ tự từ trái qua phải.
    Public Function fcnExecSQLProceQuery(ByVal sProceName As String, _
                                         Optional ByVal arrParamInput() As String = Nothing, Optional ByVal arrParamVal() As String = Nothing, _
                                         Optional ByVal arrParamType() As String = Nothing, Optional ByVal arrParamOutput() As String = Nothing) As DataSet

        ' Returns Nothing for providers other than SQL Server. Errors close the connection and are
        ' rethrown, whereas the non-query variant shows them in a message box.
        Try
            ' Just support SQL Server
            If TypeOf oConnection Is SqlConnection Then
                oConnection.ConnectionString = sConnectionString
                oConnection.Open()
                Dim Command As New SqlCommand(sProceName, CType(oConnection, SqlConnection))
                Command.Transaction = CType(oConnection.BeginTransaction, System.Data.SqlClient.SqlTransaction)
                Command.CommandType = CommandType.StoredProcedure
                If Not arrParamInput Is Nothing Then
                    Dim i As Integer
                    For i = 0 To UBound(arrParamInput)
                        ' arrParamType must be supplied whenever arrParamInput is, with one entry
                        ' per parameter; a missing array or a Nothing entry throws.
                        Select Case arrParamType(i).ToUpper()
                            Case "INTEGER"
                                ' The converted number is stored back into the caller's String
                                ' array, so the conversion only normalises the text and throws on
                                ' non-numeric input. For example, INTEGER turns "3.7" into "4".
                                ' Types other than the three listed pass through unchanged.
                                arrParamVal(i) = CInt(arrParamVal(i))
                            Case "DOUBLE"
                                arrParamVal(i) = CDbl(arrParamVal(i))
                            Case "DECIMAL"
                                arrParamVal(i) = CDec(arrParamVal(i))
                        End Select
                        Command.Parameters.Add(arrParamInput(i), arrParamVal(i)).Direction = ParameterDirection.Input
                    Next
                End If

                Dim data As New DataSet
                Dim dataAdapter As New SqlDataAdapter(Command)
                ' Maps the first result set to tbl, matching the default of fcnExecQuery; any
                ' extra result sets keep names such as Table1.
                dataAdapter.TableMappings.Add("Table", "tbl")
                dataAdapter.Fill(data)
                ' Fill leaves an already open connection open, so the commit and Close here still
                ' act on it.
                Command.Transaction.Commit()
                oConnection.Close()
                Return data
            Else
                Return Nothing
            End If
        Catch ex As Exception
            oConnection.Close()
            Throw ex
        End Try
    End Function
#End Region
#Region "方法"
    ''' <summary>
    ''' For SQL Server, builds the string from the first row of DatabaseInfo.xml in the application
    ''' base directory, passing each of the four fields through clsAlgorithm.DecryptString. OLEDB
    ''' returns a fixed string and ODBC an empty one. Any other value matches no case and yields
    ''' Nothing.
    ''' </summary>
    Private Shared Function fcnReadDBInfo(Optional ByVal DBType As DBType = DBType.SQLSERVER) As String
        Dim clsAlgorithm As New clsAlgorithm
        Try
            Select Case DBType

                Case DBType.SQLSERVER
                    Dim dsTmp As New DataSet
                    Dim sPath As String
                    Dim sServerName As String
                    Dim sDataBaseName As String
                    Dim sPassword As String
                    Dim sUserName As String
                    sPath = AppDomain.CurrentDomain.BaseDirectory.ToString
                    dsTmp.ReadXml(String.Format("{0}DatabaseInfo.xml", sPath))
                    sServerName = clsAlgorithm.DecryptString(dsTmp.Tables(0).Rows(0)("ServerName").ToString())
                    sDataBaseName = clsAlgorithm.DecryptString(dsTmp.Tables(0).Rows(0)("DataBaseName").ToString())
                    sUserName = clsAlgorithm.DecryptString(dsTmp.Tables(0).Rows(0)("UserName").ToString())
                    sPassword = clsAlgorithm.DecryptString(dsTmp.Tables(0).Rows(0)("Password").ToString())
                    ' The string is returned only if a test connection opens. Otherwise the result
                    ' stays Nothing, and the caller gets no string rather than an exception.
                    If fcnTestSQLConnection(sUserName, sPassword, sServerName, sDataBaseName) = True Then
                        fcnReadDBInfo = "Data Source = " & sServerName & "; Initial Catalog = " & sDataBaseName & "; Persist Security Info=True; User ID=" & sUserName & "; PassWord= " & sPassword
                    End If

                Case DBType.OLEDB 'Test code
                    fcnReadDBInfo = "Data Source=(local);Initial Catalog=TKB_NEW;Persist Security Info=True;User Id=sa;Password="
                Case DBType.ODBC
                    fcnReadDBInfo = ""
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Any failure gives False, including an unreadable settings file or a Nothing connection
    ''' string when the test login fails.
    ''' </summary>
    Public Shared Function IsCorrectConfiguration() As Boolean
        Try
            'Begin waiting
            Cursor.Current = Cursors.WaitCursor
            Dim oConnection As New SqlClient.SqlConnection
            oConnection.ConnectionString = fcnReadDBInfo(DBType.SQLSERVER)
            oConnection.Open()
            oConnection.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Uses the same string format as fcnReadDBInfo, opens and closes the connection once, and
    ''' turns any exception into False. It therefore shows only that the server, database and login
    ''' could be reached at that moment.
    ''' </summary>
    Public Shared Function fcnTestSQLConnection(ByVal sUserID As String, ByRef sPassWord As String, ByVal sServerName As String, ByVal sDataBaseName As String) As Boolean
        Try
            Dim oConnection As New SqlClient.SqlConnection
            oConnection.ConnectionString = "Data Source = " & sServerName & "; Initial Catalog = " & sDataBaseName & "; Persist Security Info=True; User ID=" & sUserID & "; PassWord= " & sPassWord
            oConnection.Open()
            oConnection.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region
End Class
