' Holds one adjustment reference record as an editable business object on top of
' BaseBizDataObject. It keeps three copies of every field. The current values are read and written
' by the public properties. An Old snapshot is taken by BeginEdit so CancelEdit can roll back. An
' Org snapshot is taken by AcceptChanges and exposed through the Original properties.
' LoadDataFromDto fills the object from a dtoRefAdjust through the property setters and can then
' accept the loaded values; GetDto goes the other way and builds a fresh dtoRefAdjust carrying
' insert or change flags.
Imports PosCommon
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports GalriVik

''' <summary>
''' m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges, NotifyPropertyChanged and the
''' data-load hooks used below are not declared here and come from the inherited BaseBizDataObject.
''' </summary>
Public Class RefAdjust

	Inherits BaseBizDataObject

#Region " Collection Class " 


#End Region

#Region " Private Members "

	''' <summary>
	''' Copied from the DTO on load and written back by GetDto; GetClone does not copy it, so a
	''' clone keeps the default Guid.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Points at the DTO last loaded, or at the one last built by GetDto, which replaces it on
	''' every call.
	''' </summary>
	Private m_Dto As dtoRefAdjust
	''' <summary>
	''' Current values, read and written by the public properties below.
	''' </summary>
	Private m_Ref_Adjust_CD As String
	Private m_Name_TX As String
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Accounting_Account_ID As Nullable(Of Decimal)
	Private m_Accounting_Dept_ID As Nullable(Of Decimal)
	''' <summary>
	''' Snapshot taken by the first BeginEdit and written back by CancelEdit; meaningless until
	''' BeginEdit has run.
	''' </summary>
	Private m_OldRef_Adjust_CD As String
	Private m_OldName_TX As String
	Private m_OldCreat_DT As Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldAccounting_Account_ID As Nullable(Of Decimal)
	Private m_OldAccounting_Dept_ID As Nullable(Of Decimal)
	''' <summary>
	''' Values as of the last AcceptChanges; they stay Nothing after the parameterized constructor
	''' until AcceptChanges runs.
	''' </summary>
	Private m_OrgRef_Adjust_CD As String
	Private m_OrgName_TX As String
	Private m_OrgCreat_DT As Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgAccounting_Account_ID As Nullable(Of Decimal)
	Private m_OrgAccounting_Dept_ID As Nullable(Of Decimal)

#End Region

#Region " Parent List Members "

	''' <summary>
	''' Friend so the owning collection can set it directly; CancelEdit uses it to drop a cancelled
	''' new object from that list.
	''' </summary>
	Friend m_ParentList As RefAdjustCollection

#End Region

#Region " Constructors "

	''' <summary>
	''' Goes through the Activ_YN setter, so a PropertyChanged notification is raised when the flag
	''' actually changes to "Y".
	''' </summary>
	Public Overrides Sub LoadDefaults() 

		Activ_YN = "Y"
	End Sub

	''' <summary>
	''' Runs the base LoadNew; GetClone builds through this constructor, so a clone starts from
	''' these defaults before its initializer overwrites them.
	''' </summary>
	Public Sub New()
		MyBase.New()

		LoadNew()

	End Sub

	''' <summary>
	''' Assigns the fields directly, bypassing the setters, so no notifications fire and LoadNew is
	''' not called; the Original properties stay Nothing until AcceptChanges.
	''' </summary>
	Public Sub New(ByVal nRef_Adjust_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAccounting_Account_ID As Nullable(Of Decimal), ByVal nAccounting_Dept_ID As Nullable(Of Decimal))
		MyBase.New()

		m_Ref_Adjust_CD = nRef_Adjust_CD
		m_Name_TX = nName_TX
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Accounting_Account_ID = nAccounting_Account_ID
		m_Accounting_Dept_ID = nAccounting_Dept_ID

	End Sub
#End Region

#Region " ParentList "

	Public Property ParentList() As RefAdjustCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As RefAdjustCollection)
			m_ParentList = Value
		End Set
	End Property

#End Region

#Region " Public Sub AcceptChanges " 

	''' <summary>
	''' The Org copies are taken before the base call, so Original properties already show the
	''' accepted state by the time the base class runs its own accept logic.
	''' </summary>
	Public Overrides Sub AcceptChanges() 




		m_OrgRef_Adjust_CD = m_Ref_Adjust_CD
		m_OrgName_TX = m_Name_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgAccounting_Account_ID = m_Accounting_Account_ID
		m_OrgAccounting_Dept_ID = m_Accounting_Dept_ID

		MyBase.AcceptChanges()

	End Sub

#End Region

#Region " Begin Edit "

	Public Overrides Sub BeginEdit() 

		' Only the first BeginEdit takes a snapshot; nested calls keep it, so CancelEdit rolls
		' back to the state before the first BeginEdit.
		If m_Editing = False Then


			m_OldRef_Adjust_CD = m_Ref_Adjust_CD
			m_OldName_TX = m_Name_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldAccounting_Account_ID = m_Accounting_Account_ID
			m_OldAccounting_Dept_ID = m_Accounting_Dept_ID

		End If

		m_Editing = True

		
	End Sub


#End Region


#Region " Cancel Edit "

	Public Overrides Sub CancelEdit()

		' Restores through the fields rather than the setters, so the rollback raises no
		' PropertyChanged notifications.
		If m_Editing = True Then
					
			m_Ref_Adjust_CD = m_OldRef_Adjust_CD
			m_Name_TX = m_OldName_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Accounting_Account_ID = m_OldAccounting_Account_ID
			m_Accounting_Dept_ID = m_OldAccounting_Dept_ID

		End If

		' Runs whether or not an edit was in progress: a new object that is cancelled while in a
		' RefAdjustCollection is removed from it, so abandoned new rows do not stay in the list.
		If m_NewObject = True Then
			If Not m_ParentList Is Nothing Then
				m_ParentList.Remove(Me)
			End If
		End If

		' Cleared last so the next BeginEdit takes a fresh snapshot.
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
	Public Property Ref_Adjust_CD() As String
		Get
			Return m_Ref_Adjust_CD
		End Get
		Set(ByVal Value As String)

			' Nothing and "" count as the same value, and only a real change stores and notifies.
			' For example, Nothing to "" matches no branch and raises nothing. "A" to "a" takes
			' the third branch because String.Equals is ordinal and case-sensitive. "A" to Nothing
			' takes the second branch and stores Nothing. Every string property below follows this
			' rule.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Adjust_CD) Then
				m_Ref_Adjust_CD = Value
				NotifyPropertyChanged("Ref_Adjust_CD")
			ElseIf Not String.IsNullOrEmpty(m_Ref_Adjust_CD) And String.IsNullOrEmpty(Value) Then
				m_Ref_Adjust_CD = Value
				NotifyPropertyChanged("Ref_Adjust_CD")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso _
			   Not String.IsNullOrEmpty(m_Ref_Adjust_CD) AndAlso Not _
			   Value.Equals(m_Ref_Adjust_CD) Then
				m_Ref_Adjust_CD = Value
				NotifyPropertyChanged("Ref_Adjust_CD")
			End If

		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)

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
			' Returns Nothing for an empty field, otherwise the value re-wrapped, which equals the
			' field itself.
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			Else 
				Return m_Creat_DT.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of DateTime))

			' Same change rule for nullables: Nothing to Nothing, or the same date again, stores
			' nothing and raises no notification.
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
	Public Property Accounting_Account_ID() As Nullable(Of Decimal)
		Get
			If Not m_Accounting_Account_ID.HasValue Then
				Return Nothing
			Else 
				Return m_Accounting_Account_ID.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))

			' Decimal equality ignores scale: with 5 stored, setting 5.00 makes Equals true, so
			' the stored 5 and its scale are kept and nothing is raised.
			If Value.HasValue And Not m_Accounting_Account_ID.HasValue Then
				m_Accounting_Account_ID = Value
				NotifyPropertyChanged("Accounting_Account_ID")
			ElseIf m_Accounting_Account_ID.HasValue And Not Value.HasValue Then
				m_Accounting_Account_ID = Value
				NotifyPropertyChanged("Accounting_Account_ID")
			ElseIf Value.HasValue AndAlso _
			   m_Accounting_Account_ID.HasValue AndAlso Not _
			   Value.Equals(m_Accounting_Account_ID) Then
				m_Accounting_Account_ID = Value
				NotifyPropertyChanged("Accounting_Account_ID")
			End If

		End Set
	End Property
	Public Property Accounting_Dept_ID() As Nullable(Of Decimal)
		Get
			If Not m_Accounting_Dept_ID.HasValue Then
				Return Nothing
			Else 
				Return m_Accounting_Dept_ID.Value
			End If
		End Get
		Set(ByVal Value As Nullable(Of Decimal))

			If Value.HasValue And Not m_Accounting_Dept_ID.HasValue Then
				m_Accounting_Dept_ID = Value
				NotifyPropertyChanged("Accounting_Dept_ID")
			ElseIf m_Accounting_Dept_ID.HasValue And Not Value.HasValue Then
				m_Accounting_Dept_ID = Value
				NotifyPropertyChanged("Accounting_Dept_ID")
			ElseIf Value.HasValue AndAlso _
			   m_Accounting_Dept_ID.HasValue AndAlso Not _
			   Value.Equals(m_Accounting_Dept_ID) Then
				m_Accounting_Dept_ID = Value
				NotifyPropertyChanged("Accounting_Dept_ID")
			End If

		End Set
	End Property
#End Region

#Region " Original Values " 

	''' <summary>
	''' Each Original property returns the value captured at the last AcceptChanges, or Nothing if
	''' it has never run.
	''' </summary>
	Public ReadOnly Property OriginalRef_Adjust_CD() As String
		Get
			Return m_OrgRef_Adjust_CD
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
	Public ReadOnly Property OriginalAccounting_Account_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgAccounting_Account_ID
		End Get
	End Property
	Public ReadOnly Property OriginalAccounting_Dept_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgAccounting_Dept_ID
		End Get
	End Property
#End Region

#Region " Primary Key(s) " 

	''' <summary>
	''' The key is the adjustment code read through its property, so it can be Nothing or "" on a
	''' new object.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Ref_Adjust_CD
		End Get
	End Property

#End Region

#Region " Public Sub CopyData " 

	''' <summary>
	''' Loads and accepts at once, so the loaded values also become the Original values.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoRefAdjust) 

		LoadDataFromDto(dto, True)

	End Sub

	''' <summary>
	''' The dto must not be Nothing because it is dereferenced at once. The values go through the
	''' setters between StartDataLoad and EndDataLoad, so only fields that really differ are stored
	''' and notified. With Accept False the Original properties keep their earlier values.
	''' LoadDataInChildDtos runs last, after any accept.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoRefAdjust, ByVal Accept As Boolean) 

		StartDataLoad()

		m_Dto = dto
		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		' Because the setters ignore null-versus-empty swaps, a "" code in the DTO leaves a
		' Nothing code as Nothing.
		Ref_Adjust_CD = dto.Ref_Adjust_CD
		Name_TX = dto.Name_TX
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Activ_YN = dto.Activ_YN
		Accounting_Account_ID = dto.Accounting_Account_ID
		Accounting_Dept_ID = dto.Accounting_Dept_ID

		EndDataLoad()

		If Accept Then
			AcceptChanges()
		End If
		LoadDataInChildDtos()

	End Sub


#End Region

#Region " Public Sub GetDto " 

	''' <summary>
	''' Builds a new DTO on every call and stores it in m_Dto before GetChildDtos runs.
	''' </summary>
	Public Function GetDto() As dtoRefAdjust

		m_Dto = New dtoRefAdjust
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted

		' IsInserted takes precedence: an inserted object sends only IsInserted, and HasChanges is
		' not set on the DTO even if the object was edited after insertion.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			m_Dto.HasChanges = True
		End If


		m_Dto.Ref_Adjust_CD = Ref_Adjust_CD
		m_Dto.Name_TX = Name_TX
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Accounting_Account_ID = Accounting_Account_ID
		m_Dto.Accounting_Dept_ID = Accounting_Dept_ID

		' Called after all scalar fields are copied, while m_Dto already refers to the new DTO.
		GetChildDtos()

		Return m_Dto

	End Function

#End Region

#Region " Public Function Clone " 
	''' <summary>
	''' Built through the parameterless constructor and then the setters, so LoadNew runs first. The
	''' code, and with it PkId, is copied. DtoGUID, IsDeleted, ParentList and the Original values
	''' are not copied.
	''' </summary>
	Public Function GetClone() As RefAdjust
		Return New RefAdjust With { _
			 .Ref_Adjust_CD = Ref_Adjust_CD _
			,.Name_TX = Name_TX _
			,.Creat_DT = Creat_DT _
			,.Creat_BY = Creat_BY _
			,.Mod_DT = Mod_DT _
			,.Mod_BY = Mod_BY _
			,.Activ_YN = Activ_YN _
			,.Accounting_Account_ID = Accounting_Account_ID _
			,.Accounting_Dept_ID = Accounting_Dept_ID _
		}
		End Function
#End Region

End Class
