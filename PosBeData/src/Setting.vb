' Holds one settings record as a change-tracked business object with three copies of its values:
' current fields, an "Old" snapshot for undoing an edit, and an "Org" snapshot of the last
' accepted state. Values arrive through the full constructor or LoadDataFromDto. LoadDataFromDto
' assigns through the property setters between StartDataLoad and EndDataLoad and can then call
' AcceptChanges. GetDto builds a fresh dtoSetting from the current values plus insert or change
' flags. BeginEdit and CancelEdit pair up to roll back edits, and CancelEdit also removes an
' unsaved new object from its SettingCollection.
Imports PosCommon
Imports GalriVik

Public Class Setting
  Inherits BaseBizDataObject

  ''' <summary>
  ''' Identifier copied to and from the dto, so a dto sent out by GetDto can be matched back to this
  ''' object.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Last dto passed to LoadDataFromDto or built by GetDto; each GetDto call replaces it with a new
  ''' instance.
  ''' </summary>
  Private m_Dto As dtoSetting
  Private m_Setting_ID As Decimal?
  Private m_Ref_Setting_CD As String
  Private m_Value_TX As String
  Private m_Store_ID As Decimal?
  Private m_User_ID As Decimal?
  Private m_Creat_DT As Date?
  Private m_Creat_BY As String
  Private m_Mod_DT As Date?
  Private m_Mod_BY As String
  Private m_Activ_YN As String
  Private m_Encrypt_YN As String
  Private m_Value_BL() As Byte
  Private m_Setting_Group_CD As String
  Private m_Ref_Settings_Type_CD As String

  ''' <summary>
  ''' "Old" fields are filled by BeginEdit and read back only by CancelEdit.
  ''' </summary>
  Private m_OldSetting_ID As Decimal?
  Private m_OldRef_Setting_CD As String
  Private m_OldValue_TX As String
  Private m_OldStore_ID As Decimal?
  Private m_OldUser_ID As Decimal?
  Private m_OldCreat_DT As Date?
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Date?
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String
  Private m_OldEncrypt_YN As String
  Private m_OldValue_BL() As Byte
  Private m_OldSetting_Group_CD As String
  Private m_OldRef_Settings_Type_CD As String
  ''' <summary>
  ''' "Org" fields are filled only by AcceptChanges and exposed through the read-only Original
  ''' properties; they stay Nothing until AcceptChanges first runs.
  ''' </summary>
  Private m_OrgSetting_ID As Decimal?
  Private m_OrgRef_Setting_CD As String
  Private m_OrgValue_TX As String
  Private m_OrgStore_ID As Decimal?
  Private m_OrgUser_ID As Decimal?
  Private m_OrgCreat_DT As Date?
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Date?
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String
  Private m_OrgEncrypt_YN As String
  Private m_OrgValue_BL() As Byte
  Private m_OrgSetting_Group_CD As String
  Private m_OrgRef_Settings_Type_CD As String

  ''' <summary>
  ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop a new object
  ''' that was never kept.
  ''' </summary>
  Friend m_ParentList As SettingCollection

  Public Sub New()
    ' Initialisation is left to the base class; every field here starts as Nothing.
    LoadNew()
  End Sub
  Public Sub New(ByVal nSetting_ID As Decimal?,
 ByVal nRef_Setting_CD As String,
 ByVal nValue_TX As String,
 ByVal nStore_ID As Decimal?,
 ByVal nUser_ID As Decimal?,
 ByVal nCreat_DT As Date?,
 ByVal nCreat_BY As String,
 ByVal nMod_DT As Date?,
 ByVal nMod_BY As String,
 ByVal nActiv_YN As String,
 ByVal nEncrypt_YN As String,
 ByVal nValue_BL() As Byte,
 ByVal nSetting_Group_CD As String,
 ByVal nRef_Settings_Type_CD As String)
    ' Fields are assigned directly, bypassing the setters, so no change notifications fire and
    ' empty strings are stored exactly as passed; LoadNew is not called and the Org snapshot stays
    ' empty until AcceptChanges.
    m_Setting_ID = nSetting_ID
    m_Ref_Setting_CD = nRef_Setting_CD
    m_Value_TX = nValue_TX
    m_Store_ID = nStore_ID
    m_User_ID = nUser_ID
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_Encrypt_YN = nEncrypt_YN
    m_Value_BL = nValue_BL
    m_Setting_Group_CD = nSetting_Group_CD
    m_Ref_Settings_Type_CD = nRef_Settings_Type_CD
  End Sub
  Public Property ParentList() As SettingCollection
    Get
      Return m_ParentList
    End Get
    Set(value As SettingCollection)
      m_ParentList = value
    End Set
  End Property

  Public Overrides Sub AcceptChanges()
    ' Makes the current values the new baseline, so Original properties match current ones
    ' afterwards; Value_BL copies only the array reference, so later in-place byte changes also
    ' show through OriginalValue_BL.
    m_OrgSetting_ID = m_Setting_ID
    m_OrgRef_Setting_CD = m_Ref_Setting_CD
    m_OrgValue_TX = m_Value_TX
    m_OrgStore_ID = m_Store_ID
    m_OrgUser_ID = m_User_ID
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgEncrypt_YN = m_Encrypt_YN
    m_OrgValue_BL = m_Value_BL
    m_OrgSetting_Group_CD = m_Setting_Group_CD
    m_OrgRef_Settings_Type_CD = m_Ref_Settings_Type_CD

    ' The base call runs after the Org copy, so any base logic that reads Original values sees the
    ' new baseline.
    MyBase.AcceptChanges()

  End Sub

  Public Overrides Sub BeginEdit()
    ' Snapshots only on the first BeginEdit; a second call while already editing keeps the first
    ' snapshot, so CancelEdit rolls back to the state before the first call.
    If Not m_Editing Then
      'Push all values into "Old" variables in case we have to Cancel
      m_OldSetting_ID = m_Setting_ID
      m_OldRef_Setting_CD = m_Ref_Setting_CD
      m_OldValue_TX = m_Value_TX
      m_OldStore_ID = m_Store_ID
      m_OldUser_ID = m_User_ID
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldEncrypt_YN = m_Encrypt_YN
      m_OldValue_BL = m_Value_BL
      m_OldSetting_Group_CD = m_Setting_Group_CD
      m_OldRef_Settings_Type_CD = m_Ref_Settings_Type_CD
    End If
    m_Editing = True
  End Sub

  Public Overrides Sub CancelEdit()
    If m_Editing Then
      'Put all the "old" values back in to undo any changes
      m_Setting_ID = m_OldSetting_ID
      m_Ref_Setting_CD = m_OldRef_Setting_CD
      m_Value_TX = m_OldValue_TX
      m_Store_ID = m_OldStore_ID
      m_User_ID = m_OldUser_ID
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_Encrypt_YN = m_OldEncrypt_YN
      m_Value_BL = m_OldValue_BL
      m_Setting_Group_CD = m_OldSetting_Group_CD
      m_Ref_Settings_Type_CD = m_OldRef_Settings_Type_CD
    End If
    ' This check sits outside the editing test, so CancelEdit removes a new object from a set
    ' ParentList even when BeginEdit was never called.
    If m_NewObject And Not m_ParentList Is Nothing Then
      m_ParentList.Remove(Me)
    End If
    ' Clearing the flag means a later BeginEdit takes a fresh snapshot.
    m_Editing = False
  End Sub

  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property
  ''' <summary>
  ''' Reads back Nothing when unset, otherwise a Decimal? holding the same value.
  ''' </summary>
  Public Property Setting_ID() As Decimal?
    Get
      If m_Setting_ID Is Nothing Then
        Return Nothing
      Else
        Return New Decimal?(m_Setting_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' The three branches cover Nothing to value, value to Nothing, and value to a different
      ' value; Nothing to Nothing changes nothing. For example, with 5.0 stored, assigning 5.00
      ' makes Equals true because decimal equality ignores scale, so the field keeps 5.0 and no
      ' notification is raised.
      If Not Value Is Nothing And m_Setting_ID Is Nothing Then
        m_Setting_ID = Value
        NotifyPropertyChanged("Setting_ID")
      ElseIf Not m_Setting_ID Is Nothing And Value Is Nothing Then
        m_Setting_ID = Value
        NotifyPropertyChanged("Setting_ID")
      ElseIf Not Value Is Nothing AndAlso Not m_Setting_ID Is Nothing Then
        If Not Value.Equals(m_Setting_ID) Then
          m_Setting_ID = Value
          NotifyPropertyChanged("Setting_ID")
        End If
      End If
    End Set
  End Property

  Public Property Ref_Setting_CD() As String
    Get
      Return m_Ref_Setting_CD
    End Get
    Set(ByVal Value As String)
      ' Null and empty count as the same state here: with Nothing stored, assigning "" matches no
      ' branch, so the field stays Nothing and nothing is raised. The reverse also holds, so ""
      ' stays "" when Nothing is assigned.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Setting_CD) Then
        m_Ref_Setting_CD = Value
        NotifyPropertyChanged("Ref_Setting_CD")
      ElseIf Not String.IsNullOrEmpty(m_Ref_Setting_CD) And String.IsNullOrEmpty(Value) Then
        m_Ref_Setting_CD = Value
        NotifyPropertyChanged("Ref_Setting_CD")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Setting_CD) Then
        ' String.Equals is ordinal and case-sensitive, so "abc" replacing "ABC" counts as a change
        ' and raises a notification.
        If Not Value.Equals(m_Ref_Setting_CD) Then
          m_Ref_Setting_CD = Value
          NotifyPropertyChanged("Ref_Setting_CD")
        End If
      End If
    End Set
  End Property

  Public Property Value_TX() As String
    Get
      Return m_Value_TX
    End Get
    Set(ByVal Value As String)
      ' Follows the same null-or-empty rule as Ref_Setting_CD, so a dto or caller supplying ""
      ' over Nothing leaves Nothing in place.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Value_TX) Then
        m_Value_TX = Value
        NotifyPropertyChanged("Value_TX")
      ElseIf Not String.IsNullOrEmpty(m_Value_TX) And String.IsNullOrEmpty(Value) Then
        m_Value_TX = Value
        NotifyPropertyChanged("Value_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Value_TX) Then
        If Not Value.Equals(m_Value_TX) Then
          m_Value_TX = Value
          NotifyPropertyChanged("Value_TX")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Uses the same change rule as Setting_ID: notification only on a real change, with decimal
  ''' values compared ignoring scale.
  ''' </summary>
  Public Property Store_ID() As Decimal?
    Get
      If m_Store_ID Is Nothing Then
        Return Nothing
      Else
        Return New Decimal?(m_Store_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Not Value Is Nothing And m_Store_ID Is Nothing Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf Not m_Store_ID Is Nothing And Value Is Nothing Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf Not Value Is Nothing AndAlso Not m_Store_ID Is Nothing Then
        If Not Value.Equals(m_Store_ID) Then
          m_Store_ID = Value
          NotifyPropertyChanged("Store_ID")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change rule as Setting_ID.
  ''' </summary>
  Public Property User_ID() As Decimal?
    Get
      If m_User_ID Is Nothing Then
        Return Nothing
      Else
        Return New Decimal?(m_User_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Not Value Is Nothing And m_User_ID Is Nothing Then
        m_User_ID = Value
        NotifyPropertyChanged("User_ID")
      ElseIf Not m_User_ID Is Nothing And Value Is Nothing Then
        m_User_ID = Value
        NotifyPropertyChanged("User_ID")
      ElseIf Not Value Is Nothing AndAlso Not m_User_ID Is Nothing Then
        If Not Value.Equals(m_User_ID) Then
          m_User_ID = Value
          NotifyPropertyChanged("User_ID")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change rule as Setting_ID; Date equality compares ticks, so two values differing only in
  ''' Kind count as equal.
  ''' </summary>
  Public Property Creat_DT() As Date?
    Get
      If m_Creat_DT Is Nothing Then
        Return Nothing
      Else
        Return New Date?(m_Creat_DT.Value)
      End If
    End Get
    Set(ByVal Value As Date?)
      If Not Value Is Nothing And m_Creat_DT Is Nothing Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Not m_Creat_DT Is Nothing And Value Is Nothing Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Not Value Is Nothing AndAlso Not m_Creat_DT Is Nothing Then
        If Not Value.Equals(m_Creat_DT) Then
          m_Creat_DT = Value
          NotifyPropertyChanged("Creat_DT")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same null-or-empty rule as Ref_Setting_CD.
  ''' </summary>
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
        If Not Value.Equals(m_Creat_BY) Then
          m_Creat_BY = Value
          NotifyPropertyChanged("Creat_BY")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change rule as Creat_DT.
  ''' </summary>
  Public Property Mod_DT() As Date?
    Get
      If m_Mod_DT Is Nothing Then
        Return Nothing
      Else
        Return New Date?(m_Mod_DT.Value)
      End If
    End Get
    Set(ByVal Value As Date?)
      If Not Value Is Nothing And m_Mod_DT Is Nothing Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Not m_Mod_DT Is Nothing And Value Is Nothing Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Not Value Is Nothing AndAlso Not m_Mod_DT Is Nothing Then
        If Not Value.Equals(m_Mod_DT) Then
          m_Mod_DT = Value
          NotifyPropertyChanged("Mod_DT")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same null-or-empty rule as Ref_Setting_CD.
  ''' </summary>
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
        If Not Value.Equals(m_Mod_BY) Then
          m_Mod_BY = Value
          NotifyPropertyChanged("Mod_BY")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Case-sensitive, so "y" replacing "Y" is treated as a change and raises a notification.
  ''' </summary>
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) Then
        If Not Value.Equals(m_Activ_YN) Then
          m_Activ_YN = Value
          NotifyPropertyChanged("Activ_YN")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same null-or-empty and case-sensitive rules as Activ_YN.
  ''' </summary>
  Public Property Encrypt_YN() As String
    Get
      Return m_Encrypt_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Encrypt_YN) Then
        m_Encrypt_YN = Value
        NotifyPropertyChanged("Encrypt_YN")
      ElseIf Not String.IsNullOrEmpty(m_Encrypt_YN) And String.IsNullOrEmpty(Value) Then
        m_Encrypt_YN = Value
        NotifyPropertyChanged("Encrypt_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Encrypt_YN) Then
        If Not Value.Equals(m_Encrypt_YN) Then
          m_Encrypt_YN = Value
          NotifyPropertyChanged("Encrypt_YN")
        End If
      End If
    End Set
  End Property

  Public Property Value_BL() As Byte()
    Get
      Return m_Value_BL
    End Get
    Set(ByVal Value() As Byte)
      ' Unlike the other setters, there is no comparison, so every assignment notifies, even with
      ' the same array or Nothing over Nothing; the caller's array is stored by reference, not
      ' copied.
      m_Value_BL = Value
      NotifyPropertyChanged("Value_BL")
    End Set
  End Property

  Public Property Setting_Group_CD() As String
    Get
      Return m_Setting_Group_CD
    End Get
    Set(ByVal Value As String)
      ' Same null-or-empty rule as Ref_Setting_CD.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Setting_Group_CD) Then
        m_Setting_Group_CD = Value
        NotifyPropertyChanged("Setting_Group_CD")
      ElseIf Not String.IsNullOrEmpty(m_Setting_Group_CD) And String.IsNullOrEmpty(Value) Then
        m_Setting_Group_CD = Value
        NotifyPropertyChanged("Setting_Group_CD")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Setting_Group_CD) Then
        If Not Value.Equals(m_Setting_Group_CD) Then
          m_Setting_Group_CD = Value
          NotifyPropertyChanged("Setting_Group_CD")
        End If
      End If
    End Set
  End Property

  Public Property Ref_Settings_Type_CD() As String
    Get
      Return m_Ref_Settings_Type_CD
    End Get
    Set(ByVal Value As String)
      ' Same null-or-empty rule as Ref_Setting_CD.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Settings_Type_CD) Then
        m_Ref_Settings_Type_CD = Value
        NotifyPropertyChanged("Ref_Settings_Type_CD")
      ElseIf Not String.IsNullOrEmpty(m_Ref_Settings_Type_CD) And String.IsNullOrEmpty(Value) Then
        m_Ref_Settings_Type_CD = Value
        NotifyPropertyChanged("Ref_Settings_Type_CD")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Settings_Type_CD) Then
        If Not Value.Equals(m_Ref_Settings_Type_CD) Then
          m_Ref_Settings_Type_CD = Value
          NotifyPropertyChanged("Ref_Settings_Type_CD")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Each Original property returns the value captured by the most recent AcceptChanges, or Nothing
  ''' if AcceptChanges has not run.
  ''' </summary>
  Public ReadOnly Property OriginalSetting_ID() As Decimal?
    Get
      Return m_OrgSetting_ID
    End Get
  End Property
  Public ReadOnly Property OriginalRef_Setting_CD() As String
    Get
      Return m_OrgRef_Setting_CD
    End Get
  End Property
  Public ReadOnly Property OriginalValue_TX() As String
    Get
      Return m_OrgValue_TX
    End Get
  End Property
  Public ReadOnly Property OriginalStore_ID() As Decimal?
    Get
      Return m_OrgStore_ID
    End Get
  End Property
  Public ReadOnly Property OriginalUser_ID() As Decimal?
    Get
      Return m_OrgUser_ID
    End Get
  End Property
  Public ReadOnly Property OriginalCreat_DT() As Date?
    Get
      Return m_OrgCreat_DT
    End Get
  End Property
  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property
  Public ReadOnly Property OriginalMod_DT() As Date?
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
  Public ReadOnly Property OriginalEncrypt_YN() As String
    Get
      Return m_OrgEncrypt_YN
    End Get
  End Property
  ''' <summary>
  ''' Returns the same array reference held at AcceptChanges time, shared with Value_BL unless
  ''' Value_BL was since replaced with another array.
  ''' </summary>
  Public ReadOnly Property OriginalValue_BL() As Byte()
    Get
      Return m_OrgValue_BL
    End Get
  End Property
  Public ReadOnly Property OriginalSetting_Group_CD() As String
    Get
      Return m_OrgSetting_Group_CD
    End Get
  End Property
  Public ReadOnly Property OriginalRef_Settings_Type_CD() As String
    Get
      Return m_OrgRef_Settings_Type_CD
    End Get
  End Property
  ''' <summary>
  ''' Boxes Setting_ID, so a record without an ID yields Nothing as its key.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Setting_ID
    End Get
  End Property

  Public Sub LoadDataFromDto(ByVal dto As dtoSetting)
    ' Loads and accepts in one step, so the loaded values immediately become the Original
    ' baseline.
    LoadDataFromDto(dto, True)
  End Sub
  ''' <summary>
  ''' dto must not be Nothing; it is dereferenced at once. Values pass through the setters, so their
  ''' null-or-empty and equal-value rules apply, and a dto "" over a Nothing field leaves Nothing.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoSetting, ByVal Accept As Boolean)
    ' Assignments are bracketed by StartDataLoad and EndDataLoad so the base class can treat them
    ' as a load rather than user edits.
    StartDataLoad()
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Setting_ID = dto.Setting_ID
    Ref_Setting_CD = dto.Ref_Setting_CD
    Value_TX = dto.Value_TX
    Store_ID = dto.Store_ID
    User_ID = dto.User_ID
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    Encrypt_YN = dto.Encrypt_YN
    Value_BL = dto.Value_BL
    Setting_Group_CD = dto.Setting_Group_CD
    Ref_Settings_Type_CD = dto.Ref_Settings_Type_CD
    EndDataLoad()
    ' With Accept False, the Org snapshot keeps its earlier values, so Original properties can
    ' differ from the loaded ones.
    If Accept Then AcceptChanges()

    ' Child dtos are loaded after the accept step, so accepting this record runs before any child
    ' loading.
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As dtoSetting
    ' A new dto is built on every call, so earlier returned dtos are never changed by later calls.
    m_Dto = New dtoSetting
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence: an inserted record that also has changes is sent with
    ' IsInserted True and HasChanges left at the dto's default; only a non-inserted changed record
    ' gets HasChanges True.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Setting_ID = Setting_ID
    m_Dto.Ref_Setting_CD = Ref_Setting_CD
    m_Dto.Value_TX = Value_TX
    m_Dto.Store_ID = Store_ID
    m_Dto.User_ID = User_ID
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Encrypt_YN = Encrypt_YN
    m_Dto.Value_BL = Value_BL
    m_Dto.Setting_Group_CD = Setting_Group_CD
    m_Dto.Ref_Settings_Type_CD = Ref_Settings_Type_CD

    ' Runs after m_Dto is fully populated, so child dtos are gathered last, just before the dto is
    ' returned.
    GetChildDtos()
    Return m_Dto
  End Function

  Public Function GetClone() As Setting
    ' The copy gets a new GUID so it is not matched to this object's dto. Values go through the
    ' setters of a fresh object, so notifications fire and the null-or-empty rule applies.
    ' IsDeleted, ParentList and the Old and Org snapshots are not copied, and Value_BL shares the
    ' same array with the source.
    Return New Setting() With {.DtoGUID = Guid.NewGuid,
      .Setting_ID = Setting_ID,
      .Ref_Setting_CD = Ref_Setting_CD,
      .Value_TX = Value_TX,
      .Store_ID = Store_ID,
      .User_ID = User_ID,
      .Creat_DT = Creat_DT,
      .Creat_BY = Creat_BY,
      .Mod_DT = Mod_DT,
      .Mod_BY = Mod_BY,
      .Activ_YN = Activ_YN,
      .Encrypt_YN = Encrypt_YN,
      .Value_BL = Value_BL,
      .Setting_Group_CD = Setting_Group_CD,
      .Ref_Settings_Type_CD = Ref_Settings_Type_CD
      }
  End Function


End Class
