''' <summary>
'''  Parameter object for one [dbo].[vV_Inventory_Recieve_Activity] row
''' </summary>
<Serializable()> _
Public Class dtoV_InventoryReceiveActivity
#Region "Property Variables"

	''' <summary>
	''' Every column allows DBNull, so any field may be Nothing. Field names are part of the
	''' serialized form, so renaming one breaks reading objects serialized earlier.
	''' </summary>
	Private m_Qty As Nullable(Of Decimal)
	Private m_Cost As Nullable(Of Decimal)
	''' <summary>
	''' ExtCost_NR is held as read and is not computed from Qty and Cost here, so changing Qty or
	''' Cost leaves it unchanged. A caller computing it gets Nothing when either is Nothing: 3D
	''' times Nothing is Nothing.
	''' </summary>
	Private m_ExtCost_NR As Nullable(Of Decimal)
	Private m_Activity_DT As Nullable(Of DateTime)
	Private m_Inventory_Receive_ID As Nullable(Of Decimal)
	''' <summary>
	''' The action field is free text. Nothing here restricts its values, and it may be Nothing.
	''' </summary>
	Private m_action As String
	Private m_Warehouse_Name_TX As String
	Private m_Location_ID As Nullable(Of Decimal)
	Private m_Location_Name_TX As String
	Private m_Warehouse_ID As Nullable(Of Decimal)
	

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

#Region "Matching dbo.vV_Inventory_Recieve_Activity Table Properties"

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
	''' <summary>
	''' Column setters never set this flag, so an edit stays unflagged unless the caller sets
	''' HasChanges.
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

#Region "Columns in dbo.vV_Inventory_Recieve_Activity"
	''' <summary>
	''' Database does not require [Qty] to have a value (allows DBNull)
	''' </summary>
	Public Property Qty() As Nullable(Of Decimal)
		Get
			Return m_Qty
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Qty = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Cost] to have a value (allows DBNull)
	''' </summary>
	Public Property Cost() As Nullable(Of Decimal)
		Get
			Return m_Cost
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Cost = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [ExtCost_NR] to have a value (allows DBNull)
	''' </summary>
	Public Property ExtCost_NR() As Nullable(Of Decimal)
		Get
			Return m_ExtCost_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_ExtCost_NR = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Activity_DT] to have a value (allows DBNull)
	''' </summary>
	Public Property Activity_DT() As Nullable(Of DateTime)
		Get
			Return m_Activity_DT
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			m_Activity_DT = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Inventory_Receive_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
		Get
			Return m_Inventory_Receive_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Inventory_Receive_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [action] to have a value (allows DBNull)
	''' </summary>
	Public Property action() As String
		Get
			Return m_action
		End Get
		Set(ByVal Value As String)
			m_action = Value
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
	''' Database does not require [Location_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Location_ID() As Nullable(Of Decimal)
		Get
			Return m_Location_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Location_ID = Value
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
#End Region

#End Region

End Class
