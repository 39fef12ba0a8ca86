''' <summary>
''' Holds one record of values in private fields, each behind a public property that only stores and
''' returns it, with no checks, conversions or side effects. Callers fill the object through the
''' setters and read it back through the getters. Because the class is marked Serializable, every
''' private field, the four tracking members included, travels with the object when it is
''' serialized, so renaming or retyping a field changes its serialized form. The numeric fields are
''' Nullable(Of Decimal), so each can hold Nothing as well as a number. DtoGUID, IsInserted,
''' HasChanges and IsDeleted are never set by the class itself.
''' </summary>
<Serializable()> _
Public Class dtoV_POItemsWithLocationsReport
	Private m_PO_ID As Nullable(Of Decimal)
	Private m_Ref_PO_Sts_CD As String
	Private m_Location_TX As String
	Private m_UPC As String
	Private m_Item_Desc_TX As String
	''' <summary>
	''' Qty_NR, Case_NR and Inventory_Qty_NR are independent, and none is computed from another.
	''' Arithmetic on them follows Visual Basic's lifted nullable rules, so Qty_NR 4 times a Case_NR
	''' of Nothing gives Nothing rather than 0.
	''' </summary>
	Private m_Qty_NR As Nullable(Of Decimal)
	Private m_Case_NR As Nullable(Of Decimal)
	Private m_Inventory_Qty_NR As Nullable(Of Decimal)
	Private m_Comments_TX As String
	Private m_Location_Order_Nr As Nullable(Of Decimal)
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	''' <summary>
	''' HasChanges stays False until a caller sets it. Changing Location_TX or any other data
	''' property does not raise it.
	''' </summary>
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

	Public Property PO_ID() As Nullable(Of Decimal)
		Get
			Return m_PO_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_PO_ID = value
		End Set
	End Property
	Public Property Ref_PO_Sts_CD() As String
		Get
			Return m_Ref_PO_Sts_CD
		End Get
		Set(ByVal value As String)
			m_Ref_PO_Sts_CD = value
		End Set
	End Property
	Public Property Location_TX() As String
		Get
			Return m_Location_TX
		End Get
		Set(ByVal value As String)
			m_Location_TX = value
		End Set
	End Property
	Public Property UPC() As String
		Get
			Return m_UPC
		End Get
		Set(ByVal value As String)
			m_UPC = value
		End Set
	End Property
	Public Property Item_Desc_TX() As String
		Get
			Return m_Item_Desc_TX
		End Get
		Set(ByVal value As String)
			m_Item_Desc_TX = value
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
	Public Property Case_NR() As Nullable(Of Decimal)
		Get
			Return m_Case_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Case_NR = value
		End Set
	End Property
	Public Property Inventory_Qty_NR() As Nullable(Of Decimal)
		Get
			Return m_Inventory_Qty_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Inventory_Qty_NR = value
		End Set
	End Property
	Public Property Comments_TX() As String
		Get
			Return m_Comments_TX
		End Get
		Set(ByVal value As String)
			m_Comments_TX = value
		End Set
	End Property
	Public Property Location_Order_Nr() As Nullable(Of Decimal)
		Get
			Return m_Location_Order_Nr
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Location_Order_Nr = value
		End Set
	End Property

End Class
