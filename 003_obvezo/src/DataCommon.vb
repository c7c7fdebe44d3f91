' Keeps one process-wide SQL Server connection behind a single shared DataCommon object.
' GetInstance with a connection string replaces and opens that connection. The parameterless
' GetInstance and the Connection and ConnectionString properties then return the same shared
' state. Dispose closes and releases it.
Imports System
Imports System.Data

Imports Microsoft.Win32
Imports System.Data.SqlClient


Public NotInheritable Class DataCommon
    Implements IDisposable

#Region " Private Instance "

    'Simple Singleton
    Private Shared m_ConnectionString As String
    Private Shared m_Connection As SqlClient.SqlConnection

    ''' <summary>
    ''' Created once, when the class is first used; both GetInstance overloads return this same
    ''' object.
    ''' </summary>
    Private Shared ReadOnly theOneObject As DataCommon = New DataCommon

    Public Shared Function GetInstance() As DataCommon

        Return theOneObject
    End Function

    Public Shared Function GetInstance(ByVal ConnectionString As String) As DataCommon
        Try
            m_ConnectionString = ConnectionString

            ' Any earlier connection is disposed before it is replaced, so a reference taken
            ' earlier from Connection now points to a disposed object.
            If Not m_Connection Is Nothing Then
                m_Connection.Dispose()
            End If
            m_Connection = New SqlClient.SqlConnection(m_ConnectionString)

            m_Connection.Open()

            Return theOneObject
        Catch ex As Exception
            If Not m_Connection Is Nothing Then
                m_Connection.Dispose()
            End If
            m_Connection = Nothing
            Throw ex
        End Try

    End Function

#End Region

#Region " Properties "

    Public ReadOnly Property ConnectionString() As String
        Get
            Return m_ConnectionString
        End Get
    End Property

    Public ReadOnly Property Connection() As SqlClient.SqlConnection
        Get
            Return m_Connection
        End Get
    End Property

#End Region

#Region " Implements IDisposable "

    Private Sub New()

    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' After this runs, Connection returns Nothing until GetInstance is called again with a
    ''' connection string.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not IsNothing(m_Connection) Then
                If m_Connection.State <> ConnectionState.Closed Then
                    m_Connection.Close()
                End If

                m_Connection.Dispose()
            End If

        End If
        m_Connection = Nothing
    End Sub

#End Region


End Class
