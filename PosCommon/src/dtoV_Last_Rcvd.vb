' Pairs an inventory_in_dt with the Item_ID and warehouse_id it is recorded against, along with a
' Guid and three Boolean flags. Each property is a direct get and set on its field, and the class
' computes and validates nothing.
Imports System

<Serializable()>
Public Class dtoV_Last_Rcvd

    ''' <summary>
    ''' The lower-case names are kept as they are in both the fields and the properties. Reflection
    ''' lookups such as GetProperty are case-sensitive by default, so name-based binding must match
    ''' this spelling exactly.
    ''' </summary>
    Private m_inventory_in_dt As Nullable(Of DateTime)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_warehouse_id As Nullable(Of Decimal)

    ''' <summary>
    ''' These four members are not set by the constructor. No setter in this class changes them.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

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


    ''' <summary>
    ''' An unknown date is Nothing. Code that picks the latest of several rows must handle Nothing
    ''' before comparing.
    ''' </summary>
    Public Property inventory_in_dt() As Nullable(Of DateTime)
        Get
            Return m_inventory_in_dt
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_inventory_in_dt = value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property


    Public Property warehouse_id() As Nullable(Of Decimal)
        Get
            Return m_warehouse_id
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_warehouse_id = value
        End Set
    End Property


End Class
