''' <summary>
''' Holds a row joining one item with its department, category, manufacturer, vendor, warehouse,
''' location, shelf, quantities, prices, cost and expiration date, along with a Guid and three
''' Boolean flags whose values come only from callers. Each property stores and returns its private
''' field unchanged, so every ID-and-name pair is held independently and no amount is calculated
''' from another. It carries no modification timestamps.
''' </summary>
<Serializable()> Public Class dtoV_WarehouseItemsWithExpirationReport
	Private m_Item_ID As Decimal?
	Private m_Name_TX As String
	Private m_Dept_ID As Decimal?
	Private m_Dept_Name_TX As String
	Private m_Category_ID As Decimal?
	Private m_Category_Name_TX As String
	Private m_Mfg_ID As Decimal?
	Private m_Mfg_Name_TX As String
	Private m_Vendor_ID As Decimal?
	Private m_Vendor_Name_TX As String
	''' <summary>
	''' Vendor_ID, Vendor_Name_TX and this marker are independent fields. Default_Vendor_YN is a
	''' String, so any text or Nothing is accepted.
	''' </summary>
	Private m_Default_Vendor_YN As String
	Private m_VendorPartNo As String
	''' <summary>
	''' Nothing means no date was assigned, so sorting or filtering on this field must handle
	''' Nothing first.
	''' </summary>
	Private m_Product_Exp_DT As DateTime?
	Private m_Warehouse_Name_TX As String
	Private m_Warehouse_ID As Decimal?
	''' <summary>
	''' Warehouse_Location_ID and Location_Name_TX are set independently of Warehouse_ID, so a
	''' location belonging to a different warehouse is not rejected here.
	''' </summary>
	Private m_Warehouse_Location_ID As Decimal?
	Private m_Location_Name_TX As String
	''' <summary>
	''' Qty_NR, Location_Qty_NR, Inventory and Case_Qty_NR are four separate Decimal? values. None
	''' is summed from or checked against another; for example, Qty_NR 6 and Inventory 40 are both
	''' stored as given.
	''' </summary>
	Private m_Qty_NR As Decimal?
	''' <summary>
	''' Reg_Price_NR and Current_Price_NR are independent, so a current price of 1.50 below a
	''' regular price of 2.00, or one above it, is stored without comparison.
	''' </summary>
	Private m_Reg_Price_NR As Decimal?
	Private m_Current_Price_NR As Decimal?
	''' <summary>
	''' A String, although the other _ID members are Decimal?, so it holds text rather than a number
	''' and compares as text.
	''' </summary>
	Private m_Shelf_Location_ID As String
	Private m_Shelf_Location_Name_TX As String
	Private m_Inventory As Decimal?
	''' <summary>
	''' Value_NR is stored, not computed. It is not derived from Inventory, Cost_NR or either price,
	''' so it can disagree with them: Inventory 10 at Cost_NR 2 with Value_NR 15 is kept.
	''' </summary>
	Private m_Value_NR As Decimal?
	''' <summary>
	''' Kept as text, so leading zeros survive exactly as assigned.
	''' </summary>
	Private m_UPC_TX As String
	Private m_Cost_NR As Decimal?
	Private m_Location_Qty_NR As Decimal?
	Private m_Case_Qty_NR As Decimal?
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	''' <summary>
	''' IsInserted, HasChanges and IsDeleted default to False, and no data setter alters them.
	''' </summary>
	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			m_HasChanges = value
		End Set
	End Property

	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
		End Set
	End Property

	Public Property Item_ID() As Decimal?
		Get
			Return m_Item_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Item_ID = value
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)
			m_Name_TX = Value
		End Set
	End Property

	Public Property Dept_ID() As Decimal?
		Get
			Return m_Dept_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Dept_ID = value
		End Set
	End Property

	Public Property Dept_Name_TX() As String
		Get
			Return m_Dept_Name_TX
		End Get
		Set(ByVal value As String)
			m_Dept_Name_TX = Value
		End Set
	End Property

	Public Property Category_ID() As Decimal?
		Get
			Return m_Category_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Category_ID = value
		End Set
	End Property

	Public Property Category_Name_TX() As String
		Get
			Return m_Category_Name_TX
		End Get
		Set(ByVal value As String)
			m_Category_Name_TX = Value
		End Set
	End Property

	Public Property Mfg_ID() As Decimal?
		Get
			Return m_Mfg_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Mfg_ID = value
		End Set
	End Property

	Public Property Mfg_Name_TX() As String
		Get
			Return m_Mfg_Name_TX
		End Get
		Set(ByVal value As String)
			m_Mfg_Name_TX = Value
		End Set
	End Property

	Public Property Vendor_ID() As Decimal?
		Get
			Return m_Vendor_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Vendor_ID = value
		End Set
	End Property

	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(ByVal value As String)
			m_Vendor_Name_TX = Value
		End Set
	End Property

	Public Property Default_Vendor_YN() As String
		Get
			Return m_Default_Vendor_YN
		End Get
		Set(ByVal value As String)
			m_Default_Vendor_YN = Value
		End Set
	End Property

	Public Property VendorPartNo() As String
		Get
			Return m_VendorPartNo
		End Get
		Set(ByVal value As String)
			m_VendorPartNo = Value
		End Set
	End Property

	Public Property Product_Exp_DT() As DateTime?
		Get
			Return m_Product_Exp_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Product_Exp_DT = value
		End Set
	End Property

	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(ByVal value As String)
			m_Warehouse_Name_TX = Value
		End Set
	End Property

	Public Property Warehouse_ID() As Decimal?
		Get
			Return m_Warehouse_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Warehouse_ID = value
		End Set
	End Property

	Public Property Warehouse_Location_ID() As Decimal?
		Get
			Return m_Warehouse_Location_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Warehouse_Location_ID = value
		End Set
	End Property

	Public Property Location_Name_TX() As String
		Get
			Return m_Location_Name_TX
		End Get
		Set(ByVal value As String)
			m_Location_Name_TX = Value
		End Set
	End Property

	Public Property Qty_NR() As Decimal?
		Get
			Return m_Qty_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Qty_NR = value
		End Set
	End Property

	Public Property Reg_Price_NR() As Decimal?
		Get
			Return m_Reg_Price_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Reg_Price_NR = value
		End Set
	End Property

	Public Property Current_Price_NR() As Decimal?
		Get
			Return m_Current_Price_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Current_Price_NR = value
		End Set
	End Property

	''' <summary>
	''' Returns the String exactly as stored, including Nothing, with no trimming or parsing.
	''' </summary>
	Public Property Shelf_Location_ID() As String
		Get
			Return m_Shelf_Location_ID
		End Get
		Set(ByVal value As String)
			m_Shelf_Location_ID = Value
		End Set
	End Property

	Public Property Shelf_Location_Name_TX() As String
		Get
			Return m_Shelf_Location_Name_TX
		End Get
		Set(ByVal value As String)
			m_Shelf_Location_Name_TX = Value
		End Set
	End Property

	Public Property Inventory() As Decimal?
		Get
			Return m_Inventory
		End Get
		Set(ByVal value As Decimal?)
			m_Inventory = value
		End Set
	End Property

	Public Property Value_NR() As Decimal?
		Get
			Return m_Value_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Value_NR = value
		End Set
	End Property

	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(ByVal value As String)
			m_UPC_TX = Value
		End Set
	End Property

	Public Property Cost_NR() As Decimal?
		Get
			Return m_Cost_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Cost_NR = value
		End Set
	End Property

	''' <summary>
	''' Location_Qty_NR is separate from Qty_NR, and reading one never consults the other.
	''' </summary>
	Public Property Location_Qty_NR() As Decimal?
		Get
			Return m_Location_Qty_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Location_Qty_NR = value
		End Set
	End Property

	''' <summary>
	''' The setter accepts 0 and negative values as well as Nothing.
	''' </summary>
	Public Property Case_Qty_NR() As Decimal?
		Get
			Return m_Case_Qty_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Case_Qty_NR = value
		End Set
	End Property

End Class
