' Holds one row about inventory adjusted by the system: item name, ID and UPC, cost and quantity,
' department, category and sub-category with their names, the store, warehouse and warehouse
' location, and the adjustment date. Each property directly reads and writes its own private field
' with no checks, so values come out exactly as they were put in. The tracking members DtoGUID,
' IsInserted, HasChanges and IsDeleted are stored, and no other member reads or changes them.
Imports GalriVik

<Serializable()> _
Public Class dtoV_InventorySystemAdjustedToZeroReport 

#Region "Constructor"

    ''' <summary>
    ''' Leaves every field at its default, so Inventory_Adjust_DT and the IDs read as Nothing until
    ''' assigned.
    ''' </summary>
    Public Sub New ()
    End Sub

#End Region

#Region "Properties"
''' <summary>
''' Cost_Nr and Qty_Nr are independent and nothing here multiplies them; in VB, a product such as
''' 2.5 * Qty_Nr is Nothing whenever Qty_Nr is unset.
''' </summary>
Private m_Cost_Nr As Decimal?
Private m_Qty_Nr As Decimal?
Private m_Name_TX As String
Private m_Item_ID As Decimal?
Private m_Sub_Category_ID As Decimal?
''' <summary>
''' Sub_Category, Category and Dept hold names without the _Name_TX suffix used in other rows, so
''' mapping code must match these exact member names.
''' </summary>
Private m_Sub_Category As String
Private m_Category_ID As Decimal?
Private m_Category As String
Private m_Dept_ID As Decimal?
Private m_Dept As String
''' <summary>
''' Warehouse_Location_ID and Warehouse_ID are set separately, and nothing here checks that the
''' location belongs to that warehouse.
''' </summary>
Private m_Warehouse_Location_ID As Decimal?
Private m_Location_Name_TX As String
Private m_Warehouse_ID As Decimal?
Private m_Warehouse_Name_TX As String
''' <summary>
''' Date? keeps an unknown adjustment date as Nothing rather than the Date default; test HasValue
''' before reading .Value, which throws InvalidOperationException when empty.
''' </summary>
Private m_Inventory_Adjust_DT As Date?
Private m_UPC_TX As String
Private m_Store_ID As Decimal?
Private m_Store_Name_TX As String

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

Public Property HasChanges() As Boolean
    Get
        Return m_HasChanges
    End Get
    Set(ByVal Value As Boolean)
        m_HasChanges = Value
    End Set
End Property

''' <summary>
''' Setting IsDeleted only records a mark; all other values stay in place and this class removes
''' nothing.
''' </summary>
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
Public Property Cost_Nr As Decimal?
    Get
        Return m_Cost_Nr
    End Get
    Set(value As Decimal?)
        m_Cost_Nr = value
    End Set
End Property

Public Property Qty_Nr As Decimal?
    Get
        Return m_Qty_Nr
    End Get
    Set(value As Decimal?)
        m_Qty_Nr = value
    End Set
End Property

Public Property Name_TX As String
    Get
        Return m_Name_TX
    End Get
    Set(value As String)
        m_Name_TX = value
    End Set
End Property

Public Property Item_ID As Decimal?
    Get
        Return m_Item_ID
    End Get
    Set(value As Decimal?)
        m_Item_ID = value
    End Set
End Property

Public Property Sub_Category_ID As Decimal?
    Get
        Return m_Sub_Category_ID
    End Get
    Set(value As Decimal?)
        m_Sub_Category_ID = value
    End Set
End Property

Public Property Sub_Category As String
    Get
        Return m_Sub_Category
    End Get
    Set(value As String)
        m_Sub_Category = value
    End Set
End Property

Public Property Category_ID As Decimal?
    Get
        Return m_Category_ID
    End Get
    Set(value As Decimal?)
        m_Category_ID = value
    End Set
End Property

Public Property Category As String
    Get
        Return m_Category
    End Get
    Set(value As String)
        m_Category = value
    End Set
End Property

Public Property Dept_ID As Decimal?
    Get
        Return m_Dept_ID
    End Get
    Set(value As Decimal?)
        m_Dept_ID = value
    End Set
End Property

Public Property Dept As String
    Get
        Return m_Dept
    End Get
    Set(value As String)
        m_Dept = value
    End Set
End Property

Public Property Warehouse_Location_ID As Decimal?
    Get
        Return m_Warehouse_Location_ID
    End Get
    Set(value As Decimal?)
        m_Warehouse_Location_ID = value
    End Set
End Property

Public Property Location_Name_TX As String
    Get
        Return m_Location_Name_TX
    End Get
    Set(value As String)
        m_Location_Name_TX = value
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

Public Property Inventory_Adjust_DT As Date?
    Get
        Return m_Inventory_Adjust_DT
    End Get
    Set(value As Date?)
        m_Inventory_Adjust_DT = value
    End Set
End Property

Public Property UPC_TX As String
    Get
        Return m_UPC_TX
    End Get
    Set(value As String)
        m_UPC_TX = value
    End Set
End Property

''' <summary>
''' Store_ID and Store_Name_TX are not tied together, so updating one leaves the other unchanged.
''' </summary>
Public Property Store_ID As Decimal?
    Get
        Return m_Store_ID
    End Get
    Set(value As Decimal?)
        m_Store_ID = value
    End Set
End Property

Public Property Store_Name_TX As String
    Get
        Return m_Store_Name_TX
    End Get
    Set(value As String)
        m_Store_Name_TX = value
    End Set
End Property

#End Region

#End Region

End Class
