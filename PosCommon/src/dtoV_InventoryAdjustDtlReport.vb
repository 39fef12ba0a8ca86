''' <summary>
''' Holds one detail line of an inventory adjustment report as a serializable set of properties,
''' each a plain Get/Set over its own private field. Item description, adjustment reason, department
''' and warehouse columns sit side by side without any lookup or calculation between them. The
''' DtoGUID, IsInserted, HasChanges and IsDeleted members follow the same pattern as the other row
''' classes and are never set from inside this class.
''' </summary>
<Serializable()> _
Public Class dtoV_InventoryAdjustDtlReport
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
	''' Flags that start False and are independent of each other and of every column.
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
	''' Amount, Qty_Nr and Diff_Qty_NR are each stored as given. None is computed from another, so a
	''' Qty_Nr of 4 with a Diff_Qty_NR of -1 implies nothing about Amount.
	''' </summary>
	Public Property Amount() As System.Nullable(Of Decimal)
		Get
			Return m_Amount
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Amount = value
		End Set
	End Property
	Public Property Qty_Nr() As System.Nullable(Of Decimal)
		Get
			Return m_Qty_Nr
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Qty_Nr = value
		End Set
	End Property
	Public Property Diff_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Diff_Qty_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Diff_Qty_NR = value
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
	Public Property Color_Name_TX() As String
		Get
			Return m_Color_Name_TX
		End Get
		Set(value As String)
			m_Color_Name_TX = value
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
	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(value As String)
			m_Size_TX = value
		End Set
	End Property
	''' <summary>
	''' ItemNum is a String, so item numbers keep any leading zeros or letters as assigned.
	''' </summary>
	Public Property ItemNum() As String
		Get
			Return m_ItemNum
		End Get
		Set(value As String)
			m_ItemNum = value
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
	''' <summary>
	''' Ref_Adjust_CD and ref_adjust_name_tx are separate fields. Setting the code does not fill in
	''' the name.
	''' </summary>
	Public Property Ref_Adjust_CD() As String
		Get
			Return m_Ref_Adjust_CD
		End Get
		Set(value As String)
			m_Ref_Adjust_CD = value
		End Set
	End Property
	Public Property ref_adjust_name_tx() As String
		Get
			Return m_ref_adjust_name_tx
		End Get
		Set(value As String)
			m_ref_adjust_name_tx = value
		End Set
	End Property
	''' <summary>
	''' Dept_ID and dept_name_tx, like Warehouse_ID and Warehouse_Name_TX, are not synchronised by
	''' this class.
	''' </summary>
	Public Property Dept_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Dept_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			m_Dept_ID = value
		End Set
	End Property
	Public Property dept_name_tx() As String
		Get
			Return m_dept_name_tx
		End Get
		Set(value As String)
			m_dept_name_tx = value
		End Set
	End Property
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
	''' <summary>
	''' Nullable date stored as assigned, with no time zone conversion.
	''' </summary>
	Public Property Inventory_Adjust_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Inventory_Adjust_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			m_Inventory_Adjust_DT = value
		End Set
	End Property
#End Region
#Region " Private Fields "

	''' <summary>
	''' Backing fields written by field-based serialization. Renaming one alters the serialized
	''' form.
	''' </summary>
	Private m_Amount As System.Nullable(Of Decimal)
	Private m_Qty_Nr As System.Nullable(Of Decimal)
	Private m_Diff_Qty_NR As System.Nullable(Of Decimal)
	Private m_Vendor_Name_TX As String
	Private m_Color_Name_TX As String
	Private m_Style_TX As String
	Private m_Size_TX As String
	Private m_ItemNum As String
	Private m_Name_TX As String
	Private m_Ref_Adjust_CD As String
	Private m_ref_adjust_name_tx As String
	Private m_Dept_ID As System.Nullable(Of Decimal)
	Private m_dept_name_tx As String
	Private m_Warehouse_ID As System.Nullable(Of Decimal)
	Private m_Warehouse_Name_TX As String
	Private m_Inventory_Adjust_DT As System.Nullable(Of DateTime)
#End Region
#Region " DTO Infrastructure "

	''' <summary>
	''' The bookkeeping fields are serialized along with the detail columns.
	''' </summary>
	Private m_DtoGUID As System.Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

#End Region
End Class
