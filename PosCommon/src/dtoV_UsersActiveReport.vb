' Carries one row of per-user sales summary data: a user key and name, a user number string, a
' store key, a sale date, a sales total and a sale count, plus the same GUID and three state flags
' as the other data classes. Every property only stores and returns its field, with absent numbers
' and dates held as Nothing, so nothing is summed or counted here.
Option Strict Off
Imports GalriVik

''' <summary>
''' Every private field, the GUID and the flags included, is part of the serialized form.
''' </summary>
<System.Serializable()>
Public Class dtoV_UsersActiveReport

    ''' <summary>
    ''' users_userid is numeric and UserNum is a string; the two are stored independently, and
    ''' neither setter updates the other.
    ''' </summary>
    Private m_users_userid As Nullable(Of Decimal)

    Private m_User_Name_TX As String

    Private m_Total_NR As Nullable(Of Decimal)

    Private m_Store_ID As Nullable(Of Decimal)

    Private m_Sale_DT As Nullable(Of Date)

    Private m_UserNum As String

    ''' <summary>
    ''' Held as Nullable(Of Decimal), not an integer type, and no average is stored: dividing
    ''' Total_NR by Sale_Count gives 500 / 4 = 125, Nothing if either is Nothing, and a
    ''' DivideByZeroException when Sale_Count is 0.
    ''' </summary>
    Private m_Sale_Count As Nullable(Of Decimal)

    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    Private m_HasChanges As Boolean

    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get

        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get

        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get

        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get

        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property users_userid() As Nullable(Of Decimal)
        Get
            Return m_users_userid
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_users_userid = value
        End Set
    End Property

    Public Property User_Name_TX() As String
        Get
            Return m_User_Name_TX
        End Get

        Set(ByVal value As String)
            m_User_Name_TX = value
        End Set
    End Property

    Public Property Total_NR() As Nullable(Of Decimal)
        Get
            Return m_Total_NR
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Total_NR = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Sale_DT() As Nullable(Of Date)
        Get
            Return m_Sale_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Sale_DT = value
        End Set
    End Property

    Public Property UserNum() As String
        Get
            Return m_UserNum
        End Get

        Set(ByVal value As String)
            m_UserNum = value
        End Set
    End Property

    Public Property Sale_Count() As Nullable(Of Decimal)
        Get
            Return m_Sale_Count
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_Sale_Count = value
        End Set
    End Property
End Class
