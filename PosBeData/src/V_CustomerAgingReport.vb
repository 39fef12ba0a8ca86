' Holds one editable row of six nullable values (Cust_ID, FullName and four decimal amounts) and
' moves it to and from a dtoV_CustomerAgingReport. LoadDataFromDto copies a dto in through the
' change-notifying setters between StartDataLoad and EndDataLoad, and by default then calls
' AcceptChanges. GetDto builds a fresh dto from the current values plus an insert or change flag.
' Each value has two shadow copies: m_Old*, taken by BeginEdit and restored by CancelEdit, and
' m_Org*, refreshed by AcceptChanges and read through the Original* properties.
Imports GalriVik
Imports PosCommon


Public Class V_CustomerAgingReport
    Inherits BaseBizDataObject
  
  Private m_DtoGUID As System.Guid
  Private m_Dto As PosCommon.dtoV_CustomerAgingReport
  
  
  Private m_Cust_ID As Decimal?
  Private m_FullName As String
  Private m_ZeroToThirtyDays As Decimal?
  Private m_ThirtyToSixtyDays As Decimal?
  Private m_SixtyToNinetyDays As Decimal?
  Private m_NinetyPlusDays As Decimal?
''' <summary>
''' Reference to our parent data collection
''' </summary>
  Friend m_ParentList As V_CustomerAgingReportCollection

#Region " Constructors "
  
  Public Sub New()
    Me.LoadNew()
  End Sub

  
  ''' <summary>
  ''' Assigns the fields directly, so unlike the parameterless constructor it raises no notification
  ''' and skips LoadNew; DtoGUID and the Original* values stay unset until assigned or accepted.
  ''' </summary>
  Public Sub New( _
        ByVal nCust_ID As Decimal?, _
        ByVal nFullName As String, _
        ByVal nZeroToThirtyDays As Decimal?, _
        ByVal nThirtyToSixtyDays As Decimal?, _
        ByVal nSixtyToNinetyDays As Decimal?, _
        ByVal nNinetyPlusDays As Decimal?)
    m_Cust_ID = nCust_ID
    m_FullName = nFullName
    m_ZeroToThirtyDays = nZeroToThirtyDays
    m_ThirtyToSixtyDays = nThirtyToSixtyDays
    m_SixtyToNinetyDays = nSixtyToNinetyDays
    m_NinetyPlusDays = nNinetyPlusDays
  End Sub

#End Region

  Public Property ParentList() As V_CustomerAgingReportCollection
    Get
      Return Me.m_ParentList
    End Get
    Set(ByVal Value As V_CustomerAgingReportCollection)
      Me.m_ParentList = Value
    End Set
  End Property

#Region " DataObject Properties "

  
  Private m_OldCust_ID As Decimal?
  Private m_OldFullName As String
  Private m_OldZeroToThirtyDays As Decimal?
  Private m_OldThirtyToSixtyDays As Decimal?
  Private m_OldSixtyToNinetyDays As Decimal?
  Private m_OldNinetyPlusDays As Decimal?

  ''' <summary>
  ''' These are written only by AcceptChanges, so they hold Nothing until it first runs.
  ''' </summary>
  Private m_OrgCust_ID As Decimal?
  Private m_OrgFullName As String
  Private m_OrgZeroToThirtyDays As Decimal?
  Private m_OrgThirtyToSixtyDays As Decimal?
  Private m_OrgSixtyToNinetyDays As Decimal?
  Private m_OrgNinetyPlusDays As Decimal?
#End Region

#Region " Public Overrides "
  ''' <summary>
  ''' Commits all changes to this object.
  ''' </summary>
  ''' <remarks>
  ''' This causes the Orginal values to be updated, <see cref="BaseDataObject.HasChanges" /> to be set to False, as
  ''' well the <see cref="BaseDataObject.IsChildDeleted" /> property
  ''' </remarks>
  Public Overrides Sub AcceptChanges()
    ' Reset Orginal Property Values 
    Me.m_OrgCust_ID = m_Cust_ID
    ' The copies run before MyBase.AcceptChanges, so the Original* properties already equal the
    ' current values while the base part of accepting executes.
    Me.m_OrgFullName = m_FullName
    Me.m_OrgZeroToThirtyDays = m_ZeroToThirtyDays
    Me.m_OrgThirtyToSixtyDays = m_ThirtyToSixtyDays
    Me.m_OrgSixtyToNinetyDays = m_SixtyToNinetyDays
    Me.m_OrgNinetyPlusDays = m_NinetyPlusDays
    MyBase.AcceptChanges()
  End Sub

  
  Public Overrides Sub BeginEdit()
    ' The guard keeps the first snapshot when BeginEdit is called again mid-edit: with FullName
    ' "A", calling BeginEdit, setting "B", calling BeginEdit again and then CancelEdit gives back
    ' "A", not "B".
    If Not Me.m_Editing Then
      Me.m_OldCust_ID = m_Cust_ID
      Me.m_OldFullName = m_FullName
      Me.m_OldZeroToThirtyDays = m_ZeroToThirtyDays
      Me.m_OldThirtyToSixtyDays = m_ThirtyToSixtyDays
      Me.m_OldSixtyToNinetyDays = m_SixtyToNinetyDays
      Me.m_OldNinetyPlusDays = m_NinetyPlusDays
    End If
    Me.m_Editing = True
  End Sub

  
  Public Overrides Sub CancelEdit()
    ' Reverting writes the fields directly and bypasses the setters, so no NotifyPropertyChanged
    ' is raised for restored values; with no open edit, the values are left alone.
    If Me.m_Editing Then
      Me.m_Cust_ID = m_OldCust_ID
      Me.m_FullName = m_OldFullName
      Me.m_ZeroToThirtyDays = m_OldZeroToThirtyDays
      Me.m_ThirtyToSixtyDays = m_OldThirtyToSixtyDays
      Me.m_SixtyToNinetyDays = m_OldSixtyToNinetyDays
      Me.m_NinetyPlusDays = m_OldNinetyPlusDays
    End If
    ' Issue a delete to remove the child from the parent list.
    If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
      ' This removal sits outside the m_Editing check, so it happens on any CancelEdit while
      ' m_NewObject is set and a parent list is attached, even without a prior BeginEdit.
      Me.m_ParentList.Remove(Me)
    End If
    Me.m_Editing = False
  End Sub

  Public Property DtoGUID() As System.Guid
    Get
      Return Me.m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
      Me.m_DtoGUID = Value
    End Set
  End Property

  Public Property Cust_ID() As Decimal?
    Get
      Return Me.m_Cust_ID
    End Get
    Set(ByVal Value As Decimal?)
      ' Notification is raised only on a real change: Nothing to a value, a value to Nothing, or
      ' two different values. Nothing over Nothing, or an equal value, leaves both the field and
      ' any listeners untouched.
      If Value IsNot Nothing And Me.m_Cust_ID Is Nothing Then
        Me.m_Cust_ID = Value
        Me.NotifyPropertyChanged("Cust_ID")
      ElseIf Me.m_Cust_ID IsNot Nothing And Value Is Nothing Then
        Me.m_Cust_ID = Value
        Me.NotifyPropertyChanged("Cust_ID")
      ElseIf Value IsNot Nothing AndAlso Me.m_Cust_ID IsNot Nothing AndAlso Not Value.Equals(Me.m_Cust_ID) Then
        ' This branch is reached only when Value.Equals reports a difference, and that uses
        ' Decimal's numeric comparison: with 1.0 stored, assigning 1.00 counts as no change and
        ' the stored 1.0 is kept.
        Me.m_Cust_ID = Value
        Me.NotifyPropertyChanged("Cust_ID")
      End If
    End Set
  End Property

  Public Property FullName() As String
    Get
      Return Me.m_FullName
    End Get
    Set(ByVal Value As String)
      ' Empty and Nothing are treated as the same state: with "" stored, assigning Nothing matches
      ' no branch and "" stays, and the reverse keeps Nothing. Non-empty values compare with
      ' String.Equals, which is ordinal and case-sensitive, so "smith" to "Smith" is a change.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_FullName) Then
        Me.m_FullName = Value
        Me.NotifyPropertyChanged("FullName")
      ElseIf Not String.IsNullOrEmpty(Me.m_FullName) And String.IsNullOrEmpty(Value) Then
        Me.m_FullName = Value
        Me.NotifyPropertyChanged("FullName")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_FullName) AndAlso Not Value.Equals(Me.m_FullName) Then
        Me.m_FullName = Value
        Me.NotifyPropertyChanged("FullName")
      End If
    End Set
  End Property

  Public Property ZeroToThirtyDays() As Decimal?
    Get
      Return Me.m_ZeroToThirtyDays
    End Get
    Set(ByVal Value As Decimal?)
      If Value IsNot Nothing And Me.m_ZeroToThirtyDays Is Nothing Then
        Me.m_ZeroToThirtyDays = Value
        Me.NotifyPropertyChanged("ZeroToThirtyDays")
      ElseIf Me.m_ZeroToThirtyDays IsNot Nothing And Value Is Nothing Then
        Me.m_ZeroToThirtyDays = Value
        Me.NotifyPropertyChanged("ZeroToThirtyDays")
      ElseIf Value IsNot Nothing AndAlso Me.m_ZeroToThirtyDays IsNot Nothing AndAlso Not Value.Equals(Me.m_ZeroToThirtyDays) Then
        Me.m_ZeroToThirtyDays = Value
        Me.NotifyPropertyChanged("ZeroToThirtyDays")
      End If
    End Set
  End Property

  Public Property ThirtyToSixtyDays() As Decimal?
    Get
      Return Me.m_ThirtyToSixtyDays
    End Get
    Set(ByVal Value As Decimal?)
      If Value IsNot Nothing And Me.m_ThirtyToSixtyDays Is Nothing Then
        Me.m_ThirtyToSixtyDays = Value
        Me.NotifyPropertyChanged("ThirtyToSixtyDays")
      ElseIf Me.m_ThirtyToSixtyDays IsNot Nothing And Value Is Nothing Then
        Me.m_ThirtyToSixtyDays = Value
        Me.NotifyPropertyChanged("ThirtyToSixtyDays")
      ElseIf Value IsNot Nothing AndAlso Me.m_ThirtyToSixtyDays IsNot Nothing AndAlso Not Value.Equals(Me.m_ThirtyToSixtyDays) Then
        Me.m_ThirtyToSixtyDays = Value
        Me.NotifyPropertyChanged("ThirtyToSixtyDays")
      End If
    End Set
  End Property

  Public Property SixtyToNinetyDays() As Decimal?
    Get
      Return Me.m_SixtyToNinetyDays
    End Get
    Set(ByVal Value As Decimal?)
      If Value IsNot Nothing And Me.m_SixtyToNinetyDays Is Nothing Then
        Me.m_SixtyToNinetyDays = Value
        Me.NotifyPropertyChanged("SixtyToNinetyDays")
      ElseIf Me.m_SixtyToNinetyDays IsNot Nothing And Value Is Nothing Then
        Me.m_SixtyToNinetyDays = Value
        Me.NotifyPropertyChanged("SixtyToNinetyDays")
      ElseIf Value IsNot Nothing AndAlso Me.m_SixtyToNinetyDays IsNot Nothing AndAlso Not Value.Equals(Me.m_SixtyToNinetyDays) Then
        Me.m_SixtyToNinetyDays = Value
        Me.NotifyPropertyChanged("SixtyToNinetyDays")
      End If
    End Set
  End Property

  Public Property NinetyPlusDays() As Decimal?
    Get
      Return Me.m_NinetyPlusDays
    End Get
    Set(ByVal Value As Decimal?)
      If Value IsNot Nothing And Me.m_NinetyPlusDays Is Nothing Then
        Me.m_NinetyPlusDays = Value
        Me.NotifyPropertyChanged("NinetyPlusDays")
      ElseIf Me.m_NinetyPlusDays IsNot Nothing And Value Is Nothing Then
        Me.m_NinetyPlusDays = Value
        Me.NotifyPropertyChanged("NinetyPlusDays")
      ElseIf Value IsNot Nothing AndAlso Me.m_NinetyPlusDays IsNot Nothing AndAlso Not Value.Equals(Me.m_NinetyPlusDays) Then
        Me.m_NinetyPlusDays = Value
        Me.NotifyPropertyChanged("NinetyPlusDays")
      End If
    End Set
  End Property

  Public ReadOnly Property OriginalCust_ID() As Decimal?
    Get
      Return Me.m_OrgCust_ID
    End Get
  End Property

  Public ReadOnly Property OriginalFullName() As String
    Get
      Return Me.m_OrgFullName
    End Get
  End Property

  Public ReadOnly Property OriginalZeroToThirtyDays() As Decimal?
    Get
      Return Me.m_OrgZeroToThirtyDays
    End Get
  End Property

  Public ReadOnly Property OriginalThirtyToSixtyDays() As Decimal?
    Get
      Return Me.m_OrgThirtyToSixtyDays
    End Get
  End Property

  Public ReadOnly Property OriginalSixtyToNinetyDays() As Decimal?
    Get
      Return Me.m_OrgSixtyToNinetyDays
    End Get
  End Property

  Public ReadOnly Property OriginalNinetyPlusDays() As Decimal?
    Get
      Return Me.m_OrgNinetyPlusDays
    End Get
  End Property

#End Region
  ''' <summary>
  ''' This returns Nothing for every instance rather than Cust_ID, unlike V_CustomerLookup.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Nothing
    End Get

  End Property

#Region "dataobject methods"
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerAgingReport)
    LoadDataFromDto(dto, True)
  End Sub
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerAgingReport, ByVal Accept As Boolean)
    ' A Nothing dto throws at the first member read below, after StartDataLoad has run but before
    ' EndDataLoad is reached.
    MyBase.StartDataLoad()
    Me.m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    ' Loading goes through the setters, so their no-change rules apply: a dto FullName of Nothing
    ' loaded onto an object holding "" leaves "" in place.
    Me.Cust_ID = dto.Cust_ID
    Me.FullName = dto.FullName
    Me.ZeroToThirtyDays = dto.ZeroToThirtyDays
    Me.ThirtyToSixtyDays = dto.ThirtyToSixtyDays
    Me.SixtyToNinetyDays = dto.SixtyToNinetyDays
    Me.NinetyPlusDays = dto.NinetyPlusDays
    MyBase.EndDataLoad()
    ' With Accept False, the Original* values keep what the last AcceptChanges left, so the loaded
    ' values stand as changes against them.
    If Accept Then
      Me.AcceptChanges()
    End If
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As PosCommon.dtoV_CustomerAgingReport
    ' A new dto is built on every call and replaces m_Dto. IsInserted takes precedence, so an
    ' inserted object that also has changes sets only IsInserted on the dto.
    m_Dto = New PosCommon.dtoV_CustomerAgingReport()
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Cust_ID = Me.Cust_ID
    m_Dto.FullName = Me.FullName
    m_Dto.ZeroToThirtyDays = Me.ZeroToThirtyDays
    m_Dto.ThirtyToSixtyDays = Me.ThirtyToSixtyDays
    m_Dto.SixtyToNinetyDays = Me.SixtyToNinetyDays
    m_Dto.NinetyPlusDays = Me.NinetyPlusDays
    GetChildDtos()
    Return Me.m_Dto
  End Function

  Public Function GetClone() As PosBeData.V_CustomerAgingReport
    ' The clone starts from the parameterless constructor and gets its values through the setters
    ' under a new DtoGUID; IsDeleted, ParentList and the Original* values are not carried over.
    Return New PosBeData.V_CustomerAgingReport() With {
    .DtoGUID = Guid.NewGuid(),
    .Cust_ID = Me.Cust_ID,
    .FullName = Me.FullName,
    .ZeroToThirtyDays = Me.ZeroToThirtyDays,
    .ThirtyToSixtyDays = Me.ThirtyToSixtyDays,
    .SixtyToNinetyDays = Me.SixtyToNinetyDays,
    .NinetyPlusDays = Me.NinetyPlusDays
    }
  End Function


#End Region


End Class
