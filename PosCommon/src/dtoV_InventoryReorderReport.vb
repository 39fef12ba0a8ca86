' Holds one row of an inventory reorder listing: an item's UPC, name and IDs, its category,
' sub-category and department names, the warehouse, the current on-hand count, minimum and maximum
' quantities, cost, and the vendor with its part number. Every public property reads or writes
' exactly one private field, with no validation, conversion or side effect, so the object carries
' values unchanged between the code that fills it and the code that reads it. The four tracking
' members (DtoGUID, IsInserted, HasChanges, IsDeleted) are plain stored values that no other
' member touches, so callers must keep them up to date.
Imports GalriVik

''' <summary>
''' With this attribute, binary serialization writes out the private m_ fields rather than the
''' properties, so renaming or retyping a field changes the serialized form that writer and reader
''' must share.
''' </summary>
<Serializable()> _
Public Class dtoV_InventoryReorderReport 

#Region "Constructor"

    ''' <summary>
    ''' Assigns nothing: nullable numbers and strings start as Nothing and the three Boolean flags
    ''' as False until a caller sets them.
    ''' </summary>
    Public Sub New ()
    End Sub

#End Region

#Region "Properties"
Private m_UPC_TX As String
Private m_Item_ID As Decimal?
Private m_Category_ID As Decimal?
Private m_Sub_Category_ID As Decimal?
Private m_Sub_Category_Name_TX As String
Private m_Category_Name_TX As String
Private m_Dept_ID As Decimal?
Private m_Dept_Name_TX As String
Private m_Name_TX As String
''' <summary>
''' Current_Inventory_NR, Min_Qty_NR and Max_Qty_NR are never compared here; in a caller's test such
''' as Current_Inventory_NR &lt; Min_Qty_NR, 3 &lt; 5 gives True, but an unset operand gives
''' Nothing, which an If treats as False, so that branch is skipped.
''' </summary>
Private m_Current_Inventory_NR As Decimal?
Private m_Warehouse_ID As Decimal?
Private m_Warehouse_Name_TX As String
Private m_Min_Qty_NR As Decimal?
Private m_Max_Qty_NR As Decimal?
Private m_Cost_NR As Decimal?
Private m_VendorPartNo As String
Private m_Vendor_ID As Decimal?
Private m_Vendor_Name_TX As String

#End Region

#Region "DTO Properties"

#Region "DataSturcture"
Private m_DtoGUID As Guid
Private m_IsInserted As Boolean
''' <summary>
''' No setter in this class raises HasChanges, so code that edits a property must set it wherever
''' the flag is relied on.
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
#End Region

#Region "DTO variables"
Public Property UPC_TX As String
    Get
        Return m_UPC_TX
    End Get
    Set(value As String)
        m_UPC_TX = value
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

Public Property Category_ID As Decimal?
    Get
        Return m_Category_ID
    End Get
    Set(value As Decimal?)
        m_Category_ID = value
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

Public Property Sub_Category_Name_TX As String
    Get
        Return m_Sub_Category_Name_TX
    End Get
    Set(value As String)
        m_Sub_Category_Name_TX = value
    End Set
End Property

Public Property Category_Name_TX As String
    Get
        Return m_Category_Name_TX
    End Get
    Set(value As String)
        m_Category_Name_TX = value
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

Public Property Dept_Name_TX As String
    Get
        Return m_Dept_Name_TX
    End Get
    Set(value As String)
        m_Dept_Name_TX = value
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

Public Property Current_Inventory_NR As Decimal?
    Get
        Return m_Current_Inventory_NR
    End Get
    Set(value As Decimal?)
        m_Current_Inventory_NR = value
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

Public Property Min_Qty_NR As Decimal?
    Get
        Return m_Min_Qty_NR
    End Get
    Set(value As Decimal?)
        m_Min_Qty_NR = value
    End Set
End Property

Public Property Max_Qty_NR As Decimal?
    Get
        Return m_Max_Qty_NR
    End Get
    Set(value As Decimal?)
        m_Max_Qty_NR = value
    End Set
End Property

Public Property Cost_NR As Decimal?
    Get
        Return m_Cost_NR
    End Get
    Set(value As Decimal?)
        m_Cost_NR = value
    End Set
End Property

Public Property VendorPartNo As String
    Get
        Return m_VendorPartNo
    End Get
    Set(value As String)
        m_VendorPartNo = value
    End Set
End Property

Public Property Vendor_ID As Decimal?
    Get
        Return m_Vendor_ID
    End Get
    Set(value As Decimal?)
        m_Vendor_ID = value
    End Set
End Property

Public Property Vendor_Name_TX As String
    Get
        Return m_Vendor_Name_TX
    End Get
    Set(value As String)
        m_Vendor_Name_TX = value
    End Set
End Property

#End Region

#End Region

End Class
