' Holds one row of inventory turns grouped by category: an inventory value, COGS, a Turns figure,
' and the category, department and warehouse with their names. Properties are plain pass-throughs
' to private fields, and the tracking flags are stored without any other member using them.
Imports GalriVik

<Serializable()> _
Public Class dtoV_InventoryTurnsByCategoryReport 

#Region "Constructor"

    ''' <summary>
    ''' Nothing is initialized, so all amounts and IDs start as Nothing.
    ''' </summary>
    Public Sub New ()
    End Sub

#End Region

#Region "Properties"
''' <summary>
''' Value_Nr, COGS and Turns sit side by side, but Turns is not derived from the other two here, so
''' setting COGS or Value_Nr leaves Turns unchanged.
''' </summary>
Private m_Value_Nr As Decimal?
Private m_COGS As Decimal?
Private m_Warehouse_ID As Decimal?
Private m_Warehouse_Name_TX As String
''' <summary>
''' Category_ID and Category, like Dept_ID and Dept, are assigned separately, so an ID and its name
''' can disagree if only one is updated.
''' </summary>
Private m_Category_ID As Decimal?
Private m_Category As String
Private m_Dept_ID As Decimal?
Private m_Dept As String
Private m_Turns As Decimal?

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
''' Editing any property here leaves HasChanges as it was, so callers must set it.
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
Public Property Value_Nr As Decimal?
    Get
        Return m_Value_Nr
    End Get
    Set(value As Decimal?)
        m_Value_Nr = value
    End Set
End Property

Public Property COGS As Decimal?
    Get
        Return m_COGS
    End Get
    Set(value As Decimal?)
        m_COGS = value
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

Public Property Turns As Decimal?
    Get
        Return m_Turns
    End Get
    Set(value As Decimal?)
        m_Turns = value
    End Set
End Property

#End Region

#End Region

End Class
