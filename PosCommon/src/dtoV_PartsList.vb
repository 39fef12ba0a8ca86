Option Strict On
''' <summary>
''' <para><pre>
''' Title:		POS Web
''' Description: 	Data Transfer object of Table/View V_PartsList 
''' </pre></para>
''' </summary>
<Serializable()>
Public Class dtoV_PartsList
	''' <summary>
	''' Holds one row of V_PartsList. The class is Serializable, so these private fields are
	''' transferred by name and type, and renaming one breaks exchange with builds that use the old
	''' name.
	''' </summary>
	Private m_Options_Value_ID As Nullable(Of Decimal)
	Private m_OptionValue As String
	Private m_Options_Category_ID As Nullable(Of Decimal)
	Private m_Option_Category_Name_TX As String
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Desc_TX As String
	''' <summary>
	''' Decimal keeps price adjustments exact. Check HasValue before .Value, which throws on
	''' Nothing.
	''' </summary>
	Private m_Adjust_Price_NR As Nullable(Of Decimal)
	''' <summary>
	''' The ids here and the names in Dept, Category and Sub_Category are independent. Setting an id
	''' does not update its name.
	''' </summary>
	Private m_Dept_ID As Nullable(Of Decimal)
	Private m_Category_ID As Nullable(Of Decimal)
	Private m_Sub_Category_ID As Nullable(Of Decimal)
	Private m_UPC_TX As String
	''' <summary>
	''' This is plain text with no check on its value, and the same applies to ItemType.
	''' </summary>
	Private m_Color As String
	Private m_ItemType As String
	Private m_Dept As String
	Private m_Category As String
	Private m_Sub_Category As String
	''' <summary>
	''' Nothing means no expiry date. Read .Value only after HasValue.
	''' </summary>
	Private m_Product_Exp_DT As Nullable(Of DateTime)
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
			' Assigning to the property name inside Get sets the return value. It is not a
			' recursive call.
			DtoGUID = m_DtoGUID
		End Get
		Set(value As Guid)
			' The constructor leaves this unassigned, so each instance needs an id before it is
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
			' The flags are independent. Nothing here stops IsInserted and IsDeleted from both
			' being True.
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
			' The column setters below do not set this flag, so mark edits explicitly.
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
	Public Property Options_Value_ID() As Nullable(Of Decimal)
		Get
			Options_Value_ID = m_Options_Value_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Options_Value_ID = value
		End Set
	End Property

	Public Property OptionValue() As String
		Get
			OptionValue = m_OptionValue
		End Get
		Set(value As String)
			m_OptionValue = value
		End Set
	End Property

	Public Property Options_Category_ID() As Nullable(Of Decimal)
		Get
			Options_Category_ID = m_Options_Category_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Options_Category_ID = value
		End Set
	End Property

	Public Property Option_Category_Name_TX() As String
		Get
			Option_Category_Name_TX = m_Option_Category_Name_TX
		End Get
		Set(value As String)
			m_Option_Category_Name_TX = value
		End Set
	End Property

	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			Item_ID = m_Item_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Item_ID = value
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Name_TX = m_Name_TX
		End Get
		Set(value As String)
			m_Name_TX = value
		End Set
	End Property

	Public Property Desc_TX() As String
		Get
			Desc_TX = m_Desc_TX
		End Get
		Set(value As String)
			m_Desc_TX = value
		End Set
	End Property

	Public Property Adjust_Price_NR() As Nullable(Of Decimal)
		Get
			Adjust_Price_NR = m_Adjust_Price_NR
		End Get
		Set(value As Nullable(Of Decimal))
			m_Adjust_Price_NR = value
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

	Public Property Category_ID() As Nullable(Of Decimal)
		Get
			Category_ID = m_Category_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Category_ID = value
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

	Public Property UPC_TX() As String
		Get
			UPC_TX = m_UPC_TX
		End Get
		Set(value As String)
			m_UPC_TX = value
		End Set
	End Property

	Public Property Color() As String
		Get
			Color = m_Color
		End Get
		Set(value As String)
			m_Color = value
		End Set
	End Property

	Public Property ItemType() As String
		Get
			ItemType = m_ItemType
		End Get
		Set(value As String)
			m_ItemType = value
		End Set
	End Property

	Public Property Dept() As String
		Get
			Dept = m_Dept
		End Get
		Set(value As String)
			m_Dept = value
		End Set
	End Property

	Public Property Category() As String
		Get
			Category = m_Category
		End Get
		Set(value As String)
			m_Category = value
		End Set
	End Property

	Public Property Sub_Category() As String
		Get
			Sub_Category = m_Sub_Category
		End Get
		Set(value As String)
			m_Sub_Category = value
		End Set
	End Property

	Public Property Product_Exp_DT() As Nullable(Of DateTime)
		Get
			Product_Exp_DT = m_Product_Exp_DT
		End Get
		Set(value As Nullable(Of DateTime))
			m_Product_Exp_DT = value
		End Set
	End Property
#End Region

End Class
