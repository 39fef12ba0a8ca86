' Holds one reference row (code, name, creation and modification stamps with their users, and an
' active flag) as a BaseBizDataObject-derived business object. It keeps current values, an "Old"
' copy captured by BeginEdit for CancelEdit, and an "Org" baseline written by AcceptChanges and
' read through the Original properties. LoadDataFromDto fills the object between StartDataLoad and
' EndDataLoad and normally accepts the result. GetDto produces a new transfer object flagged as
' inserted or changed. Setters notify only on genuine changes, and cancelling a new object removes
' it from its RefCustomUserDropdown8Collection.
Imports System.Collections.ObjectModel
Imports PosCommon

Public Class RefCustomUserDropdown8
  Inherits GalriVik.BaseBizDataObject

  ''' <summary>
  ''' A new record starts active ("Y"); going through the property raises a change notification if
  ''' the flag was empty.
  ''' </summary>
  Public Overrides Sub LoadDefaults()
    Me.Activ_YN = "Y"
  End Sub

  Public Sub New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Assigns fields directly, so there are no notifications and no Old or Org copies; the Original
  ''' properties return Nothing until AcceptChanges is called.
  ''' </summary>
  Public Sub New(ByVal nRef_Custom_User_Dropdown_8_CD As String, _
                 ByVal nName_TX As String, _
                 ByVal nCreat_DT As Nullable(Of Date), _
                 ByVal nCreat_BY As String, _
                 ByVal nMod_DT As Nullable(Of Date), _
                 ByVal nMod_BY As String, _
                 ByVal nActiv_YN As String)

    m_Ref_Custom_User_Dropdown_8_CD = nRef_Custom_User_Dropdown_8_CD
    m_Name_TX = nName_TX
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
  End Sub

  ''' <summary>
  ''' Owning collection, set from outside; CancelEdit relies on it to drop a new object.
  ''' </summary>
  Friend m_ParentList As RefCustomUserDropdown8Collection ' parent collection object
  Public Property ParentList() As RefCustomUserDropdown8Collection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As RefCustomUserDropdown8Collection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Copies the current values into the Org fields as the committed baseline before the base class
  ''' completes acceptance.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgRef_Custom_User_Dropdown_8_CD = m_Ref_Custom_User_Dropdown_8_CD
    m_OrgName_TX = m_Name_TX
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN

    MyBase.AcceptChanges()
  End Sub

  Public Overrides Sub BeginEdit()
    ' Captures values only when no edit is open; nested BeginEdit calls keep the first capture, so
    ' a cancel returns to the pre-edit state.
    If Not m_Editing Then
      ' Capture values from last committed state (so CancelEdit() will reset to them).

      m_OldRef_Custom_User_Dropdown_8_CD = m_Ref_Custom_User_Dropdown_8_CD
      m_OldName_TX = m_Name_TX
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
    End If

    m_Editing = True
  End Sub

  Public Overrides Sub CancelEdit()
    ' Restore from last committed state (value saved from last BeginEdit()).
    If m_Editing Then

      ' Writes the saved values straight to the fields, so no property change notifications
      ' accompany the rollback.
      m_Ref_Custom_User_Dropdown_8_CD = m_OldRef_Custom_User_Dropdown_8_CD
      m_Name_TX = m_OldName_TX
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
    End If

    ' Applies even without an open edit: a cancelled new object is removed from its parent
    ' collection, if it has one.
    If m_NewObject Then
      If m_ParentList IsNot Nothing Then
        m_ParentList.Remove(Me)
      End If
    End If

    m_Editing = False
  End Sub

  ''' <summary>
  ''' Passed through to the transfer object; a clone receives a new Guid.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
      m_DtoGUID = Value
    End Set
  End Property

  ''' <summary>
  ''' Last transfer object loaded or produced; each GetDto call overwrites it.
  ''' </summary>
  Private m_Dto As dtoRefCustomUserDropdown8
  Private m_Ref_Custom_User_Dropdown_8_CD As String
  Public Property Ref_Custom_User_Dropdown_8_CD() As String
    Get
      Return m_Ref_Custom_User_Dropdown_8_CD
    End Get
    Set(ByVal Value As String)

      ' Null and empty are treated as equal, and only real differences notify. For example,
      ' Nothing then "" gives no change. "X" then "X" gives no event. "X" then Nothing stores
      ' Nothing and notifies. String.Equals makes the comparison ordinal and case-sensitive.
      If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_8_CD)) Then
        m_Ref_Custom_User_Dropdown_8_CD = Value
        NotifyPropertyChanged("Ref_Custom_User_Dropdown_8_CD")
      ElseIf (Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_8_CD) And String.IsNullOrEmpty(Value)) Then
        m_Ref_Custom_User_Dropdown_8_CD = Value
        NotifyPropertyChanged("Ref_Custom_User_Dropdown_8_CD")
      ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_8_CD)) Then
        If (Not Value.Equals(m_Ref_Custom_User_Dropdown_8_CD)) Then
          m_Ref_Custom_User_Dropdown_8_CD = Value
          NotifyPropertyChanged("Ref_Custom_User_Dropdown_8_CD")
        End If
      End If

    End Set
  End Property

  Private m_Name_TX As String
  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal Value As String)

      ' Same rule as the code setter: null and empty are equal, and notification happens only on a
      ' real difference.
      If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX)) Then
        If (Not Value.Equals(m_Name_TX)) Then
          m_Name_TX = Value
          NotifyPropertyChanged("Name_TX")
        End If
      End If

    End Set
  End Property

  Private m_Creat_DT As Nullable(Of DateTime)
  Public Property Creat_DT() As Nullable(Of DateTime)
    Get
      ' Returns Nothing or a Nullable with the same date, which is identical in value to the
      ' field.
      If (Not m_Creat_DT.HasValue) Then
        Return Nothing
      Else 'can only be a value in the nullable
        Return New Nullable(Of DateTime)(m_Creat_DT.Value)
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))

      ' Raises a notification when a date is set, removed or changed; two empty values cause no
      ' event.
      If (Value.HasValue And Not m_Creat_DT.HasValue) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (Value.HasValue And m_Creat_DT.HasValue) Then
        If (Not Value.Equals(m_Creat_DT)) Then
          m_Creat_DT = Value
          NotifyPropertyChanged("Creat_DT")
        End If
      End If

    End Set
  End Property

  Private m_Creat_BY As String
  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal Value As String)

      ' Same null-or-empty change rule as the other string setters.
      If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY)) Then
        If (Not Value.Equals(m_Creat_BY)) Then
          m_Creat_BY = Value
          NotifyPropertyChanged("Creat_BY")
        End If
      End If

    End Set
  End Property

  Private m_Mod_DT As Nullable(Of DateTime)
  Public Property Mod_DT() As Nullable(Of DateTime)
    Get
      If (Not m_Mod_DT.HasValue) Then
        Return Nothing
      Else 'can only be a value in the nullable
        Return New Nullable(Of DateTime)(m_Mod_DT.Value)
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))

      If (Value.HasValue And Not m_Mod_DT.HasValue) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (Value.HasValue And m_Mod_DT.HasValue) Then
        If (Not Value.Equals(m_Mod_DT)) Then
          m_Mod_DT = Value
          NotifyPropertyChanged("Mod_DT")
        End If
      End If

    End Set
  End Property

  Private m_Mod_BY As String
  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal Value As String)

      ' Same change rule as the other string setters.
      If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY)) Then
        If (Not Value.Equals(m_Mod_BY)) Then
          m_Mod_BY = Value
          NotifyPropertyChanged("Mod_BY")
        End If
      End If

    End Set
  End Property

  Private m_Activ_YN As String
  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)

      ' Same change rule; an empty incoming flag over an empty current one leaves the field as it
      ' was.
      If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN)) Then
        If (Not Value.Equals(m_Activ_YN)) Then
          m_Activ_YN = Value
          NotifyPropertyChanged("Activ_YN")
        End If
      End If

    End Set
  End Property

  ''' <summary>
  ''' Copy made by BeginEdit and restored by CancelEdit.
  ''' </summary>
  Private m_OldRef_Custom_User_Dropdown_8_CD As String
  Private m_OldName_TX As String
  Private m_OldCreat_DT As Nullable(Of DateTime)
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Nullable(Of DateTime)
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String

  ''' <summary>
  ''' Committed baseline written by AcceptChanges and exposed by the Original properties.
  ''' </summary>
  Private m_OrgRef_Custom_User_Dropdown_8_CD As String
  Private m_OrgName_TX As String
  Private m_OrgCreat_DT As Nullable(Of DateTime)
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Nullable(Of DateTime)
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String

  Public ReadOnly Property OriginalRef_Custom_User_Dropdown_8_CD() As String
    Get
      Return m_OrgRef_Custom_User_Dropdown_8_CD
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

  ''' <summary>
  ''' The code string serves as the key, so it is Nothing or empty on a new object until set.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Ref_Custom_User_Dropdown_8_CD
    End Get
  End Property

  ''' <summary>
  ''' Shorthand that loads and then accepts the loaded values as the baseline.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoRefCustomUserDropdown8)
    LoadDataFromDto(dto, True)
  End Sub

  Public Sub LoadDataFromDto(ByVal dto As dtoRefCustomUserDropdown8, ByVal Accept As Boolean)
    ' The assignments sit between StartDataLoad and EndDataLoad for the base class. With Accept
    ' False, the previous Org baseline stays for later comparison. Child data loads after
    ' acceptance. A Nothing dto throws on the first member access.
    MyBase.StartDataLoad()
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    Ref_Custom_User_Dropdown_8_CD = dto.Ref_Custom_User_Dropdown_8_CD
    Name_TX = dto.Name_TX
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    MyBase.EndDataLoad()
    If Accept Then
      AcceptChanges()
    End If

    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As dtoRefCustomUserDropdown8
    ' Creates a fresh transfer object every time. IsInserted takes precedence, so an inserted
    ' record that was also edited is flagged only as inserted. Child transfer objects are
    ' collected after the fields.
    m_Dto = New dtoRefCustomUserDropdown8()

    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Ref_Custom_User_Dropdown_8_CD = Ref_Custom_User_Dropdown_8_CD
    m_Dto.Name_TX = Name_TX
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN

    GetChildDtos()

    Return m_Dto
  End Function

  Public Function GetClone() As RefCustomUserDropdown8
    ' Built through the parameterless constructor with a new Guid, then filled through the
    ' setters. Deletion state, parent collection and the Original baseline are not copied.
    Dim clone As New RefCustomUserDropdown8
    clone.DtoGUID = System.Guid.NewGuid
    clone.Ref_Custom_User_Dropdown_8_CD = Me.Ref_Custom_User_Dropdown_8_CD
    clone.Name_TX = Me.Name_TX
    clone.Creat_DT = Me.Creat_DT
    clone.Creat_BY = Me.Creat_BY
    clone.Mod_DT = Me.Mod_DT
    clone.Mod_BY = Me.Mod_BY
    clone.Activ_YN = Me.Activ_YN
    Return clone
  End Function

End Class
