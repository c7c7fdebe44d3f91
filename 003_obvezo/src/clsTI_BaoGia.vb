' Holds the values of one tblTI_BaoGia record in memory as a clsEntity subclass. It covers
' Agent_Code, Ngay and So; two contact groups, NoiNhan and NoiGui, each with _Tel, _Fax and _Email
' variants; Paxname and TotalPax; Decimal amounts; and closing text fields. The two-argument
' constructor hands ID and the fixed table name to the base, after which properties are read and
' written in any order. Every setter stores its value unchanged, and no property derives from
' another, so TotalInUSD, Roe and TotalInVND hold only what callers assign.
Imports System.Data.OracleClient
Public Class clsTI_BaoGia
    Inherits clsEntity
    ''' <summary>
    ''' Private fields at their defaults: Nothing for strings, 0 for Integer and Decimal, and
    ''' Date.MinValue for Ngay.
    ''' </summary>
    Dim m_Agent_Code As String
    Dim m_Ngay As DateTime
    Dim m_So As String
    Dim m_NoiNhan As String
    Dim m_NguoiNhan As String
    ''' <summary>
    ''' Contact numbers and addresses are plain strings with no format check. Leading zeros and plus
    ''' signs are kept.
    ''' </summary>
    Dim m_NoiNhan_Tel As String
    Dim m_NoiNhan_Fax As String
    Dim m_NoiNhan_Email As String
    Dim m_NoiGui As String
    Dim m_NguoiGui As String
    Dim m_NoiGui_Tel As String
    Dim m_NoiGui_Fax As String
    Dim m_NoiGui_Email As String
    Dim m_Paxname As String
    ''' <summary>
    ''' TotalPax is not tied to Paxname; a count of 3 beside a single name is stored as given.
    ''' </summary>
    Dim m_TotalPax As Integer
    Dim m_Route As String
    ''' <summary>
    ''' On a new instance, setting Fare to 100 and Tax to 20 leaves TotalInUSD at 0, since no total
    ''' is summed here.
    ''' </summary>
    Dim m_Fare As Decimal
    Dim m_Tax As Decimal
    Dim m_TotalInUSD As Decimal
    ''' <summary>
    ''' Changing Roe does not recompute TotalInVND; both keep their last assigned values.
    ''' </summary>
    Dim m_Roe As Decimal
    Dim m_TotalInVND As Decimal
    Dim m_DieuKien As String
    Dim m_PPThanhToan As String
    Dim m_NguoiLap As String
    Dim m_TruongPhong As String

    ''' <summary>
    ''' Parameterless construction passes nothing to the base and leaves all fields at their
    ''' defaults.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal ID As Integer, ByVal TableName As String)
        ' ID and the literal tblTI_BaoGia go to clsEntity.
        MyBase.New(ID, "tblTI_BaoGia")
    End Sub

    Public Property Agent_Code() As String
        Get
            Return m_Agent_Code
        End Get
        Set(ByVal Value As String)
            m_Agent_Code = Value
        End Set
    End Property
    Public Property Ngay() As Date
        Get
            Return m_Ngay
        End Get
        Set(ByVal Value As Date)
            m_Ngay = Value
        End Set
    End Property
    ''' <summary>
    ''' So is a String, so any leading zeros or separators it contains are kept.
    ''' </summary>
    Public Property So() As String
        Get
            Return m_So
        End Get
        Set(ByVal Value As String)
            m_So = Value
        End Set
    End Property
    Public Property NoiNhan() As String
        Get
            Return m_NoiNhan
        End Get
        Set(ByVal Value As String)
            m_NoiNhan = Value
        End Set
    End Property
    Public Property NguoiNhan() As String
        Get
            Return m_NguoiNhan
        End Get
        Set(ByVal Value As String)
            m_NguoiNhan = Value
        End Set
    End Property
    Public Property NoiNhan_Tel() As String
        Get
            Return m_NoiNhan_Tel
        End Get
        Set(ByVal Value As String)
            m_NoiNhan_Tel = Value
        End Set
    End Property
    Public Property NoiNhan_Fax() As String
        Get
            Return m_NoiNhan_Fax
        End Get
        Set(ByVal Value As String)
            m_NoiNhan_Fax = Value
        End Set
    End Property
    Public Property NoiNhan_Email() As String
        Get
            Return m_NoiNhan_Email
        End Get
        Set(ByVal Value As String)
            m_NoiNhan_Email = Value
        End Set
    End Property
    Public Property NoiGui() As String
        Get
            Return m_NoiGui
        End Get
        Set(ByVal Value As String)
            m_NoiGui = Value
        End Set
    End Property
    Public Property NguoiGui() As String
        Get
            Return m_NguoiGui
        End Get
        Set(ByVal Value As String)
            m_NguoiGui = Value
        End Set
    End Property
    Public Property NoiGui_Tel() As String
        Get
            Return m_NoiGui_Tel
        End Get
        Set(ByVal Value As String)
            m_NoiGui_Tel = Value
        End Set
    End Property
    Public Property NoiGui_Fax() As String
        Get
            Return m_NoiGui_Fax
        End Get
        Set(ByVal Value As String)
            m_NoiGui_Fax = Value
        End Set
    End Property
    Public Property NoiGui_Email() As String
        Get
            Return m_NoiGui_Email
        End Get
        Set(ByVal Value As String)
            m_NoiGui_Email = Value
        End Set
    End Property
    Public Property Paxname() As String
        Get
            Return m_Paxname
        End Get
        Set(ByVal Value As String)
            m_Paxname = Value
        End Set
    End Property
    Public Property TotalPax() As Integer
        Get
            Return m_TotalPax
        End Get
        Set(ByVal Value As Integer)
            m_TotalPax = Value
        End Set
    End Property
    Public Property Route() As String
        Get
            Return m_Route
        End Get
        Set(ByVal Value As String)
            m_Route = Value
        End Set
    End Property
    Public Property Fare() As Decimal
        Get
            Return m_Fare
        End Get
        Set(ByVal Value As Decimal)
            m_Fare = Value
        End Set
    End Property
    Public Property Tax() As Decimal
        Get
            Return m_Tax
        End Get
        Set(ByVal Value As Decimal)
            m_Tax = Value
        End Set
    End Property
    ''' <summary>
    ''' TotalInUSD is returned exactly as assigned, with no rounding.
    ''' </summary>
    Public Property TotalInUSD() As Decimal
        Get
            Return m_TotalInUSD
        End Get
        Set(ByVal Value As Decimal)
            m_TotalInUSD = Value
        End Set
    End Property
    Public Property Roe() As Decimal
        Get
            Return m_Roe
        End Get
        Set(ByVal Value As Decimal)
            m_Roe = Value
        End Set
    End Property
    ''' <summary>
    ''' TotalInVND is a Decimal, so large totals keep every digit without floating-point rounding.
    ''' </summary>
    Public Property TotalInVND() As Decimal
        Get
            Return m_TotalInVND
        End Get
        Set(ByVal Value As Decimal)
            m_TotalInVND = Value
        End Set
    End Property
    Public Property DieuKien() As String
        Get
            Return m_DieuKien
        End Get
        Set(ByVal Value As String)
            m_DieuKien = Value
        End Set
    End Property
    ''' <summary>
    ''' PPThanhToan accepts any text; no list of allowed values is enforced here.
    ''' </summary>
    Public Property PPThanhToan() As String
        Get
            Return m_PPThanhToan
        End Get
        Set(ByVal Value As String)
            m_PPThanhToan = Value
        End Set
    End Property
    Public Property NguoiLap() As String
        Get
            Return m_NguoiLap
        End Get
        Set(ByVal Value As String)
            m_NguoiLap = Value
        End Set
    End Property
    Public Property TruongPhong() As String
        Get
            Return m_TruongPhong
        End Get
        Set(ByVal Value As String)
            m_TruongPhong = Value
        End Set
    End Property
End Class
