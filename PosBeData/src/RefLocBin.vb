''' <summary>
''' Models one editable location-bin record with a numeric key, name, bin-type code, audit stamps
''' and an active flag, and keeps current, edit-snapshot and accepted-baseline copies of each field.
''' LoadDataFromDto feeds DTO values through the change-checking setters and by default promotes
''' them to the baseline that the Original properties expose. GetDto turns the current values back
''' into a new DTO whose IsInserted or HasChanges flag comes from base-class state, and it then
''' calls GetChildDtos. BeginEdit saves a snapshot that CancelEdit writes back, and cancelling a
''' record flagged as new also removes it from the owning RefLocBinCollection.
''' </summary>
Public Class RefLocBin
	Inherits GalriVik.BaseBizDataObject

#Region " Class Variables "
	''' <summary>
	''' Copied from the DTO on load and written into each DTO produced by GetDto.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Holds whichever DTO was most recently loaded or produced.
	''' </summary>
	Private m_Dto As PosCommon.dtoRefLocBin

	''' <summary>
	''' Live field values behind the public properties; the bin-type code is the eighth field and
	''' has no counterpart in the other record types.
	''' </summary>
	Private m_Loc_Bin_ID As System.Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Creat_DT As System.Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As System.Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Ref_Bin_Type_CD As String

	''' <summary>
	''' Copied from the live fields by the first BeginEdit of an edit and copied back by CancelEdit.
	''' </summary>
	Private m_OldLoc_Bin_ID As System.Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldRef_Bin_Type_CD As String

	''' <summary>
	''' Set by AcceptChanges and read back through the Original properties; holds no values before
	''' the first AcceptChanges.
	''' </summary>
	Private m_OrgLoc_Bin_ID As System.Nullable(Of Decimal)
	Private m_OrgName_TX As String
	Private m_OrgCreat_DT As System.Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As System.Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgRef_Bin_Type_CD As String

	'this is to link to the parent datalist collection this record lives within
	Friend m_ParentList As RefLocBinCollection

#End Region

#Region " Constructors "

	''' <summary>
	''' The base LoadNew runs here; the full constructor below does not call it.
	''' </summary>
	Public Sub New()

		'do any other new item construction
		LoadNew()
	End Sub

	''' <summary>
	''' Assigns all eight fields directly, so nothing is notified and the edit snapshot and baseline
	''' remain unset until BeginEdit or AcceptChanges.
	''' </summary>
	Public Sub New(ByVal nLoc_Bin_ID As System.Nullable(Of Decimal), _
	 ByVal nName_TX As String, _
	 ByVal nCreat_DT As System.Nullable(Of DateTime), _
	 ByVal nCreat_BY As String, _
	 ByVal nMod_DT As System.Nullable(Of DateTime), _
	 ByVal nMod_BY As String, _
	 ByVal nActiv_YN As String, _
	 ByVal nRef_Bin_Type_CD As String)

		m_Loc_Bin_ID = nLoc_Bin_ID
		m_Name_TX = nName_TX
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Ref_Bin_Type_CD = nRef_Bin_Type_CD

	End Sub

#End Region

#Region " Public Properties "

	'Parent List property
	Public Property ParentList() As PosBeData.RefLocBinCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As PosBeData.RefLocBinCollection)
			m_ParentList = Value
		End Set
	End Property

#End Region

#Region " Object State Related Methods "
	''' <summary>
	''' Copies all eight live fields into the baseline before handing off to the base class, so
	''' OriginalRef_Bin_Type_CD and the others reflect this moment.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		' save the state to original
		m_OrgLoc_Bin_ID = m_Loc_Bin_ID
		m_OrgName_TX = m_Name_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgRef_Bin_Type_CD = m_Ref_Bin_Type_CD

		MyBase.AcceptChanges()

	End Sub

	''' <summary>
	''' Only the first call of an edit snapshots the fields; later calls while m_Editing is true
	''' leave that snapshot alone.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not (m_Editing) Then
			' save the state to old
			m_OldLoc_Bin_ID = m_Loc_Bin_ID
			m_OldName_TX = m_Name_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldRef_Bin_Type_CD = m_Ref_Bin_Type_CD

		End If
		m_Editing = True
	End Sub

	''' <summary>
	''' Restores all eight fields from the snapshot without using the setters, so bound listeners
	''' get no per-field notification.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			' restore the state from old
			m_Loc_Bin_ID = m_OldLoc_Bin_ID
			m_Name_TX = m_OldName_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Ref_Bin_Type_CD = m_OldRef_Bin_Type_CD

		End If
		' If it is new, remove it from the parent list
		If m_NewObject And Not (m_ParentList Is Nothing) Then
			' A record flagged m_NewObject leaves its list whenever a parent is set, even if
			' CancelEdit was called without a BeginEdit.
			m_ParentList.Remove(Me)
		End If
		' After this, the next BeginEdit takes a new snapshot.
		m_Editing = False
	End Sub

#End Region

#Region " Public Properties "

	' this is the GUID of the DTO that was inserted and this the original copy of this record
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As System.Guid)
			m_DtoGUID = Value
		End Set
	End Property

	''' <summary>
	''' The getter yields an empty Nullable when unset and otherwise the same decimal, just as
	''' returning the field would.
	''' </summary>
	Public Property Loc_Bin_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Loc_Bin_ID.HasValue() Then
				Return New System.Nullable(Of Decimal)()
			Else
				Return New System.Nullable(Of Decimal)(CType(m_Loc_Bin_ID.Value, Decimal))
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' Notification fires only when the value changes: with the field at 12, assigning 12
			' is silent, 15 takes the third branch and Nothing the second; Nothing over Nothing is
			' silent.
			If (Value.HasValue() And (Not m_Loc_Bin_ID.HasValue())) Then
				m_Loc_Bin_ID = Value
				NotifyPropertyChanged("Loc_Bin_ID")
			ElseIf (m_Loc_Bin_ID.HasValue() And (Not Value.HasValue())) Then
				m_Loc_Bin_ID = Value
				NotifyPropertyChanged("Loc_Bin_ID")
			ElseIf (Value.HasValue() AndAlso (m_Loc_Bin_ID.HasValue() AndAlso (Not Value.Equals(m_Loc_Bin_ID)))) Then
				m_Loc_Bin_ID = Value
				NotifyPropertyChanged("Loc_Bin_ID")
			End If
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			' An empty string and Nothing are treated alike, so assigning "" to an unset name
			' changes nothing and the field keeps Nothing; a difference only in letter case still
			' counts as a change.
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf ((Not String.IsNullOrEmpty(Value) _
			 AndAlso (Not String.IsNullOrEmpty(m_Name_TX) _
			 AndAlso (Not Value.Equals(m_Name_TX))))) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property

	''' <summary>
	''' Uses the same null, value and Equals tests as Loc_Bin_ID, so any difference in ticks counts
	''' as a change.
	''' </summary>
	Public Property Creat_DT() As System.Nullable(Of DateTime)
		Get
			If Not m_Creat_DT.HasValue() Then
				Return New System.Nullable(Of DateTime)()
			Else
				Return New System.Nullable(Of DateTime)(CType(m_Creat_DT.Value, DateTime))
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			If (Value.HasValue() And (Not m_Creat_DT.HasValue())) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf (m_Creat_DT.HasValue() And (Not Value.HasValue())) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf (Value.HasValue() AndAlso (m_Creat_DT.HasValue() AndAlso (Not Value.Equals(m_Creat_DT)))) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf ((Not String.IsNullOrEmpty(Value) _
			 AndAlso (Not String.IsNullOrEmpty(m_Creat_BY) _
			 AndAlso (Not Value.Equals(m_Creat_BY))))) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	Public Property Mod_DT() As System.Nullable(Of DateTime)
		Get
			If Not m_Mod_DT.HasValue() Then
				Return New System.Nullable(Of DateTime)()
			Else
				Return New System.Nullable(Of DateTime)(CType(m_Mod_DT.Value, DateTime))
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			If (Value.HasValue() And (Not m_Mod_DT.HasValue())) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf (m_Mod_DT.HasValue() And (Not Value.HasValue())) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf (Value.HasValue() AndAlso (m_Mod_DT.HasValue() AndAlso (Not Value.Equals(m_Mod_DT)))) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf ((Not String.IsNullOrEmpty(Value) _
			 AndAlso (Not String.IsNullOrEmpty(m_Mod_BY) _
			 AndAlso (Not Value.Equals(m_Mod_BY))))) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	''' <summary>
	''' No check here restricts which text the flag may hold.
	''' </summary>
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf ((Not String.IsNullOrEmpty(Value) _
			 AndAlso (Not String.IsNullOrEmpty(m_Activ_YN) _
			 AndAlso (Not Value.Equals(m_Activ_YN))))) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	''' <summary>
	''' Same string rule as the other text fields: assigning "" to a code that holds "A" clears it
	''' and notifies, but assigning Nothing to a code that holds "" leaves the "" in place.
	''' </summary>
	Public Property Ref_Bin_Type_CD() As String
		Get
			Return m_Ref_Bin_Type_CD
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Bin_Type_CD)) Then
				m_Ref_Bin_Type_CD = Value
				NotifyPropertyChanged("Ref_Bin_Type_CD")
			ElseIf (Not String.IsNullOrEmpty(m_Ref_Bin_Type_CD) And String.IsNullOrEmpty(Value)) Then
				m_Ref_Bin_Type_CD = Value
				NotifyPropertyChanged("Ref_Bin_Type_CD")
			ElseIf ((Not String.IsNullOrEmpty(Value) _
			 AndAlso (Not String.IsNullOrEmpty(m_Ref_Bin_Type_CD) _
			 AndAlso (Not Value.Equals(m_Ref_Bin_Type_CD))))) Then
				m_Ref_Bin_Type_CD = Value
				NotifyPropertyChanged("Ref_Bin_Type_CD")
			End If
		End Set
	End Property

#End Region

#Region " Original Data Properties "

	''' <summary>
	''' Returns the value saved by the last AcceptChanges, not the one saved by BeginEdit.
	''' </summary>
	Public ReadOnly Property OriginalLoc_Bin_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgLoc_Bin_ID
		End Get
	End Property

	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Bin_Type_CD() As String
		Get
			Return m_OrgRef_Bin_Type_CD
		End Get
	End Property

#End Region

#Region " Primary Key + Other Public properties "

	''' <summary>
	''' The key is returned as Object, so an unset Loc_Bin_ID boxes to Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Loc_Bin_ID
		End Get
	End Property

#End Region

#Region " DTO Related Methods "

	''' <summary>
	''' Defaults Accept to True, making the loaded values the new baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefLocBin)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' Each field is assigned through its setter, so DTO values that match the current ones raise
	''' nothing; with Accept False the baseline still holds whatever was accepted before this load.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefLocBin, ByVal Accept As Boolean)

		' Every setter call in this method falls between StartDataLoad and EndDataLoad.
		StartDataLoad()
		m_Dto = dto
		' The DTO's GUID and IsDeleted flag are copied before the field values.
		DtoGUID = dto.DtoGUID
		' set the cancelled property, cause it is not bound to the form
		IsDeleted = dto.IsDeleted

		'load the data from the DTO
		Loc_Bin_ID = dto.Loc_Bin_ID

		Name_TX = dto.Name_TX

		Creat_DT = dto.Creat_DT

		Creat_BY = dto.Creat_BY

		Mod_DT = dto.Mod_DT

		Mod_BY = dto.Mod_BY

		Activ_YN = dto.Activ_YN

		' The bin-type code is loaded last among the fields, after the active flag.
		Ref_Bin_Type_CD = dto.Ref_Bin_Type_CD

		EndDataLoad()
		If (Accept) Then
			AcceptChanges()
		End If
		'updates the data in any child sub-collection DTO's
		' has to be done after the AcceptChanges() is called
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' A new DTO is created every time, so flags left unset here keep the DTO type's defaults.
	''' </summary>
	Public Function GetDto() As PosCommon.dtoRefLocBin

		m_Dto = New PosCommon.dtoRefLocBin()
		m_Dto.DtoGUID = DtoGUID

		'get the delete state into the DTO
		m_Dto.IsDeleted = IsDeleted

		' some logic here to set the state of the object
		' this is critical - it ensure appropriate objects are updated by the Web Service
		If IsInserted Then
			' IsInserted is checked first: an inserted record that was also edited gets IsInserted
			' only and never HasChanges.
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If

		' set value and write to DTO
		m_Dto.Loc_Bin_ID = Loc_Bin_ID
		m_Dto.Name_TX = Name_TX
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN
		' Every field, unchanged ones included, is written to the DTO.
		m_Dto.Ref_Bin_Type_CD = Ref_Bin_Type_CD



		' Update any Child Dto collections (Cascading Update)
		GetChildDtos()

		' The caller receives the same instance that m_Dto now holds.
		Return m_Dto

	End Function

#End Region

#Region " Test Related Code "

	''' <summary>
	''' Copies the eight live values only; the GUID, parent list, delete flag, snapshot and baseline
	''' are not copied, so the copy has no Original values until AcceptChanges is called on it.
	''' </summary>
	Public Function GetClone() As PosBeData.RefLocBin

		' Built with the parameterless constructor, so LoadNew runs before the values are assigned
		' through the setters.
		Dim c As New PosBeData.RefLocBin()
		c.Loc_Bin_ID = Loc_Bin_ID
		c.Name_TX = Name_TX
		c.Creat_DT = Creat_DT
		c.Creat_BY = Creat_BY
		c.Mod_DT = Mod_DT
		c.Mod_BY = Mod_BY
		c.Activ_YN = Activ_YN
		c.Ref_Bin_Type_CD = Ref_Bin_Type_CD
		Return c

	End Function

#End Region

End Class
