' Keeps one editable row of Name_TX, Cust_ID and Mod_DT and converts it to and from a
' dtoV_CustomerLookup, following the same cycle as the row classes beside it. LoadDataFromDto
' fills the fields through the notifying setters, AcceptChanges fixes the Original* values, and
' GetDto packs the current values with an insert or change flag. BeginEdit and CancelEdit keep a
' separate undo snapshot. Unlike the other two classes here, its PkId comes from Cust_ID.
Imports GalriVik
Imports PosCommon

Public Class V_CustomerLookup
    Inherits BaseBizDataObject
  
  Private m_DtoGUID As System.Guid
  Private m_Dto As PosCommon.dtoV_CustomerLookup
  
  
  Private m_Name_TX As String
  Private m_Cust_ID As Decimal?
  Private m_Mod_DT As DateTime?
''' <summary>
''' Reference to our parent data collection
''' </summary>
  Friend m_ParentList As V_CustomerLookupCollection

#Region " Constructors "
  
  Public Sub New()
    Me.LoadNew()
  End Sub

  
  Public Sub New( _
        ByVal nName_TX As String, _
        ByVal nCust_ID As Decimal?, _
        ByVal nMod_DT As DateTime?)
    ' Direct field assignment: this raises no notification and skips LoadNew, and there are no
    ' Original* values until AcceptChanges runs.
    m_Name_TX = nName_TX
    m_Cust_ID = nCust_ID
    m_Mod_DT = nMod_DT
  End Sub

#End Region

  Public Property ParentList() As V_CustomerLookupCollection
    Get
      Return Me.m_ParentList
    End Get
    Set(ByVal Value As V_CustomerLookupCollection)
      Me.m_ParentList = Value
    End Set
  End Property

#Region " DataObject Properties "

  
  ''' <summary>
  ''' This undo snapshot is filled only by the first BeginEdit of an edit and read back only by
  ''' CancelEdit.
  ''' </summary>
  Private m_OldName_TX As String
  Private m_OldCust_ID As Decimal?
  Private m_OldMod_DT As DateTime?

  Private m_OrgName_TX As String
  Private m_OrgCust_ID As Decimal?
  Private m_OrgMod_DT As DateTime?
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
    Me.m_OrgName_TX = m_Name_TX
    Me.m_OrgCust_ID = m_Cust_ID
    Me.m_OrgMod_DT = m_Mod_DT
    MyBase.AcceptChanges()
  End Sub

  
  Public Overrides Sub BeginEdit()
    If Not Me.m_Editing Then
      Me.m_OldName_TX = m_Name_TX
      Me.m_OldCust_ID = m_Cust_ID
      Me.m_OldMod_DT = m_Mod_DT
    End If
    Me.m_Editing = True
  End Sub

  
  Public Overrides Sub CancelEdit()
    If Me.m_Editing Then
      ' Reverting writes the fields directly, so Name_TX, Cust_ID and Mod_DT change without any
      ' NotifyPropertyChanged call.
      Me.m_Name_TX = m_OldName_TX
      Me.m_Cust_ID = m_OldCust_ID
      Me.m_Mod_DT = m_OldMod_DT
    End If
    ' Issue a delete to remove the child from the parent list.
    If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
      ' A new object attached to a list is dropped from it on cancel whether or not BeginEdit came
      ' first.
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

  Public Property Name_TX() As String
    Get
      Return Me.m_Name_TX
    End Get
    Set(ByVal Value As String)
      ' Nothing and "" are not told apart: replacing "" with Nothing, or Nothing with "", matches
      ' no branch and keeps the stored value.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
        Me.m_Name_TX = Value
        Me.NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(Value) Then
        Me.m_Name_TX = Value
        Me.NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not Value.Equals(Me.m_Name_TX) Then
        Me.m_Name_TX = Value
        Me.NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property

  Public Property Cust_ID() As Decimal?
    Get
      Return Me.m_Cust_ID
    End Get
    Set(ByVal Value As Decimal?)
      If Value IsNot Nothing And Me.m_Cust_ID Is Nothing Then
        Me.m_Cust_ID = Value
        Me.NotifyPropertyChanged("Cust_ID")
      ElseIf Me.m_Cust_ID IsNot Nothing And Value Is Nothing Then
        Me.m_Cust_ID = Value
        Me.NotifyPropertyChanged("Cust_ID")
      ElseIf Value IsNot Nothing AndAlso Me.m_Cust_ID IsNot Nothing AndAlso Not Value.Equals(Me.m_Cust_ID) Then
        Me.m_Cust_ID = Value
        Me.NotifyPropertyChanged("Cust_ID")
      End If
    End Set
  End Property

  Public Property Mod_DT() As DateTime?
    Get
      Return Me.m_Mod_DT
    End Get
    Set(ByVal Value As DateTime?)
      ' DateTime equality compares ticks only, so a value that differs from the stored one just in
      ' Kind (Local versus Utc at equal ticks) counts as unchanged and is not stored.
      If Value IsNot Nothing And Me.m_Mod_DT Is Nothing Then
        Me.m_Mod_DT = Value
        Me.NotifyPropertyChanged("Mod_DT")
      ElseIf Me.m_Mod_DT IsNot Nothing And Value Is Nothing Then
        Me.m_Mod_DT = Value
        Me.NotifyPropertyChanged("Mod_DT")
      ElseIf Value IsNot Nothing AndAlso Me.m_Mod_DT IsNot Nothing AndAlso Not Value.Equals(Me.m_Mod_DT) Then
        Me.m_Mod_DT = Value
        Me.NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property

  Public ReadOnly Property OriginalName_TX() As String
    Get
      Return Me.m_OrgName_TX
    End Get
  End Property

  Public ReadOnly Property OriginalCust_ID() As Decimal?
    Get
      Return Me.m_OrgCust_ID
    End Get
  End Property

  Public ReadOnly Property OriginalMod_DT() As DateTime?
    Get
      Return Me.m_OrgMod_DT
    End Get
  End Property

#End Region
  Public Overrides ReadOnly Property PkId() As Object
    Get
      ' Boxing an empty Decimal? yields Nothing, so a row without Cust_ID reports a Nothing key.
      Return Me.Cust_ID
    End Get

  End Property

#Region "dataobject methods"

  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerLookup)
    LoadDataFromDto(dto, True)
  End Sub
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerLookup, ByVal Accept As Boolean)
    MyBase.StartDataLoad()
    Me.m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    Me.Name_TX = dto.Name_TX
    ' Because Cust_ID is loaded like any other field, the key from PkId follows whatever the dto
    ' carries.
    Me.Cust_ID = dto.Cust_ID
    Me.Mod_DT = dto.Mod_DT
    MyBase.EndDataLoad()
    If Accept Then
      Me.AcceptChanges()
    End If
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As PosCommon.dtoV_CustomerLookup
    m_Dto = New PosCommon.dtoV_CustomerLookup()
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' Only one flag is set: IsInserted when inserted, otherwise HasChanges when there are changes,
    ' otherwise neither.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Name_TX = Me.Name_TX
    m_Dto.Cust_ID = Me.Cust_ID
    m_Dto.Mod_DT = Me.Mod_DT
    GetChildDtos()
    Return Me.m_Dto
  End Function

  Public Function GetClone() As PosBeData.V_CustomerLookup
    ' Cust_ID is copied too, so the clone reports the same PkId as its source while getting its
    ' own DtoGUID.
    Return New PosBeData.V_CustomerLookup() With {
    .DtoGUID = Guid.NewGuid(),
    .Name_TX = Me.Name_TX,
    .Cust_ID = Me.Cust_ID,
    .Mod_DT = Me.Mod_DT
    }
  End Function


#End Region


End Class
