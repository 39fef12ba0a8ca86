Option Strict On
''' <summary>
''' <para><pre>
''' Title:		POS Web
''' Description: 	Data Transfer object of Table/View V_OpenReceivingDocs 
''' </pre></para>
''' </summary>
<Serializable()>
Public Class dtoV_OpenReceivingDocs
	''' <summary>
	''' Holds one row of V_OpenReceivingDocs with no validation, so every field is Nothing until
	''' set. As a Serializable class, its private fields define what is transferred.
	''' </summary>
	Private m_Inventory_Receive_ID As Nullable(Of Decimal)
	''' <summary>
	''' The status code is free text. The class accepts any value, including Nothing.
	''' </summary>
	Private m_Ref_Receive_Sts_CD As String
	Private m_Item_ID As Nullable(Of Decimal)
	''' <summary>
	''' The Y/N flag is stored as a String, so compare the text. Nothing counts as neither value.
	''' </summary>
	Private m_Activ_YN As String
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
			DtoGUID = m_DtoGUID
		End Get
		Set(value As Guid)
			' The constructor never sets this, so assign it before sending.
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
			' The column setters do not set this flag, so set it when a row changes.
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
	Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
		Get
			Inventory_Receive_ID = m_Inventory_Receive_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Inventory_Receive_ID = value
		End Set
	End Property

	Public Property Ref_Receive_Sts_CD() As String
		Get
			Ref_Receive_Sts_CD = m_Ref_Receive_Sts_CD
		End Get
		Set(value As String)
			m_Ref_Receive_Sts_CD = value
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

	Public Property Activ_YN() As String
		Get
			Activ_YN = m_Activ_YN
		End Get
		Set(value As String)
			m_Activ_YN = value
		End Set
	End Property

#End Region

End Class
