''' <summary>
''' Holds one row that pairs a warehouse's stock figure for an item with its web-side identifiers
''' and an expiry date. Each property is a plain get/set over its own field, and nothing is derived
''' or checked. The flags and DtoGUID change only when a caller writes them. Being Serializable, the
''' whole row, private fields included, can be copied by the runtime serializer.
''' </summary>
<Serializable()> _
Public Class dtoV_WebInventoryAmountSummary


#Region "Variables Declaration"
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    ''' <summary>
    ''' Web_Location_ID is text while Warehouse_ID is a nullable decimal, so the two keys cannot be
    ''' compared without conversion.
    ''' </summary>
    Private m_Web_Location_ID As String
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Inventory may be Nothing, and lifted arithmetic on it yields Nothing, so a sum over rows
    ''' must skip or replace missing values.
    ''' </summary>
    Private m_Inventory As Nullable(Of Decimal)
    ''' <summary>
    ''' Web_Inventory_Item_ID is text and Web_Link_ID a nullable decimal. No member keeps them
    ''' consistent with each other or with Item_ID.
    ''' </summary>
    Private m_Web_Inventory_Item_ID As String
    Private m_Web_Link_ID As Nullable(Of Decimal)
    Private m_Product_Exp_DT As Nullable(Of Date)
    ''' <summary>
    ''' DtoGUID and the three flags are left at their type defaults until a caller assigns them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Properties"
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Warehouse_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Warehouse_ID = value
        End Set
    End Property
    Public Property Warehouse_Name_TX() As String
        Get
            Return Me.m_Warehouse_Name_TX
        End Get
        Set(value As String)
            Me.m_Warehouse_Name_TX = value
        End Set
    End Property
    Public Property Web_Location_ID() As String
        Get
            Return Me.m_Web_Location_ID
        End Get
        Set(value As String)
            Me.m_Web_Location_ID = value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property
    Public Property Inventory() As Nullable(Of Decimal)
        Get
            Return Me.m_Inventory
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Inventory = value
        End Set
    End Property
    Public Property Web_Inventory_Item_ID() As String
        Get
            Return Me.m_Web_Inventory_Item_ID
        End Get
        Set(value As String)
            Me.m_Web_Inventory_Item_ID = value
        End Set
    End Property
    Public Property Web_Link_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Web_Link_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Web_Link_ID = value
        End Set
    End Property
    Public Property Product_Exp_DT() As Nullable(Of Date)
        Get
            Return Me.m_Product_Exp_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Product_Exp_DT = value
        End Set
    End Property
#End Region
End Class
