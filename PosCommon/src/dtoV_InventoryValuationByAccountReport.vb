' Holds one row of inventory value grouped by account set: an amount, the account set ID, a name,
' the warehouse with its name, and an inventory-in date. Properties store and return their fields
' unchanged with no checks, and the tracking flags are kept only as assigned.
Imports GalriVik

<Serializable()> _
Public Class dtoV_InventoryValuationByAccountReport 

#Region "Constructor"

    Public Sub New ()
    End Sub

#End Region

#Region "Properties"
''' <summary>
''' Value is never totalled or rounded here; in VB, adding an unset Value to another amount yields
''' Nothing, so callers summing rows must decide how to treat missing values.
''' </summary>
Private m_Value As Decimal?
Private m_Account_Set_ID As Decimal?
Private m_Name_TX As String
Private m_Warehouse_ID As Decimal?
Private m_Warehouse_Name_TX As String
''' <summary>
''' Inventory_In_DT is Date?, so a row with no date reads as Nothing rather than a default date.
''' </summary>
Private m_Inventory_In_DT As Date?

#End Region

#Region "DTO Properties"

#Region "DataSturcture"
Private m_DtoGUID As Guid
Private m_IsInserted As Boolean
''' <summary>
''' No setter here raises HasChanges.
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
Public Property Value As Decimal?
    Get
        Return m_Value
    End Get
    Set(value As Decimal?)
        m_Value = value
    End Set
End Property

Public Property Account_Set_ID As Decimal?
    Get
        Return m_Account_Set_ID
    End Get
    Set(value As Decimal?)
        m_Account_Set_ID = value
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
