''' <summary>
''' Holds one row of warehouse stock data for an item as a serializable set of properties, each a
''' plain Get/Set over its own private field. Alongside the columns sit four bookkeeping members
''' (DtoGUID, IsInserted, HasChanges and IsDeleted) that no code in the class ever sets. The caller
''' that loads or edits an instance has to maintain them. Quantities, costs, ids and dates are
''' Nullable so a missing value stays distinct from zero.
''' </summary>
<Serializable()> _
Public Class dtoV_Inventory
#Region " Public Properties "

	''' <summary>
	''' Instance identity independent of Warehouse_ID and Item_ID. It holds only what the creating
	''' code assigns.
	''' </summary>
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property
	''' <summary>
	''' The three flags start False and are independent. Setting IsDeleted does not clear
	''' IsInserted, and editing any column does not set HasChanges.
	''' </summary>
	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(value As Boolean)
			m_IsInserted = value
		End Set
	End Property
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
	''' <summary>
	''' Warehouse_ID, Warehouse_Name_TX and WarehouseActiv_YN are stored separately. Changing the id
	''' leaves the name and active text as they were.
	''' </summary>
	Public Property Warehouse_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Warehouse_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Warehouse_ID = value
		End Set
	End Property
	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(value As String)
			m_Warehouse_Name_TX = value
		End Set
	End Property
	Public Property WarehouseActiv_YN() As String
		Get
			Return m_WarehouseActiv_YN
		End Get
		Set(value As String)
			m_WarehouseActiv_YN = value
		End Set
	End Property
	Public Property Item_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Item_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Item_ID = value
		End Set
	End Property
	''' <summary>
	''' Inventory, Invoice_Qty and Order_Qty are stored values, not computed ones. Reading one never
	''' sums or subtracts the others.
	''' </summary>
	Public Property Inventory() As System.Nullable(Of Decimal)
		Get
			Return m_Inventory
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Inventory = value
		End Set
	End Property
	Public Property Invoice_Qty() As System.Nullable(Of Decimal)
		Get
			Return m_Invoice_Qty
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Invoice_Qty = value
		End Set
	End Property
	Public Property Order_Qty() As System.Nullable(Of Decimal)
		Get
			Return m_Order_Qty
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Order_Qty = value
		End Set
	End Property
	Public Property Ship_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Ship_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Ship_DT = value
		End Set
	End Property
	Public Property Product_Exp_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Product_Exp_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Product_Exp_DT = value
		End Set
	End Property
	''' <summary>
	''' AvgCost and Last_Cost are independent. Assigning Last_Cost does not recompute AvgCost.
	''' </summary>
	Public Property AvgCost() As System.Nullable(Of Decimal)
		Get
			Return m_AvgCost
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_AvgCost = value
		End Set
	End Property
	''' <summary>
	''' No setter compares the minimum and maximum, so a Current_Min_Qty of 10 with a
	''' Current_Max_Qty of 5 is accepted as is.
	''' </summary>
	Public Property Current_Min_Qty() As System.Nullable(Of Decimal)
		Get
			Return m_Current_Min_Qty
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Current_Min_Qty = value
		End Set
	End Property
	Public Property Current_Max_Qty() As System.Nullable(Of Decimal)
		Get
			Return m_Current_Max_Qty
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Current_Max_Qty = value
		End Set
	End Property
	Public Property Current_Min_Order_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Current_Min_Order_Qty_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Current_Min_Order_Qty_NR = value
		End Set
	End Property
	''' <summary>
	''' The multiplier is only stored. Nothing here rounds Order_Qty or Current_Min_Order_Qty_NR to
	''' a multiple of it.
	''' </summary>
	Public Property Current_Order_Multiplier_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Current_Order_Multiplier_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Current_Order_Multiplier_NR = value
		End Set
	End Property
	''' <summary>
	''' Min_Max_ID is numeric, while Psuedo_Min_Max_ID below is a String. The two are not linked by
	''' any code in this class.
	''' </summary>
	Public Property Min_Max_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Min_Max_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Min_Max_ID = value
		End Set
	End Property
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(value As String)
			m_Activ_YN = value
		End Set
	End Property
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(value As String)
			m_Creat_BY = value
		End Set
	End Property
	Public Property Creat_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Creat_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Creat_DT = value
		End Set
	End Property
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(value As String)
			m_Mod_BY = value
		End Set
	End Property
	Public Property Mod_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Mod_DT = value
		End Set
	End Property
	''' <summary>
	''' Start_DT and End_DT are not checked against each other, so an End_DT earlier than Start_DT
	''' is accepted.
	''' </summary>
	Public Property Start_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Start_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Start_DT = value
		End Set
	End Property
	Public Property End_DT() As System.Nullable(Of DateTime)
		Get
			Return m_End_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_End_DT = value
		End Set
	End Property
	Public Property Last_Cost() As System.Nullable(Of Decimal)
		Get
			Return m_Last_Cost
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Last_Cost = value
		End Set
	End Property
	Public Property Psuedo_Min_Max_ID() As String
		Get
			Return m_Psuedo_Min_Max_ID
		End Get
		Set(value As String)
			m_Psuedo_Min_Max_ID = value
		End Set
	End Property
	Public Property Warehouse_Item_Detail_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Warehouse_Item_Detail_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Warehouse_Item_Detail_ID = value
		End Set
	End Property
	Public Property Skid_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Skid_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Skid_NR = value
		End Set
	End Property
	''' <summary>
	''' Plain string with no check on its content. A Nothing value is kept as Nothing.
	''' </summary>
	Public Property Primary_Warehouse_YN() As String
		Get
			Return m_Primary_Warehouse_YN
		End Get
		Set(value As String)
			m_Primary_Warehouse_YN = value
		End Set
	End Property
	Public Property Case_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Case_Qty_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Case_Qty_NR = value
		End Set
	End Property
	''' <summary>
	''' Stored apart from Mod_DT. Assigning Mod_DT never touches this field.
	''' </summary>
	Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
		Get
			Return m_OriginalMod_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_OriginalMod_DT = value
		End Set
	End Property
#End Region
#Region " Private Fields "

	''' <summary>
	''' Backing fields written by field-based serialization. Renaming one alters the serialized
	''' form.
	''' </summary>
	Private m_Warehouse_ID As System.Nullable(Of Decimal)
	Private m_Warehouse_Name_TX As String
	Private m_WarehouseActiv_YN As String
	Private m_Item_ID As System.Nullable(Of Decimal)
	Private m_Inventory As System.Nullable(Of Decimal)
	Private m_Invoice_Qty As System.Nullable(Of Decimal)
	Private m_Order_Qty As System.Nullable(Of Decimal)
	Private m_Ship_DT As System.Nullable(Of DateTime)
	Private m_Product_Exp_DT As System.Nullable(Of DateTime)
	Private m_AvgCost As System.Nullable(Of Decimal)
	Private m_Current_Min_Qty As System.Nullable(Of Decimal)
	Private m_Current_Max_Qty As System.Nullable(Of Decimal)
	Private m_Current_Min_Order_Qty_NR As System.Nullable(Of Decimal)
	Private m_Current_Order_Multiplier_NR As System.Nullable(Of Decimal)
	Private m_Min_Max_ID As System.Nullable(Of Decimal)
	Private m_Activ_YN As String
	Private m_Creat_BY As String
	Private m_Creat_DT As System.Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Mod_DT As System.Nullable(Of DateTime)
	Private m_Start_DT As System.Nullable(Of DateTime)
	Private m_End_DT As System.Nullable(Of DateTime)
	Private m_Last_Cost As System.Nullable(Of Decimal)
	Private m_Psuedo_Min_Max_ID As String
	Private m_Warehouse_Item_Detail_ID As System.Nullable(Of Decimal)
	Private m_Skid_NR As System.Nullable(Of Decimal)
	Private m_Primary_Warehouse_YN As String
	Private m_Case_Qty_NR As System.Nullable(Of Decimal)
	Private m_OriginalMod_DT As System.Nullable(Of DateTime)
#End Region
#Region " DTO Infrastructure "

	''' <summary>
	''' The bookkeeping fields are serialized along with the stock columns.
	''' </summary>
	Private m_DtoGUID As System.Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

#End Region
End Class
