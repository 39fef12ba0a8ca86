' Dept is a business object for one department row: scalar fields with change notification, a
' child Categories collection, a BeginEdit snapshot (the Old fields) and an accepted baseline (the
' Org fields). Data comes in through LoadDataFromDto, which sets each property, optionally accepts
' the values as the baseline, and then merges the category dtos. Data goes out through GetDto,
' which builds a fresh dtoDept, flags it as inserted or changed, and has GetChildDtos attach the
' category dtos that need saving. m_Dto is the state shared by these paths, so the two child-dto
' methods only work after GetDto or LoadDataFromDto has set it. CancelEdit and
' SetItemDefaultsForItemsInDeptCategories both reach outside the object through ParentList.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports GalriVik
Imports PosCommon

Public Class Dept
	Inherits BaseBizDataObject

#Region "Private Members"


	''' <summary>
	''' Created by both constructors and passed to ChildCollections by LoadNew, so it must be
	''' assigned before LoadNew runs.
	''' </summary>
	Private m_Categories As CategoryCollection
	Private m_DeptSecurity As Boolean
	''' <summary>
	''' Holds the dto most recently loaded or built. GetChildDtos and LoadDataInChildDtos read it,
	''' so it stays Nothing, and those methods would fail, until LoadDataFromDto or GetDto has run.
	''' </summary>
	Private m_Dto As dtoDept

#End Region


#Region "Class Overrides"

	''' <summary>
	''' Goes through the property setters, so changing Dept_ID from Nothing to 0 or Activ_YN from
	''' empty to "Y" raises a change notification for each.
	''' </summary>
	Public Overrides Sub LoadDefaults()

		Dept_ID = 0
		Activ_YN = "Y"

	End Sub

	''' <summary>
	''' Registers the category collection with the base class's ChildCollections. Called from both
	''' constructors only after m_Categories is created, so a real collection is added rather than
	''' Nothing.
	''' </summary>
	Public Overrides Sub LoadNew()

		ChildCollections.Add(m_Categories)

	End Sub

	''' <summary>
	''' Sends only the categories that need saving. A live category is included when it HasChanges
	''' or IsInserted, and every item in DeletedItems is included. Example: five live categories
	''' with one edited and one new, plus two in DeletedItems, give an array of four dtos; the other
	''' three live ones are left out. The array replaces m_Dto.Categories, so this runs after GetDto
	''' has created the new dto.
	''' </summary>
	Public Overrides Sub GetChildDtos()

		Dim dToAdd As New List(Of dtoCategory)
		dToAdd.AddRange((From d As Category In Categories Where d.HasChanges = True Or d.IsInserted = True Select d.GetDto()))
		dToAdd.AddRange((From d As Category In Categories.DeletedItems Select d.GetDto()))

		m_Dto.Categories = dToAdd.ToArray()

	End Sub

	Public Overrides Sub LoadDataInChildDtos()

		' When the dto carries no category array, the current Categories are kept as they are
		' rather than cleared.
		If m_Dto.Categories IsNot Nothing Then Categories.MergeDtos(m_Dto.Categories)

	End Sub

	''' <summary>
	''' A plain in-memory flag. It is not copied to or from the dto, is not captured by
	''' AcceptChanges or BeginEdit, and is not carried over by GetClone.
	''' </summary>
	Public Property DeptSecurity() As Boolean
		Get
			Return m_DeptSecurity
		End Get
		Set(value As Boolean)
			m_DeptSecurity = value
		End Set
	End Property

	Public Property Categories() As CategoryCollection
		Get
			Return m_Categories
		End Get
		Set(value As CategoryCollection)
			m_Categories = value
		End Set
	End Property
	''' <summary>
	''' Update the pos item table with default values from existing dept/category table values.
	''' </summary>
	Public Sub SetItemDefaultsForItemsInDeptCategories()

		' A department with no Dept_ID yet makes no service call. Otherwise ParentList and its
		' DataManager must be set, or the next line throws NullReferenceException.
		If Me.Dept_ID.HasValue Then
			Dim DataService As PosBeServiceClient = m_ParentList.DataManager.DataService
			' The Finally closes the service client whether the call succeeds or throws; any
			' exception still propagates to the caller.
			Try
				DataService.SetItemDefaultsFromDept(CInt(Me.Dept_ID.Value), m_ParentList.DataManager.UserAuth)
			Finally
				DataService.Close()
			End Try
		End If

	End Sub


#End Region

#Region "Constructors"

	''' <summary>
	''' Creates Categories before LoadNew so that the registration receives the new collection.
	''' </summary>
	Public Sub New()

		Me.m_Categories = New CategoryCollection(Me)

		LoadNew()

	End Sub

	''' <summary>
	''' Backing fields are assigned directly, so no notifications are raised. AcceptChanges is
	''' not called, so the Original values stay Nothing until it is. LoadNew is called after
	''' Categories is created, so it is added to ChildCollections here too.
	''' </summary>
	Public Sub New( _
				ByVal nDept_ID As System.Nullable(Of Decimal), _
				ByVal nName_TX As String, _
				ByVal nCreat_DT As System.Nullable(Of DateTime), _
				ByVal nCreat_BY As String, _
				ByVal nMod_DT As System.Nullable(Of DateTime), _
				ByVal nMod_BY As String, _
				ByVal nActiv_YN As String, _
				ByVal nSq_Ft_NR As System.Nullable(Of Decimal), _
				ByVal nAccount_Set_ID As System.Nullable(Of Decimal), _
				ByVal nStoreLiveCloud_Dept_ID As System.Nullable(Of Decimal), _
				ByVal nStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime) _
			)

		Me.m_Categories = New CategoryCollection(Me)
		LoadNew()

		Me.m_Dept_ID = nDept_ID
		Me.m_Name_TX = nName_TX
		Me.m_Creat_DT = nCreat_DT
		Me.m_Creat_BY = nCreat_BY
		Me.m_Mod_DT = nMod_DT
		Me.m_Mod_BY = nMod_BY
		Me.m_Activ_YN = nActiv_YN
		Me.m_Sq_Ft_NR = nSq_Ft_NR
		Me.m_Account_Set_ID = nAccount_Set_ID
		Me.m_StoreLiveCloud_Dept_ID = nStoreLiveCloud_Dept_ID
		Me.m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT

	End Sub

#End Region


#Region "Private Members"


	''' <summary>
	''' Friend so that code in the same assembly, such as the owning collection, can set it
	''' directly. CancelEdit and SetItemDefaultsForItemsInDeptCategories depend on it.
	''' </summary>
	Friend m_ParentList As DeptCollection

	Public Property ParentList As DeptCollection
		Get
			Return m_ParentList
		End Get
		Set(value As DeptCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Copies every current value into the Org fields, making the current state the baseline that
	''' the Original* properties report. The base implementation then runs. DtoGUID and Categories
	''' are not part of this snapshot.
	''' </summary>
	Public Overrides Sub AcceptChanges()

		m_OrgDept_ID = m_Dept_ID
		m_OrgName_TX = m_Name_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgSq_Ft_NR = m_Sq_Ft_NR
		m_OrgAccount_Set_ID = m_Account_Set_ID
		m_OrgStoreLiveCloud_Dept_ID = m_StoreLiveCloud_Dept_ID
		m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT

		MyBase.AcceptChanges()

	End Sub

	''' <summary>
	''' The snapshot is taken only when no edit is in progress, so nested calls keep the first one.
	''' Example: BeginEdit, change Name_TX from "A" to "B", call BeginEdit again, then CancelEdit,
	''' and Name_TX is restored to "A". In this file m_Editing is cleared only by CancelEdit.
	''' </summary>
	Public Overrides Sub BeginEdit()

		If Not m_Editing Then

			m_OldDept_ID = m_Dept_ID
			m_OldName_TX = m_Name_TX
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldSq_Ft_NR = m_Sq_Ft_NR
			m_OldAccount_Set_ID = m_Account_Set_ID
			m_OldStoreLiveCloud_Dept_ID = m_StoreLiveCloud_Dept_ID
			m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
		End If

		m_Editing = True

	End Sub

	Public Overrides Sub CancelEdit()

		' Restores the backing fields directly, so no change notifications are raised for the
		' rolled-back values.
		If m_Editing Then

			m_Dept_ID = m_OldDept_ID
			m_Name_TX = m_OldName_TX
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Sq_Ft_NR = m_OldSq_Ft_NR
			m_Account_Set_ID = m_OldAccount_Set_ID
			m_StoreLiveCloud_Dept_ID = m_OldStoreLiveCloud_Dept_ID
			m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
		End If

		' A new object that has a parent list is removed from it on cancel, even when no edit was
		' in progress. `And` evaluates both operands.
		If m_NewObject And m_ParentList IsNot Nothing Then

			m_ParentList.Remove(Me)

		End If

		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	Private m_DtoGUID As Guid
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property


	Private m_Dept_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' The getter returns a Nullable equal to the stored value. The setter stores and notifies only
	''' on a real change: Nothing to a value, a value to Nothing, or one value to a different one.
	''' Decimal equality is numeric, so setting 5.00 when 5.0 is stored matches and changes nothing.
	''' </summary>
	Public Property Dept_ID() As System.Nullable(Of Decimal)
		Get
			If Not Me.m_Dept_ID.HasValue Then
				Return New System.Nullable(Of Decimal)()
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Dept_ID.Value)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If value.HasValue AndAlso Not Me.m_Dept_ID.HasValue Then
				Me.m_Dept_ID = value
				Me.NotifyPropertyChanged("Dept_ID")
			ElseIf (Not value.HasValue) AndAlso Me.m_Dept_ID.HasValue Then
				Me.m_Dept_ID = value
				Me.NotifyPropertyChanged("Dept_ID")
			ElseIf value.HasValue AndAlso Me.m_Dept_ID.HasValue AndAlso Not (value.Equals(Me.m_Dept_ID)) Then
				Me.m_Dept_ID = value
				Me.NotifyPropertyChanged("Dept_ID")
			End If
		End Set
	End Property


	Private m_Name_TX As String
	''' <summary>
	''' The setter treats Nothing and "" as the same value. When the field is Nothing and "" is
	''' assigned, no branch matches and the field stays Nothing without a notification. Non-empty
	''' values are compared ordinally with case sensitivity, so changing "abc" to "ABC" stores the
	''' new value and notifies.
	''' </summary>
	Public Property Name_TX() As String
		Get
			Return Me.m_Name_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(Me.m_Name_TX) Then
				Me.m_Name_TX = value
				Me.NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
				Me.m_Name_TX = value
				Me.NotifyPropertyChanged("Name_TX")
			ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Name_TX)) AndAlso Not (value.Equals(Me.m_Name_TX)) Then
				Me.m_Name_TX = value
				Me.NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property


	Private m_Creat_DT As System.Nullable(Of DateTime)
	''' <summary>
	''' Follows the same change-only rule as Dept_ID. DateTime values that differ only in Kind still
	''' compare equal, because DateTime equality compares ticks.
	''' </summary>
	Public Property Creat_DT() As System.Nullable(Of DateTime)
		Get
			If Not Me.m_Creat_DT.HasValue Then
				Return New System.Nullable(Of DateTime)()
			Else
				Return New System.Nullable(Of DateTime)(Me.m_Creat_DT.Value)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If value.HasValue AndAlso Not Me.m_Creat_DT.HasValue Then
				Me.m_Creat_DT = value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf (Not value.HasValue) AndAlso Me.m_Creat_DT.HasValue Then
				Me.m_Creat_DT = value
				Me.NotifyPropertyChanged("Creat_DT")
			ElseIf value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not (value.Equals(Me.m_Creat_DT)) Then
				Me.m_Creat_DT = value
				Me.NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property


	Private m_Creat_BY As String
	Public Property Creat_BY() As String
		Get
			Return Me.m_Creat_BY
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(Me.m_Creat_BY) Then
				Me.m_Creat_BY = value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso String.IsNullOrEmpty(value) Then
				Me.m_Creat_BY = value
				Me.NotifyPropertyChanged("Creat_BY")
			ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Creat_BY)) AndAlso Not (value.Equals(Me.m_Creat_BY)) Then
				Me.m_Creat_BY = value
				Me.NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property


	Private m_Mod_DT As System.Nullable(Of DateTime)
	Public Property Mod_DT() As System.Nullable(Of DateTime)
		Get
			If Not Me.m_Mod_DT.HasValue Then
				Return New System.Nullable(Of DateTime)()
			Else
				Return New System.Nullable(Of DateTime)(Me.m_Mod_DT.Value)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If value.HasValue AndAlso Not Me.m_Mod_DT.HasValue Then
				Me.m_Mod_DT = value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf (Not value.HasValue) AndAlso Me.m_Mod_DT.HasValue Then
				Me.m_Mod_DT = value
				Me.NotifyPropertyChanged("Mod_DT")
			ElseIf value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not (value.Equals(Me.m_Mod_DT)) Then
				Me.m_Mod_DT = value
				Me.NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property


	Private m_Mod_BY As String
	Public Property Mod_BY() As String
		Get
			Return Me.m_Mod_BY
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(Me.m_Mod_BY) Then
				Me.m_Mod_BY = value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso String.IsNullOrEmpty(value) Then
				Me.m_Mod_BY = value
				Me.NotifyPropertyChanged("Mod_BY")
			ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Mod_BY)) AndAlso Not (value.Equals(Me.m_Mod_BY)) Then
				Me.m_Mod_BY = value
				Me.NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property


	''' <summary>
	''' Stored as free text. LoadDefaults puts "Y" here, and the setter follows Name_TX's rule that
	''' Nothing and "" are treated as the same value.
	''' </summary>
	Private m_Activ_YN As String
	Public Property Activ_YN() As String
		Get
			Return Me.m_Activ_YN
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(Me.m_Activ_YN) Then
				Me.m_Activ_YN = value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso String.IsNullOrEmpty(value) Then
				Me.m_Activ_YN = value
				Me.NotifyPropertyChanged("Activ_YN")
			ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Activ_YN)) AndAlso Not (value.Equals(Me.m_Activ_YN)) Then
				Me.m_Activ_YN = value
				Me.NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property


	Private m_Sq_Ft_NR As System.Nullable(Of Decimal)
	Public Property Sq_Ft_NR() As System.Nullable(Of Decimal)
		Get
			If Not Me.m_Sq_Ft_NR.HasValue Then
				Return New System.Nullable(Of Decimal)()
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Sq_Ft_NR.Value)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If value.HasValue AndAlso Not Me.m_Sq_Ft_NR.HasValue Then
				Me.m_Sq_Ft_NR = value
				Me.NotifyPropertyChanged("Sq_Ft_NR")
			ElseIf (Not value.HasValue) AndAlso Me.m_Sq_Ft_NR.HasValue Then
				Me.m_Sq_Ft_NR = value
				Me.NotifyPropertyChanged("Sq_Ft_NR")
			ElseIf value.HasValue AndAlso Me.m_Sq_Ft_NR.HasValue AndAlso Not (value.Equals(Me.m_Sq_Ft_NR)) Then
				Me.m_Sq_Ft_NR = value
				Me.NotifyPropertyChanged("Sq_Ft_NR")
			End If
		End Set
	End Property


	Private m_Account_Set_ID As System.Nullable(Of Decimal)
	Public Property Account_Set_ID() As System.Nullable(Of Decimal)
		Get
			If Not Me.m_Account_Set_ID.HasValue Then
				Return New System.Nullable(Of Decimal)()
			Else
				Return New System.Nullable(Of Decimal)(Me.m_Account_Set_ID.Value)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If value.HasValue AndAlso Not Me.m_Account_Set_ID.HasValue Then
				Me.m_Account_Set_ID = value
				Me.NotifyPropertyChanged("Account_Set_ID")
			ElseIf (Not value.HasValue) AndAlso Me.m_Account_Set_ID.HasValue Then
				Me.m_Account_Set_ID = value
				Me.NotifyPropertyChanged("Account_Set_ID")
			ElseIf value.HasValue AndAlso Me.m_Account_Set_ID.HasValue AndAlso Not (value.Equals(Me.m_Account_Set_ID)) Then
				Me.m_Account_Set_ID = value
				Me.NotifyPropertyChanged("Account_Set_ID")
			End If
		End Set
	End Property


	Private m_StoreLiveCloud_Dept_ID As System.Nullable(Of Decimal)
	Public Property StoreLiveCloud_Dept_ID() As System.Nullable(Of Decimal)
		Get
			If Not Me.m_StoreLiveCloud_Dept_ID.HasValue Then
				Return New System.Nullable(Of Decimal)()
			Else
				Return New System.Nullable(Of Decimal)(Me.m_StoreLiveCloud_Dept_ID.Value)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If value.HasValue AndAlso Not Me.m_StoreLiveCloud_Dept_ID.HasValue Then
				Me.m_StoreLiveCloud_Dept_ID = value
				Me.NotifyPropertyChanged("StoreLiveCloud_Dept_ID")
			ElseIf (Not value.HasValue) AndAlso Me.m_StoreLiveCloud_Dept_ID.HasValue Then
				Me.m_StoreLiveCloud_Dept_ID = value
				Me.NotifyPropertyChanged("StoreLiveCloud_Dept_ID")
			ElseIf value.HasValue AndAlso Me.m_StoreLiveCloud_Dept_ID.HasValue AndAlso Not (value.Equals(Me.m_StoreLiveCloud_Dept_ID)) Then
				Me.m_StoreLiveCloud_Dept_ID = value
				Me.NotifyPropertyChanged("StoreLiveCloud_Dept_ID")
			End If
		End Set
	End Property


	Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)
	Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of DateTime)
		Get
			If Not Me.m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
				Return New System.Nullable(Of DateTime)()
			Else
				Return New System.Nullable(Of DateTime)(Me.m_StoreLiveCloud_LastLocalUpdate_DT.Value)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If value.HasValue AndAlso Not Me.m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
				Me.m_StoreLiveCloud_LastLocalUpdate_DT = value
				Me.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
			ElseIf (Not value.HasValue) AndAlso Me.m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
				Me.m_StoreLiveCloud_LastLocalUpdate_DT = value
				Me.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
			ElseIf value.HasValue AndAlso Me.m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso Not (value.Equals(Me.m_StoreLiveCloud_LastLocalUpdate_DT)) Then
				Me.m_StoreLiveCloud_LastLocalUpdate_DT = value
				Me.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
			End If
		End Set
	End Property


	''' <summary>
	''' Each property has two snapshots: the Old field holds the BeginEdit copy used by CancelEdit,
	''' and the Org field holds the AcceptChanges baseline exposed by the matching Original
	''' property, which returns Nothing until AcceptChanges has run.
	''' </summary>
	Private m_OldDept_ID As System.Nullable(Of Decimal)
	Private m_OrgDept_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgDept_ID
		End Get
	End Property


	Private m_OldName_TX As String
	Private m_OrgName_TX As String
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return Me.m_OrgName_TX
		End Get
	End Property


	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OrgCreat_DT As System.Nullable(Of DateTime)
	Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_OrgCreat_DT
		End Get
	End Property


	Private m_OldCreat_BY As String
	Private m_OrgCreat_BY As String
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return Me.m_OrgCreat_BY
		End Get
	End Property


	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OrgMod_DT As System.Nullable(Of DateTime)
	Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_OrgMod_DT
		End Get
	End Property


	Private m_OldMod_BY As String
	Private m_OrgMod_BY As String
	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return Me.m_OrgMod_BY
		End Get
	End Property


	Private m_OldActiv_YN As String
	Private m_OrgActiv_YN As String
	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return Me.m_OrgActiv_YN
		End Get
	End Property


	Private m_OldSq_Ft_NR As System.Nullable(Of Decimal)
	Private m_OrgSq_Ft_NR As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalSq_Ft_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgSq_Ft_NR
		End Get
	End Property


	Private m_OldAccount_Set_ID As System.Nullable(Of Decimal)
	Private m_OrgAccount_Set_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalAccount_Set_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgAccount_Set_ID
		End Get
	End Property


	Private m_OldStoreLiveCloud_Dept_ID As System.Nullable(Of Decimal)
	Private m_OrgStoreLiveCloud_Dept_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalStoreLiveCloud_Dept_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgStoreLiveCloud_Dept_ID
		End Get
	End Property


	Private m_OldStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)
	Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)
	Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_OrgStoreLiveCloud_LastLocalUpdate_DT
		End Get
	End Property


	''' <summary>
	''' Boxes Dept_ID, so an unsaved department with no ID yields Nothing rather than a boxed empty
	''' value.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Me.Dept_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	''' <summary>
	''' Accepts the loaded values as the baseline by default.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoDept)
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Every value goes through the property setters between StartDataLoad and EndDataLoad, so the
	''' change-only rules apply. A dto Nothing clears a field, but "" sent for a field that is
	''' currently Nothing leaves it as Nothing. The dto is stored first because LoadDataInChildDtos
	''' reads it. Acceptance happens before the categories are merged, and a Nothing dto throws at
	''' the first member access.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoDept, ByVal Accept As Boolean)

		StartDataLoad()

		m_Dto = dto

		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		Me.Dept_ID = dto.Dept_ID
		Me.Name_TX = dto.Name_TX
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Sq_Ft_NR = dto.Sq_Ft_NR
		Me.Account_Set_ID = dto.Account_Set_ID
		Me.StoreLiveCloud_Dept_ID = dto.StoreLiveCloud_Dept_ID
		Me.StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT

		EndDataLoad()

		If Accept Then
			AcceptChanges()
		End If

		LoadDataInChildDtos()

	End Sub


	''' <summary>
	''' Each call builds a new dto and replaces m_Dto with it. The inserted flag takes precedence:
	''' HasChanges is set on the dto only when the object is not inserted. GetChildDtos runs last so
	''' that the category array is attached to this new dto.
	''' </summary>
	Public Function GetDto() As dtoDept

		m_Dto = New dtoDept()

		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted

		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		m_Dto.Dept_ID = Me.Dept_ID
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Sq_Ft_NR = Me.Sq_Ft_NR
		m_Dto.Account_Set_ID = Me.Account_Set_ID
		m_Dto.StoreLiveCloud_Dept_ID = Me.StoreLiveCloud_Dept_ID
		m_Dto.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT

		GetChildDtos()

		Return m_Dto

	End Function


	''' <summary>
	''' The clone is a fresh Dept with its own empty Categories and a new DtoGUID. Values are copied
	''' through its setters, so each non-empty value raises a notification on the clone. Dept_ID is
	''' copied unchanged, while IsDeleted, DeptSecurity, ParentList, categories and the Original
	''' snapshots are not copied.
	''' </summary>
	Public Function GetClone() As Dept

		Dim Clone As Dept = New Dept()

		Clone.DtoGUID = Guid.NewGuid()
		Clone.Dept_ID = Me.Dept_ID
		Clone.Name_TX = Me.Name_TX
		Clone.Creat_DT = Me.Creat_DT
		Clone.Creat_BY = Me.Creat_BY
		Clone.Mod_DT = Me.Mod_DT
		Clone.Mod_BY = Me.Mod_BY
		Clone.Activ_YN = Me.Activ_YN
		Clone.Sq_Ft_NR = Me.Sq_Ft_NR
		Clone.Account_Set_ID = Me.Account_Set_ID
		Clone.StoreLiveCloud_Dept_ID = Me.StoreLiveCloud_Dept_ID
		Clone.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT

		Return Clone

	End Function


#End Region

End Class
