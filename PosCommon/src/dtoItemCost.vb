''' <summary>
''' Holds one cost row for an item as a serializable set of values. Each property getter and setter
''' passes its own private field through unchanged, with no validation or calculation. It carries
''' the same DtoGUID, IsInserted, HasChanges and IsDeleted tracking members as the other dto
''' classes, which the class never updates itself.
''' </summary>
<System.Serializable()> _
Public Class dtoItemCost
	Private m_Item_ID As Decimal?
	''' <summary>
	''' Qty_NR and Cost_NR are nullable, so Nothing (no value) differs from 0. The class never
	''' multiplies them into a total.
	''' </summary>
	Private m_Qty_NR As Decimal?
	Private m_Cost_NR As Decimal?
	Private m_Warehouse_ID As Decimal?
	''' <summary>
	''' Inventory_In_DT is a String, not a Date?, so the class performs no date parsing or
	''' validation on it.
	''' </summary>
	Private m_Inventory_In_DT As String
	Private m_Inventory_In_ID As Decimal?
	Private m_Location_ID As Decimal?
	''' <summary>
	''' Serial_TX is stored as given, with no uniqueness check across instances.
	''' </summary>
	Private m_Serial_TX As String

	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	Public Sub New()
	End Sub


	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	''' <summary>
	''' Setting Qty_NR, Cost_NR or any other data property leaves HasChanges False unless a caller
	''' sets it.
	''' </summary>
	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(value As Boolean)
			m_HasChanges = value
		End Set
	End Property

	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(value As Boolean)
			m_IsDeleted = value
		End Set
	End Property

	Public Property Item_ID() As Decimal?
		Get
			Return m_Item_ID
		End Get
		Set(value As Decimal?)
			m_Item_ID = value
		End Set
	End Property

	Public Property Qty_NR() As Decimal?
		Get
			Return m_Qty_NR
		End Get
		Set(value As Decimal?)
			m_Qty_NR = value
		End Set
	End Property

	Public Property Cost_NR() As Decimal?
		Get
			Return m_Cost_NR
		End Get
		Set(value As Decimal?)
			m_Cost_NR = value
		End Set
	End Property

	Public Property Warehouse_ID() As Decimal?
		Get
			Return m_Warehouse_ID
		End Get
		Set(value As Decimal?)
			m_Warehouse_ID = value
		End Set
	End Property

	Public Property Inventory_In_DT() As String
		Get
			Return m_Inventory_In_DT
		End Get
		Set(value As String)
			m_Inventory_In_DT = value
		End Set
	End Property

	Public Property Inventory_In_ID() As Decimal?
		Get
			Return m_Inventory_In_ID
		End Get
		Set(value As Decimal?)
			m_Inventory_In_ID = value
		End Set
	End Property

	Public Property Location_ID() As Decimal?
		Get
			Return m_Location_ID
		End Get
		Set(value As Decimal?)
			m_Location_ID = value
		End Set
	End Property

	Public Property Serial_TX() As String
		Get
			Return m_Serial_TX
		End Get
		Set(value As String)
			m_Serial_TX = value
		End Set
	End Property

End Class
