' Holds one row of fourteen report fields as current values plus two snapshots: the Org fields,
' written by AcceptChanges and read back through the Original properties, and the Old fields,
' written by BeginEdit and restored by CancelEdit. Data comes in three ways. The value constructor
' writes the fields directly. LoadDataFromDto fills them through the property setters and by
' default then accepts them. GetClone copies them from another instance. Data goes out through
' GetDto, which builds a fresh dtoV_InventoryAdjustmentReport on each call. Each of the fourteen
' field setters stores a value and raises NotifyPropertyChanged only when it differs from the
' stored one, and null and empty strings count as the same.
Imports PosCommon

Public Class V_InventoryAdjustmentReport
	Inherits GalriVik.BaseBizDataObject

	' ''' <summary>
	' ''' Override of the default constructor.
	' ''' </summary>
	' ''' <remarks>
	' ''' Enforces initial object state.
	' ''' </remarks>
	Public Sub New()
		' The parameterless path hands initial state to the base LoadNew, and GetClone relies on
		' this constructor, so clones start from that state rather than from the value
		' constructor's.
		LoadNew()
	End Sub
	''' <summary>
	''' Constructor to initialize object with values.
	''' </summary>
	''' <remarks>
	''' Does not call LoadNew()!
	''' </remarks>
	Public Sub New(nInventory_Adjust_ID As System.Nullable(Of Decimal), nInventory_Adjust_DT As System.Nullable(Of System.DateTime), nadjustment_name_tx As String, nStatus As String, nItemNum As String, nitem_name_tx As String, nStyle_TX As String, nSize_TX As String, nColor_Name_TX As String, nQty_NR As System.Nullable(Of Decimal), nCost_NR As System.Nullable(Of Decimal), nreason_tx As String, nLocation_Name_TX As String, nWarehouse_Name_TX As String)

		' Fields are written directly, so no change notification fires and the Org and Old
		' snapshots stay unset until AcceptChanges or BeginEdit runs; for example OriginalQty_NR
		' returns Nothing even when nQty_NR is 5.
		m_Inventory_Adjust_ID = nInventory_Adjust_ID
		m_Inventory_Adjust_DT = nInventory_Adjust_DT
		m_adjustment_name_tx = nadjustment_name_tx
		m_Status = nStatus
		m_ItemNum = nItemNum
		m_item_name_tx = nitem_name_tx
		m_Style_TX = nStyle_TX
		m_Size_TX = nSize_TX
		m_Color_Name_TX = nColor_Name_TX
		m_Qty_NR = nQty_NR
		m_Cost_NR = nCost_NR
		m_reason_tx = nreason_tx
		m_Location_Name_TX = nLocation_Name_TX
		m_Warehouse_Name_TX = nWarehouse_Name_TX

	End Sub

	''' <summary>
	''' DTO identity passed to and from the dto, while GetClone gives each copy a new one instead of
	''' sharing it.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Last DTO given to LoadDataFromDto or built by GetDto; each GetDto call replaces it with a
	''' new instance.
	''' </summary>
	Private m_Dto As dtoV_InventoryAdjustmentReport
	''' <summary>
	''' Current values, read and written through the public properties below.
	''' </summary>
	Private m_Inventory_Adjust_ID As System.Nullable(Of Decimal)
	Private m_Inventory_Adjust_DT As System.Nullable(Of System.DateTime)
	Private m_adjustment_name_tx As String
	Private m_Status As String
	Private m_ItemNum As String
	Private m_item_name_tx As String
	Private m_Style_TX As String
	Private m_Size_TX As String
	Private m_Color_Name_TX As String
	Private m_Qty_NR As System.Nullable(Of Decimal)
	Private m_Cost_NR As System.Nullable(Of Decimal)
	Private m_reason_tx As String
	Private m_Location_Name_TX As String
	Private m_Warehouse_Name_TX As String

	''' <summary>
	''' Accepted-state snapshot, copied from the current values by AcceptChanges and exposed only
	''' through the Original read-only properties.
	''' </summary>
	Private m_OrgInventory_Adjust_ID As System.Nullable(Of Decimal)
	Private m_OrgInventory_Adjust_DT As System.Nullable(Of System.DateTime)
	Private m_Orgadjustment_name_tx As String
	Private m_OrgStatus As String
	Private m_OrgItemNum As String
	Private m_Orgitem_name_tx As String
	Private m_OrgStyle_TX As String
	Private m_OrgSize_TX As String
	Private m_OrgColor_Name_TX As String
	Private m_OrgQty_NR As System.Nullable(Of Decimal)
	Private m_OrgCost_NR As System.Nullable(Of Decimal)
	Private m_Orgreason_tx As String
	Private m_OrgLocation_Name_TX As String
	Private m_OrgWarehouse_Name_TX As String
	''' <summary>
	''' Collection this object sits in, which CancelEdit uses to remove a new object; being Friend,
	''' code in the same assembly can set it without going through the property.
	''' </summary>
	Friend m_ParentList As V_InventoryAdjustmentReportCollection
	Public Property ParentList() As V_InventoryAdjustmentReportCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As V_InventoryAdjustmentReportCollection)
			m_ParentList = value
		End Set
	End Property

	''' <summary>
	''' Copies every current value into its Org counterpart before the base AcceptChanges runs, so
	''' right after this call each Original property equals its current property.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgInventory_Adjust_ID = m_Inventory_Adjust_ID
		m_OrgInventory_Adjust_DT = m_Inventory_Adjust_DT
		m_Orgadjustment_name_tx = m_adjustment_name_tx
		m_OrgStatus = m_Status
		m_OrgItemNum = m_ItemNum
		m_Orgitem_name_tx = m_item_name_tx
		m_OrgStyle_TX = m_Style_TX
		m_OrgSize_TX = m_Size_TX
		m_OrgColor_Name_TX = m_Color_Name_TX
		m_OrgQty_NR = m_Qty_NR
		m_OrgCost_NR = m_Cost_NR
		m_Orgreason_tx = m_reason_tx
		m_OrgLocation_Name_TX = m_Location_Name_TX
		m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
		MyBase.AcceptChanges()
	End Sub
	''' <summary>
	''' Edit checkpoint, filled by BeginEdit and copied back by CancelEdit.
	''' </summary>
	Private m_OldInventory_Adjust_ID As System.Nullable(Of Decimal)
	Private m_OldInventory_Adjust_DT As System.Nullable(Of System.DateTime)
	Private m_Oldadjustment_name_tx As String
	Private m_OldStatus As String
	Private m_OldItemNum As String
	Private m_Olditem_name_tx As String
	Private m_OldStyle_TX As String
	Private m_OldSize_TX As String
	Private m_OldColor_Name_TX As String
	Private m_OldQty_NR As System.Nullable(Of Decimal)
	Private m_OldCost_NR As System.Nullable(Of Decimal)
	Private m_Oldreason_tx As String
	Private m_OldLocation_Name_TX As String
	Private m_OldWarehouse_Name_TX As String


	''' <summary>
	''' Only the first BeginEdit of an edit session takes the checkpoint; a second call while
	''' m_Editing is True keeps the earlier snapshot, so CancelEdit returns to the state before the
	''' first call.
	''' </summary>
	Public Overrides Sub BeginEdit()
		' If our first time checkpoint all of our variables...
		If Not m_Editing Then
			m_OldInventory_Adjust_ID = m_Inventory_Adjust_ID
			m_OldInventory_Adjust_DT = m_Inventory_Adjust_DT
			m_Oldadjustment_name_tx = m_adjustment_name_tx
			m_OldStatus = m_Status
			m_OldItemNum = m_ItemNum
			m_Olditem_name_tx = m_item_name_tx
			m_OldStyle_TX = m_Style_TX
			m_OldSize_TX = m_Size_TX
			m_OldColor_Name_TX = m_Color_Name_TX
			m_OldQty_NR = m_Qty_NR
			m_OldCost_NR = m_Cost_NR
			m_Oldreason_tx = m_reason_tx
			m_OldLocation_Name_TX = m_Location_Name_TX
			m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
		End If
		m_Editing = True
	End Sub
	Public Overrides Sub CancelEdit()
		' Restores the fields directly, bypassing the setters, so no NotifyPropertyChanged fires
		' for the reverted values; without a prior BeginEdit nothing is restored.
		If m_Editing Then
			m_Inventory_Adjust_ID = m_OldInventory_Adjust_ID
			m_Inventory_Adjust_DT = m_OldInventory_Adjust_DT
			m_adjustment_name_tx = m_Oldadjustment_name_tx
			m_Status = m_OldStatus
			m_ItemNum = m_OldItemNum
			m_item_name_tx = m_Olditem_name_tx
			m_Style_TX = m_OldStyle_TX
			m_Size_TX = m_OldSize_TX
			m_Color_Name_TX = m_OldColor_Name_TX
			m_Qty_NR = m_OldQty_NR
			m_Cost_NR = m_OldCost_NR
			m_reason_tx = m_Oldreason_tx
			m_Location_Name_TX = m_OldLocation_Name_TX
			m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
		End If
		' A new object whose edit is cancelled also leaves its parent list, whether or not
		' BeginEdit ran; this step is skipped when the parent list is Nothing.
		If m_NewObject Then
			If Me.m_ParentList IsNot Nothing Then
				Me.m_ParentList.Remove(Me)
			End If
		End If
		' Clearing the flag lets the next BeginEdit take a fresh checkpoint.
		m_Editing = False
	End Sub

	''' <summary>
	''' Unlike the field properties, this stores every value and raises no notification.
	''' </summary>
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property
	Public Property Inventory_Adjust_ID() As System.Nullable(Of Decimal)
		Get
			Return m_Inventory_Adjust_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Three cases store and notify: empty to filled, filled to empty, and filled to a
			' different value; Nothing over Nothing or an equal value changes nothing. Decimal
			' equality is numeric, so setting 1.00 over a stored 1.0 is skipped and the field
			' keeps 1.0 with its scale.
			If value.HasValue And Not m_Inventory_Adjust_ID.HasValue Then
				m_Inventory_Adjust_ID = value
				NotifyPropertyChanged("Inventory_Adjust_ID")
			ElseIf m_Inventory_Adjust_ID.HasValue And Not value.HasValue Then
				m_Inventory_Adjust_ID = value
				NotifyPropertyChanged("Inventory_Adjust_ID")
			ElseIf value.HasValue AndAlso m_Inventory_Adjust_ID.HasValue AndAlso Not value.Equals(m_Inventory_Adjust_ID) Then
				m_Inventory_Adjust_ID = value
				NotifyPropertyChanged("Inventory_Adjust_ID")
			End If
		End Set
	End Property
	Public Property Inventory_Adjust_DT() As System.Nullable(Of System.DateTime)
		Get
			Return m_Inventory_Adjust_DT
		End Get
		Set(ByVal value As System.Nullable(Of System.DateTime))
			' Same three-case rule; DateTime equality compares ticks only, so a value that differs
			' from the stored one just in its Kind is not stored.
			If value.HasValue And Not m_Inventory_Adjust_DT.HasValue Then
				m_Inventory_Adjust_DT = value
				NotifyPropertyChanged("Inventory_Adjust_DT")
			ElseIf m_Inventory_Adjust_DT.HasValue And Not value.HasValue Then
				m_Inventory_Adjust_DT = value
				NotifyPropertyChanged("Inventory_Adjust_DT")
			ElseIf value.HasValue AndAlso m_Inventory_Adjust_DT.HasValue AndAlso Not value.Equals(m_Inventory_Adjust_DT) Then
				m_Inventory_Adjust_DT = value
				NotifyPropertyChanged("Inventory_Adjust_DT")
			End If
		End Set
	End Property
	Public Property adjustment_name_tx() As String
		Get
			Return m_adjustment_name_tx
		End Get
		Set(ByVal value As String)
			' Null and empty count as the same here: setting "" over Nothing, or Nothing over "",
			' matches no branch, so the stored value stays as it was and no notification fires.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_adjustment_name_tx) Then
				m_adjustment_name_tx = value
				NotifyPropertyChanged("adjustment_name_tx")
			ElseIf Not String.IsNullOrEmpty(m_adjustment_name_tx) And String.IsNullOrEmpty(value) Then
				m_adjustment_name_tx = value
				NotifyPropertyChanged("adjustment_name_tx")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_adjustment_name_tx) AndAlso Not value.Equals(m_adjustment_name_tx) Then
				m_adjustment_name_tx = value
				NotifyPropertyChanged("adjustment_name_tx")
			End If
		End Set
	End Property
	Public Property Status() As String
		Get
			Return m_Status
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Status) Then
				m_Status = value
				NotifyPropertyChanged("Status")
			ElseIf Not String.IsNullOrEmpty(m_Status) And String.IsNullOrEmpty(value) Then
				m_Status = value
				NotifyPropertyChanged("Status")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Not value.Equals(m_Status) Then
				m_Status = value
				NotifyPropertyChanged("Status")
			End If
		End Set
	End Property
	Public Property ItemNum() As String
		Get
			Return m_ItemNum
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemNum) Then
				m_ItemNum = value
				NotifyPropertyChanged("ItemNum")
			ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(value) Then
				m_ItemNum = value
				NotifyPropertyChanged("ItemNum")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ItemNum) AndAlso Not value.Equals(m_ItemNum) Then
				m_ItemNum = value
				NotifyPropertyChanged("ItemNum")
			End If
		End Set
	End Property
	Public Property item_name_tx() As String
		Get
			Return m_item_name_tx
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_item_name_tx) Then
				m_item_name_tx = value
				NotifyPropertyChanged("item_name_tx")
			ElseIf Not String.IsNullOrEmpty(m_item_name_tx) And String.IsNullOrEmpty(value) Then
				m_item_name_tx = value
				NotifyPropertyChanged("item_name_tx")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_item_name_tx) AndAlso Not value.Equals(m_item_name_tx) Then
				m_item_name_tx = value
				NotifyPropertyChanged("item_name_tx")
			End If
		End Set
	End Property
	Public Property Style_TX() As String
		Get
			Return m_Style_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
				m_Style_TX = value
				NotifyPropertyChanged("Style_TX")
			ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
				m_Style_TX = value
				NotifyPropertyChanged("Style_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX) Then
				m_Style_TX = value
				NotifyPropertyChanged("Style_TX")
			End If
		End Set
	End Property
	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
				m_Size_TX = value
				NotifyPropertyChanged("Size_TX")
			ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
				m_Size_TX = value
				NotifyPropertyChanged("Size_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX) Then
				m_Size_TX = value
				NotifyPropertyChanged("Size_TX")
			End If
		End Set
	End Property
	Public Property Color_Name_TX() As String
		Get
			Return m_Color_Name_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color_Name_TX) Then
				m_Color_Name_TX = value
				NotifyPropertyChanged("Color_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Color_Name_TX = value
				NotifyPropertyChanged("Color_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Color_Name_TX) AndAlso Not value.Equals(m_Color_Name_TX) Then
				m_Color_Name_TX = value
				NotifyPropertyChanged("Color_Name_TX")
			End If
		End Set
	End Property
	Public Property Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Qty_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If value.HasValue And Not m_Qty_NR.HasValue Then
				m_Qty_NR = value
				NotifyPropertyChanged("Qty_NR")
			ElseIf m_Qty_NR.HasValue And Not value.HasValue Then
				m_Qty_NR = value
				NotifyPropertyChanged("Qty_NR")
			ElseIf value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not value.Equals(m_Qty_NR) Then
				m_Qty_NR = value
				NotifyPropertyChanged("Qty_NR")
			End If
		End Set
	End Property
	Public Property Cost_NR() As System.Nullable(Of Decimal)
		Get
			Return m_Cost_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If value.HasValue And Not m_Cost_NR.HasValue Then
				m_Cost_NR = value
				NotifyPropertyChanged("Cost_NR")
			ElseIf m_Cost_NR.HasValue And Not value.HasValue Then
				m_Cost_NR = value
				NotifyPropertyChanged("Cost_NR")
			ElseIf value.HasValue AndAlso m_Cost_NR.HasValue AndAlso Not value.Equals(m_Cost_NR) Then
				m_Cost_NR = value
				NotifyPropertyChanged("Cost_NR")
			End If
		End Set
	End Property
	Public Property reason_tx() As String
		Get
			Return m_reason_tx
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_reason_tx) Then
				m_reason_tx = value
				NotifyPropertyChanged("reason_tx")
			ElseIf Not String.IsNullOrEmpty(m_reason_tx) And String.IsNullOrEmpty(value) Then
				m_reason_tx = value
				NotifyPropertyChanged("reason_tx")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_reason_tx) AndAlso Not value.Equals(m_reason_tx) Then
				m_reason_tx = value
				NotifyPropertyChanged("reason_tx")
			End If
		End Set
	End Property
	Public Property Location_Name_TX() As String
		Get
			Return m_Location_Name_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Name_TX) Then
				m_Location_Name_TX = value
				NotifyPropertyChanged("Location_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Location_Name_TX = value
				NotifyPropertyChanged("Location_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX) Then
				m_Location_Name_TX = value
				NotifyPropertyChanged("Location_Name_TX")
			End If
		End Set
	End Property
	Public Property Warehouse_Name_TX() As String
		Get
			Return m_Warehouse_Name_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
				m_Warehouse_Name_TX = value
				NotifyPropertyChanged("Warehouse_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Warehouse_Name_TX = value
				NotifyPropertyChanged("Warehouse_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX) Then
				m_Warehouse_Name_TX = value
				NotifyPropertyChanged("Warehouse_Name_TX")
			End If
		End Set
	End Property

	Public ReadOnly Property OriginalInventory_Adjust_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgInventory_Adjust_ID
		End Get
	End Property
	Public ReadOnly Property OriginalInventory_Adjust_DT() As System.Nullable(Of System.DateTime)
		Get
			Return m_OrgInventory_Adjust_DT
		End Get
	End Property
	Public ReadOnly Property Originaladjustment_name_tx() As String
		Get
			Return m_Orgadjustment_name_tx
		End Get
	End Property
	Public ReadOnly Property OriginalStatus() As String
		Get
			Return m_OrgStatus
		End Get
	End Property
	Public ReadOnly Property OriginalItemNum() As String
		Get
			Return m_OrgItemNum
		End Get
	End Property
	Public ReadOnly Property Originalitem_name_tx() As String
		Get
			Return m_Orgitem_name_tx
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
	Public ReadOnly Property OriginalColor_Name_TX() As String
		Get
			Return m_OrgColor_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalQty_NR() As System.Nullable(Of Decimal)
		Get
			Return m_OrgQty_NR
		End Get
	End Property
	Public ReadOnly Property OriginalCost_NR() As System.Nullable(Of Decimal)
		Get
			Return m_OrgCost_NR
		End Get
	End Property
	Public ReadOnly Property Originalreason_tx() As String
		Get
			Return m_Orgreason_tx
		End Get
	End Property
	Public ReadOnly Property OriginalLocation_Name_TX() As String
		Get
			Return m_OrgLocation_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalWarehouse_Name_TX() As String
		Get
			Return m_OrgWarehouse_Name_TX
		End Get
	End Property

	''' <summary>
	''' Boxing the nullable ID gives Nothing when it has no value, otherwise a boxed Decimal.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Inventory_Adjust_ID
		End Get
	End Property

	''' <summary>
	''' Populate object values from fields in dtoV_InventoryAdjustmentReport object.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_InventoryAdjustmentReport)
		' Loads and accepts in one step, so every Original property matches the loaded value
		' afterwards.
		LoadDataFromDto(dto, True)
	End Sub
	''' <summary>
	''' Populate object values from fields in dtoV_InventoryAdjustmentReport object.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoV_InventoryAdjustmentReport, Accept As Boolean)

		' Field values pass through the property setters between StartDataLoad and EndDataLoad, so
		' the setters' compare-and-notify rules apply to loaded data.
		StartDataLoad()
		m_Dto = dto

		' DtoGUID is copied as given, with no comparison or notification.
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted

		' Because the string setters ignore null-to-empty changes, a field holding Nothing that
		' receives "" from the dto stays Nothing, and the reverse.
		Me.Inventory_Adjust_ID = dto.Inventory_Adjust_ID
		Me.Inventory_Adjust_DT = dto.Inventory_Adjust_DT
		Me.adjustment_name_tx = dto.adjustment_name_tx
		Me.Status = dto.Status
		Me.ItemNum = dto.ItemNum
		Me.item_name_tx = dto.item_name_tx
		Me.Style_TX = dto.Style_TX
		Me.Size_TX = dto.Size_TX
		Me.Color_Name_TX = dto.Color_Name_TX
		Me.Qty_NR = dto.Qty_NR
		Me.Cost_NR = dto.Cost_NR
		Me.reason_tx = dto.reason_tx
		Me.Location_Name_TX = dto.Location_Name_TX
		Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
		EndDataLoad()
		' With Accept False the Org snapshot keeps its earlier values, so the Original properties
		' can be compared against the newly loaded data.
		If Accept Then
			AcceptChanges()
		End If

		' Runs last, after the fields are loaded and, when requested, accepted.
		LoadDataInChildDtos()
	End Sub
	''' <summary>
	''' Create a dtoV_InventoryAdjustmentReport populated with object data.
	''' </summary>
	Public Function GetDto() As dtoV_InventoryAdjustmentReport

		' A new DTO is built on every call rather than updating the one kept from LoadDataFromDto.
		m_Dto = New dtoV_InventoryAdjustmentReport

		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' IsInserted takes precedence: an inserted object that also has changes sends only
		' IsInserted True, and HasChanges is not set on the dto.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Inventory_Adjust_ID = Me.Inventory_Adjust_ID
		m_Dto.Inventory_Adjust_DT = Me.Inventory_Adjust_DT
		m_Dto.adjustment_name_tx = Me.adjustment_name_tx
		m_Dto.Status = Me.Status
		m_Dto.ItemNum = Me.ItemNum
		m_Dto.item_name_tx = Me.item_name_tx
		m_Dto.Style_TX = Me.Style_TX
		m_Dto.Size_TX = Me.Size_TX
		m_Dto.Color_Name_TX = Me.Color_Name_TX
		m_Dto.Qty_NR = Me.Qty_NR
		m_Dto.Cost_NR = Me.Cost_NR
		m_Dto.reason_tx = Me.reason_tx
		m_Dto.Location_Name_TX = Me.Location_Name_TX
		m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX

		' Runs once m_Dto already holds every field value.
		GetChildDtos()

		Return m_Dto

	End Function

	''' <summary>
	''' Copies the fourteen field values into an object made by the parameterless constructor;
	''' IsDeleted, ParentList and the Org snapshot are not copied, so the clone's Original
	''' properties do not follow this object's.
	''' </summary>
	Public Function GetClone() As V_InventoryAdjustmentReport
		Dim clone As V_InventoryAdjustmentReport = New V_InventoryAdjustmentReport()

		' A fresh GUID keeps the clone's DTO identity apart from this object's.
		clone.DtoGUID = System.Guid.NewGuid()
		' Values go through the clone's setters, so each one that changes a clone field raises
		' NotifyPropertyChanged on the clone.
		clone.Inventory_Adjust_ID = Me.Inventory_Adjust_ID
		clone.Inventory_Adjust_DT = Me.Inventory_Adjust_DT
		clone.adjustment_name_tx = Me.adjustment_name_tx
		clone.Status = Me.Status
		clone.ItemNum = Me.ItemNum
		clone.item_name_tx = Me.item_name_tx
		clone.Style_TX = Me.Style_TX
		clone.Size_TX = Me.Size_TX
		clone.Color_Name_TX = Me.Color_Name_TX
		clone.Qty_NR = Me.Qty_NR
		clone.Cost_NR = Me.Cost_NR
		clone.reason_tx = Me.reason_tx
		clone.Location_Name_TX = Me.Location_Name_TX
		clone.Warehouse_Name_TX = Me.Warehouse_Name_TX
		Return clone

	End Function

End Class
