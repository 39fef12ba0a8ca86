''' <summary>
''' Holds one editable bin record (numeric key, name, creation and modification stamps, active flag)
''' and keeps three copies of every field: the current values, a snapshot taken when an edit begins,
''' and a baseline taken when changes are accepted. Data arrives through LoadDataFromDto, which
''' passes each DTO value through the property setters and by default then accepts it as the
''' baseline. GetDto later builds a fresh DTO from the current values and flags it as inserted or
''' changed from base-class state. BeginEdit and CancelEdit use the snapshot to undo edits, and
''' cancelling a new record drops it from its parent collection.
''' </summary>
Public Class RefKeyAction
	Inherits GalriVik.BaseBizDataObject

#Region " Class Variables "
	''' <summary>
	''' Taken from the loaded DTO and written into every DTO that GetDto builds.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Last DTO loaded or built; each LoadDataFromDto and each GetDto call overwrites it.
	''' </summary>
	Private m_Dto As PosCommon.dtoRefKeyAction

	''' <summary>
	''' Current values, read and written through the public properties below.
	''' </summary>
	Private m_Key_Map_ID As System.Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Creat_DT As System.Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As System.Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String

	''' <summary>
	''' Snapshot filled by BeginEdit and copied back by CancelEdit; it is only read while m_Editing
	''' is set.
	''' </summary>
	Private m_OldKey_Map_ID As System.Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String

	''' <summary>
	''' Baseline filled by AcceptChanges and exposed read-only through the Original properties; it
	''' stays empty until the first AcceptChanges.
	''' </summary>
	Private m_OrgKey_Map_ID As System.Nullable(Of Decimal)
	Private m_OrgName_TX As String
	Private m_OrgCreat_DT As System.Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As System.Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String

	'this is to link to the parent datalist collection this record lives within
	Friend m_ParentList As RefKeyActionCollection

#End Region

#Region " Constructors "

	''' <summary>
	''' Runs the base LoadNew before anything else; GetClone builds its copies through this
	''' constructor.
	''' </summary>
	Public Sub New()

		'do any other new item construction
		LoadNew()
	End Sub

	''' <summary>
	''' Fills the current fields directly, so no change notification is raised and LoadNew is not
	''' called; the Old and Org copies stay empty until BeginEdit or AcceptChanges.
	''' </summary>
	Public Sub New(ByVal nKey_Map_ID As System.Nullable(Of Decimal), _
	 ByVal nName_TX As String, _
	 ByVal nCreat_DT As System.Nullable(Of DateTime), _
	 ByVal nCreat_BY As String, _
	 ByVal nMod_DT As System.Nullable(Of DateTime), _
	 ByVal nMod_BY As String, _
	 ByVal nActiv_YN As String)

		m_Key_Map_ID = nKey_Map_ID
		m_Name_TX = nName_TX
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN

	End Sub

#End Region

#Region " Public Properties "

	'Parent List property
	Public Property ParentList() As PosBeData.RefKeyActionCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As PosBeData.RefKeyActionCollection)
			m_ParentList = Value
		End Set
	End Property

#End Region

#Region " Object State Related Methods "
	''' <summary>
	''' Makes the current values the new baseline, so the Original properties return them from now
	''' on; the base-class call runs only after every field is copied.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		' save the state to original
		m_OrgKey_Map_ID = m_Key_Map_ID
		m_OrgName_TX = m_Name_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN

		MyBase.AcceptChanges()

	End Sub

	''' <summary>
	''' The m_Editing guard keeps the first snapshot when BeginEdit is called again mid-edit, so
	''' CancelEdit returns to the values from before the first call, not the second.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not (m_Editing) Then
			' save the state to old
			m_OldKey_Map_ID = m_Key_Map_ID
			m_OldName_TX = m_Name_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN

		End If
		m_Editing = True
	End Sub

	''' <summary>
	''' Writes the snapshot straight to the fields, bypassing the setters, so no change notification
	''' is raised for the restored values.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			' restore the state from old
			m_Key_Map_ID = m_OldKey_Map_ID
			m_Name_TX = m_OldName_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN

		End If
		' If it is new, remove it from the parent list
		If m_NewObject And Not (m_ParentList Is Nothing) Then
			' Removal depends only on m_NewObject and a parent being set, not on m_Editing, so a
			' new record is removed from its list even if no edit was begun.
			m_ParentList.Remove(Me)
		End If
		' Clearing the flag lets the next BeginEdit take a fresh snapshot.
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
	''' Rebuilding the Nullable gives the same result as returning the field: no value when unset,
	''' otherwise the stored decimal.
	''' </summary>
	Public Property Key_Map_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Key_Map_ID.HasValue() Then
				Return New System.Nullable(Of Decimal)()
			Else
				Return New System.Nullable(Of Decimal)(CType(m_Key_Map_ID.Value, Decimal))
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' Notifies only on a real change: with the field at 5, setting 5 does nothing, setting
			' 7 takes the third branch and setting null the second; null onto null matches no
			' branch.
			If (Value.HasValue() And (Not m_Key_Map_ID.HasValue())) Then
				m_Key_Map_ID = Value
				NotifyPropertyChanged("Key_Map_ID")
			ElseIf (m_Key_Map_ID.HasValue() And (Not Value.HasValue())) Then
				m_Key_Map_ID = Value
				NotifyPropertyChanged("Key_Map_ID")
			ElseIf (Value.HasValue() AndAlso (m_Key_Map_ID.HasValue() AndAlso (Not Value.Equals(m_Key_Map_ID)))) Then
				m_Key_Map_ID = Value
				NotifyPropertyChanged("Key_Map_ID")
			End If
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			' Null and empty count as the same value: with the field Nothing, setting an empty
			' string matches no branch and the field stays Nothing; with the field "Y", setting
			' "y" is a change because Equals compares case-sensitively.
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
	''' Same change test as Key_Map_ID; two dates that differ by a single tick count as different.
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
	''' Stored as given; nothing here limits the flag to particular letters.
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

#End Region

#Region " Original Data Properties "

	''' <summary>
	''' The Original properties return the AcceptChanges baseline, not the BeginEdit snapshot, so
	''' comparing them with the current properties shows what changed since the last accept.
	''' </summary>
	Public ReadOnly Property OriginalKey_Map_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgKey_Map_ID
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

#End Region

#Region " Primary Key + Other Public properties "

	''' <summary>
	''' Returns Key_Map_ID boxed, so an unset key comes back as Nothing rather than an empty
	''' Nullable.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Key_Map_ID
		End Get
	End Property

#End Region

#Region " DTO Related Methods "

	''' <summary>
	''' Loads and accepts in one step, so the DTO's values become both current and Original.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefKeyAction)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' Values go through the setters, so a DTO value equal to the current one, or null or empty
	''' over null or empty, leaves the field untouched; with Accept False the Original values keep
	''' their previous baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefKeyAction, ByVal Accept As Boolean)

		' The setters below run between StartDataLoad and EndDataLoad, so their change
		' notifications fall inside that bracket.
		StartDataLoad()
		m_Dto = dto
		' The GUID and delete flag are taken from the DTO before any field value is set.
		DtoGUID = dto.DtoGUID
		' set the cancelled property, cause it is not bound to the form
		IsDeleted = dto.IsDeleted

		'load the data from the DTO
		Key_Map_ID = dto.Key_Map_ID

		Name_TX = dto.Name_TX

		Creat_DT = dto.Creat_DT

		Creat_BY = dto.Creat_BY

		Mod_DT = dto.Mod_DT

		Mod_BY = dto.Mod_BY

		Activ_YN = dto.Activ_YN

		EndDataLoad()
		If (Accept) Then
			AcceptChanges()
		End If
		'updates the data in any child sub-collection DTO's
		' has to be done after the AcceptChanges() is called
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a new DTO on every call instead of reusing the loaded one, so any flag not set below
	''' keeps the DTO type's default.
	''' </summary>
	Public Function GetDto() As PosCommon.dtoRefKeyAction

		m_Dto = New PosCommon.dtoRefKeyAction()
		m_Dto.DtoGUID = DtoGUID

		'get the delete state into the DTO
		m_Dto.IsDeleted = IsDeleted

		' some logic here to set the state of the object
		' this is critical - it ensure appropriate objects are updated by the Web Service
		If IsInserted Then
			' Insertion takes precedence: a new record that was also edited is sent with
			' IsInserted only, and HasChanges is left unset.
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If

		' set value and write to DTO
		m_Dto.Key_Map_ID = Key_Map_ID
		m_Dto.Name_TX = Name_TX
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN



		' Update any Child Dto collections (Cascading Update)
		GetChildDtos()

		' The returned DTO is also the one now held in m_Dto.
		Return m_Dto

	End Function

#End Region

#Region " Test Related Code "

	''' <summary>
	''' Copies only the seven current values. DtoGUID, the parent list, the delete flag and the Old
	''' and Org copies are not carried over, so the clone's Original properties stay empty until it
	''' accepts changes.
	''' </summary>
	Public Function GetClone() As PosBeData.RefKeyAction

		' The parameterless constructor runs the base LoadNew before the setters fill in the
		' copied values.
		Dim c As New PosBeData.RefKeyAction()
		c.Key_Map_ID = Key_Map_ID
		c.Name_TX = Name_TX
		c.Creat_DT = Creat_DT
		c.Creat_BY = Creat_BY
		c.Mod_DT = Mod_DT
		c.Mod_BY = Mod_BY
		c.Activ_YN = Activ_YN
		Return c

	End Function

#End Region

End Class
