''' <summary>
''' Holds nullable decimal IDs for the variant, its parent and child items, an image and a link,
''' three option slots each made of a type-code string and a text string, an order number, creation
''' and modification stamps and an active-flag string, plus a DtoGUID and three Boolean state flags,
''' all behind properties that only read or write their backing fields.
''' </summary>
<Serializable> _
Public Class dtoWebVariants
	''' <summary>
	''' Under the Serializable attribute, runtime serialization writes these private fields by name,
	''' so renaming or retyping one changes how earlier serialized data maps back.
	''' </summary>
	Private m_Web_Variant_ID As Decimal?
	''' <summary>
	''' Parent and child item IDs are separate nullable fields; no link between them is enforced
	''' here.
	''' </summary>
	Private m_Web_Variant_Parent_Item_ID As Decimal?
	Private m_Ref_Variant_Type_CD As String
	Private m_Web_Variant_Image_ID As Decimal?
	Private m_Web_Variant_Option_TX As String
	''' <summary>
	''' Being a Decimal?, the order number can hold fractions or Nothing; nothing here sorts or
	''' checks it.
	''' </summary>
	Private m_Web_Variant_Order_NR As Decimal?
	''' <summary>
	''' Creation and modification times are nullable, so a record can carry Nothing for either.
	''' </summary>
	Private m_Creat_DT As DateTime?
	Private m_Creat_BY As String
	Private m_Mod_DT As DateTime?
	Private m_Mod_BY As String
	''' <summary>
	''' Stored as a free string; no setter checks its content.
	''' </summary>
	Private m_Activ_YN As String
	Private m_Web_Variant_Child_Item_ID As Decimal?
	''' <summary>
	''' The second and third code and text pairs mirror Ref_Variant_Type_CD and
	''' Web_Variant_Option_TX; each string is independent and may be Nothing.
	''' </summary>
	Private m_Ref_Variant_Option2_Type_CD As String
	Private m_Web_Variant_Option2_TX As String
	Private m_Ref_Variant_Option3_Type_CD As String
	Private m_Web_Variant_Option3_TX As String
	Private m_Web_Variant_Link_ID As Decimal?
	''' <summary>
	''' Kept apart from Mod_DT; setting one never updates the other.
	''' </summary>
	Private m_OriginalMod_DT As DateTime?
	''' <summary>
	''' No value is assigned here; it holds whatever a caller sets.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' These flags start False and nothing in the class changes them, so editing other properties
	''' does not raise HasChanges.
	''' </summary>
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	Public Property DtoGUID() As Guid
		Get
			Return Me.m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			Me.m_DtoGUID = value
		End Set
	End Property

	Public Property IsInserted() As Boolean
		Get
			Return Me.m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			Me.m_IsInserted = value
		End Set
	End Property

	Public Property HasChanges() As Boolean
		Get
			Return Me.m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			Me.m_HasChanges = value
		End Set
	End Property

	Public Property IsDeleted() As Boolean
		Get
			Return Me.m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			Me.m_IsDeleted = value
		End Set
	End Property

	Public Property Web_Variant_ID() As Decimal?
		Get
			Return Me.m_Web_Variant_ID
		End Get
		Set(ByVal value As Decimal?)
			Me.m_Web_Variant_ID = value
		End Set
	End Property

	Public Property Web_Variant_Parent_Item_ID() As Decimal?
		Get
			Return Me.m_Web_Variant_Parent_Item_ID
		End Get
		Set(ByVal value As Decimal?)
			Me.m_Web_Variant_Parent_Item_ID = value
		End Set
	End Property

	Public Property Ref_Variant_Type_CD() As String
		Get
			Return Me.m_Ref_Variant_Type_CD
		End Get
		Set(ByVal value As String)
			Me.m_Ref_Variant_Type_CD = value
		End Set
	End Property

	Public Property Web_Variant_Image_ID() As Decimal?
		Get
			Return Me.m_Web_Variant_Image_ID
		End Get
		Set(ByVal value As Decimal?)
			Me.m_Web_Variant_Image_ID = value
		End Set
	End Property

	Public Property Web_Variant_Option_TX() As String
		Get
			Return Me.m_Web_Variant_Option_TX
		End Get
		Set(ByVal value As String)
			Me.m_Web_Variant_Option_TX = value
		End Set
	End Property

	Public Property Web_Variant_Order_NR() As Decimal?
		Get
			Return Me.m_Web_Variant_Order_NR
		End Get
		Set(ByVal value As Decimal?)
			Me.m_Web_Variant_Order_NR = value
		End Set
	End Property

	Public Property Creat_DT() As DateTime?
		Get
			Return Me.m_Creat_DT
		End Get
		Set(ByVal value As DateTime?)
			Me.m_Creat_DT = value
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return Me.m_Creat_BY
		End Get
		Set(ByVal value As String)
			Me.m_Creat_BY = value
		End Set
	End Property

	Public Property Mod_DT() As DateTime?
		Get
			Return Me.m_Mod_DT
		End Get
		Set(ByVal value As DateTime?)
			Me.m_Mod_DT = value
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return Me.m_Mod_BY
		End Get
		Set(ByVal value As String)
			Me.m_Mod_BY = value
		End Set
	End Property

	Public Property Activ_YN() As String
		Get
			Return Me.m_Activ_YN
		End Get
		Set(ByVal value As String)
			Me.m_Activ_YN = value
		End Set
	End Property

	Public Property Web_Variant_Child_Item_ID() As Decimal?
		Get
			Return Me.m_Web_Variant_Child_Item_ID
		End Get
		Set(ByVal value As Decimal?)
			Me.m_Web_Variant_Child_Item_ID = value
		End Set
	End Property

	Public Property Ref_Variant_Option2_Type_CD() As String
		Get
			Return Me.m_Ref_Variant_Option2_Type_CD
		End Get
		Set(ByVal value As String)
			Me.m_Ref_Variant_Option2_Type_CD = value
		End Set
	End Property

	Public Property Web_Variant_Option2_TX() As String
		Get
			Return Me.m_Web_Variant_Option2_TX
		End Get
		Set(ByVal value As String)
			Me.m_Web_Variant_Option2_TX = value
		End Set
	End Property

	Public Property Ref_Variant_Option3_Type_CD() As String
		Get
			Return Me.m_Ref_Variant_Option3_Type_CD
		End Get
		Set(ByVal value As String)
			Me.m_Ref_Variant_Option3_Type_CD = value
		End Set
	End Property

	Public Property Web_Variant_Option3_TX() As String
		Get
			Return Me.m_Web_Variant_Option3_TX
		End Get
		Set(ByVal value As String)
			Me.m_Web_Variant_Option3_TX = value
		End Set
	End Property

	Public Property Web_Variant_Link_ID() As Decimal?
		Get
			Return Me.m_Web_Variant_Link_ID
		End Get
		Set(ByVal value As Decimal?)
			Me.m_Web_Variant_Link_ID = value
		End Set
	End Property

	Public Property OriginalMod_DT() As DateTime?
		Get
			Return Me.m_OriginalMod_DT
		End Get
		Set(ByVal value As DateTime?)
			Me.m_OriginalMod_DT = value
		End Set
	End Property
End Class
