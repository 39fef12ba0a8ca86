' Wraps one pick-list detail row as an editable object that exchanges its nine columns, audit
' columns included, with a dtoV_PickListDetail. Each column has a current field, an Old copy saved
' by the first BeginEdit and restored by CancelEdit, and an Org copy saved by AcceptChanges and
' read through the Original properties. LoadDataFromDto pushes DTO values through the property
' setters, by default accepts them, then loads child DTOs. GetDto goes the other way and tags the
' DTO as inserted or changed. Transfer_Dtl_ID is the key reported by PkId, and setters only notify
' on real changes.
Imports GalriVik
Partial Public Class V_PickListDetail
	Inherits GalriVik.BaseBizDataObject
#Region "Member Variables"
	''' <summary>
	''' GUID matching this object to its DTO; LoadDataFromDto and GetDto copy it both ways.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Holds whichever DTO was last loaded or produced; later edits do not reach it until GetDto
	''' builds a new one.
	''' </summary>
	Private m_Dto As PosCommon.dtoV_PickListDetail
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Transfer_Dtl_ID As Nullable(Of Decimal)
	Private m_Transfer_ID As Nullable(Of Decimal)
	Private m_Last_Transfer_Qty_NR As Nullable(Of Decimal)
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Activ_YN As String
	Private m_Mod_BY As String
	Private m_Creat_BY As String
	Private m_Creat_DT As Nullable(Of DateTime)
	''' <summary>
	''' Old fields are filled only by BeginEdit when no edit is open and read only by CancelEdit.
	''' </summary>
	Private m_OldItem_ID As Nullable(Of Decimal)
	Private m_OldTransfer_Dtl_ID As Nullable(Of Decimal)
	Private m_OldTransfer_ID As Nullable(Of Decimal)
	Private m_OldLast_Transfer_Qty_NR As Nullable(Of Decimal)
	Private m_OldMod_DT As Nullable(Of DateTime)
	Private m_OldActiv_YN As String
	Private m_OldMod_BY As String
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As Nullable(Of DateTime)
	''' <summary>
	''' Org fields mirror the values at the last AcceptChanges; LoadDataFromDto with Accept True is
	''' one path that sets them.
	''' </summary>
	Private m_OrgItem_ID As Nullable(Of Decimal)
	Private m_OrgTransfer_Dtl_ID As Nullable(Of Decimal)
	Private m_OrgTransfer_ID As Nullable(Of Decimal)
	Private m_OrgLast_Transfer_Qty_NR As Nullable(Of Decimal)
	Private m_OrgMod_DT As Nullable(Of DateTime)
	Private m_OrgActiv_YN As String
	Private m_OrgMod_BY As String
	Private m_OrgCreat_BY As String
	Private m_OrgCreat_DT As Nullable(Of DateTime)

	''' <summary>
	''' When set, CancelEdit removes a new row from this list.
	''' </summary>
	Friend m_ParentList As V_PickListDetailCollection
#End Region
#Region "Constructor"
	Sub New()
		MyBase.new() 	'Performs new BusinessBase object creation.
		' Only this constructor calls LoadNew, and GetClone uses it to build copies.
		LoadNew()
	End Sub
	'Constructor with Keys
	Sub New(ByVal nItem_ID As Nullable(Of Decimal), _
		   ByVal nTransfer_Dtl_ID As Nullable(Of Decimal), _
		   ByVal nTransfer_ID As Nullable(Of Decimal), _
		   ByVal nLast_Transfer_Qty_NR As Nullable(Of Decimal), _
		   ByVal nMod_DT As Nullable(Of DateTime), _
		   ByVal nActiv_YN As String, _
		   ByVal nMod_BY As String, _
		   ByVal nCreat_BY As String, _
		   ByVal nCreat_DT As Nullable(Of DateTime))
		' Writes straight to the fields, bypassing the setters, so no change is announced and the
		' Original properties return Nothing until AcceptChanges runs.
		m_Item_ID = nItem_ID
		m_Transfer_Dtl_ID = nTransfer_Dtl_ID
		m_Transfer_ID = nTransfer_ID
		m_Last_Transfer_Qty_NR = nLast_Transfer_Qty_NR
		m_Mod_DT = nMod_DT
		m_Activ_YN = nActiv_YN
		m_Mod_BY = nMod_BY
		m_Creat_BY = nCreat_BY
		m_Creat_DT = nCreat_DT
	End Sub
#End Region
#Region "Parent BO List"
	Public Property ParentList() As V_PickListDetailCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_PickListDetailCollection)
			m_ParentList = Value
		End Set
	End Property
#End Region
#Region "Accept, Begin, Cancel Edit"
	'Copy current values to original values
	Public Overrides Sub AcceptChanges()
		' Copies every column, audit fields too, so OriginalMod_BY and OriginalCreat_DT reflect
		' the accepted state as well.
		m_OrgItem_ID = m_Item_ID
		m_OrgTransfer_Dtl_ID = m_Transfer_Dtl_ID
		m_OrgTransfer_ID = m_Transfer_ID
		m_OrgLast_Transfer_Qty_NR = m_Last_Transfer_Qty_NR
		m_OrgMod_DT = m_Mod_DT
		m_OrgActiv_YN = m_Activ_YN
		m_OrgMod_BY = m_Mod_BY
		m_OrgCreat_BY = m_Creat_BY
		m_OrgCreat_DT = m_Creat_DT
		MyBase.AcceptChanges()
	End Sub

	'Save current values before editing. 
	Public Overrides Sub BeginEdit()
		' The guard keeps the first snapshot across repeated BeginEdit calls; CancelEdit clears
		' m_Editing so the next BeginEdit snapshots again.
		If Not m_Editing Then
			m_OldItem_ID = m_Item_ID
			m_OldTransfer_Dtl_ID = m_Transfer_Dtl_ID
			m_OldTransfer_ID = m_Transfer_ID
			m_OldLast_Transfer_Qty_NR = m_Last_Transfer_Qty_NR
			m_OldMod_DT = m_Mod_DT
			m_OldActiv_YN = m_Activ_YN
			m_OldMod_BY = m_Mod_BY
			m_OldCreat_BY = m_Creat_BY
			m_OldCreat_DT = m_Creat_DT
		End If
		m_Editing = True
	End Sub

	'Re-establish original values from old variables
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			' Field writes skip NotifyPropertyChanged, so anything bound to these properties is
			' not told of the rollback.
			m_Item_ID = m_OldItem_ID
			m_Transfer_Dtl_ID = m_OldTransfer_Dtl_ID
			m_Transfer_ID = m_OldTransfer_ID
			m_Last_Transfer_Qty_NR = m_OldLast_Transfer_Qty_NR
			m_Mod_DT = m_OldMod_DT
			m_Activ_YN = m_OldActiv_YN
			m_Mod_BY = m_OldMod_BY
			m_Creat_BY = m_OldCreat_BY
			m_Creat_DT = m_OldCreat_DT
		End If
		' Removal does not check m_Editing, so a new row leaves its list even if no edit was open.
		If m_NewObject And Not m_ParentList Is Nothing Then
			m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub
#End Region

#Region "Public Properties"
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
			If Not m_Item_ID.HasValue Then
				Return Nothing
			Else
				Return m_Item_ID.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Example: Item_ID Nothing then 42 notifies; 42 then Nothing notifies; 42 then 42
			' leaves the field alone and stays silent.
			If Value.HasValue And Not m_Item_ID.HasValue Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			Else
				' Both sides hold a value here, so the Equals test decides; 3 replaced by 3.0
				' keeps the stored 3 and raises nothing.
				If Not Value Is Nothing AndAlso Not m_Item_ID Is Nothing AndAlso _
					Not Value.Equals(m_Item_ID) Then
					m_Item_ID = Value
					NotifyPropertyChanged("Item_ID")
				End If
			End If
		End Set
	End Property
	Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
		Get
			If Not m_Transfer_Dtl_ID.HasValue Then
				Return Nothing
			Else
				Return m_Transfer_Dtl_ID.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_Transfer_Dtl_ID.HasValue Then
				m_Transfer_Dtl_ID = Value
				NotifyPropertyChanged("Transfer_Dtl_ID")
			ElseIf m_Transfer_Dtl_ID.HasValue And Not Value.HasValue Then
				m_Transfer_Dtl_ID = Value
				NotifyPropertyChanged("Transfer_Dtl_ID")
			Else
				If Not Value Is Nothing AndAlso Not m_Transfer_Dtl_ID Is Nothing AndAlso _
					Not Value.Equals(m_Transfer_Dtl_ID) Then
					m_Transfer_Dtl_ID = Value
					NotifyPropertyChanged("Transfer_Dtl_ID")
				End If
			End If
		End Set
	End Property
	Public Property Transfer_ID() As Nullable(Of Decimal)
		Get
			If Not m_Transfer_ID.HasValue Then
				Return Nothing
			Else
				Return m_Transfer_ID.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_Transfer_ID.HasValue Then
				m_Transfer_ID = Value
				NotifyPropertyChanged("Transfer_ID")
			ElseIf m_Transfer_ID.HasValue And Not Value.HasValue Then
				m_Transfer_ID = Value
				NotifyPropertyChanged("Transfer_ID")
			Else
				If Not Value Is Nothing AndAlso Not m_Transfer_ID Is Nothing AndAlso _
					Not Value.Equals(m_Transfer_ID) Then
					m_Transfer_ID = Value
					NotifyPropertyChanged("Transfer_ID")
				End If
			End If
		End Set
	End Property
	Public Property Last_Transfer_Qty_NR() As Nullable(Of Decimal)
		Get
			If Not m_Last_Transfer_Qty_NR.HasValue Then
				Return Nothing
			Else
				Return m_Last_Transfer_Qty_NR.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Zero counts as a value, so Nothing to 0 notifies and 0 to Nothing notifies as well.
			If Value.HasValue And Not m_Last_Transfer_Qty_NR.HasValue Then
				m_Last_Transfer_Qty_NR = Value
				NotifyPropertyChanged("Last_Transfer_Qty_NR")
			ElseIf m_Last_Transfer_Qty_NR.HasValue And Not Value.HasValue Then
				m_Last_Transfer_Qty_NR = Value
				NotifyPropertyChanged("Last_Transfer_Qty_NR")
			Else
				If Not Value Is Nothing AndAlso Not m_Last_Transfer_Qty_NR Is Nothing AndAlso _
					Not Value.Equals(m_Last_Transfer_Qty_NR) Then
					m_Last_Transfer_Qty_NR = Value
					NotifyPropertyChanged("Last_Transfer_Qty_NR")
				End If
			End If
		End Set
	End Property
	Public Property Mod_DT() As Nullable(Of DateTime)
		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing
			Else
				Return m_Mod_DT.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			' DateTime equality compares ticks, so a time one second later counts as a change and
			' notifies.
			If Value.HasValue And Not m_Mod_DT.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			Else
				If Not Value Is Nothing AndAlso Not m_Mod_DT Is Nothing AndAlso _
					Not Value.Equals(m_Mod_DT) Then
					m_Mod_DT = Value
					NotifyPropertyChanged("Mod_DT")
				End If
			End If
		End Set
	End Property
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			' Empty and Nothing count as no value, so "" to Nothing is ignored; String.Equals is
			' case-sensitive, so "Y" to "y" notifies.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			Else
				If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso _
					Not Value.Equals(m_Activ_YN) Then
					m_Activ_YN = Value
					NotifyPropertyChanged("Activ_YN")
				End If
			End If
		End Set
	End Property
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value As String)
			' Trailing spaces count: "x" and "x " differ and notify, while "" and Nothing do not.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			Else
				If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso _
					Not Value.Equals(m_Mod_BY) Then
					m_Mod_BY = Value
					NotifyPropertyChanged("Mod_BY")
				End If
			End If
		End Set
	End Property
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			Else
				If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso _
					Not Value.Equals(m_Creat_BY) Then
					m_Creat_BY = Value
					NotifyPropertyChanged("Creat_BY")
				End If
			End If
		End Set
	End Property
	Public Property Creat_DT() As Nullable(Of DateTime)
		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			Else
				Return m_Creat_DT.Value
			End If

		End Get
		Set(ByVal Value As Nullable(Of DateTime))
			' Same three-case rule as Mod_DT; setting the same timestamp again leaves the field
			' untouched.
			If Value.HasValue And Not m_Creat_DT.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			Else
				If Not Value Is Nothing AndAlso Not m_Creat_DT Is Nothing AndAlso _
					Not Value.Equals(m_Creat_DT) Then
					m_Creat_DT = Value
					NotifyPropertyChanged("Creat_DT")
				End If
			End If
		End Set
	End Property

	Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgItem_ID
		End Get
	End Property
	Public ReadOnly Property OriginalTransfer_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgTransfer_Dtl_ID
		End Get
	End Property
	Public ReadOnly Property OriginalTransfer_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgTransfer_ID
		End Get
	End Property
	Public ReadOnly Property OriginalLast_Transfer_Qty_NR() As Nullable(Of Decimal)
		Get
			Return m_OrgLast_Transfer_Qty_NR
		End Get
	End Property
	Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
		Get
			Return m_OrgMod_DT
		End Get
	End Property
	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property
	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	''' <summary>
	''' PkId returns Transfer_Dtl_ID, so the key is Nothing until that column holds a value.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Transfer_Dtl_ID
		End Get
	End Property


#End Region
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PickListDetail)
		' Short form that accepts the loaded values right away.
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PickListDetail, ByVal Accept As Boolean)
		' Setters run between StartDataLoad and EndDataLoad and notify only for columns that
		' differ from what the object already holds.
		StartDataLoad()
		m_Dto = dto
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted

		Item_ID = dto.Item_ID
		Transfer_Dtl_ID = dto.Transfer_Dtl_ID
		Transfer_ID = dto.Transfer_ID
		Last_Transfer_Qty_NR = dto.Last_Transfer_Qty_NR
		Mod_DT = dto.Mod_DT
		Activ_YN = dto.Activ_YN
		Mod_BY = dto.Mod_BY
		Creat_BY = dto.Creat_BY
		Creat_DT = dto.Creat_DT

		EndDataLoad()
		' With Accept False the loaded values stay current only, and the Original properties keep
		' whatever they held before.
		If Accept Then
			AcceptChanges()
		End If
		' load child object (s)
		LoadDataInChildDtos()
	End Sub

	Public Function GetDto() As PosCommon.dtoV_PickListDetail
		m_Dto = New PosCommon.dtoV_PickListDetail()
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' Only one flag is set: IsInserted wins, so an inserted row that has since changed still
		' goes out with HasChanges unset.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If

		m_Dto.Item_ID = Item_ID
		m_Dto.Transfer_Dtl_ID = Transfer_Dtl_ID
		m_Dto.Transfer_ID = Transfer_ID
		m_Dto.Last_Transfer_Qty_NR = Last_Transfer_Qty_NR
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Creat_DT = Creat_DT

		' GetChildDtos runs after m_Dto has been replaced with the new DTO.
		GetChildDtos()
		Return m_Dto
	End Function

	Public Function GetClone() As V_PickListDetail
		' The copy gets a fresh DtoGUID but keeps Transfer_Dtl_ID, so both objects report the same
		' PkId; IsDeleted, ParentList and the Original values are not copied.
		Dim V_PickListDetail As New V_PickListDetail()
		V_PickListDetail.DtoGUID = Guid.NewGuid
		V_PickListDetail.Item_ID = Item_ID
		V_PickListDetail.Transfer_Dtl_ID = Transfer_Dtl_ID
		V_PickListDetail.Transfer_ID = Transfer_ID
		V_PickListDetail.Last_Transfer_Qty_NR = Last_Transfer_Qty_NR
		V_PickListDetail.Mod_DT = Mod_DT
		V_PickListDetail.Activ_YN = Activ_YN
		V_PickListDetail.Mod_BY = Mod_BY
		V_PickListDetail.Creat_BY = Creat_BY
		V_PickListDetail.Creat_DT = Creat_DT

		Return V_PickListDetail
	End Function

End Class
