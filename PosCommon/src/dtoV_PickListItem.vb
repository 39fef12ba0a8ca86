''' <summary>
''' Holds one record of values, fifty data fields plus four tracking members, each behind a property
''' that only stores and returns it. Callers fill the object field by field and read it back.
''' Nothing is calculated, looked up, rounded or validated here, so every total, comparison or
''' name-to-ID match happens outside this class. IDs stored beside their matching text, such as a
''' location ID and its location string, are never kept in step. Being Serializable, the whole
''' object, private fields included, is copied when serialized, and changing a field's name or type
''' changes that form.
''' </summary>
<Serializable()> _
Public Class dtoV_PickListItem
	''' <summary>
	''' Transfer_Dtl_ID, Transfer_ID and Item_ID are all Nullable(Of Decimal). Reading .Value on any
	''' of them while it is unset throws InvalidOperationException.
	''' </summary>
	Private m_Transfer_Dtl_ID As Nullable(Of Decimal)
	Private m_Transfer_ID As Nullable(Of Decimal)
	Private m_Item_ID As Nullable(Of Decimal)
	''' <summary>
	''' Qty_NR is stored as given, including zero, negatives and fractions such as 2.5. It is not
	''' checked against Qty_Available_Nr.
	''' </summary>
	Private m_Qty_NR As Nullable(Of Decimal)
	''' <summary>
	''' The source and destination location IDs are independent, and the same ID may be stored in
	''' both without complaint.
	''' </summary>
	Private m_Source_Location_ID As Nullable(Of Decimal)
	Private m_Destination_Location_ID As Nullable(Of Decimal)
	''' <summary>
	''' Creat_DT, Creat_BY, Mod_DT and Mod_BY are plain stored values. The setters stamp no time or
	''' user on their own.
	''' </summary>
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	''' <summary>
	''' Activ_YN, Wholesale_YN and Finished_YN are Strings rather than Booleans, so any text reaches
	''' the object, and code that tests them must compare against the exact text it expects.
	''' </summary>
	Private m_Activ_YN As String
	Private m_Style_TX As String
	Private m_Size_TX As String
	''' <summary>
	''' Mfg_ID and Color_ID are held apart from Vendor_Name_TX and Color_Name_TX. Updating an ID
	''' leaves the matching name as it was.
	''' </summary>
	Private m_Mfg_ID As Nullable(Of Decimal)
	Private m_Color_ID As Nullable(Of Decimal)
	Private m_Vendor_Name_TX As String
	Private m_Color_Name_TX As String
	Private m_ItemNum As String
	''' <summary>
	''' Ref_Unit_CD holds a number, unlike the String-typed CD members of the other classes here, so
	''' text codes cannot be stored in it without conversion.
	''' </summary>
	Private m_Ref_Unit_CD As Nullable(Of Decimal)
	Private m_Name_TX As String
	''' <summary>
	''' SourceLocation and DestinationLocation are text kept alongside the location IDs, and nothing
	''' keeps the two in step.
	''' </summary>
	Private m_SourceLocation As String
	Private m_DestinationLocation As String
	''' <summary>
	''' Source_Warehouse_ID and Destination_Warehouse_ID are stored separately from the
	''' Source_Warehouse and Dest_Warehouse strings further down, again with no link between them.
	''' </summary>
	Private m_Source_Warehouse_ID As Nullable(Of Decimal)
	Private m_Destination_Warehouse_ID As Nullable(Of Decimal)
	''' <summary>
	''' Qty_Available_Nr and Dest_Current_Qty_Available_Nr are not derived from Qty_NR. After
	''' storing Qty_NR 5 and Qty_Available_Nr 3, for example, both stay exactly as set.
	''' </summary>
	Private m_Qty_Available_Nr As Nullable(Of Decimal)
	Private m_Dest_Current_Qty_Available_Nr As Nullable(Of Decimal)
	Private m_Category_Name_TX As String
	Private m_Dept_Name_TX As String
	''' <summary>
	''' Category_ID and Dept_ID sit beside Category_Name_TX, Dept_Name_TX and SubCategory_Name_Tx,
	''' and no name is ever looked up from an ID here.
	''' </summary>
	Private m_Category_ID As Nullable(Of Decimal)
	Private m_Dept_ID As Nullable(Of Decimal)
	Private m_SubCategory_Name_Tx As String
	''' <summary>
	''' Sell_Price_Nr, Reg_Price_Nr and Special_Price_NR are independent, and this class does not
	''' choose which one applies. A difference such as 10.00 minus 8.50 giving 1.50 exists only if a
	''' caller computes it.
	''' </summary>
	Private m_Sell_Price_Nr As Nullable(Of Decimal)
	Private m_Reg_Price_Nr As Nullable(Of Decimal)
	''' <summary>
	''' Exp_DT, Discount_DT and Last_Sellable_DT carry no ordering rule, so any combination is
	''' accepted, including all three set to Nothing.
	''' </summary>
	Private m_Exp_DT As Nullable(Of DateTime)
	Private m_Discount_DT As Nullable(Of DateTime)
	Private m_Last_Sellable_DT As Nullable(Of DateTime)
	Private m_Source_Warehouse As String
	Private m_Dest_Warehouse As String
	''' <summary>
	''' Cost_NR and Last_Cost_NR are both kept, and setting one does not move the old value into the
	''' other.
	''' </summary>
	Private m_Cost_NR As Nullable(Of Decimal)
	Private m_Last_Cost_NR As Nullable(Of Decimal)
	''' <summary>
	''' order_qty_nr, Ordered_NR, Current_Min_Order_Qty_NR and Order_Multiple_NR are stored without
	''' any arithmetic between them. With lifted nullable math, order_qty_nr 7 minus an Ordered_NR
	''' of Nothing gives Nothing, not 7.
	''' </summary>
	Private m_order_qty_nr As Nullable(Of Decimal)
	Private m_Special_Price_NR As Nullable(Of Decimal)
	Private m_Wholesale_YN As String
	Private m_Ordered_NR As Nullable(Of Decimal)
	Private m_Finished_YN As String
	''' <summary>
	''' Last_Received_DT and the Oldest_Receive_DT field below are separate values with no order
	''' enforced between them.
	''' </summary>
	Private m_Last_Received_DT As Nullable(Of DateTime)
	Private m_Current_Min_Order_Qty_NR As Nullable(Of Decimal)
	Private m_Order_Multiple_NR As Nullable(Of Decimal)
	Private m_Skid_NR As Nullable(Of Decimal)
	Private m_Oldest_Receive_DT As Nullable(Of DateTime)
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	''' <summary>
	''' The four tracking members follow the same pattern as in the other classes here. They are
	''' plain flags and an identifier that the class never sets on its own, serialized along with
	''' the data fields.
	''' </summary>
	Private m_IsDeleted As Boolean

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

	Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_Transfer_Dtl_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Transfer_Dtl_ID = value
		End Set
	End Property
	Public Property Transfer_ID() As Nullable(Of Decimal)
		Get
			Return m_Transfer_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Transfer_ID = value
		End Set
	End Property
	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			Return m_Item_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Item_ID = value
		End Set
	End Property
	Public Property Qty_NR() As Nullable(Of Decimal)
		Get
			Return m_Qty_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Qty_NR = value
		End Set
	End Property
	Public Property Source_Location_ID() As Nullable(Of Decimal)
		Get
			Return m_Source_Location_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Source_Location_ID = value
		End Set
	End Property
	Public Property Destination_Location_ID() As Nullable(Of Decimal)
		Get
			Return m_Destination_Location_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Destination_Location_ID = value
		End Set
	End Property
	Public Property Creat_DT() As Nullable(Of DateTime)
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Creat_DT = value
		End Set
	End Property
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = value
		End Set
	End Property
	Public Property Mod_DT() As Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Mod_DT = value
		End Set
	End Property
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = value
		End Set
	End Property
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = value
		End Set
	End Property
	Public Property Style_TX() As String
		Get
			Return m_Style_TX
		End Get
		Set(ByVal value As String)
			m_Style_TX = value
		End Set
	End Property
	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(ByVal value As String)
			m_Size_TX = value
		End Set
	End Property
	Public Property Mfg_ID() As Nullable(Of Decimal)
		Get
			Return m_Mfg_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Mfg_ID = value
		End Set
	End Property
	Public Property Color_ID() As Nullable(Of Decimal)
		Get
			Return m_Color_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Color_ID = value
		End Set
	End Property
	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(ByVal value As String)
			m_Vendor_Name_TX = value
		End Set
	End Property
	Public Property Color_Name_TX() As String
		Get
			Return m_Color_Name_TX
		End Get
		Set(ByVal value As String)
			m_Color_Name_TX = value
		End Set
	End Property
	Public Property ItemNum() As String
		Get
			Return m_ItemNum
		End Get
		Set(ByVal value As String)
			m_ItemNum = value
		End Set
	End Property
	''' <summary>
	''' The getter returns the nullable wrapper itself. Assigning an empty one to a plain Decimal
	''' throws InvalidOperationException.
	''' </summary>
	Public Property Ref_Unit_CD() As Nullable(Of Decimal)
		Get
			Return m_Ref_Unit_CD
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Ref_Unit_CD = value
		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)
			m_Name_TX = value
		End Set
	End Property
	Public Property SourceLocation() As String
		Get
			Return m_SourceLocation
		End Get
		Set(ByVal value As String)
			m_SourceLocation = value
		End Set
	End Property
	Public Property DestinationLocation() As String
		Get
			Return m_DestinationLocation
		End Get
		Set(ByVal value As String)
			m_DestinationLocation = value
		End Set
	End Property
	Public Property Source_Warehouse_ID() As Nullable(Of Decimal)
		Get
			Return m_Source_Warehouse_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Source_Warehouse_ID = value
		End Set
	End Property
	Public Property Destination_Warehouse_ID() As Nullable(Of Decimal)
		Get
			Return m_Destination_Warehouse_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Destination_Warehouse_ID = value
		End Set
	End Property
	Public Property Qty_Available_Nr() As Nullable(Of Decimal)
		Get
			Return m_Qty_Available_Nr
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Qty_Available_Nr = value
		End Set
	End Property
	Public Property Dest_Current_Qty_Available_Nr() As Nullable(Of Decimal)
		Get
			Return m_Dest_Current_Qty_Available_Nr
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Dest_Current_Qty_Available_Nr = value
		End Set
	End Property
	Public Property Category_Name_TX() As String
		Get
			Return m_Category_Name_TX
		End Get
		Set(ByVal value As String)
			m_Category_Name_TX = value
		End Set
	End Property
	Public Property Dept_Name_TX() As String
		Get
			Return m_Dept_Name_TX
		End Get
		Set(ByVal value As String)
			m_Dept_Name_TX = value
		End Set
	End Property
	Public Property Category_ID() As Nullable(Of Decimal)
		Get
			Return m_Category_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Category_ID = value
		End Set
	End Property
	Public Property Dept_ID() As Nullable(Of Decimal)
		Get
			Return m_Dept_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Dept_ID = value
		End Set
	End Property
	Public Property SubCategory_Name_Tx() As String
		Get
			Return m_SubCategory_Name_Tx
		End Get
		Set(ByVal value As String)
			m_SubCategory_Name_Tx = value
		End Set
	End Property
	Public Property Sell_Price_Nr() As Nullable(Of Decimal)
		Get
			Return m_Sell_Price_Nr
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Sell_Price_Nr = value
		End Set
	End Property
	Public Property Reg_Price_Nr() As Nullable(Of Decimal)
		Get
			Return m_Reg_Price_Nr
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Reg_Price_Nr = value
		End Set
	End Property
	Public Property Exp_DT() As Nullable(Of DateTime)
		Get
			Return m_Exp_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Exp_DT = value
		End Set
	End Property
	Public Property Discount_DT() As Nullable(Of DateTime)
		Get
			Return m_Discount_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Discount_DT = value
		End Set
	End Property
	Public Property Last_Sellable_DT() As Nullable(Of DateTime)
		Get
			Return m_Last_Sellable_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Last_Sellable_DT = value
		End Set
	End Property
	Public Property Source_Warehouse() As String
		Get
			Return m_Source_Warehouse
		End Get
		Set(ByVal value As String)
			m_Source_Warehouse = value
		End Set
	End Property
	Public Property Dest_Warehouse() As String
		Get
			Return m_Dest_Warehouse
		End Get
		Set(ByVal value As String)
			m_Dest_Warehouse = value
		End Set
	End Property
	Public Property Cost_NR() As Nullable(Of Decimal)
		Get
			Return m_Cost_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Cost_NR = value
		End Set
	End Property
	Public Property Last_Cost_NR() As Nullable(Of Decimal)
		Get
			Return m_Last_Cost_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Last_Cost_NR = value
		End Set
	End Property
	Public Property order_qty_nr() As Nullable(Of Decimal)
		Get
			Return m_order_qty_nr
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_order_qty_nr = value
		End Set
	End Property
	Public Property Special_Price_NR() As Nullable(Of Decimal)
		Get
			Return m_Special_Price_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Special_Price_NR = value
		End Set
	End Property
	Public Property Wholesale_YN() As String
		Get
			Return m_Wholesale_YN
		End Get
		Set(ByVal value As String)
			m_Wholesale_YN = value
		End Set
	End Property
	Public Property Ordered_NR() As Nullable(Of Decimal)
		Get
			Return m_Ordered_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Ordered_NR = value
		End Set
	End Property
	Public Property Finished_YN() As String
		Get
			Return m_Finished_YN
		End Get
		Set(ByVal value As String)
			m_Finished_YN = value
		End Set
	End Property
	Public Property Last_Received_DT() As Nullable(Of DateTime)
		Get
			Return m_Last_Received_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Last_Received_DT = value
		End Set
	End Property
	Public Property Current_Min_Order_Qty_NR() As Nullable(Of Decimal)
		Get
			Return m_Current_Min_Order_Qty_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Current_Min_Order_Qty_NR = value
		End Set
	End Property
	Public Property Order_Multiple_NR() As Nullable(Of Decimal)
		Get
			Return m_Order_Multiple_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Order_Multiple_NR = value
		End Set
	End Property
	Public Property Skid_NR() As Nullable(Of Decimal)
		Get
			Return m_Skid_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Skid_NR = value
		End Set
	End Property
	''' <summary>
	''' Like every getter here, this returns the stored Nullable(Of DateTime) as is. A plain
	''' DateTime assigned to the setter is wrapped automatically.
	''' </summary>
	Public Property Oldest_Receive_DT() As Nullable(Of DateTime)
		Get
			Return m_Oldest_Receive_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Oldest_Receive_DT = value
		End Set
	End Property

End Class
