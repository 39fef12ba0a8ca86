' Holds a Last_Order_Dt with the Vendor_ID and Vendor_Catalog_Header_ID stored beside it, plus a
' Guid and three Boolean flags for the caller's tracking. Every property simply returns or
' replaces its backing field, with no checks and no side effects.
Imports System

<Serializable()>
Public Class dtoV_Last_Order_Date

    ''' <summary>
    ''' An absent date is Nothing, not DateTime.MinValue. In VB, comparing Nothing with a date
    ''' yields Nothing, which an If statement treats as False.
    ''' </summary>
    Private m_Last_Order_Dt As Nullable(Of DateTime)
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Vendor_Catalog_Header_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' The flags start False, and this class never assigns DtoGUID. Setting one flag never changes
    ''' the others.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Leaves all three value members empty.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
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


    Public Property Last_Order_Dt() As Nullable(Of DateTime)
        Get
            Return m_Last_Order_Dt
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Last_Order_Dt = value
        End Set
    End Property

    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property


    ''' <summary>
    ''' This is stored as a number, so 12 and 12.0 compare equal when it is matched against another
    ''' ID.
    ''' </summary>
    Public Property Vendor_Catalog_Header_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_Catalog_Header_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_Catalog_Header_ID = value
        End Set
    End Property


End Class
