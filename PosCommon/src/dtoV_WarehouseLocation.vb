''' <summary>
''' Holds one warehouse location in a serializable record: its keys, name, order value, sale and
''' active markers, barcode, bin, row and level with their names, location type, audit fields and a
''' separately held OriginalMod_DT, along with a Guid and three Boolean flags whose values come only
''' from callers. Every property reads and writes its private field directly with no validation, and
''' nothing links an ID to its paired name.
''' </summary>
<Serializable()> Public Class dtoV_WarehouseLocation
	Private m_Warehouse_Location_ID As Decimal?
	''' <summary>
	''' Warehouse_ID and Warehouse_Name_TX are stored separately, so a name that does not match the
	''' ID is kept as given.
	''' </summary>
	Private m_Warehouse_ID As Decimal?
	Private m_Location_Name_TX As String
	''' <summary>
	''' A Decimal? stored as given. The class neither sorts by it nor checks that two locations have
	''' different values, so fractional values such as 1.5, or duplicate values, are accepted.
	''' </summary>
	Private m_Order_NR As Decimal?
	Private m_Creat_BY As String
	Private m_Creat_DT As DateTime?
	Private m_Mod_DT As DateTime?
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	''' <summary>
	''' Sale_YN and Activ_YN are independent Strings, and either accepts any text or Nothing.
	''' </summary>
	Private m_Sale_YN As String
	''' <summary>
	''' Barcode text is not checked for uniqueness or format here.
	''' </summary>
	Private m_Location_Barcode_TX As String
	Private m_Warehouse_Name_TX As String
	''' <summary>
	''' Held apart from m_Warehouse_Location_ID, and this record does not require the two to be
	''' equal or different.
	''' </summary>
	Private m_Default_Warehouse_Location_ID As Decimal?
	''' <summary>
	''' Bin, row and level each come as an ID plus a name. Assigning the ID leaves the name as it
	''' was, so both must be assigned to stay matched.
	''' </summary>
	Private m_Loc_Bin_ID As Decimal?
	Private m_Loc_Bin_Name_TX As String
	''' <summary>
	''' A String code, unlike the Decimal? IDs beside it.
	''' </summary>
	Private m_Ref_Bin_Type_CD As String
	Private m_Loc_Row_ID As Decimal?
	Private m_Loc_Row_Name_TX As String
	Private m_Loc_Level_ID As Decimal?
	Private m_Loc_Level_Name_TX As String
	''' <summary>
	''' Type code and type name are independent, and the name is not looked up from the code.
	''' </summary>
	Private m_Ref_Warehouse_Loc_Type_CD As String
	Private m_Warehouse_Loc_Type_Name_TX As String
	''' <summary>
	''' No member copies m_Mod_DT into this field, so it changes only when OriginalMod_DT is
	''' assigned.
	''' </summary>
	Private m_OriginalMod_DT As DateTime?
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

	''' <summary>
	''' Setting this does not clear IsInserted or HasChanges, so all three flags can be True at
	''' once.
	''' </summary>
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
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

	Public Property Warehouse_ID() As Decimal?
		Get
			Return m_Warehouse_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Warehouse_ID = value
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

	Public Property Order_NR() As Decimal?
		Get
			Return m_Order_NR
		End Get
		Set(ByVal value As Decimal?)
			m_Order_NR = value
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = Value
		End Set
	End Property

	''' <summary>
	''' Not stamped automatically; it stays Nothing until a caller assigns a time.
	''' </summary>
	Public Property Creat_DT() As DateTime?
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Creat_DT = value
		End Set
	End Property

	Public Property Mod_DT() As DateTime?
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Mod_DT = value
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = Value
		End Set
	End Property

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = Value
		End Set
	End Property

	Public Property Sale_YN() As String
		Get
			Return m_Sale_YN
		End Get
		Set(ByVal value As String)
			m_Sale_YN = Value
		End Set
	End Property

	Public Property Location_Barcode_TX() As String
		Get
			Return m_Location_Barcode_TX
		End Get
		Set(ByVal value As String)
			m_Location_Barcode_TX = Value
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

	Public Property Default_Warehouse_Location_ID() As Decimal?
		Get
			Return m_Default_Warehouse_Location_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Default_Warehouse_Location_ID = value
		End Set
	End Property

	Public Property Loc_Bin_ID() As Decimal?
		Get
			Return m_Loc_Bin_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Loc_Bin_ID = value
		End Set
	End Property

	Public Property Loc_Bin_Name_TX() As String
		Get
			Return m_Loc_Bin_Name_TX
		End Get
		Set(ByVal value As String)
			m_Loc_Bin_Name_TX = Value
		End Set
	End Property

	Public Property Ref_Bin_Type_CD() As String
		Get
			Return m_Ref_Bin_Type_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Bin_Type_CD = Value
		End Set
	End Property

	Public Property Loc_Row_ID() As Decimal?
		Get
			Return m_Loc_Row_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Loc_Row_ID = value
		End Set
	End Property

	Public Property Loc_Row_Name_TX() As String
		Get
			Return m_Loc_Row_Name_TX
		End Get
		Set(ByVal value As String)
			m_Loc_Row_Name_TX = Value
		End Set
	End Property

	Public Property Loc_Level_ID() As Decimal?
		Get
			Return m_Loc_Level_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Loc_Level_ID = value
		End Set
	End Property

	Public Property Loc_Level_Name_TX() As String
		Get
			Return m_Loc_Level_Name_TX
		End Get
		Set(ByVal value As String)
			m_Loc_Level_Name_TX = Value
		End Set
	End Property

	Public Property Ref_Warehouse_Loc_Type_CD() As String
		Get
			Return m_Ref_Warehouse_Loc_Type_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Warehouse_Loc_Type_CD = Value
		End Set
	End Property

	Public Property Warehouse_Loc_Type_Name_TX() As String
		Get
			Return m_Warehouse_Loc_Type_Name_TX
		End Get
		Set(ByVal value As String)
			m_Warehouse_Loc_Type_Name_TX = Value
		End Set
	End Property

	''' <summary>
	''' Returns Nothing if it was never assigned, even when Mod_DT holds a value.
	''' </summary>
	Public Property OriginalMod_DT() As DateTime?
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal value As DateTime?)
			m_OriginalMod_DT = value
		End Set
	End Property

End Class
