''' <summary>
'''  Parameter object for one [dbo].[vV_InventoryLocator] row
''' </summary>
<Serializable()> _
Public Class dtoV_InventoryLocator
#Region "Property Variables"

	''' <summary>
	''' Every column allows DBNull. dtoV_InventoryLocatorWarehouse has the same column set but
	''' shares no type with this class, so a change to one is not carried into the other. Private
	''' field names go into the serialized form, so renaming one breaks earlier serialized data.
	''' </summary>
	Private m_Warehouse_ID As Nullable(Of Decimal)
	Private m_Warehouse_Name_TX As String
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Inventory As Nullable(Of Decimal)
	Private m_Invoice_Qty As Nullable(Of Decimal)
	Private m_Order_Qty As Nullable(Of Decimal)
	Private m_Ship_DT As Nullable(Of DateTime)
	Private m_Product_Exp_DT As Nullable(Of DateTime)
	''' <summary>
	''' No check keeps Current_Min_Qty at or below Current_Max_Qty, and either may be Nothing on its
	''' own.
	''' </summary>
	Private m_Current_Min_Qty As Nullable(Of Decimal)
	Private m_Current_Max_Qty As Nullable(Of Decimal)
	Private m_PO_BackOrdered_NR As Nullable(Of Decimal)
	''' <summary>
	''' The order limits are plain stored values, and this class rounds nothing to them. Decimal
	''' division by zero throws DivideByZeroException, while dividing by a Nothing multiplier gives
	''' Nothing: 10D / 0D throws, and 10D / Nothing is Nothing.
	''' </summary>
	Private m_Current_Min_Order_Qty_NR As Nullable(Of Decimal)
	Private m_Current_Order_Multiplier_NR As Nullable(Of Decimal)
	Private m_Skid_NR As Nullable(Of Decimal)
	''' <summary>
	''' This flag is held as text, not Boolean, and its value is not checked here. Callers compare
	''' the string themselves and must allow for Nothing.
	''' </summary>
	Private m_Primary_Warehouse_YN As String
	Private m_Case_Qty_NR As Nullable(Of Decimal)
	

#Region "Standard Property Variables"
	''' <summary>
	''' DtoGUID is never generated here. The flags start False.
	''' </summary>
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean
#End Region

#End Region

#Region "Matching dbo.vV_InventoryLocator Table Properties"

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
	''' Setting a column never sets this flag, so the caller must set HasChanges after an edit.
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

#Region "Columns in dbo.vV_InventoryLocator"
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
			' Inventory minus Order_Qty is Nothing when either is Nothing: 12D - Nothing is
			' Nothing, not 12D.
			Return m_Inventory
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Inventory = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Invoice_Qty] to have a value (allows DBNull)
	''' </summary>
	Public Property Invoice_Qty() As Nullable(Of Decimal)
		Get
			Return m_Invoice_Qty
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Invoice_Qty = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Order_Qty] to have a value (allows DBNull)
	''' </summary>
	Public Property Order_Qty() As Nullable(Of Decimal)
		Get
			Return m_Order_Qty
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Order_Qty = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Ship_DT] to have a value (allows DBNull)
	''' </summary>
	Public Property Ship_DT() As Nullable(Of DateTime)
		Get
			' A Nothing Ship_DT makes any comparison with it Nothing, which an If treats as False.
			' Rows with no ship date fall out of both "before" and "after" tests.
			Return m_Ship_DT
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			m_Ship_DT = Value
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
	''' Database does not require [Current_Min_Qty] to have a value (allows DBNull)
	''' </summary>
	Public Property Current_Min_Qty() As Nullable(Of Decimal)
		Get
			Return m_Current_Min_Qty
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Current_Min_Qty = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Current_Max_Qty] to have a value (allows DBNull)
	''' </summary>
	Public Property Current_Max_Qty() As Nullable(Of Decimal)
		Get
			Return m_Current_Max_Qty
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Current_Max_Qty = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [PO_BackOrdered_NR] to have a value (allows DBNull)
	''' </summary>
	Public Property PO_BackOrdered_NR() As Nullable(Of Decimal)
		Get
			Return m_PO_BackOrdered_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_PO_BackOrdered_NR = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Current_Min_Order_Qty_NR] to have a value (allows DBNull)
	''' </summary>
	Public Property Current_Min_Order_Qty_NR() As Nullable(Of Decimal)
		Get
			Return m_Current_Min_Order_Qty_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Current_Min_Order_Qty_NR = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Current_Order_Multiplier_NR] to have a value (allows DBNull)
	''' </summary>
	Public Property Current_Order_Multiplier_NR() As Nullable(Of Decimal)
		Get
			Return m_Current_Order_Multiplier_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Current_Order_Multiplier_NR = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Skid_NR] to have a value (allows DBNull)
	''' </summary>
	Public Property Skid_NR() As Nullable(Of Decimal)
		Get
			Return m_Skid_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Skid_NR = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Primary_Warehouse_YN] to have a value (allows DBNull)
	''' </summary>
	Public Property Primary_Warehouse_YN() As String
		Get
			Return m_Primary_Warehouse_YN
		End Get
		Set(ByVal Value As String)
			m_Primary_Warehouse_YN = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Case_Qty_NR] to have a value (allows DBNull)
	''' </summary>
	Public Property Case_Qty_NR() As Nullable(Of Decimal)
		Get
			Return m_Case_Qty_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Case_Qty_NR = Value
		End Set
	End Property
#End Region

#End Region

End Class
