' Holds one row of inventory value by warehouse: an amount with the department and warehouse it
' goes with, each with its name. Properties store and return their fields unchanged, and the
' tracking flags are kept only as assigned.
Imports GalriVik

<Serializable()> _
Public Class dtoV_InventoryValueByWarehouseReport 

#Region "Constructor"

    Public Sub New ()
    End Sub

#End Region

#Region "Properties"
''' <summary>
''' Amnt_Nr is never totalled here; a caller summing rows gets Nothing from 10 + Amnt_Nr when it is
''' unset, so missing amounts must be handled before adding.
''' </summary>
Private m_Amnt_Nr As Decimal?
''' <summary>
''' Dept_ID and Dept are assigned separately, and this class does not keep them in step.
''' </summary>
Private m_Dept_ID As Decimal?
Private m_Dept As String
Private m_Warehouse_ID As Decimal?
Private m_Warehouse_Name_TX As String

#End Region

#Region "DTO Properties"

#Region "DataSturcture"
Private m_DtoGUID As Guid
Private m_IsInserted As Boolean
Private m_HasChanges As Boolean
''' <summary>
''' IsDeleted only records a mark; nothing is removed here.
''' </summary>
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
Public Property Amnt_Nr As Decimal?
    Get
        Return m_Amnt_Nr
    End Get
    Set(value As Decimal?)
        m_Amnt_Nr = value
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

#End Region

#End Region

End Class
