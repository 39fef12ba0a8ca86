' Holds one line of inventory movement activity: quantities in and out, cost and extended cost,
' the activity date, an action label, the item, its department, and the warehouse and location
' with their names. Properties store and return their fields unchanged, with no derived values and
' no side effects. The tracking flags and DtoGUID stay as given, and the other setters never
' update them.
Imports GalriVik

<Serializable()> _
Public Class dtoV_InventoryTransferActivity 

#Region "Constructor"

    Public Sub New ()
    End Sub

#End Region

#Region "Properties"
''' <summary>
''' Quantity in and quantity out are two separate fields rather than one signed amount; any net
''' figure is left to callers, for example 10 in and 4 out gives 6, and the result is Nothing if
''' either field is unset.
''' </summary>
Private m_Qty_In_NR As Decimal?
Private m_Qty_Out_NR As Decimal?
Private m_Cost_NR As Decimal?
''' <summary>
''' ExtCost_NR is stored independently, so changing Cost_NR or a quantity does not recompute it.
''' </summary>
Private m_ExtCost_NR As Decimal?
Private m_Activity_DT As Date?
Private m_Name_TX As String
''' <summary>
''' action is a free string, and no list of allowed values is enforced here.
''' </summary>
Private m_action As String
Private m_Warehouse_Name_TX As String
''' <summary>
''' Location_ID and Warehouse_ID are stored apart, and no relation between them is checked.
''' </summary>
Private m_Location_ID As Decimal?
Private m_Location_Name_TX As String
Private m_Item_ID As Decimal?
Private m_Warehouse_ID As Decimal?
Private m_Dept_ID As Decimal?
Private m_Dept_Name_TX As String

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
''' HasChanges stays as assigned; editing any property here leaves it untouched.
''' </summary>
Public Property HasChanges() As Boolean
    Get
        Return m_HasChanges
    End Get
    Set(ByVal Value As Boolean)
        m_HasChanges = Value
    End Set
End Property

''' <summary>
''' IsDeleted only records a mark; this class removes nothing.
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
Public Property Qty_In_NR As Decimal?
    Get
        Return m_Qty_In_NR
    End Get
    Set(value As Decimal?)
        m_Qty_In_NR = value
    End Set
End Property

Public Property Qty_Out_NR As Decimal?
    Get
        Return m_Qty_Out_NR
    End Get
    Set(value As Decimal?)
        m_Qty_Out_NR = value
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

Public Property ExtCost_NR As Decimal?
    Get
        Return m_ExtCost_NR
    End Get
    Set(value As Decimal?)
        m_ExtCost_NR = value
    End Set
End Property

''' <summary>
''' Activity_DT is nullable, so sorting or filtering rows by date must decide where unset dates go.
''' </summary>
Public Property Activity_DT As Date?
    Get
        Return m_Activity_DT
    End Get
    Set(value As Date?)
        m_Activity_DT = value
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

Public Property action As String
    Get
        Return m_action
    End Get
    Set(value As String)
        m_action = value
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

Public Property Location_ID As Decimal?
    Get
        Return m_Location_ID
    End Get
    Set(value As Decimal?)
        m_Location_ID = value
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

Public Property Item_ID As Decimal?
    Get
        Return m_Item_ID
    End Get
    Set(value As Decimal?)
        m_Item_ID = value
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

#End Region

#End Region

End Class
