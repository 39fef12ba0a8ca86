Option Strict On
''' <summary>
''' <para><pre>
''' Title:		POS Web
''' Description: 	Data Transfer object of Table/View V_MiscItemReports 
''' </pre></para>
''' </summary>
<Serializable()>
Public Class dtoV_MiscItemReports
	''' <summary>
	''' Holds one row of V_MiscItemReports as plain state. There is no constructor logic or
	''' validation, so every field is Nothing until the caller or the serializer fills it.
	''' </summary>
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_ItemNo As String
	''' <summary>
	''' The Y/N flag is kept as a String, not a Boolean. Any text is accepted, including Nothing, so
	''' callers must compare the text themselves.
	''' </summary>
	Private m_Discontinued_YN As String
	Private m_Mfg_ID As Nullable(Of Decimal)
	Private m_mfg_name_tx As String
	Private m_item_name_tx As String
	Private m_Style_TX As String
	Private m_size_unit_tx As String
	Private m_color_name_tx As String
	Private m_PLU_TX As String
	''' <summary>
	''' Decimal keeps prices exact. Reading .Value while this holds Nothing throws
	''' InvalidOperationException, so check HasValue first.
	''' </summary>
	Private m_Price_Nr As Nullable(Of Decimal)
	Private m_On_Order_Qty As Nullable(Of Decimal)
	Private m_Category_ID As Nullable(Of Decimal)
	Private m_category_name_tx As String
	Private m_Dept_ID As Nullable(Of Decimal)
	Private m_dept_name_tx As String
	Private m_Sub_Category_ID As Nullable(Of Decimal)
	Private m_sub_category_name_tx As String
	Private m_Min_Qty_NR As Nullable(Of Decimal)
	Private m_Max_Qty_NR As Nullable(Of Decimal)
	''' <summary>
	''' The class is marked Serializable, so these private fields, by name and type, make up what is
	''' transferred. Renaming or retyping one breaks exchange with a build that still has the old
	''' field.
	''' </summary>
	Private m_Qty_Nr As Nullable(Of Decimal)
	''' <summary>
	''' Unique identifier for each DTO transfer between server &amp; client
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Indicated whether is DTO was recently inserted 
	''' </summary>
	Private m_IsInserted As Boolean
	''' <summary>
	''' Indicated whether is DTO was modified by the client
	''' </summary>
	Private m_HasChanges As Boolean
	''' <summary>
	''' Indicate whether the DTO was deleted by the client
	''' </summary>
	Private m_IsDeleted As Boolean

#Region " Constructors & Destructors"
	''' <summary>
	''' Standard Class Constructor
	''' </summary>
	Public Sub New()
	End Sub
#End Region

#Region " DTO Constructors & Destructors "
	''' <summary>
	''' Unique identifier for each DTO transfer between server &amp; client
	''' </summary>
	''' <value>Returns/sets the GUID Value</value>
	Public Property DtoGUID() As Guid
		Get
			' Assigning to the property name inside Get sets the return value. It does not call
			' the getter again.
			DtoGUID = m_DtoGUID
		End Get
		Set(value As Guid)
			' The constructor never assigns this id, so each instance needs one set before it is
			' sent.
			m_DtoGUID = value
		End Set
	End Property

	''' <summary>
	''' Indicates whether the DTO was recently inserted 
	''' </summary>
	''' <value>Returns / sets a boolean value</value>
	Public Property IsInserted() As Boolean
		Get
			IsInserted = m_IsInserted
		End Get
		Set(value As Boolean)
			' Setting one tracking flag never touches the others, so IsInserted and IsDeleted can
			' both be True. Nothing here keeps them exclusive.
			m_IsInserted = value
		End Set
	End Property

	''' <summary>
	''' Indicates whether is DTO was modified by the client
	''' </summary>
	''' <value>Returns / sets the boolean value</value>
	Public Property HasChanges() As Boolean
		Get
			HasChanges = m_HasChanges
		End Get
		Set(value As Boolean)
			' The column setters below never set this flag. Whoever edits a row has to set it
			' explicitly.
			m_HasChanges = value
		End Set
	End Property

	''' <summary>
	''' Indicates whether the DTO has been marked for deletion from the database
	''' </summary>
	''' <value>Returns / sets the Boolean value</value>
	Public Property IsDeleted() As Boolean
		Get
			IsDeleted = m_IsDeleted
		End Get
		Set(value As Boolean)
			m_IsDeleted = value
		End Set
	End Property

#End Region

#Region " Object Property Region"
	''' <summary>
	''' Nothing means no id is present, which is distinct from zero.
	''' </summary>
	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			Item_ID = m_Item_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Item_ID = value
		End Set
	End Property

	Public Property ItemNo() As String
		Get
			ItemNo = m_ItemNo
		End Get
		Set(value As String)
			m_ItemNo = value
		End Set
	End Property

	Public Property Discontinued_YN() As String
		Get
			Discontinued_YN = m_Discontinued_YN
		End Get
		Set(value As String)
			m_Discontinued_YN = value
		End Set
	End Property

	Public Property Mfg_ID() As Nullable(Of Decimal)
		Get
			Mfg_ID = m_Mfg_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Mfg_ID = value
		End Set
	End Property

	Public Property mfg_name_tx() As String
		Get
			mfg_name_tx = m_mfg_name_tx
		End Get
		Set(value As String)
			m_mfg_name_tx = value
		End Set
	End Property

	Public Property item_name_tx() As String
		Get
			item_name_tx = m_item_name_tx
		End Get
		Set(value As String)
			m_item_name_tx = value
		End Set
	End Property

	Public Property Style_TX() As String
		Get
			Style_TX = m_Style_TX
		End Get
		Set(value As String)
			m_Style_TX = value
		End Set
	End Property

	Public Property size_unit_tx() As String
		Get
			size_unit_tx = m_size_unit_tx
		End Get
		Set(value As String)
			m_size_unit_tx = value
		End Set
	End Property

	Public Property color_name_tx() As String
		Get
			color_name_tx = m_color_name_tx
		End Get
		Set(value As String)
			m_color_name_tx = value
		End Set
	End Property

	Public Property PLU_TX() As String
		Get
			PLU_TX = m_PLU_TX
		End Get
		Set(value As String)
			m_PLU_TX = value
		End Set
	End Property

	Public Property Price_Nr() As Nullable(Of Decimal)
		Get
			Price_Nr = m_Price_Nr
		End Get
		Set(value As Nullable(Of Decimal))
			m_Price_Nr = value
		End Set
	End Property

	Public Property On_Order_Qty() As Nullable(Of Decimal)
		Get
			On_Order_Qty = m_On_Order_Qty
		End Get
		Set(value As Nullable(Of Decimal))
			m_On_Order_Qty = value
		End Set
	End Property

	Public Property Category_ID() As Nullable(Of Decimal)
		Get
			Category_ID = m_Category_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Category_ID = value
		End Set
	End Property

	Public Property category_name_tx() As String
		Get
			category_name_tx = m_category_name_tx
		End Get
		Set(value As String)
			m_category_name_tx = value
		End Set
	End Property

	Public Property Dept_ID() As Nullable(Of Decimal)
		Get
			Dept_ID = m_Dept_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Dept_ID = value
		End Set
	End Property

	Public Property dept_name_tx() As String
		Get
			dept_name_tx = m_dept_name_tx
		End Get
		Set(value As String)
			m_dept_name_tx = value
		End Set
	End Property

	Public Property Sub_Category_ID() As Nullable(Of Decimal)
		Get
			Sub_Category_ID = m_Sub_Category_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Sub_Category_ID = value
		End Set
	End Property

	Public Property sub_category_name_tx() As String
		Get
			sub_category_name_tx = m_sub_category_name_tx
		End Get
		Set(value As String)
			m_sub_category_name_tx = value
		End Set
	End Property

	''' <summary>
	''' Min, max and on-hand quantities are independent values. Nothing here checks that Min_Qty_NR
	''' is at most Max_Qty_NR.
	''' </summary>
	Public Property Min_Qty_NR() As Nullable(Of Decimal)
		Get
			Min_Qty_NR = m_Min_Qty_NR
		End Get
		Set(value As Nullable(Of Decimal))
			m_Min_Qty_NR = value
		End Set
	End Property

	Public Property Max_Qty_NR() As Nullable(Of Decimal)
		Get
			Max_Qty_NR = m_Max_Qty_NR
		End Get
		Set(value As Nullable(Of Decimal))
			m_Max_Qty_NR = value
		End Set
	End Property

	Public Property Qty_Nr() As Nullable(Of Decimal)
		Get
			Qty_Nr = m_Qty_Nr
		End Get
		Set(value As Nullable(Of Decimal))
			m_Qty_Nr = value
		End Set
	End Property
#End Region

End Class
