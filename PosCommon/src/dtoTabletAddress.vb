' Holds one Tablet_Address row as a serializable object; each property reads or writes a private
' field with no checks, formatting or side effects. The address is split into separate street,
' city, state, zip and country strings. Three nullable owner keys (customer, user and vendor) are
' stored side by side, with no rule about which of them is set. DtoGUID and the bookkeeping flags
' are caller-managed values that the data setters do not update.
Option Explicit On

Imports System
''' <summary>
''' This file contains the DTO (Data transfer Object) for the Tablet_Address table.
''' </summary>
<Serializable()> _
Public Class dtoTabletAddress
    ''' <summary>
    ''' A new instance holds Nothing here, and reading .Value before a caller assigns it throws, so
    ''' check HasValue first.
    ''' </summary>
    Private m_Address_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Cust_ID, User_ID and Vendor_ID are independent. Setting one never clears another, so an
    ''' instance may carry several of them or none.
    ''' </summary>
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_User_ID As System.Nullable(Of Decimal)
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    ''' <summary>
    ''' Because the zip is text, leading zeros survive: "01234" stays five characters, where a
    ''' numeric type would drop the zero.
    ''' </summary>
    Private m_Zip_TX As String
    ''' <summary>
    ''' Each address part is stored as given; the class never trims, upper-cases or joins the parts.
    ''' </summary>
    Private m_Country_TX As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' This is a String, and any text or Nothing is accepted without a check.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Ref_Address_CD As String
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The class never looks at other instances, so nothing here limits how many addresses carry
    ''' the same Default_YN value.
    ''' </summary>
    Private m_Default_YN As String
    ''' <summary>
    ''' This is independent of Mod_DT; neither setter changes the other.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' This holds only what a caller assigns; no Guid is generated here.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' All three flags begin False and change only when a caller assigns them.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
    Public Property Address_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Address_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Address_ID = Value
        End Set
    End Property
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Cust_ID = Value
        End Set
    End Property
    Public Property User_ID() As System.Nullable(Of Decimal)
        Get
            Return m_User_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_User_ID = Value
        End Set
    End Property
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal Value As String)
            m_Address_TX = Value
        End Set
    End Property
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal Value As String)
            m_City_TX = Value
        End Set
    End Property
    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal Value As String)
            m_State_TX = Value
        End Set
    End Property
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal Value As String)
            m_Zip_TX = Value
        End Set
    End Property
    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal Value As String)
            m_Country_TX = Value
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Creat_DT = Value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Mod_DT = Value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Address_CD = Value
        End Set
    End Property
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Vendor_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the value as given and does not touch any other address.
    ''' </summary>
    Public Property Default_YN() As String
        Get
            Return m_Default_YN
        End Get
        Set(ByVal Value As String)
            m_Default_YN = Value
        End Set
    End Property
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = Value
        End Set
    End Property
End Class
