''' <summary>
''' Holds one line of an inventory activity report for an item and warehouse as a serializable set
''' of properties, each a plain Get/Set over its own field. The class keeps no totals and derives
''' nothing. The DtoGUID, IsInserted, HasChanges and IsDeleted members are carried like those on the
''' other row classes, and no code here sets them.
''' </summary>
<Serializable()> _
Public Class dtoV_InventoryActivityReport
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
	''' <summary>
	''' Independent flags that start False. No setter in this class changes them.
	''' </summary>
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
	''' Qty_IN_NR and Qty_Out_Nr are separate nullable values with no net figure kept. A line with 5
	''' in and 2 out gives a net of 3 only if the caller subtracts. In Visual Basic, subtracting
	''' when either side is Nothing yields Nothing.
	''' </summary>
	Public Property Qty_IN_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Qty_IN_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Qty_IN_NR = value
		End Set
	End Property
	Public Property Qty_Out_Nr() As System.Nullable(Of Decimal)
		Get
			Return m_Qty_Out_Nr
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Qty_Out_Nr = value
		End Set
	End Property
	Public Property Cost_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Cost_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Cost_NR = value
		End Set
	End Property
	''' <summary>
	''' Nullable date stored as assigned, with no time zone conversion.
	''' </summary>
	Public Property dt() As System.Nullable(Of DateTime)
		Get
			Return m_dt
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_dt = value
		End Set
	End Property
	Public Property descrip() As String
		Get
			Return m_descrip
		End Get
		Set(value As String)
			m_descrip = value
		End Set
	End Property
	''' <summary>
	''' The action and descrip texts accept any string. The class does not restrict them to a fixed
	''' set.
	''' </summary>
	Public Property action() As String
		Get
			Return m_action
		End Get
		Set(value As String)
			m_action = value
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
	Public Property Location_Name_TX() As String
		Get
			Return m_Location_Name_TX
		End Get
		Set(value As String)
			m_Location_Name_TX = value
		End Set
	End Property
	Public Property Item_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Item_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Item_ID = value
		End Set
	End Property
	''' <summary>
	''' Warehouse_ID and Warehouse_Name_TX are stored independently, as are Item_ID and Name_TX.
	''' </summary>
	Public Property Warehouse_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Warehouse_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Warehouse_ID = value
		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(value As String)
			m_Name_TX = value
		End Set
	End Property
	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(value As String)
			m_Size_TX = value
		End Set
	End Property
	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(value As String)
			m_Vendor_Name_TX = value
		End Set
	End Property
	Public Property Style_TX() As String
		Get
			Return m_Style_TX
		End Get
		Set(value As String)
			m_Style_TX = value
		End Set
	End Property
	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(value As String)
			m_UPC_TX = value
		End Set
	End Property
#End Region
#Region " Private Fields "

	''' <summary>
	''' Backing fields written by field-based serialization. Renaming one alters the serialized
	''' form.
	''' </summary>
	Private m_Qty_IN_NR As System.Nullable(Of Decimal)
	Private m_Qty_Out_Nr As System.Nullable(Of Decimal)
	Private m_Cost_NR As System.Nullable(Of Decimal)
	Private m_dt As System.Nullable(Of DateTime)
	Private m_descrip As String
	Private m_action As String
	Private m_Warehouse_Name_TX As String
	Private m_Location_Name_TX As String
	Private m_Item_ID As System.Nullable(Of Decimal)
	Private m_Warehouse_ID As System.Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Size_TX As String
	Private m_Vendor_Name_TX As String
	Private m_Style_TX As String
	Private m_UPC_TX As String
#End Region
#Region " DTO Infrastructure "

	Private m_DtoGUID As System.Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

#End Region
End Class
