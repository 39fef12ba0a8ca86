''' <summary>
''' Holds one record of values, ten nullable Decimal data fields plus four tracking members, each
''' behind a property that only stores and returns it. The class performs no lookups, validation or
''' arithmetic, so values such as Cost_NR or the location and warehouse IDs are exactly what the
''' caller assigned. Being Serializable, the object copies every private field when serialized.
''' Because each numeric field may be Nothing, code reading them should test HasValue or use
''' GetValueOrDefault before doing arithmetic.
''' </summary>
<Serializable()> _
Public Class dtoV_PickListGetItem
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_category_id As Nullable(Of Decimal)
	Private m_dept_id As Nullable(Of Decimal)
	Private m_Location_ID As Nullable(Of Decimal)
	Private m_Warehouse_ID As Nullable(Of Decimal)
	''' <summary>
	''' store_id is written in lower case. Because Visual Basic names are case-insensitive, a
	''' property spelled Store_ID could not be added beside it.
	''' </summary>
	Private m_store_id As Nullable(Of Decimal)
	''' <summary>
	''' order_nr is neither kept unique nor kept sequential by this class, so two objects may hold
	''' the same value.
	''' </summary>
	Private m_order_nr As Nullable(Of Decimal)
	''' <summary>
	''' Source_Location_ID and Source_Location_Warehouse_ID are stored apart from Location_ID and
	''' Warehouse_ID, and nothing checks whether they agree or differ.
	''' </summary>
	Private m_Source_Location_ID As Nullable(Of Decimal)
	Private m_Source_Location_Warehouse_ID As Nullable(Of Decimal)
	''' <summary>
	''' Cost_NR keeps full Decimal precision. For example, 1.005 stays 1.005, with no rounding on
	''' set.
	''' </summary>
	Private m_Cost_NR As Nullable(Of Decimal)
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

	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			Return m_Item_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Item_ID = value
		End Set
	End Property
	Public Property category_id() As Nullable(Of Decimal)
		Get
			Return m_category_id
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_category_id = value
		End Set
	End Property
	Public Property dept_id() As Nullable(Of Decimal)
		Get
			Return m_dept_id
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_dept_id = value
		End Set
	End Property
	Public Property Location_ID() As Nullable(Of Decimal)
		Get
			Return m_Location_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Location_ID = value
		End Set
	End Property
	Public Property Warehouse_ID() As Nullable(Of Decimal)
		Get
			Return m_Warehouse_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Warehouse_ID = value
		End Set
	End Property
	Public Property store_id() As Nullable(Of Decimal)
		Get
			Return m_store_id
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_store_id = value
		End Set
	End Property
	Public Property order_nr() As Nullable(Of Decimal)
		Get
			Return m_order_nr
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_order_nr = value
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
	Public Property Source_Location_Warehouse_ID() As Nullable(Of Decimal)
		Get
			Return m_Source_Location_Warehouse_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Source_Location_Warehouse_ID = value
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

End Class
