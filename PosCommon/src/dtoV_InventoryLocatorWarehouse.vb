''' <summary>
'''  Parameter object for one [dbo].[vV_InventoryLocator_Warehouse] row
''' </summary>
<Serializable()> _
Public Class dtoV_InventoryLocatorWarehouse
#Region "Property Variables"

	''' <summary>
	''' Every column allows DBNull. This class has the same column set as dtoV_InventoryLocator but
	''' shares no type with it, so edits to one do not reach the other. Field names are part of the
	''' serialized form, so renaming one breaks reading earlier serialized objects.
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
	''' Nothing here keeps Current_Min_Qty at or below Current_Max_Qty. Either one may be Nothing
	''' independently.
	''' </summary>
	Private m_Current_Min_Qty As Nullable(Of Decimal)
	Private m_Current_Max_Qty As Nullable(Of Decimal)
	Private m_PO_BackOrdered_NR As Nullable(Of Decimal)
	''' <summary>
	''' These order limits are stored as read, and no rounding to them happens in this class.
	''' Dividing by a zero Current_Order_Multiplier_NR or Case_Qty_NR throws DivideByZeroException,
	''' and dividing by Nothing gives Nothing: 24D / 6D is 4D, and 24D / Nothing is Nothing.
	''' </summary>
	Private m_Current_Min_Order_Qty_NR As Nullable(Of Decimal)
	Private m_Current_Order_Multiplier_NR As Nullable(Of Decimal)
	Private m_Skid_NR As Nullable(Of Decimal)
	''' <summary>
	''' The flag is text, not Boolean, and nothing validates its content. Compare the string
	''' explicitly and handle Nothing.
	''' </summary>
	Private m_Primary_Warehouse_YN As String
	Private m_Case_Qty_NR As Nullable(Of Decimal)
	

#Region "Standard Property Variables"
	''' <summary>
	''' DtoGUID is never generated in this class. The three flags start False.
	''' </summary>
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean
#End Region

#End Region

#Region "Matching dbo.vV_InventoryLocator_Warehouse Table Properties"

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
	''' Column setters leave this flag alone, so a caller that changes a column must set HasChanges
	''' itself.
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

#Region "Columns in dbo.vV_InventoryLocator_Warehouse"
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
			' Inventory less Invoice_Qty gives Nothing if either side is Nothing: 8D - Nothing is
			' Nothing.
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
			' Comparing against a Nothing Ship_DT yields Nothing, which an If reads as False, so
			' undated rows pass neither an earlier-than nor a later-than test.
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
