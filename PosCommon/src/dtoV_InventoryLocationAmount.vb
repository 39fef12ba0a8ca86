''' <summary>
'''  Parameter object for one [dbo].[vV_InventoryLocationAmount] row
''' </summary>
<Serializable()> _
Public Class dtoV_InventoryLocationAmount
#Region "Property Variables"

	''' <summary>
	''' Every column in this view allows DBNull, so any field may be Nothing, Item_ID and
	''' Warehouse_ID included. Test HasValue before grouping or matching on them. Private field
	''' names form part of the serialized data, so renaming one breaks reading objects serialized
	''' earlier.
	''' </summary>
	Private m_Inventory_In_ID As Nullable(Of Decimal)
	Private m_Warehouse_ID As Nullable(Of Decimal)
	Private m_Warehouse_Name_TX As String
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Inventory As Nullable(Of Decimal)
	Private m_Warehouse_Location_ID As Nullable(Of Decimal)
	Private m_Location_Name_TX As String
	Private m_Product_Exp_DT As Nullable(Of DateTime)
	Private m_Serial_TX As String
	

#Region "Standard Property Variables"
	''' <summary>
	''' DtoGUID is never generated here, and setting a column changes none of these flags.
	''' </summary>
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean
#End Region

#End Region

#Region "Matching dbo.vV_InventoryLocationAmount Table Properties"

#Region "Standard Dto Properties (such as GUID, IsInserted, IsDeleted, HasChanges, etc.)"
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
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

#Region "Columns in dbo.vV_InventoryLocationAmount"
	''' <summary>
	''' Database does not require [Inventory_In_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Inventory_In_ID() As Nullable(Of Decimal)
		Get
			Return m_Inventory_In_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Inventory_In_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Warehouse_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Warehouse_ID() As Nullable(Of Decimal)
		Get
			Return m_Warehouse_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Warehouse_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Warehouse_Name_TX] to have a value (allows DBNull)
	''' </summary>
	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(ByVal Value As String)
			m_Warehouse_Name_TX = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Item_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			Return m_Item_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Item_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Inventory] to have a value (allows DBNull)
	''' </summary>
	Public Property Inventory() As Nullable(Of Decimal)
		Get
			' LINQ Sum over Inventory skips rows that are Nothing. Adding with + into a nullable
			' total turns the whole total into Nothing as soon as one row has no value: 4D +
			' Nothing + 6D is Nothing.
			Return m_Inventory
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Inventory = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Warehouse_Location_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
		Get
			Return m_Warehouse_Location_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Warehouse_Location_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Location_Name_TX] to have a value (allows DBNull)
	''' </summary>
	Public Property Location_Name_TX() As String
		Get
			Return m_Location_Name_TX
		End Get
		Set(ByVal Value As String)
			m_Location_Name_TX = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Product_Exp_DT] to have a value (allows DBNull)
	''' </summary>
	Public Property Product_Exp_DT() As Nullable(Of DateTime)
		Get
			Return m_Product_Exp_DT
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			m_Product_Exp_DT = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Serial_TX] to have a value (allows DBNull)
	''' </summary>
	Public Property Serial_TX() As String
		Get
			Return m_Serial_TX
		End Get
		Set(ByVal Value As String)
			m_Serial_TX = Value
		End Set
	End Property
#End Region

#End Region

End Class
