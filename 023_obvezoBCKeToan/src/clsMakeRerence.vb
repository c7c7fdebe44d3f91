' Loads a report DLL at run time and opens its form. It takes the folder and file name set
' beforehand, creates the "clsMain" type by reflection, and calls ShowForm late-bound with the
' agent code and user name. Path and DllName must both be set before CallDLL.
Imports System.Reflection
Public Class clsMakeRerence
    Private sDllName As String
    Private Const sMainClass As String = "clsMain"
    Private sPath As String
    Public Property Path() As String
        Get
            Return sPath
        End Get
        Set(ByVal Value As String)
            sPath = Value
        End Set
    End Property

    Public Property DllName() As String
        Get
            Return sDllName
        End Get
        Set(ByVal Value As String)
            sDllName = Value
        End Set
    End Property

    Public Sub CallDLL(ByVal AgentCode As String, ByVal UserName As String)
        Dim oModule As New Object
        Dim MyObject As Object
        Try
            Dim oAssem As System.Reflection.Assembly
            ' Path is joined straight to the name, so it must end with a directory separator.
            oAssem = System.Reflection.Assembly.LoadFile(sPath & sDllName & ".dll")
            ' The type name is DllName plus ".clsMain", so the assembly's namespace must match its
            ' file name.
            oModule = oAssem.CreateInstance(sDllName & "." & clsMakeRerence.sMainClass)
            Dim oMyType As System.Type = oAssem.GetType(sDllName & "." & clsMakeRerence.sMainClass)
            MyObject = oMyType.InvokeMember("", BindingFlags.CreateInstance, Nothing, oModule, Nothing)
            oModule.ShowForm(AgentCode, UserName)
        Catch Exp As Exception
            Throw Exp
        Finally
            oModule = Nothing
        End Try
    End Sub
End Class
