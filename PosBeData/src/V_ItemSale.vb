''' <summary>
''' Holds one item sales row (item, quantity, total, store, sale date, cost and dollars sold) as an
''' editable object that is loaded from and turned back into a PosCommon dtoV_ItemSale. Each column
''' is kept three times: the current value, an Old snapshot taken by BeginEdit and restored by
''' CancelEdit, and an Org baseline set by AcceptChanges and read through the Original properties.
''' LoadDataFromDto pushes dto values through the property setters between StartDataLoad and
''' EndDataLoad and, by default, then accepts them as the baseline. GetDto builds a fresh dto from
''' the current values plus the base class insert and change flags. A new object whose edit is
''' cancelled removes itself from its parent collection.
''' </summary>
Public Class V_ItemSale
	Inherits GalriVik.BaseBizDataObject

#Region " Declarations "

	''' <summary>
	''' Copied from the loaded dto and written back by GetDto, so the dto identifier survives a load
	''' and save round trip.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Last dto loaded or built; GetDto replaces it on every call.
	''' </summary>
	Private m_Dto As PosCommon.dtoV_ItemSale
	Private m_Item_ID As Decimal?
	Private m_Qty As Decimal?
	Private m_Total As Decimal?
	Private m_Store_ID As Decimal?
	Private m_Sale_DT As Date?
	Private m_Cost_NR As Decimal?
	Private m_Dol_Sold_NR As Decimal?
	''' <summary>
	''' Snapshot of the current values, taken by the first BeginEdit and read back only by
	''' CancelEdit.
	''' </summary>
	Private m_OldItem_ID As Decimal?
	Private m_OldQty As Decimal?
	Private m_OldTotal As Decimal?
	Private m_OldStore_ID As Decimal?
	Private m_OldSale_DT As Date?
	Private m_OldCost_NR As Decimal?
	Private m_OldDol_Sold_NR As Decimal?
	''' <summary>
	''' Baseline values, set only by AcceptChanges, so they stay Nothing until it first runs.
	''' </summary>
	Private m_OrgItem_ID As Decimal?
	Private m_OrgQty As Decimal?
	Private m_OrgTotal As Decimal?
	Private m_OrgStore_ID As Decimal?
	Private m_OrgSale_DT As Date?
	Private m_OrgCost_NR As Decimal?
	Private m_OrgDol_Sold_NR As Decimal?

	' non table variables
	Friend m_ParentList As V_ItemSaleCollection
	Public ReadOnly Property Margin As Decimal
		Get
			' If Dol_Sold_NR is Nothing, the lifted comparisons are not True and the result is 0.
			' Requiring Dol_Sold_NR to be nonzero avoids dividing by zero, and zero profit also
			' returns 0.
			If Cost_NR.HasValue AndAlso Dol_Sold_NR - Cost_NR <> 0 AndAlso Dol_Sold_NR <> 0 Then
				Dim oGrossProfit As Decimal? = Dol_Sold_NR - Cost_NR
				' Worked example: Dol_Sold_NR 200 and Cost_NR 150 give a profit of 50 and a margin
				' of 50 / 200 = 0.25.
				Dim oMargin As Decimal? = oGrossProfit / Dol_Sold_NR
				Return oMargin.Value
			End If
			Return 0
		End Get
	End Property

#End Region

	Public Sub New()
		MyBase.New()
		' Only this constructor calls LoadNew; the field constructor below skips it.
		LoadNew()
	End Sub

	''' <summary>
	''' Writes the backing fields directly, so no change notification is raised. The Org values stay
	''' Nothing until AcceptChanges is called.
	''' </summary>
	Public Sub New(ByVal nItem_ID As Decimal?, ByVal nQty As Decimal?, ByVal nTotal As Decimal?,
				   ByVal nStore_ID As Decimal?, ByVal nSale_DT As Date?, ByVal nCost_NR As Decimal?, ByVal nDol_Sold_NR As Decimal?)
		MyBase.New()
		m_Item_ID = nItem_ID
		m_Qty = nQty
		m_Total = nTotal
		m_Store_ID = nStore_ID
		m_Sale_DT = nSale_DT
		m_Cost_NR = nCost_NR
		m_Dol_Sold_NR = nDol_Sold_NR
	End Sub

#Region " Public Properties "

	Public Property ParentList As V_ItemSaleCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As V_ItemSaleCollection)
			m_ParentList = value
		End Set
	End Property

	Public Overrides Sub AcceptChanges()
		' Copies the current values into the baseline before the base class runs its own accept
		' logic.
		m_OrgItem_ID = m_Item_ID
		m_OrgQty = m_Qty
		m_OrgTotal = m_Total
		m_OrgStore_ID = m_Store_ID
		m_OrgSale_DT = m_Sale_DT
		m_OrgCost_NR = m_Cost_NR
		m_OrgDol_Sold_NR = m_Dol_Sold_NR
		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' Nested BeginEdit calls keep the first snapshot, so CancelEdit restores the values from
		' before the outermost edit began.
		If Not m_Editing Then
			m_OldItem_ID = m_Item_ID
			m_OldQty = m_Qty
			m_OldTotal = m_Total
			m_OldStore_ID = m_Store_ID
			m_OldSale_DT = m_Sale_DT
			m_OldCost_NR = m_Cost_NR
			m_OldDol_Sold_NR = m_Dol_Sold_NR
		End If
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		' Values are restored only inside an edit; without one the Old fields may hold a stale
		' snapshot.
		If m_Editing Then
			m_Item_ID = m_OldItem_ID
			m_Qty = m_OldQty
			m_Total = m_OldTotal
			m_Store_ID = m_OldStore_ID
			m_Sale_DT = m_OldSale_DT
			m_Cost_NR = m_OldCost_NR
			m_Dol_Sold_NR = m_OldDol_Sold_NR
		End If
		' Runs whether or not an edit was open, so cancelling a new object always removes it from
		' its parent list.
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property

	Public Property Item_ID() As Decimal?
		Get
			' Returns Nothing when no value is set, which gives the same result as returning the
			' field.
			If m_Item_ID.HasValue Then
				Return m_Item_ID.Value
			Else
				Return Nothing
			End If
		End Get
		Set
			' A notification is raised only on a real change: Nothing to a value, a value to
			' Nothing, or one value to a different one. Assigning the same value, or Nothing over
			' Nothing, changes nothing and raises nothing.
			If Value.HasValue And m_Item_ID.HasValue = False Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			ElseIf m_Item_ID.HasValue And Value.HasValue = False Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue) AndAlso Value.Equals(m_Item_ID) = False Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			End If
		End Set
	End Property

	Public Property Qty() As Decimal?
		Get
			If m_Qty.HasValue Then
				Return m_Qty.Value
			Else
				Return Nothing
			End If
		End Get
		Set
			' Same change-only rule as Item_ID; every column setter below repeats it.
			If Value.HasValue And m_Qty.HasValue = False Then
				m_Qty = Value
				NotifyPropertyChanged("Qty")
			ElseIf m_Qty.HasValue And Value.HasValue = False Then
				m_Qty = Value
				NotifyPropertyChanged("Qty")
			ElseIf (Value.HasValue AndAlso m_Qty.HasValue) AndAlso Value.Equals(m_Qty) = False Then
				m_Qty = Value
				NotifyPropertyChanged("Qty")
			End If
		End Set
	End Property

	Public Property Total() As Decimal?
		Get
			If m_Total.HasValue Then
				Return m_Total.Value
			Else
				Return Nothing
			End If
		End Get
		Set
			If Value.HasValue And m_Total.HasValue = False Then
				m_Total = Value
				NotifyPropertyChanged("Total")
			ElseIf m_Total.HasValue And Value.HasValue = False Then
				m_Total = Value
				NotifyPropertyChanged("Total")
			ElseIf (Value.HasValue AndAlso m_Total.HasValue) AndAlso Value.Equals(m_Total) = False Then
				m_Total = Value
				NotifyPropertyChanged("Total")
			End If
		End Set
	End Property

	Public Property Store_ID() As Decimal?
		Get
			If m_Store_ID.HasValue Then
				Return m_Store_ID.Value
			Else
				Return Nothing
			End If
		End Get
		Set
			If Value.HasValue And m_Store_ID.HasValue = False Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf m_Store_ID.HasValue And Value.HasValue = False Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf (Value.HasValue AndAlso m_Store_ID.HasValue) AndAlso Value.Equals(m_Store_ID) = False Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property

	Public Property Sale_DT() As Date?
		Get
			If m_Sale_DT.HasValue Then
				Return m_Sale_DT.Value
			Else
				Return Nothing
			End If
		End Get
		Set
			' Date values are compared with Equals, so a different time of day on the same date
			' still counts as a change.
			If Value.HasValue And m_Sale_DT.HasValue = False Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			ElseIf m_Sale_DT.HasValue And Value.HasValue = False Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			ElseIf (Value.HasValue AndAlso m_Sale_DT.HasValue) AndAlso Value.Equals(m_Sale_DT) = False Then
				m_Sale_DT = Value
				NotifyPropertyChanged("Sale_DT")
			End If
		End Set
	End Property

	Public Property Cost_NR() As Decimal?
		Get
			If m_Cost_NR.HasValue Then
				Return m_Cost_NR.Value
			Else
				Return Nothing
			End If
		End Get
		Set
			If Value.HasValue And m_Cost_NR.HasValue = False Then
				m_Cost_NR = Value
				NotifyPropertyChanged("Cost_NR")
			ElseIf m_Cost_NR.HasValue And Value.HasValue = False Then
				m_Cost_NR = Value
				NotifyPropertyChanged("Cost_NR")
			ElseIf (Value.HasValue AndAlso m_Cost_NR.HasValue) AndAlso Value.Equals(m_Cost_NR) = False Then
				m_Cost_NR = Value
				NotifyPropertyChanged("Cost_NR")
			End If
		End Set
	End Property

	Public Property Dol_Sold_NR() As Decimal?
		Get
			If m_Dol_Sold_NR.HasValue Then
				Return m_Dol_Sold_NR.Value
			Else
				Return Nothing
			End If
		End Get
		Set
			If Value.HasValue And m_Dol_Sold_NR.HasValue = False Then
				m_Dol_Sold_NR = Value
				NotifyPropertyChanged("Dol_Sold_NR")
			ElseIf m_Dol_Sold_NR.HasValue And Value.HasValue = False Then
				m_Dol_Sold_NR = Value
				NotifyPropertyChanged("Dol_Sold_NR")
			ElseIf (Value.HasValue AndAlso m_Dol_Sold_NR.HasValue) AndAlso Value.Equals(m_Dol_Sold_NR) = False Then
				m_Dol_Sold_NR = Value
				NotifyPropertyChanged("Dol_Sold_NR")
			End If
		End Set
	End Property

	Public ReadOnly Property OriginalItem_ID() As Decimal?
		Get
			' Returns the value as of the last AcceptChanges, not the value held before the
			' current edit.
			Return m_OrgItem_ID
		End Get
	End Property

	Public ReadOnly Property OriginalQty() As Decimal?
		Get
			Return m_OrgQty
		End Get
	End Property

	Public ReadOnly Property OriginalTotal() As Decimal?
		Get
			Return m_OrgTotal
		End Get
	End Property

	Public ReadOnly Property OriginalStore_ID() As Decimal?
		Get
			Return m_OrgStore_ID
		End Get
	End Property

	Public ReadOnly Property OriginalSale_DT() As Date?
		Get
			Return m_OrgSale_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCost_NR() As Decimal?
		Get
			Return m_OrgCost_NR
		End Get
	End Property

	Public ReadOnly Property OriginalDol_Sold_NR() As Decimal?
		Get
			Return m_OrgDol_Sold_NR
		End Get
	End Property

	Public Overrides ReadOnly Property PkId As Object
		Get
			' The row is keyed by Item_ID alone, so the key is Nothing until an item id is set.
			Return Item_ID
		End Get
	End Property

#End Region

#Region "Public Methods"

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemSale)
		' Loads the dto and accepts it as the baseline by default.
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemSale, ByVal Accept As Boolean)
		' Values go through the property setters, so their change checks and notifications run,
		' wrapped between StartDataLoad and EndDataLoad.
		StartDataLoad()
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		Me.Item_ID = dto.Item_ID
		Me.Qty = dto.Qty
		Me.Total = dto.Total
		Me.Store_ID = dto.Store_ID
		Me.Sale_DT = dto.Sale_DT
		Me.Cost_NR = dto.Cost_NR
		Me.Dol_Sold_NR = dto.Dol_Sold_NR
		EndDataLoad()
		' When Accept is False, the Org baseline keeps its earlier values, so the loaded data can
		' still be seen as changed.
		If Accept Then AcceptChanges()
		LoadDataInChildDtos()
	End Sub

	Public Function GetDto() As PosCommon.dtoV_ItemSale
		' A new dto is built on each call instead of reusing the one that was loaded.
		m_Dto = New PosCommon.dtoV_ItemSale
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' IsInserted takes priority over HasChanges, so only one flag is set; for example, a row
		' that was inserted and then edited is sent with only IsInserted True.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Item_ID = Me.Item_ID
		m_Dto.Qty = Me.Qty
		m_Dto.Total = Me.Total
		m_Dto.Store_ID = Me.Store_ID
		m_Dto.Sale_DT = Me.Sale_DT
		m_Dto.Cost_NR = Me.Cost_NR
		m_Dto.Dol_Sold_NR = Me.Dol_Sold_NR
		' Child dtos are gathered after the row's own columns are filled in.
		GetChildDtos()
		Return m_Dto
	End Function

	Public Function GetClone() As V_ItemSale
		' The clone is made with the default constructor and filled through the setters, so only
		' the seven columns are copied. DtoGUID, the parent list, the baseline values and the
		' deleted flag are not carried over.
		Dim oObject As New V_ItemSale()
		oObject.Item_ID = Item_ID
		oObject.Qty = Qty
		oObject.Total = Total
		oObject.Store_ID = Store_ID
		oObject.Sale_DT = Sale_DT
		oObject.Cost_NR = Cost_NR
		oObject.Dol_Sold_NR = Dol_Sold_NR
		Return oObject
	End Function

#End Region

End Class
