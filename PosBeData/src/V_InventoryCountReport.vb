' Represents one row of an inventory count report as an editable business object that keeps three
' copies of every column: the live values, a snapshot taken by BeginEdit and restored by
' CancelEdit, and an accepted baseline set by AcceptChanges and read through the Original*
' properties. Data usually arrives through LoadDataFromDto, which routes each column through its
' property setter and, by default, then fixes the baseline. It leaves through GetDto, which builds
' a fresh transfer object whose insert or change flag comes from the base class state. Call
' BeginEdit before editing if CancelEdit is expected to roll back. A new row that is cancelled
' removes itself from its ParentList.
Imports GalriVik
Imports PosCommon

Partial Public Class V_InventoryCountReport
	Inherits BaseBizDataObject

	''' <summary>
	''' Identity shared between this object and its transfer objects; LoadDataFromDto copies it in,
	''' GetDto copies it out, and GetClone replaces it with a new Guid so the clone is distinct.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Holds the transfer object last loaded by LoadDataFromDto or last built by GetDto; each
	''' GetDto call replaces it with a new instance.
	''' </summary>
	Private m_Dto As dtoV_InventoryCountReport
	Private m_Name_TX As String
	Private m_Ref_Count_Sts_CD As String
	Private m_Inventory_Count_DT As Nullable(Of Date)
	Private m_Status As String
	Private m_Dept_ID As Nullable(Of Decimal)
	Private m_Cat_Name_TX As String
	Private m_Dept_Name_TX As String
	Private m_UPC_TX As String
	Private m_Current_Inventory_NR As Nullable(Of Decimal)
	Private m_Current_Inventory_DT As Nullable(Of Date)
	Private m_Inventory_Count_Dtl_ID As Nullable(Of Decimal)
	Private m_Inventory_Count_ID As Nullable(Of Decimal)
	Private m_Qty_NR As Nullable(Of Decimal)
	Private m_Cost_NR As Nullable(Of Decimal)
	Private m_Creat_DT As Nullable(Of Date)
	Private m_Creat_BY As String
	Private m_Activ_YN As String
	Private m_Style_TX As String
	Private m_Size_TX As String
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Mfg_ID As Nullable(Of Decimal)
	Private m_Ref_Unit_CD As Nullable(Of Decimal)
	Private m_Ref_Item_CD As String
	Private m_Item_Name_TX As String
	Private m_Category_ID As Nullable(Of Decimal)
	Private m_Mfg_Name_TX As String
	Private m_Amnt_NR As Nullable(Of Decimal)
	''' <summary>
	''' Snapshot fields filled by the first BeginEdit of an edit session and copied back by
	''' CancelEdit; they are written directly and never raise change notifications.
	''' </summary>
	Private m_OldName_TX As String
	Private m_OldRef_Count_Sts_CD As String
	Private m_OldInventory_Count_DT As Nullable(Of Date)
	Private m_OldStatus As String
	Private m_OldDept_ID As Nullable(Of Decimal)
	Private m_OldCat_Name_TX As String
	Private m_OldDept_Name_TX As String
	Private m_OldUPC_TX As String
	Private m_OldCurrent_Inventory_NR As Nullable(Of Decimal)
	Private m_OldCurrent_Inventory_DT As Nullable(Of Date)
	Private m_OldInventory_Count_Dtl_ID As Nullable(Of Decimal)
	Private m_OldInventory_Count_ID As Nullable(Of Decimal)
	Private m_OldQty_NR As Nullable(Of Decimal)
	Private m_OldCost_NR As Nullable(Of Decimal)
	Private m_OldCreat_DT As Nullable(Of Date)
	Private m_OldCreat_BY As String
	Private m_OldActiv_YN As String
	Private m_OldStyle_TX As String
	Private m_OldSize_TX As String
	Private m_OldItem_ID As Nullable(Of Decimal)
	Private m_OldMfg_ID As Nullable(Of Decimal)
	Private m_OldRef_Unit_CD As Nullable(Of Decimal)
	Private m_OldRef_Item_CD As String
	Private m_OldItem_Name_TX As String
	Private m_OldCategory_ID As Nullable(Of Decimal)
	Private m_OldMfg_Name_TX As String
	Private m_OldAmnt_NR As Nullable(Of Decimal)
	''' <summary>
	''' Baseline fields set only by AcceptChanges; until it runs they stay at their defaults, so
	''' every Original* property returns Nothing.
	''' </summary>
	Private m_OrgName_TX As String
	Private m_OrgRef_Count_Sts_CD As String
	Private m_OrgInventory_Count_DT As Nullable(Of Date)
	Private m_OrgStatus As String
	Private m_OrgDept_ID As Nullable(Of Decimal)
	Private m_OrgCat_Name_TX As String
	Private m_OrgDept_Name_TX As String
	Private m_OrgUPC_TX As String
	Private m_OrgCurrent_Inventory_NR As Nullable(Of Decimal)
	Private m_OrgCurrent_Inventory_DT As Nullable(Of Date)
	Private m_OrgInventory_Count_Dtl_ID As Nullable(Of Decimal)
	Private m_OrgInventory_Count_ID As Nullable(Of Decimal)
	Private m_OrgQty_NR As Nullable(Of Decimal)
	Private m_OrgCost_NR As Nullable(Of Decimal)
	Private m_OrgCreat_DT As Nullable(Of Date)
	Private m_OrgCreat_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgStyle_TX As String
	Private m_OrgSize_TX As String
	Private m_OrgItem_ID As Nullable(Of Decimal)
	Private m_OrgMfg_ID As Nullable(Of Decimal)
	Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
	Private m_OrgRef_Item_CD As String
	Private m_OrgItem_Name_TX As String
	Private m_OrgCategory_ID As Nullable(Of Decimal)
	Private m_OrgMfg_Name_TX As String
	Private m_OrgAmnt_NR As Nullable(Of Decimal)
	''' <summary>
	''' Owning collection, used by CancelEdit to drop a new row that is cancelled; nothing in this
	''' class sets it except the ParentList property.
	''' </summary>
	Friend m_ParentList As V_InventoryCountReportCollection
	''' <summary>
	''' Create a new instance of the V_InventoryCountReport class.
	''' </summary>
	Public Sub New()
		MyBase.New
		' The parameterless path goes through LoadNew, unlike the full constructor below, so the
		' two constructors do not start an object in the same state.
		LoadNew()
	End Sub
	''' <summary>
	''' Create a new instance of the V_InventoryCountReport class.
	''' </summary>
	Public Sub New (ByVal nName_TX As String, ByVal nRef_Count_Sts_CD As String, ByVal nInventory_Count_DT As  Nullable(Of Date), ByVal nStatus As String, ByVal nDept_ID As  Nullable(Of Decimal), ByVal nCat_Name_TX As String, ByVal nDept_Name_TX As String, ByVal nUPC_TX As String, ByVal nCurrent_Inventory_NR As  Nullable(Of Decimal), ByVal nCurrent_Inventory_DT As  Nullable(Of Date), ByVal nInventory_Count_Dtl_ID As  Nullable(Of Decimal), ByVal nInventory_Count_ID As  Nullable(Of Decimal), ByVal nQty_NR As  Nullable(Of Decimal), ByVal nCost_NR As  Nullable(Of Decimal), ByVal nCreat_DT As  Nullable(Of Date), ByVal nCreat_BY As String, ByVal nActiv_YN As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nItem_ID As  Nullable(Of Decimal), ByVal nMfg_ID As  Nullable(Of Decimal), ByVal nRef_Unit_CD As  Nullable(Of Decimal), ByVal nRef_Item_CD As String, ByVal nItem_Name_TX As String, ByVal nCategory_ID As  Nullable(Of Decimal), ByVal nMfg_Name_TX As String, ByVal nAmnt_NR As  Nullable(Of Decimal))
		' Fields are assigned directly rather than through the properties, so no change
		' notifications fire and the Old and Org fields stay unset until BeginEdit or
		' AcceptChanges run.
		MyBase.New
		m_Name_TX = nName_TX
		m_Ref_Count_Sts_CD = nRef_Count_Sts_CD
		m_Inventory_Count_DT = nInventory_Count_DT
		m_Status = nStatus
		m_Dept_ID = nDept_ID
		m_Cat_Name_TX = nCat_Name_TX
		m_Dept_Name_TX = nDept_Name_TX
		m_UPC_TX = nUPC_TX
		m_Current_Inventory_NR = nCurrent_Inventory_NR
		m_Current_Inventory_DT = nCurrent_Inventory_DT
		m_Inventory_Count_Dtl_ID = nInventory_Count_Dtl_ID
		m_Inventory_Count_ID = nInventory_Count_ID
		m_Qty_NR = nQty_NR
		m_Cost_NR = nCost_NR
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Activ_YN = nActiv_YN
		m_Style_TX = nStyle_TX
		m_Size_TX = nSize_TX
		m_Item_ID = nItem_ID
		m_Mfg_ID = nMfg_ID
		m_Ref_Unit_CD = nRef_Unit_CD
		m_Ref_Item_CD = nRef_Item_CD
		m_Item_Name_TX = nItem_Name_TX
		m_Category_ID = nCategory_ID
		m_Mfg_Name_TX = nMfg_Name_TX
		m_Amnt_NR = nAmnt_NR
	End Sub
	Public Property ParentList() As V_InventoryCountReportCollection
		Get
			Return m_ParentList
		End Get
		Set
			m_ParentList = Value
		End Set
	End Property
	''' <summary>
	''' Makes the current values the new baseline, so OriginalQty_NR and the other Original*
	''' properties now match the live values. Base state is updated only after every column is
	''' copied.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgName_TX = m_Name_TX
		m_OrgRef_Count_Sts_CD = m_Ref_Count_Sts_CD
		m_OrgInventory_Count_DT = m_Inventory_Count_DT
		m_OrgStatus = m_Status
		m_OrgDept_ID = m_Dept_ID
		m_OrgCat_Name_TX = m_Cat_Name_TX
		m_OrgDept_Name_TX = m_Dept_Name_TX
		m_OrgUPC_TX = m_UPC_TX
		m_OrgCurrent_Inventory_NR = m_Current_Inventory_NR
		m_OrgCurrent_Inventory_DT = m_Current_Inventory_DT
		m_OrgInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
		m_OrgInventory_Count_ID = m_Inventory_Count_ID
		m_OrgQty_NR = m_Qty_NR
		m_OrgCost_NR = m_Cost_NR
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgStyle_TX = m_Style_TX
		m_OrgSize_TX = m_Size_TX
		m_OrgItem_ID = m_Item_ID
		m_OrgMfg_ID = m_Mfg_ID
		m_OrgRef_Unit_CD = m_Ref_Unit_CD
		m_OrgRef_Item_CD = m_Ref_Item_CD
		m_OrgItem_Name_TX = m_Item_Name_TX
		m_OrgCategory_ID = m_Category_ID
		m_OrgMfg_Name_TX = m_Mfg_Name_TX
		m_OrgAmnt_NR = m_Amnt_NR
		' The base call runs last, so every Org field already holds the accepted value when it
		' executes.
		MyBase.AcceptChanges
	End Sub
	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit of a session takes the snapshot; a nested or repeated call
		' keeps the earlier one, so CancelEdit rolls back to the state before the first BeginEdit.
		If Not m_Editing Then
			m_OldName_TX = m_Name_TX
			m_OldRef_Count_Sts_CD = m_Ref_Count_Sts_CD
			m_OldInventory_Count_DT = m_Inventory_Count_DT
			m_OldStatus = m_Status
			m_OldDept_ID = m_Dept_ID
			m_OldCat_Name_TX = m_Cat_Name_TX
			m_OldDept_Name_TX = m_Dept_Name_TX
			m_OldUPC_TX = m_UPC_TX
			m_OldCurrent_Inventory_NR = m_Current_Inventory_NR
			m_OldCurrent_Inventory_DT = m_Current_Inventory_DT
			m_OldInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
			m_OldInventory_Count_ID = m_Inventory_Count_ID
			m_OldQty_NR = m_Qty_NR
			m_OldCost_NR = m_Cost_NR
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldStyle_TX = m_Style_TX
			m_OldSize_TX = m_Size_TX
			m_OldItem_ID = m_Item_ID
			m_OldMfg_ID = m_Mfg_ID
			m_OldRef_Unit_CD = m_Ref_Unit_CD
			m_OldRef_Item_CD = m_Ref_Item_CD
			m_OldItem_Name_TX = m_Item_Name_TX
			m_OldCategory_ID = m_Category_ID
			m_OldMfg_Name_TX = m_Mfg_Name_TX
			m_OldAmnt_NR = m_Amnt_NR
		End If
		' Set even when the snapshot was skipped, so the session stays open until CancelEdit or
		' code elsewhere clears the flag.
		m_Editing = True
	End Sub
	Public Overrides Sub CancelEdit()
		' Without an open session the Old fields may be stale or empty, so restoring is skipped
		' and the current values are kept.
		If m_Editing Then
			' Restoring writes the backing fields directly, so bound listeners receive no property
			' change notifications for the rolled-back values.
			m_Name_TX = m_OldName_TX
			m_Ref_Count_Sts_CD = m_OldRef_Count_Sts_CD
			m_Inventory_Count_DT = m_OldInventory_Count_DT
			m_Status = m_OldStatus
			m_Dept_ID = m_OldDept_ID
			m_Cat_Name_TX = m_OldCat_Name_TX
			m_Dept_Name_TX = m_OldDept_Name_TX
			m_UPC_TX = m_OldUPC_TX
			m_Current_Inventory_NR = m_OldCurrent_Inventory_NR
			m_Current_Inventory_DT = m_OldCurrent_Inventory_DT
			m_Inventory_Count_Dtl_ID = m_OldInventory_Count_Dtl_ID
			m_Inventory_Count_ID = m_OldInventory_Count_ID
			m_Qty_NR = m_OldQty_NR
			m_Cost_NR = m_OldCost_NR
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Activ_YN = m_OldActiv_YN
			m_Style_TX = m_OldStyle_TX
			m_Size_TX = m_OldSize_TX
			m_Item_ID = m_OldItem_ID
			m_Mfg_ID = m_OldMfg_ID
			m_Ref_Unit_CD = m_OldRef_Unit_CD
			m_Ref_Item_CD = m_OldRef_Item_CD
			m_Item_Name_TX = m_OldItem_Name_TX
			m_Category_ID = m_OldCategory_ID
			m_Mfg_Name_TX = m_OldMfg_Name_TX
			m_Amnt_NR = m_OldAmnt_NR
		End If
		' This check runs whether or not an edit session was open, so cancelling a new row that
		' has a parent list always removes it from that list.
		If m_NewObject and Not (m_ParentList is Nothing) Then
			m_ParentList.Remove(Me)
		End If
		' Closing the session means the next BeginEdit takes a fresh snapshot.
		m_Editing = False
	End Sub
	
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set
			m_DtoGUID = Value
		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set
			' Every string setter in this class follows the same three rules: it assigns and
			' notifies when going from empty to non-empty, from non-empty to empty, or between two
			' different non-empty strings. When both values are empty nothing happens, so setting
			' "" on a field holding Nothing leaves Nothing in place with no event.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			Else If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property
	Public Property Ref_Count_Sts_CD() As String
		Get
			Return m_Ref_Count_Sts_CD
		End Get
		Set
			' Same rule as Name_TX: for example, a stored "A" set to "A" again neither assigns nor
			' notifies.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Count_Sts_CD) Then
				m_Ref_Count_Sts_CD = Value
				NotifyPropertyChanged("Ref_Count_Sts_CD")
			Else If Not String.IsNullOrEmpty(m_Ref_Count_Sts_CD) And String.IsNullOrEmpty(Value) Then
				m_Ref_Count_Sts_CD = Value
				NotifyPropertyChanged("Ref_Count_Sts_CD")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Count_Sts_CD) AndAlso Not Value.Equals(m_Ref_Count_Sts_CD)
				m_Ref_Count_Sts_CD = Value
				NotifyPropertyChanged("Ref_Count_Sts_CD")
			End If
		End Set
	End Property
	Public Property Inventory_Count_DT() As Nullable(Of Date)
		Get
			' Returns the empty nullable when no date is stored, otherwise the stored date, so
			' callers see the field unchanged.
			If m_Inventory_Count_DT Is Nothing Then
				Return Nothing
			Else
				Return m_Inventory_Count_DT.Value
			End If
		End Get
		Set
			' Not applies to the whole IsNot test here, so this branch means the new value is set
			' and the stored one is empty. Every nullable setter in this class follows the same
			' pattern.
			If value IsNot Nothing And Not m_Inventory_Count_DT IsNot Nothing Then
				m_Inventory_Count_DT = value
				NotifyPropertyChanged("Inventory_Count_DT")
			Else If m_Inventory_Count_DT IsNot Nothing And Not value IsNot Nothing Then
				m_Inventory_Count_DT = value
				NotifyPropertyChanged("Inventory_Count_DT")
			Else If value IsNot Nothing AndAlso m_Inventory_Count_DT IsNot Nothing AndAlso Not value.Equals(m_Inventory_Count_DT)
				m_Inventory_Count_DT = value
				NotifyPropertyChanged("Inventory_Count_DT")
			End If
		End Set
	End Property
	Public Property Status() As String
		Get
			Return m_Status
		End Get
		Set
			' Status follows the same empty and non-empty rules as the other string columns, so a
			' stored "OPEN" set to Nothing notifies, while Nothing set to "" does not.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Status) Then
				m_Status = Value
				NotifyPropertyChanged("Status")
			Else If Not String.IsNullOrEmpty(m_Status) And String.IsNullOrEmpty(Value) Then
				m_Status = Value
				NotifyPropertyChanged("Status")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Not Value.Equals(m_Status)
				m_Status = Value
				NotifyPropertyChanged("Status")
			End If
		End Set
	End Property
	Public Property Dept_ID() As Nullable(Of Decimal)
		Get
			If m_Dept_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Dept_ID.Value
			End If
		End Get
		Set
			' For example, a stored Nothing set to 5 assigns and notifies; a stored 5 set to 5
			' falls through every branch.
			If value IsNot Nothing And Not m_Dept_ID IsNot Nothing Then
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID")
			Else If m_Dept_ID IsNot Nothing And Not value IsNot Nothing Then
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID")
			Else If value IsNot Nothing AndAlso m_Dept_ID IsNot Nothing AndAlso Not value.Equals(m_Dept_ID)
				m_Dept_ID = value
				NotifyPropertyChanged("Dept_ID")
			End If
		End Set
	End Property
	Public Property Cat_Name_TX() As String
		Get
			Return m_Cat_Name_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cat_Name_TX) Then
				m_Cat_Name_TX = Value
				NotifyPropertyChanged("Cat_Name_TX")
			Else If Not String.IsNullOrEmpty(m_Cat_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Cat_Name_TX = Value
				NotifyPropertyChanged("Cat_Name_TX")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cat_Name_TX) AndAlso Not Value.Equals(m_Cat_Name_TX)
				m_Cat_Name_TX = Value
				NotifyPropertyChanged("Cat_Name_TX")
			End If
		End Set
	End Property
	Public Property Dept_Name_TX() As String
		Get
			Return m_Dept_Name_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
				m_Dept_Name_TX = Value
				NotifyPropertyChanged("Dept_Name_TX")
			Else If Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Dept_Name_TX = Value
				NotifyPropertyChanged("Dept_Name_TX")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not Value.Equals(m_Dept_Name_TX)
				m_Dept_Name_TX = Value
				NotifyPropertyChanged("Dept_Name_TX")
			End If
		End Set
	End Property
	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set
			' Because the equality test is ordinal, a UPC value that differs only by leading zeros
			' or spacing is treated as a new value.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
				m_UPC_TX = Value
				NotifyPropertyChanged("UPC_TX")
			Else If Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
				m_UPC_TX = Value
				NotifyPropertyChanged("UPC_TX")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX)
				m_UPC_TX = Value
				NotifyPropertyChanged("UPC_TX")
			End If
		End Set
	End Property
	Public Property Current_Inventory_NR() As Nullable(Of Decimal)
		Get
			If m_Current_Inventory_NR Is Nothing Then
				Return Nothing
			Else
				Return m_Current_Inventory_NR.Value
			End If
		End Get
		Set
			' Decimal equality ignores scale, so a stored 10.0 set to 10.00 is treated as
			' unchanged and raises no notification.
			If value IsNot Nothing And Not m_Current_Inventory_NR IsNot Nothing Then
				m_Current_Inventory_NR = value
				NotifyPropertyChanged("Current_Inventory_NR")
			Else If m_Current_Inventory_NR IsNot Nothing And Not value IsNot Nothing Then
				m_Current_Inventory_NR = value
				NotifyPropertyChanged("Current_Inventory_NR")
			Else If value IsNot Nothing AndAlso m_Current_Inventory_NR IsNot Nothing AndAlso Not value.Equals(m_Current_Inventory_NR)
				m_Current_Inventory_NR = value
				NotifyPropertyChanged("Current_Inventory_NR")
			End If
		End Set
	End Property
	Public Property Current_Inventory_DT() As Nullable(Of Date)
		Get
			If m_Current_Inventory_DT Is Nothing Then
				Return Nothing
			Else
				Return m_Current_Inventory_DT.Value
			End If
		End Get
		Set
			If value IsNot Nothing And Not m_Current_Inventory_DT IsNot Nothing Then
				m_Current_Inventory_DT = value
				NotifyPropertyChanged("Current_Inventory_DT")
			Else If m_Current_Inventory_DT IsNot Nothing And Not value IsNot Nothing Then
				m_Current_Inventory_DT = value
				NotifyPropertyChanged("Current_Inventory_DT")
			Else If value IsNot Nothing AndAlso m_Current_Inventory_DT IsNot Nothing AndAlso Not value.Equals(m_Current_Inventory_DT)
				m_Current_Inventory_DT = value
				NotifyPropertyChanged("Current_Inventory_DT")
			End If
		End Set
	End Property
	Public Property Inventory_Count_Dtl_ID() As Nullable(Of Decimal)
		Get
			If m_Inventory_Count_Dtl_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Inventory_Count_Dtl_ID.Value
			End If
		End Get
		Set
			If value IsNot Nothing And Not m_Inventory_Count_Dtl_ID IsNot Nothing Then
				m_Inventory_Count_Dtl_ID = value
				NotifyPropertyChanged("Inventory_Count_Dtl_ID")
			Else If m_Inventory_Count_Dtl_ID IsNot Nothing And Not value IsNot Nothing Then
				m_Inventory_Count_Dtl_ID = value
				NotifyPropertyChanged("Inventory_Count_Dtl_ID")
			Else If value IsNot Nothing AndAlso m_Inventory_Count_Dtl_ID IsNot Nothing AndAlso Not value.Equals(m_Inventory_Count_Dtl_ID)
				m_Inventory_Count_Dtl_ID = value
				NotifyPropertyChanged("Inventory_Count_Dtl_ID")
			End If
		End Set
	End Property
	Public Property Inventory_Count_ID() As Nullable(Of Decimal)
		Get
			If m_Inventory_Count_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Inventory_Count_ID.Value
			End If
		End Get
		Set
			If value IsNot Nothing And Not m_Inventory_Count_ID IsNot Nothing Then
				m_Inventory_Count_ID = value
				NotifyPropertyChanged("Inventory_Count_ID")
			Else If m_Inventory_Count_ID IsNot Nothing And Not value IsNot Nothing Then
				m_Inventory_Count_ID = value
				NotifyPropertyChanged("Inventory_Count_ID")
			Else If value IsNot Nothing AndAlso m_Inventory_Count_ID IsNot Nothing AndAlso Not value.Equals(m_Inventory_Count_ID)
				m_Inventory_Count_ID = value
				NotifyPropertyChanged("Inventory_Count_ID")
			End If
		End Set
	End Property
	Public Property Qty_NR() As Nullable(Of Decimal)
		Get
			If m_Qty_NR Is Nothing Then
				Return Nothing
			Else
				Return m_Qty_NR.Value
			End If
		End Get
		Set
			' As with the other nullable columns, a change from 3 to Nothing notifies, while a
			' change from Nothing to Nothing does not.
			If value IsNot Nothing And Not m_Qty_NR IsNot Nothing Then
				m_Qty_NR = value
				NotifyPropertyChanged("Qty_NR")
			Else If m_Qty_NR IsNot Nothing And Not value IsNot Nothing Then
				m_Qty_NR = value
				NotifyPropertyChanged("Qty_NR")
			Else If value IsNot Nothing AndAlso m_Qty_NR IsNot Nothing AndAlso Not value.Equals(m_Qty_NR)
				m_Qty_NR = value
				NotifyPropertyChanged("Qty_NR")
			End If
		End Set
	End Property
	Public Property Cost_NR() As Nullable(Of Decimal)
		Get
			If m_Cost_NR Is Nothing Then
				Return Nothing
			Else
				Return m_Cost_NR.Value
			End If
		End Get
		Set
			' A stored 2.50 set to 2.75 goes through the third branch and raises "Cost_NR".
			If value IsNot Nothing And Not m_Cost_NR IsNot Nothing Then
				m_Cost_NR = value
				NotifyPropertyChanged("Cost_NR")
			Else If m_Cost_NR IsNot Nothing And Not value IsNot Nothing Then
				m_Cost_NR = value
				NotifyPropertyChanged("Cost_NR")
			Else If value IsNot Nothing AndAlso m_Cost_NR IsNot Nothing AndAlso Not value.Equals(m_Cost_NR)
				m_Cost_NR = value
				NotifyPropertyChanged("Cost_NR")
			End If
		End Set
	End Property
	Public Property Creat_DT() As Nullable(Of Date)
		Get
			If m_Creat_DT Is Nothing Then
				Return Nothing
			Else
				Return m_Creat_DT.Value
			End If
		End Get
		Set
			If value IsNot Nothing And Not m_Creat_DT IsNot Nothing Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			Else If m_Creat_DT IsNot Nothing And Not value IsNot Nothing Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			Else If value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not value.Equals(m_Creat_DT)
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			Else If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set
			' The same empty and non-empty rules apply, so a stored "Y" cleared to "" notifies and
			' leaves "" stored.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			Else If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property
	Public Property Style_TX() As String
		Get
			Return m_Style_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
				m_Style_TX = Value
				NotifyPropertyChanged("Style_TX")
			Else If Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
				m_Style_TX = Value
				NotifyPropertyChanged("Style_TX")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX)
				m_Style_TX = Value
				NotifyPropertyChanged("Style_TX")
			End If
		End Set
	End Property
	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
				m_Size_TX = Value
				NotifyPropertyChanged("Size_TX")
			Else If Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
				m_Size_TX = Value
				NotifyPropertyChanged("Size_TX")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX)
				m_Size_TX = Value
				NotifyPropertyChanged("Size_TX")
			End If
		End Set
	End Property
	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			If m_Item_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Item_ID.Value
			End If
		End Get
		Set
			' Item_ID also feeds PkId, so a change here changes the key reported by that property,
			' although only "Item_ID" is notified.
			If value IsNot Nothing And Not m_Item_ID IsNot Nothing Then
				m_Item_ID = value
				NotifyPropertyChanged("Item_ID")
			Else If m_Item_ID IsNot Nothing And Not value IsNot Nothing Then
				m_Item_ID = value
				NotifyPropertyChanged("Item_ID")
			Else If value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso Not value.Equals(m_Item_ID)
				m_Item_ID = value
				NotifyPropertyChanged("Item_ID")
			End If
		End Set
	End Property
	Public Property Mfg_ID() As Nullable(Of Decimal)
		Get
			If m_Mfg_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Mfg_ID.Value
			End If
		End Get
		Set
			If value IsNot Nothing And Not m_Mfg_ID IsNot Nothing Then
				m_Mfg_ID = value
				NotifyPropertyChanged("Mfg_ID")
			Else If m_Mfg_ID IsNot Nothing And Not value IsNot Nothing Then
				m_Mfg_ID = value
				NotifyPropertyChanged("Mfg_ID")
			Else If value IsNot Nothing AndAlso m_Mfg_ID IsNot Nothing AndAlso Not value.Equals(m_Mfg_ID)
				m_Mfg_ID = value
				NotifyPropertyChanged("Mfg_ID")
			End If
		End Set
	End Property
	Public Property Ref_Unit_CD() As Nullable(Of Decimal)
		Get
			If m_Ref_Unit_CD Is Nothing Then
				Return Nothing
			Else
				Return m_Ref_Unit_CD.Value
			End If
		End Get
		Set
			If value IsNot Nothing And Not m_Ref_Unit_CD IsNot Nothing Then
				m_Ref_Unit_CD = value
				NotifyPropertyChanged("Ref_Unit_CD")
			Else If m_Ref_Unit_CD IsNot Nothing And Not value IsNot Nothing Then
				m_Ref_Unit_CD = value
				NotifyPropertyChanged("Ref_Unit_CD")
			Else If value IsNot Nothing AndAlso m_Ref_Unit_CD IsNot Nothing AndAlso Not value.Equals(m_Ref_Unit_CD)
				m_Ref_Unit_CD = value
				NotifyPropertyChanged("Ref_Unit_CD")
			End If
		End Set
	End Property
	Public Property Ref_Item_CD() As String
		Get
			Return m_Ref_Item_CD
		End Get
		Set
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
				m_Ref_Item_CD = Value
				NotifyPropertyChanged("Ref_Item_CD")
			Else If Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
				m_Ref_Item_CD = Value
				NotifyPropertyChanged("Ref_Item_CD")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD)
				m_Ref_Item_CD = Value
				NotifyPropertyChanged("Ref_Item_CD")
			End If
		End Set
	End Property
	Public Property Item_Name_TX() As String
		Get
			Return m_Item_Name_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Name_TX) Then
				m_Item_Name_TX = Value
				NotifyPropertyChanged("Item_Name_TX")
			Else If Not String.IsNullOrEmpty(m_Item_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Item_Name_TX = Value
				NotifyPropertyChanged("Item_Name_TX")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Item_Name_TX) AndAlso Not Value.Equals(m_Item_Name_TX)
				m_Item_Name_TX = Value
				NotifyPropertyChanged("Item_Name_TX")
			End If
		End Set
	End Property
	Public Property Category_ID() As Nullable(Of Decimal)
		Get
			If m_Category_ID Is Nothing Then
				Return Nothing
			Else
				Return m_Category_ID.Value
			End If
		End Get
		Set
			If value IsNot Nothing And Not m_Category_ID IsNot Nothing Then
				m_Category_ID = value
				NotifyPropertyChanged("Category_ID")
			Else If m_Category_ID IsNot Nothing And Not value IsNot Nothing Then
				m_Category_ID = value
				NotifyPropertyChanged("Category_ID")
			Else If value IsNot Nothing AndAlso m_Category_ID IsNot Nothing AndAlso Not value.Equals(m_Category_ID)
				m_Category_ID = value
				NotifyPropertyChanged("Category_ID")
			End If
		End Set
	End Property
	Public Property Mfg_Name_TX() As String
		Get
			Return m_Mfg_Name_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mfg_Name_TX) Then
				m_Mfg_Name_TX = Value
				NotifyPropertyChanged("Mfg_Name_TX")
			Else If Not String.IsNullOrEmpty(m_Mfg_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Mfg_Name_TX = Value
				NotifyPropertyChanged("Mfg_Name_TX")
			Else If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Name_TX) AndAlso Not Value.Equals(m_Mfg_Name_TX)
				m_Mfg_Name_TX = Value
				NotifyPropertyChanged("Mfg_Name_TX")
			End If
		End Set
	End Property
	Public Property Amnt_NR() As Nullable(Of Decimal)
		Get
			If m_Amnt_NR Is Nothing Then
				Return Nothing
			Else
				Return m_Amnt_NR.Value
			End If
		End Get
		Set
			' Same nullable rules as the other numeric columns; a stored 0 set to Nothing is a
			' change, because 0 and empty are distinct.
			If value IsNot Nothing And Not m_Amnt_NR IsNot Nothing Then
				m_Amnt_NR = value
				NotifyPropertyChanged("Amnt_NR")
			Else If m_Amnt_NR IsNot Nothing And Not value IsNot Nothing Then
				m_Amnt_NR = value
				NotifyPropertyChanged("Amnt_NR")
			Else If value IsNot Nothing AndAlso m_Amnt_NR IsNot Nothing AndAlso Not value.Equals(m_Amnt_NR)
				m_Amnt_NR = value
				NotifyPropertyChanged("Amnt_NR")
			End If
		End Set
	End Property
	''' <summary>
	''' The Original* properties only read the baseline from AcceptChanges; they reflect BeginEdit
	''' snapshots or later edits only after another AcceptChanges.
	''' </summary>
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Count_Sts_CD() As String
		Get
			Return m_OrgRef_Count_Sts_CD
		End Get
	End Property
	Public ReadOnly Property OriginalInventory_Count_DT() As Nullable(Of Date)
		Get
			Return m_OrgInventory_Count_DT
		End Get
	End Property
	Public ReadOnly Property OriginalStatus() As String
		Get
			Return m_OrgStatus
		End Get
	End Property
	Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgDept_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCat_Name_TX() As String
		Get
			Return m_OrgCat_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalDept_Name_TX() As String
		Get
			Return m_OrgDept_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalUPC_TX() As String
		Get
			Return m_OrgUPC_TX
		End Get
	End Property
	Public ReadOnly Property OriginalCurrent_Inventory_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgCurrent_Inventory_NR
		End Get
	End Property
	Public ReadOnly Property OriginalCurrent_Inventory_DT() As Nullable(Of Date)
		Get
			Return m_OrgCurrent_Inventory_DT
		End Get
	End Property
	Public ReadOnly Property OriginalInventory_Count_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgInventory_Count_Dtl_ID
		End Get
	End Property
	Public ReadOnly Property OriginalInventory_Count_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgInventory_Count_ID
		End Get
	End Property
	Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgQty_NR
		End Get
	End Property
	Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgCost_NR
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property
	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property
	Public ReadOnly Property OriginalStyle_TX() As String
		Get
			Return m_OrgStyle_TX
		End Get
	End Property
	Public ReadOnly Property OriginalSize_TX() As String
		Get
			Return m_OrgSize_TX
		End Get
	End Property
	Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgItem_ID
		End Get
	End Property
	Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgMfg_ID
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
		Get
			Return m_OrgRef_Unit_CD
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Item_CD() As String
		Get
			Return m_OrgRef_Item_CD
		End Get
	End Property
	Public ReadOnly Property OriginalItem_Name_TX() As String
		Get
			Return m_OrgItem_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgCategory_ID
		End Get
	End Property
	Public ReadOnly Property OriginalMfg_Name_TX() As String
		Get
			Return m_OrgMfg_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgAmnt_NR
		End Get
	End Property
	''' <summary>
	''' The key is the item id boxed as an Object; when Item_ID is empty, boxing the empty nullable
	''' yields Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Item_ID
		End Get
	End Property
	''' <summary>
	''' Convenience overload that always accepts the loaded values as the new baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryCountReport)
		LoadDataFromDto(dto, True)
	End Sub
	''' <summary>
	''' Columns are written through the property setters, so the setters' change rules apply. For
	''' example, a dto value of "" for a column currently Nothing leaves Nothing in place. Change
	''' events fire only for columns that really differ.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryCountReport, ByVal Accept As Boolean)
		' The loading bracket opened here is closed by EndDataLoad before the baseline is
		' accepted.
		StartDataLoad
		m_Dto = dto
		DtoGUID = dto.DtoGUID
		' The deleted flag is copied from the dto before any column, so it is set even if a later
		' setter throws.
		IsDeleted = dto.IsDeleted
		Name_TX = dto.Name_TX
		Ref_Count_Sts_CD = dto.Ref_Count_Sts_CD
		Inventory_Count_DT = dto.Inventory_Count_DT
		Status = dto.Status
		Dept_ID = dto.Dept_ID
		Cat_Name_TX = dto.Cat_Name_TX
		Dept_Name_TX = dto.Dept_Name_TX
		UPC_TX = dto.UPC_TX
		Current_Inventory_NR = dto.Current_Inventory_NR
		Current_Inventory_DT = dto.Current_Inventory_DT
		Inventory_Count_Dtl_ID = dto.Inventory_Count_Dtl_ID
		Inventory_Count_ID = dto.Inventory_Count_ID
		Qty_NR = dto.Qty_NR
		Cost_NR = dto.Cost_NR
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Activ_YN = dto.Activ_YN
		Style_TX = dto.Style_TX
		Size_TX = dto.Size_TX
		Item_ID = dto.Item_ID
		Mfg_ID = dto.Mfg_ID
		Ref_Unit_CD = dto.Ref_Unit_CD
		Ref_Item_CD = dto.Ref_Item_CD
		Item_Name_TX = dto.Item_Name_TX
		Category_ID = dto.Category_ID
		Mfg_Name_TX = dto.Mfg_Name_TX
		Amnt_NR = dto.Amnt_NR
		EndDataLoad
		' With Accept False the loaded values stay pending against the previous baseline, so the
		' Original* properties keep their old contents.
		If Accept Then
			AcceptChanges
		End If
		' Child transfer objects are loaded after this row's baseline is settled, whichever value
		' Accept had.
		LoadDataInChildDtos
	End Sub
	''' <summary>
	''' Each call builds a new transfer object from the current property values and keeps it in
	''' m_Dto.
	''' </summary>
	Public Function GetDto() As dtoV_InventoryCountReport
		m_Dto = New dtoV_InventoryCountReport()
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' The two flags are exclusive here: an inserted row that has also changed gets only
		' IsInserted set to True, and a row with neither state leaves both flags at their
		' defaults.
		If IsInserted Then
			m_Dto.IsInserted = True
		Else If HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Name_TX = Name_TX
		m_Dto.Ref_Count_Sts_CD = Ref_Count_Sts_CD
		m_Dto.Inventory_Count_DT = Inventory_Count_DT
		m_Dto.Status = Status
		m_Dto.Dept_ID = Dept_ID
		m_Dto.Cat_Name_TX = Cat_Name_TX
		m_Dto.Dept_Name_TX = Dept_Name_TX
		m_Dto.UPC_TX = UPC_TX
		m_Dto.Current_Inventory_NR = Current_Inventory_NR
		m_Dto.Current_Inventory_DT = Current_Inventory_DT
		m_Dto.Inventory_Count_Dtl_ID = Inventory_Count_Dtl_ID
		m_Dto.Inventory_Count_ID = Inventory_Count_ID
		m_Dto.Qty_NR = Qty_NR
		m_Dto.Cost_NR = Cost_NR
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Style_TX = Style_TX
		m_Dto.Size_TX = Size_TX
		m_Dto.Item_ID = Item_ID
		m_Dto.Mfg_ID = Mfg_ID
		m_Dto.Ref_Unit_CD = Ref_Unit_CD
		m_Dto.Ref_Item_CD = Ref_Item_CD
		m_Dto.Item_Name_TX = Item_Name_TX
		m_Dto.Category_ID = Category_ID
		m_Dto.Mfg_Name_TX = Mfg_Name_TX
		m_Dto.Amnt_NR = Amnt_NR
		' Children are gathered after every column is copied, so the dto returned is complete
		' before it is handed back.
		GetChildDtos
		Return m_Dto
	End Function
	''' <summary>
	''' Copies the current column values into a new object built by the parameterless constructor.
	''' ParentList, IsDeleted, the baseline and any edit snapshot are not carried over, so a clone
	''' can be added to another list without being tied to this one.
	''' </summary>
	Public Function GetClone() As V_InventoryCountReport
		Dim clone As V_InventoryCountReport = New V_InventoryCountReport()
		' The new Guid keeps the clone's dto identity apart from the source, so GetDto on each
		' yields different DtoGUID values.
		clone.DtoGUID = Guid.NewGuid()
		' Values go through the clone's setters, so the empty-string rule applies here too: a
		' source column holding "" stays Nothing on a fresh clone.
		clone.Name_TX = Name_TX
		clone.Ref_Count_Sts_CD = Ref_Count_Sts_CD
		clone.Inventory_Count_DT = Inventory_Count_DT
		clone.Status = Status
		clone.Dept_ID = Dept_ID
		clone.Cat_Name_TX = Cat_Name_TX
		clone.Dept_Name_TX = Dept_Name_TX
		clone.UPC_TX = UPC_TX
		clone.Current_Inventory_NR = Current_Inventory_NR
		clone.Current_Inventory_DT = Current_Inventory_DT
		clone.Inventory_Count_Dtl_ID = Inventory_Count_Dtl_ID
		clone.Inventory_Count_ID = Inventory_Count_ID
		clone.Qty_NR = Qty_NR
		clone.Cost_NR = Cost_NR
		clone.Creat_DT = Creat_DT
		clone.Creat_BY = Creat_BY
		clone.Activ_YN = Activ_YN
		clone.Style_TX = Style_TX
		clone.Size_TX = Size_TX
		clone.Item_ID = Item_ID
		clone.Mfg_ID = Mfg_ID
		clone.Ref_Unit_CD = Ref_Unit_CD
		clone.Ref_Item_CD = Ref_Item_CD
		clone.Item_Name_TX = Item_Name_TX
		clone.Category_ID = Category_ID
		clone.Mfg_Name_TX = Mfg_Name_TX
		clone.Amnt_NR = Amnt_NR
		' No AcceptChanges is called on the clone, so its Original* properties are not set from
		' the copied values.
		Return clone
	End Function
	

End Class
