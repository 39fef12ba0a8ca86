' Holds the sixteen values of one inventory adjustment detail row as an editable object built on
' GalriVik.BaseBizDataObject, moving data to and from dtoV_InventoryAdjustDtlReport. Each value
' has three copies: the current field, an "Old" snapshot taken by BeginEdit and restored by
' CancelEdit, and an "Org" copy that AcceptChanges sets and the Original* properties read.
' LoadDataFromDto fills the current values through the property setters and then, by default,
' calls AcceptChanges so the Original* values match the load. GetDto and GetClone read the same
' values back out, and the setters raise NotifyPropertyChanged only when a value differs under
' their own rules.
Imports PosCommon
Partial Public Class V_InventoryAdjustDtlReport
	Inherits GalriVik.BaseBizDataObject

	''' <summary>
	''' Identifies this row across DTO round trips: LoadDataFromDto copies it from the DTO and
	''' GetDto writes it back, while GetClone gives the copy a fresh Guid.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Holds the DTO that was loaded most recently. GetDto replaces it with a newly built DTO on
	''' every call, so it always refers to whichever of the two happened last.
	''' </summary>
	Private m_Dto As dtoV_InventoryAdjustDtlReport


	''' <summary>
	''' Current values of the row. The public properties read and write these fields, and
	''' AcceptChanges and BeginEdit copy them into the Org and Old fields.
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


	''' <summary>
	''' Calls LoadNew and sets nothing else, so every value and every Original* value starts as
	''' Nothing.
	''' </summary>
	Public Sub New()
		LoadNew() ' Set this as New and changed
	End Sub

	''' <summary>
	''' Assigns the fields directly rather than through the setters, so no NotifyPropertyChanged is
	''' raised and LoadNew is not called. The Original* values stay Nothing until AcceptChanges
	''' runs.
	''' </summary>
	Public Sub New(nAmount As System.Nullable(Of Decimal), nQty_Nr As System.Nullable(Of Decimal), nDiff_Qty_NR As System.Nullable(Of Decimal), nVendor_Name_TX As String, nColor_Name_TX As String, nStyle_TX As String, nSize_TX As String, nItemNum As String, nName_TX As String, nRef_Adjust_CD As String, nref_adjust_name_tx As String, nDept_ID As System.Nullable(Of Decimal), ndept_name_tx As String, nWarehouse_ID As System.Nullable(Of Decimal), nWarehouse_Name_TX As String, nInventory_Adjust_DT As System.Nullable(Of DateTime))
		m_Amount = nAmount
		m_Qty_Nr = nQty_Nr
		m_Diff_Qty_NR = nDiff_Qty_NR
		m_Vendor_Name_TX = nVendor_Name_TX
		m_Color_Name_TX = nColor_Name_TX
		m_Style_TX = nStyle_TX
		m_Size_TX = nSize_TX
		m_ItemNum = nItemNum
		m_Name_TX = nName_TX
		m_Ref_Adjust_CD = nRef_Adjust_CD
		m_ref_adjust_name_tx = nref_adjust_name_tx
		m_Dept_ID = nDept_ID
		m_dept_name_tx = ndept_name_tx
		m_Warehouse_ID = nWarehouse_ID
		m_Warehouse_Name_TX = nWarehouse_Name_TX
		m_Inventory_Adjust_DT = nInventory_Adjust_DT
	End Sub

	''' <summary>
	''' Declared Friend so the collection class can set it without going through the property.
	''' CancelEdit uses it to remove a new row that was cancelled; while it is Nothing, that removal
	''' is skipped.
	''' </summary>
	Friend m_ParentList As V_InventoryAdjustDtlReportCollection
	Public Property ParentList() As V_InventoryAdjustDtlReportCollection
		Get
			Return m_ParentList
		End Get
		Set(value As V_InventoryAdjustDtlReportCollection)
			m_ParentList = value
		End Set
	End Property

	''' <summary>
	''' Copies every current value into its Org field before calling the base AcceptChanges. From
	''' then on the Original* properties return these values until the next AcceptChanges, which
	''' includes the one made by LoadDataFromDto when Accept is True.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgAmount = m_Amount
		m_OrgQty_Nr = m_Qty_Nr
		m_OrgDiff_Qty_NR = m_Diff_Qty_NR
		m_OrgVendor_Name_TX = m_Vendor_Name_TX
		m_OrgColor_Name_TX = m_Color_Name_TX
		m_OrgStyle_TX = m_Style_TX
		m_OrgSize_TX = m_Size_TX
		m_OrgItemNum = m_ItemNum
		m_OrgName_TX = m_Name_TX
		m_OrgRef_Adjust_CD = m_Ref_Adjust_CD
		m_Orgref_adjust_name_tx = m_ref_adjust_name_tx
		m_OrgDept_ID = m_Dept_ID
		m_Orgdept_name_tx = m_dept_name_tx
		m_OrgWarehouse_ID = m_Warehouse_ID
		m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
		m_OrgInventory_Adjust_DT = m_Inventory_Adjust_DT

		MyBase.AcceptChanges()
	End Sub


	''' <summary>
	''' Snapshot of the current values taken by BeginEdit. CancelEdit reads it, and nothing else in
	''' this class does.
	''' </summary>
	Private m_OldAmount As System.Nullable(Of Decimal)
	Private m_OldQty_Nr As System.Nullable(Of Decimal)
	Private m_OldDiff_Qty_NR As System.Nullable(Of Decimal)
	Private m_OldVendor_Name_TX As String
	Private m_OldColor_Name_TX As String
	Private m_OldStyle_TX As String
	Private m_OldSize_TX As String
	Private m_OldItemNum As String
	Private m_OldName_TX As String
	Private m_OldRef_Adjust_CD As String
	Private m_Oldref_adjust_name_tx As String
	Private m_OldDept_ID As System.Nullable(Of Decimal)
	Private m_Olddept_name_tx As String
	Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
	Private m_OldWarehouse_Name_TX As String
	Private m_OldInventory_Adjust_DT As System.Nullable(Of DateTime)
	''' <summary>
	''' Takes the snapshot only when no edit is open. With nested calls, BeginEdit, a change, then
	''' BeginEdit again, CancelEdit still restores the values from before the first call.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not m_Editing Then
			m_OldAmount = m_Amount
			m_OldQty_Nr = m_Qty_Nr
			m_OldDiff_Qty_NR = m_Diff_Qty_NR
			m_OldVendor_Name_TX = m_Vendor_Name_TX
			m_OldColor_Name_TX = m_Color_Name_TX
			m_OldStyle_TX = m_Style_TX
			m_OldSize_TX = m_Size_TX
			m_OldItemNum = m_ItemNum
			m_OldName_TX = m_Name_TX
			m_OldRef_Adjust_CD = m_Ref_Adjust_CD
			m_Oldref_adjust_name_tx = m_ref_adjust_name_tx
			m_OldDept_ID = m_Dept_ID
			m_Olddept_name_tx = m_dept_name_tx
			m_OldWarehouse_ID = m_Warehouse_ID
			m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
			m_OldInventory_Adjust_DT = m_Inventory_Adjust_DT
		End If
		m_Editing = True
	End Sub

	''' <summary>
	''' Restores the values from the BeginEdit snapshot by direct field assignment, so no change
	''' notifications are raised for the restored values. If no edit is open, the values are left as
	''' they are.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			m_Amount = m_OldAmount
			m_Qty_Nr = m_OldQty_Nr
			m_Diff_Qty_NR = m_OldDiff_Qty_NR
			m_Vendor_Name_TX = m_OldVendor_Name_TX
			m_Color_Name_TX = m_OldColor_Name_TX
			m_Style_TX = m_OldStyle_TX
			m_Size_TX = m_OldSize_TX
			m_ItemNum = m_OldItemNum
			m_Name_TX = m_OldName_TX
			m_Ref_Adjust_CD = m_OldRef_Adjust_CD
			m_ref_adjust_name_tx = m_Oldref_adjust_name_tx
			m_Dept_ID = m_OldDept_ID
			m_dept_name_tx = m_Olddept_name_tx
			m_Warehouse_ID = m_OldWarehouse_ID
			m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
			m_Inventory_Adjust_DT = m_OldInventory_Adjust_DT
		End If
		' Runs whether or not an edit was open. A row flagged m_NewObject that belongs to a parent
		' list is taken out of that list when it is cancelled.
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub

	''' <summary>
	''' A plain pass-through with no change check and no notification, unlike the data properties.
	''' </summary>
	Public Property DtoGUID As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property

	Public Property Amount() As System.Nullable(Of Decimal)
		Get
			Return m_Amount
		End Get
		Set(value As System.Nullable(Of Decimal))
			' Assigns and notifies in only three cases: Nothing to a value, a value to Nothing, or
			' two values that differ. Setting Nothing over Nothing does nothing. Decimal equality
			' ignores scale, so setting 1.00 when 1.0 is stored counts as equal, and the stored
			' 1.0 keeps its scale.
			If value.HasValue = True And m_Amount.HasValue = False Then
				m_Amount = value
				NotifyPropertyChanged("Amount")
			ElseIf m_Amount.HasValue = True And value.HasValue = False Then
				m_Amount = value
				NotifyPropertyChanged("Amount")
			ElseIf value.HasValue = True AndAlso m_Amount.HasValue = True Then
				' Both values have value
				If value.Equals(m_Amount) = False Then
					m_Amount = value
					NotifyPropertyChanged("Amount")
				End If
			End If
		End Set
	End Property
	''' <summary>
	''' Value as of the last AcceptChanges. It stays Nothing on an object that has never accepted
	''' changes.
	''' </summary>
	Private m_OrgAmount As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalAmount() As System.Nullable(Of Decimal)
		Get
			Return m_OrgAmount
		End Get
	End Property


	Public Property Qty_Nr() As System.Nullable(Of Decimal)
		Get
			Return m_Qty_Nr
		End Get
		Set(value As System.Nullable(Of Decimal))
			' Follows the same change rules as Amount: a notification is raised only on a move
			' between Nothing and a value, or between two unequal values.
			If value.HasValue = True And m_Qty_Nr.HasValue = False Then
				m_Qty_Nr = value
				NotifyPropertyChanged("Qty_Nr")
			ElseIf m_Qty_Nr.HasValue = True And value.HasValue = False Then
				m_Qty_Nr = value
				NotifyPropertyChanged("Qty_Nr")
			ElseIf value.HasValue = True AndAlso m_Qty_Nr.HasValue = True Then
				' Both values have value
				If value.Equals(m_Qty_Nr) = False Then
					m_Qty_Nr = value
					NotifyPropertyChanged("Qty_Nr")
				End If
			End If
		End Set
	End Property
	Private m_OrgQty_Nr As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalQty_Nr() As System.Nullable(Of Decimal)
		Get
			Return m_OrgQty_Nr
		End Get
	End Property


	Public Property Diff_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Diff_Qty_NR
		End Get
		Set(value As System.Nullable(Of Decimal))
			If value.HasValue = True And m_Diff_Qty_NR.HasValue = False Then
				m_Diff_Qty_NR = value
				NotifyPropertyChanged("Diff_Qty_NR")
			ElseIf m_Diff_Qty_NR.HasValue = True And value.HasValue = False Then
				m_Diff_Qty_NR = value
				NotifyPropertyChanged("Diff_Qty_NR")
			ElseIf value.HasValue = True AndAlso m_Diff_Qty_NR.HasValue = True Then
				' Both values have value
				If value.Equals(m_Diff_Qty_NR) = False Then
					m_Diff_Qty_NR = value
					NotifyPropertyChanged("Diff_Qty_NR")
				End If
			End If
		End Set
	End Property
	Private m_OrgDiff_Qty_NR As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalDiff_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_OrgDiff_Qty_NR
		End Get
	End Property


	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(value As String)
			' Nothing and the empty string are treated as the same, since each test uses
			' String.IsNullOrEmpty. If the field holds Nothing and "" is assigned, no branch
			' matches and the field keeps Nothing. If the field holds "A" and "" is assigned, the
			' second branch stores "" and notifies.
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
				m_Vendor_Name_TX = value
				NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf String.IsNullOrEmpty(m_Vendor_Name_TX) = False And String.IsNullOrEmpty(value) Then
				m_Vendor_Name_TX = value
				NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Vendor_Name_TX) = False Then
				' String.Equals compares ordinally and is case-sensitive, so changing "abc" to
				' "ABC" counts as a change and raises a notification.
				If value.Equals(m_Vendor_Name_TX) = False Then
					m_Vendor_Name_TX = value
					NotifyPropertyChanged("Vendor_Name_TX")
				End If
			End If
		End Set
	End Property
	Private m_OrgVendor_Name_TX As String
	Public ReadOnly Property OriginalVendor_Name_TX() As String
		Get
			Return m_OrgVendor_Name_TX
		End Get
	End Property


	Public Property Color_Name_TX() As String
		Get
			Return m_Color_Name_TX
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Color_Name_TX) Then
				m_Color_Name_TX = value
				NotifyPropertyChanged("Color_Name_TX")
			ElseIf String.IsNullOrEmpty(m_Color_Name_TX) = False And String.IsNullOrEmpty(value) Then
				m_Color_Name_TX = value
				NotifyPropertyChanged("Color_Name_TX")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Color_Name_TX) = False Then
				If value.Equals(m_Color_Name_TX) = False Then
					m_Color_Name_TX = value
					NotifyPropertyChanged("Color_Name_TX")
				End If
			End If
		End Set
	End Property
	Private m_OrgColor_Name_TX As String
	Public ReadOnly Property OriginalColor_Name_TX() As String
		Get
			Return m_OrgColor_Name_TX
		End Get
	End Property


	Public Property Style_TX() As String
		Get
			Return m_Style_TX
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Style_TX) Then
				m_Style_TX = value
				NotifyPropertyChanged("Style_TX")
			ElseIf String.IsNullOrEmpty(m_Style_TX) = False And String.IsNullOrEmpty(value) Then
				m_Style_TX = value
				NotifyPropertyChanged("Style_TX")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Style_TX) = False Then
				If value.Equals(m_Style_TX) = False Then
					m_Style_TX = value
					NotifyPropertyChanged("Style_TX")
				End If
			End If
		End Set
	End Property
	Private m_OrgStyle_TX As String
	Public ReadOnly Property OriginalStyle_TX() As String
		Get
			Return m_OrgStyle_TX
		End Get
	End Property


	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Size_TX) Then
				m_Size_TX = value
				NotifyPropertyChanged("Size_TX")
			ElseIf String.IsNullOrEmpty(m_Size_TX) = False And String.IsNullOrEmpty(value) Then
				m_Size_TX = value
				NotifyPropertyChanged("Size_TX")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Size_TX) = False Then
				If value.Equals(m_Size_TX) = False Then
					m_Size_TX = value
					NotifyPropertyChanged("Size_TX")
				End If
			End If
		End Set
	End Property
	Private m_OrgSize_TX As String
	Public ReadOnly Property OriginalSize_TX() As String
		Get
			Return m_OrgSize_TX
		End Get
	End Property


	Public Property ItemNum() As String
		Get
			Return m_ItemNum
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_ItemNum) Then
				m_ItemNum = value
				NotifyPropertyChanged("ItemNum")
			ElseIf String.IsNullOrEmpty(m_ItemNum) = False And String.IsNullOrEmpty(value) Then
				m_ItemNum = value
				NotifyPropertyChanged("ItemNum")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_ItemNum) = False Then
				If value.Equals(m_ItemNum) = False Then
					m_ItemNum = value
					NotifyPropertyChanged("ItemNum")
				End If
			End If
		End Set
	End Property
	Private m_OrgItemNum As String
	Public ReadOnly Property OriginalItemNum() As String
		Get
			Return m_OrgItemNum
		End Get
	End Property


	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(value) Then
				m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Name_TX) = False Then
				If value.Equals(m_Name_TX) = False Then
					m_Name_TX = value
					NotifyPropertyChanged("Name_TX")
				End If
			End If
		End Set
	End Property
	Private m_OrgName_TX As String
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property


	''' <summary>
	''' Ref_Adjust_CD and ref_adjust_name_tx are separate fields, each with its own setter, so
	''' setting one never updates the other.
	''' </summary>
	Public Property Ref_Adjust_CD() As String
		Get
			Return m_Ref_Adjust_CD
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Ref_Adjust_CD) Then
				m_Ref_Adjust_CD = value
				NotifyPropertyChanged("Ref_Adjust_CD")
			ElseIf String.IsNullOrEmpty(m_Ref_Adjust_CD) = False And String.IsNullOrEmpty(value) Then
				m_Ref_Adjust_CD = value
				NotifyPropertyChanged("Ref_Adjust_CD")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Ref_Adjust_CD) = False Then
				If value.Equals(m_Ref_Adjust_CD) = False Then
					m_Ref_Adjust_CD = value
					NotifyPropertyChanged("Ref_Adjust_CD")
				End If
			End If
		End Set
	End Property
	Private m_OrgRef_Adjust_CD As String
	Public ReadOnly Property OriginalRef_Adjust_CD() As String
		Get
			Return m_OrgRef_Adjust_CD
		End Get
	End Property


	Public Property ref_adjust_name_tx() As String
		Get
			Return m_ref_adjust_name_tx
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_ref_adjust_name_tx) Then
				m_ref_adjust_name_tx = value
				NotifyPropertyChanged("ref_adjust_name_tx")
			ElseIf String.IsNullOrEmpty(m_ref_adjust_name_tx) = False And String.IsNullOrEmpty(value) Then
				m_ref_adjust_name_tx = value
				NotifyPropertyChanged("ref_adjust_name_tx")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_ref_adjust_name_tx) = False Then
				If value.Equals(m_ref_adjust_name_tx) = False Then
					m_ref_adjust_name_tx = value
					NotifyPropertyChanged("ref_adjust_name_tx")
				End If
			End If
		End Set
	End Property
	Private m_Orgref_adjust_name_tx As String
	Public ReadOnly Property Originalref_adjust_name_tx() As String
		Get
			Return m_Orgref_adjust_name_tx
		End Get
	End Property


	''' <summary>
	''' Uses the same nullable rules as Amount. IDs compare by numeric value, so 5 and 5.0 count as
	''' equal and no notification is raised.
	''' </summary>
	Public Property Dept_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Dept_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			If value.HasValue = True And m_Dept_ID.HasValue = False Then
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID")
			ElseIf m_Dept_ID.HasValue = True And value.HasValue = False Then
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID")
			ElseIf value.HasValue = True AndAlso m_Dept_ID.HasValue = True Then
				' Both values have value
				If value.Equals(m_Dept_ID) = False Then
					m_Dept_ID = value
					NotifyPropertyChanged("Dept_ID")
				End If
			End If
		End Set
	End Property
	Private m_OrgDept_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgDept_ID
		End Get
	End Property


	Public Property dept_name_tx() As String
		Get
			Return m_dept_name_tx
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_dept_name_tx) Then
				m_dept_name_tx = value
				NotifyPropertyChanged("dept_name_tx")
			ElseIf String.IsNullOrEmpty(m_dept_name_tx) = False And String.IsNullOrEmpty(value) Then
				m_dept_name_tx = value
				NotifyPropertyChanged("dept_name_tx")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_dept_name_tx) = False Then
				If value.Equals(m_dept_name_tx) = False Then
					m_dept_name_tx = value
					NotifyPropertyChanged("dept_name_tx")
				End If
			End If
		End Set
	End Property
	Private m_Orgdept_name_tx As String
	Public ReadOnly Property Originaldept_name_tx() As String
		Get
			Return m_Orgdept_name_tx
		End Get
	End Property


	Public Property Warehouse_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Warehouse_ID
		End Get
		Set(value As System.Nullable(Of Decimal))
			If value.HasValue = True And m_Warehouse_ID.HasValue = False Then
				m_Warehouse_ID = value
				NotifyPropertyChanged("Warehouse_ID")
			ElseIf m_Warehouse_ID.HasValue = True And value.HasValue = False Then
				m_Warehouse_ID = value
				NotifyPropertyChanged("Warehouse_ID")
			ElseIf value.HasValue = True AndAlso m_Warehouse_ID.HasValue = True Then
				' Both values have value
				If value.Equals(m_Warehouse_ID) = False Then
					m_Warehouse_ID = value
					NotifyPropertyChanged("Warehouse_ID")
				End If
			End If
		End Set
	End Property
	Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgWarehouse_ID
		End Get
	End Property


	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
				m_Warehouse_Name_TX = value
				NotifyPropertyChanged("Warehouse_Name_TX")
			ElseIf String.IsNullOrEmpty(m_Warehouse_Name_TX) = False And String.IsNullOrEmpty(value) Then
				m_Warehouse_Name_TX = value
				NotifyPropertyChanged("Warehouse_Name_TX")
			ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Warehouse_Name_TX) = False Then
				If value.Equals(m_Warehouse_Name_TX) = False Then
					m_Warehouse_Name_TX = value
					NotifyPropertyChanged("Warehouse_Name_TX")
				End If
			End If
		End Set
	End Property
	Private m_OrgWarehouse_Name_TX As String
	Public ReadOnly Property OriginalWarehouse_Name_TX() As String
		Get
			Return m_OrgWarehouse_Name_TX
		End Get
	End Property


	''' <summary>
	''' Nullable(Of DateTime).Equals compares Ticks only and ignores Kind. A UTC value and a Local
	''' value with the same ticks therefore count as unchanged, and the stored Kind stays as it was.
	''' </summary>
	Public Property Inventory_Adjust_DT() As System.Nullable(Of DateTime)
		Get
			Return m_Inventory_Adjust_DT
		End Get
		Set(value As System.Nullable(Of DateTime))
			If value.HasValue = True And m_Inventory_Adjust_DT.HasValue = False Then
				m_Inventory_Adjust_DT = value
				NotifyPropertyChanged("Inventory_Adjust_DT")
			ElseIf m_Inventory_Adjust_DT.HasValue = True And value.HasValue = False Then
				m_Inventory_Adjust_DT = value
				NotifyPropertyChanged("Inventory_Adjust_DT")
			ElseIf value.HasValue = True AndAlso m_Inventory_Adjust_DT.HasValue = True Then
				' Both values have value
				If value.Equals(m_Inventory_Adjust_DT) = False Then
					m_Inventory_Adjust_DT = value
					NotifyPropertyChanged("Inventory_Adjust_DT")
				End If
			End If
		End Set
	End Property
	Private m_OrgInventory_Adjust_DT As System.Nullable(Of DateTime)
	Public ReadOnly Property OriginalInventory_Adjust_DT() As System.Nullable(Of DateTime)
		Get
			Return m_OrgInventory_Adjust_DT
		End Get
	End Property


	''' <summary>
	''' Returns Nothing because the row has no primary key value of its own.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Nothing
		End Get
	End Property

	''' <summary>
	''' Loads the DTO with Accept set to True, so the loaded values also become the Original*
	''' values.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_InventoryAdjustDtlReport)
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Keeps a reference to the DTO and copies IsDeleted and every value into this object. The
	''' value assignments sit between StartDataLoad and EndDataLoad.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_InventoryAdjustDtlReport, Accept As Boolean)
		StartDataLoad()

		m_Dto = dto

		DtoGUID = dto.DtoGUID

		IsDeleted = dto.IsDeleted
		' The assignments go through the setters, so their rules apply here too. If this object
		' holds Nothing and the DTO holds "", the field stays Nothing. A DTO value of Nothing does
		' replace a value that is already set.
		Amount = dto.Amount
		Qty_Nr = dto.Qty_Nr
		Diff_Qty_NR = dto.Diff_Qty_NR
		Vendor_Name_TX = dto.Vendor_Name_TX
		Color_Name_TX = dto.Color_Name_TX
		Style_TX = dto.Style_TX
		Size_TX = dto.Size_TX
		ItemNum = dto.ItemNum
		Name_TX = dto.Name_TX
		Ref_Adjust_CD = dto.Ref_Adjust_CD
		ref_adjust_name_tx = dto.ref_adjust_name_tx
		Dept_ID = dto.Dept_ID
		dept_name_tx = dto.dept_name_tx
		Warehouse_ID = dto.Warehouse_ID
		Warehouse_Name_TX = dto.Warehouse_Name_TX
		Inventory_Adjust_DT = dto.Inventory_Adjust_DT

		EndDataLoad()

		' Runs after EndDataLoad so that the Org fields take the values just loaded. When Accept
		' is False, the Original* values keep whatever they held before the load.
		If Accept Then
			AcceptChanges()
		End If

		' Runs after the row's own values have been loaded and, if requested, accepted.
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a new DTO on every call and stores it in m_Dto before filling it, then calls
	''' GetChildDtos and returns it.
	''' </summary>
	Public Function GetDto() As dtoV_InventoryAdjustDtlReport
		m_Dto = New dtoV_InventoryAdjustDtlReport()

		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' IsInserted takes priority over HasChanges. An inserted row that also has changes is sent
		' with only IsInserted set, and HasChanges is left at the DTO's default.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If

		m_Dto.Amount = Amount
		m_Dto.Qty_Nr = Qty_Nr
		m_Dto.Diff_Qty_NR = Diff_Qty_NR
		m_Dto.Vendor_Name_TX = Vendor_Name_TX
		m_Dto.Color_Name_TX = Color_Name_TX
		m_Dto.Style_TX = Style_TX
		m_Dto.Size_TX = Size_TX
		m_Dto.ItemNum = ItemNum
		m_Dto.Name_TX = Name_TX
		m_Dto.Ref_Adjust_CD = Ref_Adjust_CD
		m_Dto.ref_adjust_name_tx = ref_adjust_name_tx
		m_Dto.Dept_ID = Dept_ID
		m_Dto.dept_name_tx = dept_name_tx
		m_Dto.Warehouse_ID = Warehouse_ID
		m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
		m_Dto.Inventory_Adjust_DT = Inventory_Adjust_DT

		' Runs after all of the row's values have been copied into m_Dto.
		GetChildDtos()

		Return m_Dto
	End Function

	''' <summary>
	''' Creates the copy through the default constructor, so LoadNew runs on it. The copy gets a new
	''' DtoGUID, and its ParentList, IsDeleted and Original* values are not carried over.
	''' </summary>
	Public Function GetClone() As V_InventoryAdjustDtlReport
		' The values pass through the setters of the new object, whose fields start as Nothing.
		' Where the source holds "", the setter matches no branch, so the clone holds Nothing in
		' that field.
		Return New V_InventoryAdjustDtlReport() With { _
		 .DtoGUID = System.Guid.NewGuid(), _
		 .Amount = Amount, _
		 .Qty_Nr = Qty_Nr, _
		 .Diff_Qty_NR = Diff_Qty_NR, _
		 .Vendor_Name_TX = Vendor_Name_TX, _
		 .Color_Name_TX = Color_Name_TX, _
		 .Style_TX = Style_TX, _
		 .Size_TX = Size_TX, _
		 .ItemNum = ItemNum, _
		 .Name_TX = Name_TX, _
		 .Ref_Adjust_CD = Ref_Adjust_CD, _
		 .ref_adjust_name_tx = ref_adjust_name_tx, _
		 .Dept_ID = Dept_ID, _
		 .dept_name_tx = dept_name_tx, _
		 .Warehouse_ID = Warehouse_ID, _
		 .Warehouse_Name_TX = Warehouse_Name_TX, _
		 .Inventory_Adjust_DT = Inventory_Adjust_DT _
		 }
	End Function


End Class
