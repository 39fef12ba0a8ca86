' Holds one ticket-type reference row as an editable object that converts to and from
' PosCommon.dtoRefTicketType. Each column is kept in three copies: the live field behind a public
' property, an Old snapshot that BeginEdit takes and CancelEdit restores, and an Org copy that
' AcceptChanges sets and the read-only Original properties expose. LoadDataFromDto pushes DTO
' values through the property setters and, by default, then accepts them as the originals. GetDto
' goes the other way, building a fresh DTO from the current values plus insert and change flags.
' CancelEdit also drops a new object from its owning RefTicketTypeCollection.
Imports GalriVik

Partial Public Class RefTicketType
  Inherits BaseBizDataObject

  ''' <summary>
  ''' Identity of the DTO this object came from or will produce. LoadDataFromDto and GetDto copy it
  ''' in each direction, and GetClone replaces it with a fresh Guid.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Last DTO loaded or built. GetDto overwrites it with a new instance on every call, so earlier
  ''' references held by callers are not updated.
  ''' </summary>
  Private m_Dto As PosCommon.dtoRefTicketType

  ''' <summary>
  ''' Live column values, read and written through the public properties of the same name.
  ''' </summary>
  Private m_Ticket_CD As String
  Private m_Ticket_Name_TX As String
  Private m_Ticket_TX As String
  Private m_Creat_DT As Nullable(Of DateTime)
  Private m_Creat_BY As String
  Private m_Mod_DT As Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Activ_YN As String
  Private m_notes_tx As String
  Private m_Hidden_YN As String

  ''' <summary>
  ''' Restore point for one edit session. It is filled by the first BeginEdit and copied back by
  ''' CancelEdit.
  ''' </summary>
  Private m_OldTicket_CD As String
  Private m_OldTicket_Name_TX As String
  Private m_OldTicket_TX As String
  Private m_OldCreat_DT As Nullable(Of DateTime)
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Nullable(Of DateTime)
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String
  Private m_Oldnotes_tx As String
  Private m_OldHidden_YN As String

  ''' <summary>
  ''' Values as of the last AcceptChanges. On an object built by the field constructor they stay
  ''' Nothing until AcceptChanges runs.
  ''' </summary>
  Private m_OrgTicket_CD As String
  Private m_OrgTicket_Name_TX As String
  Private m_OrgTicket_TX As String
  Private m_OrgCreat_DT As Nullable(Of DateTime)
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Nullable(Of DateTime)
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String
  Private m_Orgnotes_tx As String
  Private m_OrgHidden_YN As String

  ''' <summary>
  ''' Owning collection. CancelEdit removes this object from it when the object is new.
  ''' </summary>
  Friend m_ParentList As RefTicketTypeCollection

  ''' <summary>
  ''' Runs the base class's LoadNew before any column is set; the field constructor below does not.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Writes the fields directly, so no change notification fires and LoadNew is not called. The Org
  ''' and Old copies stay Nothing until AcceptChanges or BeginEdit.
  ''' </summary>
  Public Sub New(nTicket_CD As String, ByVal nTicket_Name_TX As String, ByVal nTicket_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nnotes_tx As String, ByVal nHidden_YN As String)
    MyBase.New()

    m_Ticket_CD = nTicket_CD
    m_Ticket_Name_TX = nTicket_Name_TX
    m_Ticket_TX = nTicket_TX
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_notes_tx = nnotes_tx
    m_Hidden_YN = nHidden_YN
  End Sub

  Public Property ParentList() As RefTicketTypeCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As RefTicketTypeCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Makes the current values the originals reported by the Original properties, then lets the base
  ''' class run its own accept step.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgTicket_CD = m_Ticket_CD
    m_OrgTicket_Name_TX = m_Ticket_Name_TX
    m_OrgTicket_TX = m_Ticket_TX
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_Orgnotes_tx = m_notes_tx
    m_OrgHidden_YN = m_Hidden_YN

    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Only the first call of a session takes the snapshot. A second BeginEdit before CancelEdit
  ''' therefore cannot overwrite the restore point with values already edited.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      m_OldTicket_CD = m_Ticket_CD
      m_OldTicket_Name_TX = m_Ticket_Name_TX
      m_OldTicket_TX = m_Ticket_TX
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_Oldnotes_tx = m_notes_tx
      m_OldHidden_YN = m_Hidden_YN
    End If

    m_Editing = True
  End Sub

  ''' <summary>
  ''' The snapshot is restored only if BeginEdit ran. The removal below happens for a new object
  ''' whether or not an edit was open, so the whole object leaves its list, not just its edits.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      m_Ticket_CD = m_OldTicket_CD
      m_Ticket_Name_TX = m_OldTicket_Name_TX
      m_Ticket_TX = m_OldTicket_TX
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_notes_tx = m_Oldnotes_tx
      m_Hidden_YN = m_OldHidden_YN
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

  Public Property Ticket_CD() As String
    Get
      Return m_Ticket_CD
    End Get
    Set(ByVal value As String)
      ' Null and empty count as the same value. A change is stored and announced only for empty to
      ' non-empty, non-empty to empty, or two different non-empty strings compared
      ' case-sensitively. For example, a current "" with Nothing assigned keeps "" and stays
      ' silent, while "A" to "a" notifies.
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ticket_CD) Then
        m_Ticket_CD = Value
        NotifyPropertyChanged("Ticket_CD")
      ElseIf (Not String.IsNullOrEmpty(m_Ticket_CD)) And String.IsNullOrEmpty(Value) Then
        m_Ticket_CD = Value
        NotifyPropertyChanged("Ticket_CD")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ticket_CD)) AndAlso (Not Value.Equals(m_Ticket_CD)) Then
        m_Ticket_CD = Value
        NotifyPropertyChanged("Ticket_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same rule as Ticket_CD: assigning an equal value, or null over empty, leaves the field
  ''' untouched and raises nothing.
  ''' </summary>
  Public Property Ticket_Name_TX() As String
    Get
      Return m_Ticket_Name_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ticket_Name_TX) Then
        m_Ticket_Name_TX = Value
        NotifyPropertyChanged("Ticket_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(m_Ticket_Name_TX)) And String.IsNullOrEmpty(Value) Then
        m_Ticket_Name_TX = Value
        NotifyPropertyChanged("Ticket_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ticket_Name_TX)) AndAlso (Not Value.Equals(m_Ticket_Name_TX)) Then
        m_Ticket_Name_TX = Value
        NotifyPropertyChanged("Ticket_Name_TX")
      End If
    End Set
  End Property

  Public Property Ticket_TX() As String
    Get
      Return m_Ticket_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ticket_TX) Then
        m_Ticket_TX = Value
        NotifyPropertyChanged("Ticket_TX")
      ElseIf (Not String.IsNullOrEmpty(m_Ticket_TX)) And String.IsNullOrEmpty(Value) Then
        m_Ticket_TX = Value
        NotifyPropertyChanged("Ticket_TX")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ticket_TX)) AndAlso (Not Value.Equals(m_Ticket_TX)) Then
        m_Ticket_TX = Value
        NotifyPropertyChanged("Ticket_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' The getter yields the stored value either way. The setter treats a missing date like an empty
  ''' string: Nothing over Nothing is ignored, and two set dates notify only when they differ.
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

  ''' <summary>
  ''' Any non-empty string is accepted here; the setter does not restrict the content to particular
  ''' letters.
  ''' </summary>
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

  Public Property notes_tx() As String
    Get
      Return m_notes_tx
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_notes_tx) Then
        m_notes_tx = Value
        NotifyPropertyChanged("notes_tx")
      ElseIf (Not String.IsNullOrEmpty(m_notes_tx)) And String.IsNullOrEmpty(Value) Then
        m_notes_tx = Value
        NotifyPropertyChanged("notes_tx")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_notes_tx)) AndAlso (Not Value.Equals(m_notes_tx)) Then
        m_notes_tx = Value
        NotifyPropertyChanged("notes_tx")
      End If
    End Set
  End Property

  Public Property Hidden_YN() As String
    Get
      Return m_Hidden_YN
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Hidden_YN) Then
        m_Hidden_YN = Value
        NotifyPropertyChanged("Hidden_YN")
      ElseIf (Not String.IsNullOrEmpty(m_Hidden_YN)) And String.IsNullOrEmpty(Value) Then
        m_Hidden_YN = Value
        NotifyPropertyChanged("Hidden_YN")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Hidden_YN)) AndAlso (Not Value.Equals(m_Hidden_YN)) Then
        m_Hidden_YN = Value
        NotifyPropertyChanged("Hidden_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' The Original properties return the values captured by the last AcceptChanges, so callers can
  ''' compare them with the live columns.
  ''' </summary>
  Public ReadOnly Property OriginalTicket_CD() As String
    Get
      Return m_OrgTicket_CD
    End Get
  End Property

  Public ReadOnly Property OriginalTicket_Name_TX() As String
    Get
      Return m_OrgTicket_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalTicket_TX() As String
    Get
      Return m_OrgTicket_TX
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

  Public ReadOnly Property Originalnotes_tx() As String
    Get
      Return m_Orgnotes_tx
    End Get
  End Property

  Public ReadOnly Property OriginalHidden_YN() As String
    Get
      Return m_OrgHidden_YN
    End Get
  End Property

  ''' <summary>
  ''' The ticket code is the key, so assigning Ticket_CD also changes PkId.
  ''' </summary>
  Public Overrides ReadOnly Property PkId As Object
    Get
      Return Ticket_CD
    End Get
  End Property

  ''' <summary>
  ''' Convenience overload that also accepts the loaded values as originals.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefTicketType)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Values pass through the property setters, so a field already equal to the DTO's value, or
  ''' empty where the DTO holds null, keeps its current content. With Accept set to False the Org
  ''' copies keep their earlier values. Child DTOs are loaded last, after any accept.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefTicketType, ByVal Accept As Boolean)
    StartDataLoad()
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Ticket_CD = dto.Ticket_CD
    Ticket_Name_TX = dto.Ticket_Name_TX
    Ticket_TX = dto.Ticket_TX
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    notes_tx = dto.notes_tx
    Hidden_YN = dto.Hidden_YN
    EndDataLoad()
    If Accept Then AcceptChanges()
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new DTO on each call. An inserted object is flagged only as inserted; HasChanges is
  ''' consulted only when IsInserted is false.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoRefTicketType
    m_Dto = New PosCommon.dtoRefTicketType
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Ticket_CD = Ticket_CD
    m_Dto.Ticket_Name_TX = Ticket_Name_TX
    m_Dto.Ticket_TX = Ticket_TX
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN
    m_Dto.notes_tx = notes_tx
    m_Dto.Hidden_YN = Hidden_YN
    ' Called only after m_Dto already holds the new, filled DTO.
    GetChildDtos()

    Return m_Dto
  End Function

  ''' <summary>
  ''' The clone gets a new DtoGUID and passes through the parameterless constructor and the setters.
  ''' IsDeleted, the edit snapshot, the Org values and ParentList are not copied.
  ''' </summary>
  Public Function GetClone() As RefTicketType
    Return (New RefTicketType() With {.DtoGUID = System.Guid.NewGuid,
                                      .Ticket_CD = Ticket_CD,
                                      .Ticket_Name_TX = Ticket_Name_TX,
                                      .Ticket_TX = Ticket_TX,
                                      .Creat_DT = Creat_DT,
                                      .Creat_BY = Creat_BY,
                                      .Mod_DT = Mod_DT,
                                      .Mod_BY = Mod_BY,
                                      .Activ_YN = Activ_YN,
                                      .notes_tx = notes_tx,
                                      .Hidden_YN = Hidden_YN})
  End Function

End Class
