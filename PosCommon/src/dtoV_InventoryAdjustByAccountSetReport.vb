''' <summary>
''' Holds one row of an inventory adjustment report grouped by account set as a serializable set of
''' properties, each a plain Get/Set over its own field. Nothing is summed or derived inside the
''' class. The bookkeeping members DtoGUID, IsInserted, HasChanges and IsDeleted are carried but
''' never set here.
''' </summary>
<Serializable()> _
Public Class dtoV_InventoryAdjustByAccountSetReport
#Region " Public Properties "

	''' <summary>
	''' Instance identity that is set only by the creating code.
	''' </summary>
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property
	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(value As Boolean)
			m_IsInserted = value
		End Set
	End Property
	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(value As Boolean)
			m_HasChanges = value
		End Set
	End Property
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(value As Boolean)
			m_IsDeleted = value
		End Set
	End Property
	''' <summary>
	''' The warehouse id and name are stored separately and never looked up from each other.
	''' </summary>
	Public Property Warehouse_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Warehouse_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Warehouse_ID = value
		End Set
	End Property
	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(value As String)
			m_Warehouse_Name_TX = value
		End Set
	End Property
	Public Property Inventory_Adjust_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Inventory_Adjust_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Inventory_Adjust_DT = value
		End Set
	End Property
	''' <summary>
	''' Account_Set_ID, Accounting_Account_ID and their name texts are independent fields. Changing
	''' an id leaves its text unchanged.
	''' </summary>
	Public Property Account_Set_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Account_Set_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Account_Set_ID = value
		End Set
	End Property
	Public Property Account_Name_TX() As String
		Get
			Return m_Account_Name_TX
		End Get
		Set(value As String)
			m_Account_Name_TX = value
		End Set
	End Property
	Public Property Accounting_Account_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Accounting_Account_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Accounting_Account_ID = value
		End Set
	End Property
	Public Property Accounting_Item_TX() As String
		Get
			Return m_Accounting_Item_TX
		End Get
		Set(value As String)
			m_Accounting_Item_TX = value
		End Set
	End Property
	''' <summary>
	''' A String code, unlike the numeric Accounting_Account_ID, and not derived from it.
	''' </summary>
	Public Property Ref_Accounting_Account_CD() As String
		Get
			Return m_Ref_Accounting_Account_CD
		End Get
		Set(value As String)
			m_Ref_Accounting_Account_CD = value
		End Set
	End Property
	''' <summary>
	''' When rows are totalled in Visual Basic, adding a Nothing Amnt_Nr gives Nothing. For example,
	''' 10 plus Nothing is Nothing, so use GetValueOrDefault when a missing amount should count as
	''' zero.
	''' </summary>
	Public Property Amnt_Nr() As System.Nullable(Of Decimal)
		Get
			Return m_Amnt_Nr
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Amnt_Nr = value
		End Set
	End Property
#End Region
#Region " Private Fields "

	''' <summary>
	''' Backing fields written by field-based serialization. Renaming one alters the serialized
	''' form.
	''' </summary>
	Private m_Warehouse_ID As System.Nullable(Of Decimal)
	Private m_Warehouse_Name_TX As String
	Private m_Inventory_Adjust_DT As System.Nullable(Of DateTime)
	Private m_Account_Set_ID As System.Nullable(Of Decimal)
	Private m_Account_Name_TX As String
	Private m_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_Accounting_Item_TX As String
	Private m_Ref_Accounting_Account_CD As String
	Private m_Amnt_Nr As System.Nullable(Of Decimal)
#End Region
#Region " DTO Infrastructure "

	''' <summary>
	''' The bookkeeping fields are serialized with the row data.
	''' </summary>
	Private m_DtoGUID As System.Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

#End Region
End Class
