''' <summary>
''' Holds a row pairing an item with its warehouse, department, category, sub-category, expiration
''' date and two amounts, along with a Guid and three Boolean flags whose values come only from
''' callers. Properties pass values straight to and from their private fields with no checks, and
''' nothing is computed.
''' </summary>
<Serializable()> Public Class dtoV_WarehouseInventoryExpirationReport
	''' <summary>
	''' m_Amnt_Nr and m_amnt_available are separate values and neither is derived from the other, so
	''' available 3 with amount 10, or available 12 with amount 10, are both kept.
	''' </summary>
	Private m_Amnt_Nr As Decimal?
	Private m_amnt_available As Decimal?
	Private m_Dept_ID As Decimal?
	Private m_Dept_Name_Tx As String
	Private m_Warehouse_ID As Decimal?
	Private m_Warehouse_Name_TX As String
	Private m_Category_ID As Decimal?
	''' <summary>
	''' catname and subcatname hold only text. Setting Category_ID or Sub_Category_ID does not fill
	''' them.
	''' </summary>
	Private m_catname As String
	Private m_Sub_Category_ID As Decimal?
	Private m_subcatname As String
	Private m_Item_ID As Decimal?
	Private m_Name_TX As String
	''' <summary>
	''' Nothing when no expiration date was assigned. Check HasValue before reading, since a
	''' DateTime? holding Nothing carries no date.
	''' </summary>
	Private m_Product_Exp_DT As DateTime?
	''' <summary>
	''' Declared in lower case as upc_tx. VB code can still write UPC_TX, but reflection and
	''' serialization see the declared spelling.
	''' </summary>
	Private m_upc_tx As String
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

	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
		End Set
	End Property

	Public Property Amnt_Nr() As Decimal?
		Get
			Return m_Amnt_Nr
		End Get
		Set(ByVal value As Decimal?)
			m_Amnt_Nr = value
		End Set
	End Property

	''' <summary>
	''' Returns the stored Decimal? as is. In VB, adding Nothing to a Decimal? gives Nothing, so a
	''' caller summing amounts must decide how an unset value counts.
	''' </summary>
	Public Property amnt_available() As Decimal?
		Get
			Return m_amnt_available
		End Get
		Set(ByVal value As Decimal?)
			m_amnt_available = value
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

	Public Property Dept_Name_Tx() As String
		Get
			Return m_Dept_Name_Tx
		End Get
		Set(ByVal value As String)
			m_Dept_Name_Tx = Value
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

	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(ByVal value As String)
			m_Warehouse_Name_TX = Value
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

	Public Property catname() As String
		Get
			Return m_catname
		End Get
		Set(ByVal value As String)
			m_catname = Value
		End Set
	End Property

	Public Property Sub_Category_ID() As Decimal?
		Get
			Return m_Sub_Category_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Sub_Category_ID = value
		End Set
	End Property

	Public Property subcatname() As String
		Get
			Return m_subcatname
		End Get
		Set(ByVal value As String)
			m_subcatname = Value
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

	Public Property Product_Exp_DT() As DateTime?
		Get
			Return m_Product_Exp_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Product_Exp_DT = value
		End Set
	End Property

	Public Property upc_tx() As String
		Get
			Return m_upc_tx
		End Get
		Set(ByVal value As String)
			m_upc_tx = Value
		End Set
	End Property

End Class
