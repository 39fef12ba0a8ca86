
''' <summary>
''' Holds one item's totals (item id, last ordered quantity, active flag, two dates, sales history
''' and a history-days setting) as an editable record with change tracking. Each field has three
''' copies: the current value, an "Old" snapshot that BeginEdit takes and CancelEdit restores, and
''' an "Org" baseline that AcceptChanges records and the Original* properties expose. Setters raise
''' NotifyPropertyChanged only when the value actually changes. Assigning ParentList links the
''' record to a LocalItemTotalCollection and copies that collection's two database connections onto
''' the record.
''' </summary>
Public Class	LocalItemTotal

	Inherits		GalriVik.BaseBizDataObject

	''' <summary>
	''' Item_ID is also what PkId returns as the record's key.
	''' </summary>
	Private	m_Item_ID	As	Nullable(Of Decimal)
	Private	m_Last_Ordered_Qty_NR	As	Nullable(Of Decimal)
	Private	m_Activ_YN	As	String
	Private	m_Mod_DT	As	Nullable(Of DateTime)
	Private	m_PO_DT	As	Nullable(Of DateTime)
	Private	m_Sales_History_NR	As	Nullable(Of Decimal)
	''' <summary>
	''' Kept as a string even though the name suggests a number. Its setter treats Nothing and "" as
	''' the same empty state.
	''' </summary>
	Private	m_History_Days_Setting_NR	As	String

	''' <summary>
	''' Collection code in the same assembly can assign this field directly, which skips the
	''' connection copying done by the ParentList setter.
	''' </summary>
	Friend	m_ParentList	As	LocalItemTotalCollection

	Public	Sub		New()

		LoadNew()

	End	Sub

	''' <summary>
	''' Assigns the fields directly rather than through the setters, so no change notifications are
	''' raised. The Old and Org copies stay empty until BeginEdit or AcceptChanges is called.
	''' </summary>
	Public	Sub		New(	nItem_ID	As	Nullable(Of Decimal),	nLast_Ordered_Qty_NR	As	Nullable(Of Decimal),	nActiv_YN	As	String,	nMod_DT	As	Nullable(Of DateTime),	nPO_DT	As	Nullable(Of DateTime),	nSales_History_NR	As	Nullable(Of Decimal),	nHistory_Days_Setting_NR	As	String)

		m_Item_ID	=	nItem_ID
		m_Last_Ordered_Qty_NR	=	nLast_Ordered_Qty_NR
		m_Activ_YN	=	nActiv_YN
		m_Mod_DT	=	nMod_DT
		m_PO_DT	=	nPO_DT
		m_Sales_History_NR	=	nSales_History_NR
		m_History_Days_Setting_NR	=	nHistory_Days_Setting_NR

	End	Sub

	Public	Property	ParentList	As	LocalItemTotalCollection
		Get
			Return	m_ParentList
		End	Get
		Set(value	As	LocalItemTotalCollection)
			m_ParentList	=	value
			' value.DBConn is read without a null check, so assigning Nothing to ParentList throws
			' here after m_ParentList has already been cleared.
			SetDBConn(value.DBConn)
			LocalSetDBConn(value.LocalDBConn)
		End	Set
	End	Property

	''' <summary>
	''' Copies the current values into the Org fields before the base call, so the current state
	''' becomes the baseline that the Original* properties report.
	''' </summary>
	Public	Overrides	Sub		AcceptChanges()

		m_OrgItem_ID	=	m_Item_ID
		m_OrgLast_Ordered_Qty_NR	=	m_Last_Ordered_Qty_NR
		m_OrgActiv_YN	=	m_Activ_YN
		m_OrgMod_DT	=	m_Mod_DT
		m_OrgPO_DT	=	m_PO_DT
		m_OrgSales_History_NR	=	m_Sales_History_NR
		m_OrgHistory_Days_Setting_NR	=	m_History_Days_Setting_NR

		MyBase.AcceptChanges()

	End	Sub

	Public	Overrides	Sub		BeginEdit()

		' Only the first BeginEdit of an edit session takes the snapshot, and repeated calls keep
		' it. For example, BeginEdit, then Item_ID 5 to 7, then BeginEdit again, then CancelEdit
		' restores 5.
		If	Not	m_Editing	Then

			m_OldItem_ID	=	m_Item_ID
			m_OldLast_Ordered_Qty_NR	=	m_Last_Ordered_Qty_NR
			m_OldActiv_YN	=	m_Activ_YN
			m_OldMod_DT	=	m_Mod_DT
			m_OldPO_DT	=	m_PO_DT
			m_OldSales_History_NR	=	m_Sales_History_NR
			m_OldHistory_Days_Setting_NR	=	m_History_Days_Setting_NR

		End	If
		m_Editing	=	True

	End	Sub

	Public	Overrides	Sub		CancelEdit()

		' Restores the fields directly, so bound listeners get no change notifications for the
		' rollback.
		If	m_Editing	Then

			m_Item_ID	=	m_OldItem_ID
			m_Last_Ordered_Qty_NR	=	m_OldLast_Ordered_Qty_NR
			m_Activ_YN	=	m_OldActiv_YN
			m_Mod_DT	=	m_OldMod_DT
			m_PO_DT	=	m_OldPO_DT
			m_Sales_History_NR	=	m_OldSales_History_NR
			m_History_Days_Setting_NR	=	m_OldHistory_Days_Setting_NR

		End	If

		' This check runs whether or not an edit was open. A new record that is cancelled while it
		' belongs to a collection is taken out of that collection.
		If	m_NewObject	And	m_ParentList	IsNot	Nothing	Then

			m_ParentList.Remove(Me)

		End	If

		m_Editing	=	False

	End	Sub

	Public	Property	Item_ID	As	Nullable(Of Decimal)
		Get
			If	m_Item_ID.HasValue	Then
				Return	m_Item_ID.Value
			Else
				Return	Nothing
			End	If
		End	Get
		Set(value	As	Nullable(Of Decimal))
			' There are three change cases: empty to value, value to empty, and value to a
			' different value. Assigning an equal value, or Nothing over Nothing, raises nothing.
			' Decimal equality ignores scale, so replacing 3 with 3.0 raises nothing.
			If	value.HasValue	And	Not	m_Item_ID.HasValue	Then
				m_Item_ID	=	value
				NotifyPropertyChanged("Item_ID")
			ElseIf	m_Item_ID.HasValue	And	Not	value.HasValue	Then
				m_Item_ID	=	value
				NotifyPropertyChanged("Item_ID")
			ElseIf	value.HasValue	AndAlso	m_Item_ID.HasValue	AndAlso	Not	value.Equals(m_Item_ID)	Then
				m_Item_ID	=	value
				NotifyPropertyChanged("Item_ID")
			End	If
		End	Set
	End	Property

	Public	Property	Last_Ordered_Qty_NR	As	Nullable(Of Decimal)
		Get
			If	m_Last_Ordered_Qty_NR.HasValue	Then
				Return	m_Last_Ordered_Qty_NR.Value
			Else
				Return	Nothing
			End	If
		End	Get
		Set(value	As	Nullable(Of Decimal))
			If	value.HasValue	And	Not	m_Last_Ordered_Qty_NR.HasValue	Then
				m_Last_Ordered_Qty_NR	=	value
				NotifyPropertyChanged("Last_Ordered_Qty_NR")
			ElseIf	m_Last_Ordered_Qty_NR.HasValue	And	Not	value.HasValue	Then
				m_Last_Ordered_Qty_NR	=	value
				NotifyPropertyChanged("Last_Ordered_Qty_NR")
			ElseIf	value.HasValue	AndAlso	m_Last_Ordered_Qty_NR.HasValue	AndAlso	Not	value.Equals(m_Last_Ordered_Qty_NR)	Then
				m_Last_Ordered_Qty_NR	=	value
				NotifyPropertyChanged("Last_Ordered_Qty_NR")
			End	If
		End	Set
	End	Property

	Public	Property	Activ_YN	As	String
		Get
			Return	m_Activ_YN
		End	Get
		Set(value	As	String)
			' Nothing and "" count as the same empty state. Replacing "" with Nothing changes
			' nothing and raises nothing, so the field keeps "". The comparison is case-sensitive,
			' so "Y" to "y" does notify.
			If	Not	String.IsNullOrEmpty(value)	And	String.IsNullOrEmpty(m_Activ_YN)	Then
				m_Activ_YN	=	value
				NotifyPropertyChanged("Activ_YN")
			ElseIf	Not	String.IsNullOrEmpty(m_Activ_YN)	And	String.IsNullOrEmpty(value)	Then
				m_Activ_YN	=	value
				NotifyPropertyChanged("Activ_YN")
			ElseIf	Not	String.IsNullOrEmpty(value)	AndAlso	Not	String.IsNullOrEmpty(m_Activ_YN)	AndAlso	Not	value.Equals(m_Activ_YN)	Then
				m_Activ_YN	=	value
				NotifyPropertyChanged("Activ_YN")
			End	If
		End	Set
	End	Property

	Public	Property	Mod_DT	As	Nullable(Of DateTime)
		Get
			If	m_Mod_DT.HasValue	Then
				Return	m_Mod_DT.Value
			Else
				Return	Nothing
			End	If
		End	Get
		Set(value	As	Nullable(Of DateTime))
			If	value.HasValue	And	Not	m_Mod_DT.HasValue	Then
				m_Mod_DT	=	value
				NotifyPropertyChanged("Mod_DT")
			ElseIf	m_Mod_DT.HasValue	And	Not	value.HasValue	Then
				m_Mod_DT	=	value
				NotifyPropertyChanged("Mod_DT")
			ElseIf	value.HasValue	AndAlso	m_Mod_DT.HasValue	AndAlso	Not	value.Equals(m_Mod_DT)	Then
				m_Mod_DT	=	value
				NotifyPropertyChanged("Mod_DT")
			End	If
		End	Set
	End	Property

	Public	Property	PO_DT	As	Nullable(Of DateTime)
		Get
			If	m_PO_DT.HasValue	Then
				Return	m_PO_DT.Value
			Else
				Return	Nothing
			End	If
		End	Get
		Set(value	As	Nullable(Of DateTime))
			If	value.HasValue	And	Not	m_PO_DT.HasValue	Then
				m_PO_DT	=	value
				NotifyPropertyChanged("PO_DT")
			ElseIf	m_PO_DT.HasValue	And	Not	value.HasValue	Then
				m_PO_DT	=	value
				NotifyPropertyChanged("PO_DT")
			ElseIf	value.HasValue	AndAlso	m_PO_DT.HasValue	AndAlso	Not	value.Equals(m_PO_DT)	Then
				m_PO_DT	=	value
				NotifyPropertyChanged("PO_DT")
			End	If
		End	Set
	End	Property

	Public	Property	Sales_History_NR	As	Nullable(Of Decimal)
		Get
			If	m_Sales_History_NR.HasValue	Then
				Return	m_Sales_History_NR.Value
			Else
				Return	Nothing
			End	If
		End	Get
		Set(value	As	Nullable(Of Decimal))
			If	value.HasValue	And	Not	m_Sales_History_NR.HasValue	Then
				m_Sales_History_NR	=	value
				NotifyPropertyChanged("Sales_History_NR")
			ElseIf	m_Sales_History_NR.HasValue	And	Not	value.HasValue	Then
				m_Sales_History_NR	=	value
				NotifyPropertyChanged("Sales_History_NR")
			ElseIf	value.HasValue	AndAlso	m_Sales_History_NR.HasValue	AndAlso	Not	value.Equals(m_Sales_History_NR)	Then
				m_Sales_History_NR	=	value
				NotifyPropertyChanged("Sales_History_NR")
			End	If
		End	Set
	End	Property

	Public	Property	History_Days_Setting_NR	As	String
		Get
			Return	m_History_Days_Setting_NR
		End	Get
		Set(value	As	String)
			' This uses the same empty-string rule as Activ_YN. Switching between "" and Nothing
			' is ignored, and any other differing text is stored and notified.
			If	Not	String.IsNullOrEmpty(value)	And	String.IsNullOrEmpty(m_History_Days_Setting_NR)	Then
				m_History_Days_Setting_NR	=	value
				NotifyPropertyChanged("History_Days_Setting_NR")
			ElseIf	Not	String.IsNullOrEmpty(m_History_Days_Setting_NR)	And	String.IsNullOrEmpty(value)	Then
				m_History_Days_Setting_NR	=	value
				NotifyPropertyChanged("History_Days_Setting_NR")
			ElseIf	Not	String.IsNullOrEmpty(value)	AndAlso	Not	String.IsNullOrEmpty(m_History_Days_Setting_NR)	AndAlso	Not	value.Equals(m_History_Days_Setting_NR)	Then
				m_History_Days_Setting_NR	=	value
				NotifyPropertyChanged("History_Days_Setting_NR")
			End	If
		End	Set
	End	Property

	'	Original	values

	Private	m_OldItem_ID	As	Nullable(Of Decimal)
	''' <summary>
	''' These snapshots are written only by BeginEdit and read only by CancelEdit.
	''' </summary>
	Private	m_OldLast_Ordered_Qty_NR	As	Nullable(Of Decimal)
	Private	m_OldActiv_YN	As	String
	Private	m_OldMod_DT	As	Nullable(Of DateTime)
	Private	m_OldPO_DT	As	Nullable(Of DateTime)
	Private	m_OldSales_History_NR	As	Nullable(Of Decimal)
	Private	m_OldHistory_Days_Setting_NR	As	String

	''' <summary>
	''' These baselines are written only by AcceptChanges, so every Original* property returns
	''' Nothing until AcceptChanges has run once.
	''' </summary>
	Private	m_OrgItem_ID	As	Nullable(Of Decimal)
	Private	m_OrgLast_Ordered_Qty_NR	As	Nullable(Of Decimal)
	Private	m_OrgActiv_YN	As	String
	Private	m_OrgMod_DT	As	Nullable(Of DateTime)
	Private	m_OrgPO_DT	As	Nullable(Of DateTime)
	Private	m_OrgSales_History_NR	As	Nullable(Of Decimal)
	Private	m_OrgHistory_Days_Setting_NR	As	String

	Public	ReadOnly	Property	OriginalItem_ID	As	Nullable(Of Decimal)
		Get
			Return	m_OrgItem_ID
		End	Get
	End	Property

	Public	ReadOnly	Property	OriginalLast_Ordered_Qty_NR	As	Nullable(Of Decimal)
		Get
			Return	m_OrgLast_Ordered_Qty_NR
		End	Get
	End	Property

	Public	ReadOnly	Property	OriginalActiv_YN	As	String
		Get
			Return	m_OrgActiv_YN
		End	Get
	End	Property

	Public	ReadOnly	Property	OriginalMod_DT	As	Nullable(Of DateTime)
		Get
			Return	m_OrgMod_DT
		End	Get
	End	Property

	Public	ReadOnly	Property	OriginalPO_DT	As	Nullable(Of DateTime)
		Get
			Return	m_OrgPO_DT
		End	Get
	End	Property

	Public	ReadOnly	Property	OriginalSales_History_NR	As	Nullable(Of Decimal)
		Get
			Return	m_OrgSales_History_NR
		End	Get
	End	Property

	Public	ReadOnly	Property	OriginalHistory_Days_Setting_NR	As	String
		Get
			Return	m_OrgHistory_Days_Setting_NR
		End	Get
	End	Property

	''' <summary>
	''' Returns the key boxed as an Object. This is Nothing while Item_ID is unset.
	''' </summary>
	Public	Overrides	ReadOnly	Property	PkId	As	Object
		Get
			Return	Item_ID
		End	Get
	End	Property

	''' <summary>
	''' Builds the copy through the property setters of a freshly constructed record, so every
	''' differing non-empty value raises a change notification on the clone. The Old and Org
	''' snapshots and ParentList are not copied. An empty-string source value leaves the clone's
	''' field as the new record already holds it.
	''' </summary>
	Public	Function	GetClone()	As	LocalItemTotal

		Return	New	LocalItemTotal	With	{
					.Item_ID	=	Item_ID,
					.Last_Ordered_Qty_NR	=	Last_Ordered_Qty_NR,
					.Activ_YN	=	Activ_YN,
					.Mod_DT	=	Mod_DT,
					.PO_DT	=	PO_DT,
					.Sales_History_NR	=	Sales_History_NR,
					.History_Days_Setting_NR	=	History_Days_Setting_NR
				}

	End	Function

End	Class

