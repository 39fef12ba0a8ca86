' Holds one local PO detail line as a change-tracked object built on BaseBizDataObject, with three
' parallel copies of its thirty fields. The properties read and write the current values, and
' their setters raise NotifyPropertyChanged only when a value really changes. BeginEdit saves the
' current values into the Old fields and CancelEdit restores them from there. AcceptChanges copies
' the current values into the Org fields that the Original* properties expose. Setting ParentList
' copies the collection's two database connections onto the object, CancelEdit takes a new object
' out of that list, and PkId reports the string Local_PO_Dtl_ID.
Imports GalriVik


''' <summary>
''' Gets change notification, the edit-state flags m_Editing and m_NewObject, and connection
''' handling from BaseBizDataObject. This class supplies the field sets and the field-by-field copy
''' steps those routines work on.
''' </summary>
Public Class LocalPODtl
	Inherits BaseBizDataObject

#Region " Class Member Declarations "
	''' <summary>
	''' Current values, which the public properties read and write. Numeric and date columns are
	''' Nullable, so Nothing means no value. Text columns can hold Nothing or an empty string, and
	''' the setters treat the two as the same.
	''' </summary>
	Private m_PO_Dtl_ID, m_PO_ID, m_Item_ID As Nullable(Of Decimal), m_Vendor_PartNo_TX, m_Item_Desc_TX As String, m_Warehouse_ID, m_Qty_NR, m_Cost_NR As Nullable(Of Decimal), m_Comments_TX As String, m_Creat_DT As Nullable(Of DateTime), m_Creat_BY As String, m_Mod_DT As Nullable(Of DateTime), m_Mod_BY, m_Activ_YN As String, m_Case_Qty_NR, m_Case_Cost_NR, m_Case_NR As Nullable(Of Decimal), m_Local_PO_Dtl_ID, m_Updated_YN, m_Discontinued_YN, m_Ref_Item_CD, m_Category_Name_Tx, m_Dept_Name_Tx, m_Color_Name_TX, m_ItemNum, m_Style_TX, m_Size_TX, m_Vendor_Name_TX As String, m_Mfg_ID As Nullable(Of Decimal), m_Local_PO_ID As String
	''' <summary>
	''' Edit snapshot, filled by BeginEdit and copied back by CancelEdit. Outside an edit these hold
	''' whatever the last BeginEdit captured, or Nothing if BeginEdit never ran, so they do not
	''' reliably show the current data.
	''' </summary>
	Private m_OldPO_Dtl_ID, m_OldPO_ID, m_OldItem_ID As Nullable(Of Decimal), m_OldVendor_PartNo_TX, m_OldItem_Desc_TX As String, m_OldWarehouse_ID, m_OldQty_NR, m_OldCost_NR As Nullable(Of Decimal), m_OldComments_TX As String, m_OldCreat_DT As Nullable(Of DateTime), m_OldCreat_BY As String, m_OldMod_DT As Nullable(Of DateTime), m_OldMod_BY, m_OldActiv_YN As String, m_OldCase_Qty_NR, m_OldCase_Cost_NR, m_OldCase_NR As Nullable(Of Decimal), m_OldLocal_PO_Dtl_ID, m_OldUpdated_YN, m_OldDiscontinued_YN, m_OldRef_Item_CD, m_OldCategory_Name_Tx, m_OldDept_Name_Tx, m_OldColor_Name_TX, m_OldItemNum, m_OldStyle_TX, m_OldSize_TX, m_OldVendor_Name_TX As String, m_OldMfg_ID As Nullable(Of Decimal), m_OldLocal_PO_ID As String
	''' <summary>
	''' Accepted baseline, written only by AcceptChanges and read by the Original* properties. The
	''' parameterized constructor does not fill it, so every Original* property returns Nothing
	''' until AcceptChanges runs.
	''' </summary>
	Private m_OrgPO_Dtl_ID, m_OrgPO_ID, m_OrgItem_ID As Nullable(Of Decimal), m_OrgVendor_PartNo_TX, m_OrgItem_Desc_TX As String, m_OrgWarehouse_ID, m_OrgQty_NR, m_OrgCost_NR As Nullable(Of Decimal), m_OrgComments_TX As String, m_OrgCreat_DT As Nullable(Of DateTime), m_OrgCreat_BY As String, m_OrgMod_DT As Nullable(Of DateTime), m_OrgMod_BY, m_OrgActiv_YN As String, m_OrgCase_Qty_NR, m_OrgCase_Cost_NR, m_OrgCase_NR As Nullable(Of Decimal), m_OrgLocal_PO_Dtl_ID, m_OrgUpdated_YN, m_OrgDiscontinued_YN, m_OrgRef_Item_CD, m_OrgCategory_Name_Tx, m_OrgDept_Name_Tx, m_OrgColor_Name_TX, m_OrgItemNum, m_OrgStyle_TX, m_OrgSize_TX, m_OrgVendor_Name_TX As String, m_OrgMfg_ID As Nullable(Of Decimal), m_OrgLocal_PO_ID As String

#End Region

#Region " New Factory Defaults "
	''' <summary>
	''' Sets the defaults through the properties rather than the fields, so each one raises
	''' NotifyPropertyChanged if it differs from the value already held. All other fields keep what
	''' they had.
	''' </summary>
	Public Overrides Sub LoadDefaults()
		Me.Updated_YN = "N"
		Me.Activ_YN = "Y"
	End Sub

	''' <summary>
	''' Combined value for display only. It raises no change notification of its own, so a binding
	''' to it is not told when Dept_Name_Tx or Category_Name_Tx changes.
	''' </summary>
	Public ReadOnly Property DeptAndCategory As String
		Get
			' The & operator treats Nothing as an empty string, so no null check is needed. Dept
			' "Shoes" and Category "Boots" give "Shoes", CR, LF, "Boots". If both are Nothing the
			' result is just the two-character line break.
			Return Me.Dept_Name_Tx & vbCrLf & Me.Category_Name_Tx
		End Get
	End Property
#End Region

#Region " Object Life Cycle Routines "
	''' <summary>
	''' Leaves setup to the base class's LoadNew, so the field values right after construction
	''' depend on that routine.
	''' </summary>
	Public Sub New()
		Me.LoadNew()
	End Sub

	''' <summary>
	''' Loads a row straight into the current fields. Because it writes fields rather than
	''' properties, it raises no change notifications, does not call LoadNew and does not apply the
	''' LoadDefaults values. The Old and Org sets stay Nothing, so the Original* values stay Nothing
	''' until AcceptChanges is called.
	''' </summary>
	Public Sub New(ByVal nPO_Dtl_ID As Nullable(Of Decimal), ByVal nPO_ID As Nullable(Of Decimal), ByVal nItem_ID As Nullable(Of Decimal), ByVal nVendor_PartNo_TX As String, ByVal nItem_Desc_TX As String, ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nQty_NR As Nullable(Of Decimal), ByVal nCost_NR As Nullable(Of Decimal), ByVal nComments_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nCase_Qty_NR As Nullable(Of Decimal), ByVal nCase_Cost_NR As Nullable(Of Decimal), ByVal nCase_NR As Nullable(Of Decimal), ByVal nLocal_PO_Dtl_ID As String, ByVal nUpdated_YN As String, ByVal nDiscontinued_YN As String, ByVal nRef_Item_CD As String, ByVal nCategory_Name_Tx As String, ByVal nDept_Name_Tx As String, ByVal nColor_Name_TX As String, ByVal nItemNum As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nVendor_Name_TX As String, ByVal nMfg_ID As Nullable(Of Decimal), ByVal nLocal_PO_ID As String)
		Me.m_PO_Dtl_ID = nPO_Dtl_ID
		Me.m_PO_ID = nPO_ID
		Me.m_Item_ID = nItem_ID
		Me.m_Vendor_PartNo_TX = nVendor_PartNo_TX
		Me.m_Item_Desc_TX = nItem_Desc_TX
		Me.m_Warehouse_ID = nWarehouse_ID
		Me.m_Qty_NR = nQty_NR
		Me.m_Cost_NR = nCost_NR
		Me.m_Comments_TX = nComments_TX
		Me.m_Creat_DT = nCreat_DT
		Me.m_Creat_BY = nCreat_BY
		Me.m_Mod_DT = nMod_DT
		Me.m_Mod_BY = nMod_BY
		Me.m_Activ_YN = nActiv_YN
		Me.m_Case_Qty_NR = nCase_Qty_NR
		Me.m_Case_Cost_NR = nCase_Cost_NR
		Me.m_Case_NR = nCase_NR
		Me.m_Local_PO_Dtl_ID = nLocal_PO_Dtl_ID
		Me.m_Updated_YN = nUpdated_YN
		Me.m_Discontinued_YN = nDiscontinued_YN
		Me.m_Ref_Item_CD = nRef_Item_CD
		Me.m_Category_Name_Tx = nCategory_Name_Tx
		Me.m_Dept_Name_Tx = nDept_Name_Tx
		Me.m_Color_Name_TX = nColor_Name_TX
		Me.m_ItemNum = nItemNum
		Me.m_Style_TX = nStyle_TX
		Me.m_Size_TX = nSize_TX
		Me.m_Vendor_Name_TX = nVendor_Name_TX
		Me.m_Mfg_ID = nMfg_ID
		Me.m_Local_PO_ID = nLocal_PO_ID
	End Sub

	''' <summary>
	''' Because the field is Friend, code in this assembly can assign it directly, which skips the
	''' connection copying in the ParentList setter. CancelEdit reads this field to find the list it
	''' removes a new object from.
	''' </summary>
	Friend m_ParentList As LocalPODtlCollection
	Public Property ParentList As LocalPODtlCollection
		Get
			Return m_ParentList
		End Get
		Set
			Me.m_ParentList = Value
			' Gives this object the same DBConn and LocalDBConn as its list. The field is assigned
			' before this line, so assigning Nothing first sets m_ParentList to Nothing and then
			' raises NullReferenceException when Value.DBConn is read.
			Me.SetDBConn(Value.DBConn)
			Me.LocalSetDBConn(Value.LocalDBConn)
		End Set
	End Property
#End Region

#Region " Object-Level Transaction Routines "
	''' <summary>
	''' Makes the current values the new baseline reported by the Original* properties. It does not
	''' touch the Old snapshot or m_Editing.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		Me.m_OrgPO_Dtl_ID = Me.m_PO_Dtl_ID
		Me.m_OrgPO_ID = Me.m_PO_ID
		Me.m_OrgItem_ID = Me.m_Item_ID
		Me.m_OrgVendor_PartNo_TX = Me.m_Vendor_PartNo_TX
		Me.m_OrgItem_Desc_TX = Me.m_Item_Desc_TX
		Me.m_OrgWarehouse_ID = Me.m_Warehouse_ID
		Me.m_OrgQty_NR = Me.m_Qty_NR
		Me.m_OrgCost_NR = Me.m_Cost_NR
		Me.m_OrgComments_TX = Me.m_Comments_TX
		Me.m_OrgCreat_DT = Me.m_Creat_DT
		Me.m_OrgCreat_BY = Me.m_Creat_BY
		Me.m_OrgMod_DT = Me.m_Mod_DT
		Me.m_OrgMod_BY = Me.m_Mod_BY
		Me.m_OrgActiv_YN = Me.m_Activ_YN
		Me.m_OrgCase_Qty_NR = Me.m_Case_Qty_NR
		Me.m_OrgCase_Cost_NR = Me.m_Case_Cost_NR
		Me.m_OrgCase_NR = Me.m_Case_NR
		Me.m_OrgLocal_PO_Dtl_ID = Me.m_Local_PO_Dtl_ID
		Me.m_OrgUpdated_YN = Me.m_Updated_YN
		Me.m_OrgDiscontinued_YN = Me.m_Discontinued_YN
		Me.m_OrgRef_Item_CD = Me.m_Ref_Item_CD
		Me.m_OrgCategory_Name_Tx = Me.m_Category_Name_Tx
		Me.m_OrgDept_Name_Tx = Me.m_Dept_Name_Tx
		Me.m_OrgColor_Name_TX = Me.m_Color_Name_TX
		Me.m_OrgItemNum = Me.m_ItemNum
		Me.m_OrgStyle_TX = Me.m_Style_TX
		Me.m_OrgSize_TX = Me.m_Size_TX
		Me.m_OrgVendor_Name_TX = Me.m_Vendor_Name_TX
		Me.m_OrgMfg_ID = Me.m_Mfg_ID
		Me.m_OrgLocal_PO_ID = Me.m_Local_PO_ID
		' Runs after the copy, so the Org fields already match the current values when the
		' base-class work begins.
		MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' Saves the current values into the Old fields so CancelEdit can restore them.
	''' </summary>
	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit of an edit takes the snapshot. A repeated call while m_Editing
		' is True keeps the earlier values, so CancelEdit rolls back to the state before the whole
		' edit, not before the latest call.
		If Me.m_Editing = False Then
			Me.m_OldPO_Dtl_ID = Me.m_PO_Dtl_ID
			Me.m_OldPO_ID = Me.m_PO_ID
			Me.m_OldItem_ID = Me.m_Item_ID
			Me.m_OldVendor_PartNo_TX = Me.m_Vendor_PartNo_TX
			Me.m_OldItem_Desc_TX = Me.m_Item_Desc_TX
			Me.m_OldWarehouse_ID = Me.m_Warehouse_ID
			Me.m_OldQty_NR = Me.m_Qty_NR
			Me.m_OldCost_NR = Me.m_Cost_NR
			Me.m_OldComments_TX = Me.m_Comments_TX
			Me.m_OldCreat_DT = Me.m_Creat_DT
			Me.m_OldCreat_BY = Me.m_Creat_BY
			Me.m_OldMod_DT = Me.m_Mod_DT
			Me.m_OldMod_BY = Me.m_Mod_BY
			Me.m_OldActiv_YN = Me.m_Activ_YN
			Me.m_OldCase_Qty_NR = Me.m_Case_Qty_NR
			Me.m_OldCase_Cost_NR = Me.m_Case_Cost_NR
			Me.m_OldCase_NR = Me.m_Case_NR
			Me.m_OldLocal_PO_Dtl_ID = Me.m_Local_PO_Dtl_ID
			Me.m_OldUpdated_YN = Me.m_Updated_YN
			Me.m_OldDiscontinued_YN = Me.m_Discontinued_YN
			Me.m_OldRef_Item_CD = Me.m_Ref_Item_CD
			Me.m_OldCategory_Name_Tx = Me.m_Category_Name_Tx
			Me.m_OldDept_Name_Tx = Me.m_Dept_Name_Tx
			Me.m_OldColor_Name_TX = Me.m_Color_Name_TX
			Me.m_OldItemNum = Me.m_ItemNum
			Me.m_OldStyle_TX = Me.m_Style_TX
			Me.m_OldSize_TX = Me.m_Size_TX
			Me.m_OldVendor_Name_TX = Me.m_Vendor_Name_TX
			Me.m_OldMfg_ID = Me.m_Mfg_ID
			Me.m_OldLocal_PO_ID = Me.m_Local_PO_ID
		End If
		' Set whether or not a snapshot was taken. In this class only CancelEdit sets it back to
		' False.
		Me.m_Editing = True
	End Sub

	''' <summary>
	''' Restores the current fields from the Old snapshot by direct assignment, so bound views get
	''' no NotifyPropertyChanged for the restored values.
	''' </summary>
	Public Overrides Sub CancelEdit()
		' Without an earlier BeginEdit the Old fields are stale or Nothing, so the restore is
		' skipped entirely in that case.
		If Me.m_Editing = True Then
			Me.m_PO_Dtl_ID = Me.m_OldPO_Dtl_ID
			Me.m_PO_ID = Me.m_OldPO_ID
			Me.m_Item_ID = Me.m_OldItem_ID
			Me.m_Vendor_PartNo_TX = Me.m_OldVendor_PartNo_TX
			Me.m_Item_Desc_TX = Me.m_OldItem_Desc_TX
			Me.m_Warehouse_ID = Me.m_OldWarehouse_ID
			Me.m_Qty_NR = Me.m_OldQty_NR
			Me.m_Cost_NR = Me.m_OldCost_NR
			Me.m_Comments_TX = Me.m_OldComments_TX
			Me.m_Creat_DT = Me.m_OldCreat_DT
			Me.m_Creat_BY = Me.m_OldCreat_BY
			Me.m_Mod_DT = Me.m_OldMod_DT
			Me.m_Mod_BY = Me.m_OldMod_BY
			Me.m_Activ_YN = Me.m_OldActiv_YN
			Me.m_Case_Qty_NR = Me.m_OldCase_Qty_NR
			Me.m_Case_Cost_NR = Me.m_OldCase_Cost_NR
			Me.m_Case_NR = Me.m_OldCase_NR
			Me.m_Local_PO_Dtl_ID = Me.m_OldLocal_PO_Dtl_ID
			Me.m_Updated_YN = Me.m_OldUpdated_YN
			Me.m_Discontinued_YN = Me.m_OldDiscontinued_YN
			Me.m_Ref_Item_CD = Me.m_OldRef_Item_CD
			Me.m_Category_Name_Tx = Me.m_OldCategory_Name_Tx
			Me.m_Dept_Name_Tx = Me.m_OldDept_Name_Tx
			Me.m_Color_Name_TX = Me.m_OldColor_Name_TX
			Me.m_ItemNum = Me.m_OldItemNum
			Me.m_Style_TX = Me.m_OldStyle_TX
			Me.m_Size_TX = Me.m_OldSize_TX
			Me.m_Vendor_Name_TX = Me.m_OldVendor_Name_TX
			Me.m_Mfg_ID = Me.m_OldMfg_ID
			Me.m_Local_PO_ID = Me.m_OldLocal_PO_ID
		End If
		' Runs even when no edit was in progress. A new object that is attached to a list is
		' removed from it, so cancelling a just-added row drops the row instead of leaving a blank
		' entry. Objects that are not new, or have no ParentList, stay where they are.
		If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then Me.m_ParentList.Remove(Me)
		' Cleared last so the next BeginEdit takes a fresh snapshot.
		Me.m_Editing = False
	End Sub
#End Region

#Region " Public Properties "
	''' <summary>
	''' Every Nullable property below uses the same setter pattern. It assigns and notifies only
	''' when the value goes from Nothing to a value, from a value to Nothing, or between two
	''' different values. Setting Nothing over Nothing, or a value equal to the one held, does
	''' nothing.
	''' </summary>
	Public Property PO_Dtl_ID As Nullable(Of Decimal)
		Get
			' Nullable(Of Decimal) is a value type, so the caller gets a copy either way.
			' Rebuilding it returns the same value, or Nothing, as the field holds.
			Return If(m_PO_Dtl_ID.HasValue, New Nullable(Of Decimal)(m_PO_Dtl_ID.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Nothing to a value, for example Nothing to 5. Both sides of the plain And are
			' evaluated, which is harmless because reading HasValue cannot throw.
			If Value.HasValue And m_PO_Dtl_ID.HasValue = False Then
				m_PO_Dtl_ID = Value
				Me.NotifyPropertyChanged("PO_Dtl_ID")
			ElseIf m_PO_Dtl_ID.HasValue And Value.HasValue = False Then
				m_PO_Dtl_ID = Value
				Me.NotifyPropertyChanged("PO_Dtl_ID")
			ElseIf Value.HasValue AndAlso m_PO_Dtl_ID.HasValue AndAlso Not Value.Equals(m_PO_Dtl_ID) Then
				m_PO_Dtl_ID = Value
				Me.NotifyPropertyChanged("PO_Dtl_ID")
			End If
		End Set
	End Property

	Public Property PO_ID As Nullable(Of Decimal)
		Get
			Return If(m_PO_ID.HasValue, New Nullable(Of Decimal)(m_PO_ID.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And m_PO_ID.HasValue = False Then
				m_PO_ID = Value
				Me.NotifyPropertyChanged("PO_ID")
			ElseIf m_PO_ID.HasValue And Value.HasValue = False Then
				m_PO_ID = Value
				Me.NotifyPropertyChanged("PO_ID")
			ElseIf Value.HasValue AndAlso m_PO_ID.HasValue AndAlso Not Value.Equals(m_PO_ID) Then
				m_PO_ID = Value
				Me.NotifyPropertyChanged("PO_ID")
			End If
		End Set
	End Property

	Public Property Item_ID As Nullable(Of Decimal)
		Get
			Return If(m_Item_ID.HasValue, New Nullable(Of Decimal)(m_Item_ID.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And m_Item_ID.HasValue = False Then
				m_Item_ID = Value
				Me.NotifyPropertyChanged("Item_ID")
			ElseIf m_Item_ID.HasValue And Value.HasValue = False Then
				m_Item_ID = Value
				Me.NotifyPropertyChanged("Item_ID")
			ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
				m_Item_ID = Value
				Me.NotifyPropertyChanged("Item_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' Every String property below uses the same setter pattern, and Nothing and "" count as the
	''' same empty state. Changing Nothing to "" or back neither assigns nor notifies, so the field
	''' keeps whichever empty form it already had. A change between two non-empty strings uses
	''' String.Equals, which is ordinal and case-sensitive, so going from "abc" to "ABC" does
	''' notify.
	''' </summary>
	Public Property Vendor_PartNo_TX As String
		Get
			Return Me.m_Vendor_PartNo_TX
		End Get
		Set(ByVal Value As String)
			' Empty to non-empty, for example a field holding Nothing set to "X12": the value is
			' assigned and a notification is raised.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Vendor_PartNo_TX) Then
				Me.m_Vendor_PartNo_TX = Value
				Me.NotifyPropertyChanged("Vendor_PartNo_TX")
			ElseIf Not String.IsNullOrEmpty(Me.m_Vendor_PartNo_TX) And String.IsNullOrEmpty(Value) Then
				' Non-empty to empty: whichever empty form was passed, Nothing or "", is stored as
				' given.
				Me.m_Vendor_PartNo_TX = Value
				Me.NotifyPropertyChanged("Vendor_PartNo_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_PartNo_TX) AndAlso Not Value.Equals(Me.m_Vendor_PartNo_TX) Then
				Me.m_Vendor_PartNo_TX = Value
				Me.NotifyPropertyChanged("Vendor_PartNo_TX")
			End If
		End Set
	End Property

	Public Property Item_Desc_TX As String
		Get
			Return Me.m_Item_Desc_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Item_Desc_TX) Then
				Me.m_Item_Desc_TX = Value
				Me.NotifyPropertyChanged("Item_Desc_TX")
			ElseIf Not String.IsNullOrEmpty(Me.m_Item_Desc_TX) And String.IsNullOrEmpty(Value) Then
				Me.m_Item_Desc_TX = Value
				Me.NotifyPropertyChanged("Item_Desc_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Item_Desc_TX) AndAlso Not Value.Equals(Me.m_Item_Desc_TX) Then
				Me.m_Item_Desc_TX = Value
				Me.NotifyPropertyChanged("Item_Desc_TX")
			End If
		End Set
	End Property

	Public Property Warehouse_ID As Nullable(Of Decimal)
		Get
			Return If(m_Warehouse_ID.HasValue, New Nullable(Of Decimal)(m_Warehouse_ID.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And m_Warehouse_ID.HasValue = False Then
				m_Warehouse_ID = Value
				Me.NotifyPropertyChanged("Warehouse_ID")
			ElseIf m_Warehouse_ID.HasValue And Value.HasValue = False Then
				m_Warehouse_ID = Value
				Me.NotifyPropertyChanged("Warehouse_ID")
			ElseIf Value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_ID) Then
				m_Warehouse_ID = Value
				Me.NotifyPropertyChanged("Warehouse_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' No range check is applied, so zero, negative or fractional quantities are stored as given.
	''' </summary>
	Public Property Qty_NR As Nullable(Of Decimal)
		Get
			Return If(m_Qty_NR.HasValue, New Nullable(Of Decimal)(m_Qty_NR.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And m_Qty_NR.HasValue = False Then
				m_Qty_NR = Value
				Me.NotifyPropertyChanged("Qty_NR")
			ElseIf m_Qty_NR.HasValue And Value.HasValue = False Then
				m_Qty_NR = Value
				Me.NotifyPropertyChanged("Qty_NR")
			ElseIf Value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not Value.Equals(m_Qty_NR) Then
				m_Qty_NR = Value
				Me.NotifyPropertyChanged("Qty_NR")
			End If
		End Set
	End Property

	''' <summary>
	''' This class does not relate this value to Qty_NR or Case_Cost_NR, and nothing here
	''' recalculates one from another.
	''' </summary>
	Public Property Cost_NR As Nullable(Of Decimal)
		Get
			Return If(m_Cost_NR.HasValue, New Nullable(Of Decimal)(m_Cost_NR.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And m_Cost_NR.HasValue = False Then
				m_Cost_NR = Value
				Me.NotifyPropertyChanged("Cost_NR")
			ElseIf m_Cost_NR.HasValue And Value.HasValue = False Then
				m_Cost_NR = Value
				Me.NotifyPropertyChanged("Cost_NR")
			ElseIf Value.HasValue AndAlso m_Cost_NR.HasValue AndAlso Not Value.Equals(m_Cost_NR) Then
				m_Cost_NR = Value
				Me.NotifyPropertyChanged("Cost_NR")
			End If
		End Set
	End Property

	''' <summary>
	''' No trimming or length limit is applied. A string of spaces is not empty by IsNullOrEmpty, so
	''' it is stored and compared like any other text.
	''' </summary>
	Public Property Comments_TX As String
		Get
			Return Me.m_Comments_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Comments_TX) Then
				Me.m_Comments_TX = Value
				Me.NotifyPropertyChanged("Comments_TX")
			ElseIf Not String.IsNullOrEmpty(Me.m_Comments_TX) And String.IsNullOrEmpty(Value) Then
				Me.m_Comments_TX = Value
				Me.NotifyPropertyChanged("Comments_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Comments_TX) AndAlso Not Value.Equals(Me.m_Comments_TX) Then
				Me.m_Comments_TX = Value
				Me.NotifyPropertyChanged("Comments_TX")
			End If
		End Set
	End Property

	''' <summary>
	''' DateTime equality compares ticks and ignores Kind. The same clock reading marked Local and
	''' marked Utc therefore counts as unchanged, and no notification is raised.
	''' </summary>
	Public Property Creat_DT As Nullable(Of DateTime)
		Get
			Return If(m_Creat_DT.HasValue, New Nullable(Of DateTime)(m_Creat_DT.Value), New Nullable(Of DateTime)())
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			If Value.HasValue And m_Creat_DT.HasValue = False Then
				m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue And Value.HasValue = False Then
				m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
				m_Creat_DT = Value
				Me.NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	Public Property Creat_BY As String
		Get
			Return Me.m_Creat_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
				Me.m_Creat_BY = Value
				Me.NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	''' <summary>
	''' Creat_DT, Creat_BY, Mod_DT and Mod_BY are never stamped automatically by this class. They
	''' hold only what the constructor or callers supply.
	''' </summary>
	Public Property Mod_DT As Nullable(Of DateTime)
		Get
			Return If(m_Mod_DT.HasValue, New Nullable(Of DateTime)(m_Mod_DT.Value), New Nullable(Of DateTime)())
		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			If Value.HasValue And m_Mod_DT.HasValue = False Then
				m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue And Value.HasValue = False Then
				m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
				m_Mod_DT = Value
				Me.NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Public Property Mod_BY As String
		Get
			Return Me.m_Mod_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
				Me.m_Mod_BY = Value
				Me.NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	''' <summary>
	''' Accepts any string, with no check limiting it to "Y" or "N". The "Y" set by LoadDefaults
	''' changes only through this setter, the constructor or CancelEdit.
	''' </summary>
	Public Property Activ_YN As String
		Get
			Return Me.m_Activ_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
				Me.m_Activ_YN = Value
				Me.NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	''' <summary>
	''' Case_Qty_NR, Case_Cost_NR and Case_NR are stored independently of each other. This class
	''' derives none of them from Qty_NR or Cost_NR.
	''' </summary>
	Public Property Case_Qty_NR As Nullable(Of Decimal)
		Get
			Return If(m_Case_Qty_NR.HasValue, New Nullable(Of Decimal)(m_Case_Qty_NR.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And m_Case_Qty_NR.HasValue = False Then
				m_Case_Qty_NR = Value
				Me.NotifyPropertyChanged("Case_Qty_NR")
			ElseIf m_Case_Qty_NR.HasValue And Value.HasValue = False Then
				m_Case_Qty_NR = Value
				Me.NotifyPropertyChanged("Case_Qty_NR")
			ElseIf Value.HasValue AndAlso m_Case_Qty_NR.HasValue AndAlso Not Value.Equals(m_Case_Qty_NR) Then
				m_Case_Qty_NR = Value
				Me.NotifyPropertyChanged("Case_Qty_NR")
			End If
		End Set
	End Property

	Public Property Case_Cost_NR As Nullable(Of Decimal)
		Get
			Return If(m_Case_Cost_NR.HasValue, New Nullable(Of Decimal)(m_Case_Cost_NR.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And m_Case_Cost_NR.HasValue = False Then
				m_Case_Cost_NR = Value
				Me.NotifyPropertyChanged("Case_Cost_NR")
			ElseIf m_Case_Cost_NR.HasValue And Value.HasValue = False Then
				m_Case_Cost_NR = Value
				Me.NotifyPropertyChanged("Case_Cost_NR")
			ElseIf Value.HasValue AndAlso m_Case_Cost_NR.HasValue AndAlso Not Value.Equals(m_Case_Cost_NR) Then
				m_Case_Cost_NR = Value
				Me.NotifyPropertyChanged("Case_Cost_NR")
			End If
		End Set
	End Property

	Public Property Case_NR As Nullable(Of Decimal)
		Get
			Return If(m_Case_NR.HasValue, New Nullable(Of Decimal)(m_Case_NR.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And m_Case_NR.HasValue = False Then
				m_Case_NR = Value
				Me.NotifyPropertyChanged("Case_NR")
			ElseIf m_Case_NR.HasValue And Value.HasValue = False Then
				m_Case_NR = Value
				Me.NotifyPropertyChanged("Case_NR")
			ElseIf Value.HasValue AndAlso m_Case_NR.HasValue AndAlso Not Value.Equals(m_Case_NR) Then
				m_Case_NR = Value
				Me.NotifyPropertyChanged("Case_NR")
			End If
		End Set
	End Property

	''' <summary>
	''' PkId returns this string, not the Decimal PO_Dtl_ID, so changing it changes the key the
	''' object reports.
	''' </summary>
	Public Property Local_PO_Dtl_ID As String
		Get
			Return Me.m_Local_PO_Dtl_ID
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Local_PO_Dtl_ID) Then
				Me.m_Local_PO_Dtl_ID = Value
				Me.NotifyPropertyChanged("Local_PO_Dtl_ID")
			ElseIf Not String.IsNullOrEmpty(Me.m_Local_PO_Dtl_ID) And String.IsNullOrEmpty(Value) Then
				Me.m_Local_PO_Dtl_ID = Value
				Me.NotifyPropertyChanged("Local_PO_Dtl_ID")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Local_PO_Dtl_ID) AndAlso Not Value.Equals(Me.m_Local_PO_Dtl_ID) Then
				Me.m_Local_PO_Dtl_ID = Value
				Me.NotifyPropertyChanged("Local_PO_Dtl_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' Not set automatically when other properties change. It holds "N" after LoadDefaults and
	''' otherwise whatever was last assigned.
	''' </summary>
	Public Property Updated_YN As String
		Get
			Return Me.m_Updated_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Updated_YN) Then
				Me.m_Updated_YN = Value
				Me.NotifyPropertyChanged("Updated_YN")
			ElseIf Not String.IsNullOrEmpty(Me.m_Updated_YN) And String.IsNullOrEmpty(Value) Then
				Me.m_Updated_YN = Value
				Me.NotifyPropertyChanged("Updated_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Updated_YN) AndAlso Not Value.Equals(Me.m_Updated_YN) Then
				Me.m_Updated_YN = Value
				Me.NotifyPropertyChanged("Updated_YN")
			End If
		End Set
	End Property

	Public Property Discontinued_YN As String
		Get
			Return Me.m_Discontinued_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Discontinued_YN) Then
				Me.m_Discontinued_YN = Value
				Me.NotifyPropertyChanged("Discontinued_YN")
			ElseIf Not String.IsNullOrEmpty(Me.m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
				Me.m_Discontinued_YN = Value
				Me.NotifyPropertyChanged("Discontinued_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Discontinued_YN) AndAlso Not Value.Equals(Me.m_Discontinued_YN) Then
				Me.m_Discontinued_YN = Value
				Me.NotifyPropertyChanged("Discontinued_YN")
			End If
		End Set
	End Property

	Public Property Ref_Item_CD As String
		Get
			Return Me.m_Ref_Item_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Ref_Item_CD) Then
				Me.m_Ref_Item_CD = Value
				Me.NotifyPropertyChanged("Ref_Item_CD")
			ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
				Me.m_Ref_Item_CD = Value
				Me.NotifyPropertyChanged("Ref_Item_CD")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Item_CD) AndAlso Not Value.Equals(Me.m_Ref_Item_CD) Then
				Me.m_Ref_Item_CD = Value
				Me.NotifyPropertyChanged("Ref_Item_CD")
			End If
		End Set
	End Property

	''' <summary>
	''' Read together with Dept_Name_Tx by DeptAndCategory.
	''' </summary>
	Public Property Category_Name_Tx As String
		Get
			Return Me.m_Category_Name_Tx
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Category_Name_Tx) Then
				Me.m_Category_Name_Tx = Value
				Me.NotifyPropertyChanged("Category_Name_Tx")
			ElseIf Not String.IsNullOrEmpty(Me.m_Category_Name_Tx) And String.IsNullOrEmpty(Value) Then
				Me.m_Category_Name_Tx = Value
				Me.NotifyPropertyChanged("Category_Name_Tx")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Category_Name_Tx) AndAlso Not Value.Equals(Me.m_Category_Name_Tx) Then
				Me.m_Category_Name_Tx = Value
				Me.NotifyPropertyChanged("Category_Name_Tx")
			End If
		End Set
	End Property

	Public Property Dept_Name_Tx As String
		Get
			Return Me.m_Dept_Name_Tx
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Dept_Name_Tx) Then
				Me.m_Dept_Name_Tx = Value
				Me.NotifyPropertyChanged("Dept_Name_Tx")
			ElseIf Not String.IsNullOrEmpty(Me.m_Dept_Name_Tx) And String.IsNullOrEmpty(Value) Then
				Me.m_Dept_Name_Tx = Value
				Me.NotifyPropertyChanged("Dept_Name_Tx")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Dept_Name_Tx) AndAlso Not Value.Equals(Me.m_Dept_Name_Tx) Then
				Me.m_Dept_Name_Tx = Value
				Me.NotifyPropertyChanged("Dept_Name_Tx")
			End If
		End Set
	End Property

	Public Property Color_Name_TX As String
		Get
			Return Me.m_Color_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Color_Name_TX) Then
				Me.m_Color_Name_TX = Value
				Me.NotifyPropertyChanged("Color_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Me.m_Color_Name_TX) And String.IsNullOrEmpty(Value) Then
				Me.m_Color_Name_TX = Value
				Me.NotifyPropertyChanged("Color_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Color_Name_TX) AndAlso Not Value.Equals(Me.m_Color_Name_TX) Then
				Me.m_Color_Name_TX = Value
				Me.NotifyPropertyChanged("Color_Name_TX")
			End If
		End Set
	End Property

	''' <summary>
	''' This is a String, so comparisons are textual: "007" and "7" count as different values and
	''' switching between them notifies.
	''' </summary>
	Public Property ItemNum As String
		Get
			Return Me.m_ItemNum
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_ItemNum) Then
				Me.m_ItemNum = Value
				Me.NotifyPropertyChanged("ItemNum")
			ElseIf Not String.IsNullOrEmpty(Me.m_ItemNum) And String.IsNullOrEmpty(Value) Then
				Me.m_ItemNum = Value
				Me.NotifyPropertyChanged("ItemNum")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_ItemNum) AndAlso Not Value.Equals(Me.m_ItemNum) Then
				Me.m_ItemNum = Value
				Me.NotifyPropertyChanged("ItemNum")
			End If
		End Set
	End Property

	Public Property Style_TX As String
		Get
			Return Me.m_Style_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Style_TX) Then
				Me.m_Style_TX = Value
				Me.NotifyPropertyChanged("Style_TX")
			ElseIf Not String.IsNullOrEmpty(Me.m_Style_TX) And String.IsNullOrEmpty(Value) Then
				Me.m_Style_TX = Value
				Me.NotifyPropertyChanged("Style_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Style_TX) AndAlso Not Value.Equals(Me.m_Style_TX) Then
				Me.m_Style_TX = Value
				Me.NotifyPropertyChanged("Style_TX")
			End If
		End Set
	End Property

	Public Property Size_TX As String
		Get
			Return Me.m_Size_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Size_TX) Then
				Me.m_Size_TX = Value
				Me.NotifyPropertyChanged("Size_TX")
			ElseIf Not String.IsNullOrEmpty(Me.m_Size_TX) And String.IsNullOrEmpty(Value) Then
				Me.m_Size_TX = Value
				Me.NotifyPropertyChanged("Size_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Size_TX) AndAlso Not Value.Equals(Me.m_Size_TX) Then
				Me.m_Size_TX = Value
				Me.NotifyPropertyChanged("Size_TX")
			End If
		End Set
	End Property

	Public Property Vendor_Name_TX As String
		Get
			Return Me.m_Vendor_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Vendor_Name_TX) Then
				Me.m_Vendor_Name_TX = Value
				Me.NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
				Me.m_Vendor_Name_TX = Value
				Me.NotifyPropertyChanged("Vendor_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) AndAlso Not Value.Equals(Me.m_Vendor_Name_TX) Then
				Me.m_Vendor_Name_TX = Value
				Me.NotifyPropertyChanged("Vendor_Name_TX")
			End If
		End Set
	End Property

	Public Property Mfg_ID As Nullable(Of Decimal)
		Get
			Return If(m_Mfg_ID.HasValue, New Nullable(Of Decimal)(m_Mfg_ID.Value), New Nullable(Of Decimal)())
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And m_Mfg_ID.HasValue = False Then
				m_Mfg_ID = Value
				Me.NotifyPropertyChanged("Mfg_ID")
			ElseIf m_Mfg_ID.HasValue And Value.HasValue = False Then
				m_Mfg_ID = Value
				Me.NotifyPropertyChanged("Mfg_ID")
			ElseIf Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID) Then
				m_Mfg_ID = Value
				Me.NotifyPropertyChanged("Mfg_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' Stored independently of the Decimal PO_ID, and nothing in this class keeps the two in step.
	''' </summary>
	Public Property Local_PO_ID As String
		Get
			Return Me.m_Local_PO_ID
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Local_PO_ID) Then
				Me.m_Local_PO_ID = Value
				Me.NotifyPropertyChanged("Local_PO_ID")
			ElseIf Not String.IsNullOrEmpty(Me.m_Local_PO_ID) And String.IsNullOrEmpty(Value) Then
				Me.m_Local_PO_ID = Value
				Me.NotifyPropertyChanged("Local_PO_ID")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Local_PO_ID) AndAlso Not Value.Equals(Me.m_Local_PO_ID) Then
				Me.m_Local_PO_ID = Value
				Me.NotifyPropertyChanged("Local_PO_ID")
			End If
		End Set
	End Property

#End Region

#Region " Public Read-Only Properties for field original values "
	''' <summary>
	''' Each Original* property returns its Org field directly. The values read Nothing until
	''' AcceptChanges has run at least once, and BeginEdit and CancelEdit do not affect them.
	''' </summary>
	Public ReadOnly Property OriginalPO_Dtl_ID As Nullable(Of Decimal)
		Get
			Return Me.m_OrgPO_Dtl_ID
		End Get
	End Property

	Public ReadOnly Property OriginalPO_ID As Nullable(Of Decimal)
		Get
			Return Me.m_OrgPO_ID
		End Get
	End Property

	Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
		Get
			Return Me.m_OrgItem_ID
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_PartNo_TX As String
		Get
			Return Me.m_OrgVendor_PartNo_TX
		End Get
	End Property

	Public ReadOnly Property OriginalItem_Desc_TX As String
		Get
			Return Me.m_OrgItem_Desc_TX
		End Get
	End Property

	Public ReadOnly Property OriginalWarehouse_ID As Nullable(Of Decimal)
		Get
			Return Me.m_OrgWarehouse_ID
		End Get
	End Property

	Public ReadOnly Property OriginalQty_NR As Nullable(Of Decimal)
		Get
			Return Me.m_OrgQty_NR
		End Get
	End Property

	Public ReadOnly Property OriginalCost_NR As Nullable(Of Decimal)
		Get
			Return Me.m_OrgCost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalComments_TX As String
		Get
			Return Me.m_OrgComments_TX
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT As Nullable(Of DateTime)
		Get
			Return Me.m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY As String
		Get
			Return Me.m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT As Nullable(Of DateTime)
		Get
			Return Me.m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY As String
		Get
			Return Me.m_OrgMod_BY
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN As String
		Get
			Return Me.m_OrgActiv_YN
		End Get
	End Property

	Public ReadOnly Property OriginalCase_Qty_NR As Nullable(Of Decimal)
		Get
			Return Me.m_OrgCase_Qty_NR
		End Get
	End Property

	Public ReadOnly Property OriginalCase_Cost_NR As Nullable(Of Decimal)
		Get
			Return Me.m_OrgCase_Cost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalCase_NR As Nullable(Of Decimal)
		Get
			Return Me.m_OrgCase_NR
		End Get
	End Property

	Public ReadOnly Property OriginalLocal_PO_Dtl_ID As String
		Get
			Return Me.m_OrgLocal_PO_Dtl_ID
		End Get
	End Property

	Public ReadOnly Property OriginalUpdated_YN As String
		Get
			Return Me.m_OrgUpdated_YN
		End Get
	End Property

	Public ReadOnly Property OriginalDiscontinued_YN As String
		Get
			Return Me.m_OrgDiscontinued_YN
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Item_CD As String
		Get
			Return Me.m_OrgRef_Item_CD
		End Get
	End Property

	Public ReadOnly Property OriginalCategory_Name_Tx As String
		Get
			Return Me.m_OrgCategory_Name_Tx
		End Get
	End Property

	Public ReadOnly Property OriginalDept_Name_Tx As String
		Get
			Return Me.m_OrgDept_Name_Tx
		End Get
	End Property

	Public ReadOnly Property OriginalColor_Name_TX As String
		Get
			Return Me.m_OrgColor_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalItemNum As String
		Get
			Return Me.m_OrgItemNum
		End Get
	End Property

	Public ReadOnly Property OriginalStyle_TX As String
		Get
			Return Me.m_OrgStyle_TX
		End Get
	End Property

	Public ReadOnly Property OriginalSize_TX As String
		Get
			Return Me.m_OrgSize_TX
		End Get
	End Property

	Public ReadOnly Property OriginalVendor_Name_TX As String
		Get
			Return Me.m_OrgVendor_Name_TX
		End Get
	End Property

	Public ReadOnly Property OriginalMfg_ID As Nullable(Of Decimal)
		Get
			Return Me.m_OrgMfg_ID
		End Get
	End Property

	Public ReadOnly Property OriginalLocal_PO_ID As String
		Get
			Return Me.m_OrgLocal_PO_ID
		End Get
	End Property

#End Region

#Region " Primary Key "
	''' <summary>
	''' The key is the string Local_PO_Dtl_ID, so while that property is Nothing the key is Nothing
	''' too.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Local_PO_Dtl_ID
		End Get
	End Property

#End Region

#Region " Implementation Methods "
	''' <summary>
	''' Returns a detached copy of the current values only. The Org baseline, the Old snapshot, the
	''' edit state and ParentList are not carried over, so the clone's Original* properties read
	''' Nothing and it belongs to no list.
	''' </summary>
	Public Function GetClone() As LocalPODtl
		' Each value goes through the clone's setters after the parameterless constructor has run
		' LoadNew, so the clone raises change notifications as it is filled. Because the string
		' setters treat Nothing and "" alike, an empty source value can arrive in the other empty
		' form. For example, a source "" set over a clone field holding Nothing leaves it as
		' Nothing.
		Return New LocalPODtl() With {.PO_Dtl_ID = Me.PO_Dtl_ID, .PO_ID = Me.PO_ID, .Item_ID = Me.Item_ID, .Vendor_PartNo_TX = Me.Vendor_PartNo_TX, .Item_Desc_TX = Me.Item_Desc_TX, .Warehouse_ID = Me.Warehouse_ID, .Qty_NR = Me.Qty_NR, .Cost_NR = Me.Cost_NR, .Comments_TX = Me.Comments_TX, .Creat_DT = Me.Creat_DT, .Creat_BY = Me.Creat_BY, .Mod_DT = Me.Mod_DT, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN, .Case_Qty_NR = Me.Case_Qty_NR, .Case_Cost_NR = Me.Case_Cost_NR, .Case_NR = Me.Case_NR, .Local_PO_Dtl_ID = Me.Local_PO_Dtl_ID, .Updated_YN = Me.Updated_YN, .Discontinued_YN = Me.Discontinued_YN, .Ref_Item_CD = Me.Ref_Item_CD, .Category_Name_Tx = Me.Category_Name_Tx, .Dept_Name_Tx = Me.Dept_Name_Tx, .Color_Name_TX = Me.Color_Name_TX, .ItemNum = Me.ItemNum, .Style_TX = Me.Style_TX, .Size_TX = Me.Size_TX, .Vendor_Name_TX = Me.Vendor_Name_TX, .Mfg_ID = Me.Mfg_ID, .Local_PO_ID = Me.Local_PO_ID}
	End Function


#End Region
End Class
