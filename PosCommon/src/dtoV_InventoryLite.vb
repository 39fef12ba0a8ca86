''' <summary>
'''  Parameter object for one [dbo].[vV_InventoryLite] row
''' </summary>
<Serializable()> _
Public Class dtoV_InventoryLite
#Region "Property Variables"

	''' <summary>
	''' Every field starts as Nothing until a loader sets it, so a column that was never loaded
	''' looks the same as one that was DBNull. The Serializable attribute puts these private field
	''' names into the serialized form, so renaming one breaks reading data serialized before the
	''' rename.
	''' </summary>
	Private m_Qty_Available_NR As Nullable(Of Decimal)
	Private m_Location_ID As Nullable(Of Decimal)
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Total_Cost_NR As Nullable(Of Decimal)
	Private m_First_Receive_DT As Nullable(Of DateTime)
	Private m_Last_Receive_DT As Nullable(Of DateTime)
	Private m_Product_Exp_DT As Nullable(Of DateTime)
	Private m_Location_Name_TX As String
	Private m_Warehouse_ID As Nullable(Of Decimal)
	Private m_Warehouse_Name_TX As String
	Private m_Dept_ID As Nullable(Of Decimal)
	Private m_Dept_Name_TX As String
	Private m_Category_ID As Nullable(Of Decimal)
	Private m_Category_Name_TX As String
	Private m_Sub_Category_ID As Nullable(Of Decimal)
	Private m_Sub_Category_Name_TX As String
	

#Region "Standard Property Variables"
	''' <summary>
	''' This class never generates DtoGUID. A caller must assign it if rows need telling apart. The
	''' three flags start False.
	''' </summary>
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean
#End Region

#End Region

#Region "Matching dbo.vV_InventoryLite Table Properties"

#Region "Standard Dto Properties (such as GUID, IsInserted, IsDeleted, HasChanges, etc.)"
	''' <summary>
	''' Each view class declares these four standard properties again, with no shared base type or
	''' interface. Code that handles them generically has to deal with each type separately.
	''' </summary>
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
		Set(ByVal Value As Boolean)
			m_IsInserted = Value
		End Set
	End Property
	''' <summary>
	''' No column setter touches this flag. A caller that edits a column must set HasChanges itself,
	''' or the edit goes unflagged.
	''' </summary>
	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal Value As Boolean)
			m_HasChanges = Value
		End Set
	End Property
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal Value As Boolean)
			m_IsDeleted = Value
		End Set
	End Property
#End Region

#Region "Columns in dbo.vV_InventoryLite"
	''' <summary>
	''' Database does not require [Qty_Available_NR] to have a value (allows DBNull)
	''' </summary>
	Public Property Qty_Available_NR() As Nullable(Of Decimal)
		Get
			Return m_Qty_Available_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Arithmetic with a Nothing operand gives Nothing, not zero: 5D times a Nothing
			' Total_Cost_NR is Nothing. Use GetValueOrDefault where zero is meant.
			m_Qty_Available_NR = Value
		End Set
	End Property
	''' <summary>
	''' Database requires [Location_ID] to have a value
	''' </summary>
	Public Property Location_ID() As Nullable(Of Decimal)
		Get
			Return m_Location_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' The setter accepts Nothing even though the column is required, and this class checks
			' nothing. Test HasValue before using the ID.
			m_Location_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database requires [Item_ID] to have a value
	''' </summary>
	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			Return m_Item_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Item_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Total_Cost_NR] to have a value (allows DBNull)
	''' </summary>
	Public Property Total_Cost_NR() As Nullable(Of Decimal)
		Get
			Return m_Total_Cost_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Total_Cost_NR = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [First_Receive_DT] to have a value (allows DBNull)
	''' </summary>
	Public Property First_Receive_DT() As Nullable(Of DateTime)
		Get
			' First_Receive_DT and Last_Receive_DT are independent fields. Nothing here keeps the
			' first at or before the last, and either may be Nothing alone.
			Return m_First_Receive_DT
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			m_First_Receive_DT = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Last_Receive_DT] to have a value (allows DBNull)
	''' </summary>
	Public Property Last_Receive_DT() As Nullable(Of DateTime)
		Get
			Return m_Last_Receive_DT
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			m_Last_Receive_DT = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Product_Exp_DT] to have a value (allows DBNull)
	''' </summary>
	Public Property Product_Exp_DT() As Nullable(Of DateTime)
		Get
			Return m_Product_Exp_DT
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			m_Product_Exp_DT = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Location_Name_TX] to have a value (allows DBNull)
	''' </summary>
	Public Property Location_Name_TX() As String
		Get
			Return m_Location_Name_TX
		End Get
		Set(ByVal Value As String)
			m_Location_Name_TX = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Warehouse_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Warehouse_ID() As Nullable(Of Decimal)
		Get
			' Comparing two nullable IDs with = gives Nothing, not False, when either side lacks a
			' value, and an If treats that as False. Two rows with no Warehouse_ID therefore never
			' compare equal.
			Return m_Warehouse_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Warehouse_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Warehouse_Name_TX] to have a value (allows DBNull)
	''' </summary>
	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(ByVal Value As String)
			m_Warehouse_Name_TX = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Dept_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Dept_ID() As Nullable(Of Decimal)
		Get
			Return m_Dept_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Dept_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Dept_Name_TX] to have a value (allows DBNull)
	''' </summary>
	Public Property Dept_Name_TX() As String
		Get
			Return m_Dept_Name_TX
		End Get
		Set(ByVal Value As String)
			m_Dept_Name_TX = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Category_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Category_ID() As Nullable(Of Decimal)
		Get
			Return m_Category_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Category_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Category_Name_TX] to have a value (allows DBNull)
	''' </summary>
	Public Property Category_Name_TX() As String
		Get
			Return m_Category_Name_TX
		End Get
		Set(ByVal Value As String)
			m_Category_Name_TX = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Sub_Category_ID] to have a value (allows DBNull)
	''' </summary>
	Public Property Sub_Category_ID() As Nullable(Of Decimal)
		Get
			Return m_Sub_Category_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			m_Sub_Category_ID = Value
		End Set
	End Property
	''' <summary>
	''' Database does not require [Sub_Category_Name_TX] to have a value (allows DBNull)
	''' </summary>
	Public Property Sub_Category_Name_TX() As String
		Get
			Return m_Sub_Category_Name_TX
		End Get
		Set(ByVal Value As String)
			m_Sub_Category_Name_TX = Value
		End Set
	End Property
#End Region

#End Region

End Class
