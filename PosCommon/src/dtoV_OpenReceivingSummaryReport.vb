Option Strict On
''' <summary>
''' <para><pre>
''' Title:		POS Web
''' Description: 	Data Transfer object of Table/View V_OpenReceivingSummaryReport 
''' </pre></para>
''' </summary>
<Serializable()>
Public Class dtoV_OpenReceivingSummaryReport
	''' <summary>
	''' Holds a summary row of V_OpenReceivingSummaryReport. The fields are independent and none is
	''' derived, so received, invoiced and cost figures are not reconciled here.
	''' </summary>
	Private m_Rcvd_Qty_NR As Nullable(Of Decimal)
	''' <summary>
	''' Decimal keeps cost exact. Any product or total built from these needs HasValue checks, since
	''' .Value throws on Nothing.
	''' </summary>
	Private m_Cost_NR As Nullable(Of Decimal)
	Private m_Invoiced_Qty As Nullable(Of Decimal)
	Private m_Inventory_Receive_DT As Nullable(Of DateTime)
	''' <summary>
	''' The id and the name travel side by side. Setting Warehouse_ID does not update
	''' Warehouse_Name_TX, and the same holds for the account set pair.
	''' </summary>
	Private m_Warehouse_ID As Nullable(Of Decimal)
	Private m_Warehouse_Name_TX As String
	Private m_Account_Set_ID As Nullable(Of Decimal)
	Private m_Account_Set_Name_TX As String
	''' <summary>
	''' Nothing here means no date is present. The class does not check that these dates come after
	''' Inventory_Receive_DT.
	''' </summary>
	Private m_Complete_DT As Nullable(Of DateTime)
	Private m_Invoiced_DT As Nullable(Of DateTime)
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
			' Assigning to the property name sets the value Get returns. It does not recurse.
			DtoGUID = m_DtoGUID
		End Get
		Set(value As Guid)
			' The constructor leaves this unassigned, so each transfer needs it set by the sender.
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
			' The column setters never set this flag, so mark edited rows explicitly.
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
	Public Property Rcvd_Qty_NR() As Nullable(Of Decimal)
		Get
			Rcvd_Qty_NR = m_Rcvd_Qty_NR
		End Get
		Set(value As Nullable(Of Decimal))
			m_Rcvd_Qty_NR = value
		End Set
	End Property

	Public Property Cost_NR() As Nullable(Of Decimal)
		Get
			Cost_NR = m_Cost_NR
		End Get
		Set(value As Nullable(Of Decimal))
			m_Cost_NR = value
		End Set
	End Property

	Public Property Invoiced_Qty() As Nullable(Of Decimal)
		Get
			Invoiced_Qty = m_Invoiced_Qty
		End Get
		Set(value As Nullable(Of Decimal))
			m_Invoiced_Qty = value
		End Set
	End Property

	Public Property Inventory_Receive_DT() As Nullable(Of DateTime)
		Get
			Inventory_Receive_DT = m_Inventory_Receive_DT
		End Get
		Set(value As Nullable(Of DateTime))
			m_Inventory_Receive_DT = value
		End Set
	End Property

	Public Property Warehouse_ID() As Nullable(Of Decimal)
		Get
			Warehouse_ID = m_Warehouse_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Warehouse_ID = value
		End Set
	End Property

	Public Property Warehouse_Name_TX() As String
		Get
			Warehouse_Name_TX = m_Warehouse_Name_TX
		End Get
		Set(value As String)
			m_Warehouse_Name_TX = value
		End Set
	End Property

	Public Property Account_Set_ID() As Nullable(Of Decimal)
		Get
			Account_Set_ID = m_Account_Set_ID
		End Get
		Set(value As Nullable(Of Decimal))
			m_Account_Set_ID = value
		End Set
	End Property

	Public Property Account_Set_Name_TX() As String
		Get
			Account_Set_Name_TX = m_Account_Set_Name_TX
		End Get
		Set(value As String)
			m_Account_Set_Name_TX = value
		End Set
	End Property

	Public Property Complete_DT() As Nullable(Of DateTime)
		Get
			Complete_DT = m_Complete_DT
		End Get
		Set(value As Nullable(Of DateTime))
			m_Complete_DT = value
		End Set
	End Property

	Public Property Invoiced_DT() As Nullable(Of DateTime)
		Get
			Invoiced_DT = m_Invoiced_DT
		End Get
		Set(value As Nullable(Of DateTime))
			m_Invoiced_DT = value
		End Set
	End Property
#End Region

End Class
