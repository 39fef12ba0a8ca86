' Holds inventory values for one item: identifiers for the item and for what it is filed under,
' the matching name texts, and an amount and a quantity. Each value sits behind a property that
' stores and returns it unchanged. Unlike dtoV_Reg, it has no audit stamps and no OriginalMod_DT,
' only the DtoGUID, IsInserted, HasChanges and IsDeleted members. Nothing in the class computes,
' looks up or validates a value.
Option Strict Off
Option Explicit On

''' <summary>
''' Serializable with no custom code, so a field-based formatter writes and restores every private
''' field, the state members included.
''' </summary>
<Serializable()> Public Class dtoV_ReportInventoryValueByItem
	Private m_Item_ID As decimal?
	Private m_Category_ID As decimal?
	Private m_Name_TX As String
	Private m_Mfg_ID As decimal?
	''' <summary>
	''' Decimal? despite the _CD suffix; Unit_Name_TX is a separate String, and the class never
	''' fills one from the other.
	''' </summary>
	Private m_Ref_Unit_CD As decimal?
	Private m_Size_TX As String
	Private m_Style_TX As String
	Private m_Sub_Category_ID As decimal?
	Private m_Dept_ID As decimal?
	''' <summary>
	''' Category, Dept and Sub_Category are text kept beside their numeric IDs. Setting an ID leaves
	''' its text unchanged, so each pair agrees only if the code filling the object sets both.
	''' </summary>
	Private m_Category As String
	Private m_Dept As String
	''' <summary>
	''' No per-unit value is derived here. A caller dividing Amnt_NR by Qty_Nr gets 12.5 for 50 and
	''' 4, gets Nothing if either is Nothing, and gets a DivideByZeroException when Qty_Nr is 0.
	''' </summary>
	Private m_Amnt_NR As decimal?
	Private m_Qty_Nr As decimal?
	Private m_Sub_Category As String
	Private m_Unit_Name_TX As String
	''' <summary>
	''' Nullable like the other IDs, so an unset warehouse reads as Nothing rather than 0.
	''' </summary>
	Private m_Warehouse_ID As decimal?
	Private m_Warehouse_Name_TX As String
	Private m_Mfg_Name_Tx As String
	''' <summary>
	''' Text, so leading zeros and any characters are kept as given; no length or check-digit test
	''' is made.
	''' </summary>
	Private m_UPC_TX As String
	Private m_Vendor_ID As decimal?
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	''' <summary>
	''' Not raised by any setter; editing Amnt_NR or any other property leaves it as it was.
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
	Public Property Item_ID() As decimal?
		Get
			Return m_Item_ID
		End Get
		Set(ByVal value As decimal?)
			m_Item_ID = value
		End Set
	End Property
	Public Property Category_ID() As decimal?
		Get
			Return m_Category_ID
		End Get
		Set(ByVal value As decimal?)
			m_Category_ID = value
		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)
			m_Name_TX = value
		End Set
	End Property
	Public Property Mfg_ID() As decimal?
		Get
			Return m_Mfg_ID
		End Get
		Set(ByVal value As decimal?)
			m_Mfg_ID = value
		End Set
	End Property
	Public Property Ref_Unit_CD() As decimal?
		Get
			Return m_Ref_Unit_CD
		End Get
		Set(ByVal value As decimal?)
			m_Ref_Unit_CD = value
		End Set
	End Property
	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(ByVal value As String)
			m_Size_TX = value
		End Set
	End Property
	Public Property Style_TX() As String
		Get
			Return m_Style_TX
		End Get
		Set(ByVal value As String)
			m_Style_TX = value
		End Set
	End Property
	Public Property Sub_Category_ID() As decimal?
		Get
			Return m_Sub_Category_ID
		End Get
		Set(ByVal value As decimal?)
			m_Sub_Category_ID = value
		End Set
	End Property
	Public Property Dept_ID() As decimal?
		Get
			Return m_Dept_ID
		End Get
		Set(ByVal value As decimal?)
			m_Dept_ID = value
		End Set
	End Property
	Public Property Category() As String
		Get
			Return m_Category
		End Get
		Set(ByVal value As String)
			m_Category = value
		End Set
	End Property
	Public Property Dept() As String
		Get
			Return m_Dept
		End Get
		Set(ByVal value As String)
			m_Dept = value
		End Set
	End Property
	Public Property Amnt_NR() As decimal?
		Get
			Return m_Amnt_NR
		End Get
		Set(ByVal value As decimal?)
			m_Amnt_NR = value
		End Set
	End Property
	Public Property Qty_Nr() As decimal?
		Get
			Return m_Qty_Nr
		End Get
		Set(ByVal value As decimal?)
			m_Qty_Nr = value
		End Set
	End Property
	Public Property Sub_Category() As String
		Get
			Return m_Sub_Category
		End Get
		Set(ByVal value As String)
			m_Sub_Category = value
		End Set
	End Property
	Public Property Unit_Name_TX() As String
		Get
			Return m_Unit_Name_TX
		End Get
		Set(ByVal value As String)
			m_Unit_Name_TX = value
		End Set
	End Property
	Public Property Warehouse_ID() As decimal?
		Get
			Return m_Warehouse_ID
		End Get
		Set(ByVal value As decimal?)
			m_Warehouse_ID = value
		End Set
	End Property
	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(ByVal value As String)
			m_Warehouse_Name_TX = value
		End Set
	End Property
	Public Property Mfg_Name_Tx() As String
		Get
			Return m_Mfg_Name_Tx
		End Get
		Set(ByVal value As String)
			m_Mfg_Name_Tx = value
		End Set
	End Property
	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(ByVal value As String)
			m_UPC_TX = value
		End Set
	End Property
	''' <summary>
	''' Stored alone: unlike the warehouse and manufacturer IDs, which have matching name
	''' properties, no vendor name member exists here.
	''' </summary>
	Public Property Vendor_ID() As decimal?
		Get
			Return m_Vendor_ID
		End Get
		Set(ByVal value As decimal?)
			m_Vendor_ID = value
		End Set
	End Property
End Class
