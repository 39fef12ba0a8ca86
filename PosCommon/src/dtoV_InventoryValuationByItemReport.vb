' Holds one row of inventory value by item: a value and quantity, the item's ID, name and UPC, its
' department and category with names, the warehouse, and an inventory-in date. Properties are
' plain pass-throughs to private fields with no validation or derived values, and the tracking
' flags are stored without other members using them.
Imports GalriVik

<Serializable()> _
Public Class dtoV_InventoryValuationByItemReport 

#Region "Constructor"

    Public Sub New ()
    End Sub

#End Region

#Region "Properties"
''' <summary>
''' Value and Qty are set independently, so changing Qty does not rescale Value; any per-unit figure
''' such as 50 / 20 = 2.5 is left to callers, who must guard against a zero Qty because Decimal
''' division by zero throws.
''' </summary>
Private m_Value As Decimal?
Private m_Qty As Decimal?
Private m_Warehouse_ID As Decimal?
Private m_Warehouse_Name_TX As String
''' <summary>
''' These members are spelled in lower case, unlike Item_ID and Dept_ID in sibling rows; VB itself
''' ignores case, but binary serialization records the exact field names, such as m_item_id.
''' </summary>
Private m_item_id As Decimal?
Private m_name_tx As String
Private m_dept_name_tx As String
Private m_category_name_tx As String
Private m_dept_id As Decimal?
Private m_category_id As Decimal?
''' <summary>
''' upc is named differently from the UPC_TX member of other rows, so mapping by member name needs
''' this spelling.
''' </summary>
Private m_upc As String
Private m_Inventory_In_DT As Date?

#End Region

#Region "DTO Properties"

#Region "DataSturcture"
Private m_DtoGUID As Guid
Private m_IsInserted As Boolean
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

''' <summary>
''' HasChanges stays as assigned, and no setter raises it.
''' </summary>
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
#End Region

#Region "DTO variables"
Public Property Value As Decimal?
    Get
        Return m_Value
    End Get
    Set(value As Decimal?)
        m_Value = value
    End Set
End Property

Public Property Qty As Decimal?
    Get
        Return m_Qty
    End Get
    Set(value As Decimal?)
        m_Qty = value
    End Set
End Property

Public Property Warehouse_ID As Decimal?
    Get
        Return m_Warehouse_ID
    End Get
    Set(value As Decimal?)
        m_Warehouse_ID = value
    End Set
End Property

Public Property Warehouse_Name_TX As String
    Get
        Return m_Warehouse_Name_TX
    End Get
    Set(value As String)
        m_Warehouse_Name_TX = value
    End Set
End Property

Public Property item_id As Decimal?
    Get
        Return m_item_id
    End Get
    Set(value As Decimal?)
        m_item_id = value
    End Set
End Property

Public Property name_tx As String
    Get
        Return m_name_tx
    End Get
    Set(value As String)
        m_name_tx = value
    End Set
End Property

Public Property dept_name_tx As String
    Get
        Return m_dept_name_tx
    End Get
    Set(value As String)
        m_dept_name_tx = value
    End Set
End Property

Public Property category_name_tx As String
    Get
        Return m_category_name_tx
    End Get
    Set(value As String)
        m_category_name_tx = value
    End Set
End Property

Public Property dept_id As Decimal?
    Get
        Return m_dept_id
    End Get
    Set(value As Decimal?)
        m_dept_id = value
    End Set
End Property

Public Property category_id As Decimal?
    Get
        Return m_category_id
    End Get
    Set(value As Decimal?)
        m_category_id = value
    End Set
End Property

Public Property upc As String
    Get
        Return m_upc
    End Get
    Set(value As String)
        m_upc = value
    End Set
End Property

Public Property Inventory_In_DT As Date?
    Get
        Return m_Inventory_In_DT
    End Get
    Set(value As Date?)
        m_Inventory_In_DT = value
    End Set
End Property

#End Region

#End Region

End Class
