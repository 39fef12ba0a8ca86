' Holds one transfer-status reference row as an editable object that converts to and from
' PosCommon.dtoRefTransferSts. Every column has a live field behind its property, an Old copy used
' to roll back an edit, and an Org copy captured on accept and exposed through the Original
' properties. Loading from a DTO goes through the setters and then, unless told otherwise, accepts
' the loaded values. Producing a DTO copies the current values plus insert and change flags. A new
' object whose edit is cancelled is taken out of its RefTransferStsCollection.
Imports GalriVik

Partial Public Class RefTransferSts
  Inherits BaseBizDataObject

  ''' <summary>
  ''' Copied from the incoming DTO on load and written back into each DTO built by GetDto.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Points at whichever DTO was last loaded or freshly built.
  ''' </summary>
  Private m_Dto As PosCommon.dtoRefTransferSts

  ''' <summary>
  ''' Current column values; every public setter changes them only when the value really differs.
  ''' </summary>
  Private m_Ref_Transfer_Sts_CD As String
  Private m_Name_TX As String
  Private m_Creat_DT As Nullable(Of DateTime)
  Private m_Creat_BY As String
  Private m_Mod_DT As Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Activ_YN As String

  ''' <summary>
  ''' Filled once per edit session by BeginEdit and used by CancelEdit to roll back.
  ''' </summary>
  Private m_OldRef_Transfer_Sts_CD As String
  Private m_OldName_TX As String
  Private m_OldCreat_DT As Nullable(Of DateTime)
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Nullable(Of DateTime)
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String

  ''' <summary>
  ''' Set by AcceptChanges and returned unchanged by the Original properties until the next accept.
  ''' </summary>
  Private m_OrgRef_Transfer_Sts_CD As String
  Private m_OrgName_TX As String
  Private m_OrgCreat_DT As Nullable(Of DateTime)
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Nullable(Of DateTime)
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String

  ''' <summary>
  ''' Set by the owning collection; CancelEdit relies on it to remove a new object.
  ''' </summary>
  Friend m_ParentList As RefTransferStsCollection

  ''' <summary>
  ''' Runs LoadNew first, which the field constructor skips.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Fills the live fields without notification or LoadNew. The Org values remain Nothing until
  ''' AcceptChanges is called.
  ''' </summary>
  Public Sub New(ByVal nRef_Transfer_Sts_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String)
    MyBase.New()

    m_Ref_Transfer_Sts_CD = nRef_Transfer_Sts_CD
    m_Name_TX = nName_TX
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
  End Sub

  Public Property ParentList() As RefTransferStsCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As RefTransferStsCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Captures the current columns as the originals before the base class completes the accept.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgRef_Transfer_Sts_CD = m_Ref_Transfer_Sts_CD
    m_OrgName_TX = m_Name_TX
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN

    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' The snapshot is skipped while already editing, keeping the values from before the first
  ''' BeginEdit.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      m_OldRef_Transfer_Sts_CD = m_Ref_Transfer_Sts_CD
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
  ''' Rolls back only when an edit was started. Removing a new object from its list happens even
  ''' without a prior BeginEdit.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      m_Ref_Transfer_Sts_CD = m_OldRef_Transfer_Sts_CD
      m_Name_TX = m_OldName_TX
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
    End If

    If (m_NewObject And m_ParentList IsNot Nothing) Then m_ParentList.Remove(Me)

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

  Public Property Ref_Transfer_Sts_CD() As String
    Get
      Return m_Ref_Transfer_Sts_CD
    End Get
    Set(ByVal value As String)
      ' Empty and null are equal here. For example, "OPEN" to "" notifies, "" to Nothing does
      ' nothing, and "OPEN" to "open" notifies because Equals is case-sensitive.
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Transfer_Sts_CD) Then
        m_Ref_Transfer_Sts_CD = Value
        NotifyPropertyChanged("Ref_Transfer_Sts_CD")
      ElseIf (Not String.IsNullOrEmpty(m_Ref_Transfer_Sts_CD)) And String.IsNullOrEmpty(Value) Then
        m_Ref_Transfer_Sts_CD = Value
        NotifyPropertyChanged("Ref_Transfer_Sts_CD")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Transfer_Sts_CD)) AndAlso (Not Value.Equals(m_Ref_Transfer_Sts_CD)) Then
        m_Ref_Transfer_Sts_CD = Value
        NotifyPropertyChanged("Ref_Transfer_Sts_CD")
      End If
    End Set
  End Property

  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name_TX) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(Value) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not Value.Equals(m_Name_TX)) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' A missing date counts like an empty string: changes are announced only between missing and
  ''' set, or between two different set dates.
  ''' </summary>
  Public Property Creat_DT() As Nullable(Of DateTime)
    Get
      If Not m_Creat_DT.HasValue Then
        Return Nothing
      Else
        Return m_Creat_DT.Value
      End If
    End Get
    Set(value As Nullable(Of DateTime))
      If (value.HasValue) And (Not m_Creat_DT.HasValue) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (m_Creat_DT.HasValue) And (Not value.HasValue) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (value.HasValue) AndAlso
                (m_Creat_DT.HasValue) AndAlso
                (Not value.Equals(m_Creat_DT)) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And String.IsNullOrEmpty(Value) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso (Not Value.Equals(m_Creat_BY)) Then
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
    Set(value As Nullable(Of DateTime))
      If (value.HasValue) And (Not m_Mod_DT.HasValue) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (m_Mod_DT.HasValue) And (Not value.HasValue) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (value.HasValue) AndAlso
                (m_Mod_DT.HasValue) AndAlso
                (Not value.Equals(m_Mod_DT)) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property

  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And String.IsNullOrEmpty(Value) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso (Not Value.Equals(m_Mod_BY)) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And String.IsNullOrEmpty(Value) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not Value.Equals(m_Activ_YN)) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Original values reflect the last AcceptChanges, not the edit snapshot.
  ''' </summary>
  Public ReadOnly Property OriginalRef_Transfer_Sts_CD() As String
    Get
      Return m_OrgRef_Transfer_Sts_CD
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
  ''' The status code is the key returned to the base class, so changing Ref_Transfer_Sts_CD changes
  ''' PkId.
  ''' </summary>
  Public Overrides ReadOnly Property PkId As Object
    Get
      Return Ref_Transfer_Sts_CD
    End Get
  End Property

  ''' <summary>
  ''' Loads the DTO and accepts its values as the new originals.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefTransferSts)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Going through the setters means an unchanged column raises no notification. Null in the DTO
  ''' leaves a field that is already "" as "". Passing False keeps the earlier Org values in place.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefTransferSts, ByVal Accept As Boolean)
    StartDataLoad()
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Ref_Transfer_Sts_CD = dto.Ref_Transfer_Sts_CD
    Name_TX = dto.Name_TX
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    EndDataLoad()
    If Accept Then AcceptChanges()
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' A new DTO is made each time. IsInserted wins over HasChanges, so an inserted object reaches
  ''' the DTO with HasChanges left unset.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoRefTransferSts
    m_Dto = New PosCommon.dtoRefTransferSts
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Ref_Transfer_Sts_CD = Ref_Transfer_Sts_CD
    m_Dto.Name_TX = Name_TX
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN
    GetChildDtos()

    Return m_Dto
  End Function

  ''' <summary>
  ''' Only the seven column values are copied, through the setters of a freshly constructed object.
  ''' DtoGUID, IsDeleted, the Org values and ParentList are not carried over, so the clone's DtoGUID
  ''' is whatever the parameterless constructor leaves.
  ''' </summary>
  Public Function GetClone() As RefTransferSts
    Return (New RefTransferSts() With {.Ref_Transfer_Sts_CD = Ref_Transfer_Sts_CD,
                                      .Name_TX = Name_TX,
                                      .Creat_DT = Creat_DT,
                                      .Creat_BY = Creat_BY,
                                      .Mod_DT = Mod_DT,
                                      .Mod_BY = Mod_BY,
                                      .Activ_YN = Activ_YN})
  End Function

End Class
