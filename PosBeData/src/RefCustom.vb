' Holds one custom reference record, keyed by a nullable decimal ID, as an editable business
' object on BaseBizDataObject. Each field exists three times: current values behind the
' properties, an Old snapshot that BeginEdit takes and CancelEdit restores, and an Org snapshot
' that AcceptChanges takes for the Original properties. LoadDataFromDto copies a dtoRefCustom in
' through the setters and can accept it as the new originals. GetDto builds a fresh dtoRefCustom
' with insert or change flags. Setters notify only on real changes, and cancelling a new object
' removes it from its RefCustomCollection.
Imports PosCommon
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports GalriVik

Public Class RefCustom

	Inherits BaseBizDataObject

#Region " Collection Class " 


#End Region

#Region " Private Members "

	''' <summary>
	''' Carried from the DTO and back; GetClone leaves it at the default Guid.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Last DTO loaded, or last one built; each GetDto call replaces it.
	''' </summary>
	Private m_Dto As dtoRefCustom
	Private m_Ref_Custom_ID As Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	''' <summary>
	''' Filled only by the first BeginEdit; CancelEdit writes these back.
	''' </summary>
	Private m_OldRef_Custom_ID As Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldCreat_DT As Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	''' <summary>
	''' Set by AcceptChanges; Nothing until then for objects built by the parameterized constructor.
	''' </summary>
	Private m_OrgRef_Custom_ID As Nullable(Of Decimal)
	Private m_OrgName_TX As String
	Private m_OrgCreat_DT As Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String

#End Region

#Region " Parent List Members "

	''' <summary>
	''' Friend so the collection can assign it; CancelEdit removes a cancelled new object from this
	''' list.
	''' </summary>
	Friend m_ParentList As RefCustomCollection

#End Region

#Region " Constructors "

	''' <summary>
	''' Uses the setter, so a notification fires when the flag actually changes to "Y".
	''' </summary>
	Public Overrides Sub LoadDefaults() 

		Activ_YN = "Y"
	End Sub

	''' <summary>
	''' Calls the base LoadNew; GetClone starts from this constructor.
	''' </summary>
	Public Sub New()
		MyBase.New()

		LoadNew()

	End Sub

	''' <summary>
	''' Writes the fields directly: no setter logic, no notifications, no LoadNew, and the Original
	''' values remain Nothing until AcceptChanges.
	''' </summary>
	Public Sub New(ByVal nRef_Custom_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String)
		MyBase.New()

		m_Ref_Custom_ID = nRef_Custom_ID
		m_Name_TX = nName_TX
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN

	End Sub
#End Region

#Region " ParentList "

	Public Property ParentList() As RefCustomCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As RefCustomCollection)
			m_ParentList = Value
		End Set
	End Property

#End Region

#Region " Public Sub AcceptChanges " 

	''' <summary>
	''' The Org snapshot is taken before the base class accepts, so Original properties reflect the
	''' accepted values during and after the base call.
	''' </summary>
	Public Overrides Sub AcceptChanges() 




		m_OrgRef_Custom_ID = m_Ref_Custom_ID
		m_OrgName_TX = m_Name_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN

		MyBase.AcceptChanges()

	End Sub

#End Region

#Region " Begin Edit "

	Public Overrides Sub BeginEdit() 

		' Nested BeginEdit calls keep the first snapshot, so a cancel returns to the state before
		' editing began.
		If m_Editing = False Then


			m_OldRef_Custom_ID = m_Ref_Custom_ID
			m_OldName_TX = m_Name_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN

		End If

		m_Editing = True

		
	End Sub


#End Region


#Region " Cancel Edit "

	Public Overrides Sub CancelEdit()

		' Fields are restored directly, so the rollback raises no PropertyChanged notifications.
		If m_Editing = True Then
					
			m_Ref_Custom_ID = m_OldRef_Custom_ID
			m_Name_TX = m_OldName_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN

		End If

		' Independent of m_Editing: any cancelled new object still held by a RefCustomCollection
		' is taken out of it.
		If m_NewObject = True Then
			If Not m_ParentList Is Nothing Then
				m_ParentList.Remove(Me)
			End If
		End If

		' Reset last so the next BeginEdit takes a new snapshot.
		m_Editing = False
	End Sub

#End Region

#Region " Public Properties " 
	Public Property DtoGUID() As Guid
		Get
			DtoGUID = m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property
	''' <summary>
	''' When the field is empty the getter returns Nothing; otherwise it returns the same value.
	''' </summary>
	Public Property Ref_Custom_ID() As Nullable(Of Decimal)
		Get
			If Not m_Ref_Custom_ID.HasValue Then
				Return Nothing
			Else 
				Return m_Ref_Custom_ID.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))

			' The setter stores and notifies only on a real change: Nothing to Nothing is ignored.
			' With 12 stored, 12.0 is ignored because Decimal equality ignores scale, while 13
			' takes the third branch.
			If Value.HasValue And Not m_Ref_Custom_ID.HasValue Then
				m_Ref_Custom_ID = Value
				NotifyPropertyChanged("Ref_Custom_ID")
			ElseIf m_Ref_Custom_ID.HasValue And Not Value.HasValue Then
				m_Ref_Custom_ID = Value
				NotifyPropertyChanged("Ref_Custom_ID")
			ElseIf Value.HasValue AndAlso _
			   m_Ref_Custom_ID.HasValue AndAlso Not _
			   Value.Equals(m_Ref_Custom_ID) Then
				m_Ref_Custom_ID = Value
				NotifyPropertyChanged("Ref_Custom_ID")
			End If

		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)

			' Nothing and "" are treated alike, so switching between them raises nothing.
			' Otherwise a case-sensitive difference such as "x" to "X" counts as a change. The
			' other string properties follow the same rule.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			   Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not _
			   Value.Equals(m_Name_TX) Then
				m_Name_TX = Value
				NotifyPropertyChanged("Name_TX")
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

			If Value.HasValue And Not m_Creat_DT.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			ElseIf Value.HasValue AndAlso _
			   m_Creat_DT.HasValue AndAlso Not _
			   Value.Equals(m_Creat_DT) Then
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

			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			   Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not _
			   Value.Equals(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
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

			If Value.HasValue And Not m_Mod_DT.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			ElseIf Value.HasValue AndAlso _
			   m_Mod_DT.HasValue AndAlso Not _
			   Value.Equals(m_Mod_DT) Then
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

			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			   Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not _
			   Value.Equals(m_Mod_BY) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			End If

		End Set
	End Property
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)

			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			   Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not _
			   Value.Equals(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			End If

		End Set
	End Property
#End Region

#Region " Original Values " 

	''' <summary>
	''' Returns the ID as of the last AcceptChanges, or Nothing before the first one.
	''' </summary>
	Public ReadOnly Property OriginalRef_Custom_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgRef_Custom_ID
		End Get
	End Property
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property
	Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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

#Region " Primary Key(s) " 

	''' <summary>
	''' Returns the nullable ID boxed; when it has no value, boxing yields Nothing, so a new
	''' object's key is Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Ref_Custom_ID
		End Get
	End Property

#End Region

#Region " Public Sub CopyData " 

	''' <summary>
	''' Same as loading with Accept True, so the loaded values become the originals.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoRefCustom) 

		LoadDataFromDto(dto, True)

	End Sub

	''' <summary>
	''' The dto is dereferenced at once and so must not be Nothing. Assignments run between
	''' StartDataLoad and EndDataLoad through the setters, and unchanged fields are skipped.
	''' AcceptChanges runs only when Accept is True, and LoadDataInChildDtos always runs last.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoRefCustom, ByVal Accept As Boolean) 

		StartDataLoad()

		m_Dto = dto
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		Ref_Custom_ID = dto.Ref_Custom_ID
		Name_TX = dto.Name_TX
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Activ_YN = dto.Activ_YN

		EndDataLoad()

		If Accept Then
			AcceptChanges()
		End If
		LoadDataInChildDtos()

	End Sub


#End Region

#Region " Public Sub GetDto " 

	''' <summary>
	''' A new DTO is created per call and assigned to m_Dto before GetChildDtos runs.
	''' </summary>
	Public Function GetDto() As dtoRefCustom

		m_Dto = New dtoRefCustom
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted

		' An inserted object reports only IsInserted; HasChanges is left unset on the DTO in that
		' case.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			m_Dto.HasChanges = True
		End If


		m_Dto.Ref_Custom_ID = Ref_Custom_ID
		m_Dto.Name_TX = Name_TX
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN

		GetChildDtos()

		Return m_Dto

	End Function

#End Region

#Region " Public Function Clone " 
	''' <summary>
	''' Goes through the parameterless constructor and the setters, copying the ID, so the clone has
	''' the same PkId. DtoGUID, IsDeleted, ParentList and the Original values are not carried over.
	''' </summary>
	Public Function GetClone() As RefCustom
		Return New RefCustom With { _
			 .Ref_Custom_ID = Ref_Custom_ID _
			,.Name_TX = Name_TX _
			,.Creat_DT = Creat_DT _
			,.Creat_BY = Creat_BY _
			,.Mod_DT = Mod_DT _
			,.Mod_BY = Mod_BY _
			,.Activ_YN = Activ_YN _
		}
		End Function
#End Region

End Class
