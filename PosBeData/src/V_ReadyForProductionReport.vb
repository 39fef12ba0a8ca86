''' <summary>
''' Holds one row of an item production report (item, quantity, size, colour, UPC, name and
''' production date) as an editable business object with three copies of each column. The copies are
''' the current values, an edit snapshot kept between BeginEdit and CancelEdit, and a baseline set
''' by AcceptChanges and read through the Original properties. LoadDataFromDto fills the row through
''' change-detecting setters and by default accepts the result. GetDto builds a new transfer object
''' carrying insert or change flags, and GetClone copies current values into a fresh instance. PkId
''' returns Nothing, so the row exposes no key.
''' </summary>
Public Class V_ReadyForProductionReport
	Inherits GalriVik.BaseBizDataObject
	Private m_DtoGUID As Guid
	''' <summary>
	''' Last transfer object received by LoadDataFromDto or built by GetDto; each GetDto call
	''' replaces it.
	''' </summary>
	Private m_Dto As PosCommon.dtoV_ReadyForProductionReport
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Qty_NR As Nullable(Of Decimal)
	Private m_Size_TX As String
	Private m_Color_Name_TX As String
	Private m_UPC_TX As String
	Private m_Item_Name_TX As String
	Private m_Production_DT As Nullable(Of Date)
	''' <summary>
	''' Edit snapshot filled by the first BeginEdit of an edit session and copied back by
	''' CancelEdit.
	''' </summary>
	Private m_OldItem_ID As Nullable(Of Decimal)
	Private m_OldQty_NR As Nullable(Of Decimal)
	Private m_OldSize_TX As String
	Private m_OldColor_Name_TX As String
	Private m_OldUPC_TX As String
	Private m_OldItem_Name_TX As String
	Private m_OldProduction_DT As Nullable(Of Date)
	''' <summary>
	''' Accepted baseline, changed only by AcceptChanges and returned by the Original properties; it
	''' is Nothing until the first accept.
	''' </summary>
	Private m_OrgItem_ID As Nullable(Of Decimal)
	Private m_OrgQty_NR As Nullable(Of Decimal)
	Private m_OrgSize_TX As String
	Private m_OrgColor_Name_TX As String
	Private m_OrgUPC_TX As String
	Private m_OrgItem_Name_TX As String
	Private m_OrgProduction_DT As Nullable(Of Date)
	Friend m_ParentList As V_ReadyForProductionReportCollection
	Public Sub New()
		LoadNew
	End Sub
	''' <summary>
	''' Assigns fields directly, bypassing the setters, so no notifications fire, LoadNew is not
	''' called, and the snapshot and baseline fields stay Nothing.
	''' </summary>
	Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nQty_NR As Nullable(Of Decimal), ByVal nSize_TX As String, ByVal nColor_Name_TX As String, ByVal nUPC_TX As String, ByVal nItem_Name_TX As String, ByVal nProduction_DT As Nullable(Of Date))
		m_Item_ID = nItem_ID
		m_Qty_NR = nQty_NR
		m_Size_TX = nSize_TX
		m_Color_Name_TX = nColor_Name_TX
		m_UPC_TX = nUPC_TX
		m_Item_Name_TX = nItem_Name_TX
		m_Production_DT = nProduction_DT
	End Sub
	Public Property ParentList() As V_ReadyForProductionReportCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_ReadyForProductionReportCollection)
			m_ParentList = Value
		End Set
	End Property
	''' <summary>
	''' Copies current columns into the m_Org fields before the base accept step, so the Original
	''' properties match the accepted values.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgItem_ID = m_Item_ID
		m_OrgQty_NR = m_Qty_NR
		m_OrgSize_TX = m_Size_TX
		m_OrgColor_Name_TX = m_Color_Name_TX
		m_OrgUPC_TX = m_UPC_TX
		m_OrgItem_Name_TX = m_Item_Name_TX
		m_OrgProduction_DT = m_Production_DT
		MyBase.AcceptChanges
	End Sub
	Public Overrides Sub BeginEdit()
		' A snapshot is taken only when no edit is open, so repeated BeginEdit calls keep the
		' values from the first one.
		If (Not(Me.m_Editing)) Then
			Me.m_OldItem_ID = Me.m_Item_ID
			Me.m_OldQty_NR = Me.m_Qty_NR
			Me.m_OldSize_TX = Me.m_Size_TX
			Me.m_OldColor_Name_TX = Me.m_Color_Name_TX
			Me.m_OldUPC_TX = Me.m_UPC_TX
			Me.m_OldItem_Name_TX = Me.m_Item_Name_TX
			Me.m_OldProduction_DT = Me.m_Production_DT
		End If
		Me.m_Editing = True
	End Sub
	Public Overrides Sub CancelEdit()
		' Fields are restored directly, not through the setters, so the rollback raises no
		' property change notifications.
		If Me.m_Editing Then
			Me.m_Item_ID = Me.m_OldItem_ID
			Me.m_Qty_NR = Me.m_OldQty_NR
			Me.m_Size_TX = Me.m_OldSize_TX
			Me.m_Color_Name_TX = Me.m_OldColor_Name_TX
			Me.m_UPC_TX = Me.m_OldUPC_TX
			Me.m_Item_Name_TX = Me.m_OldItem_Name_TX
			Me.m_Production_DT = Me.m_OldProduction_DT
		End If
		' Checked outside the m_Editing test, so a new row with a parent list is removed on every
		' CancelEdit, even without an open edit.
		If (m_NewObject And (Not(Me.m_ParentList) Is Nothing)) Then
			Me.m_ParentList.Remove(Me)
		End If
		Me.m_Editing = False
	End Sub
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property
	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			If (Not(m_Item_ID.HasValue)) Then
				Return New Nullable(Of Decimal)
			Else
				Return New Nullable(Of Decimal)(m_Item_ID.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' The three tests assign and notify only on a real change: Nothing to a value, a value
			' to Nothing, or two different values. Repeating the same value, or Nothing over
			' Nothing, is ignored.
			If (Value.HasValue And (Not(m_Item_ID.HasValue))) Then
				m_Item_ID = Value
				Me.NotifyPropertyChanged("Item_ID")
				Return
			End If
			If (m_Item_ID.HasValue And (Not(Value.HasValue))) Then
				m_Item_ID = Value
				Me.NotifyPropertyChanged("Item_ID")
				Return
			End If
			If ((Value.HasValue AndAlso m_Item_ID.HasValue) AndAlso (Not(Value.Equals(m_Item_ID)))) Then
				m_Item_ID = Value
				Me.NotifyPropertyChanged("Item_ID")
			End If
		End Set
	End Property
	Public Property Qty_NR() As Nullable(Of Decimal)
		Get
			If (Not(m_Qty_NR.HasValue)) Then
				Return New Nullable(Of Decimal)
			Else
				Return New Nullable(Of Decimal)(m_Qty_NR.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Zero is a held value, not Nothing, so Nothing to 0 notifies while 0 to 0 does not.
			' Decimal equality ignores trailing zeros, so 5.0 replaced by 5.00 counts as
			' unchanged.
			If (Value.HasValue And (Not(m_Qty_NR.HasValue))) Then
				m_Qty_NR = Value
				Me.NotifyPropertyChanged("Qty_NR")
				Return
			End If
			If (m_Qty_NR.HasValue And (Not(Value.HasValue))) Then
				m_Qty_NR = Value
				Me.NotifyPropertyChanged("Qty_NR")
				Return
			End If
			If ((Value.HasValue AndAlso m_Qty_NR.HasValue) AndAlso (Not(Value.Equals(m_Qty_NR)))) Then
				m_Qty_NR = Value
				Me.NotifyPropertyChanged("Qty_NR")
			End If
		End Set
	End Property
	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(ByVal Value As String)
			' Nothing and an empty string count as equal here, so an empty string over Nothing
			' changes nothing. Two non-empty sizes are compared ordinally and case-sensitively, so
			' "m" to "M" notifies.
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Size_TX))) Then
				m_Size_TX = Value
				Me.NotifyPropertyChanged("Size_TX")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(m_Size_TX)) And String.IsNullOrEmpty(Value))) Then
				m_Size_TX = Value
				Me.NotifyPropertyChanged("Size_TX")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_Size_TX))) AndAlso (Not(Value.Equals(m_Size_TX)))) Then
				m_Size_TX = Value
				Me.NotifyPropertyChanged("Size_TX")
			End If
		End Set
	End Property
	Public Property Color_Name_TX() As String
		Get
			Return m_Color_Name_TX
		End Get
		Set(ByVal Value As String)
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Color_Name_TX))) Then
				m_Color_Name_TX = Value
				Me.NotifyPropertyChanged("Color_Name_TX")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(m_Color_Name_TX)) And String.IsNullOrEmpty(Value))) Then
				m_Color_Name_TX = Value
				Me.NotifyPropertyChanged("Color_Name_TX")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_Color_Name_TX))) AndAlso (Not(Value.Equals(m_Color_Name_TX)))) Then
				m_Color_Name_TX = Value
				Me.NotifyPropertyChanged("Color_Name_TX")
			End If
		End Set
	End Property
	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(ByVal Value As String)
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_UPC_TX))) Then
				m_UPC_TX = Value
				Me.NotifyPropertyChanged("UPC_TX")
				Return
			End If
			' Clearing a set UPC to Nothing or an empty string stores exactly the value passed and
			' notifies.
			If ((Not(String.IsNullOrEmpty(m_UPC_TX)) And String.IsNullOrEmpty(Value))) Then
				m_UPC_TX = Value
				Me.NotifyPropertyChanged("UPC_TX")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_UPC_TX))) AndAlso (Not(Value.Equals(m_UPC_TX)))) Then
				m_UPC_TX = Value
				Me.NotifyPropertyChanged("UPC_TX")
			End If
		End Set
	End Property
	Public Property Item_Name_TX() As String
		Get
			Return m_Item_Name_TX
		End Get
		Set(ByVal Value As String)
			If ((Not(String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Item_Name_TX))) Then
				m_Item_Name_TX = Value
				Me.NotifyPropertyChanged("Item_Name_TX")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(m_Item_Name_TX)) And String.IsNullOrEmpty(Value))) Then
				m_Item_Name_TX = Value
				Me.NotifyPropertyChanged("Item_Name_TX")
				Return
			End If
			If ((Not(String.IsNullOrEmpty(Value)) AndAlso Not(String.IsNullOrEmpty(m_Item_Name_TX))) AndAlso (Not(Value.Equals(m_Item_Name_TX)))) Then
				m_Item_Name_TX = Value
				Me.NotifyPropertyChanged("Item_Name_TX")
			End If
		End Set
	End Property
	Public Property Production_DT() As Nullable(Of Date)
		Get
			If (Not(m_Production_DT.HasValue)) Then
				Return New Nullable(Of Date)
			Else
				Return New Nullable(Of Date)(m_Production_DT.Value)
			End If
		End Get
		Set(ByVal Value As Nullable(Of Date))
			If (Value.HasValue And (Not(m_Production_DT.HasValue))) Then
				m_Production_DT = Value
				Me.NotifyPropertyChanged("Production_DT")
				Return
			End If
			If (m_Production_DT.HasValue And (Not(Value.HasValue))) Then
				m_Production_DT = Value
				Me.NotifyPropertyChanged("Production_DT")
				Return
			End If
			If ((Value.HasValue AndAlso m_Production_DT.HasValue) AndAlso (Not(Value.Equals(m_Production_DT)))) Then
				m_Production_DT = Value
				Me.NotifyPropertyChanged("Production_DT")
			End If
		End Set
	End Property
	Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgItem_ID
		End Get
	End Property
	Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgQty_NR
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
	Public ReadOnly Property OriginalUPC_TX() As String
		Get
			Return m_OrgUPC_TX
		End Get
	End Property
	Public ReadOnly Property OriginalItem_Name_TX() As String
		Get
			Return m_OrgItem_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalProduction_DT() As Nullable(Of Date)
		Get
			Return m_OrgProduction_DT
		End Get
	End Property
	''' <summary>
	''' Returns Nothing whatever the columns hold, so Item_ID is not used as a key for this row.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Nothing
		End Get
	End Property
	Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ReadyForProductionReport)
		' Loads and accepts together, so the loaded values become the Original baseline.
		LoadDataFromDto(dto, True)
	End Sub
	Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ReadyForProductionReport, ByVal Accept As Boolean)
		Me.StartDataLoad
		Me.m_Dto = dto
		' The dto is read without a check, so Nothing raises a NullReferenceException here, after
		' m_Dto has already been cleared.
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		' Columns go through their setters, so a value equal to the current one, or an empty
		' string over Nothing, leaves the field untouched.
		Me.Item_ID = dto.Item_ID
		Me.Qty_NR = dto.Qty_NR
		Me.Size_TX = dto.Size_TX
		Me.Color_Name_TX = dto.Color_Name_TX
		Me.UPC_TX = dto.UPC_TX
		Me.Item_Name_TX = dto.Item_Name_TX
		Me.Production_DT = dto.Production_DT
		Me.EndDataLoad
		' Accepting after EndDataLoad takes the baseline from the fully loaded values; with Accept
		' False, the previous baseline stays.
		If Accept Then
			Me.AcceptChanges
		End If
		Me.LoadDataInChildDtos
	End Sub
	Public Function GetDto() As PosCommon.dtoV_ReadyForProductionReport
		' A new transfer object is made on every call, holding current values rather than Original
		' ones.
		Me.m_Dto = New PosCommon.dtoV_ReadyForProductionReport
		Me.m_Dto.DtoGUID = Me.DtoGUID
		Me.m_Dto.IsDeleted = Me.IsDeleted
		' IsInserted takes priority: an inserted row never also carries HasChanges, and an
		' unchanged, non-inserted row carries neither flag.
		If Me.IsInserted Then
			Me.m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			Me.m_Dto.HasChanges = True
		End If
		Me.m_Dto.Item_ID = Me.Item_ID
		Me.m_Dto.Qty_NR = Me.Qty_NR
		Me.m_Dto.Size_TX = Me.Size_TX
		Me.m_Dto.Color_Name_TX = Me.Color_Name_TX
		Me.m_Dto.UPC_TX = Me.UPC_TX
		Me.m_Dto.Item_Name_TX = Me.Item_Name_TX
		Me.m_Dto.Production_DT = Me.Production_DT
		' Child dtos are gathered after all columns are copied, just before returning.
		Me.GetChildDtos
		Return Me.m_Dto
	End Function
	Public Function GetClone() As V_ReadyForProductionReport
		' The clone starts from the parameterless constructor, receives its values through the
		' setters, and gets a fresh GUID. IsDeleted, ParentList and the baseline and snapshot
		' fields are not carried over.
		Dim dtoClone As V_ReadyForProductionReport = New V_ReadyForProductionReport
		dtoClone.DtoGUID = Guid.NewGuid
		dtoClone.Item_ID = Me.Item_ID
		dtoClone.Qty_NR = Me.Qty_NR
		dtoClone.Size_TX = Me.Size_TX
		dtoClone.Color_Name_TX = Me.Color_Name_TX
		dtoClone.UPC_TX = Me.UPC_TX
		dtoClone.Item_Name_TX = Me.Item_Name_TX
		dtoClone.Production_DT = Me.Production_DT
		Return dtoClone
	End Function
End Class
